<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFornitoriAnagrafica
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFornitoriAnagrafica))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.txtRagioneSociale = New DevExpress.XtraEditors.TextEdit()
        Me.lblRagioneSociale = New DevExpress.XtraEditors.LabelControl()
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampa = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodiceFiscale = New DevExpress.XtraEditors.TextEdit()
        Me.lblCodiceFiscale = New DevExpress.XtraEditors.LabelControl()
        Me.lblPartitaIva = New DevExpress.XtraEditors.LabelControl()
        Me.txtPartitaIva = New DevExpress.XtraEditors.TextEdit()
        Me.lblIndirizzo = New DevExpress.XtraEditors.LabelControl()
        Me.txtIndirizzo = New DevExpress.XtraEditors.TextEdit()
        Me.txtCap = New DevExpress.XtraEditors.TextEdit()
        Me.lblCap = New DevExpress.XtraEditors.LabelControl()
        Me.txtCitta = New DevExpress.XtraEditors.TextEdit()
        Me.lblCitta = New DevExpress.XtraEditors.LabelControl()
        Me.txtProvincia = New DevExpress.XtraEditors.TextEdit()
        Me.lblProvincia = New DevExpress.XtraEditors.LabelControl()
        Me.btnRicercaCitta = New DevExpress.XtraEditors.SimpleButton()
        Me.txtTelefono = New DevExpress.XtraEditors.TextEdit()
        Me.lblTelefono = New DevExpress.XtraEditors.LabelControl()
        Me.lblFax = New DevExpress.XtraEditors.LabelControl()
        Me.txtFax = New DevExpress.XtraEditors.TextEdit()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.lblEmail = New DevExpress.XtraEditors.LabelControl()
        Me.txtWWW = New DevExpress.XtraEditors.TextEdit()
        Me.lblWWW = New DevExpress.XtraEditors.LabelControl()
        Me.lblNote = New DevExpress.XtraEditors.LabelControl()
        Me.txtNote = New DevExpress.XtraEditors.TextEdit()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.lblNazione = New DevExpress.XtraEditors.LabelControl()
        Me.cmbNazione = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRagioneSociale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceFiscale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartitaIva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCitta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvincia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelefono.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWWW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(86, 50)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(16, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "ID:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(107, 46)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Properties.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(117, 22)
        Me.txtCodice.TabIndex = 1
        '
        'txtRagioneSociale
        '
        Me.txtRagioneSociale.Location = New System.Drawing.Point(107, 78)
        Me.txtRagioneSociale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRagioneSociale.Name = "txtRagioneSociale"
        Me.txtRagioneSociale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRagioneSociale.Properties.Appearance.Options.UseFont = True
        Me.txtRagioneSociale.Size = New System.Drawing.Size(556, 22)
        Me.txtRagioneSociale.TabIndex = 3
        '
        'lblRagioneSociale
        '
        Me.lblRagioneSociale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRagioneSociale.Location = New System.Drawing.Point(13, 81)
        Me.lblRagioneSociale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRagioneSociale.Name = "lblRagioneSociale"
        Me.lblRagioneSociale.Size = New System.Drawing.Size(88, 14)
        Me.lblRagioneSociale.TabIndex = 2
        Me.lblRagioneSociale.Text = "Ragione Sociale:"
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barForm.Text = "Tools"
        '
        'btnNuovo
        '
        Me.btnNuovo.Caption = "&Pulisci"
        Me.btnNuovo.Glyph = CType(resources.GetObject("btnNuovo.Glyph"), System.Drawing.Image)
        Me.btnNuovo.Id = 0
        Me.btnNuovo.LargeGlyph = CType(resources.GetObject("btnNuovo.LargeGlyph"), System.Drawing.Image)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnSalva
        '
        Me.btnSalva.Caption = "&Salva"
        Me.btnSalva.Glyph = CType(resources.GetObject("btnSalva.Glyph"), System.Drawing.Image)
        Me.btnSalva.Id = 1
        Me.btnSalva.LargeGlyph = CType(resources.GetObject("btnSalva.LargeGlyph"), System.Drawing.Image)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnElimina
        '
        Me.btnElimina.Caption = "&Elimina"
        Me.btnElimina.Glyph = CType(resources.GetObject("btnElimina.Glyph"), System.Drawing.Image)
        Me.btnElimina.Id = 2
        Me.btnElimina.LargeGlyph = CType(resources.GetObject("btnElimina.LargeGlyph"), System.Drawing.Image)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnStampa
        '
        Me.btnStampa.Caption = "S&tampa"
        Me.btnStampa.Glyph = CType(resources.GetObject("btnStampa.Glyph"), System.Drawing.Image)
        Me.btnStampa.Id = 4
        Me.btnStampa.LargeGlyph = CType(resources.GetObject("btnStampa.LargeGlyph"), System.Drawing.Image)
        Me.btnStampa.Name = "btnStampa"
        '
        'bmToolbar
        '
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa})
        Me.bmToolbar.MaxItemId = 5
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1008, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 579)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1008, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 548)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1008, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 548)
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Location = New System.Drawing.Point(819, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(177, 23)
        Me.lblTitle.TabIndex = 30
        Me.lblTitle.Text = "Anagrafica Fornitore"
        '
        'txtCodiceFiscale
        '
        Me.txtCodiceFiscale.Location = New System.Drawing.Point(107, 110)
        Me.txtCodiceFiscale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodiceFiscale.Name = "txtCodiceFiscale"
        Me.txtCodiceFiscale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceFiscale.Properties.Appearance.Options.UseFont = True
        Me.txtCodiceFiscale.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodiceFiscale.Properties.MaxLength = 16
        Me.txtCodiceFiscale.Size = New System.Drawing.Size(255, 22)
        Me.txtCodiceFiscale.TabIndex = 5
        '
        'lblCodiceFiscale
        '
        Me.lblCodiceFiscale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceFiscale.Location = New System.Drawing.Point(22, 113)
        Me.lblCodiceFiscale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodiceFiscale.Name = "lblCodiceFiscale"
        Me.lblCodiceFiscale.Size = New System.Drawing.Size(78, 14)
        Me.lblCodiceFiscale.TabIndex = 4
        Me.lblCodiceFiscale.Text = "Codice Fiscale:"
        '
        'lblPartitaIva
        '
        Me.lblPartitaIva.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartitaIva.Location = New System.Drawing.Point(370, 114)
        Me.lblPartitaIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartitaIva.Name = "lblPartitaIva"
        Me.lblPartitaIva.Size = New System.Drawing.Size(59, 14)
        Me.lblPartitaIva.TabIndex = 6
        Me.lblPartitaIva.Text = "Partita Iva:"
        '
        'txtPartitaIva
        '
        Me.txtPartitaIva.Location = New System.Drawing.Point(441, 110)
        Me.txtPartitaIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPartitaIva.Name = "txtPartitaIva"
        Me.txtPartitaIva.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartitaIva.Properties.Appearance.Options.UseFont = True
        Me.txtPartitaIva.Properties.MaxLength = 11
        Me.txtPartitaIva.Size = New System.Drawing.Size(223, 22)
        Me.txtPartitaIva.TabIndex = 7
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndirizzo.Location = New System.Drawing.Point(54, 145)
        Me.lblIndirizzo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(47, 14)
        Me.lblIndirizzo.TabIndex = 8
        Me.lblIndirizzo.Text = "Indirizzo:"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Location = New System.Drawing.Point(107, 142)
        Me.txtIndirizzo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndirizzo.Properties.Appearance.Options.UseFont = True
        Me.txtIndirizzo.Size = New System.Drawing.Size(556, 22)
        Me.txtIndirizzo.TabIndex = 9
        '
        'txtCap
        '
        Me.txtCap.Location = New System.Drawing.Point(107, 174)
        Me.txtCap.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCap.Name = "txtCap"
        Me.txtCap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCap.Properties.Appearance.Options.UseFont = True
        Me.txtCap.Size = New System.Drawing.Size(79, 22)
        Me.txtCap.TabIndex = 11
        '
        'lblCap
        '
        Me.lblCap.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCap.Location = New System.Drawing.Point(76, 178)
        Me.lblCap.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCap.Name = "lblCap"
        Me.lblCap.Size = New System.Drawing.Size(24, 14)
        Me.lblCap.TabIndex = 10
        Me.lblCap.Text = "Cap:"
        '
        'txtCitta
        '
        Me.txtCitta.Location = New System.Drawing.Point(232, 174)
        Me.txtCitta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCitta.Name = "txtCitta"
        Me.txtCitta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCitta.Properties.Appearance.Options.UseFont = True
        Me.txtCitta.Size = New System.Drawing.Size(273, 22)
        Me.txtCitta.TabIndex = 13
        '
        'lblCitta
        '
        Me.lblCitta.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCitta.Location = New System.Drawing.Point(193, 178)
        Me.lblCitta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCitta.Name = "lblCitta"
        Me.lblCitta.Size = New System.Drawing.Size(29, 14)
        Me.lblCitta.TabIndex = 12
        Me.lblCitta.Text = "Città:"
        '
        'txtProvincia
        '
        Me.txtProvincia.Location = New System.Drawing.Point(603, 174)
        Me.txtProvincia.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvincia.Properties.Appearance.Options.UseFont = True
        Me.txtProvincia.Size = New System.Drawing.Size(60, 22)
        Me.txtProvincia.TabIndex = 16
        '
        'lblProvincia
        '
        Me.lblProvincia.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProvincia.Location = New System.Drawing.Point(541, 178)
        Me.lblProvincia.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(51, 14)
        Me.lblProvincia.TabIndex = 15
        Me.lblProvincia.Text = "Provincia:"
        '
        'btnRicercaCitta
        '
        Me.btnRicercaCitta.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnRicercaCitta.Image = CType(resources.GetObject("btnRicercaCitta.Image"), System.Drawing.Image)
        Me.btnRicercaCitta.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnRicercaCitta.Location = New System.Drawing.Point(511, 174)
        Me.btnRicercaCitta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRicercaCitta.Name = "btnRicercaCitta"
        Me.btnRicercaCitta.Size = New System.Drawing.Size(23, 22)
        Me.btnRicercaCitta.TabIndex = 14
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(107, 231)
        Me.txtTelefono.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono.Properties.Appearance.Options.UseFont = True
        Me.txtTelefono.Size = New System.Drawing.Size(255, 22)
        Me.txtTelefono.TabIndex = 20
        '
        'lblTelefono
        '
        Me.lblTelefono.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefono.Location = New System.Drawing.Point(49, 234)
        Me.lblTelefono.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(53, 14)
        Me.lblTelefono.TabIndex = 19
        Me.lblTelefono.Text = "Telefono:"
        '
        'lblFax
        '
        Me.lblFax.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.Location = New System.Drawing.Point(383, 234)
        Me.lblFax.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(22, 14)
        Me.lblFax.TabIndex = 21
        Me.lblFax.Text = "Fax:"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(411, 231)
        Me.txtFax.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Properties.Appearance.Options.UseFont = True
        Me.txtFax.Size = New System.Drawing.Size(253, 22)
        Me.txtFax.TabIndex = 22
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(107, 261)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Properties.Appearance.Options.UseFont = True
        Me.txtEmail.Size = New System.Drawing.Size(255, 22)
        Me.txtEmail.TabIndex = 24
        '
        'lblEmail
        '
        Me.lblEmail.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(70, 265)
        Me.lblEmail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(31, 14)
        Me.lblEmail.TabIndex = 23
        Me.lblEmail.Text = "Email:"
        '
        'txtWWW
        '
        Me.txtWWW.Location = New System.Drawing.Point(411, 261)
        Me.txtWWW.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtWWW.Name = "txtWWW"
        Me.txtWWW.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWWW.Properties.Appearance.Options.UseFont = True
        Me.txtWWW.Size = New System.Drawing.Size(253, 22)
        Me.txtWWW.TabIndex = 26
        '
        'lblWWW
        '
        Me.lblWWW.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWWW.Location = New System.Drawing.Point(375, 265)
        Me.lblWWW.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblWWW.Name = "lblWWW"
        Me.lblWWW.Size = New System.Drawing.Size(30, 14)
        Me.lblWWW.TabIndex = 25
        Me.lblWWW.Text = "Web:"
        '
        'lblNote
        '
        Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(18, 294)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(84, 14)
        Me.lblNote.TabIndex = 27
        Me.lblNote.Text = "Note Fornitore:"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(107, 291)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNote.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.txtNote.Properties.AutoHeight = False
        Me.txtNote.Size = New System.Drawing.Size(889, 275)
        Me.txtNote.TabIndex = 28
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(547, 46)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(117, 22)
        Me.txtId_sys.TabIndex = 29
        Me.txtId_sys.Visible = False
        '
        'lblNazione
        '
        Me.lblNazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNazione.Location = New System.Drawing.Point(55, 205)
        Me.lblNazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNazione.Name = "lblNazione"
        Me.lblNazione.Size = New System.Drawing.Size(46, 14)
        Me.lblNazione.TabIndex = 17
        Me.lblNazione.Text = "Nazione:"
        '
        'cmbNazione
        '
        Me.cmbNazione.Location = New System.Drawing.Point(107, 202)
        Me.cmbNazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbNazione.Name = "cmbNazione"
        Me.cmbNazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNazione.Properties.Appearance.Options.UseFont = True
        Me.cmbNazione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNazione.Properties.Items.AddRange(New Object() {"Italia", "Estero"})
        Me.cmbNazione.Size = New System.Drawing.Size(158, 22)
        Me.cmbNazione.TabIndex = 18
        '
        'frmFornitoriAnagrafica
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 579)
        Me.Controls.Add(Me.lblNazione)
        Me.Controls.Add(Me.txtWWW)
        Me.Controls.Add(Me.lblWWW)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.txtTelefono)
        Me.Controls.Add(Me.lblTelefono)
        Me.Controls.Add(Me.btnRicercaCitta)
        Me.Controls.Add(Me.txtProvincia)
        Me.Controls.Add(Me.lblProvincia)
        Me.Controls.Add(Me.txtCitta)
        Me.Controls.Add(Me.lblCitta)
        Me.Controls.Add(Me.txtCap)
        Me.Controls.Add(Me.lblCap)
        Me.Controls.Add(Me.txtPartitaIva)
        Me.Controls.Add(Me.txtIndirizzo)
        Me.Controls.Add(Me.txtCodiceFiscale)
        Me.Controls.Add(Me.lblIndirizzo)
        Me.Controls.Add(Me.lblPartitaIva)
        Me.Controls.Add(Me.lblCodiceFiscale)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtRagioneSociale)
        Me.Controls.Add(Me.lblRagioneSociale)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.cmbNazione)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmFornitoriAnagrafica"
        Me.Text = "Anagrafica Fornitore"
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRagioneSociale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceFiscale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartitaIva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCitta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvincia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelefono.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWWW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRagioneSociale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblRagioneSociale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnNuovo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRicercaCitta As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtProvincia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProvincia As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCitta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCitta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCap As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPartitaIva As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtIndirizzo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodiceFiscale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblIndirizzo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPartitaIva As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCodiceFiscale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWWW As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblWWW As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblEmail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblFax As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTelefono As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTelefono As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNazione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbNazione As DevExpress.XtraEditors.ComboBoxEdit
End Class
