<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFornitoriSpedizioni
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
    'Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFornitoriSpedizioni))
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.devGrid = New DevExpress.XtraGrid.GridControl()
        Me.devGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblCondizioni = New DevExpress.XtraEditors.LabelControl()
        Me.barControlliAggiungi = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliAggiornaDicitura = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampa = New DevExpress.XtraBars.BarSubItem()
        Me.btnStampaDDT = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaOrdineAcquisto = New DevExpress.XtraBars.BarButtonItem()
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
        Me.lblCliente = New DevExpress.XtraEditors.LabelControl()
        Me.lblData = New DevExpress.XtraEditors.LabelControl()
        Me.txtAnno = New DevExpress.XtraEditors.TextEdit()
        Me.lblAnno = New DevExpress.XtraEditors.LabelControl()
        Me.txtNumero = New DevExpress.XtraEditors.TextEdit()
        Me.lblNumero = New DevExpress.XtraEditors.LabelControl()
        Me.btnFornitoreRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.btnVettoreRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblDicitura = New DevExpress.XtraEditors.LabelControl()
        Me.txtVettore = New DevExpress.XtraEditors.TextEdit()
        Me.txtVettoreDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblColli = New DevExpress.XtraEditors.LabelControl()
        Me.txtColli = New DevExpress.XtraEditors.TextEdit()
        Me.lblAspetti = New DevExpress.XtraEditors.LabelControl()
        Me.btnSpedizioneRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSpedizione = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpedizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtSpedizioneDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblNote = New DevExpress.XtraEditors.LabelControl()
        Me.txtNote = New DevExpress.XtraEditors.TextEdit()
        Me.txtData = New DevExpress.XtraEditors.DateEdit()
        Me.lblPorto = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPorto = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblDataTrasporto = New DevExpress.XtraEditors.LabelControl()
        Me.txtDataTrasporto = New DevExpress.XtraEditors.DateEdit()
        Me.txtAspettoBeni = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFornitoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFornitore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVettore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVettoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpedizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpedizioneDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPorto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataTrasporto.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataTrasporto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAspettoBeni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Location = New System.Drawing.Point(771, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(225, 23)
        Me.lblTitle.TabIndex = 39
        Me.lblTitle.Text = "Spedizione Fornitore"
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
        Me.devGrid.Location = New System.Drawing.Point(12, 254)
        Me.devGrid.MainView = Me.devGridView
        Me.devGrid.Name = "devGrid"
        Me.devGrid.Size = New System.Drawing.Size(984, 196)
        Me.devGrid.TabIndex = 31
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
        'lblCondizioni
        '
        Me.lblCondizioni.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondizioni.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.lblCondizioni.Location = New System.Drawing.Point(12, 237)
        Me.lblCondizioni.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCondizioni.Name = "lblCondizioni"
        Me.lblCondizioni.Size = New System.Drawing.Size(128, 14)
        Me.lblCondizioni.TabIndex = 30
        Me.lblCondizioni.Text = "Elenco della spedizione:"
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
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.BarButtonItem1, Me.barControlliAggiungi, Me.barAggiungiDDT, Me.barControlliPortaSopra, Me.barControlliPortaSotto, Me.barControlliElimina, Me.barElimina, Me.barControlliAggiornaDicitura, Me.barControlliAggiungiPartnumber, Me.barPartnumberAggiungi, Me.barPartnumberInserisci, Me.barPartnumberAggiorna, Me.barPartnumberElimina, Me.BarButtonItem2, Me.barAggiungiRiga, Me.btnStampa, Me.btnStampaDDT, Me.btnStampaOrdineAcquisto})
        Me.bmToolbar.MaxItemId = 23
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
        Me.btnStampa.Caption = "&Stampa"
        Me.btnStampa.Glyph = CType(resources.GetObject("btnStampa.Glyph"), System.Drawing.Image)
        Me.btnStampa.Id = 20
        Me.btnStampa.LargeGlyph = CType(resources.GetObject("btnStampa.LargeGlyph"), System.Drawing.Image)
        Me.btnStampa.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnStampaDDT), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStampaOrdineAcquisto)})
        Me.btnStampa.Name = "btnStampa"
        '
        'btnStampaDDT
        '
        Me.btnStampaDDT.Caption = "&Documento Trasporto"
        Me.btnStampaDDT.Glyph = CType(resources.GetObject("btnStampaDDT.Glyph"), System.Drawing.Image)
        Me.btnStampaDDT.Id = 21
        Me.btnStampaDDT.LargeGlyph = CType(resources.GetObject("btnStampaDDT.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaDDT.Name = "btnStampaDDT"
        '
        'btnStampaOrdineAcquisto
        '
        Me.btnStampaOrdineAcquisto.Caption = "&Ordine Acquisto"
        Me.btnStampaOrdineAcquisto.Glyph = CType(resources.GetObject("btnStampaOrdineAcquisto.Glyph"), System.Drawing.Image)
        Me.btnStampaOrdineAcquisto.Id = 22
        Me.btnStampaOrdineAcquisto.LargeGlyph = CType(resources.GetObject("btnStampaOrdineAcquisto.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaOrdineAcquisto.Name = "btnStampaOrdineAcquisto"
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
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 462)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1008, 0)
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
        Me.barDockControlRight.Location = New System.Drawing.Point(1008, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 431)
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
        Me.popMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barAggiungiRiga, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.barElimina)})
        Me.popMenu.Manager = Me.bmToolbar
        Me.popMenu.Name = "popMenu"
        '
        'txtFornitoreDescrizione
        '
        Me.txtFornitoreDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFornitoreDescrizione.Location = New System.Drawing.Point(484, 61)
        Me.txtFornitoreDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornitoreDescrizione.Name = "txtFornitoreDescrizione"
        Me.txtFornitoreDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtFornitoreDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitoreDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtFornitoreDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtFornitoreDescrizione.Properties.ReadOnly = True
        Me.txtFornitoreDescrizione.Size = New System.Drawing.Size(512, 22)
        Me.txtFornitoreDescrizione.TabIndex = 11
        Me.txtFornitoreDescrizione.TabStop = False
        '
        'txtFornitore
        '
        Me.txtFornitore.Location = New System.Drawing.Point(370, 61)
        Me.txtFornitore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFornitore.Name = "txtFornitore"
        Me.txtFornitore.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtFornitore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFornitore.Properties.Appearance.Options.UseBackColor = True
        Me.txtFornitore.Properties.Appearance.Options.UseFont = True
        Me.txtFornitore.Properties.Mask.EditMask = "d"
        Me.txtFornitore.Size = New System.Drawing.Size(79, 22)
        Me.txtFornitore.TabIndex = 9
        '
        'lblCliente
        '
        Me.lblCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(370, 43)
        Me.lblCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(53, 14)
        Me.lblCliente.TabIndex = 8
        Me.lblCliente.Text = "Fornitore:"
        '
        'lblData
        '
        Me.lblData.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(275, 43)
        Me.lblData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(29, 14)
        Me.lblData.TabIndex = 6
        Me.lblData.Text = "Data:"
        '
        'txtAnno
        '
        Me.txtAnno.Location = New System.Drawing.Point(97, 61)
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
        Me.txtAnno.TabIndex = 3
        Me.txtAnno.TabStop = False
        '
        'lblAnno
        '
        Me.lblAnno.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnno.Location = New System.Drawing.Point(97, 43)
        Me.lblAnno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAnno.Name = "lblAnno"
        Me.lblAnno.Size = New System.Drawing.Size(33, 14)
        Me.lblAnno.TabIndex = 2
        Me.lblAnno.Text = "Anno:"
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(182, 61)
        Me.txtNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtNumero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Properties.Appearance.Options.UseBackColor = True
        Me.txtNumero.Properties.Appearance.Options.UseFont = True
        Me.txtNumero.Properties.ReadOnly = True
        Me.txtNumero.Size = New System.Drawing.Size(87, 22)
        Me.txtNumero.TabIndex = 5
        Me.txtNumero.TabStop = False
        '
        'lblNumero
        '
        Me.lblNumero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumero.Location = New System.Drawing.Point(182, 43)
        Me.lblNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(47, 14)
        Me.lblNumero.TabIndex = 4
        Me.lblNumero.Text = "Numero:"
        '
        'btnFornitoreRicerca
        '
        Me.btnFornitoreRicerca.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnFornitoreRicerca.Appearance.Options.UseBackColor = True
        Me.btnFornitoreRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFornitoreRicerca.Image = CType(resources.GetObject("btnFornitoreRicerca.Image"), System.Drawing.Image)
        Me.btnFornitoreRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnFornitoreRicerca.Location = New System.Drawing.Point(455, 61)
        Me.btnFornitoreRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFornitoreRicerca.Name = "btnFornitoreRicerca"
        Me.btnFornitoreRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnFornitoreRicerca.TabIndex = 10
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
        'btnVettoreRicerca
        '
        Me.btnVettoreRicerca.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnVettoreRicerca.Appearance.Options.UseBackColor = True
        Me.btnVettoreRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnVettoreRicerca.Image = CType(resources.GetObject("btnVettoreRicerca.Image"), System.Drawing.Image)
        Me.btnVettoreRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnVettoreRicerca.Location = New System.Drawing.Point(569, 156)
        Me.btnVettoreRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnVettoreRicerca.Name = "btnVettoreRicerca"
        Me.btnVettoreRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnVettoreRicerca.TabIndex = 26
        Me.btnVettoreRicerca.TabStop = False
        '
        'lblDicitura
        '
        Me.lblDicitura.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDicitura.Location = New System.Drawing.Point(484, 139)
        Me.lblDicitura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDicitura.Name = "lblDicitura"
        Me.lblDicitura.Size = New System.Drawing.Size(47, 14)
        Me.lblDicitura.TabIndex = 24
        Me.lblDicitura.Text = "Vettore:"
        '
        'txtVettore
        '
        Me.txtVettore.Location = New System.Drawing.Point(484, 156)
        Me.txtVettore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVettore.Name = "txtVettore"
        Me.txtVettore.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtVettore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVettore.Properties.Appearance.Options.UseBackColor = True
        Me.txtVettore.Properties.Appearance.Options.UseFont = True
        Me.txtVettore.Properties.Mask.EditMask = "d"
        Me.txtVettore.Size = New System.Drawing.Size(79, 22)
        Me.txtVettore.TabIndex = 25
        '
        'txtVettoreDescrizione
        '
        Me.txtVettoreDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVettoreDescrizione.Location = New System.Drawing.Point(598, 156)
        Me.txtVettoreDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtVettoreDescrizione.Name = "txtVettoreDescrizione"
        Me.txtVettoreDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtVettoreDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVettoreDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtVettoreDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtVettoreDescrizione.Properties.ReadOnly = True
        Me.txtVettoreDescrizione.Size = New System.Drawing.Size(209, 22)
        Me.txtVettoreDescrizione.TabIndex = 27
        Me.txtVettoreDescrizione.TabStop = False
        '
        'lblColli
        '
        Me.lblColli.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColli.Location = New System.Drawing.Point(12, 91)
        Me.lblColli.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblColli.Name = "lblColli"
        Me.lblColli.Size = New System.Drawing.Size(24, 14)
        Me.lblColli.TabIndex = 12
        Me.lblColli.Text = "Colli:"
        '
        'txtColli
        '
        Me.txtColli.Location = New System.Drawing.Point(12, 109)
        Me.txtColli.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtColli.Name = "txtColli"
        Me.txtColli.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColli.Properties.Appearance.Options.UseFont = True
        Me.txtColli.Properties.Mask.EditMask = "d"
        Me.txtColli.Properties.MaxLength = 4
        Me.txtColli.Size = New System.Drawing.Size(79, 22)
        Me.txtColli.TabIndex = 13
        '
        'lblAspetti
        '
        Me.lblAspetti.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAspetti.Location = New System.Drawing.Point(97, 91)
        Me.lblAspetti.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAspetti.Name = "lblAspetti"
        Me.lblAspetti.Size = New System.Drawing.Size(95, 14)
        Me.lblAspetti.TabIndex = 14
        Me.lblAspetti.Text = "Aspetto dei Beni:"
        '
        'btnSpedizioneRicerca
        '
        Me.btnSpedizioneRicerca.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnSpedizioneRicerca.Appearance.Options.UseBackColor = True
        Me.btnSpedizioneRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSpedizioneRicerca.Image = CType(resources.GetObject("btnSpedizioneRicerca.Image"), System.Drawing.Image)
        Me.btnSpedizioneRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSpedizioneRicerca.Location = New System.Drawing.Point(97, 156)
        Me.btnSpedizioneRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSpedizioneRicerca.Name = "btnSpedizioneRicerca"
        Me.btnSpedizioneRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnSpedizioneRicerca.TabIndex = 22
        Me.btnSpedizioneRicerca.TabStop = False
        '
        'lblSpedizione
        '
        Me.lblSpedizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpedizione.Location = New System.Drawing.Point(12, 139)
        Me.lblSpedizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpedizione.Name = "lblSpedizione"
        Me.lblSpedizione.Size = New System.Drawing.Size(62, 14)
        Me.lblSpedizione.TabIndex = 20
        Me.lblSpedizione.Text = "Spedizione:"
        '
        'txtSpedizione
        '
        Me.txtSpedizione.Location = New System.Drawing.Point(12, 156)
        Me.txtSpedizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpedizione.Name = "txtSpedizione"
        Me.txtSpedizione.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSpedizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpedizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtSpedizione.Properties.Appearance.Options.UseFont = True
        Me.txtSpedizione.Properties.Mask.EditMask = "d"
        Me.txtSpedizione.Size = New System.Drawing.Size(79, 22)
        Me.txtSpedizione.TabIndex = 21
        '
        'txtSpedizioneDescrizione
        '
        Me.txtSpedizioneDescrizione.Location = New System.Drawing.Point(126, 156)
        Me.txtSpedizioneDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpedizioneDescrizione.Name = "txtSpedizioneDescrizione"
        Me.txtSpedizioneDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtSpedizioneDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpedizioneDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtSpedizioneDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtSpedizioneDescrizione.Properties.ReadOnly = True
        Me.txtSpedizioneDescrizione.Size = New System.Drawing.Size(352, 22)
        Me.txtSpedizioneDescrizione.TabIndex = 23
        Me.txtSpedizioneDescrizione.TabStop = False
        '
        'lblNote
        '
        Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(12, 186)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(31, 14)
        Me.lblNote.TabIndex = 28
        Me.lblNote.Text = "Note:"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(12, 203)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Properties.Mask.EditMask = "d"
        Me.txtNote.Properties.MaxLength = 150
        Me.txtNote.Size = New System.Drawing.Size(984, 22)
        Me.txtNote.TabIndex = 29
        '
        'txtData
        '
        Me.txtData.EditValue = Nothing
        Me.txtData.Location = New System.Drawing.Point(275, 60)
        Me.txtData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtData.Name = "txtData"
        Me.txtData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Properties.Appearance.Options.UseFont = True
        Me.txtData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.Mask.EditMask = ""
        Me.txtData.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtData.Size = New System.Drawing.Size(89, 22)
        Me.txtData.TabIndex = 7
        '
        'lblPorto
        '
        Me.lblPorto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPorto.Location = New System.Drawing.Point(370, 91)
        Me.lblPorto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPorto.Name = "lblPorto"
        Me.lblPorto.Size = New System.Drawing.Size(34, 14)
        Me.lblPorto.TabIndex = 16
        Me.lblPorto.Text = "Porto:"
        '
        'cmbPorto
        '
        Me.cmbPorto.Location = New System.Drawing.Point(370, 108)
        Me.cmbPorto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbPorto.Name = "cmbPorto"
        Me.cmbPorto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPorto.Properties.Appearance.Options.UseFont = True
        Me.cmbPorto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPorto.Properties.Items.AddRange(New Object() {"", "Franco", "Assegnato"})
        Me.cmbPorto.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPorto.Size = New System.Drawing.Size(108, 22)
        Me.cmbPorto.TabIndex = 17
        '
        'lblDataTrasporto
        '
        Me.lblDataTrasporto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataTrasporto.Location = New System.Drawing.Point(484, 91)
        Me.lblDataTrasporto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDataTrasporto.Name = "lblDataTrasporto"
        Me.lblDataTrasporto.Size = New System.Drawing.Size(109, 14)
        Me.lblDataTrasporto.TabIndex = 18
        Me.lblDataTrasporto.Text = "Data Ora Trasporto:"
        '
        'txtDataTrasporto
        '
        Me.txtDataTrasporto.EditValue = Nothing
        Me.txtDataTrasporto.Location = New System.Drawing.Point(484, 108)
        Me.txtDataTrasporto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataTrasporto.Name = "txtDataTrasporto"
        Me.txtDataTrasporto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataTrasporto.Properties.Appearance.Options.UseFont = True
        Me.txtDataTrasporto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataTrasporto.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataTrasporto.Properties.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        Me.txtDataTrasporto.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtDataTrasporto.Properties.EditFormat.FormatString = "dd/MM/yyyy HH:mm"
        Me.txtDataTrasporto.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtDataTrasporto.Properties.Mask.EditMask = ""
        Me.txtDataTrasporto.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataTrasporto.Size = New System.Drawing.Size(159, 22)
        Me.txtDataTrasporto.TabIndex = 19
        '
        'txtAspettoBeni
        '
        Me.txtAspettoBeni.Location = New System.Drawing.Point(97, 108)
        Me.txtAspettoBeni.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAspettoBeni.Name = "txtAspettoBeni"
        Me.txtAspettoBeni.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAspettoBeni.Properties.Appearance.Options.UseFont = True
        Me.txtAspettoBeni.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAspettoBeni.Properties.Items.AddRange(New Object() {"Cartone", "Scatolo", "Pezzi", "Fusti", "A Vista"})
        Me.txtAspettoBeni.Size = New System.Drawing.Size(267, 22)
        Me.txtAspettoBeni.TabIndex = 15
        '
        'frmFornitoriSpedizioni
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 462)
        Me.Controls.Add(Me.txtAspettoBeni)
        Me.Controls.Add(Me.lblPorto)
        Me.Controls.Add(Me.cmbPorto)
        Me.Controls.Add(Me.lblDataTrasporto)
        Me.Controls.Add(Me.txtDataTrasporto)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.txtSpedizioneDescrizione)
        Me.Controls.Add(Me.txtVettoreDescrizione)
        Me.Controls.Add(Me.txtFornitoreDescrizione)
        Me.Controls.Add(Me.txtSpedizione)
        Me.Controls.Add(Me.txtVettore)
        Me.Controls.Add(Me.lblSpedizione)
        Me.Controls.Add(Me.lblDicitura)
        Me.Controls.Add(Me.txtFornitore)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.txtColli)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.lblAspetti)
        Me.Controls.Add(Me.txtAnno)
        Me.Controls.Add(Me.lblColli)
        Me.Controls.Add(Me.btnSpedizioneRicerca)
        Me.Controls.Add(Me.lblAnno)
        Me.Controls.Add(Me.btnVettoreRicerca)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.lblNumero)
        Me.Controls.Add(Me.btnFornitoreRicerca)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.devGrid)
        Me.Controls.Add(Me.lblCondizioni)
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
        Me.Name = "frmFornitoriSpedizioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Spedizione Fornitore"
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFornitoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFornitore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVettore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVettoreDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpedizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpedizioneDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPorto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataTrasporto.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataTrasporto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAspettoBeni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Private WithEvents devGrid As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblCondizioni As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents lblCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAnno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNumero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNumero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnFornitoreRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barControlliAggiornaDicitura As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliAggiungiPartnumber As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberInserisci As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberAggiorna As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtVettoreDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVettore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDicitura As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnVettoreRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAggiungiRiga As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtSpedizioneDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSpedizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSpedizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtColli As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAspetti As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblColli As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSpedizioneRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnStampa As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnStampaDDT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaOrdineAcquisto As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblPorto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPorto As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblDataTrasporto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDataTrasporto As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtAspettoBeni As DevExpress.XtraEditors.ComboBoxEdit
End Class
