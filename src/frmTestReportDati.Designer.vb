<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTestReportDati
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTestReportDati))
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampa = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtProgramma = New DevExpress.XtraEditors.TextEdit()
        Me.lblProgramma = New DevExpress.XtraEditors.LabelControl()
        Me.lblSpecifica = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpecifica = New DevExpress.XtraEditors.TextEdit()
        Me.txtODL = New DevExpress.XtraEditors.TextEdit()
        Me.lblODL = New DevExpress.XtraEditors.LabelControl()
        Me.txtMateriale = New DevExpress.XtraEditors.TextEdit()
        Me.lblMateriale = New DevExpress.XtraEditors.LabelControl()
        Me.lblAspetto = New DevExpress.XtraEditors.LabelControl()
        Me.txtAspetto = New DevExpress.XtraEditors.TextEdit()
        Me.txtPartnumberDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtPartNumber = New DevExpress.XtraEditors.TextEdit()
        Me.lblPartnumber = New DevExpress.XtraEditors.LabelControl()
        Me.lblCliente = New DevExpress.XtraEditors.LabelControl()
        Me.txtCliente = New DevExpress.XtraEditors.TextEdit()
        Me.lblPartita = New DevExpress.XtraEditors.LabelControl()
        Me.txtPartita = New DevExpress.XtraEditors.TextEdit()
        Me.lblFase = New DevExpress.XtraEditors.LabelControl()
        Me.txtFase = New DevExpress.XtraEditors.TextEdit()
        Me.lblSN = New DevExpress.XtraEditors.LabelControl()
        Me.txtSN = New DevExpress.XtraEditors.TextEdit()
        Me.lblQnt = New DevExpress.XtraEditors.LabelControl()
        Me.txtQnt = New DevExpress.XtraEditors.TextEdit()
        Me.lblPartnumberDescrizione = New DevExpress.XtraEditors.LabelControl()
        Me.lblProdotto = New DevExpress.XtraEditors.LabelControl()
        Me.txtProdotto = New DevExpress.XtraEditors.TextEdit()
        Me.lblSpessoreRichiesto = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpessoreRichiesto = New DevExpress.XtraEditors.TextEdit()
        Me.lblSpessoreRilevato = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpessoreRilevato = New DevExpress.XtraEditors.TextEdit()
        Me.lblControlloAdesione = New DevExpress.XtraEditors.LabelControl()
        Me.txtControlloAdesione = New DevExpress.XtraEditors.TextEdit()
        Me.cmbEsito = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblEsito = New DevExpress.XtraEditors.LabelControl()
        Me.txtData = New DevExpress.XtraEditors.TextEdit()
        Me.lblData = New DevExpress.XtraEditors.LabelControl()
        Me.lblNumero = New DevExpress.XtraEditors.LabelControl()
        Me.txtNumero = New DevExpress.XtraEditors.TextEdit()
        Me.lblAccettazione = New DevExpress.XtraEditors.LabelControl()
        Me.txtAccettazione = New DevExpress.XtraEditors.TextEdit()
        Me.txtOperatore = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProgramma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpecifica.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtODL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMateriale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAspetto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartnumberDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartita.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQnt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProdotto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpessoreRichiesto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpessoreRilevato.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtControlloAdesione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEsito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccettazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOperatore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barForm.Text = "Tools"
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
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSalva, Me.btnElimina, Me.btnStampa})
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
        Me.barDockControlTop.Size = New System.Drawing.Size(843, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 526)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(843, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 495)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(843, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 495)
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblTitle.Location = New System.Drawing.Point(654, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(177, 23)
        Me.lblTitle.TabIndex = 38
        Me.lblTitle.Text = "Test Report"
        '
        'txtProgramma
        '
        Me.txtProgramma.Location = New System.Drawing.Point(12, 155)
        Me.txtProgramma.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProgramma.Name = "txtProgramma"
        Me.txtProgramma.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtProgramma.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProgramma.Properties.Appearance.Options.UseBackColor = True
        Me.txtProgramma.Properties.Appearance.Options.UseFont = True
        Me.txtProgramma.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProgramma.Properties.MaxLength = 16
        Me.txtProgramma.Properties.ReadOnly = True
        Me.txtProgramma.Size = New System.Drawing.Size(200, 22)
        Me.txtProgramma.TabIndex = 11
        Me.txtProgramma.TabStop = False
        '
        'lblProgramma
        '
        Me.lblProgramma.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramma.Location = New System.Drawing.Point(12, 137)
        Me.lblProgramma.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblProgramma.Name = "lblProgramma"
        Me.lblProgramma.Size = New System.Drawing.Size(65, 14)
        Me.lblProgramma.TabIndex = 10
        Me.lblProgramma.Text = "Programma:"
        '
        'lblSpecifica
        '
        Me.lblSpecifica.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecifica.Location = New System.Drawing.Point(218, 137)
        Me.lblSpecifica.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpecifica.Name = "lblSpecifica"
        Me.lblSpecifica.Size = New System.Drawing.Size(102, 14)
        Me.lblSpecifica.TabIndex = 12
        Me.lblSpecifica.Text = "Specifica applicata:"
        '
        'txtSpecifica
        '
        Me.txtSpecifica.Location = New System.Drawing.Point(218, 155)
        Me.txtSpecifica.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpecifica.Name = "txtSpecifica"
        Me.txtSpecifica.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtSpecifica.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecifica.Properties.Appearance.Options.UseBackColor = True
        Me.txtSpecifica.Properties.Appearance.Options.UseFont = True
        Me.txtSpecifica.Properties.MaxLength = 11
        Me.txtSpecifica.Properties.ReadOnly = True
        Me.txtSpecifica.Size = New System.Drawing.Size(200, 22)
        Me.txtSpecifica.TabIndex = 13
        Me.txtSpecifica.TabStop = False
        '
        'txtODL
        '
        Me.txtODL.Location = New System.Drawing.Point(424, 155)
        Me.txtODL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtODL.Name = "txtODL"
        Me.txtODL.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtODL.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtODL.Properties.Appearance.Options.UseBackColor = True
        Me.txtODL.Properties.Appearance.Options.UseFont = True
        Me.txtODL.Properties.ReadOnly = True
        Me.txtODL.Size = New System.Drawing.Size(200, 22)
        Me.txtODL.TabIndex = 15
        Me.txtODL.TabStop = False
        '
        'lblODL
        '
        Me.lblODL.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblODL.Location = New System.Drawing.Point(424, 137)
        Me.lblODL.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblODL.Name = "lblODL"
        Me.lblODL.Size = New System.Drawing.Size(120, 14)
        Me.lblODL.TabIndex = 14
        Me.lblODL.Text = "Ordine lavorazione n°:"
        '
        'txtMateriale
        '
        Me.txtMateriale.Location = New System.Drawing.Point(630, 155)
        Me.txtMateriale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMateriale.Name = "txtMateriale"
        Me.txtMateriale.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtMateriale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMateriale.Properties.Appearance.Options.UseBackColor = True
        Me.txtMateriale.Properties.Appearance.Options.UseFont = True
        Me.txtMateriale.Properties.ReadOnly = True
        Me.txtMateriale.Size = New System.Drawing.Size(200, 22)
        Me.txtMateriale.TabIndex = 17
        Me.txtMateriale.TabStop = False
        '
        'lblMateriale
        '
        Me.lblMateriale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMateriale.Location = New System.Drawing.Point(630, 137)
        Me.lblMateriale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblMateriale.Name = "lblMateriale"
        Me.lblMateriale.Size = New System.Drawing.Size(113, 14)
        Me.lblMateriale.TabIndex = 16
        Me.lblMateriale.Text = "Materiale Assegnato:"
        '
        'lblAspetto
        '
        Me.lblAspetto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAspetto.Location = New System.Drawing.Point(12, 281)
        Me.lblAspetto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAspetto.Name = "lblAspetto"
        Me.lblAspetto.Size = New System.Drawing.Size(48, 14)
        Me.lblAspetto.TabIndex = 32
        Me.lblAspetto.Text = "Aspetto:"
        '
        'txtAspetto
        '
        Me.txtAspetto.Location = New System.Drawing.Point(12, 299)
        Me.txtAspetto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAspetto.Name = "txtAspetto"
        Me.txtAspetto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAspetto.Properties.Appearance.Options.UseFont = True
        Me.txtAspetto.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAspetto.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.txtAspetto.Properties.AutoHeight = False
        Me.txtAspetto.Size = New System.Drawing.Size(818, 70)
        Me.txtAspetto.TabIndex = 33
        '
        'txtPartnumberDescrizione
        '
        Me.txtPartnumberDescrizione.Location = New System.Drawing.Point(218, 107)
        Me.txtPartnumberDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPartnumberDescrizione.Name = "txtPartnumberDescrizione"
        Me.txtPartnumberDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtPartnumberDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartnumberDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtPartnumberDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtPartnumberDescrizione.Properties.ReadOnly = True
        Me.txtPartnumberDescrizione.Size = New System.Drawing.Size(612, 22)
        Me.txtPartnumberDescrizione.TabIndex = 9
        Me.txtPartnumberDescrizione.TabStop = False
        '
        'txtPartNumber
        '
        Me.txtPartNumber.Location = New System.Drawing.Point(12, 107)
        Me.txtPartNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPartNumber.Name = "txtPartNumber"
        Me.txtPartNumber.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtPartNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtPartNumber.Properties.Appearance.Options.UseFont = True
        Me.txtPartNumber.Properties.ReadOnly = True
        Me.txtPartNumber.Size = New System.Drawing.Size(200, 22)
        Me.txtPartNumber.TabIndex = 7
        Me.txtPartNumber.TabStop = False
        '
        'lblPartnumber
        '
        Me.lblPartnumber.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartnumber.Location = New System.Drawing.Point(12, 89)
        Me.lblPartnumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartnumber.Name = "lblPartnumber"
        Me.lblPartnumber.Size = New System.Drawing.Size(68, 14)
        Me.lblPartnumber.TabIndex = 6
        Me.lblPartnumber.Text = "Partnumber:"
        '
        'lblCliente
        '
        Me.lblCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(424, 42)
        Me.lblCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(41, 14)
        Me.lblCliente.TabIndex = 4
        Me.lblCliente.Text = "Cliente:"
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(424, 59)
        Me.txtCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCliente.Properties.Appearance.Options.UseBackColor = True
        Me.txtCliente.Properties.Appearance.Options.UseFont = True
        Me.txtCliente.Properties.MaxLength = 11
        Me.txtCliente.Properties.ReadOnly = True
        Me.txtCliente.Size = New System.Drawing.Size(406, 22)
        Me.txtCliente.TabIndex = 5
        Me.txtCliente.TabStop = False
        '
        'lblPartita
        '
        Me.lblPartita.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartita.Location = New System.Drawing.Point(12, 185)
        Me.lblPartita.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartita.Name = "lblPartita"
        Me.lblPartita.Size = New System.Drawing.Size(76, 14)
        Me.lblPartita.TabIndex = 18
        Me.lblPartita.Text = "Partita/N.R.M:"
        '
        'txtPartita
        '
        Me.txtPartita.Location = New System.Drawing.Point(12, 203)
        Me.txtPartita.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPartita.Name = "txtPartita"
        Me.txtPartita.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartita.Properties.Appearance.Options.UseFont = True
        Me.txtPartita.Size = New System.Drawing.Size(200, 22)
        Me.txtPartita.TabIndex = 19
        '
        'lblFase
        '
        Me.lblFase.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFase.Location = New System.Drawing.Point(218, 185)
        Me.lblFase.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFase.Name = "lblFase"
        Me.lblFase.Size = New System.Drawing.Size(28, 14)
        Me.lblFase.TabIndex = 20
        Me.lblFase.Text = "Fase:"
        '
        'txtFase
        '
        Me.txtFase.Location = New System.Drawing.Point(218, 203)
        Me.txtFase.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFase.Name = "txtFase"
        Me.txtFase.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFase.Properties.Appearance.Options.UseFont = True
        Me.txtFase.Size = New System.Drawing.Size(200, 22)
        Me.txtFase.TabIndex = 21
        '
        'lblSN
        '
        Me.lblSN.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSN.Location = New System.Drawing.Point(424, 185)
        Me.lblSN.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(24, 14)
        Me.lblSN.TabIndex = 22
        Me.lblSN.Text = "S/N:"
        '
        'txtSN
        '
        Me.txtSN.Location = New System.Drawing.Point(424, 203)
        Me.txtSN.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSN.Properties.Appearance.Options.UseFont = True
        Me.txtSN.Size = New System.Drawing.Size(200, 22)
        Me.txtSN.TabIndex = 23
        '
        'lblQnt
        '
        Me.lblQnt.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQnt.Location = New System.Drawing.Point(630, 185)
        Me.lblQnt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblQnt.Name = "lblQnt"
        Me.lblQnt.Size = New System.Drawing.Size(51, 14)
        Me.lblQnt.TabIndex = 24
        Me.lblQnt.Text = "Quantità:"
        '
        'txtQnt
        '
        Me.txtQnt.Location = New System.Drawing.Point(630, 203)
        Me.txtQnt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtQnt.Name = "txtQnt"
        Me.txtQnt.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtQnt.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQnt.Properties.Appearance.Options.UseBackColor = True
        Me.txtQnt.Properties.Appearance.Options.UseFont = True
        Me.txtQnt.Properties.Appearance.Options.UseTextOptions = True
        Me.txtQnt.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtQnt.Properties.ReadOnly = True
        Me.txtQnt.Size = New System.Drawing.Size(200, 22)
        Me.txtQnt.TabIndex = 25
        Me.txtQnt.TabStop = False
        '
        'lblPartnumberDescrizione
        '
        Me.lblPartnumberDescrizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartnumberDescrizione.Location = New System.Drawing.Point(218, 89)
        Me.lblPartnumberDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartnumberDescrizione.Name = "lblPartnumberDescrizione"
        Me.lblPartnumberDescrizione.Size = New System.Drawing.Size(64, 14)
        Me.lblPartnumberDescrizione.TabIndex = 8
        Me.lblPartnumberDescrizione.Text = "Descrizione:"
        '
        'lblProdotto
        '
        Me.lblProdotto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdotto.Location = New System.Drawing.Point(12, 233)
        Me.lblProdotto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblProdotto.Name = "lblProdotto"
        Me.lblProdotto.Size = New System.Drawing.Size(53, 14)
        Me.lblProdotto.TabIndex = 26
        Me.lblProdotto.Text = "Prodotto:"
        '
        'txtProdotto
        '
        Me.txtProdotto.Location = New System.Drawing.Point(12, 251)
        Me.txtProdotto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProdotto.Name = "txtProdotto"
        Me.txtProdotto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdotto.Properties.Appearance.Options.UseFont = True
        Me.txtProdotto.Properties.MaxLength = 11
        Me.txtProdotto.Size = New System.Drawing.Size(406, 22)
        Me.txtProdotto.TabIndex = 27
        '
        'lblSpessoreRichiesto
        '
        Me.lblSpessoreRichiesto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpessoreRichiesto.Location = New System.Drawing.Point(424, 233)
        Me.lblSpessoreRichiesto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpessoreRichiesto.Name = "lblSpessoreRichiesto"
        Me.lblSpessoreRichiesto.Size = New System.Drawing.Size(105, 14)
        Me.lblSpessoreRichiesto.TabIndex = 28
        Me.lblSpessoreRichiesto.Text = "Spessore Richiesto:"
        '
        'txtSpessoreRichiesto
        '
        Me.txtSpessoreRichiesto.Location = New System.Drawing.Point(424, 251)
        Me.txtSpessoreRichiesto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpessoreRichiesto.Name = "txtSpessoreRichiesto"
        Me.txtSpessoreRichiesto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpessoreRichiesto.Properties.Appearance.Options.UseFont = True
        Me.txtSpessoreRichiesto.Properties.MaxLength = 11
        Me.txtSpessoreRichiesto.Size = New System.Drawing.Size(200, 22)
        Me.txtSpessoreRichiesto.TabIndex = 29
        '
        'lblSpessoreRilevato
        '
        Me.lblSpessoreRilevato.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpessoreRilevato.Location = New System.Drawing.Point(630, 233)
        Me.lblSpessoreRilevato.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpessoreRilevato.Name = "lblSpessoreRilevato"
        Me.lblSpessoreRilevato.Size = New System.Drawing.Size(99, 14)
        Me.lblSpessoreRilevato.TabIndex = 30
        Me.lblSpessoreRilevato.Text = "Spessore Rilevato:"
        '
        'txtSpessoreRilevato
        '
        Me.txtSpessoreRilevato.Location = New System.Drawing.Point(630, 251)
        Me.txtSpessoreRilevato.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpessoreRilevato.Name = "txtSpessoreRilevato"
        Me.txtSpessoreRilevato.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpessoreRilevato.Properties.Appearance.Options.UseFont = True
        Me.txtSpessoreRilevato.Properties.MaxLength = 11
        Me.txtSpessoreRilevato.Size = New System.Drawing.Size(200, 22)
        Me.txtSpessoreRilevato.TabIndex = 31
        '
        'lblControlloAdesione
        '
        Me.lblControlloAdesione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblControlloAdesione.Location = New System.Drawing.Point(12, 377)
        Me.lblControlloAdesione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblControlloAdesione.Name = "lblControlloAdesione"
        Me.lblControlloAdesione.Size = New System.Drawing.Size(104, 14)
        Me.lblControlloAdesione.TabIndex = 34
        Me.lblControlloAdesione.Text = "Controllo adesione:"
        '
        'txtControlloAdesione
        '
        Me.txtControlloAdesione.Location = New System.Drawing.Point(12, 395)
        Me.txtControlloAdesione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtControlloAdesione.Name = "txtControlloAdesione"
        Me.txtControlloAdesione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtControlloAdesione.Properties.Appearance.Options.UseFont = True
        Me.txtControlloAdesione.Properties.Appearance.Options.UseTextOptions = True
        Me.txtControlloAdesione.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.txtControlloAdesione.Properties.AutoHeight = False
        Me.txtControlloAdesione.Size = New System.Drawing.Size(818, 70)
        Me.txtControlloAdesione.TabIndex = 35
        '
        'cmbEsito
        '
        Me.cmbEsito.Location = New System.Drawing.Point(12, 491)
        Me.cmbEsito.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbEsito.Name = "cmbEsito"
        Me.cmbEsito.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEsito.Properties.Appearance.Options.UseFont = True
        Me.cmbEsito.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbEsito.Properties.Items.AddRange(New Object() {"Negativo", "Positivo"})
        Me.cmbEsito.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbEsito.Size = New System.Drawing.Size(104, 22)
        Me.cmbEsito.TabIndex = 37
        '
        'lblEsito
        '
        Me.lblEsito.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsito.Location = New System.Drawing.Point(12, 473)
        Me.lblEsito.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblEsito.Name = "lblEsito"
        Me.lblEsito.Size = New System.Drawing.Size(30, 14)
        Me.lblEsito.TabIndex = 36
        Me.lblEsito.Text = "Esito:"
        '
        'txtData
        '
        Me.txtData.Location = New System.Drawing.Point(12, 59)
        Me.txtData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtData.Name = "txtData"
        Me.txtData.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Properties.Appearance.Options.UseBackColor = True
        Me.txtData.Properties.Appearance.Options.UseFont = True
        Me.txtData.Properties.MaxLength = 100
        Me.txtData.Properties.ReadOnly = True
        Me.txtData.Size = New System.Drawing.Size(117, 22)
        Me.txtData.TabIndex = 1
        Me.txtData.TabStop = False
        '
        'lblData
        '
        Me.lblData.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(12, 42)
        Me.lblData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(29, 14)
        Me.lblData.TabIndex = 0
        Me.lblData.Text = "Data:"
        '
        'lblNumero
        '
        Me.lblNumero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumero.Location = New System.Drawing.Point(135, 42)
        Me.lblNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(47, 14)
        Me.lblNumero.TabIndex = 2
        Me.lblNumero.Text = "Numero:"
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(135, 59)
        Me.txtNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtNumero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Properties.Appearance.Options.UseBackColor = True
        Me.txtNumero.Properties.Appearance.Options.UseFont = True
        Me.txtNumero.Properties.MaxLength = 100
        Me.txtNumero.Properties.ReadOnly = True
        Me.txtNumero.Size = New System.Drawing.Size(77, 22)
        Me.txtNumero.TabIndex = 3
        Me.txtNumero.TabStop = False
        '
        'lblAccettazione
        '
        Me.lblAccettazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccettazione.Location = New System.Drawing.Point(218, 41)
        Me.lblAccettazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAccettazione.Name = "lblAccettazione"
        Me.lblAccettazione.Size = New System.Drawing.Size(75, 14)
        Me.lblAccettazione.TabIndex = 12
        Me.lblAccettazione.Text = "Accettazione:"
        '
        'txtAccettazione
        '
        Me.txtAccettazione.Location = New System.Drawing.Point(218, 59)
        Me.txtAccettazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAccettazione.Name = "txtAccettazione"
        Me.txtAccettazione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtAccettazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccettazione.Properties.Appearance.Options.UseBackColor = True
        Me.txtAccettazione.Properties.Appearance.Options.UseFont = True
        Me.txtAccettazione.Properties.MaxLength = 11
        Me.txtAccettazione.Properties.ReadOnly = True
        Me.txtAccettazione.Size = New System.Drawing.Size(200, 22)
        Me.txtAccettazione.TabIndex = 13
        Me.txtAccettazione.TabStop = False
        '
        'txtOperatore
        '
        Me.txtOperatore.Location = New System.Drawing.Point(568, 491)
        Me.txtOperatore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOperatore.Name = "txtOperatore"
        Me.txtOperatore.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtOperatore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperatore.Properties.Appearance.Options.UseBackColor = True
        Me.txtOperatore.Properties.Appearance.Options.UseFont = True
        Me.txtOperatore.Properties.MaxLength = 100
        Me.txtOperatore.Size = New System.Drawing.Size(262, 22)
        Me.txtOperatore.TabIndex = 46
        Me.txtOperatore.TabStop = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(568, 473)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(60, 14)
        Me.LabelControl2.TabIndex = 45
        Me.LabelControl2.Text = "Operatore:"
        '
        'frmTestReportDati
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(843, 526)
        Me.Controls.Add(Me.txtOperatore)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.lblNumero)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.cmbEsito)
        Me.Controls.Add(Me.lblEsito)
        Me.Controls.Add(Me.txtPartnumberDescrizione)
        Me.Controls.Add(Me.txtPartNumber)
        Me.Controls.Add(Me.lblPartnumberDescrizione)
        Me.Controls.Add(Me.lblPartnumber)
        Me.Controls.Add(Me.txtQnt)
        Me.Controls.Add(Me.txtFase)
        Me.Controls.Add(Me.lblQnt)
        Me.Controls.Add(Me.lblFase)
        Me.Controls.Add(Me.txtSN)
        Me.Controls.Add(Me.lblSN)
        Me.Controls.Add(Me.txtPartita)
        Me.Controls.Add(Me.lblPartita)
        Me.Controls.Add(Me.txtMateriale)
        Me.Controls.Add(Me.lblMateriale)
        Me.Controls.Add(Me.txtControlloAdesione)
        Me.Controls.Add(Me.txtAspetto)
        Me.Controls.Add(Me.lblControlloAdesione)
        Me.Controls.Add(Me.lblAspetto)
        Me.Controls.Add(Me.txtODL)
        Me.Controls.Add(Me.lblODL)
        Me.Controls.Add(Me.txtSpessoreRilevato)
        Me.Controls.Add(Me.txtSpessoreRichiesto)
        Me.Controls.Add(Me.lblSpessoreRilevato)
        Me.Controls.Add(Me.txtProdotto)
        Me.Controls.Add(Me.lblSpessoreRichiesto)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.lblProdotto)
        Me.Controls.Add(Me.txtAccettazione)
        Me.Controls.Add(Me.txtSpecifica)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.lblAccettazione)
        Me.Controls.Add(Me.txtProgramma)
        Me.Controls.Add(Me.lblSpecifica)
        Me.Controls.Add(Me.lblProgramma)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmTestReportDati"
        Me.Text = "Test Report"
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProgramma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpecifica.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtODL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMateriale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAspetto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartnumberDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartita.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQnt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProdotto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpessoreRichiesto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpessoreRilevato.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtControlloAdesione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEsito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccettazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOperatore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSpecifica As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtProgramma As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSpecifica As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblProgramma As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMateriale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMateriale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtODL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblODL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAspetto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAspetto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPartnumberDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPartNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPartnumberDescrizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPartnumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtQnt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFase As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblQnt As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblFase As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSN As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPartita As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPartita As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtControlloAdesione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblControlloAdesione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSpessoreRilevato As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSpessoreRichiesto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSpessoreRilevato As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtProdotto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSpessoreRichiesto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCliente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProdotto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbEsito As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblEsito As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNumero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNumero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtData As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAccettazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAccettazione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOperatore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
