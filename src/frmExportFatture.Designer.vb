<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportFatture
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportFatture))
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnAggiorna = New DevExpress.XtraBars.BarButtonItem()
        Me.btnViewFiltro = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampa = New DevExpress.XtraBars.BarSubItem()
        Me.btnStampaAll = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaSelect = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaConvalida = New DevExpress.XtraBars.BarButtonItem()
        Me.btnArchivioStatistiche = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEsporta = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.RibbonMiniToolbar1 = New DevExpress.XtraBars.Ribbon.RibbonMiniToolbar(Me.components)
        Me.lblData = New DevExpress.XtraEditors.LabelControl()
        Me.txtDataDal = New DevExpress.XtraEditors.DateEdit()
        Me.txtDataAl = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtClientePrincipale = New DevExpress.XtraEditors.TextEdit()
        Me.lblCliente = New DevExpress.XtraEditors.LabelControl()
        Me.btnClientePrincipaleRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.btnFiltra = New DevExpress.XtraEditors.SimpleButton()
        Me.devGrid = New DevExpress.XtraGrid.GridControl()
        Me.devGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.repositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.repositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.repositoryItemSpinEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.btnEsportaExcel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataDal.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataDal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataAl.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataAl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientePrincipale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryItemSpinEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.FloatLocation = New System.Drawing.Point(15, 136)
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAggiorna, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnViewFiltro, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStampa), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnArchivioStatistiche, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnEsporta, True)})
        Me.barForm.OptionsBar.AllowCollapse = True
        Me.barForm.OptionsBar.AllowDelete = True
        Me.barForm.OptionsBar.AllowRename = True
        Me.barForm.OptionsBar.DisableClose = True
        Me.barForm.OptionsBar.DisableCustomization = True
        Me.barForm.Text = "Tools"
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Caption = "&Aggiorna"
        Me.btnAggiorna.Glyph = CType(resources.GetObject("btnAggiorna.Glyph"), System.Drawing.Image)
        Me.btnAggiorna.Id = 5
        Me.btnAggiorna.LargeGlyph = CType(resources.GetObject("btnAggiorna.LargeGlyph"), System.Drawing.Image)
        Me.btnAggiorna.Name = "btnAggiorna"
        '
        'btnViewFiltro
        '
        Me.btnViewFiltro.Caption = "&Filtri"
        Me.btnViewFiltro.Glyph = CType(resources.GetObject("btnViewFiltro.Glyph"), System.Drawing.Image)
        Me.btnViewFiltro.Id = 24
        Me.btnViewFiltro.LargeGlyph = CType(resources.GetObject("btnViewFiltro.LargeGlyph"), System.Drawing.Image)
        Me.btnViewFiltro.Name = "btnViewFiltro"
        '
        'btnStampa
        '
        Me.btnStampa.Caption = "&Stampe"
        Me.btnStampa.Glyph = CType(resources.GetObject("btnStampa.Glyph"), System.Drawing.Image)
        Me.btnStampa.Id = 28
        Me.btnStampa.LargeGlyph = CType(resources.GetObject("btnStampa.LargeGlyph"), System.Drawing.Image)
        Me.btnStampa.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaAll, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaSelect, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaConvalida, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnStampaAll
        '
        Me.btnStampaAll.Caption = "&Tutte le righe"
        Me.btnStampaAll.Glyph = CType(resources.GetObject("btnStampaAll.Glyph"), System.Drawing.Image)
        Me.btnStampaAll.Id = 29
        Me.btnStampaAll.LargeGlyph = CType(resources.GetObject("btnStampaAll.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaAll.Name = "btnStampaAll"
        '
        'btnStampaSelect
        '
        Me.btnStampaSelect.Caption = "Righe &selezionate"
        Me.btnStampaSelect.Glyph = CType(resources.GetObject("btnStampaSelect.Glyph"), System.Drawing.Image)
        Me.btnStampaSelect.Id = 30
        Me.btnStampaSelect.LargeGlyph = CType(resources.GetObject("btnStampaSelect.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaSelect.Name = "btnStampaSelect"
        '
        'btnStampaConvalida
        '
        Me.btnStampaConvalida.Caption = "Stampa e &convalida"
        Me.btnStampaConvalida.Glyph = CType(resources.GetObject("btnStampaConvalida.Glyph"), System.Drawing.Image)
        Me.btnStampaConvalida.Id = 31
        Me.btnStampaConvalida.LargeGlyph = CType(resources.GetObject("btnStampaConvalida.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaConvalida.Name = "btnStampaConvalida"
        '
        'btnArchivioStatistiche
        '
        Me.btnArchivioStatistiche.Caption = "&Archivio Statistiche"
        Me.btnArchivioStatistiche.Glyph = CType(resources.GetObject("btnArchivioStatistiche.Glyph"), System.Drawing.Image)
        Me.btnArchivioStatistiche.Id = 26
        Me.btnArchivioStatistiche.LargeGlyph = CType(resources.GetObject("btnArchivioStatistiche.LargeGlyph"), System.Drawing.Image)
        Me.btnArchivioStatistiche.Name = "btnArchivioStatistiche"
        '
        'btnEsporta
        '
        Me.btnEsporta.Caption = "&Esporta"
        Me.btnEsporta.Glyph = CType(resources.GetObject("btnEsporta.Glyph"), System.Drawing.Image)
        Me.btnEsporta.Id = 2
        Me.btnEsporta.LargeGlyph = CType(resources.GetObject("btnEsporta.LargeGlyph"), System.Drawing.Image)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bmToolbar
        '
        Me.bmToolbar.AllowCustomization = False
        Me.bmToolbar.AllowMoveBarOnToolbar = False
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnEsporta, Me.btnAggiorna, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.btnViewFiltro, Me.btnArchivioStatistiche, Me.btnStampa, Me.btnStampaAll, Me.btnStampaSelect, Me.btnStampaConvalida})
        Me.bmToolbar.MaxItemId = 32
        Me.bmToolbar.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemComboBox1})
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(984, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 462)
        Me.barDockControlBottom.Size = New System.Drawing.Size(984, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 431)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(984, 31)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 431)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 14
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "BarButtonItem2"
        Me.BarButtonItem2.Id = 15
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "BarButtonItem3"
        Me.BarButtonItem3.Id = 16
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "BarButtonItem4"
        Me.BarButtonItem4.Id = 17
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "BarButtonItem5"
        Me.BarButtonItem5.Id = 18
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "BarButtonItem6"
        Me.BarButtonItem6.Id = 19
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "BarButtonItem7"
        Me.BarButtonItem7.Id = 20
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Caption = "Check"
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"Primi 1000", "Tutti"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.ReadOnly = True
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblTitle.Location = New System.Drawing.Point(698, 6)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(274, 19)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Statistiche Export Fatture"
        '
        'lblData
        '
        Me.lblData.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(10, 38)
        Me.lblData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(48, 14)
        Me.lblData.TabIndex = 0
        Me.lblData.Text = "Data dal:"
        '
        'txtDataDal
        '
        Me.txtDataDal.EditValue = Nothing
        Me.txtDataDal.Location = New System.Drawing.Point(10, 56)
        Me.txtDataDal.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataDal.Name = "txtDataDal"
        Me.txtDataDal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataDal.Properties.Appearance.Options.UseFont = True
        Me.txtDataDal.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataDal.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataDal.Properties.Mask.EditMask = ""
        Me.txtDataDal.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataDal.Properties.MaxLength = 10
        Me.txtDataDal.Size = New System.Drawing.Size(95, 22)
        Me.txtDataDal.TabIndex = 1
        '
        'txtDataAl
        '
        Me.txtDataAl.EditValue = Nothing
        Me.txtDataAl.Location = New System.Drawing.Point(111, 56)
        Me.txtDataAl.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataAl.Name = "txtDataAl"
        Me.txtDataAl.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataAl.Properties.Appearance.Options.UseFont = True
        Me.txtDataAl.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataAl.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataAl.Properties.Mask.EditMask = ""
        Me.txtDataAl.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataAl.Properties.MaxLength = 10
        Me.txtDataAl.Size = New System.Drawing.Size(95, 22)
        Me.txtDataAl.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(111, 38)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(41, 14)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Data al:"
        '
        'txtClientePrincipale
        '
        Me.txtClientePrincipale.Location = New System.Drawing.Point(212, 56)
        Me.txtClientePrincipale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtClientePrincipale.Name = "txtClientePrincipale"
        Me.txtClientePrincipale.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtClientePrincipale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientePrincipale.Properties.Appearance.Options.UseBackColor = True
        Me.txtClientePrincipale.Properties.Appearance.Options.UseFont = True
        Me.txtClientePrincipale.Properties.ReadOnly = True
        Me.txtClientePrincipale.Size = New System.Drawing.Size(238, 22)
        Me.txtClientePrincipale.TabIndex = 5
        Me.txtClientePrincipale.TabStop = False
        '
        'lblCliente
        '
        Me.lblCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(212, 38)
        Me.lblCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(41, 14)
        Me.lblCliente.TabIndex = 4
        Me.lblCliente.Text = "Cliente:"
        '
        'btnClientePrincipaleRicerca
        '
        Me.btnClientePrincipaleRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnClientePrincipaleRicerca.Image = CType(resources.GetObject("btnClientePrincipaleRicerca.Image"), System.Drawing.Image)
        Me.btnClientePrincipaleRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnClientePrincipaleRicerca.Location = New System.Drawing.Point(456, 56)
        Me.btnClientePrincipaleRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClientePrincipaleRicerca.Name = "btnClientePrincipaleRicerca"
        Me.btnClientePrincipaleRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnClientePrincipaleRicerca.TabIndex = 6
        Me.btnClientePrincipaleRicerca.TabStop = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(10, 94)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(48, 14)
        Me.LabelControl3.TabIndex = 8
        Me.LabelControl3.Text = "Data dal:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.LabelControl4.Location = New System.Drawing.Point(10, 94)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(85, 14)
        Me.LabelControl4.TabIndex = 14
        Me.LabelControl4.Text = "Statistica Delta:"
        '
        'btnFiltra
        '
        Me.btnFiltra.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnFiltra.Appearance.Options.UseBackColor = True
        Me.btnFiltra.Image = CType(resources.GetObject("btnFiltra.Image"), System.Drawing.Image)
        Me.btnFiltra.Location = New System.Drawing.Point(485, 55)
        Me.btnFiltra.Name = "btnFiltra"
        Me.btnFiltra.Size = New System.Drawing.Size(97, 23)
        Me.btnFiltra.TabIndex = 13
        Me.btnFiltra.Text = "&Filtra Dati"
        '
        'devGrid
        '
        Me.devGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGrid.Location = New System.Drawing.Point(10, 112)
        Me.devGrid.MainView = Me.devGridView
        Me.devGrid.Name = "devGrid"
        Me.devGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repositoryItemSpinEdit1, Me.repositoryItemLookUpEdit1, Me.repositoryItemSpinEdit2})
        Me.devGrid.Size = New System.Drawing.Size(962, 338)
        Me.devGrid.TabIndex = 21
        Me.devGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridView})
        '
        'devGridView
        '
        Me.devGridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridView.Appearance.GroupFooter.BackColor2 = System.Drawing.Color.Yellow
        Me.devGridView.Appearance.GroupFooter.BorderColor = System.Drawing.Color.Red
        Me.devGridView.Appearance.GroupFooter.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.devGridView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.devGridView.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.devGridView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.devGridView.Appearance.GroupFooter.Options.UseTextOptions = True
        Me.devGridView.Appearance.Row.Options.UseTextOptions = True
        Me.devGridView.GridControl = Me.devGrid
        Me.devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.None, "", Nothing, "")})
        Me.devGridView.Name = "devGridView"
        Me.devGridView.OptionsView.ShowFooter = True
        '
        'repositoryItemSpinEdit1
        '
        Me.repositoryItemSpinEdit1.AutoHeight = False
        Me.repositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repositoryItemSpinEdit1.Name = "repositoryItemSpinEdit1"
        '
        'repositoryItemLookUpEdit1
        '
        Me.repositoryItemLookUpEdit1.AutoHeight = False
        Me.repositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryItemLookUpEdit1.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("CompanyName", "Company Name")})
        Me.repositoryItemLookUpEdit1.DisplayMember = "CompanyName"
        Me.repositoryItemLookUpEdit1.DropDownRows = 10
        Me.repositoryItemLookUpEdit1.Name = "repositoryItemLookUpEdit1"
        Me.repositoryItemLookUpEdit1.PopupWidth = 200
        Me.repositoryItemLookUpEdit1.ValueMember = "SupplierID"
        '
        'repositoryItemSpinEdit2
        '
        Me.repositoryItemSpinEdit2.AutoHeight = False
        Me.repositoryItemSpinEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.repositoryItemSpinEdit2.IsFloatValue = False
        Me.repositoryItemSpinEdit2.Mask.EditMask = "N00"
        Me.repositoryItemSpinEdit2.Name = "repositoryItemSpinEdit2"
        '
        'btnEsportaExcel
        '
        Me.btnEsportaExcel.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEsportaExcel.Appearance.Options.UseBackColor = True
        Me.btnEsportaExcel.Image = CType(resources.GetObject("btnEsportaExcel.Image"), System.Drawing.Image)
        Me.btnEsportaExcel.Location = New System.Drawing.Point(588, 55)
        Me.btnEsportaExcel.Name = "btnEsportaExcel"
        Me.btnEsportaExcel.Size = New System.Drawing.Size(97, 23)
        Me.btnEsportaExcel.TabIndex = 13
        Me.btnEsportaExcel.Text = "&Esporta Dati"
        '
        'frmExportFatture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 462)
        Me.Controls.Add(Me.devGrid)
        Me.Controls.Add(Me.btnEsportaExcel)
        Me.Controls.Add(Me.btnFiltra)
        Me.Controls.Add(Me.txtClientePrincipale)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.btnClientePrincipaleRicerca)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtDataAl)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtDataDal)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmExportFatture"
        Me.Text = "Export Fatture"
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataDal.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataDal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataAl.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataAl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientePrincipale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryItemSpinEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnEsporta As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAggiorna As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonMiniToolbar1 As DevExpress.XtraBars.Ribbon.RibbonMiniToolbar
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnViewFiltro As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDataAl As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDataDal As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtClientePrincipale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClientePrincipaleRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnFiltra As DevExpress.XtraEditors.SimpleButton
    Private WithEvents devGrid As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents repositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Private WithEvents repositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Private WithEvents repositoryItemSpinEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents btnArchivioStatistiche As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnStampaAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaSelect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaConvalida As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEsportaExcel As DevExpress.XtraEditors.SimpleButton
End Class
