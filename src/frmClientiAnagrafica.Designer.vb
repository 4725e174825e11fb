<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientiAnagrafica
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientiAnagrafica))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.txtRagioneSociale = New DevExpress.XtraEditors.TextEdit()
        Me.lblRagioneSociale = New DevExpress.XtraEditors.LabelControl()
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampeListino = New DevExpress.XtraBars.BarSubItem()
        Me.btnStampaListinoCliente = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaListiniCliente = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaAnagrafica = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaListini = New DevExpress.XtraBars.BarButtonItem()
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
        Me.txtIvaCodice = New DevExpress.XtraEditors.TextEdit()
        Me.lblIvaCodice = New DevExpress.XtraEditors.LabelControl()
        Me.btnIvaRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtIvaDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.btnPagamentoRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblPagamentoTipo = New DevExpress.XtraEditors.LabelControl()
        Me.txtPagamentoTipo = New DevExpress.XtraEditors.TextEdit()
        Me.txtPagamentoDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.btnRicercaDicitura = New DevExpress.XtraEditors.SimpleButton()
        Me.lblDicituraCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtDicituraCodice = New DevExpress.XtraEditors.TextEdit()
        Me.txtDicituraDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblPartnumberElenco = New DevExpress.XtraEditors.LabelControl()
        Me.lblNote = New DevExpress.XtraEditors.LabelControl()
        Me.txtNote = New DevExpress.XtraEditors.TextEdit()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.lblNazione = New DevExpress.XtraEditors.LabelControl()
        Me.cmbNazione = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblRaggruppaOrdini = New DevExpress.XtraEditors.LabelControl()
        Me.cmbRaggruppaOrdini = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.devGridPartnumber = New DevExpress.XtraGrid.GridControl()
        Me.devGridPartnumberView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.lblDisattivo = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDisattivo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtCodiceDestinatario = New DevExpress.XtraEditors.TextEdit()
        Me.txtCodiceNazione = New DevExpress.XtraEditors.TextEdit()
        Me.txtPec = New DevExpress.XtraEditors.TextEdit()
        Me.lblCodiceDestinatario = New DevExpress.XtraEditors.LabelControl()
        Me.lblPec = New DevExpress.XtraEditors.LabelControl()
        Me.lblCodiceNazione = New DevExpress.XtraEditors.LabelControl()
        Me.txtRiferimentoAmministrazione = New DevExpress.XtraEditors.TextEdit()
        Me.lblRifamministazione = New DevExpress.XtraEditors.LabelControl()
        Me.txtSedeSociale = New DevExpress.XtraEditors.TextEdit()
        Me.lblSedeSociale = New DevExpress.XtraEditors.LabelControl()
        Me.txtLuogoDestinazione = New DevExpress.XtraEditors.TextEdit()
        Me.lblLuogoDestinazione = New DevExpress.XtraEditors.LabelControl()
        Me.cmbOrdineObbligatorio = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblOrdineObbligatorio = New DevExpress.XtraEditors.LabelControl()
        Me.cmbTipologiaFattura = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblTipologiaFattura = New DevExpress.XtraEditors.LabelControl()
        Me.lblDisattivaSpedizione = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDisattivaSpedizione = New DevExpress.XtraEditors.ComboBoxEdit()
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
        CType(Me.txtIvaCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIvaDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagamentoTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagamentoDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDicituraCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDicituraDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRaggruppaOrdini.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridPartnumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridPartnumberView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDisattivo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceDestinatario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodiceNazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRiferimentoAmministrazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSedeSociale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLuogoDestinazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOrdineObbligatorio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipologiaFattura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDisattivaSpedizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(85, 61)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(16, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "ID:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(108, 58)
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
        Me.txtRagioneSociale.Location = New System.Drawing.Point(108, 90)
        Me.txtRagioneSociale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRagioneSociale.Name = "txtRagioneSociale"
        Me.txtRagioneSociale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRagioneSociale.Properties.Appearance.Options.UseFont = True
        Me.txtRagioneSociale.Properties.MaxLength = 45
        Me.txtRagioneSociale.Size = New System.Drawing.Size(557, 22)
        Me.txtRagioneSociale.TabIndex = 6
        '
        'lblRagioneSociale
        '
        Me.lblRagioneSociale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRagioneSociale.Location = New System.Drawing.Point(14, 93)
        Me.lblRagioneSociale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRagioneSociale.Name = "lblRagioneSociale"
        Me.lblRagioneSociale.Size = New System.Drawing.Size(88, 14)
        Me.lblRagioneSociale.TabIndex = 5
        Me.lblRagioneSociale.Text = "Ragione Sociale:"
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampeListino, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        'btnStampeListino
        '
        Me.btnStampeListino.Caption = "&Stampa Listini"
        Me.btnStampeListino.Glyph = CType(resources.GetObject("btnStampeListino.Glyph"), System.Drawing.Image)
        Me.btnStampeListino.Id = 9
        Me.btnStampeListino.LargeGlyph = CType(resources.GetObject("btnStampeListino.LargeGlyph"), System.Drawing.Image)
        Me.btnStampeListino.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnStampaListinoCliente), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStampaListiniCliente)})
        Me.btnStampeListino.Name = "btnStampeListino"
        '
        'btnStampaListinoCliente
        '
        Me.btnStampaListinoCliente.Caption = "Cliente selezionato"
        Me.btnStampaListinoCliente.Glyph = CType(resources.GetObject("btnStampaListinoCliente.Glyph"), System.Drawing.Image)
        Me.btnStampaListinoCliente.Id = 10
        Me.btnStampaListinoCliente.LargeGlyph = CType(resources.GetObject("btnStampaListinoCliente.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaListinoCliente.Name = "btnStampaListinoCliente"
        '
        'btnStampaListiniCliente
        '
        Me.btnStampaListiniCliente.Caption = "&Tutti"
        Me.btnStampaListiniCliente.Glyph = CType(resources.GetObject("btnStampaListiniCliente.Glyph"), System.Drawing.Image)
        Me.btnStampaListiniCliente.Id = 11
        Me.btnStampaListiniCliente.LargeGlyph = CType(resources.GetObject("btnStampaListiniCliente.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaListiniCliente.Name = "btnStampaListiniCliente"
        '
        'btnStampaAnagrafica
        '
        Me.btnStampaAnagrafica.Caption = "Stampa &Anagrafica"
        Me.btnStampaAnagrafica.Glyph = CType(resources.GetObject("btnStampaAnagrafica.Glyph"), System.Drawing.Image)
        Me.btnStampaAnagrafica.Id = 6
        Me.btnStampaAnagrafica.LargeGlyph = CType(resources.GetObject("btnStampaAnagrafica.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaAnagrafica.Name = "btnStampaAnagrafica"
        '
        'btnStampaListini
        '
        Me.btnStampaListini.Caption = "Stampa &Listini"
        Me.btnStampaListini.Glyph = CType(resources.GetObject("btnStampaListini.Glyph"), System.Drawing.Image)
        Me.btnStampaListini.Id = 7
        Me.btnStampaListini.LargeGlyph = CType(resources.GetObject("btnStampaListini.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaListini.Name = "btnStampaListini"
        '
        'bmToolbar
        '
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampaAnagrafica, Me.btnStampaListini, Me.btnStampeListino, Me.btnStampaListinoCliente, Me.btnStampaListiniCliente})
        Me.bmToolbar.MaxItemId = 12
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
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Location = New System.Drawing.Point(819, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(177, 23)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Anagrafica Cliente"
        '
        'txtCodiceFiscale
        '
        Me.txtCodiceFiscale.Location = New System.Drawing.Point(108, 122)
        Me.txtCodiceFiscale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodiceFiscale.Name = "txtCodiceFiscale"
        Me.txtCodiceFiscale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceFiscale.Properties.Appearance.Options.UseFont = True
        Me.txtCodiceFiscale.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodiceFiscale.Properties.MaxLength = 16
        Me.txtCodiceFiscale.Size = New System.Drawing.Size(255, 22)
        Me.txtCodiceFiscale.TabIndex = 8
        '
        'lblCodiceFiscale
        '
        Me.lblCodiceFiscale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceFiscale.Location = New System.Drawing.Point(23, 125)
        Me.lblCodiceFiscale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodiceFiscale.Name = "lblCodiceFiscale"
        Me.lblCodiceFiscale.Size = New System.Drawing.Size(78, 14)
        Me.lblCodiceFiscale.TabIndex = 7
        Me.lblCodiceFiscale.Text = "Codice Fiscale:"
        '
        'lblPartitaIva
        '
        Me.lblPartitaIva.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartitaIva.Location = New System.Drawing.Point(371, 126)
        Me.lblPartitaIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartitaIva.Name = "lblPartitaIva"
        Me.lblPartitaIva.Size = New System.Drawing.Size(59, 14)
        Me.lblPartitaIva.TabIndex = 9
        Me.lblPartitaIva.Text = "Partita Iva:"
        '
        'txtPartitaIva
        '
        Me.txtPartitaIva.Location = New System.Drawing.Point(442, 122)
        Me.txtPartitaIva.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPartitaIva.Name = "txtPartitaIva"
        Me.txtPartitaIva.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartitaIva.Properties.Appearance.Options.UseFont = True
        Me.txtPartitaIva.Properties.MaxLength = 11
        Me.txtPartitaIva.Size = New System.Drawing.Size(223, 22)
        Me.txtPartitaIva.TabIndex = 10
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndirizzo.Location = New System.Drawing.Point(55, 157)
        Me.lblIndirizzo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(47, 14)
        Me.lblIndirizzo.TabIndex = 11
        Me.lblIndirizzo.Text = "Indirizzo:"
        '
        'txtIndirizzo
        '
        Me.txtIndirizzo.Location = New System.Drawing.Point(108, 154)
        Me.txtIndirizzo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIndirizzo.Properties.Appearance.Options.UseFont = True
        Me.txtIndirizzo.Properties.MaxLength = 45
        Me.txtIndirizzo.Size = New System.Drawing.Size(557, 22)
        Me.txtIndirizzo.TabIndex = 12
        '
        'txtCap
        '
        Me.txtCap.Location = New System.Drawing.Point(108, 186)
        Me.txtCap.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCap.Name = "txtCap"
        Me.txtCap.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCap.Properties.Appearance.Options.UseFont = True
        Me.txtCap.Properties.MaxLength = 5
        Me.txtCap.Size = New System.Drawing.Size(99, 22)
        Me.txtCap.TabIndex = 14
        '
        'lblCap
        '
        Me.lblCap.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCap.Location = New System.Drawing.Point(79, 189)
        Me.lblCap.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCap.Name = "lblCap"
        Me.lblCap.Size = New System.Drawing.Size(24, 14)
        Me.lblCap.TabIndex = 13
        Me.lblCap.Text = "Cap:"
        '
        'txtCitta
        '
        Me.txtCitta.Location = New System.Drawing.Point(273, 185)
        Me.txtCitta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCitta.Name = "txtCitta"
        Me.txtCitta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCitta.Properties.Appearance.Options.UseFont = True
        Me.txtCitta.Properties.MaxLength = 45
        Me.txtCitta.Size = New System.Drawing.Size(260, 22)
        Me.txtCitta.TabIndex = 16
        '
        'lblCitta
        '
        Me.lblCitta.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCitta.Location = New System.Drawing.Point(234, 189)
        Me.lblCitta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCitta.Name = "lblCitta"
        Me.lblCitta.Size = New System.Drawing.Size(29, 14)
        Me.lblCitta.TabIndex = 15
        Me.lblCitta.Text = "Città:"
        '
        'txtProvincia
        '
        Me.txtProvincia.Location = New System.Drawing.Point(627, 183)
        Me.txtProvincia.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvincia.Properties.Appearance.Options.UseFont = True
        Me.txtProvincia.Properties.MaxLength = 2
        Me.txtProvincia.Size = New System.Drawing.Size(38, 22)
        Me.txtProvincia.TabIndex = 19
        '
        'lblProvincia
        '
        Me.lblProvincia.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProvincia.Location = New System.Drawing.Point(570, 187)
        Me.lblProvincia.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblProvincia.Name = "lblProvincia"
        Me.lblProvincia.Size = New System.Drawing.Size(51, 14)
        Me.lblProvincia.TabIndex = 18
        Me.lblProvincia.Text = "Provincia:"
        '
        'btnRicercaCitta
        '
        Me.btnRicercaCitta.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnRicercaCitta.Image = CType(resources.GetObject("btnRicercaCitta.Image"), System.Drawing.Image)
        Me.btnRicercaCitta.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnRicercaCitta.Location = New System.Drawing.Point(539, 184)
        Me.btnRicercaCitta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRicercaCitta.Name = "btnRicercaCitta"
        Me.btnRicercaCitta.Size = New System.Drawing.Size(23, 22)
        Me.btnRicercaCitta.TabIndex = 17
        '
        'txtTelefono
        '
        Me.txtTelefono.Location = New System.Drawing.Point(273, 214)
        Me.txtTelefono.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono.Properties.Appearance.Options.UseFont = True
        Me.txtTelefono.Properties.MaxLength = 20
        Me.txtTelefono.Size = New System.Drawing.Size(175, 22)
        Me.txtTelefono.TabIndex = 23
        '
        'lblTelefono
        '
        Me.lblTelefono.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelefono.Location = New System.Drawing.Point(215, 217)
        Me.lblTelefono.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Size = New System.Drawing.Size(53, 14)
        Me.lblTelefono.TabIndex = 22
        Me.lblTelefono.Text = "Telefono:"
        '
        'lblFax
        '
        Me.lblFax.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.Location = New System.Drawing.Point(462, 217)
        Me.lblFax.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(22, 14)
        Me.lblFax.TabIndex = 24
        Me.lblFax.Text = "Fax:"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(490, 214)
        Me.txtFax.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Properties.Appearance.Options.UseFont = True
        Me.txtFax.Properties.MaxLength = 20
        Me.txtFax.Size = New System.Drawing.Size(175, 22)
        Me.txtFax.TabIndex = 25
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(108, 246)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Properties.Appearance.Options.UseFont = True
        Me.txtEmail.Properties.MaxLength = 45
        Me.txtEmail.Size = New System.Drawing.Size(255, 22)
        Me.txtEmail.TabIndex = 27
        '
        'lblEmail
        '
        Me.lblEmail.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(71, 250)
        Me.lblEmail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(31, 14)
        Me.lblEmail.TabIndex = 26
        Me.lblEmail.Text = "Email:"
        '
        'txtWWW
        '
        Me.txtWWW.Location = New System.Drawing.Point(412, 246)
        Me.txtWWW.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtWWW.Name = "txtWWW"
        Me.txtWWW.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWWW.Properties.Appearance.Options.UseFont = True
        Me.txtWWW.Properties.MaxLength = 100
        Me.txtWWW.Size = New System.Drawing.Size(253, 22)
        Me.txtWWW.TabIndex = 29
        '
        'lblWWW
        '
        Me.lblWWW.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWWW.Location = New System.Drawing.Point(375, 250)
        Me.lblWWW.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblWWW.Name = "lblWWW"
        Me.lblWWW.Size = New System.Drawing.Size(30, 14)
        Me.lblWWW.TabIndex = 28
        Me.lblWWW.Text = "Web:"
        '
        'txtIvaCodice
        '
        Me.txtIvaCodice.Location = New System.Drawing.Point(108, 276)
        Me.txtIvaCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIvaCodice.Name = "txtIvaCodice"
        Me.txtIvaCodice.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtIvaCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIvaCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtIvaCodice.Properties.Appearance.Options.UseFont = True
        Me.txtIvaCodice.Size = New System.Drawing.Size(79, 22)
        Me.txtIvaCodice.TabIndex = 32
        '
        'lblIvaCodice
        '
        Me.lblIvaCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIvaCodice.Location = New System.Drawing.Point(46, 279)
        Me.lblIvaCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblIvaCodice.Name = "lblIvaCodice"
        Me.lblIvaCodice.Size = New System.Drawing.Size(57, 14)
        Me.lblIvaCodice.TabIndex = 31
        Me.lblIvaCodice.Text = "Conto Iva:"
        '
        'btnIvaRicerca
        '
        Me.btnIvaRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnIvaRicerca.Image = CType(resources.GetObject("btnIvaRicerca.Image"), System.Drawing.Image)
        Me.btnIvaRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnIvaRicerca.Location = New System.Drawing.Point(194, 276)
        Me.btnIvaRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnIvaRicerca.Name = "btnIvaRicerca"
        Me.btnIvaRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnIvaRicerca.TabIndex = 33
        '
        'txtIvaDescrizione
        '
        Me.txtIvaDescrizione.Location = New System.Drawing.Point(223, 276)
        Me.txtIvaDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIvaDescrizione.Name = "txtIvaDescrizione"
        Me.txtIvaDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtIvaDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIvaDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtIvaDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtIvaDescrizione.Properties.ReadOnly = True
        Me.txtIvaDescrizione.Size = New System.Drawing.Size(261, 22)
        Me.txtIvaDescrizione.TabIndex = 34
        Me.txtIvaDescrizione.TabStop = False
        '
        'btnPagamentoRicerca
        '
        Me.btnPagamentoRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPagamentoRicerca.Image = CType(resources.GetObject("btnPagamentoRicerca.Image"), System.Drawing.Image)
        Me.btnPagamentoRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPagamentoRicerca.Location = New System.Drawing.Point(194, 306)
        Me.btnPagamentoRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPagamentoRicerca.Name = "btnPagamentoRicerca"
        Me.btnPagamentoRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnPagamentoRicerca.TabIndex = 37
        '
        'lblPagamentoTipo
        '
        Me.lblPagamentoTipo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPagamentoTipo.Location = New System.Drawing.Point(8, 310)
        Me.lblPagamentoTipo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPagamentoTipo.Name = "lblPagamentoTipo"
        Me.lblPagamentoTipo.Size = New System.Drawing.Size(94, 14)
        Me.lblPagamentoTipo.TabIndex = 35
        Me.lblPagamentoTipo.Text = "Tipo Pagamento:"
        '
        'txtPagamentoTipo
        '
        Me.txtPagamentoTipo.Location = New System.Drawing.Point(108, 306)
        Me.txtPagamentoTipo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPagamentoTipo.Name = "txtPagamentoTipo"
        Me.txtPagamentoTipo.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPagamentoTipo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPagamentoTipo.Properties.Appearance.Options.UseBackColor = True
        Me.txtPagamentoTipo.Properties.Appearance.Options.UseFont = True
        Me.txtPagamentoTipo.Size = New System.Drawing.Size(79, 22)
        Me.txtPagamentoTipo.TabIndex = 36
        '
        'txtPagamentoDescrizione
        '
        Me.txtPagamentoDescrizione.Location = New System.Drawing.Point(223, 306)
        Me.txtPagamentoDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPagamentoDescrizione.Name = "txtPagamentoDescrizione"
        Me.txtPagamentoDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtPagamentoDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPagamentoDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtPagamentoDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtPagamentoDescrizione.Properties.ReadOnly = True
        Me.txtPagamentoDescrizione.Size = New System.Drawing.Size(442, 22)
        Me.txtPagamentoDescrizione.TabIndex = 38
        Me.txtPagamentoDescrizione.TabStop = False
        '
        'btnRicercaDicitura
        '
        Me.btnRicercaDicitura.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnRicercaDicitura.Image = CType(resources.GetObject("btnRicercaDicitura.Image"), System.Drawing.Image)
        Me.btnRicercaDicitura.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnRicercaDicitura.Location = New System.Drawing.Point(194, 336)
        Me.btnRicercaDicitura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRicercaDicitura.Name = "btnRicercaDicitura"
        Me.btnRicercaDicitura.Size = New System.Drawing.Size(23, 22)
        Me.btnRicercaDicitura.TabIndex = 41
        '
        'lblDicituraCodice
        '
        Me.lblDicituraCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDicituraCodice.Location = New System.Drawing.Point(57, 339)
        Me.lblDicituraCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDicituraCodice.Name = "lblDicituraCodice"
        Me.lblDicituraCodice.Size = New System.Drawing.Size(44, 14)
        Me.lblDicituraCodice.TabIndex = 39
        Me.lblDicituraCodice.Text = "Dicitura:"
        '
        'txtDicituraCodice
        '
        Me.txtDicituraCodice.Location = New System.Drawing.Point(108, 336)
        Me.txtDicituraCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDicituraCodice.Name = "txtDicituraCodice"
        Me.txtDicituraCodice.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtDicituraCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDicituraCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtDicituraCodice.Properties.Appearance.Options.UseFont = True
        Me.txtDicituraCodice.Size = New System.Drawing.Size(79, 22)
        Me.txtDicituraCodice.TabIndex = 40
        '
        'txtDicituraDescrizione
        '
        Me.txtDicituraDescrizione.Location = New System.Drawing.Point(223, 336)
        Me.txtDicituraDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDicituraDescrizione.Name = "txtDicituraDescrizione"
        Me.txtDicituraDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtDicituraDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDicituraDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtDicituraDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtDicituraDescrizione.Properties.ReadOnly = True
        Me.txtDicituraDescrizione.Size = New System.Drawing.Size(442, 22)
        Me.txtDicituraDescrizione.TabIndex = 42
        Me.txtDicituraDescrizione.TabStop = False
        '
        'lblPartnumberElenco
        '
        Me.lblPartnumberElenco.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartnumberElenco.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblPartnumberElenco.Location = New System.Drawing.Point(13, 366)
        Me.lblPartnumberElenco.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartnumberElenco.Name = "lblPartnumberElenco"
        Me.lblPartnumberElenco.Size = New System.Drawing.Size(168, 14)
        Me.lblPartnumberElenco.TabIndex = 45
        Me.lblPartnumberElenco.Text = "Partnumber associati al cliente:"
        '
        'lblNote
        '
        Me.lblNote.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.Location = New System.Drawing.Point(680, 170)
        Me.lblNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(72, 14)
        Me.lblNote.TabIndex = 43
        Me.lblNote.Text = "Note Cliente:"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(680, 188)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNote.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.txtNote.Properties.AutoHeight = False
        Me.txtNote.Size = New System.Drawing.Size(316, 42)
        Me.txtNote.TabIndex = 44
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(246, 57)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(47, 22)
        Me.txtId_sys.TabIndex = 2
        Me.txtId_sys.Visible = False
        '
        'lblNazione
        '
        Me.lblNazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNazione.Location = New System.Drawing.Point(49, 219)
        Me.lblNazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNazione.Name = "lblNazione"
        Me.lblNazione.Size = New System.Drawing.Size(52, 14)
        Me.lblNazione.TabIndex = 20
        Me.lblNazione.Text = "Tipologia:"
        '
        'cmbNazione
        '
        Me.cmbNazione.Location = New System.Drawing.Point(108, 216)
        Me.cmbNazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbNazione.Name = "cmbNazione"
        Me.cmbNazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNazione.Properties.Appearance.Options.UseFont = True
        Me.cmbNazione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNazione.Properties.Items.AddRange(New Object() {"Italia", "CEE", "ExtraCEE", "Intra"})
        Me.cmbNazione.Size = New System.Drawing.Size(99, 22)
        Me.cmbNazione.TabIndex = 21
        '
        'lblRaggruppaOrdini
        '
        Me.lblRaggruppaOrdini.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaggruppaOrdini.Location = New System.Drawing.Point(321, 60)
        Me.lblRaggruppaOrdini.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRaggruppaOrdini.Name = "lblRaggruppaOrdini"
        Me.lblRaggruppaOrdini.Size = New System.Drawing.Size(151, 14)
        Me.lblRaggruppaOrdini.TabIndex = 3
        Me.lblRaggruppaOrdini.Text = "Raggruppa Ordini Differenti:"
        '
        'cmbRaggruppaOrdini
        '
        Me.cmbRaggruppaOrdini.Location = New System.Drawing.Point(478, 56)
        Me.cmbRaggruppaOrdini.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbRaggruppaOrdini.Name = "cmbRaggruppaOrdini"
        Me.cmbRaggruppaOrdini.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRaggruppaOrdini.Properties.Appearance.Options.UseFont = True
        Me.cmbRaggruppaOrdini.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRaggruppaOrdini.Properties.Items.AddRange(New Object() {"NO", "SI"})
        Me.cmbRaggruppaOrdini.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRaggruppaOrdini.Size = New System.Drawing.Size(55, 22)
        Me.cmbRaggruppaOrdini.TabIndex = 4
        '
        'devGridPartnumber
        '
        Me.devGridPartnumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.devGridPartnumber.Location = New System.Drawing.Point(13, 387)
        Me.devGridPartnumber.MainView = Me.devGridPartnumberView
        Me.devGridPartnumber.Name = "devGridPartnumber"
        Me.devGridPartnumber.Size = New System.Drawing.Size(983, 163)
        Me.devGridPartnumber.TabIndex = 46
        Me.devGridPartnumber.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridPartnumberView})
        '
        'devGridPartnumberView
        '
        Me.devGridPartnumberView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridPartnumberView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridPartnumberView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridPartnumberView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridPartnumberView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridPartnumberView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridPartnumberView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridPartnumberView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridPartnumberView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridPartnumberView.GridControl = Me.devGridPartnumber
        Me.devGridPartnumberView.Name = "devGridPartnumberView"
        Me.devGridPartnumberView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridPartnumberView.OptionsView.ShowGroupPanel = False
        '
        'lblDisattivo
        '
        Me.lblDisattivo.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisattivo.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDisattivo.Location = New System.Drawing.Point(554, 59)
        Me.lblDisattivo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDisattivo.Name = "lblDisattivo"
        Me.lblDisattivo.Size = New System.Drawing.Size(50, 14)
        Me.lblDisattivo.TabIndex = 51
        Me.lblDisattivo.Text = "Disattivo:"
        '
        'cmbDisattivo
        '
        Me.cmbDisattivo.Location = New System.Drawing.Point(610, 56)
        Me.cmbDisattivo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbDisattivo.Name = "cmbDisattivo"
        Me.cmbDisattivo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDisattivo.Properties.Appearance.Options.UseFont = True
        Me.cmbDisattivo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDisattivo.Properties.Items.AddRange(New Object() {"SI", "NO"})
        Me.cmbDisattivo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDisattivo.Size = New System.Drawing.Size(55, 22)
        Me.cmbDisattivo.TabIndex = 52
        '
        'txtCodiceDestinatario
        '
        Me.txtCodiceDestinatario.Location = New System.Drawing.Point(680, 56)
        Me.txtCodiceDestinatario.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodiceDestinatario.Name = "txtCodiceDestinatario"
        Me.txtCodiceDestinatario.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodiceDestinatario.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodiceDestinatario.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodiceDestinatario.Properties.Appearance.Options.UseFont = True
        Me.txtCodiceDestinatario.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCodiceDestinatario.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtCodiceDestinatario.Properties.MaxLength = 7
        Me.txtCodiceDestinatario.Size = New System.Drawing.Size(259, 22)
        Me.txtCodiceDestinatario.TabIndex = 57
        Me.txtCodiceDestinatario.TabStop = False
        '
        'txtCodiceNazione
        '
        Me.txtCodiceNazione.Location = New System.Drawing.Point(945, 56)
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
        Me.txtCodiceNazione.TabIndex = 58
        Me.txtCodiceNazione.TabStop = False
        '
        'txtPec
        '
        Me.txtPec.Location = New System.Drawing.Point(680, 99)
        Me.txtPec.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPec.Name = "txtPec"
        Me.txtPec.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtPec.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPec.Properties.Appearance.Options.UseBackColor = True
        Me.txtPec.Properties.Appearance.Options.UseFont = True
        Me.txtPec.Properties.MaxLength = 100
        Me.txtPec.Size = New System.Drawing.Size(316, 22)
        Me.txtPec.TabIndex = 59
        Me.txtPec.TabStop = False
        '
        'lblCodiceDestinatario
        '
        Me.lblCodiceDestinatario.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceDestinatario.Location = New System.Drawing.Point(680, 39)
        Me.lblCodiceDestinatario.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodiceDestinatario.Name = "lblCodiceDestinatario"
        Me.lblCodiceDestinatario.Size = New System.Drawing.Size(104, 14)
        Me.lblCodiceDestinatario.TabIndex = 60
        Me.lblCodiceDestinatario.Text = "CodiceDestinatario:"
        '
        'lblPec
        '
        Me.lblPec.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPec.Location = New System.Drawing.Point(680, 82)
        Me.lblPec.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPec.Name = "lblPec"
        Me.lblPec.Size = New System.Drawing.Size(24, 14)
        Me.lblPec.TabIndex = 60
        Me.lblPec.Text = "Pec:"
        '
        'lblCodiceNazione
        '
        Me.lblCodiceNazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodiceNazione.Location = New System.Drawing.Point(945, 39)
        Me.lblCodiceNazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodiceNazione.Name = "lblCodiceNazione"
        Me.lblCodiceNazione.Size = New System.Drawing.Size(42, 14)
        Me.lblCodiceNazione.TabIndex = 60
        Me.lblCodiceNazione.Text = "C. Naz.:"
        '
        'txtRiferimentoAmministrazione
        '
        Me.txtRiferimentoAmministrazione.Location = New System.Drawing.Point(680, 143)
        Me.txtRiferimentoAmministrazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRiferimentoAmministrazione.Name = "txtRiferimentoAmministrazione"
        Me.txtRiferimentoAmministrazione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtRiferimentoAmministrazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRiferimentoAmministrazione.Properties.Appearance.Options.UseBackColor = True
        Me.txtRiferimentoAmministrazione.Properties.Appearance.Options.UseFont = True
        Me.txtRiferimentoAmministrazione.Properties.MaxLength = 100
        Me.txtRiferimentoAmministrazione.Size = New System.Drawing.Size(316, 22)
        Me.txtRiferimentoAmministrazione.TabIndex = 59
        Me.txtRiferimentoAmministrazione.TabStop = False
        '
        'lblRifamministazione
        '
        Me.lblRifamministazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRifamministazione.Location = New System.Drawing.Point(680, 126)
        Me.lblRifamministazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRifamministazione.Name = "lblRifamministazione"
        Me.lblRifamministazione.Size = New System.Drawing.Size(157, 14)
        Me.lblRifamministazione.TabIndex = 60
        Me.lblRifamministazione.Text = "Riferimento Amministrazione:"
        '
        'txtSedeSociale
        '
        Me.txtSedeSociale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSedeSociale.Location = New System.Drawing.Point(680, 253)
        Me.txtSedeSociale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSedeSociale.Name = "txtSedeSociale"
        Me.txtSedeSociale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSedeSociale.Properties.Appearance.Options.UseFont = True
        Me.txtSedeSociale.Properties.MaxLength = 45
        Me.txtSedeSociale.Size = New System.Drawing.Size(316, 22)
        Me.txtSedeSociale.TabIndex = 66
        '
        'lblSedeSociale
        '
        Me.lblSedeSociale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSedeSociale.Location = New System.Drawing.Point(680, 235)
        Me.lblSedeSociale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSedeSociale.Name = "lblSedeSociale"
        Me.lblSedeSociale.Size = New System.Drawing.Size(73, 14)
        Me.lblSedeSociale.TabIndex = 65
        Me.lblSedeSociale.Text = "Sede Sociale:"
        '
        'txtLuogoDestinazione
        '
        Me.txtLuogoDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLuogoDestinazione.Location = New System.Drawing.Point(680, 299)
        Me.txtLuogoDestinazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLuogoDestinazione.Name = "txtLuogoDestinazione"
        Me.txtLuogoDestinazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLuogoDestinazione.Properties.Appearance.Options.UseFont = True
        Me.txtLuogoDestinazione.Properties.MaxLength = 45
        Me.txtLuogoDestinazione.Size = New System.Drawing.Size(316, 22)
        Me.txtLuogoDestinazione.TabIndex = 72
        '
        'lblLuogoDestinazione
        '
        Me.lblLuogoDestinazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLuogoDestinazione.Location = New System.Drawing.Point(680, 280)
        Me.lblLuogoDestinazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblLuogoDestinazione.Name = "lblLuogoDestinazione"
        Me.lblLuogoDestinazione.Size = New System.Drawing.Size(110, 14)
        Me.lblLuogoDestinazione.TabIndex = 71
        Me.lblLuogoDestinazione.Text = "Luogo Destinazione:"
        '
        'cmbOrdineObbligatorio
        '
        Me.cmbOrdineObbligatorio.Location = New System.Drawing.Point(610, 276)
        Me.cmbOrdineObbligatorio.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbOrdineObbligatorio.Name = "cmbOrdineObbligatorio"
        Me.cmbOrdineObbligatorio.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrdineObbligatorio.Properties.Appearance.Options.UseFont = True
        Me.cmbOrdineObbligatorio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbOrdineObbligatorio.Properties.Items.AddRange(New Object() {"SI", "NO"})
        Me.cmbOrdineObbligatorio.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbOrdineObbligatorio.Size = New System.Drawing.Size(55, 22)
        Me.cmbOrdineObbligatorio.TabIndex = 78
        '
        'lblOrdineObbligatorio
        '
        Me.lblOrdineObbligatorio.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdineObbligatorio.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrdineObbligatorio.Location = New System.Drawing.Point(495, 279)
        Me.lblOrdineObbligatorio.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblOrdineObbligatorio.Name = "lblOrdineObbligatorio"
        Me.lblOrdineObbligatorio.Size = New System.Drawing.Size(109, 14)
        Me.lblOrdineObbligatorio.TabIndex = 79
        Me.lblOrdineObbligatorio.Text = "Ordine Obbligatorio:"
        '
        'cmbTipologiaFattura
        '
        Me.cmbTipologiaFattura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTipologiaFattura.Location = New System.Drawing.Point(680, 345)
        Me.cmbTipologiaFattura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbTipologiaFattura.Name = "cmbTipologiaFattura"
        Me.cmbTipologiaFattura.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipologiaFattura.Properties.Appearance.Options.UseFont = True
        Me.cmbTipologiaFattura.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTipologiaFattura.Properties.Items.AddRange(New Object() {"Fattura Normale", "Fattura Split Payment"})
        Me.cmbTipologiaFattura.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTipologiaFattura.Size = New System.Drawing.Size(220, 22)
        Me.cmbTipologiaFattura.TabIndex = 84
        '
        'lblTipologiaFattura
        '
        Me.lblTipologiaFattura.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipologiaFattura.Location = New System.Drawing.Point(680, 327)
        Me.lblTipologiaFattura.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTipologiaFattura.Name = "lblTipologiaFattura"
        Me.lblTipologiaFattura.Size = New System.Drawing.Size(95, 14)
        Me.lblTipologiaFattura.TabIndex = 85
        Me.lblTipologiaFattura.Text = "Tipologia Fattura:"
        '
        'lblDisattivaSpedizione
        '
        Me.lblDisattivaSpedizione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDisattivaSpedizione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisattivaSpedizione.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDisattivaSpedizione.Location = New System.Drawing.Point(906, 329)
        Me.lblDisattivaSpedizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDisattivaSpedizione.Name = "lblDisattivaSpedizione"
        Me.lblDisattivaSpedizione.Size = New System.Drawing.Size(81, 14)
        Me.lblDisattivaSpedizione.TabIndex = 90
        Me.lblDisattivaSpedizione.Text = "Disattiva Sped:"
        '
        'cmbDisattivaSpedizione
        '
        Me.cmbDisattivaSpedizione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDisattivaSpedizione.Location = New System.Drawing.Point(906, 345)
        Me.cmbDisattivaSpedizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbDisattivaSpedizione.Name = "cmbDisattivaSpedizione"
        Me.cmbDisattivaSpedizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDisattivaSpedizione.Properties.Appearance.Options.UseFont = True
        Me.cmbDisattivaSpedizione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDisattivaSpedizione.Properties.Items.AddRange(New Object() {"SI", "NO"})
        Me.cmbDisattivaSpedizione.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDisattivaSpedizione.Size = New System.Drawing.Size(90, 22)
        Me.cmbDisattivaSpedizione.TabIndex = 91
        '
        'frmClientiAnagrafica
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 562)
        Me.Controls.Add(Me.lblDisattivaSpedizione)
        Me.Controls.Add(Me.cmbDisattivaSpedizione)
        Me.Controls.Add(Me.lblTipologiaFattura)
        Me.Controls.Add(Me.cmbTipologiaFattura)
        Me.Controls.Add(Me.lblOrdineObbligatorio)
        Me.Controls.Add(Me.cmbOrdineObbligatorio)
        Me.Controls.Add(Me.txtLuogoDestinazione)
        Me.Controls.Add(Me.lblLuogoDestinazione)
        Me.Controls.Add(Me.txtSedeSociale)
        Me.Controls.Add(Me.lblSedeSociale)
        Me.Controls.Add(Me.lblCodiceNazione)
        Me.Controls.Add(Me.lblRifamministazione)
        Me.Controls.Add(Me.lblPec)
        Me.Controls.Add(Me.lblCodiceDestinatario)
        Me.Controls.Add(Me.txtRiferimentoAmministrazione)
        Me.Controls.Add(Me.txtPec)
        Me.Controls.Add(Me.txtCodiceNazione)
        Me.Controls.Add(Me.txtCodiceDestinatario)
        Me.Controls.Add(Me.lblDisattivo)
        Me.Controls.Add(Me.cmbDisattivo)
        Me.Controls.Add(Me.devGridPartnumber)
        Me.Controls.Add(Me.lblRaggruppaOrdini)
        Me.Controls.Add(Me.cmbRaggruppaOrdini)
        Me.Controls.Add(Me.lblNazione)
        Me.Controls.Add(Me.txtDicituraDescrizione)
        Me.Controls.Add(Me.txtPagamentoDescrizione)
        Me.Controls.Add(Me.txtIvaDescrizione)
        Me.Controls.Add(Me.txtDicituraCodice)
        Me.Controls.Add(Me.txtPagamentoTipo)
        Me.Controls.Add(Me.txtIvaCodice)
        Me.Controls.Add(Me.lblPartnumberElenco)
        Me.Controls.Add(Me.lblDicituraCodice)
        Me.Controls.Add(Me.lblPagamentoTipo)
        Me.Controls.Add(Me.lblIvaCodice)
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
        Me.Controls.Add(Me.btnRicercaDicitura)
        Me.Controls.Add(Me.btnPagamentoRicerca)
        Me.Controls.Add(Me.btnIvaRicerca)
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
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmClientiAnagrafica"
        Me.Text = "Anagrafica Cliente"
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
        CType(Me.txtIvaCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIvaDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagamentoTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagamentoDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDicituraCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDicituraDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRaggruppaOrdini.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridPartnumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridPartnumberView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDisattivo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceDestinatario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodiceNazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRiferimentoAmministrazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSedeSociale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLuogoDestinazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOrdineObbligatorio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipologiaFattura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDisattivaSpedizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtDicituraDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPagamentoDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtIvaDescrizione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDicituraCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPagamentoTipo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtIvaCodice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDicituraCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPagamentoTipo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblIvaCodice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWWW As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblWWW As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblEmail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblFax As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTelefono As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTelefono As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRicercaDicitura As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPagamentoRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnIvaRicerca As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblPartnumberElenco As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNote As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtId_sys As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblNazione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbNazione As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblRaggruppaOrdini As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbRaggruppaOrdini As DevExpress.XtraEditors.ComboBoxEdit
    Private WithEvents devGridPartnumber As DevExpress.XtraGrid.GridControl
    Private WithEvents devGridPartnumberView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblDisattivo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbDisattivo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnStampaAnagrafica As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaListini As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampeListino As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnStampaListinoCliente As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaListiniCliente As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblCodiceNazione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPec As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCodiceDestinatario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPec As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodiceNazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCodiceDestinatario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblRifamministazione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRiferimentoAmministrazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSedeSociale As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblSedeSociale As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtLuogoDestinazione As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblLuogoDestinazione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOrdineObbligatorio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbOrdineObbligatorio As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblTipologiaFattura As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbTipologiaFattura As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblDisattivaSpedizione As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbDisattivaSpedizione As DevExpress.XtraEditors.ComboBoxEdit
End Class
