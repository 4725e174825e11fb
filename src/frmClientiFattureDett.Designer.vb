Partial Class frmClientiFatture
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarlo mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientiFatture))
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.devGridListaDDT = New DevExpress.XtraGrid.GridControl()
        Me.devGridListaDDTView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblElencoDDT = New DevExpress.XtraEditors.LabelControl()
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
        Me.popMenuDDT = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.txtPagamentoDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtClienteDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtPagamento = New DevExpress.XtraEditors.TextEdit()
        Me.txtCliente = New DevExpress.XtraEditors.TextEdit()
        Me.lblPagamentoTipo = New DevExpress.XtraEditors.LabelControl()
        Me.lblCliente = New DevExpress.XtraEditors.LabelControl()
        Me.lblData = New DevExpress.XtraEditors.LabelControl()
        Me.txtAnno = New DevExpress.XtraEditors.TextEdit()
        Me.lblAnno = New DevExpress.XtraEditors.LabelControl()
        Me.txtNumero = New DevExpress.XtraEditors.TextEdit()
        Me.lblNumero = New DevExpress.XtraEditors.LabelControl()
        Me.btnPagamentoRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClienteRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.lblSpeseIncasso = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpeseIncasso = New DevExpress.XtraEditors.TextEdit()
        Me.lblSpeseTrasporto = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpeseTrasporto = New DevExpress.XtraEditors.TextEdit()
        Me.lblBolli = New DevExpress.XtraEditors.LabelControl()
        Me.txtBolli = New DevExpress.XtraEditors.TextEdit()
        Me.lblTotaleImponibile = New DevExpress.XtraEditors.LabelControl()
        Me.lblTotaleImposta = New DevExpress.XtraEditors.LabelControl()
        Me.txtTotaleImponibile = New DevExpress.XtraEditors.TextEdit()
        Me.lblTotale = New DevExpress.XtraEditors.LabelControl()
        Me.txtTotaleImposta = New DevExpress.XtraEditors.TextEdit()
        Me.txtTotale = New DevExpress.XtraEditors.TextEdit()
        Me.btnIvaRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblIva = New DevExpress.XtraEditors.LabelControl()
        Me.txtIva = New DevExpress.XtraEditors.TextEdit()
        Me.txtIvaDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.btnDicituraRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblDicitura = New DevExpress.XtraEditors.LabelControl()
        Me.txtDicitura = New DevExpress.XtraEditors.TextEdit()
        Me.txtDicituraDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtIvaAliquota = New DevExpress.XtraEditors.TextEdit()
        Me.lblAliquota = New DevExpress.XtraEditors.LabelControl()
        Me.txtData = New DevExpress.XtraEditors.DateEdit()
        Me.lblCodiceNazione = New DevExpress.XtraEditors.LabelControl()
        Me.lblCodiceDestinatario = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodiceNazione = New DevExpress.XtraEditors.TextEdit()
        Me.txtCodiceDestinatario = New DevExpress.XtraEditors.TextEdit()
        Me.lblPec = New DevExpress.XtraEditors.LabelControl()
        Me.txtPec = New DevExpress.XtraEditors.TextEdit()
        Me.txtPartitaIva = New DevExpress.XtraEditors.TextEdit()
        Me.txtCodiceFiscale = New DevExpress.XtraEditors.TextEdit()
        Me.lblPartitaIva = New DevExpress.XtraEditors.LabelControl()
        Me.lblCodiceFiscale = New DevExpress.XtraEditors.LabelControl()
        Me.lblCig = New DevExpress.XtraEditors.LabelControl()
        Me.lblCup = New DevExpress.XtraEditors.LabelControl()
        Me.txtCig = New DevExpress.XtraEditors.TextEdit()
        Me.txtCup = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNote = New DevExpress.XtraEditors.TextEdit()
        Me.cmbSincronizzazioneSdi = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbValuta = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblValuta = New DevExpress.XtraEditors.LabelControl()
        Me.txtTassoCambio = New DevExpress.XtraEditors.TextEdit()
        Me.lblTassoCambio = New DevExpress.XtraEditors.LabelControl()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridListaDDT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridListaDDTView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popMenuDDT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagamentoDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClienteDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagamento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeseIncasso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpeseTrasporto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBolli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotaleImponibile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotaleImposta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIvaDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDicitura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDicituraDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIvaAliquota.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceNazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceDestinatario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartitaIva.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceFiscale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCig.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSincronizzazioneSdi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbValuta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTassoCambio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Text = "Gestione Fatture Clienti"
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
        'devGridListaDDT
        '
        Me.devGridListaDDT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridListaDDT.Location = New System.Drawing.Point(12, 298)
        Me.devGridListaDDT.MainView = Me.devGridListaDDTView
        Me.devGridListaDDT.Name = "devGridListaDDT"
        Me.devGridListaDDT.Size = New System.Drawing.Size(984, 210)
        Me.devGridListaDDT.TabIndex = 25
        Me.devGridListaDDT.TabStop = False
        Me.devGridListaDDT.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridListaDDTView})
        '
        'devGridListaDDTView
        '
        Me.devGridListaDDTView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridListaDDTView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridListaDDTView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridListaDDTView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridListaDDTView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridListaDDTView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridListaDDTView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridListaDDTView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridListaDDTView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridListaDDTView.GridControl = Me.devGridListaDDT
        Me.devGridListaDDTView.Name = "devGridListaDDTView"
        Me.devGridListaDDTView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.devGridListaDDTView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.devGridListaDDTView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridListaDDTView.OptionsView.ShowGroupPanel = False
        '
        'lblElencoDDT
        '
        Me.lblElencoDDT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElencoDDT.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.lblElencoDDT.Location = New System.Drawing.Point(12, 281)
        Me.lblElencoDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblElencoDDT.Name = "lblElencoDDT"
        Me.lblElencoDDT.Size = New System.Drawing.Size(68, 14)
        Me.lblElencoDDT.TabIndex = 24
        Me.lblElencoDDT.Text = "Elenco DDT:"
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
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.barForm.Text = "Tools"
        '
        'btnNuovo
        '
        Me.btnNuovo.Caption = "&Pulisci"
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
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 562)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1008, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 531)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1008, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 531)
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
        'popMenuDDT
        '
        Me.popMenuDDT.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barAggiungiDDT), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.barAggiungiRiga, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(Me.barElimina), New DevExpress.XtraBars.LinkPersistInfo(Me.btnListinoPN, True)})
        Me.popMenuDDT.Manager = Me.bmToolbar
        Me.popMenuDDT.Name = "popMenuDDT"
        '
        'txtPagamentoDescrizione
        '
        Me.txtPagamentoDescrizione.Location = New System.Drawing.Point(126, 110)
        Me.txtPagamentoDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPagamentoDescrizione.Name = "txtPagamentoDescrizione"
        Me.txtPagamentoDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtPagamentoDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPagamentoDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtPagamentoDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtPagamentoDescrizione.Properties.ReadOnly = True
        Me.txtPagamentoDescrizione.Size = New System.Drawing.Size(352, 22)
        Me.txtPagamentoDescrizione.TabIndex = 15
        Me.txtPagamentoDescrizione.TabStop = False
        '
        'txtClienteDescrizione
        '
        Me.txtClienteDescrizione.Location = New System.Drawing.Point(513, 61)
        Me.txtClienteDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtClienteDescrizione.Name = "txtClienteDescrizione"
        Me.txtClienteDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtClienteDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClienteDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtClienteDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtClienteDescrizione.Properties.ReadOnly = True
        Me.txtClienteDescrizione.Size = New System.Drawing.Size(483, 22)
        Me.txtClienteDescrizione.TabIndex = 11
        Me.txtClienteDescrizione.TabStop = False
        '
        'txtPagamento
        '
        Me.txtPagamento.Location = New System.Drawing.Point(12, 110)
        Me.txtPagamento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPagamento.Name = "txtPagamento"
        Me.txtPagamento.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPagamento.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPagamento.Properties.Appearance.Options.UseBackColor = True
        Me.txtPagamento.Properties.Appearance.Options.UseFont = True
        Me.txtPagamento.Properties.Mask.EditMask = "d"
        Me.txtPagamento.Size = New System.Drawing.Size(79, 22)
        Me.txtPagamento.TabIndex = 13
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(391, 61)
        Me.txtCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCliente.Properties.Appearance.Options.UseBackColor = True
        Me.txtCliente.Properties.Appearance.Options.UseFont = True
        Me.txtCliente.Properties.Mask.EditMask = "d"
        Me.txtCliente.Size = New System.Drawing.Size(87, 22)
        Me.txtCliente.TabIndex = 9
        '
        'lblPagamentoTipo
        '
        Me.lblPagamentoTipo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPagamentoTipo.Location = New System.Drawing.Point(12, 93)
        Me.lblPagamentoTipo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPagamentoTipo.Name = "lblPagamentoTipo"
        Me.lblPagamentoTipo.Size = New System.Drawing.Size(66, 14)
        Me.lblPagamentoTipo.TabIndex = 12
        Me.lblPagamentoTipo.Text = "Pagamento:"
        '
        'lblCliente
        '
        Me.lblCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(391, 43)
        Me.lblCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(41, 14)
        Me.lblCliente.TabIndex = 8
        Me.lblCliente.Text = "Cliente:"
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
        'btnPagamentoRicerca
        '
        Me.btnPagamentoRicerca.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnPagamentoRicerca.Appearance.Options.UseBackColor = True
        Me.btnPagamentoRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPagamentoRicerca.Image = CType(resources.GetObject("btnPagamentoRicerca.Image"), System.Drawing.Image)
        Me.btnPagamentoRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPagamentoRicerca.Location = New System.Drawing.Point(97, 110)
        Me.btnPagamentoRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPagamentoRicerca.Name = "btnPagamentoRicerca"
        Me.btnPagamentoRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnPagamentoRicerca.TabIndex = 14
        Me.btnPagamentoRicerca.TabStop = False
        '
        'btnClienteRicerca
        '
        Me.btnClienteRicerca.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnClienteRicerca.Appearance.Options.UseBackColor = True
        Me.btnClienteRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnClienteRicerca.Image = CType(resources.GetObject("btnClienteRicerca.Image"), System.Drawing.Image)
        Me.btnClienteRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClienteRicerca.Location = New System.Drawing.Point(484, 61)
        Me.btnClienteRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClienteRicerca.Name = "btnClienteRicerca"
        Me.btnClienteRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnClienteRicerca.TabIndex = 10
        Me.btnClienteRicerca.TabStop = False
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
        'lblSpeseIncasso
        '
        Me.lblSpeseIncasso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSpeseIncasso.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeseIncasso.Location = New System.Drawing.Point(12, 515)
        Me.lblSpeseIncasso.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpeseIncasso.Name = "lblSpeseIncasso"
        Me.lblSpeseIncasso.Size = New System.Drawing.Size(81, 14)
        Me.lblSpeseIncasso.TabIndex = 26
        Me.lblSpeseIncasso.Text = "Spese Incasso:"
        '
        'txtSpeseIncasso
        '
        Me.txtSpeseIncasso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSpeseIncasso.Location = New System.Drawing.Point(12, 532)
        Me.txtSpeseIncasso.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpeseIncasso.Name = "txtSpeseIncasso"
        Me.txtSpeseIncasso.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSpeseIncasso.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpeseIncasso.Properties.Appearance.Options.UseBackColor = True
        Me.txtSpeseIncasso.Properties.Appearance.Options.UseFont = True
        Me.txtSpeseIncasso.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSpeseIncasso.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSpeseIncasso.Properties.Mask.EditMask = "n2"
        Me.txtSpeseIncasso.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSpeseIncasso.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSpeseIncasso.Size = New System.Drawing.Size(100, 22)
        Me.txtSpeseIncasso.TabIndex = 27
        '
        'lblSpeseTrasporto
        '
        Me.lblSpeseTrasporto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSpeseTrasporto.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeseTrasporto.Location = New System.Drawing.Point(118, 515)
        Me.lblSpeseTrasporto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpeseTrasporto.Name = "lblSpeseTrasporto"
        Me.lblSpeseTrasporto.Size = New System.Drawing.Size(94, 14)
        Me.lblSpeseTrasporto.TabIndex = 28
        Me.lblSpeseTrasporto.Text = "Spese Trasporto:"
        '
        'txtSpeseTrasporto
        '
        Me.txtSpeseTrasporto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSpeseTrasporto.Location = New System.Drawing.Point(118, 532)
        Me.txtSpeseTrasporto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpeseTrasporto.Name = "txtSpeseTrasporto"
        Me.txtSpeseTrasporto.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSpeseTrasporto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpeseTrasporto.Properties.Appearance.Options.UseBackColor = True
        Me.txtSpeseTrasporto.Properties.Appearance.Options.UseFont = True
        Me.txtSpeseTrasporto.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSpeseTrasporto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSpeseTrasporto.Properties.Mask.EditMask = "n2"
        Me.txtSpeseTrasporto.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtSpeseTrasporto.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtSpeseTrasporto.Size = New System.Drawing.Size(100, 22)
        Me.txtSpeseTrasporto.TabIndex = 29
        '
        'lblBolli
        '
        Me.lblBolli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBolli.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBolli.Location = New System.Drawing.Point(224, 515)
        Me.lblBolli.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblBolli.Name = "lblBolli"
        Me.lblBolli.Size = New System.Drawing.Size(84, 14)
        Me.lblBolli.TabIndex = 30
        Me.lblBolli.Text = "Bolli/Imponibile:"
        '
        'txtBolli
        '
        Me.txtBolli.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtBolli.Location = New System.Drawing.Point(224, 532)
        Me.txtBolli.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtBolli.Name = "txtBolli"
        Me.txtBolli.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtBolli.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBolli.Properties.Appearance.Options.UseBackColor = True
        Me.txtBolli.Properties.Appearance.Options.UseFont = True
        Me.txtBolli.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBolli.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtBolli.Properties.Mask.EditMask = "n2"
        Me.txtBolli.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtBolli.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtBolli.Properties.ReadOnly = True
        Me.txtBolli.Size = New System.Drawing.Size(100, 22)
        Me.txtBolli.TabIndex = 31
        Me.txtBolli.TabStop = False
        '
        'lblTotaleImponibile
        '
        Me.lblTotaleImponibile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotaleImponibile.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotaleImponibile.Location = New System.Drawing.Point(684, 515)
        Me.lblTotaleImponibile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTotaleImponibile.Name = "lblTotaleImponibile"
        Me.lblTotaleImponibile.Size = New System.Drawing.Size(68, 14)
        Me.lblTotaleImponibile.TabIndex = 32
        Me.lblTotaleImponibile.Text = "Imponibile:"
        '
        'lblTotaleImposta
        '
        Me.lblTotaleImposta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotaleImposta.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotaleImposta.Location = New System.Drawing.Point(790, 515)
        Me.lblTotaleImposta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTotaleImposta.Name = "lblTotaleImposta"
        Me.lblTotaleImposta.Size = New System.Drawing.Size(55, 14)
        Me.lblTotaleImposta.TabIndex = 34
        Me.lblTotaleImposta.Text = "Imposta:"
        '
        'txtTotaleImponibile
        '
        Me.txtTotaleImponibile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotaleImponibile.Location = New System.Drawing.Point(684, 532)
        Me.txtTotaleImponibile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTotaleImponibile.Name = "txtTotaleImponibile"
        Me.txtTotaleImponibile.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtTotaleImponibile.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotaleImponibile.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotaleImponibile.Properties.Appearance.Options.UseFont = True
        Me.txtTotaleImponibile.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotaleImponibile.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTotaleImponibile.Properties.ReadOnly = True
        Me.txtTotaleImponibile.Size = New System.Drawing.Size(100, 22)
        Me.txtTotaleImponibile.TabIndex = 33
        Me.txtTotaleImponibile.TabStop = False
        '
        'lblTotale
        '
        Me.lblTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotale.Location = New System.Drawing.Point(896, 515)
        Me.lblTotale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTotale.Name = "lblTotale"
        Me.lblTotale.Size = New System.Drawing.Size(42, 14)
        Me.lblTotale.TabIndex = 36
        Me.lblTotale.Text = "Totale:"
        '
        'txtTotaleImposta
        '
        Me.txtTotaleImposta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotaleImposta.Location = New System.Drawing.Point(790, 532)
        Me.txtTotaleImposta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTotaleImposta.Name = "txtTotaleImposta"
        Me.txtTotaleImposta.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtTotaleImposta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotaleImposta.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotaleImposta.Properties.Appearance.Options.UseFont = True
        Me.txtTotaleImposta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotaleImposta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTotaleImposta.Properties.ReadOnly = True
        Me.txtTotaleImposta.Size = New System.Drawing.Size(100, 22)
        Me.txtTotaleImposta.TabIndex = 35
        Me.txtTotaleImposta.TabStop = False
        '
        'txtTotale
        '
        Me.txtTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotale.Location = New System.Drawing.Point(896, 532)
        Me.txtTotale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTotale.Name = "txtTotale"
        Me.txtTotale.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtTotale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotale.Properties.Appearance.Options.UseBackColor = True
        Me.txtTotale.Properties.Appearance.Options.UseFont = True
        Me.txtTotale.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTotale.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTotale.Properties.ReadOnly = True
        Me.txtTotale.Size = New System.Drawing.Size(100, 22)
        Me.txtTotale.TabIndex = 37
        Me.txtTotale.TabStop = False
        '
        'btnIvaRicerca
        '
        Me.btnIvaRicerca.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnIvaRicerca.Appearance.Options.UseBackColor = True
        Me.btnIvaRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnIvaRicerca.Image = CType(resources.GetObject("btnIvaRicerca.Image"), System.Drawing.Image)
        Me.btnIvaRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnIvaRicerca.Location = New System.Drawing.Point(569, 110)
        Me.btnIvaRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnIvaRicerca.Name = "btnIvaRicerca"
        Me.btnIvaRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnIvaRicerca.TabIndex = 18
        Me.btnIvaRicerca.TabStop = False
        '
        'lblIva
        '
        Me.lblIva.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIva.Location = New System.Drawing.Point(484, 93)
        Me.lblIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblIva.Name = "lblIva"
        Me.lblIva.Size = New System.Drawing.Size(20, 14)
        Me.lblIva.TabIndex = 16
        Me.lblIva.Text = "Iva:"
        '
        'txtIva
        '
        Me.txtIva.Location = New System.Drawing.Point(484, 110)
        Me.txtIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIva.Name = "txtIva"
        Me.txtIva.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtIva.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIva.Properties.Appearance.Options.UseBackColor = True
        Me.txtIva.Properties.Appearance.Options.UseFont = True
        Me.txtIva.Properties.Mask.EditMask = "d"
        Me.txtIva.Size = New System.Drawing.Size(79, 22)
        Me.txtIva.TabIndex = 17
        '
        'txtIvaDescrizione
        '
        Me.txtIvaDescrizione.Location = New System.Drawing.Point(598, 110)
        Me.txtIvaDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIvaDescrizione.Name = "txtIvaDescrizione"
        Me.txtIvaDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtIvaDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIvaDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtIvaDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtIvaDescrizione.Properties.ReadOnly = True
        Me.txtIvaDescrizione.Size = New System.Drawing.Size(333, 22)
        Me.txtIvaDescrizione.TabIndex = 19
        Me.txtIvaDescrizione.TabStop = False
        '
        'btnDicituraRicerca
        '
        Me.btnDicituraRicerca.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnDicituraRicerca.Appearance.Options.UseBackColor = True
        Me.btnDicituraRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnDicituraRicerca.Image = CType(resources.GetObject("btnDicituraRicerca.Image"), System.Drawing.Image)
        Me.btnDicituraRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDicituraRicerca.Location = New System.Drawing.Point(97, 157)
        Me.btnDicituraRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnDicituraRicerca.Name = "btnDicituraRicerca"
        Me.btnDicituraRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnDicituraRicerca.TabIndex = 22
        Me.btnDicituraRicerca.TabStop = False
        '
        'lblDicitura
        '
        Me.lblDicitura.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDicitura.Location = New System.Drawing.Point(12, 140)
        Me.lblDicitura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDicitura.Name = "lblDicitura"
        Me.lblDicitura.Size = New System.Drawing.Size(44, 14)
        Me.lblDicitura.TabIndex = 20
        Me.lblDicitura.Text = "Dicitura:"
        '
        'txtDicitura
        '
        Me.txtDicitura.Location = New System.Drawing.Point(12, 157)
        Me.txtDicitura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDicitura.Name = "txtDicitura"
        Me.txtDicitura.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDicitura.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDicitura.Properties.Appearance.Options.UseBackColor = True
        Me.txtDicitura.Properties.Appearance.Options.UseFont = True
        Me.txtDicitura.Properties.Mask.EditMask = "d"
        Me.txtDicitura.Size = New System.Drawing.Size(79, 22)
        Me.txtDicitura.TabIndex = 21
        '
        'txtDicituraDescrizione
        '
        Me.txtDicituraDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDicituraDescrizione.Location = New System.Drawing.Point(126, 157)
        Me.txtDicituraDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDicituraDescrizione.Name = "txtDicituraDescrizione"
        Me.txtDicituraDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtDicituraDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDicituraDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtDicituraDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtDicituraDescrizione.Properties.ReadOnly = True
        Me.txtDicituraDescrizione.Size = New System.Drawing.Size(870, 22)
        Me.txtDicituraDescrizione.TabIndex = 23
        Me.txtDicituraDescrizione.TabStop = False
        '
        'txtIvaAliquota
        '
        Me.txtIvaAliquota.Location = New System.Drawing.Point(937, 110)
        Me.txtIvaAliquota.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIvaAliquota.Name = "txtIvaAliquota"
        Me.txtIvaAliquota.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtIvaAliquota.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIvaAliquota.Properties.Appearance.Options.UseBackColor = True
        Me.txtIvaAliquota.Properties.Appearance.Options.UseFont = True
        Me.txtIvaAliquota.Properties.Appearance.Options.UseTextOptions = True
        Me.txtIvaAliquota.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtIvaAliquota.Properties.ReadOnly = True
        Me.txtIvaAliquota.Size = New System.Drawing.Size(59, 22)
        Me.txtIvaAliquota.TabIndex = 44
        Me.txtIvaAliquota.TabStop = False
        '
        'lblAliquota
        '
        Me.lblAliquota.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAliquota.Location = New System.Drawing.Point(937, 93)
        Me.lblAliquota.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAliquota.Name = "lblAliquota"
        Me.lblAliquota.Size = New System.Drawing.Size(48, 14)
        Me.lblAliquota.TabIndex = 16
        Me.lblAliquota.Text = "Aliquota:"
        '
        'txtData
        '
        Me.txtData.EditValue = Nothing
        Me.txtData.Location = New System.Drawing.Point(275, 61)
        Me.txtData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtData.Name = "txtData"
        Me.txtData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Properties.Appearance.Options.UseFont = True
        Me.txtData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.Mask.EditMask = ""
        Me.txtData.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtData.Size = New System.Drawing.Size(110, 22)
        Me.txtData.TabIndex = 7
        '
        'lblCodiceNazione
        '
        Me.lblCodiceNazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceNazione.Location = New System.Drawing.Point(618, 187)
        Me.lblCodiceNazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodiceNazione.Name = "lblCodiceNazione"
        Me.lblCodiceNazione.Size = New System.Drawing.Size(46, 14)
        Me.lblCodiceNazione.TabIndex = 63
        Me.lblCodiceNazione.Text = "Nazione:"
        '
        'lblCodiceDestinatario
        '
        Me.lblCodiceDestinatario.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceDestinatario.Location = New System.Drawing.Point(502, 187)
        Me.lblCodiceDestinatario.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodiceDestinatario.Name = "lblCodiceDestinatario"
        Me.lblCodiceDestinatario.Size = New System.Drawing.Size(104, 14)
        Me.lblCodiceDestinatario.TabIndex = 64
        Me.lblCodiceDestinatario.Text = "CodiceDestinatario:"
        '
        'txtCodiceNazione
        '
        Me.txtCodiceNazione.Location = New System.Drawing.Point(618, 204)
        Me.txtCodiceNazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodiceNazione.Name = "txtCodiceNazione"
        Me.txtCodiceNazione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodiceNazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceNazione.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodiceNazione.Properties.Appearance.Options.UseFont = True
        Me.txtCodiceNazione.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCodiceNazione.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCodiceNazione.Properties.MaxLength = 2
        Me.txtCodiceNazione.Size = New System.Drawing.Size(51, 22)
        Me.txtCodiceNazione.TabIndex = 62
        Me.txtCodiceNazione.TabStop = False
        '
        'txtCodiceDestinatario
        '
        Me.txtCodiceDestinatario.EditValue = ""
        Me.txtCodiceDestinatario.Location = New System.Drawing.Point(502, 204)
        Me.txtCodiceDestinatario.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodiceDestinatario.Name = "txtCodiceDestinatario"
        Me.txtCodiceDestinatario.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodiceDestinatario.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceDestinatario.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodiceDestinatario.Properties.Appearance.Options.UseFont = True
        Me.txtCodiceDestinatario.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCodiceDestinatario.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCodiceDestinatario.Properties.MaxLength = 7
        Me.txtCodiceDestinatario.Size = New System.Drawing.Size(110, 22)
        Me.txtCodiceDestinatario.TabIndex = 61
        Me.txtCodiceDestinatario.TabStop = False
        '
        'lblPec
        '
        Me.lblPec.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPec.Location = New System.Drawing.Point(675, 187)
        Me.lblPec.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPec.Name = "lblPec"
        Me.lblPec.Size = New System.Drawing.Size(24, 14)
        Me.lblPec.TabIndex = 66
        Me.lblPec.Text = "Pec:"
        '
        'txtPec
        '
        Me.txtPec.Location = New System.Drawing.Point(675, 204)
        Me.txtPec.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPec.Name = "txtPec"
        Me.txtPec.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtPec.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPec.Properties.Appearance.Options.UseBackColor = True
        Me.txtPec.Properties.Appearance.Options.UseFont = True
        Me.txtPec.Properties.MaxLength = 100
        Me.txtPec.Size = New System.Drawing.Size(321, 22)
        Me.txtPec.TabIndex = 65
        Me.txtPec.TabStop = False
        '
        'txtPartitaIva
        '
        Me.txtPartitaIva.Location = New System.Drawing.Point(273, 204)
        Me.txtPartitaIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPartitaIva.Name = "txtPartitaIva"
        Me.txtPartitaIva.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartitaIva.Properties.Appearance.Options.UseFont = True
        Me.txtPartitaIva.Properties.MaxLength = 11
        Me.txtPartitaIva.Size = New System.Drawing.Size(223, 22)
        Me.txtPartitaIva.TabIndex = 70
        '
        'txtCodiceFiscale
        '
        Me.txtCodiceFiscale.Location = New System.Drawing.Point(12, 204)
        Me.txtCodiceFiscale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodiceFiscale.Name = "txtCodiceFiscale"
        Me.txtCodiceFiscale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceFiscale.Properties.Appearance.Options.UseFont = True
        Me.txtCodiceFiscale.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodiceFiscale.Properties.MaxLength = 16
        Me.txtCodiceFiscale.Size = New System.Drawing.Size(255, 22)
        Me.txtCodiceFiscale.TabIndex = 68
        '
        'lblPartitaIva
        '
        Me.lblPartitaIva.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartitaIva.Location = New System.Drawing.Point(273, 187)
        Me.lblPartitaIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartitaIva.Name = "lblPartitaIva"
        Me.lblPartitaIva.Size = New System.Drawing.Size(59, 14)
        Me.lblPartitaIva.TabIndex = 69
        Me.lblPartitaIva.Text = "Partita Iva:"
        '
        'lblCodiceFiscale
        '
        Me.lblCodiceFiscale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceFiscale.Location = New System.Drawing.Point(12, 187)
        Me.lblCodiceFiscale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodiceFiscale.Name = "lblCodiceFiscale"
        Me.lblCodiceFiscale.Size = New System.Drawing.Size(78, 14)
        Me.lblCodiceFiscale.TabIndex = 67
        Me.lblCodiceFiscale.Text = "Codice Fiscale:"
        '
        'lblCig
        '
        Me.lblCig.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCig.Location = New System.Drawing.Point(12, 234)
        Me.lblCig.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCig.Name = "lblCig"
        Me.lblCig.Size = New System.Drawing.Size(60, 14)
        Me.lblCig.TabIndex = 67
        Me.lblCig.Text = "Codice Cig:"
        '
        'lblCup
        '
        Me.lblCup.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCup.Location = New System.Drawing.Point(273, 234)
        Me.lblCup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCup.Name = "lblCup"
        Me.lblCup.Size = New System.Drawing.Size(65, 14)
        Me.lblCup.TabIndex = 69
        Me.lblCup.Text = "Codice Cup:"
        '
        'txtCig
        '
        Me.txtCig.Enabled = False
        Me.txtCig.Location = New System.Drawing.Point(12, 251)
        Me.txtCig.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCig.Name = "txtCig"
        Me.txtCig.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCig.Properties.Appearance.Options.UseFont = True
        Me.txtCig.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCig.Properties.MaxLength = 16
        Me.txtCig.Size = New System.Drawing.Size(255, 22)
        Me.txtCig.TabIndex = 68
        '
        'txtCup
        '
        Me.txtCup.Enabled = False
        Me.txtCup.Location = New System.Drawing.Point(273, 251)
        Me.txtCup.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCup.Name = "txtCup"
        Me.txtCup.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCup.Properties.Appearance.Options.UseFont = True
        Me.txtCup.Properties.MaxLength = 15
        Me.txtCup.Size = New System.Drawing.Size(223, 22)
        Me.txtCup.TabIndex = 70
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(330, 515)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(31, 14)
        Me.LabelControl1.TabIndex = 75
        Me.LabelControl1.Text = "Note:"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(330, 532)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseBackColor = True
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Properties.Mask.EditMask = "d"
        Me.txtNote.Size = New System.Drawing.Size(348, 22)
        Me.txtNote.TabIndex = 76
        '
        'cmbSincronizzazioneSdi
        '
        Me.cmbSincronizzazioneSdi.Location = New System.Drawing.Point(502, 251)
        Me.cmbSincronizzazioneSdi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbSincronizzazioneSdi.Name = "cmbSincronizzazioneSdi"
        Me.cmbSincronizzazioneSdi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSincronizzazioneSdi.Properties.Appearance.Options.UseFont = True
        Me.cmbSincronizzazioneSdi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSincronizzazioneSdi.Properties.Items.AddRange(New Object() {"SI", "NO"})
        Me.cmbSincronizzazioneSdi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSincronizzazioneSdi.Size = New System.Drawing.Size(90, 22)
        Me.cmbSincronizzazioneSdi.TabIndex = 81
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(502, 234)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(53, 14)
        Me.LabelControl2.TabIndex = 82
        Me.LabelControl2.Text = "Invio SDI:"
        '
        'cmbValuta
        '
        Me.cmbValuta.Location = New System.Drawing.Point(598, 251)
        Me.cmbValuta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbValuta.Name = "cmbValuta"
        Me.cmbValuta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbValuta.Properties.Appearance.Options.UseFont = True
        Me.cmbValuta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbValuta.Properties.Items.AddRange(New Object() {"EUR", "USD"})
        Me.cmbValuta.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbValuta.Size = New System.Drawing.Size(90, 22)
        Me.cmbValuta.TabIndex = 81
        '
        'lblValuta
        '
        Me.lblValuta.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValuta.Location = New System.Drawing.Point(598, 234)
        Me.lblValuta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblValuta.Name = "lblValuta"
        Me.lblValuta.Size = New System.Drawing.Size(38, 14)
        Me.lblValuta.TabIndex = 82
        Me.lblValuta.Text = "Valuta:"
        '
        'txtTassoCambio
        '
        Me.txtTassoCambio.Enabled = False
        Me.txtTassoCambio.Location = New System.Drawing.Point(694, 251)
        Me.txtTassoCambio.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTassoCambio.Name = "txtTassoCambio"
        Me.txtTassoCambio.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtTassoCambio.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTassoCambio.Properties.Appearance.Options.UseBackColor = True
        Me.txtTassoCambio.Properties.Appearance.Options.UseFont = True
        Me.txtTassoCambio.Properties.Mask.EditMask = "c5"
        Me.txtTassoCambio.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtTassoCambio.Properties.MaxLength = 15
        Me.txtTassoCambio.Size = New System.Drawing.Size(135, 22)
        Me.txtTassoCambio.TabIndex = 70
        '
        'lblTassoCambio
        '
        Me.lblTassoCambio.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTassoCambio.Location = New System.Drawing.Point(694, 234)
        Me.lblTassoCambio.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTassoCambio.Name = "lblTassoCambio"
        Me.lblTassoCambio.Size = New System.Drawing.Size(91, 14)
        Me.lblTassoCambio.TabIndex = 82
        Me.lblTassoCambio.Text = "Tasso di Cambio:"
        '
        'frmClientiFatture
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 562)
        Me.Controls.Add(Me.lblTassoCambio)
        Me.Controls.Add(Me.lblValuta)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.cmbValuta)
        Me.Controls.Add(Me.cmbSincronizzazioneSdi)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtTassoCambio)
        Me.Controls.Add(Me.txtCup)
        Me.Controls.Add(Me.txtPartitaIva)
        Me.Controls.Add(Me.txtCig)
        Me.Controls.Add(Me.lblCup)
        Me.Controls.Add(Me.txtCodiceFiscale)
        Me.Controls.Add(Me.lblCig)
        Me.Controls.Add(Me.lblPartitaIva)
        Me.Controls.Add(Me.lblCodiceFiscale)
        Me.Controls.Add(Me.lblPec)
        Me.Controls.Add(Me.txtPec)
        Me.Controls.Add(Me.lblCodiceNazione)
        Me.Controls.Add(Me.lblCodiceDestinatario)
        Me.Controls.Add(Me.txtCodiceNazione)
        Me.Controls.Add(Me.txtCodiceDestinatario)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.txtIvaAliquota)
        Me.Controls.Add(Me.txtDicituraDescrizione)
        Me.Controls.Add(Me.txtIvaDescrizione)
        Me.Controls.Add(Me.txtPagamentoDescrizione)
        Me.Controls.Add(Me.txtClienteDescrizione)
        Me.Controls.Add(Me.txtTotale)
        Me.Controls.Add(Me.txtTotaleImposta)
        Me.Controls.Add(Me.txtBolli)
        Me.Controls.Add(Me.lblTotale)
        Me.Controls.Add(Me.txtSpeseTrasporto)
        Me.Controls.Add(Me.txtTotaleImponibile)
        Me.Controls.Add(Me.lblBolli)
        Me.Controls.Add(Me.lblTotaleImposta)
        Me.Controls.Add(Me.txtSpeseIncasso)
        Me.Controls.Add(Me.lblSpeseTrasporto)
        Me.Controls.Add(Me.lblTotaleImponibile)
        Me.Controls.Add(Me.txtDicitura)
        Me.Controls.Add(Me.txtIva)
        Me.Controls.Add(Me.txtPagamento)
        Me.Controls.Add(Me.lblDicitura)
        Me.Controls.Add(Me.lblSpeseIncasso)
        Me.Controls.Add(Me.lblAliquota)
        Me.Controls.Add(Me.lblIva)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.lblPagamentoTipo)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtAnno)
        Me.Controls.Add(Me.lblAnno)
        Me.Controls.Add(Me.btnDicituraRicerca)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.btnIvaRicerca)
        Me.Controls.Add(Me.lblNumero)
        Me.Controls.Add(Me.btnPagamentoRicerca)
        Me.Controls.Add(Me.btnClienteRicerca)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.devGridListaDDT)
        Me.Controls.Add(Me.lblElencoDDT)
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
        Me.Name = "frmClientiFatture"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Fattura Cliente"
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridListaDDT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridListaDDTView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popMenuDDT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagamentoDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClienteDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagamento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeseIncasso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpeseTrasporto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBolli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotaleImponibile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotaleImposta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIvaDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDicitura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDicituraDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIvaAliquota.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceNazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceDestinatario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartitaIva.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceFiscale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCig.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSincronizzazioneSdi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbValuta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTassoCambio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
