<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFornitoriRicezioni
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
    'Non modificarla  nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFornitoriRicezioni))
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.devGrid = New DevExpress.XtraGrid.GridControl()
        Me.devGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.barControlliAggiungi = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliAggiornaDicitura = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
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
        Me.popMenu = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.txtFornitoreDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtFornitore = New DevExpress.XtraEditors.TextEdit()
        Me.lblFornitore = New DevExpress.XtraEditors.LabelControl()
        Me.lblData = New DevExpress.XtraEditors.LabelControl()
        Me.txtCertificatoConformita = New DevExpress.XtraEditors.TextEdit()
        Me.lblCertificatoConformita = New DevExpress.XtraEditors.LabelControl()
        Me.txtCiclo = New DevExpress.XtraEditors.TextEdit()
        Me.lblCiclo = New DevExpress.XtraEditors.LabelControl()
        Me.btnFornitoreRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.lblDDT = New DevExpress.XtraEditors.LabelControl()
        Me.txtDDT = New DevExpress.XtraEditors.TextEdit()
        Me.lblDataDDT = New DevExpress.XtraEditors.LabelControl()
        Me.txtData = New DevExpress.XtraEditors.DateEdit()
        Me.txtDataDDT = New DevExpress.XtraEditors.DateEdit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFornitoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFornitore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCertificatoConformita.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCiclo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDDT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataDDT.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataDDT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblTitle.Location = New System.Drawing.Point(771, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(225, 23)
        Me.lblTitle.TabIndex = 39
        Me.lblTitle.Text = "Ricezione Fornitore"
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
        Me.txtId_sys.TabIndex = 38
        Me.txtId_sys.Visible = False
        '
        'devGrid
        '
        Me.devGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGrid.Location = New System.Drawing.Point(12, 174)
        Me.devGrid.MainView = Me.devGridView
        Me.devGrid.Name = "devGrid"
        Me.devGrid.Size = New System.Drawing.Size(984, 286)
        Me.devGrid.TabIndex = 16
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
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.BarButtonItem1, Me.barControlliAggiungi, Me.barAggiungiDDT, Me.barControlliPortaSopra, Me.barControlliPortaSotto, Me.barControlliElimina, Me.barElimina, Me.barControlliAggiornaDicitura, Me.barControlliAggiungiPartnumber, Me.barPartnumberAggiungi, Me.barPartnumberInserisci, Me.barPartnumberAggiorna, Me.barPartnumberElimina, Me.BarButtonItem2, Me.barAggiungiRiga})
        Me.bmToolbar.MaxItemId = 20
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina)})
        Me.barForm.Text = "Tools"
        '
        'btnNuovo
        '
        Me.btnNuovo.Caption = "&Nuovo"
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
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 472)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1008, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 441)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1008, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 441)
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
        'popMenu
        '
        Me.popMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barAggiungiRiga, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.popMenu.Manager = Me.bmToolbar
        Me.popMenu.Name = "popMenu"
        '
        'txtFornitoreDescrizione
        '
        Me.txtFornitoreDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFornitoreDescrizione.Location = New System.Drawing.Point(126, 121)
        Me.txtFornitoreDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornitoreDescrizione.Name = "txtFornitoreDescrizione"
        Me.txtFornitoreDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtFornitoreDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitoreDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtFornitoreDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtFornitoreDescrizione.Properties.ReadOnly = True
        Me.txtFornitoreDescrizione.Size = New System.Drawing.Size(870, 22)
        Me.txtFornitoreDescrizione.TabIndex = 15
        Me.txtFornitoreDescrizione.TabStop = False
        '
        'txtFornitore
        '
        Me.txtFornitore.Location = New System.Drawing.Point(12, 121)
        Me.txtFornitore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornitore.Name = "txtFornitore"
        Me.txtFornitore.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFornitore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitore.Properties.Appearance.Options.UseBackColor = True
        Me.txtFornitore.Properties.Appearance.Options.UseFont = True
        Me.txtFornitore.Properties.Mask.EditMask = "d"
        Me.txtFornitore.Size = New System.Drawing.Size(79, 22)
        Me.txtFornitore.TabIndex = 13
        '
        'lblFornitore
        '
        Me.lblFornitore.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFornitore.Location = New System.Drawing.Point(12, 103)
        Me.lblFornitore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFornitore.Name = "lblFornitore"
        Me.lblFornitore.Size = New System.Drawing.Size(53, 14)
        Me.lblFornitore.TabIndex = 12
        Me.lblFornitore.Text = "Fornitore:"
        '
        'lblData
        '
        Me.lblData.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(97, 44)
        Me.lblData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(29, 14)
        Me.lblData.TabIndex = 2
        Me.lblData.Text = "Data:"
        '
        'txtCertificatoConformita
        '
        Me.txtCertificatoConformita.Location = New System.Drawing.Point(372, 61)
        Me.txtCertificatoConformita.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCertificatoConformita.Name = "txtCertificatoConformita"
        Me.txtCertificatoConformita.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCertificatoConformita.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCertificatoConformita.Properties.Appearance.Options.UseBackColor = True
        Me.txtCertificatoConformita.Properties.Appearance.Options.UseFont = True
        Me.txtCertificatoConformita.Properties.Mask.EditMask = "d"
        Me.txtCertificatoConformita.Properties.MaxLength = 10
        Me.txtCertificatoConformita.Size = New System.Drawing.Size(268, 22)
        Me.txtCertificatoConformita.TabIndex = 9
        '
        'lblCertificatoConformita
        '
        Me.lblCertificatoConformita.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCertificatoConformita.Location = New System.Drawing.Point(372, 45)
        Me.lblCertificatoConformita.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCertificatoConformita.Name = "lblCertificatoConformita"
        Me.lblCertificatoConformita.Size = New System.Drawing.Size(122, 14)
        Me.lblCertificatoConformita.TabIndex = 8
        Me.lblCertificatoConformita.Text = "Certificato Conformità:"
        '
        'txtCiclo
        '
        Me.txtCiclo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCiclo.Location = New System.Drawing.Point(646, 60)
        Me.txtCiclo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCiclo.Name = "txtCiclo"
        Me.txtCiclo.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCiclo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCiclo.Properties.Appearance.Options.UseBackColor = True
        Me.txtCiclo.Properties.Appearance.Options.UseFont = True
        Me.txtCiclo.Properties.MaxLength = 15
        Me.txtCiclo.Size = New System.Drawing.Size(350, 22)
        Me.txtCiclo.TabIndex = 11
        '
        'lblCiclo
        '
        Me.lblCiclo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCiclo.Location = New System.Drawing.Point(646, 43)
        Me.lblCiclo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCiclo.Name = "lblCiclo"
        Me.lblCiclo.Size = New System.Drawing.Size(28, 14)
        Me.lblCiclo.TabIndex = 10
        Me.lblCiclo.Text = "Ciclo:"
        '
        'btnFornitoreRicerca
        '
        Me.btnFornitoreRicerca.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnFornitoreRicerca.Appearance.Options.UseBackColor = True
        Me.btnFornitoreRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFornitoreRicerca.Image = CType(resources.GetObject("btnFornitoreRicerca.Image"), System.Drawing.Image)
        Me.btnFornitoreRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnFornitoreRicerca.Location = New System.Drawing.Point(97, 121)
        Me.btnFornitoreRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFornitoreRicerca.Name = "btnFornitoreRicerca"
        Me.btnFornitoreRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnFornitoreRicerca.TabIndex = 14
        Me.btnFornitoreRicerca.TabStop = False
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(12, 61)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Properties.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(79, 22)
        Me.txtCodice.TabIndex = 1
        Me.txtCodice.TabStop = False
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(12, 43)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(40, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "Codice:"
        '
        'lblDDT
        '
        Me.lblDDT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDDT.Location = New System.Drawing.Point(192, 44)
        Me.lblDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDDT.Name = "lblDDT"
        Me.lblDDT.Size = New System.Drawing.Size(28, 14)
        Me.lblDDT.TabIndex = 4
        Me.lblDDT.Text = "DDT:"
        '
        'txtDDT
        '
        Me.txtDDT.Location = New System.Drawing.Point(192, 61)
        Me.txtDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDDT.Name = "txtDDT"
        Me.txtDDT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDDT.Properties.Appearance.Options.UseFont = True
        Me.txtDDT.Size = New System.Drawing.Size(79, 22)
        Me.txtDDT.TabIndex = 5
        '
        'lblDataDDT
        '
        Me.lblDataDDT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataDDT.Location = New System.Drawing.Point(277, 45)
        Me.lblDataDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDataDDT.Name = "lblDataDDT"
        Me.lblDataDDT.Size = New System.Drawing.Size(57, 14)
        Me.lblDataDDT.TabIndex = 6
        Me.lblDataDDT.Text = "Data DDT:"
        '
        'txtData
        '
        Me.txtData.EditValue = Nothing
        Me.txtData.Location = New System.Drawing.Point(97, 61)
        Me.txtData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtData.Name = "txtData"
        Me.txtData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Properties.Appearance.Options.UseFont = True
        Me.txtData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.Mask.EditMask = ""
        Me.txtData.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtData.Size = New System.Drawing.Size(89, 22)
        Me.txtData.TabIndex = 3
        '
        'txtDataDDT
        '
        Me.txtDataDDT.EditValue = Nothing
        Me.txtDataDDT.Location = New System.Drawing.Point(277, 61)
        Me.txtDataDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataDDT.Name = "txtDataDDT"
        Me.txtDataDDT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataDDT.Properties.Appearance.Options.UseFont = True
        Me.txtDataDDT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataDDT.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataDDT.Properties.Mask.EditMask = ""
        Me.txtDataDDT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataDDT.Size = New System.Drawing.Size(89, 22)
        Me.txtDataDDT.TabIndex = 7
        '
        'frmFornitoriRicezioni
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 472)
        Me.Controls.Add(Me.txtDataDDT)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.txtFornitoreDescrizione)
        Me.Controls.Add(Me.txtFornitore)
        Me.Controls.Add(Me.lblFornitore)
        Me.Controls.Add(Me.lblDataDDT)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtCertificatoConformita)
        Me.Controls.Add(Me.lblCertificatoConformita)
        Me.Controls.Add(Me.txtCiclo)
        Me.Controls.Add(Me.lblCiclo)
        Me.Controls.Add(Me.btnFornitoreRicerca)
        Me.Controls.Add(Me.txtDDT)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblDDT)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.devGrid)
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
        Me.Name = "frmFornitoriRicezioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Ricezione Fornitore"
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFornitoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFornitore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCertificatoConformita.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCiclo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataDDT.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataDDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Private WithEvents devGrid As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents popMenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents bmToolbar As DevExpress.XtraBars.BarManager
    Friend WithEvents barForm As DevExpress.XtraBars.Bar
    Friend WithEvents btnNuovo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSalva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnElimina As DevExpress.XtraBars.BarButtonItem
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
    Friend WithEvents txtFornitoreDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtFornitore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblFornitore As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCertificatoConformita As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCertificatoConformita As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCiclo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCiclo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnFornitoreRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barControlliAggiornaDicitura As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliAggiungiPartnumber As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberInserisci As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberAggiorna As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAggiungiRiga As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblDataDDT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDDT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDDT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDataDDT As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit

End Class
