<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientiOfferte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientiOfferte))
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.lblListaPartnumber = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.devGridListaPartnumber = New DevExpress.XtraGrid.GridControl()
        Me.devGridListaPartnumberView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.devGridListaCondizioni = New DevExpress.XtraGrid.GridControl()
        Me.devGridListaCondizioniView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblCondizioni = New DevExpress.XtraEditors.LabelControl()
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
        Me.barAttestatiAggiungi = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliPortaSopra = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliPortaSotto = New DevExpress.XtraBars.BarButtonItem()
        Me.barAttestatiElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.barControlliAggiungiPartnumber = New DevExpress.XtraBars.BarButtonItem()
        Me.barPartnumberAggiungi = New DevExpress.XtraBars.BarButtonItem()
        Me.barPartnumberInserisci = New DevExpress.XtraBars.BarButtonItem()
        Me.barPartnumberAggiorna = New DevExpress.XtraBars.BarButtonItem()
        Me.barPartnumberElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.popMenuCondizioni = New DevExpress.XtraBars.PopupMenu(Me.components)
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
        Me.txtNote = New DevExpress.XtraEditors.TextEdit()
        Me.lblRiferimentoCliente = New DevExpress.XtraEditors.LabelControl()
        Me.popUpMenuPartnumber = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.txtData = New DevExpress.XtraEditors.DateEdit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridListaPartnumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridListaPartnumberView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridListaCondizioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridListaCondizioniView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popMenuCondizioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagamentoDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClienteDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagamento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpMenuPartnumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.TabIndex = 23
        Me.lblTitle.Text = "Gestione Offerte Clienti"
        '
        'lblListaPartnumber
        '
        Me.lblListaPartnumber.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListaPartnumber.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.lblListaPartnumber.Location = New System.Drawing.Point(12, 324)
        Me.lblListaPartnumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblListaPartnumber.Name = "lblListaPartnumber"
        Me.lblListaPartnumber.Size = New System.Drawing.Size(108, 14)
        Me.lblListaPartnumber.TabIndex = 20
        Me.lblListaPartnumber.Text = "Elenco Partnumber:"
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(872, 89)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(124, 22)
        Me.txtId_sys.TabIndex = 23
        Me.txtId_sys.Visible = False
        '
        'devGridListaPartnumber
        '
        Me.devGridListaPartnumber.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridListaPartnumber.Location = New System.Drawing.Point(12, 341)
        Me.devGridListaPartnumber.MainView = Me.devGridListaPartnumberView
        Me.devGridListaPartnumber.Name = "devGridListaPartnumber"
        Me.devGridListaPartnumber.Size = New System.Drawing.Size(984, 377)
        Me.devGridListaPartnumber.TabIndex = 21
        Me.devGridListaPartnumber.TabStop = False
        Me.devGridListaPartnumber.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridListaPartnumberView})
        '
        'devGridListaPartnumberView
        '
        Me.devGridListaPartnumberView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridListaPartnumberView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridListaPartnumberView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridListaPartnumberView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridListaPartnumberView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridListaPartnumberView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridListaPartnumberView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridListaPartnumberView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridListaPartnumberView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridListaPartnumberView.GridControl = Me.devGridListaPartnumber
        Me.devGridListaPartnumberView.Name = "devGridListaPartnumberView"
        Me.devGridListaPartnumberView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridListaPartnumberView.OptionsView.ShowGroupPanel = False
        '
        'devGridListaCondizioni
        '
        Me.devGridListaCondizioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridListaCondizioni.Location = New System.Drawing.Point(12, 163)
        Me.devGridListaCondizioni.MainView = Me.devGridListaCondizioniView
        Me.devGridListaCondizioni.Name = "devGridListaCondizioni"
        Me.devGridListaCondizioni.Size = New System.Drawing.Size(984, 145)
        Me.devGridListaCondizioni.TabIndex = 19
        Me.devGridListaCondizioni.TabStop = False
        Me.devGridListaCondizioni.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridListaCondizioniView})
        '
        'devGridListaCondizioniView
        '
        Me.devGridListaCondizioniView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridListaCondizioniView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridListaCondizioniView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridListaCondizioniView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridListaCondizioniView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridListaCondizioniView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridListaCondizioniView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridListaCondizioniView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridListaCondizioniView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridListaCondizioniView.GridControl = Me.devGridListaCondizioni
        Me.devGridListaCondizioniView.Name = "devGridListaCondizioniView"
        Me.devGridListaCondizioniView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridListaCondizioniView.OptionsView.ShowGroupPanel = False
        '
        'lblCondizioni
        '
        Me.lblCondizioni.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCondizioni.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.lblCondizioni.Location = New System.Drawing.Point(12, 146)
        Me.lblCondizioni.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCondizioni.Name = "lblCondizioni"
        Me.lblCondizioni.Size = New System.Drawing.Size(156, 14)
        Me.lblCondizioni.TabIndex = 18
        Me.lblCondizioni.Text = "Elenco Condizioni di Vendita:"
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
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampa, Me.BarButtonItem1, Me.barControlliAggiungi, Me.barAttestatiAggiungi, Me.barControlliPortaSopra, Me.barControlliPortaSotto, Me.barControlliElimina, Me.barAttestatiElimina, Me.barControlliAggiornaDicitura, Me.barControlliAggiungiPartnumber, Me.barPartnumberAggiungi, Me.barPartnumberInserisci, Me.barPartnumberAggiorna, Me.barPartnumberElimina})
        Me.bmToolbar.MaxItemId = 19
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
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 730)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1008, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 699)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1008, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 699)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 5
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'barAttestatiAggiungi
        '
        Me.barAttestatiAggiungi.Caption = "Aggiungi"
        Me.barAttestatiAggiungi.Glyph = CType(resources.GetObject("barAttestatiAggiungi.Glyph"), System.Drawing.Image)
        Me.barAttestatiAggiungi.Id = 7
        Me.barAttestatiAggiungi.LargeGlyph = CType(resources.GetObject("barAttestatiAggiungi.LargeGlyph"), System.Drawing.Image)
        Me.barAttestatiAggiungi.Name = "barAttestatiAggiungi"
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
        'barAttestatiElimina
        '
        Me.barAttestatiElimina.Caption = "Elimina"
        Me.barAttestatiElimina.Glyph = CType(resources.GetObject("barAttestatiElimina.Glyph"), System.Drawing.Image)
        Me.barAttestatiElimina.Id = 11
        Me.barAttestatiElimina.LargeGlyph = CType(resources.GetObject("barAttestatiElimina.LargeGlyph"), System.Drawing.Image)
        Me.barAttestatiElimina.Name = "barAttestatiElimina"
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
        'popMenuCondizioni
        '
        Me.popMenuCondizioni.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barAttestatiAggiungi), New DevExpress.XtraBars.LinkPersistInfo(Me.barAttestatiElimina)})
        Me.popMenuCondizioni.Manager = Me.bmToolbar
        Me.popMenuCondizioni.Name = "popMenuCondizioni"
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
        Me.txtClienteDescrizione.Location = New System.Drawing.Point(484, 61)
        Me.txtClienteDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtClienteDescrizione.Name = "txtClienteDescrizione"
        Me.txtClienteDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtClienteDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClienteDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtClienteDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtClienteDescrizione.Properties.ReadOnly = True
        Me.txtClienteDescrizione.Size = New System.Drawing.Size(512, 22)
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
        Me.txtPagamento.Size = New System.Drawing.Size(79, 22)
        Me.txtPagamento.TabIndex = 13
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(365, 61)
        Me.txtCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCliente.Properties.Appearance.Options.UseBackColor = True
        Me.txtCliente.Properties.Appearance.Options.UseFont = True
        Me.txtCliente.Size = New System.Drawing.Size(84, 22)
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
        Me.lblCliente.Location = New System.Drawing.Point(365, 43)
        Me.lblCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(41, 14)
        Me.lblCliente.TabIndex = 8
        Me.lblCliente.Text = "Cliente:"
        '
        'lblData
        '
        Me.lblData.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(264, 42)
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
        Me.txtAnno.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtAnno.Properties.MaxLength = 4
        Me.txtAnno.Properties.ReadOnly = True
        Me.txtAnno.Size = New System.Drawing.Size(71, 22)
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
        Me.txtNumero.Location = New System.Drawing.Point(174, 61)
        Me.txtNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtNumero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Properties.Appearance.Options.UseBackColor = True
        Me.txtNumero.Properties.Appearance.Options.UseFont = True
        Me.txtNumero.Properties.ReadOnly = True
        Me.txtNumero.Size = New System.Drawing.Size(84, 22)
        Me.txtNumero.TabIndex = 5
        Me.txtNumero.TabStop = False
        '
        'lblNumero
        '
        Me.lblNumero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumero.Location = New System.Drawing.Point(174, 43)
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
        Me.btnPagamentoRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnClienteRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnClienteRicerca.Location = New System.Drawing.Point(455, 61)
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
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(484, 110)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Size = New System.Drawing.Size(512, 22)
        Me.txtNote.TabIndex = 17
        '
        'lblRiferimentoCliente
        '
        Me.lblRiferimentoCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRiferimentoCliente.Location = New System.Drawing.Point(484, 93)
        Me.lblRiferimentoCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRiferimentoCliente.Name = "lblRiferimentoCliente"
        Me.lblRiferimentoCliente.Size = New System.Drawing.Size(31, 14)
        Me.lblRiferimentoCliente.TabIndex = 16
        Me.lblRiferimentoCliente.Text = "Note:"
        '
        'popUpMenuPartnumber
        '
        Me.popUpMenuPartnumber.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barPartnumberInserisci), New DevExpress.XtraBars.LinkPersistInfo(Me.barPartnumberAggiungi), New DevExpress.XtraBars.LinkPersistInfo(Me.barPartnumberAggiorna), New DevExpress.XtraBars.LinkPersistInfo(Me.barPartnumberElimina)})
        Me.popUpMenuPartnumber.Manager = Me.bmToolbar
        Me.popUpMenuPartnumber.Name = "popUpMenuPartnumber"
        '
        'txtData
        '
        Me.txtData.EditValue = Nothing
        Me.txtData.Location = New System.Drawing.Point(264, 60)
        Me.txtData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtData.Name = "txtData"
        Me.txtData.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Properties.Appearance.Options.UseFont = True
        Me.txtData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtData.Properties.Mask.EditMask = ""
        Me.txtData.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtData.Properties.MaxLength = 10
        Me.txtData.Size = New System.Drawing.Size(95, 22)
        Me.txtData.TabIndex = 7
        '
        'frmClientiOfferte
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.lblRiferimentoCliente)
        Me.Controls.Add(Me.txtPagamentoDescrizione)
        Me.Controls.Add(Me.txtClienteDescrizione)
        Me.Controls.Add(Me.txtPagamento)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.lblPagamentoTipo)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtAnno)
        Me.Controls.Add(Me.lblAnno)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.lblNumero)
        Me.Controls.Add(Me.btnPagamentoRicerca)
        Me.Controls.Add(Me.btnClienteRicerca)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.devGridListaCondizioni)
        Me.Controls.Add(Me.lblCondizioni)
        Me.Controls.Add(Me.devGridListaPartnumber)
        Me.Controls.Add(Me.lblListaPartnumber)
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
        Me.Name = "frmClientiOfferte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Offerta Cliente"
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridListaPartnumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridListaPartnumberView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridListaCondizioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridListaCondizioniView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popMenuCondizioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagamentoDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClienteDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagamento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popUpMenuPartnumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblListaPartnumber As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Private WithEvents devGridListaPartnumber As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridListaPartnumberView As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents devGridListaCondizioni As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridListaCondizioniView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblCondizioni As DevExpress.XtraEditors.LabelControl
    Friend WithEvents popMenuCondizioni As DevExpress.XtraBars.PopupMenu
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
    Friend WithEvents barAttestatiAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliPortaSopra As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliPortaSotto As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAttestatiElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtPagamentoDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtClienteDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPagamento As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCliente As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPagamentoTipo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAnno As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAnno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNumero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNumero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPagamentoRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClienteRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblRiferimentoCliente As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barControlliAggiornaDicitura As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barControlliAggiungiPartnumber As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberAggiungi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents popUpMenuPartnumber As DevExpress.XtraBars.PopupMenu
    Friend WithEvents barPartnumberInserisci As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberAggiorna As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPartnumberElimina As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtData As DevExpress.XtraEditors.DateEdit
End Class
