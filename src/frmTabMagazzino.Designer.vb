<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabMagazzino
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTabMagazzino))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.txtProdotto = New DevExpress.XtraEditors.TextEdit()
        Me.lblProdotto = New DevExpress.XtraEditors.LabelControl()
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
        Me.barInserisciProvenienza = New DevExpress.XtraBars.BarButtonItem()
        Me.barVisualizzaProvenienza = New DevExpress.XtraBars.BarButtonItem()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.lblSpecificaMateriale = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpecificaMateriale = New DevExpress.XtraEditors.TextEdit()
        Me.txtId_Base = New DevExpress.XtraEditors.TextEdit()
        Me.lblId_Base = New DevExpress.XtraEditors.LabelControl()
        Me.lbId_Catalyst = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_Catalyst = New DevExpress.XtraEditors.TextEdit()
        Me.txtId_Thinner1 = New DevExpress.XtraEditors.TextEdit()
        Me.lbId_Thinner1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_Thinner2 = New DevExpress.XtraEditors.TextEdit()
        Me.lblId_Thinner2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.txtDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblDescrizione = New DevExpress.XtraEditors.LabelControl()
        Me.txtColore = New DevExpress.XtraEditors.TextEdit()
        Me.lblColore = New DevExpress.XtraEditors.LabelControl()
        Me.devGrid = New DevExpress.XtraGrid.GridControl()
        Me.devGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblNormative = New DevExpress.XtraEditors.LabelControl()
        Me.popMenuGrid = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.gbKit = New System.Windows.Forms.GroupBox()
        Me.lblKitLitri = New DevExpress.XtraEditors.LabelControl()
        Me.lblConsMensile = New DevExpress.XtraEditors.LabelControl()
        Me.txtLitriKit = New DevExpress.XtraEditors.TextEdit()
        Me.txtConsMensile = New DevExpress.XtraEditors.TextEdit()
        Me.rbAcquistato = New System.Windows.Forms.RadioButton()
        Me.rbContoLavoro = New System.Windows.Forms.RadioButton()
        Me.txtKitNonScaduti = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtKitScaduti = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPuntoRiordino = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtKitLtMesi = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtKitTotali = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProdotto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpecificaMateriale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_Base.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_Catalyst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_Thinner1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_Thinner2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popMenuGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbKit.SuspendLayout()
        CType(Me.txtLitriKit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConsMensile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKitNonScaduti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKitScaduti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPuntoRiordino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKitLtMesi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKitTotali.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(74, 50)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(40, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "Codice:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(118, 47)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Properties.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(114, 22)
        Me.txtCodice.TabIndex = 1
        Me.txtCodice.TabStop = False
        '
        'txtProdotto
        '
        Me.txtProdotto.Location = New System.Drawing.Point(118, 79)
        Me.txtProdotto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProdotto.Name = "txtProdotto"
        Me.txtProdotto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdotto.Properties.Appearance.Options.UseFont = True
        Me.txtProdotto.Size = New System.Drawing.Size(544, 22)
        Me.txtProdotto.TabIndex = 3
        '
        'lblProdotto
        '
        Me.lblProdotto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProdotto.Location = New System.Drawing.Point(61, 82)
        Me.lblProdotto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblProdotto.Name = "lblProdotto"
        Me.lblProdotto.Size = New System.Drawing.Size(53, 14)
        Me.lblProdotto.TabIndex = 2
        Me.lblProdotto.Text = "Prodotto:"
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.barForm.Text = "Tools"
        '
        'btnNuovo
        '
        Me.btnNuovo.Caption = "&Nuovo"
        Me.btnNuovo.Glyph = CType(resources.GetObject("btnNuovo.Glyph"), System.Drawing.Image)
        Me.btnNuovo.Id = 0
        Me.btnNuovo.LargeGlyph = CType(resources.GetObject("btnNuovo.LargeGlyph"), System.Drawing.Image)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'btnSalva
        '
        Me.btnSalva.Caption = "&Salva"
        Me.btnSalva.Glyph = CType(resources.GetObject("btnSalva.Glyph"), System.Drawing.Image)
        Me.btnSalva.Id = 1
        Me.btnSalva.LargeGlyph = CType(resources.GetObject("btnSalva.LargeGlyph"), System.Drawing.Image)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'btnElimina
        '
        Me.btnElimina.Caption = "&Elimina"
        Me.btnElimina.Glyph = CType(resources.GetObject("btnElimina.Glyph"), System.Drawing.Image)
        Me.btnElimina.Id = 2
        Me.btnElimina.LargeGlyph = CType(resources.GetObject("btnElimina.LargeGlyph"), System.Drawing.Image)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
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
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa, Me.barInserisciProvenienza, Me.barVisualizzaProvenienza})
        Me.bmToolbar.MaxItemId = 10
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
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 583)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1008, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 552)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1008, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 552)
        '
        'barInserisciProvenienza
        '
        Me.barInserisciProvenienza.Caption = "Inserisci Provenienza/Scadenza"
        Me.barInserisciProvenienza.Glyph = CType(resources.GetObject("barInserisciProvenienza.Glyph"), System.Drawing.Image)
        Me.barInserisciProvenienza.Id = 8
        Me.barInserisciProvenienza.LargeGlyph = CType(resources.GetObject("barInserisciProvenienza.LargeGlyph"), System.Drawing.Image)
        Me.barInserisciProvenienza.Name = "barInserisciProvenienza"
        '
        'barVisualizzaProvenienza
        '
        Me.barVisualizzaProvenienza.Caption = "Visualizza Provenienza/Scadenza"
        Me.barVisualizzaProvenienza.Glyph = CType(resources.GetObject("barVisualizzaProvenienza.Glyph"), System.Drawing.Image)
        Me.barVisualizzaProvenienza.Id = 9
        Me.barVisualizzaProvenienza.LargeGlyph = CType(resources.GetObject("barVisualizzaProvenienza.LargeGlyph"), System.Drawing.Image)
        Me.barVisualizzaProvenienza.Name = "barVisualizzaProvenienza"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Location = New System.Drawing.Point(698, 3)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(306, 23)
        Me.lblTitle.TabIndex = 19
        Me.lblTitle.Text = "Anagrafica Magazzino"
        '
        'lblSpecificaMateriale
        '
        Me.lblSpecificaMateriale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecificaMateriale.Location = New System.Drawing.Point(11, 112)
        Me.lblSpecificaMateriale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpecificaMateriale.Name = "lblSpecificaMateriale"
        Me.lblSpecificaMateriale.Size = New System.Drawing.Size(103, 14)
        Me.lblSpecificaMateriale.TabIndex = 4
        Me.lblSpecificaMateriale.Text = "Specifica Materiale:"
        '
        'txtSpecificaMateriale
        '
        Me.txtSpecificaMateriale.Location = New System.Drawing.Point(118, 109)
        Me.txtSpecificaMateriale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpecificaMateriale.Name = "txtSpecificaMateriale"
        Me.txtSpecificaMateriale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecificaMateriale.Properties.Appearance.Options.UseFont = True
        Me.txtSpecificaMateriale.Size = New System.Drawing.Size(544, 22)
        Me.txtSpecificaMateriale.TabIndex = 5
        '
        'txtId_Base
        '
        Me.txtId_Base.Location = New System.Drawing.Point(118, 201)
        Me.txtId_Base.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_Base.Name = "txtId_Base"
        Me.txtId_Base.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_Base.Properties.Appearance.Options.UseFont = True
        Me.txtId_Base.Size = New System.Drawing.Size(252, 22)
        Me.txtId_Base.TabIndex = 11
        '
        'lblId_Base
        '
        Me.lblId_Base.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId_Base.Location = New System.Drawing.Point(62, 204)
        Me.lblId_Base.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblId_Base.Name = "lblId_Base"
        Me.lblId_Base.Size = New System.Drawing.Size(47, 14)
        Me.lblId_Base.TabIndex = 10
        Me.lblId_Base.Text = "Id_Base:"
        '
        'lbId_Catalyst
        '
        Me.lbId_Catalyst.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbId_Catalyst.Location = New System.Drawing.Point(391, 204)
        Me.lbId_Catalyst.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lbId_Catalyst.Name = "lbId_Catalyst"
        Me.lbId_Catalyst.Size = New System.Drawing.Size(64, 14)
        Me.lbId_Catalyst.TabIndex = 12
        Me.lbId_Catalyst.Text = "Id_Catalyst:"
        '
        'txtId_Catalyst
        '
        Me.txtId_Catalyst.Location = New System.Drawing.Point(461, 201)
        Me.txtId_Catalyst.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_Catalyst.Name = "txtId_Catalyst"
        Me.txtId_Catalyst.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_Catalyst.Properties.Appearance.Options.UseFont = True
        Me.txtId_Catalyst.Size = New System.Drawing.Size(201, 22)
        Me.txtId_Catalyst.TabIndex = 13
        '
        'txtId_Thinner1
        '
        Me.txtId_Thinner1.Location = New System.Drawing.Point(118, 231)
        Me.txtId_Thinner1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_Thinner1.Name = "txtId_Thinner1"
        Me.txtId_Thinner1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_Thinner1.Properties.Appearance.Options.UseFont = True
        Me.txtId_Thinner1.Size = New System.Drawing.Size(252, 22)
        Me.txtId_Thinner1.TabIndex = 15
        '
        'lbId_Thinner1
        '
        Me.lbId_Thinner1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbId_Thinner1.Location = New System.Drawing.Point(45, 235)
        Me.lbId_Thinner1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lbId_Thinner1.Name = "lbId_Thinner1"
        Me.lbId_Thinner1.Size = New System.Drawing.Size(71, 14)
        Me.lbId_Thinner1.TabIndex = 14
        Me.lbId_Thinner1.Text = "Id_Thinner1:"
        '
        'txtId_Thinner2
        '
        Me.txtId_Thinner2.Location = New System.Drawing.Point(461, 231)
        Me.txtId_Thinner2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_Thinner2.Name = "txtId_Thinner2"
        Me.txtId_Thinner2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_Thinner2.Properties.Appearance.Options.UseFont = True
        Me.txtId_Thinner2.Size = New System.Drawing.Size(201, 22)
        Me.txtId_Thinner2.TabIndex = 17
        '
        'lblId_Thinner2
        '
        Me.lblId_Thinner2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId_Thinner2.Location = New System.Drawing.Point(382, 235)
        Me.lblId_Thinner2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblId_Thinner2.Name = "lblId_Thinner2"
        Me.lblId_Thinner2.Size = New System.Drawing.Size(71, 14)
        Me.lblId_Thinner2.TabIndex = 16
        Me.lblId_Thinner2.Text = "Id_Thinner2:"
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(597, 49)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(65, 22)
        Me.txtId_sys.TabIndex = 18
        Me.txtId_sys.Visible = False
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(118, 139)
        Me.txtDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtDescrizione.Size = New System.Drawing.Size(544, 22)
        Me.txtDescrizione.TabIndex = 7
        '
        'lblDescrizione
        '
        Me.lblDescrizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescrizione.Location = New System.Drawing.Point(50, 143)
        Me.lblDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(64, 14)
        Me.lblDescrizione.TabIndex = 6
        Me.lblDescrizione.Text = "Descrizione:"
        '
        'txtColore
        '
        Me.txtColore.Location = New System.Drawing.Point(118, 169)
        Me.txtColore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtColore.Name = "txtColore"
        Me.txtColore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColore.Properties.Appearance.Options.UseFont = True
        Me.txtColore.Size = New System.Drawing.Size(252, 22)
        Me.txtColore.TabIndex = 9
        '
        'lblColore
        '
        Me.lblColore.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColore.Location = New System.Drawing.Point(74, 173)
        Me.lblColore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblColore.Name = "lblColore"
        Me.lblColore.Size = New System.Drawing.Size(38, 14)
        Me.lblColore.TabIndex = 8
        Me.lblColore.Text = "Colore:"
        '
        'devGrid
        '
        Me.devGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGrid.Location = New System.Drawing.Point(12, 293)
        Me.devGrid.MainView = Me.devGridView
        Me.devGrid.Name = "devGrid"
        Me.devGrid.Size = New System.Drawing.Size(984, 278)
        Me.devGrid.TabIndex = 80
        Me.devGrid.TabStop = False
        Me.devGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridView})
        '
        'devGridView
        '
        Me.devGridView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridView.GridControl = Me.devGrid
        Me.devGridView.Name = "devGridView"
        Me.devGridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.devGridView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridView.OptionsView.ShowGroupPanel = False
        '
        'lblNormative
        '
        Me.lblNormative.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormative.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblNormative.Location = New System.Drawing.Point(11, 272)
        Me.lblNormative.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNormative.Name = "lblNormative"
        Me.lblNormative.Size = New System.Drawing.Size(150, 14)
        Me.lblNormative.TabIndex = 79
        Me.lblNormative.Text = "Provenienza / Scadenza:"
        '
        'popMenuGrid
        '
        Me.popMenuGrid.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barInserisciProvenienza), New DevExpress.XtraBars.LinkPersistInfo(Me.barVisualizzaProvenienza)})
        Me.popMenuGrid.Manager = Me.bmToolbar
        Me.popMenuGrid.Name = "popMenuGrid"
        '
        'gbKit
        '
        Me.gbKit.Controls.Add(Me.lblKitLitri)
        Me.gbKit.Controls.Add(Me.lblConsMensile)
        Me.gbKit.Controls.Add(Me.txtLitriKit)
        Me.gbKit.Controls.Add(Me.txtConsMensile)
        Me.gbKit.Controls.Add(Me.rbAcquistato)
        Me.gbKit.Controls.Add(Me.rbContoLavoro)
        Me.gbKit.Controls.Add(Me.txtKitNonScaduti)
        Me.gbKit.Controls.Add(Me.LabelControl3)
        Me.gbKit.Controls.Add(Me.txtKitScaduti)
        Me.gbKit.Controls.Add(Me.LabelControl2)
        Me.gbKit.Controls.Add(Me.txtPuntoRiordino)
        Me.gbKit.Controls.Add(Me.LabelControl5)
        Me.gbKit.Controls.Add(Me.txtKitLtMesi)
        Me.gbKit.Controls.Add(Me.LabelControl4)
        Me.gbKit.Controls.Add(Me.txtKitTotali)
        Me.gbKit.Controls.Add(Me.LabelControl1)
        Me.gbKit.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbKit.ForeColor = System.Drawing.Color.Maroon
        Me.gbKit.Location = New System.Drawing.Point(673, 42)
        Me.gbKit.Name = "gbKit"
        Me.gbKit.Size = New System.Drawing.Size(323, 235)
        Me.gbKit.TabIndex = 85
        Me.gbKit.TabStop = False
        Me.gbKit.Text = "Info Kit Vernice"
        '
        'lblKitLitri
        '
        Me.lblKitLitri.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKitLitri.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblKitLitri.Location = New System.Drawing.Point(112, 185)
        Me.lblKitLitri.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblKitLitri.Name = "lblKitLitri"
        Me.lblKitLitri.Size = New System.Drawing.Size(37, 14)
        Me.lblKitLitri.TabIndex = 12
        Me.lblKitLitri.Text = "Litri Kit"
        '
        'lblConsMensile
        '
        Me.lblConsMensile.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConsMensile.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblConsMensile.Location = New System.Drawing.Point(112, 138)
        Me.lblConsMensile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblConsMensile.Name = "lblConsMensile"
        Me.lblConsMensile.Size = New System.Drawing.Size(91, 14)
        Me.lblConsMensile.TabIndex = 12
        Me.lblConsMensile.Text = "Cons. Mensile Kit"
        '
        'txtLitriKit
        '
        Me.txtLitriKit.EditValue = "0,00"
        Me.txtLitriKit.Location = New System.Drawing.Point(112, 202)
        Me.txtLitriKit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLitriKit.Name = "txtLitriKit"
        Me.txtLitriKit.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtLitriKit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLitriKit.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.txtLitriKit.Properties.Appearance.Options.UseBackColor = True
        Me.txtLitriKit.Properties.Appearance.Options.UseFont = True
        Me.txtLitriKit.Properties.Appearance.Options.UseForeColor = True
        Me.txtLitriKit.Properties.Appearance.Options.UseTextOptions = True
        Me.txtLitriKit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtLitriKit.Properties.Mask.EditMask = "n2"
        Me.txtLitriKit.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtLitriKit.Size = New System.Drawing.Size(100, 26)
        Me.txtLitriKit.TabIndex = 11
        '
        'txtConsMensile
        '
        Me.txtConsMensile.EditValue = "0,00"
        Me.txtConsMensile.Location = New System.Drawing.Point(112, 155)
        Me.txtConsMensile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtConsMensile.Name = "txtConsMensile"
        Me.txtConsMensile.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtConsMensile.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsMensile.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.txtConsMensile.Properties.Appearance.Options.UseBackColor = True
        Me.txtConsMensile.Properties.Appearance.Options.UseFont = True
        Me.txtConsMensile.Properties.Appearance.Options.UseForeColor = True
        Me.txtConsMensile.Properties.Appearance.Options.UseTextOptions = True
        Me.txtConsMensile.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtConsMensile.Properties.Mask.EditMask = "n2"
        Me.txtConsMensile.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtConsMensile.Size = New System.Drawing.Size(100, 26)
        Me.txtConsMensile.TabIndex = 11
        '
        'rbAcquistato
        '
        Me.rbAcquistato.AutoSize = True
        Me.rbAcquistato.ForeColor = System.Drawing.Color.Black
        Me.rbAcquistato.Location = New System.Drawing.Point(175, 38)
        Me.rbAcquistato.Name = "rbAcquistato"
        Me.rbAcquistato.Size = New System.Drawing.Size(97, 20)
        Me.rbAcquistato.TabIndex = 10
        Me.rbAcquistato.TabStop = True
        Me.rbAcquistato.Text = "Acquistato"
        Me.rbAcquistato.UseVisualStyleBackColor = True
        '
        'rbContoLavoro
        '
        Me.rbContoLavoro.AutoSize = True
        Me.rbContoLavoro.ForeColor = System.Drawing.Color.Black
        Me.rbContoLavoro.Location = New System.Drawing.Point(53, 38)
        Me.rbContoLavoro.Name = "rbContoLavoro"
        Me.rbContoLavoro.Size = New System.Drawing.Size(113, 20)
        Me.rbContoLavoro.TabIndex = 10
        Me.rbContoLavoro.TabStop = True
        Me.rbContoLavoro.Text = "Conto Lavoro"
        Me.rbContoLavoro.UseVisualStyleBackColor = True
        '
        'txtKitNonScaduti
        '
        Me.txtKitNonScaduti.EditValue = "0"
        Me.txtKitNonScaduti.Location = New System.Drawing.Point(218, 97)
        Me.txtKitNonScaduti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtKitNonScaduti.Name = "txtKitNonScaduti"
        Me.txtKitNonScaduti.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtKitNonScaduti.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKitNonScaduti.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.txtKitNonScaduti.Properties.Appearance.Options.UseBackColor = True
        Me.txtKitNonScaduti.Properties.Appearance.Options.UseFont = True
        Me.txtKitNonScaduti.Properties.Appearance.Options.UseForeColor = True
        Me.txtKitNonScaduti.Properties.Appearance.Options.UseTextOptions = True
        Me.txtKitNonScaduti.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtKitNonScaduti.Properties.ReadOnly = True
        Me.txtKitNonScaduti.Size = New System.Drawing.Size(100, 26)
        Me.txtKitNonScaduti.TabIndex = 9
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl3.Location = New System.Drawing.Point(218, 80)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(84, 14)
        Me.LabelControl3.TabIndex = 8
        Me.LabelControl3.Text = "Kit Non Scaduti"
        '
        'txtKitScaduti
        '
        Me.txtKitScaduti.EditValue = "0"
        Me.txtKitScaduti.Location = New System.Drawing.Point(112, 97)
        Me.txtKitScaduti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtKitScaduti.Name = "txtKitScaduti"
        Me.txtKitScaduti.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtKitScaduti.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKitScaduti.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtKitScaduti.Properties.Appearance.Options.UseBackColor = True
        Me.txtKitScaduti.Properties.Appearance.Options.UseFont = True
        Me.txtKitScaduti.Properties.Appearance.Options.UseForeColor = True
        Me.txtKitScaduti.Properties.Appearance.Options.UseTextOptions = True
        Me.txtKitScaduti.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtKitScaduti.Properties.ReadOnly = True
        Me.txtKitScaduti.Size = New System.Drawing.Size(100, 26)
        Me.txtKitScaduti.TabIndex = 9
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl2.Location = New System.Drawing.Point(112, 80)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(58, 14)
        Me.LabelControl2.TabIndex = 8
        Me.LabelControl2.Text = "Kit Scaduti"
        '
        'txtPuntoRiordino
        '
        Me.txtPuntoRiordino.EditValue = "0"
        Me.txtPuntoRiordino.Location = New System.Drawing.Point(218, 155)
        Me.txtPuntoRiordino.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPuntoRiordino.Name = "txtPuntoRiordino"
        Me.txtPuntoRiordino.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPuntoRiordino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPuntoRiordino.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.txtPuntoRiordino.Properties.Appearance.Options.UseBackColor = True
        Me.txtPuntoRiordino.Properties.Appearance.Options.UseFont = True
        Me.txtPuntoRiordino.Properties.Appearance.Options.UseForeColor = True
        Me.txtPuntoRiordino.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPuntoRiordino.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtPuntoRiordino.Properties.Mask.EditMask = "n0"
        Me.txtPuntoRiordino.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtPuntoRiordino.Size = New System.Drawing.Size(100, 26)
        Me.txtPuntoRiordino.TabIndex = 9
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl5.Location = New System.Drawing.Point(218, 138)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(98, 14)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "Punto Riordino Kit"
        '
        'txtKitLtMesi
        '
        Me.txtKitLtMesi.EditValue = "0"
        Me.txtKitLtMesi.Location = New System.Drawing.Point(6, 155)
        Me.txtKitLtMesi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtKitLtMesi.Name = "txtKitLtMesi"
        Me.txtKitLtMesi.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtKitLtMesi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKitLtMesi.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.txtKitLtMesi.Properties.Appearance.Options.UseBackColor = True
        Me.txtKitLtMesi.Properties.Appearance.Options.UseFont = True
        Me.txtKitLtMesi.Properties.Appearance.Options.UseForeColor = True
        Me.txtKitLtMesi.Properties.Appearance.Options.UseTextOptions = True
        Me.txtKitLtMesi.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtKitLtMesi.Properties.Mask.EditMask = "n0"
        Me.txtKitLtMesi.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtKitLtMesi.Size = New System.Drawing.Size(100, 26)
        Me.txtKitLtMesi.TabIndex = 9
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl4.Location = New System.Drawing.Point(6, 138)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(68, 14)
        Me.LabelControl4.TabIndex = 8
        Me.LabelControl4.Text = "LT gg cal Kit"
        '
        'txtKitTotali
        '
        Me.txtKitTotali.EditValue = "0"
        Me.txtKitTotali.Location = New System.Drawing.Point(6, 97)
        Me.txtKitTotali.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtKitTotali.Name = "txtKitTotali"
        Me.txtKitTotali.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtKitTotali.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKitTotali.Properties.Appearance.Options.UseBackColor = True
        Me.txtKitTotali.Properties.Appearance.Options.UseFont = True
        Me.txtKitTotali.Properties.Appearance.Options.UseTextOptions = True
        Me.txtKitTotali.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtKitTotali.Properties.ReadOnly = True
        Me.txtKitTotali.Size = New System.Drawing.Size(100, 26)
        Me.txtKitTotali.TabIndex = 9
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LabelControl1.Location = New System.Drawing.Point(6, 80)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 14)
        Me.LabelControl1.TabIndex = 8
        Me.LabelControl1.Text = "Kit Totali"
        '
        'frmTabMagazzino
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 583)
        Me.Controls.Add(Me.gbKit)
        Me.Controls.Add(Me.devGrid)
        Me.Controls.Add(Me.lblNormative)
        Me.Controls.Add(Me.txtColore)
        Me.Controls.Add(Me.lblColore)
        Me.Controls.Add(Me.txtDescrizione)
        Me.Controls.Add(Me.lblDescrizione)
        Me.Controls.Add(Me.txtId_Thinner2)
        Me.Controls.Add(Me.lblId_Thinner2)
        Me.Controls.Add(Me.txtId_Thinner1)
        Me.Controls.Add(Me.lbId_Thinner1)
        Me.Controls.Add(Me.txtId_Catalyst)
        Me.Controls.Add(Me.lbId_Catalyst)
        Me.Controls.Add(Me.txtId_Base)
        Me.Controls.Add(Me.lblId_Base)
        Me.Controls.Add(Me.txtSpecificaMateriale)
        Me.Controls.Add(Me.lblSpecificaMateriale)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtProdotto)
        Me.Controls.Add(Me.lblProdotto)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmTabMagazzino"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anagrafica Magazzino"
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProdotto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpecificaMateriale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_Base.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_Catalyst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_Thinner1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_Thinner2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popMenuGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbKit.ResumeLayout(False)
        Me.gbKit.PerformLayout()
        CType(Me.txtLitriKit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConsMensile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKitNonScaduti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKitScaduti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPuntoRiordino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKitLtMesi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKitTotali.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtProdotto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProdotto As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents txtSpecificaMateriale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSpecificaMateriale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_Thinner2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblId_Thinner2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_Thinner1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbId_Thinner1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_Catalyst As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbId_Catalyst As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_Base As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblId_Base As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblColore As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDescrizione As DevExpress.XtraEditors.LabelControl
    Private WithEvents devGrid As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblNormative As DevExpress.XtraEditors.LabelControl
    Friend WithEvents popMenuGrid As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barInserisciProvenienza As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barVisualizzaProvenienza As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents gbKit As System.Windows.Forms.GroupBox
    Friend WithEvents txtKitNonScaduti As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKitScaduti As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPuntoRiordino As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKitLtMesi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKitTotali As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rbAcquistato As System.Windows.Forms.RadioButton
    Friend WithEvents rbContoLavoro As System.Windows.Forms.RadioButton
    Friend WithEvents lblConsMensile As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtConsMensile As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblKitLitri As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLitriKit As DevExpress.XtraEditors.TextEdit
End Class
