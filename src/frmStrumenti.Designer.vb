<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStrumenti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStrumenti))
        Me.lblOrdine = New DevExpress.XtraEditors.LabelControl()
        Me.txtOrdineRaccoglitore = New DevExpress.XtraEditors.TextEdit()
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
        Me.lblNote = New DevExpress.XtraEditors.LabelControl()
        Me.txtGrandezza = New DevExpress.XtraEditors.TextEdit()
        Me.lblGrandezza = New DevExpress.XtraEditors.LabelControl()
        Me.lblStrumento = New DevExpress.XtraEditors.LabelControl()
        Me.txtStrumento = New DevExpress.XtraEditors.TextEdit()
        Me.txtNote = New DevExpress.XtraEditors.MemoEdit()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.lblMatricola = New DevExpress.XtraEditors.LabelControl()
        Me.txtMatricola = New DevExpress.XtraEditors.TextEdit()
        Me.txtFrequenzaTaratura = New DevExpress.XtraEditors.TextEdit()
        Me.lblFrequenzaTaratura = New DevExpress.XtraEditors.LabelControl()
        Me.txtTaratoDa = New DevExpress.XtraEditors.TextEdit()
        Me.lblTaratura = New DevExpress.XtraEditors.LabelControl()
        Me.txtReparto = New DevExpress.XtraEditors.TextEdit()
        Me.lblReparto = New DevExpress.XtraEditors.LabelControl()
        Me.txtUso = New DevExpress.XtraEditors.LabelControl()
        Me.lblSoggTaratura = New DevExpress.XtraEditors.LabelControl()
        Me.lblDataScadenza = New DevExpress.XtraEditors.LabelControl()
        Me.txtTaraturaMatricola = New DevExpress.XtraEditors.TextEdit()
        Me.lblTaraturaMatricola = New DevExpress.XtraEditors.LabelControl()
        Me.lblScaduto = New DevExpress.XtraEditors.LabelControl()
        Me.cmbScaduto = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbUso = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSoggTaratura = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtDataScadenza = New DevExpress.XtraEditors.DateEdit()
        Me.btnImporta = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.txtOrdineRaccoglitore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandezza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStrumento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMatricola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFrequenzaTaratura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaratoDa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReparto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaraturaMatricola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbScaduto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSoggTaratura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataScadenza.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataScadenza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblOrdine
        '
        Me.lblOrdine.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdine.Location = New System.Drawing.Point(12, 39)
        Me.lblOrdine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblOrdine.Name = "lblOrdine"
        Me.lblOrdine.Size = New System.Drawing.Size(110, 14)
        Me.lblOrdine.TabIndex = 0
        Me.lblOrdine.Text = "Ordine Raccoglitore:"
        '
        'txtOrdineRaccoglitore
        '
        Me.txtOrdineRaccoglitore.Location = New System.Drawing.Point(12, 56)
        Me.txtOrdineRaccoglitore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOrdineRaccoglitore.Name = "txtOrdineRaccoglitore"
        Me.txtOrdineRaccoglitore.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtOrdineRaccoglitore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdineRaccoglitore.Properties.Appearance.Options.UseBackColor = True
        Me.txtOrdineRaccoglitore.Properties.Appearance.Options.UseFont = True
        Me.txtOrdineRaccoglitore.Properties.Mask.EditMask = "f0"
        Me.txtOrdineRaccoglitore.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtOrdineRaccoglitore.Properties.MaxLength = 10
        Me.txtOrdineRaccoglitore.Size = New System.Drawing.Size(156, 22)
        Me.txtOrdineRaccoglitore.TabIndex = 1
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnImporta, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa, Me.btnImporta})
        Me.bmToolbar.MaxItemId = 6
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(784, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 462)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(784, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 431)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(784, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 431)
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblTitle.Location = New System.Drawing.Point(582, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(190, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Strumenti"
        '
        'lblNote
        '
        Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(12, 237)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(156, 14)
        Me.lblNote.TabIndex = 24
        Me.lblNote.Text = "Riferimento Taratura / Note:"
        '
        'txtGrandezza
        '
        Me.txtGrandezza.Location = New System.Drawing.Point(422, 103)
        Me.txtGrandezza.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtGrandezza.Name = "txtGrandezza"
        Me.txtGrandezza.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtGrandezza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrandezza.Properties.Appearance.Options.UseBackColor = True
        Me.txtGrandezza.Properties.Appearance.Options.UseFont = True
        Me.txtGrandezza.Properties.MaxLength = 6
        Me.txtGrandezza.Size = New System.Drawing.Size(94, 22)
        Me.txtGrandezza.TabIndex = 7
        '
        'lblGrandezza
        '
        Me.lblGrandezza.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrandezza.Location = New System.Drawing.Point(422, 86)
        Me.lblGrandezza.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblGrandezza.Name = "lblGrandezza"
        Me.lblGrandezza.Size = New System.Drawing.Size(59, 14)
        Me.lblGrandezza.TabIndex = 6
        Me.lblGrandezza.Text = "Grandezza:"
        '
        'lblStrumento
        '
        Me.lblStrumento.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStrumento.Location = New System.Drawing.Point(12, 86)
        Me.lblStrumento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblStrumento.Name = "lblStrumento"
        Me.lblStrumento.Size = New System.Drawing.Size(63, 14)
        Me.lblStrumento.TabIndex = 4
        Me.lblStrumento.Text = "Strumento:"
        '
        'txtStrumento
        '
        Me.txtStrumento.Location = New System.Drawing.Point(12, 103)
        Me.txtStrumento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtStrumento.Name = "txtStrumento"
        Me.txtStrumento.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtStrumento.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStrumento.Properties.Appearance.Options.UseBackColor = True
        Me.txtStrumento.Properties.Appearance.Options.UseFont = True
        Me.txtStrumento.Properties.MaxLength = 45
        Me.txtStrumento.Size = New System.Drawing.Size(404, 22)
        Me.txtStrumento.TabIndex = 5
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(12, 254)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Properties.MaxLength = 250
        Me.txtNote.Size = New System.Drawing.Size(760, 195)
        Me.txtNote.TabIndex = 25
        Me.txtNote.UseOptimizedRendering = True
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(522, 56)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(62, 22)
        Me.txtId_sys.TabIndex = 0
        Me.txtId_sys.Visible = False
        '
        'lblMatricola
        '
        Me.lblMatricola.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMatricola.Location = New System.Drawing.Point(174, 39)
        Me.lblMatricola.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblMatricola.Name = "lblMatricola"
        Me.lblMatricola.Size = New System.Drawing.Size(51, 14)
        Me.lblMatricola.TabIndex = 2
        Me.lblMatricola.Text = "Matricola:"
        '
        'txtMatricola
        '
        Me.txtMatricola.Location = New System.Drawing.Point(174, 56)
        Me.txtMatricola.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMatricola.Name = "txtMatricola"
        Me.txtMatricola.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtMatricola.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMatricola.Properties.Appearance.Options.UseBackColor = True
        Me.txtMatricola.Properties.Appearance.Options.UseFont = True
        Me.txtMatricola.Properties.MaxLength = 45
        Me.txtMatricola.Size = New System.Drawing.Size(342, 22)
        Me.txtMatricola.TabIndex = 3
        '
        'txtFrequenzaTaratura
        '
        Me.txtFrequenzaTaratura.Location = New System.Drawing.Point(12, 150)
        Me.txtFrequenzaTaratura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFrequenzaTaratura.Name = "txtFrequenzaTaratura"
        Me.txtFrequenzaTaratura.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFrequenzaTaratura.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrequenzaTaratura.Properties.Appearance.Options.UseBackColor = True
        Me.txtFrequenzaTaratura.Properties.Appearance.Options.UseFont = True
        Me.txtFrequenzaTaratura.Properties.Mask.EditMask = "f0"
        Me.txtFrequenzaTaratura.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtFrequenzaTaratura.Properties.MaxLength = 2
        Me.txtFrequenzaTaratura.Size = New System.Drawing.Size(156, 22)
        Me.txtFrequenzaTaratura.TabIndex = 9
        '
        'lblFrequenzaTaratura
        '
        Me.lblFrequenzaTaratura.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrequenzaTaratura.Location = New System.Drawing.Point(12, 133)
        Me.lblFrequenzaTaratura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFrequenzaTaratura.Name = "lblFrequenzaTaratura"
        Me.lblFrequenzaTaratura.Size = New System.Drawing.Size(147, 14)
        Me.lblFrequenzaTaratura.TabIndex = 8
        Me.lblFrequenzaTaratura.Text = "Frequenza Taratura (Mesi):"
        '
        'txtTaratoDa
        '
        Me.txtTaratoDa.Location = New System.Drawing.Point(174, 150)
        Me.txtTaratoDa.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTaratoDa.Name = "txtTaratoDa"
        Me.txtTaratoDa.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtTaratoDa.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaratoDa.Properties.Appearance.Options.UseBackColor = True
        Me.txtTaratoDa.Properties.Appearance.Options.UseFont = True
        Me.txtTaratoDa.Properties.MaxLength = 45
        Me.txtTaratoDa.Size = New System.Drawing.Size(345, 22)
        Me.txtTaratoDa.TabIndex = 11
        '
        'lblTaratura
        '
        Me.lblTaratura.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaratura.Location = New System.Drawing.Point(174, 133)
        Me.lblTaratura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTaratura.Name = "lblTaratura"
        Me.lblTaratura.Size = New System.Drawing.Size(58, 14)
        Me.lblTaratura.TabIndex = 10
        Me.lblTaratura.Text = "Tarato Da:"
        '
        'txtReparto
        '
        Me.txtReparto.Location = New System.Drawing.Point(12, 197)
        Me.txtReparto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtReparto.Name = "txtReparto"
        Me.txtReparto.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtReparto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReparto.Properties.Appearance.Options.UseBackColor = True
        Me.txtReparto.Properties.Appearance.Options.UseFont = True
        Me.txtReparto.Properties.MaxLength = 45
        Me.txtReparto.Size = New System.Drawing.Size(156, 22)
        Me.txtReparto.TabIndex = 17
        '
        'lblReparto
        '
        Me.lblReparto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReparto.Location = New System.Drawing.Point(12, 180)
        Me.lblReparto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblReparto.Name = "lblReparto"
        Me.lblReparto.Size = New System.Drawing.Size(47, 14)
        Me.lblReparto.TabIndex = 16
        Me.lblReparto.Text = "Reparto:"
        '
        'txtUso
        '
        Me.txtUso.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUso.Location = New System.Drawing.Point(525, 133)
        Me.txtUso.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUso.Name = "txtUso"
        Me.txtUso.Size = New System.Drawing.Size(39, 14)
        Me.txtUso.TabIndex = 12
        Me.txtUso.Text = "In Uso:"
        '
        'lblSoggTaratura
        '
        Me.lblSoggTaratura.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoggTaratura.Location = New System.Drawing.Point(290, 180)
        Me.lblSoggTaratura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSoggTaratura.Name = "lblSoggTaratura"
        Me.lblSoggTaratura.Size = New System.Drawing.Size(116, 14)
        Me.lblSoggTaratura.TabIndex = 20
        Me.lblSoggTaratura.Text = "Soggetto a Taratura:"
        '
        'lblDataScadenza
        '
        Me.lblDataScadenza.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataScadenza.Location = New System.Drawing.Point(174, 180)
        Me.lblDataScadenza.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDataScadenza.Name = "lblDataScadenza"
        Me.lblDataScadenza.Size = New System.Drawing.Size(84, 14)
        Me.lblDataScadenza.TabIndex = 18
        Me.lblDataScadenza.Text = "Data Scadenza:"
        '
        'txtTaraturaMatricola
        '
        Me.txtTaraturaMatricola.Location = New System.Drawing.Point(430, 197)
        Me.txtTaraturaMatricola.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTaraturaMatricola.Name = "txtTaraturaMatricola"
        Me.txtTaraturaMatricola.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtTaraturaMatricola.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaraturaMatricola.Properties.Appearance.Options.UseBackColor = True
        Me.txtTaraturaMatricola.Properties.Appearance.Options.UseFont = True
        Me.txtTaraturaMatricola.Properties.MaxLength = 45
        Me.txtTaraturaMatricola.Size = New System.Drawing.Size(235, 22)
        Me.txtTaraturaMatricola.TabIndex = 23
        '
        'lblTaraturaMatricola
        '
        Me.lblTaraturaMatricola.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaraturaMatricola.Location = New System.Drawing.Point(430, 180)
        Me.lblTaraturaMatricola.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTaraturaMatricola.Name = "lblTaraturaMatricola"
        Me.lblTaraturaMatricola.Size = New System.Drawing.Size(115, 14)
        Me.lblTaraturaMatricola.TabIndex = 22
        Me.lblTaraturaMatricola.Text = "Tarato con Matricola:"
        '
        'lblScaduto
        '
        Me.lblScaduto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScaduto.Location = New System.Drawing.Point(590, 133)
        Me.lblScaduto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblScaduto.Name = "lblScaduto"
        Me.lblScaduto.Size = New System.Drawing.Size(49, 14)
        Me.lblScaduto.TabIndex = 14
        Me.lblScaduto.Text = "Scaduto:"
        '
        'cmbScaduto
        '
        Me.cmbScaduto.Location = New System.Drawing.Point(590, 150)
        Me.cmbScaduto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbScaduto.Name = "cmbScaduto"
        Me.cmbScaduto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbScaduto.Properties.Appearance.Options.UseFont = True
        Me.cmbScaduto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbScaduto.Properties.Items.AddRange(New Object() {"NO", "SI"})
        Me.cmbScaduto.Properties.ReadOnly = True
        Me.cmbScaduto.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbScaduto.Size = New System.Drawing.Size(75, 22)
        Me.cmbScaduto.TabIndex = 15
        '
        'cmbUso
        '
        Me.cmbUso.Location = New System.Drawing.Point(525, 150)
        Me.cmbUso.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbUso.Name = "cmbUso"
        Me.cmbUso.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUso.Properties.Appearance.Options.UseFont = True
        Me.cmbUso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUso.Properties.Items.AddRange(New Object() {"NO", "SI"})
        Me.cmbUso.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUso.Size = New System.Drawing.Size(59, 22)
        Me.cmbUso.TabIndex = 13
        '
        'cmbSoggTaratura
        '
        Me.cmbSoggTaratura.Location = New System.Drawing.Point(290, 197)
        Me.cmbSoggTaratura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbSoggTaratura.Name = "cmbSoggTaratura"
        Me.cmbSoggTaratura.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSoggTaratura.Properties.Appearance.Options.UseFont = True
        Me.cmbSoggTaratura.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSoggTaratura.Properties.Items.AddRange(New Object() {"NO", "SI"})
        Me.cmbSoggTaratura.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSoggTaratura.Size = New System.Drawing.Size(134, 22)
        Me.cmbSoggTaratura.TabIndex = 21
        '
        'txtDataScadenza
        '
        Me.txtDataScadenza.EditValue = Nothing
        Me.txtDataScadenza.Location = New System.Drawing.Point(174, 197)
        Me.txtDataScadenza.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataScadenza.Name = "txtDataScadenza"
        Me.txtDataScadenza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataScadenza.Properties.Appearance.Options.UseFont = True
        Me.txtDataScadenza.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataScadenza.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataScadenza.Properties.Mask.EditMask = ""
        Me.txtDataScadenza.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataScadenza.Size = New System.Drawing.Size(110, 22)
        Me.txtDataScadenza.TabIndex = 19
        '
        'btnImporta
        '
        Me.btnImporta.Caption = "&Importa"
        Me.btnImporta.Glyph = CType(resources.GetObject("btnImporta.Glyph"), System.Drawing.Image)
        Me.btnImporta.Id = 5
        Me.btnImporta.LargeGlyph = CType(resources.GetObject("btnImporta.LargeGlyph"), System.Drawing.Image)
        Me.btnImporta.Name = "btnImporta"
        '
        'frmStrumenti
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 462)
        Me.Controls.Add(Me.txtDataScadenza)
        Me.Controls.Add(Me.cmbSoggTaratura)
        Me.Controls.Add(Me.cmbUso)
        Me.Controls.Add(Me.cmbScaduto)
        Me.Controls.Add(Me.txtTaraturaMatricola)
        Me.Controls.Add(Me.lblTaraturaMatricola)
        Me.Controls.Add(Me.lblScaduto)
        Me.Controls.Add(Me.lblDataScadenza)
        Me.Controls.Add(Me.lblSoggTaratura)
        Me.Controls.Add(Me.txtReparto)
        Me.Controls.Add(Me.lblReparto)
        Me.Controls.Add(Me.txtUso)
        Me.Controls.Add(Me.txtTaratoDa)
        Me.Controls.Add(Me.lblTaratura)
        Me.Controls.Add(Me.txtFrequenzaTaratura)
        Me.Controls.Add(Me.lblFrequenzaTaratura)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.txtStrumento)
        Me.Controls.Add(Me.txtGrandezza)
        Me.Controls.Add(Me.lblStrumento)
        Me.Controls.Add(Me.lblGrandezza)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtMatricola)
        Me.Controls.Add(Me.lblMatricola)
        Me.Controls.Add(Me.txtOrdineRaccoglitore)
        Me.Controls.Add(Me.lblOrdine)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmStrumenti"
        Me.Text = "Strumenti"
        CType(Me.txtOrdineRaccoglitore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandezza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStrumento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMatricola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFrequenzaTaratura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaratoDa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReparto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaraturaMatricola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbScaduto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSoggTaratura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataScadenza.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataScadenza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblOrdine As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOrdineRaccoglitore As DevExpress.XtraEditors.TextEdit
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
    Friend WithEvents txtStrumento As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGrandezza As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblStrumento As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblGrandezza As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMatricola As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblMatricola As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTaraturaMatricola As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTaraturaMatricola As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblScaduto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDataScadenza As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSoggTaratura As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtReparto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblReparto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTaratoDa As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTaratura As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFrequenzaTaratura As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblFrequenzaTaratura As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbUso As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbScaduto As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbSoggTaratura As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtDataScadenza As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnImporta As DevExpress.XtraBars.BarButtonItem
End Class
