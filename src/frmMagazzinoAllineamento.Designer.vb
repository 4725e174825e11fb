<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMagazzinoAllineamento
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
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMagazzinoAllineamento))
Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
Me.devGridMateriali = New DevExpress.XtraGrid.GridControl()
Me.devGridMaterialiView = New DevExpress.XtraGrid.Views.Grid.GridView()
Me.lblListaMateriali = New DevExpress.XtraEditors.LabelControl()
Me.barControlliAggiungi = New DevExpress.XtraBars.BarButtonItem()
Me.barControlliElimina = New DevExpress.XtraBars.BarButtonItem()
Me.barControlliAggiornaDicitura = New DevExpress.XtraBars.BarButtonItem()
Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
Me.barForm = New DevExpress.XtraBars.Bar()
Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
Me.btnStampa = New DevExpress.XtraBars.BarButtonItem()
Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
Me.barAggiungiDDT = New DevExpress.XtraBars.BarButtonItem()
Me.barControlliPortaSopra = New DevExpress.XtraBars.BarButtonItem()
Me.barControlliPortaSotto = New DevExpress.XtraBars.BarButtonItem()
Me.barElimina = New DevExpress.XtraBars.BarButtonItem()
Me.barControlliAggiungiPartnumber = New DevExpress.XtraBars.BarButtonItem()
Me.barPartnumberAggiungi = New DevExpress.XtraBars.BarButtonItem()
Me.barPartnumberInserisci = New DevExpress.XtraBars.BarButtonItem()
Me.barPartnumberAggiorna = New DevExpress.XtraBars.BarButtonItem()
Me.barPartnumberElimina = New DevExpress.XtraBars.BarButtonItem()
Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
Me.barAggiungiRiga = New DevExpress.XtraBars.BarButtonItem()
Me.btnListinoPN = New DevExpress.XtraBars.BarButtonItem()
Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
Me.popMenu = New DevExpress.XtraBars.PopupMenu(Me.components)
Me.lblData = New DevExpress.XtraEditors.LabelControl()
Me.txtData = New DevExpress.XtraEditors.DateEdit()
Me.txtNumero = New DevExpress.XtraEditors.TextEdit()
Me.lblNumero = New DevExpress.XtraEditors.LabelControl()
Me.txtNote = New DevExpress.XtraEditors.TextEdit()
Me.lblNote = New DevExpress.XtraEditors.LabelControl()
Me.lblDeposito = New DevExpress.XtraEditors.LabelControl()
Me.txtAnno = New DevExpress.XtraEditors.TextEdit()
Me.lblAnno = New DevExpress.XtraEditors.LabelControl()
Me.cmbDepositi = New DevExpress.XtraEditors.LookUpEdit()
CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.devGridMateriali, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.devGridMaterialiView, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.popMenu, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.cmbDepositi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'lblTitle
'
Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblTitle.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
Me.lblTitle.Location = New System.Drawing.Point(639, 4)
Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.lblTitle.Name = "lblTitle"
Me.lblTitle.Size = New System.Drawing.Size(357, 23)
Me.lblTitle.TabIndex = 0
Me.lblTitle.Text = "Allineamento Magazzino Materiali"
'
'txtId_sys
'
Me.txtId_sys.Location = New System.Drawing.Point(919, 35)
Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.txtId_sys.Name = "txtId_sys"
Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
Me.txtId_sys.Properties.Appearance.Options.UseFont = True
Me.txtId_sys.Properties.ReadOnly = True
Me.txtId_sys.Size = New System.Drawing.Size(77, 22)
Me.txtId_sys.TabIndex = 29
Me.txtId_sys.Visible = False
'
'devGridMateriali
'
Me.devGridMateriali.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.devGridMateriali.Location = New System.Drawing.Point(12, 159)
Me.devGridMateriali.MainView = Me.devGridMaterialiView
Me.devGridMateriali.Name = "devGridMateriali"
Me.devGridMateriali.Size = New System.Drawing.Size(984, 344)
Me.devGridMateriali.TabIndex = 20
Me.devGridMateriali.TabStop = False
Me.devGridMateriali.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridMaterialiView})
'
'devGridMaterialiView
'
Me.devGridMaterialiView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
Me.devGridMaterialiView.Appearance.ColumnFilterButton.Options.UseBackColor = True
Me.devGridMaterialiView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
Me.devGridMaterialiView.Appearance.FilterPanel.Options.UseBackColor = True
Me.devGridMaterialiView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
Me.devGridMaterialiView.Appearance.FixedLine.Options.UseBackColor = True
Me.devGridMaterialiView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
Me.devGridMaterialiView.Appearance.TopNewRow.Options.UseBackColor = True
Me.devGridMaterialiView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
Me.devGridMaterialiView.GridControl = Me.devGridMateriali
Me.devGridMaterialiView.Name = "devGridMaterialiView"
Me.devGridMaterialiView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
Me.devGridMaterialiView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
Me.devGridMaterialiView.OptionsSelection.EnableAppearanceFocusedCell = False
Me.devGridMaterialiView.OptionsView.ShowGroupPanel = False
'
'lblListaMateriali
'
Me.lblListaMateriali.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblListaMateriali.Appearance.ForeColor = System.Drawing.Color.Navy
Me.lblListaMateriali.Location = New System.Drawing.Point(12, 142)
Me.lblListaMateriali.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.lblListaMateriali.Name = "lblListaMateriali"
Me.lblListaMateriali.Size = New System.Drawing.Size(75, 14)
Me.lblListaMateriali.TabIndex = 19
Me.lblListaMateriali.Text = "Lista Materiali:"
'
'barControlliAggiungi
'
Me.barControlliAggiungi.Caption = "Aggiungi Nuovo"
Me.barControlliAggiungi.Glyph = CType(resources.GetObject("barControlliAggiungi.Glyph"), System.Drawing.Image)
Me.barControlliAggiungi.Id = 6
Me.barControlliAggiungi.LargeGlyph = CType(resources.GetObject("barControlliAggiungi.LargeGlyph"), System.Drawing.Image)
Me.barControlliAggiungi.Name = "barControlliAggiungi"
'
'barControlliElimina
'
Me.barControlliElimina.Caption = "Elimina"
Me.barControlliElimina.Glyph = CType(resources.GetObject("barControlliElimina.Glyph"), System.Drawing.Image)
Me.barControlliElimina.Id = 10
Me.barControlliElimina.LargeGlyph = CType(resources.GetObject("barControlliElimina.LargeGlyph"), System.Drawing.Image)
Me.barControlliElimina.Name = "barControlliElimina"
'
'barControlliAggiornaDicitura
'
Me.barControlliAggiornaDicitura.Caption = "Aggiorna Dicitura"
Me.barControlliAggiornaDicitura.Glyph = CType(resources.GetObject("barControlliAggiornaDicitura.Glyph"), System.Drawing.Image)
Me.barControlliAggiornaDicitura.Id = 12
Me.barControlliAggiornaDicitura.LargeGlyph = CType(resources.GetObject("barControlliAggiornaDicitura.LargeGlyph"), System.Drawing.Image)
Me.barControlliAggiornaDicitura.Name = "barControlliAggiornaDicitura"
'
'bmToolbar
'
Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
Me.bmToolbar.Form = Me
Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa, Me.BarButtonItem1, Me.barControlliAggiungi, Me.barAggiungiDDT, Me.barControlliPortaSopra, Me.barControlliPortaSotto, Me.barControlliElimina, Me.barElimina, Me.barControlliAggiornaDicitura, Me.barControlliAggiungiPartnumber, Me.barPartnumberAggiungi, Me.barPartnumberInserisci, Me.barPartnumberAggiorna, Me.barPartnumberElimina, Me.BarButtonItem2, Me.barAggiungiRiga, Me.btnListinoPN, Me.BarButtonItem4})
Me.bmToolbar.MaxItemId = 22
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
Me.barDockControlBottom.Location = New System.Drawing.Point(0, 515)
Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.barDockControlBottom.Size = New System.Drawing.Size(1008, 0)
'
'barDockControlLeft
'
Me.barDockControlLeft.CausesValidation = False
Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.barDockControlLeft.Size = New System.Drawing.Size(0, 484)
'
'barDockControlRight
'
Me.barDockControlRight.CausesValidation = False
Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
Me.barDockControlRight.Location = New System.Drawing.Point(1008, 31)
Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.barDockControlRight.Size = New System.Drawing.Size(0, 484)
'
'BarButtonItem1
'
Me.BarButtonItem1.Caption = "BarButtonItem1"
Me.BarButtonItem1.Id = 5
Me.BarButtonItem1.Name = "BarButtonItem1"
'
'barAggiungiDDT
'
Me.barAggiungiDDT.Caption = "Aggiungi &DDT"
Me.barAggiungiDDT.Glyph = CType(resources.GetObject("barAggiungiDDT.Glyph"), System.Drawing.Image)
Me.barAggiungiDDT.Id = 7
Me.barAggiungiDDT.LargeGlyph = CType(resources.GetObject("barAggiungiDDT.LargeGlyph"), System.Drawing.Image)
Me.barAggiungiDDT.Name = "barAggiungiDDT"
'
'barControlliPortaSopra
'
Me.barControlliPortaSopra.Caption = "Porta Sopra"
Me.barControlliPortaSopra.Glyph = CType(resources.GetObject("barControlliPortaSopra.Glyph"), System.Drawing.Image)
Me.barControlliPortaSopra.Id = 8
Me.barControlliPortaSopra.LargeGlyph = CType(resources.GetObject("barControlliPortaSopra.LargeGlyph"), System.Drawing.Image)
Me.barControlliPortaSopra.Name = "barControlliPortaSopra"
'
'barControlliPortaSotto
'
Me.barControlliPortaSotto.Caption = "Porta Sotto"
Me.barControlliPortaSotto.Glyph = CType(resources.GetObject("barControlliPortaSotto.Glyph"), System.Drawing.Image)
Me.barControlliPortaSotto.Id = 9
Me.barControlliPortaSotto.LargeGlyph = CType(resources.GetObject("barControlliPortaSotto.LargeGlyph"), System.Drawing.Image)
Me.barControlliPortaSotto.Name = "barControlliPortaSotto"
'
'barElimina
'
Me.barElimina.Caption = "&Elimina Riga"
Me.barElimina.Glyph = CType(resources.GetObject("barElimina.Glyph"), System.Drawing.Image)
Me.barElimina.Id = 11
Me.barElimina.LargeGlyph = CType(resources.GetObject("barElimina.LargeGlyph"), System.Drawing.Image)
Me.barElimina.Name = "barElimina"
'
'barControlliAggiungiPartnumber
'
Me.barControlliAggiungiPartnumber.Caption = "Aggiungi Partnumber"
Me.barControlliAggiungiPartnumber.Glyph = CType(resources.GetObject("barControlliAggiungiPartnumber.Glyph"), System.Drawing.Image)
Me.barControlliAggiungiPartnumber.Id = 13
Me.barControlliAggiungiPartnumber.LargeGlyph = CType(resources.GetObject("barControlliAggiungiPartnumber.LargeGlyph"), System.Drawing.Image)
Me.barControlliAggiungiPartnumber.Name = "barControlliAggiungiPartnumber"
'
'barPartnumberAggiungi
'
Me.barPartnumberAggiungi.Caption = "Aggiungi Nuovo"
Me.barPartnumberAggiungi.Glyph = CType(resources.GetObject("barPartnumberAggiungi.Glyph"), System.Drawing.Image)
Me.barPartnumberAggiungi.Id = 14
Me.barPartnumberAggiungi.LargeGlyph = CType(resources.GetObject("barPartnumberAggiungi.LargeGlyph"), System.Drawing.Image)
Me.barPartnumberAggiungi.Name = "barPartnumberAggiungi"
'
'barPartnumberInserisci
'
Me.barPartnumberInserisci.Caption = "Inserisci Partnumber"
Me.barPartnumberInserisci.Glyph = CType(resources.GetObject("barPartnumberInserisci.Glyph"), System.Drawing.Image)
Me.barPartnumberInserisci.Id = 15
Me.barPartnumberInserisci.LargeGlyph = CType(resources.GetObject("barPartnumberInserisci.LargeGlyph"), System.Drawing.Image)
Me.barPartnumberInserisci.Name = "barPartnumberInserisci"
'
'barPartnumberAggiorna
'
Me.barPartnumberAggiorna.Caption = "Aggiorna Dicitura"
Me.barPartnumberAggiorna.Glyph = CType(resources.GetObject("barPartnumberAggiorna.Glyph"), System.Drawing.Image)
Me.barPartnumberAggiorna.Id = 16
Me.barPartnumberAggiorna.LargeGlyph = CType(resources.GetObject("barPartnumberAggiorna.LargeGlyph"), System.Drawing.Image)
Me.barPartnumberAggiorna.Name = "barPartnumberAggiorna"
'
'barPartnumberElimina
'
Me.barPartnumberElimina.Caption = "Elimina"
Me.barPartnumberElimina.Glyph = CType(resources.GetObject("barPartnumberElimina.Glyph"), System.Drawing.Image)
Me.barPartnumberElimina.Id = 17
Me.barPartnumberElimina.LargeGlyph = CType(resources.GetObject("barPartnumberElimina.LargeGlyph"), System.Drawing.Image)
Me.barPartnumberElimina.Name = "barPartnumberElimina"
'
'BarButtonItem2
'
Me.BarButtonItem2.Caption = "BarButtonItem2"
Me.BarButtonItem2.Id = 18
Me.BarButtonItem2.Name = "BarButtonItem2"
'
'barAggiungiRiga
'
Me.barAggiungiRiga.Caption = "Aggiungi &Riga"
Me.barAggiungiRiga.Glyph = CType(resources.GetObject("barAggiungiRiga.Glyph"), System.Drawing.Image)
Me.barAggiungiRiga.Id = 19
Me.barAggiungiRiga.LargeGlyph = CType(resources.GetObject("barAggiungiRiga.LargeGlyph"), System.Drawing.Image)
Me.barAggiungiRiga.Name = "barAggiungiRiga"
'
'btnListinoPN
'
Me.btnListinoPN.Caption = "Listino Cliente"
Me.btnListinoPN.Glyph = CType(resources.GetObject("btnListinoPN.Glyph"), System.Drawing.Image)
Me.btnListinoPN.Id = 20
Me.btnListinoPN.LargeGlyph = CType(resources.GetObject("btnListinoPN.LargeGlyph"), System.Drawing.Image)
Me.btnListinoPN.Name = "btnListinoPN"
'
'BarButtonItem4
'
Me.BarButtonItem4.Caption = "-"
Me.BarButtonItem4.Id = 21
Me.BarButtonItem4.Name = "BarButtonItem4"
'
'popMenu
'
Me.popMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barAggiungiRiga, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.barElimina)})
Me.popMenu.Manager = Me.bmToolbar
Me.popMenu.Name = "popMenu"
'
'lblData
'
Me.lblData.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblData.Location = New System.Drawing.Point(190, 42)
Me.lblData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.lblData.Name = "lblData"
Me.lblData.Size = New System.Drawing.Size(29, 14)
Me.lblData.TabIndex = 5
Me.lblData.Text = "Data:"
'
'txtData
'
Me.txtData.EditValue = Nothing
Me.txtData.Location = New System.Drawing.Point(190, 60)
Me.txtData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.txtData.Name = "txtData"
Me.txtData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtData.Properties.Appearance.Options.UseFont = True
Me.txtData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.txtData.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.txtData.Properties.Mask.EditMask = ""
Me.txtData.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
Me.txtData.Size = New System.Drawing.Size(110, 22)
Me.txtData.TabIndex = 6
'
'txtNumero
'
Me.txtNumero.Location = New System.Drawing.Point(97, 60)
Me.txtNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.txtNumero.Name = "txtNumero"
Me.txtNumero.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
Me.txtNumero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtNumero.Properties.Appearance.Options.UseBackColor = True
Me.txtNumero.Properties.Appearance.Options.UseFont = True
Me.txtNumero.Properties.ReadOnly = True
Me.txtNumero.Size = New System.Drawing.Size(87, 22)
Me.txtNumero.TabIndex = 4
Me.txtNumero.TabStop = False
'
'lblNumero
'
Me.lblNumero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblNumero.Location = New System.Drawing.Point(97, 42)
Me.lblNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.lblNumero.Name = "lblNumero"
Me.lblNumero.Size = New System.Drawing.Size(47, 14)
Me.lblNumero.TabIndex = 3
Me.lblNumero.Text = "Numero:"
'
'txtNote
'
Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.txtNote.Location = New System.Drawing.Point(12, 108)
Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.txtNote.Name = "txtNote"
Me.txtNote.Properties.Appearance.BackColor = System.Drawing.Color.White
Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtNote.Properties.Appearance.Options.UseBackColor = True
Me.txtNote.Properties.Appearance.Options.UseFont = True
Me.txtNote.Properties.Mask.EditMask = "d"
Me.txtNote.Size = New System.Drawing.Size(984, 22)
Me.txtNote.TabIndex = 18
'
'lblNote
'
Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblNote.Location = New System.Drawing.Point(12, 90)
Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.lblNote.Name = "lblNote"
Me.lblNote.Size = New System.Drawing.Size(31, 14)
Me.lblNote.TabIndex = 17
Me.lblNote.Text = "Note:"
'
'lblDeposito
'
Me.lblDeposito.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblDeposito.Location = New System.Drawing.Point(306, 42)
Me.lblDeposito.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.lblDeposito.Name = "lblDeposito"
Me.lblDeposito.Size = New System.Drawing.Size(52, 14)
Me.lblDeposito.TabIndex = 11
Me.lblDeposito.Text = "Deposito:"
'
'txtAnno
'
Me.txtAnno.Location = New System.Drawing.Point(12, 60)
Me.txtAnno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.txtAnno.Name = "txtAnno"
Me.txtAnno.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
Me.txtAnno.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtAnno.Properties.Appearance.Options.UseBackColor = True
Me.txtAnno.Properties.Appearance.Options.UseFont = True
Me.txtAnno.Properties.Mask.EditMask = "d"
Me.txtAnno.Properties.MaxLength = 4
Me.txtAnno.Properties.ReadOnly = True
Me.txtAnno.Size = New System.Drawing.Size(79, 22)
Me.txtAnno.TabIndex = 2
Me.txtAnno.TabStop = False
'
'lblAnno
'
Me.lblAnno.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblAnno.Location = New System.Drawing.Point(12, 42)
Me.lblAnno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.lblAnno.Name = "lblAnno"
Me.lblAnno.Size = New System.Drawing.Size(33, 14)
Me.lblAnno.TabIndex = 1
Me.lblAnno.Text = "Anno:"
'
'cmbDepositi
'
Me.cmbDepositi.EditValue = ""
Me.cmbDepositi.Location = New System.Drawing.Point(306, 60)
Me.cmbDepositi.MenuManager = Me.bmToolbar
Me.cmbDepositi.Name = "cmbDepositi"
Me.cmbDepositi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbDepositi.Properties.Appearance.Options.UseFont = True
Me.cmbDepositi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
Me.cmbDepositi.Size = New System.Drawing.Size(250, 22)
Me.cmbDepositi.TabIndex = 12
'
'frmMagazzinoAllineamento
'
Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Appearance.Options.UseBackColor = True
Me.Appearance.Options.UseFont = True
Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(1008, 515)
Me.Controls.Add(Me.cmbDepositi)
Me.Controls.Add(Me.txtAnno)
Me.Controls.Add(Me.lblAnno)
Me.Controls.Add(Me.txtNote)
Me.Controls.Add(Me.lblNote)
Me.Controls.Add(Me.txtNumero)
Me.Controls.Add(Me.lblNumero)
Me.Controls.Add(Me.txtData)
Me.Controls.Add(Me.lblDeposito)
Me.Controls.Add(Me.lblData)
Me.Controls.Add(Me.devGridMateriali)
Me.Controls.Add(Me.lblListaMateriali)
Me.Controls.Add(Me.lblTitle)
Me.Controls.Add(Me.txtId_sys)
Me.Controls.Add(Me.barDockControlLeft)
Me.Controls.Add(Me.barDockControlRight)
Me.Controls.Add(Me.barDockControlBottom)
Me.Controls.Add(Me.barDockControlTop)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.KeyPreview = True
Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
Me.Name = "frmMagazzinoAllineamento"
Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
Me.Text = "Allineamento Magazzino Materiali"
CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.devGridMateriali, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.devGridMaterialiView, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.popMenu, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.cmbDepositi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Private WithEvents devGridMateriali As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridMaterialiView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblListaMateriali As DevExpress.XtraEditors.LabelControl
    Friend WithEvents popMenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnNuovo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAggiungiDDT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliPortaSopra As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliPortaSotto As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barControlliAggiornaDicitura As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliAggiungiPartnumber As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberInserisci As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberAggiorna As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAggiungiRiga As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnListinoPN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNumero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNumero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDeposito As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAnno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbDepositi As DevExpress.XtraEditors.LookUpEdit
End Class
