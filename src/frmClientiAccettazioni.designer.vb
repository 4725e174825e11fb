Partial Class frmClientiAccettazioni
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientiAccettazioni))
        Me.lblCodice = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodice = New DevExpress.XtraEditors.TextEdit()
        Me.barForm = New DevExpress.XtraBars.Bar()
        Me.btnPulisci = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSalva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAggiorna = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDuplica = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDividiLavorazione = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampa = New DevExpress.XtraBars.BarSubItem()
        Me.btnStampaBarcode = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaODL = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaODLRidotto = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEditCiclo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNuovo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaXXX = New DevExpress.XtraBars.BarButtonItem()
        Me.bmToolbar = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.barAssociaMateriale = New DevExpress.XtraBars.BarButtonItem()
        Me.barPartnumberAssocia = New DevExpress.XtraBars.BarButtonItem()
        Me.barPartnumberElimina = New DevExpress.XtraBars.BarButtonItem()
        Me.barQuantita = New DevExpress.XtraBars.BarButtonItem()
        Me.barQntLavorata = New DevExpress.XtraBars.BarButtonItem()
        Me.barCambioStato = New DevExpress.XtraBars.BarButtonItem()
        Me.barCambioID = New DevExpress.XtraBars.BarButtonItem()
        Me.barInserisciNormativa = New DevExpress.XtraBars.BarButtonItem()
        Me.barPortaSopra = New DevExpress.XtraBars.BarButtonItem()
        Me.barPortaSotto = New DevExpress.XtraBars.BarButtonItem()
        Me.barEliminaNormativa = New DevExpress.XtraBars.BarButtonItem()
        Me.barVisualizzaControlli = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.barEliminaMateriale = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.txtNumero = New DevExpress.XtraEditors.TextEdit()
        Me.lblNumero = New DevExpress.XtraEditors.LabelControl()
        Me.lblAnno = New DevExpress.XtraEditors.LabelControl()
        Me.txtAnno = New DevExpress.XtraEditors.TextEdit()
        Me.lblData = New DevExpress.XtraEditors.LabelControl()
        Me.txtCliente = New DevExpress.XtraEditors.TextEdit()
        Me.lblCliente = New DevExpress.XtraEditors.LabelControl()
        Me.btnClienteRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.txtClienteDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.lblNormative = New DevExpress.XtraEditors.LabelControl()
        Me.txtId_sys = New DevExpress.XtraEditors.TextEdit()
        Me.lblRifCicloCliente = New DevExpress.XtraEditors.LabelControl()
        Me.txtRifCicloCliente = New DevExpress.XtraEditors.TextEdit()
        Me.lblDDT = New DevExpress.XtraEditors.LabelControl()
        Me.popUpMenuNormative = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.txtNumeroDDT = New DevExpress.XtraEditors.TextEdit()
        Me.lblNumeroDDT = New DevExpress.XtraEditors.LabelControl()
        Me.txtPartnumberDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtPartNumber = New DevExpress.XtraEditors.TextEdit()
        Me.lblPartnumber = New DevExpress.XtraEditors.LabelControl()
        Me.btnPartnumberRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblStato = New DevExpress.XtraEditors.LabelControl()
        Me.txtLavorazione = New DevExpress.XtraEditors.TextEdit()
        Me.lblLavorazione = New DevExpress.XtraEditors.LabelControl()
        Me.txtStato = New DevExpress.XtraEditors.TextEdit()
        Me.lblTipoStampa = New DevExpress.XtraEditors.LabelControl()
        Me.cmbTipoStampa = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbRiparazione = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblRiparazione = New DevExpress.XtraEditors.LabelControl()
        Me.txtQntDDT = New DevExpress.XtraEditors.TextEdit()
        Me.lblQntDDT = New DevExpress.XtraEditors.LabelControl()
        Me.txtQntRicevuta = New DevExpress.XtraEditors.TextEdit()
        Me.lblQntRicevuta = New DevExpress.XtraEditors.LabelControl()
        Me.cmbGestioneVernice = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblGestioneVernice = New DevExpress.XtraEditors.LabelControl()
        Me.lblListino = New DevExpress.XtraEditors.LabelControl()
        Me.txtListino = New DevExpress.XtraEditors.TextEdit()
        Me.txtQntLavorazione = New DevExpress.XtraEditors.TextEdit()
        Me.lblQntLavorazione = New DevExpress.XtraEditors.LabelControl()
        Me.lblDataConsegna = New DevExpress.XtraEditors.LabelControl()
        Me.txtOrdineDescrizione = New DevExpress.XtraEditors.TextEdit()
        Me.txtOrdine = New DevExpress.XtraEditors.TextEdit()
        Me.lblOrdine = New DevExpress.XtraEditors.LabelControl()
        Me.btnOrdineRicerca = New DevExpress.XtraEditors.SimpleButton()
        Me.lblDataRiferimento = New DevExpress.XtraEditors.LabelControl()
        Me.txtNumeroOrdine = New DevExpress.XtraEditors.TextEdit()
        Me.lblNumeroOrdine = New DevExpress.XtraEditors.LabelControl()
        Me.txtAnnoOrdine = New DevExpress.XtraEditors.TextEdit()
        Me.lblAnnoOrdine = New DevExpress.XtraEditors.LabelControl()
        Me.txtLinea = New DevExpress.XtraEditors.TextEdit()
        Me.lblLinea = New DevExpress.XtraEditors.LabelControl()
        Me.txtQntGiaRicevuta = New DevExpress.XtraEditors.TextEdit()
        Me.lblQntGiaRicevuta = New DevExpress.XtraEditors.LabelControl()
        Me.txtQntOrdine = New DevExpress.XtraEditors.TextEdit()
        Me.lblQntOrdine = New DevExpress.XtraEditors.LabelControl()
        Me.txtDataRiferimento = New DevExpress.XtraEditors.DateEdit()
        Me.txtMateriale = New DevExpress.XtraEditors.TextEdit()
        Me.lblMateriale = New DevExpress.XtraEditors.LabelControl()
        Me.txtDurezza = New DevExpress.XtraEditors.TextEdit()
        Me.lblDurezza = New DevExpress.XtraEditors.LabelControl()
        Me.txtSpecificaMateriale = New DevExpress.XtraEditors.TextEdit()
        Me.lblSpecificaMateriale = New DevExpress.XtraEditors.LabelControl()
        Me.lblRepartoLavorazione = New DevExpress.XtraEditors.LabelControl()
        Me.txtOperatore = New DevExpress.XtraEditors.TextEdit()
        Me.lblOperatore = New DevExpress.XtraEditors.LabelControl()
        Me.lblInfoRitardi = New DevExpress.XtraEditors.LabelControl()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.cmbInfoRitardiLavorazione = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtDataDDT = New DevExpress.XtraEditors.DateEdit()
        Me.spCOM = New System.IO.Ports.SerialPort(Me.components)
        Me.txtId_mag = New DevExpress.XtraEditors.TextEdit()
        Me.txtMagazzino = New DevExpress.XtraEditors.TextEdit()
        Me.lblNotePN = New DevExpress.XtraEditors.LabelControl()
        Me.devGridNormative = New DevExpress.XtraGrid.GridControl()
        Me.devGridNormativeView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtDataConsegna = New DevExpress.XtraEditors.DateEdit()
        Me.txtData = New DevExpress.XtraEditors.DateEdit()
        Me.btnPartnumberNew = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPortaSopra = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPortaSotto = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRemoveRifOrdine = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtNote = New DevExpress.XtraEditors.TextEdit()
        Me.cmbRepartoLavorazione = New DevExpress.XtraEditors.LookUpEdit()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.lblBenestareQualita = New DevExpress.XtraEditors.LabelControl()
        Me.cmbBenestareQualita = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtNormativeAcc = New DevExpress.XtraEditors.TextEdit()
        Me.lblNormativeAccettazione = New DevExpress.XtraEditors.LabelControl()
        Me.lblSigleNormativeAperte = New DevExpress.XtraEditors.LabelControl()
        Me.txtNormativeAperte = New DevExpress.XtraEditors.TextEdit()
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClienteDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRifCicloCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpMenuNormative, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumeroDDT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartnumberDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLavorazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStato.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoStampa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRiparazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQntDDT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQntRicevuta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGestioneVernice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtListino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQntLavorazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrdineDescrizione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrdine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumeroOrdine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAnnoOrdine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLinea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQntGiaRicevuta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQntOrdine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataRiferimento.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataRiferimento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMateriale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDurezza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpecificaMateriale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOperatore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbInfoRitardiLavorazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataDDT.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataDDT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId_mag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMagazzino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridNormative, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.devGridNormativeView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataConsegna.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataConsegna.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRepartoLavorazione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBenestareQualita.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNormativeAcc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNormativeAperte.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCodice
        '
        Me.lblCodice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodice.Location = New System.Drawing.Point(12, 41)
        Me.lblCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(40, 14)
        Me.lblCodice.TabIndex = 0
        Me.lblCodice.Text = "Codice:"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(12, 59)
        Me.txtCodice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtCodice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.Properties.Appearance.Options.UseBackColor = True
        Me.txtCodice.Properties.Appearance.Options.UseFont = True
        Me.txtCodice.Properties.ReadOnly = True
        Me.txtCodice.Size = New System.Drawing.Size(135, 22)
        Me.txtCodice.TabIndex = 1
        Me.txtCodice.TabStop = False
        '
        'barForm
        '
        Me.barForm.BarName = "Tools"
        Me.barForm.DockCol = 0
        Me.barForm.DockRow = 0
        Me.barForm.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barForm.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPulisci, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.btnElimina), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnAggiorna, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDuplica, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDividiLavorazione, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampa, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.barForm.Text = "Tools"
        '
        'btnPulisci
        '
        Me.btnPulisci.Caption = "&Pulisci"
        Me.btnPulisci.Glyph = CType(resources.GetObject("btnPulisci.Glyph"), System.Drawing.Image)
        Me.btnPulisci.Id = 31
        Me.btnPulisci.LargeGlyph = CType(resources.GetObject("btnPulisci.LargeGlyph"), System.Drawing.Image)
        Me.btnPulisci.Name = "btnPulisci"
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
        'btnAggiorna
        '
        Me.btnAggiorna.Caption = "&Aggiorna"
        Me.btnAggiorna.Glyph = CType(resources.GetObject("btnAggiorna.Glyph"), System.Drawing.Image)
        Me.btnAggiorna.Id = 29
        Me.btnAggiorna.LargeGlyph = CType(resources.GetObject("btnAggiorna.LargeGlyph"), System.Drawing.Image)
        Me.btnAggiorna.Name = "btnAggiorna"
        '
        'btnDuplica
        '
        Me.btnDuplica.Caption = "D&uplica"
        Me.btnDuplica.Glyph = CType(resources.GetObject("btnDuplica.Glyph"), System.Drawing.Image)
        Me.btnDuplica.Id = 30
        Me.btnDuplica.LargeGlyph = CType(resources.GetObject("btnDuplica.LargeGlyph"), System.Drawing.Image)
        Me.btnDuplica.Name = "btnDuplica"
        '
        'btnDividiLavorazione
        '
        Me.btnDividiLavorazione.Caption = "&Dividi Lavorazione"
        Me.btnDividiLavorazione.Glyph = CType(resources.GetObject("btnDividiLavorazione.Glyph"), System.Drawing.Image)
        Me.btnDividiLavorazione.Id = 24
        Me.btnDividiLavorazione.LargeGlyph = CType(resources.GetObject("btnDividiLavorazione.LargeGlyph"), System.Drawing.Image)
        Me.btnDividiLavorazione.Name = "btnDividiLavorazione"
        '
        'btnStampa
        '
        Me.btnStampa.Caption = "&Stampa"
        Me.btnStampa.Glyph = CType(resources.GetObject("btnStampa.Glyph"), System.Drawing.Image)
        Me.btnStampa.Id = 32
        Me.btnStampa.LargeGlyph = CType(resources.GetObject("btnStampa.LargeGlyph"), System.Drawing.Image)
        Me.btnStampa.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaBarcode, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaODL, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnStampaODLRidotto, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnEditCiclo, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.btnStampa.Name = "btnStampa"
        '
        'btnStampaBarcode
        '
        Me.btnStampaBarcode.Caption = "&Barcode"
        Me.btnStampaBarcode.Glyph = CType(resources.GetObject("btnStampaBarcode.Glyph"), System.Drawing.Image)
        Me.btnStampaBarcode.Id = 33
        Me.btnStampaBarcode.LargeGlyph = CType(resources.GetObject("btnStampaBarcode.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaBarcode.Name = "btnStampaBarcode"
        '
        'btnStampaODL
        '
        Me.btnStampaODL.Caption = "Ciclo &Lavorazione"
        Me.btnStampaODL.Glyph = CType(resources.GetObject("btnStampaODL.Glyph"), System.Drawing.Image)
        Me.btnStampaODL.Id = 34
        Me.btnStampaODL.LargeGlyph = CType(resources.GetObject("btnStampaODL.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaODL.Name = "btnStampaODL"
        '
        'btnStampaODLRidotto
        '
        Me.btnStampaODLRidotto.Caption = "Ciclo Lavorazione &Ridotto"
        Me.btnStampaODLRidotto.Glyph = CType(resources.GetObject("btnStampaODLRidotto.Glyph"), System.Drawing.Image)
        Me.btnStampaODLRidotto.Id = 35
        Me.btnStampaODLRidotto.LargeGlyph = CType(resources.GetObject("btnStampaODLRidotto.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaODLRidotto.Name = "btnStampaODLRidotto"
        '
        'btnEditCiclo
        '
        Me.btnEditCiclo.Caption = "&Modifica Ciclo Lavorazione"
        Me.btnEditCiclo.Glyph = CType(resources.GetObject("btnEditCiclo.Glyph"), System.Drawing.Image)
        Me.btnEditCiclo.Id = 36
        Me.btnEditCiclo.LargeGlyph = CType(resources.GetObject("btnEditCiclo.LargeGlyph"), System.Drawing.Image)
        Me.btnEditCiclo.Name = "btnEditCiclo"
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
        'btnStampaXXX
        '
        Me.btnStampaXXX.Caption = "S&tampa"
        Me.btnStampaXXX.Glyph = CType(resources.GetObject("btnStampaXXX.Glyph"), System.Drawing.Image)
        Me.btnStampaXXX.Id = 4
        Me.btnStampaXXX.LargeGlyph = CType(resources.GetObject("btnStampaXXX.LargeGlyph"), System.Drawing.Image)
        Me.btnStampaXXX.Name = "btnStampaXXX"
        '
        'bmToolbar
        '
        Me.bmToolbar.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barForm})
        Me.bmToolbar.DockControls.Add(Me.barDockControlTop)
        Me.bmToolbar.DockControls.Add(Me.barDockControlBottom)
        Me.bmToolbar.DockControls.Add(Me.barDockControlLeft)
        Me.bmToolbar.DockControls.Add(Me.barDockControlRight)
        Me.bmToolbar.Form = Me
        Me.bmToolbar.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnStampaXXX, Me.barAssociaMateriale, Me.barPartnumberAssocia, Me.barPartnumberElimina, Me.barQuantita, Me.barQntLavorata, Me.barCambioStato, Me.barCambioID, Me.barInserisciNormativa, Me.barPortaSopra, Me.barPortaSotto, Me.barEliminaNormativa, Me.barVisualizzaControlli, Me.BarButtonItem5, Me.BarButtonItem6, Me.btnDividiLavorazione, Me.barEliminaMateriale, Me.BarStaticItem1, Me.BarEditItem1, Me.BarSubItem1, Me.btnAggiorna, Me.btnDuplica, Me.btnPulisci, Me.btnStampa, Me.btnStampaBarcode, Me.btnStampaODL, Me.btnStampaODLRidotto, Me.btnEditCiclo})
        Me.bmToolbar.MaxItemId = 37
        Me.bmToolbar.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        '
        'barDockControlTop
        '
        Me.barDockControlTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.barDockControlTop.Appearance.Options.UseBackColor = True
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1079, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 741)
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1079, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 710)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1079, 31)
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 710)
        '
        'barAssociaMateriale
        '
        Me.barAssociaMateriale.Caption = "Associa Materiale"
        Me.barAssociaMateriale.Glyph = CType(resources.GetObject("barAssociaMateriale.Glyph"), System.Drawing.Image)
        Me.barAssociaMateriale.Id = 5
        Me.barAssociaMateriale.LargeGlyph = CType(resources.GetObject("barAssociaMateriale.LargeGlyph"), System.Drawing.Image)
        Me.barAssociaMateriale.Name = "barAssociaMateriale"
        '
        'barPartnumberAssocia
        '
        Me.barPartnumberAssocia.Caption = "Associa Partnumber dall'accettazione"
        Me.barPartnumberAssocia.Glyph = CType(resources.GetObject("barPartnumberAssocia.Glyph"), System.Drawing.Image)
        Me.barPartnumberAssocia.Id = 6
        Me.barPartnumberAssocia.LargeGlyph = CType(resources.GetObject("barPartnumberAssocia.LargeGlyph"), System.Drawing.Image)
        Me.barPartnumberAssocia.Name = "barPartnumberAssocia"
        '
        'barPartnumberElimina
        '
        Me.barPartnumberElimina.Caption = "Elimina Partnumber selezionato"
        Me.barPartnumberElimina.Glyph = CType(resources.GetObject("barPartnumberElimina.Glyph"), System.Drawing.Image)
        Me.barPartnumberElimina.Id = 7
        Me.barPartnumberElimina.LargeGlyph = CType(resources.GetObject("barPartnumberElimina.LargeGlyph"), System.Drawing.Image)
        Me.barPartnumberElimina.Name = "barPartnumberElimina"
        '
        'barQuantita
        '
        Me.barQuantita.Caption = "Cambio Quantita"
        Me.barQuantita.Glyph = CType(resources.GetObject("barQuantita.Glyph"), System.Drawing.Image)
        Me.barQuantita.Id = 8
        Me.barQuantita.LargeGlyph = CType(resources.GetObject("barQuantita.LargeGlyph"), System.Drawing.Image)
        Me.barQuantita.Name = "barQuantita"
        '
        'barQntLavorata
        '
        Me.barQntLavorata.Caption = "Modifica Qnt Lavorata"
        Me.barQntLavorata.Glyph = CType(resources.GetObject("barQntLavorata.Glyph"), System.Drawing.Image)
        Me.barQntLavorata.Id = 9
        Me.barQntLavorata.LargeGlyph = CType(resources.GetObject("barQntLavorata.LargeGlyph"), System.Drawing.Image)
        Me.barQntLavorata.Name = "barQntLavorata"
        '
        'barCambioStato
        '
        Me.barCambioStato.Caption = "Cambio Stato"
        Me.barCambioStato.Glyph = CType(resources.GetObject("barCambioStato.Glyph"), System.Drawing.Image)
        Me.barCambioStato.Id = 10
        Me.barCambioStato.LargeGlyph = CType(resources.GetObject("barCambioStato.LargeGlyph"), System.Drawing.Image)
        Me.barCambioStato.Name = "barCambioStato"
        '
        'barCambioID
        '
        Me.barCambioID.Caption = "Cambio ID"
        Me.barCambioID.Glyph = CType(resources.GetObject("barCambioID.Glyph"), System.Drawing.Image)
        Me.barCambioID.Id = 11
        Me.barCambioID.LargeGlyph = CType(resources.GetObject("barCambioID.LargeGlyph"), System.Drawing.Image)
        Me.barCambioID.Name = "barCambioID"
        '
        'barInserisciNormativa
        '
        Me.barInserisciNormativa.Caption = "Inserisci Normativa"
        Me.barInserisciNormativa.Glyph = CType(resources.GetObject("barInserisciNormativa.Glyph"), System.Drawing.Image)
        Me.barInserisciNormativa.Id = 12
        Me.barInserisciNormativa.LargeGlyph = CType(resources.GetObject("barInserisciNormativa.LargeGlyph"), System.Drawing.Image)
        Me.barInserisciNormativa.Name = "barInserisciNormativa"
        '
        'barPortaSopra
        '
        Me.barPortaSopra.Caption = "Porta Sopra"
        Me.barPortaSopra.Glyph = CType(resources.GetObject("barPortaSopra.Glyph"), System.Drawing.Image)
        Me.barPortaSopra.Id = 13
        Me.barPortaSopra.LargeGlyph = CType(resources.GetObject("barPortaSopra.LargeGlyph"), System.Drawing.Image)
        Me.barPortaSopra.Name = "barPortaSopra"
        '
        'barPortaSotto
        '
        Me.barPortaSotto.Caption = "Porta Sotto"
        Me.barPortaSotto.Glyph = CType(resources.GetObject("barPortaSotto.Glyph"), System.Drawing.Image)
        Me.barPortaSotto.Id = 14
        Me.barPortaSotto.LargeGlyph = CType(resources.GetObject("barPortaSotto.LargeGlyph"), System.Drawing.Image)
        Me.barPortaSotto.Name = "barPortaSotto"
        '
        'barEliminaNormativa
        '
        Me.barEliminaNormativa.Caption = "Elimina Normativa"
        Me.barEliminaNormativa.Glyph = CType(resources.GetObject("barEliminaNormativa.Glyph"), System.Drawing.Image)
        Me.barEliminaNormativa.Id = 15
        Me.barEliminaNormativa.LargeGlyph = CType(resources.GetObject("barEliminaNormativa.LargeGlyph"), System.Drawing.Image)
        Me.barEliminaNormativa.Name = "barEliminaNormativa"
        '
        'barVisualizzaControlli
        '
        Me.barVisualizzaControlli.Caption = "Visualizza Controlli"
        Me.barVisualizzaControlli.Glyph = CType(resources.GetObject("barVisualizzaControlli.Glyph"), System.Drawing.Image)
        Me.barVisualizzaControlli.Id = 16
        Me.barVisualizzaControlli.LargeGlyph = CType(resources.GetObject("barVisualizzaControlli.LargeGlyph"), System.Drawing.Image)
        Me.barVisualizzaControlli.Name = "barVisualizzaControlli"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "BarButtonItem5"
        Me.BarButtonItem5.Id = 21
        Me.BarButtonItem5.LargeGlyph = CType(resources.GetObject("BarButtonItem5.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Id = 22
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'barEliminaMateriale
        '
        Me.barEliminaMateriale.Caption = "Elimina Materiale"
        Me.barEliminaMateriale.Glyph = CType(resources.GetObject("barEliminaMateriale.Glyph"), System.Drawing.Image)
        Me.barEliminaMateriale.Id = 25
        Me.barEliminaMateriale.LargeGlyph = CType(resources.GetObject("barEliminaMateriale.LargeGlyph"), System.Drawing.Image)
        Me.barEliminaMateriale.Name = "barEliminaMateriale"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "_"
        Me.BarStaticItem1.Id = 26
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "BarEditItem1"
        Me.BarEditItem1.Edit = Me.RepositoryItemTextEdit1
        Me.BarEditItem1.Id = 27
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "BarSubItem1"
        Me.BarSubItem1.Id = 28
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTitle.Location = New System.Drawing.Point(858, 4)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(211, 23)
        Me.lblTitle.TabIndex = 73
        Me.lblTitle.Text = "Gestione Accettazioni"
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(222, 59)
        Me.txtNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtNumero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Properties.Appearance.Options.UseBackColor = True
        Me.txtNumero.Properties.Appearance.Options.UseFont = True
        Me.txtNumero.Properties.ReadOnly = True
        Me.txtNumero.Size = New System.Drawing.Size(89, 22)
        Me.txtNumero.TabIndex = 5
        Me.txtNumero.TabStop = False
        '
        'lblNumero
        '
        Me.lblNumero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumero.Location = New System.Drawing.Point(222, 41)
        Me.lblNumero.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(47, 14)
        Me.lblNumero.TabIndex = 4
        Me.lblNumero.Text = "Numero:"
        '
        'lblAnno
        '
        Me.lblAnno.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnno.Location = New System.Drawing.Point(153, 41)
        Me.lblAnno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAnno.Name = "lblAnno"
        Me.lblAnno.Size = New System.Drawing.Size(33, 14)
        Me.lblAnno.TabIndex = 2
        Me.lblAnno.Text = "Anno:"
        '
        'txtAnno
        '
        Me.txtAnno.Location = New System.Drawing.Point(153, 59)
        Me.txtAnno.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAnno.Name = "txtAnno"
        Me.txtAnno.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtAnno.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnno.Properties.Appearance.Options.UseBackColor = True
        Me.txtAnno.Properties.Appearance.Options.UseFont = True
        Me.txtAnno.Properties.Mask.EditMask = "\d\d\d\d"
        Me.txtAnno.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtAnno.Properties.Mask.ShowPlaceHolders = False
        Me.txtAnno.Properties.MaxLength = 4
        Me.txtAnno.Properties.ReadOnly = True
        Me.txtAnno.Size = New System.Drawing.Size(63, 22)
        Me.txtAnno.TabIndex = 3
        Me.txtAnno.TabStop = False
        '
        'lblData
        '
        Me.lblData.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(317, 41)
        Me.lblData.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(29, 14)
        Me.lblData.TabIndex = 6
        Me.lblData.Text = "Data:"
        '
        'txtCliente
        '
        Me.txtCliente.Location = New System.Drawing.Point(12, 106)
        Me.txtCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCliente.Properties.Appearance.Options.UseBackColor = True
        Me.txtCliente.Properties.Appearance.Options.UseFont = True
        Me.txtCliente.Size = New System.Drawing.Size(135, 22)
        Me.txtCliente.TabIndex = 17
        '
        'lblCliente
        '
        Me.lblCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCliente.Location = New System.Drawing.Point(12, 88)
        Me.lblCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(41, 14)
        Me.lblCliente.TabIndex = 16
        Me.lblCliente.Text = "Cliente:"
        '
        'btnClienteRicerca
        '
        Me.btnClienteRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnClienteRicerca.Image = CType(resources.GetObject("btnClienteRicerca.Image"), System.Drawing.Image)
        Me.btnClienteRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnClienteRicerca.Location = New System.Drawing.Point(153, 106)
        Me.btnClienteRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClienteRicerca.Name = "btnClienteRicerca"
        Me.btnClienteRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnClienteRicerca.TabIndex = 18
        Me.btnClienteRicerca.TabStop = False
        '
        'txtClienteDescrizione
        '
        Me.txtClienteDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClienteDescrizione.Location = New System.Drawing.Point(212, 106)
        Me.txtClienteDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtClienteDescrizione.Name = "txtClienteDescrizione"
        Me.txtClienteDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtClienteDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClienteDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtClienteDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtClienteDescrizione.Properties.ReadOnly = True
        Me.txtClienteDescrizione.Size = New System.Drawing.Size(402, 22)
        Me.txtClienteDescrizione.TabIndex = 19
        Me.txtClienteDescrizione.TabStop = False
        '
        'lblNormative
        '
        Me.lblNormative.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormative.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblNormative.Location = New System.Drawing.Point(12, 379)
        Me.lblNormative.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNormative.Name = "lblNormative"
        Me.lblNormative.Size = New System.Drawing.Size(156, 14)
        Me.lblNormative.TabIndex = 70
        Me.lblNormative.Text = "Normative per la Lavorazione"
        '
        'txtId_sys
        '
        Me.txtId_sys.Location = New System.Drawing.Point(688, 6)
        Me.txtId_sys.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_sys.Name = "txtId_sys"
        Me.txtId_sys.Properties.Appearance.BackColor = System.Drawing.Color.Silver
        Me.txtId_sys.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_sys.Properties.Appearance.Options.UseBackColor = True
        Me.txtId_sys.Properties.Appearance.Options.UseFont = True
        Me.txtId_sys.Properties.ReadOnly = True
        Me.txtId_sys.Size = New System.Drawing.Size(67, 22)
        Me.txtId_sys.TabIndex = 72
        Me.txtId_sys.Visible = False
        '
        'lblRifCicloCliente
        '
        Me.lblRifCicloCliente.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRifCicloCliente.Location = New System.Drawing.Point(11, 231)
        Me.lblRifCicloCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRifCicloCliente.Name = "lblRifCicloCliente"
        Me.lblRifCicloCliente.Size = New System.Drawing.Size(94, 14)
        Me.lblRifCicloCliente.TabIndex = 56
        Me.lblRifCicloCliente.Text = "Riferimento Ciclo:"
        '
        'txtRifCicloCliente
        '
        Me.txtRifCicloCliente.Location = New System.Drawing.Point(11, 249)
        Me.txtRifCicloCliente.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtRifCicloCliente.Name = "txtRifCicloCliente"
        Me.txtRifCicloCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRifCicloCliente.Properties.Appearance.Options.UseFont = True
        Me.txtRifCicloCliente.Size = New System.Drawing.Size(136, 22)
        Me.txtRifCicloCliente.TabIndex = 57
        '
        'lblDDT
        '
        Me.lblDDT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDDT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDDT.Location = New System.Drawing.Point(732, 88)
        Me.lblDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDDT.Name = "lblDDT"
        Me.lblDDT.Size = New System.Drawing.Size(57, 14)
        Me.lblDDT.TabIndex = 22
        Me.lblDDT.Text = "Data DDT:"
        '
        'popUpMenuNormative
        '
        Me.popUpMenuNormative.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barInserisciNormativa), New DevExpress.XtraBars.LinkPersistInfo(Me.barEliminaNormativa), New DevExpress.XtraBars.LinkPersistInfo(Me.barVisualizzaControlli), New DevExpress.XtraBars.LinkPersistInfo(Me.barPortaSopra, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barPortaSotto), New DevExpress.XtraBars.LinkPersistInfo(Me.barAssociaMateriale, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barEliminaMateriale), New DevExpress.XtraBars.LinkPersistInfo(Me.barCambioStato, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barCambioID), New DevExpress.XtraBars.LinkPersistInfo(Me.barQuantita)})
        Me.popUpMenuNormative.Manager = Me.bmToolbar
        Me.popUpMenuNormative.Name = "popUpMenuNormative"
        '
        'txtNumeroDDT
        '
        Me.txtNumeroDDT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumeroDDT.Location = New System.Drawing.Point(620, 106)
        Me.txtNumeroDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumeroDDT.Name = "txtNumeroDDT"
        Me.txtNumeroDDT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroDDT.Properties.Appearance.Options.UseFont = True
        Me.txtNumeroDDT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNumeroDDT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtNumeroDDT.Size = New System.Drawing.Size(105, 22)
        Me.txtNumeroDDT.TabIndex = 21
        '
        'lblNumeroDDT
        '
        Me.lblNumeroDDT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumeroDDT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeroDDT.Location = New System.Drawing.Point(620, 88)
        Me.lblNumeroDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNumeroDDT.Name = "lblNumeroDDT"
        Me.lblNumeroDDT.Size = New System.Drawing.Size(75, 14)
        Me.lblNumeroDDT.TabIndex = 20
        Me.lblNumeroDDT.Text = "Numero DDT:"
        '
        'txtPartnumberDescrizione
        '
        Me.txtPartnumberDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPartnumberDescrizione.Location = New System.Drawing.Point(212, 153)
        Me.txtPartnumberDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPartnumberDescrizione.Name = "txtPartnumberDescrizione"
        Me.txtPartnumberDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtPartnumberDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartnumberDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtPartnumberDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtPartnumberDescrizione.Properties.ReadOnly = True
        Me.txtPartnumberDescrizione.Size = New System.Drawing.Size(402, 22)
        Me.txtPartnumberDescrizione.TabIndex = 31
        Me.txtPartnumberDescrizione.TabStop = False
        '
        'txtPartNumber
        '
        Me.txtPartNumber.Location = New System.Drawing.Point(12, 153)
        Me.txtPartNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtPartNumber.Name = "txtPartNumber"
        Me.txtPartNumber.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPartNumber.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtPartNumber.Properties.Appearance.Options.UseFont = True
        Me.txtPartNumber.Size = New System.Drawing.Size(135, 22)
        Me.txtPartNumber.TabIndex = 29
        '
        'lblPartnumber
        '
        Me.lblPartnumber.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartnumber.Location = New System.Drawing.Point(12, 135)
        Me.lblPartnumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblPartnumber.Name = "lblPartnumber"
        Me.lblPartnumber.Size = New System.Drawing.Size(68, 14)
        Me.lblPartnumber.TabIndex = 28
        Me.lblPartnumber.Text = "Partnumber:"
        '
        'btnPartnumberRicerca
        '
        Me.btnPartnumberRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPartnumberRicerca.Image = CType(resources.GetObject("btnPartnumberRicerca.Image"), System.Drawing.Image)
        Me.btnPartnumberRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPartnumberRicerca.Location = New System.Drawing.Point(153, 153)
        Me.btnPartnumberRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPartnumberRicerca.Name = "btnPartnumberRicerca"
        Me.btnPartnumberRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnPartnumberRicerca.TabIndex = 30
        Me.btnPartnumberRicerca.TabStop = False
        '
        'lblStato
        '
        Me.lblStato.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStato.Location = New System.Drawing.Point(418, 41)
        Me.lblStato.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(34, 14)
        Me.lblStato.TabIndex = 8
        Me.lblStato.Text = "Stato:"
        '
        'txtLavorazione
        '
        Me.txtLavorazione.Location = New System.Drawing.Point(525, 59)
        Me.txtLavorazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLavorazione.Name = "txtLavorazione"
        Me.txtLavorazione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtLavorazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLavorazione.Properties.Appearance.Options.UseBackColor = True
        Me.txtLavorazione.Properties.Appearance.Options.UseFont = True
        Me.txtLavorazione.Properties.Appearance.Options.UseTextOptions = True
        Me.txtLavorazione.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtLavorazione.Properties.MaxLength = 1
        Me.txtLavorazione.Properties.ReadOnly = True
        Me.txtLavorazione.Size = New System.Drawing.Size(105, 22)
        Me.txtLavorazione.TabIndex = 11
        Me.txtLavorazione.TabStop = False
        '
        'lblLavorazione
        '
        Me.lblLavorazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLavorazione.Location = New System.Drawing.Point(525, 41)
        Me.lblLavorazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblLavorazione.Name = "lblLavorazione"
        Me.lblLavorazione.Size = New System.Drawing.Size(67, 14)
        Me.lblLavorazione.TabIndex = 10
        Me.lblLavorazione.Text = "Lavorazione:"
        '
        'txtStato
        '
        Me.txtStato.Location = New System.Drawing.Point(418, 59)
        Me.txtStato.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtStato.Name = "txtStato"
        Me.txtStato.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtStato.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStato.Properties.Appearance.Options.UseBackColor = True
        Me.txtStato.Properties.Appearance.Options.UseFont = True
        Me.txtStato.Properties.Appearance.Options.UseTextOptions = True
        Me.txtStato.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtStato.Properties.MaxLength = 1
        Me.txtStato.Properties.ReadOnly = True
        Me.txtStato.Size = New System.Drawing.Size(101, 22)
        Me.txtStato.TabIndex = 9
        Me.txtStato.TabStop = False
        '
        'lblTipoStampa
        '
        Me.lblTipoStampa.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoStampa.Location = New System.Drawing.Point(636, 41)
        Me.lblTipoStampa.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTipoStampa.Name = "lblTipoStampa"
        Me.lblTipoStampa.Size = New System.Drawing.Size(100, 14)
        Me.lblTipoStampa.TabIndex = 12
        Me.lblTipoStampa.Text = "Tipo Stampa CCO:"
        '
        'cmbTipoStampa
        '
        Me.cmbTipoStampa.Location = New System.Drawing.Point(636, 59)
        Me.cmbTipoStampa.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbTipoStampa.Name = "cmbTipoStampa"
        Me.cmbTipoStampa.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoStampa.Properties.Appearance.Options.UseFont = True
        Me.cmbTipoStampa.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTipoStampa.Properties.Items.AddRange(New Object() {"Standard", "Dati Decapaggio", "Dati Verniciatura", "Dati Decapaggio/Verniciatura"})
        Me.cmbTipoStampa.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTipoStampa.Size = New System.Drawing.Size(218, 22)
        Me.cmbTipoStampa.TabIndex = 13
        '
        'cmbRiparazione
        '
        Me.cmbRiparazione.Location = New System.Drawing.Point(861, 58)
        Me.cmbRiparazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbRiparazione.Name = "cmbRiparazione"
        Me.cmbRiparazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRiparazione.Properties.Appearance.Options.UseFont = True
        Me.cmbRiparazione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRiparazione.Properties.Items.AddRange(New Object() {"NO", "SI"})
        Me.cmbRiparazione.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRiparazione.Size = New System.Drawing.Size(88, 22)
        Me.cmbRiparazione.TabIndex = 15
        '
        'lblRiparazione
        '
        Me.lblRiparazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRiparazione.Location = New System.Drawing.Point(860, 41)
        Me.lblRiparazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRiparazione.Name = "lblRiparazione"
        Me.lblRiparazione.Size = New System.Drawing.Size(64, 14)
        Me.lblRiparazione.TabIndex = 14
        Me.lblRiparazione.Text = "Riparazione:"
        '
        'txtQntDDT
        '
        Me.txtQntDDT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQntDDT.Location = New System.Drawing.Point(854, 106)
        Me.txtQntDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtQntDDT.Name = "txtQntDDT"
        Me.txtQntDDT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQntDDT.Properties.Appearance.Options.UseFont = True
        Me.txtQntDDT.Properties.Appearance.Options.UseTextOptions = True
        Me.txtQntDDT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtQntDDT.Properties.Mask.EditMask = "f0"
        Me.txtQntDDT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtQntDDT.Properties.Mask.ShowPlaceHolders = False
        Me.txtQntDDT.Properties.MaxLength = 10
        Me.txtQntDDT.Size = New System.Drawing.Size(95, 22)
        Me.txtQntDDT.TabIndex = 25
        '
        'lblQntDDT
        '
        Me.lblQntDDT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQntDDT.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQntDDT.Location = New System.Drawing.Point(855, 88)
        Me.lblQntDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblQntDDT.Name = "lblQntDDT"
        Me.lblQntDDT.Size = New System.Drawing.Size(57, 14)
        Me.lblQntDDT.TabIndex = 24
        Me.lblQntDDT.Text = "Qnt. DDT:"
        '
        'txtQntRicevuta
        '
        Me.txtQntRicevuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQntRicevuta.Location = New System.Drawing.Point(956, 106)
        Me.txtQntRicevuta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtQntRicevuta.Name = "txtQntRicevuta"
        Me.txtQntRicevuta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQntRicevuta.Properties.Appearance.Options.UseFont = True
        Me.txtQntRicevuta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtQntRicevuta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtQntRicevuta.Properties.Mask.EditMask = "f0"
        Me.txtQntRicevuta.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtQntRicevuta.Properties.Mask.ShowPlaceHolders = False
        Me.txtQntRicevuta.Properties.MaxLength = 10
        Me.txtQntRicevuta.Size = New System.Drawing.Size(110, 22)
        Me.txtQntRicevuta.TabIndex = 27
        '
        'lblQntRicevuta
        '
        Me.lblQntRicevuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQntRicevuta.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQntRicevuta.Location = New System.Drawing.Point(956, 88)
        Me.lblQntRicevuta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblQntRicevuta.Name = "lblQntRicevuta"
        Me.lblQntRicevuta.Size = New System.Drawing.Size(79, 14)
        Me.lblQntRicevuta.TabIndex = 26
        Me.lblQntRicevuta.Text = "Qnt. Ricevuta:"
        '
        'cmbGestioneVernice
        '
        Me.cmbGestioneVernice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGestioneVernice.Location = New System.Drawing.Point(621, 153)
        Me.cmbGestioneVernice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbGestioneVernice.Name = "cmbGestioneVernice"
        Me.cmbGestioneVernice.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGestioneVernice.Properties.Appearance.Options.UseFont = True
        Me.cmbGestioneVernice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGestioneVernice.Properties.Items.AddRange(New Object() {"NO", "SI"})
        Me.cmbGestioneVernice.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGestioneVernice.Size = New System.Drawing.Size(104, 22)
        Me.cmbGestioneVernice.TabIndex = 33
        '
        'lblGestioneVernice
        '
        Me.lblGestioneVernice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGestioneVernice.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGestioneVernice.Location = New System.Drawing.Point(621, 136)
        Me.lblGestioneVernice.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblGestioneVernice.Name = "lblGestioneVernice"
        Me.lblGestioneVernice.Size = New System.Drawing.Size(78, 14)
        Me.lblGestioneVernice.TabIndex = 32
        Me.lblGestioneVernice.Text = "Gest. Vernice:"
        '
        'lblListino
        '
        Me.lblListino.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblListino.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListino.Location = New System.Drawing.Point(734, 136)
        Me.lblListino.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblListino.Name = "lblListino"
        Me.lblListino.Size = New System.Drawing.Size(38, 14)
        Me.lblListino.TabIndex = 34
        Me.lblListino.Text = "Listino:"
        '
        'txtListino
        '
        Me.txtListino.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtListino.Location = New System.Drawing.Point(731, 153)
        Me.txtListino.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtListino.Name = "txtListino"
        Me.txtListino.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtListino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtListino.Properties.Appearance.Options.UseBackColor = True
        Me.txtListino.Properties.Appearance.Options.UseFont = True
        Me.txtListino.Properties.Appearance.Options.UseTextOptions = True
        Me.txtListino.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtListino.Properties.Mask.EditMask = "n"
        Me.txtListino.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtListino.Properties.MaxLength = 10
        Me.txtListino.Properties.ReadOnly = True
        Me.txtListino.Size = New System.Drawing.Size(117, 22)
        Me.txtListino.TabIndex = 35
        Me.txtListino.TabStop = False
        '
        'txtQntLavorazione
        '
        Me.txtQntLavorazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQntLavorazione.Location = New System.Drawing.Point(855, 153)
        Me.txtQntLavorazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtQntLavorazione.Name = "txtQntLavorazione"
        Me.txtQntLavorazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQntLavorazione.Properties.Appearance.Options.UseFont = True
        Me.txtQntLavorazione.Properties.Appearance.Options.UseTextOptions = True
        Me.txtQntLavorazione.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtQntLavorazione.Properties.Mask.EditMask = "f0"
        Me.txtQntLavorazione.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtQntLavorazione.Properties.Mask.ShowPlaceHolders = False
        Me.txtQntLavorazione.Properties.MaxLength = 10
        Me.txtQntLavorazione.Size = New System.Drawing.Size(95, 22)
        Me.txtQntLavorazione.TabIndex = 37
        '
        'lblQntLavorazione
        '
        Me.lblQntLavorazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQntLavorazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQntLavorazione.Location = New System.Drawing.Point(855, 136)
        Me.lblQntLavorazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblQntLavorazione.Name = "lblQntLavorazione"
        Me.lblQntLavorazione.Size = New System.Drawing.Size(96, 14)
        Me.lblQntLavorazione.TabIndex = 36
        Me.lblQntLavorazione.Text = "Qnt. Lavorazione:"
        '
        'lblDataConsegna
        '
        Me.lblDataConsegna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDataConsegna.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataConsegna.Location = New System.Drawing.Point(955, 135)
        Me.lblDataConsegna.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDataConsegna.Name = "lblDataConsegna"
        Me.lblDataConsegna.Size = New System.Drawing.Size(86, 14)
        Me.lblDataConsegna.TabIndex = 38
        Me.lblDataConsegna.Text = "Data Consegna:"
        '
        'txtOrdineDescrizione
        '
        Me.txtOrdineDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrdineDescrizione.Location = New System.Drawing.Point(212, 201)
        Me.txtOrdineDescrizione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOrdineDescrizione.Name = "txtOrdineDescrizione"
        Me.txtOrdineDescrizione.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtOrdineDescrizione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdineDescrizione.Properties.Appearance.Options.UseBackColor = True
        Me.txtOrdineDescrizione.Properties.Appearance.Options.UseFont = True
        Me.txtOrdineDescrizione.Properties.ReadOnly = True
        Me.txtOrdineDescrizione.Size = New System.Drawing.Size(402, 22)
        Me.txtOrdineDescrizione.TabIndex = 43
        Me.txtOrdineDescrizione.TabStop = False
        '
        'txtOrdine
        '
        Me.txtOrdine.Location = New System.Drawing.Point(12, 201)
        Me.txtOrdine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOrdine.Name = "txtOrdine"
        Me.txtOrdine.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtOrdine.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdine.Properties.Appearance.Options.UseBackColor = True
        Me.txtOrdine.Properties.Appearance.Options.UseFont = True
        Me.txtOrdine.Size = New System.Drawing.Size(135, 22)
        Me.txtOrdine.TabIndex = 41
        '
        'lblOrdine
        '
        Me.lblOrdine.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrdine.Location = New System.Drawing.Point(12, 183)
        Me.lblOrdine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblOrdine.Name = "lblOrdine"
        Me.lblOrdine.Size = New System.Drawing.Size(106, 14)
        Me.lblOrdine.TabIndex = 40
        Me.lblOrdine.Text = "Riferimento Ordine:"
        '
        'btnOrdineRicerca
        '
        Me.btnOrdineRicerca.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnOrdineRicerca.Image = CType(resources.GetObject("btnOrdineRicerca.Image"), System.Drawing.Image)
        Me.btnOrdineRicerca.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnOrdineRicerca.Location = New System.Drawing.Point(153, 201)
        Me.btnOrdineRicerca.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOrdineRicerca.Name = "btnOrdineRicerca"
        Me.btnOrdineRicerca.Size = New System.Drawing.Size(23, 22)
        Me.btnOrdineRicerca.TabIndex = 42
        Me.btnOrdineRicerca.TabStop = False
        '
        'lblDataRiferimento
        '
        Me.lblDataRiferimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDataRiferimento.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataRiferimento.Location = New System.Drawing.Point(620, 183)
        Me.lblDataRiferimento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDataRiferimento.Name = "lblDataRiferimento"
        Me.lblDataRiferimento.Size = New System.Drawing.Size(95, 14)
        Me.lblDataRiferimento.TabIndex = 44
        Me.lblDataRiferimento.Text = "Data Riferimento:"
        '
        'txtNumeroOrdine
        '
        Me.txtNumeroOrdine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumeroOrdine.Location = New System.Drawing.Point(730, 201)
        Me.txtNumeroOrdine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNumeroOrdine.Name = "txtNumeroOrdine"
        Me.txtNumeroOrdine.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtNumeroOrdine.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumeroOrdine.Properties.Appearance.Options.UseBackColor = True
        Me.txtNumeroOrdine.Properties.Appearance.Options.UseFont = True
        Me.txtNumeroOrdine.Properties.Mask.EditMask = "d"
        Me.txtNumeroOrdine.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtNumeroOrdine.Properties.ReadOnly = True
        Me.txtNumeroOrdine.Size = New System.Drawing.Size(48, 22)
        Me.txtNumeroOrdine.TabIndex = 47
        Me.txtNumeroOrdine.TabStop = False
        '
        'lblNumeroOrdine
        '
        Me.lblNumeroOrdine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumeroOrdine.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeroOrdine.Location = New System.Drawing.Point(730, 183)
        Me.lblNumeroOrdine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNumeroOrdine.Name = "lblNumeroOrdine"
        Me.lblNumeroOrdine.Size = New System.Drawing.Size(47, 14)
        Me.lblNumeroOrdine.TabIndex = 46
        Me.lblNumeroOrdine.Text = "Numero:"
        '
        'txtAnnoOrdine
        '
        Me.txtAnnoOrdine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnnoOrdine.Location = New System.Drawing.Point(784, 201)
        Me.txtAnnoOrdine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAnnoOrdine.Name = "txtAnnoOrdine"
        Me.txtAnnoOrdine.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtAnnoOrdine.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnnoOrdine.Properties.Appearance.Options.UseBackColor = True
        Me.txtAnnoOrdine.Properties.Appearance.Options.UseFont = True
        Me.txtAnnoOrdine.Properties.Mask.EditMask = "d"
        Me.txtAnnoOrdine.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtAnnoOrdine.Properties.MaxLength = 4
        Me.txtAnnoOrdine.Properties.ReadOnly = True
        Me.txtAnnoOrdine.Size = New System.Drawing.Size(63, 22)
        Me.txtAnnoOrdine.TabIndex = 49
        Me.txtAnnoOrdine.TabStop = False
        '
        'lblAnnoOrdine
        '
        Me.lblAnnoOrdine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnnoOrdine.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnnoOrdine.Location = New System.Drawing.Point(785, 183)
        Me.lblAnnoOrdine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblAnnoOrdine.Name = "lblAnnoOrdine"
        Me.lblAnnoOrdine.Size = New System.Drawing.Size(33, 14)
        Me.lblAnnoOrdine.TabIndex = 48
        Me.lblAnnoOrdine.Text = "Anno:"
        '
        'txtLinea
        '
        Me.txtLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLinea.Location = New System.Drawing.Point(853, 201)
        Me.txtLinea.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtLinea.Name = "txtLinea"
        Me.txtLinea.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtLinea.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLinea.Properties.Appearance.Options.UseBackColor = True
        Me.txtLinea.Properties.Appearance.Options.UseFont = True
        Me.txtLinea.Properties.Appearance.Options.UseTextOptions = True
        Me.txtLinea.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtLinea.Properties.MaxLength = 10
        Me.txtLinea.Properties.ReadOnly = True
        Me.txtLinea.Size = New System.Drawing.Size(39, 22)
        Me.txtLinea.TabIndex = 51
        Me.txtLinea.TabStop = False
        '
        'lblLinea
        '
        Me.lblLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLinea.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinea.Location = New System.Drawing.Point(853, 183)
        Me.lblLinea.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblLinea.Name = "lblLinea"
        Me.lblLinea.Size = New System.Drawing.Size(32, 14)
        Me.lblLinea.TabIndex = 50
        Me.lblLinea.Text = "Linea:"
        '
        'txtQntGiaRicevuta
        '
        Me.txtQntGiaRicevuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQntGiaRicevuta.Location = New System.Drawing.Point(981, 201)
        Me.txtQntGiaRicevuta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtQntGiaRicevuta.Name = "txtQntGiaRicevuta"
        Me.txtQntGiaRicevuta.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtQntGiaRicevuta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQntGiaRicevuta.Properties.Appearance.Options.UseBackColor = True
        Me.txtQntGiaRicevuta.Properties.Appearance.Options.UseFont = True
        Me.txtQntGiaRicevuta.Properties.Appearance.Options.UseTextOptions = True
        Me.txtQntGiaRicevuta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtQntGiaRicevuta.Properties.Mask.EditMask = "d"
        Me.txtQntGiaRicevuta.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtQntGiaRicevuta.Properties.MaxLength = 10
        Me.txtQntGiaRicevuta.Properties.ReadOnly = True
        Me.txtQntGiaRicevuta.Size = New System.Drawing.Size(85, 22)
        Me.txtQntGiaRicevuta.TabIndex = 55
        Me.txtQntGiaRicevuta.TabStop = False
        '
        'lblQntGiaRicevuta
        '
        Me.lblQntGiaRicevuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQntGiaRicevuta.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQntGiaRicevuta.Location = New System.Drawing.Point(981, 183)
        Me.lblQntGiaRicevuta.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblQntGiaRicevuta.Name = "lblQntGiaRicevuta"
        Me.lblQntGiaRicevuta.Size = New System.Drawing.Size(79, 14)
        Me.lblQntGiaRicevuta.TabIndex = 54
        Me.lblQntGiaRicevuta.Text = "Qnt. Ricevuta:"
        '
        'txtQntOrdine
        '
        Me.txtQntOrdine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQntOrdine.Location = New System.Drawing.Point(898, 201)
        Me.txtQntOrdine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtQntOrdine.Name = "txtQntOrdine"
        Me.txtQntOrdine.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtQntOrdine.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQntOrdine.Properties.Appearance.Options.UseBackColor = True
        Me.txtQntOrdine.Properties.Appearance.Options.UseFont = True
        Me.txtQntOrdine.Properties.Appearance.Options.UseTextOptions = True
        Me.txtQntOrdine.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtQntOrdine.Properties.Mask.EditMask = "d"
        Me.txtQntOrdine.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtQntOrdine.Properties.MaxLength = 10
        Me.txtQntOrdine.Properties.ReadOnly = True
        Me.txtQntOrdine.Size = New System.Drawing.Size(77, 22)
        Me.txtQntOrdine.TabIndex = 53
        Me.txtQntOrdine.TabStop = False
        '
        'lblQntOrdine
        '
        Me.lblQntOrdine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQntOrdine.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQntOrdine.Location = New System.Drawing.Point(898, 183)
        Me.lblQntOrdine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblQntOrdine.Name = "lblQntOrdine"
        Me.lblQntOrdine.Size = New System.Drawing.Size(69, 14)
        Me.lblQntOrdine.TabIndex = 52
        Me.lblQntOrdine.Text = "Qnt. Ordine:"
        '
        'txtDataRiferimento
        '
        Me.txtDataRiferimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataRiferimento.EditValue = Nothing
        Me.txtDataRiferimento.Location = New System.Drawing.Point(620, 201)
        Me.txtDataRiferimento.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataRiferimento.Name = "txtDataRiferimento"
        Me.txtDataRiferimento.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataRiferimento.Properties.Appearance.Options.UseFont = True
        Me.txtDataRiferimento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataRiferimento.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataRiferimento.Properties.Mask.EditMask = ""
        Me.txtDataRiferimento.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataRiferimento.Properties.MaxLength = 10
        Me.txtDataRiferimento.Size = New System.Drawing.Size(104, 22)
        Me.txtDataRiferimento.TabIndex = 45
        '
        'txtMateriale
        '
        Me.txtMateriale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMateriale.Location = New System.Drawing.Point(152, 249)
        Me.txtMateriale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMateriale.Name = "txtMateriale"
        Me.txtMateriale.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtMateriale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMateriale.Properties.Appearance.Options.UseBackColor = True
        Me.txtMateriale.Properties.Appearance.Options.UseFont = True
        Me.txtMateriale.Properties.ReadOnly = True
        Me.txtMateriale.Size = New System.Drawing.Size(462, 22)
        Me.txtMateriale.TabIndex = 59
        Me.txtMateriale.TabStop = False
        '
        'lblMateriale
        '
        Me.lblMateriale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMateriale.Location = New System.Drawing.Point(152, 231)
        Me.lblMateriale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblMateriale.Name = "lblMateriale"
        Me.lblMateriale.Size = New System.Drawing.Size(52, 14)
        Me.lblMateriale.TabIndex = 58
        Me.lblMateriale.Text = "Materiale:"
        '
        'txtDurezza
        '
        Me.txtDurezza.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDurezza.Location = New System.Drawing.Point(853, 249)
        Me.txtDurezza.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDurezza.Name = "txtDurezza"
        Me.txtDurezza.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtDurezza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurezza.Properties.Appearance.Options.UseBackColor = True
        Me.txtDurezza.Properties.Appearance.Options.UseFont = True
        Me.txtDurezza.Properties.ReadOnly = True
        Me.txtDurezza.Size = New System.Drawing.Size(213, 22)
        Me.txtDurezza.TabIndex = 63
        Me.txtDurezza.TabStop = False
        '
        'lblDurezza
        '
        Me.lblDurezza.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDurezza.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDurezza.Location = New System.Drawing.Point(853, 232)
        Me.lblDurezza.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblDurezza.Name = "lblDurezza"
        Me.lblDurezza.Size = New System.Drawing.Size(46, 14)
        Me.lblDurezza.TabIndex = 62
        Me.lblDurezza.Text = "Durezza:"
        '
        'txtSpecificaMateriale
        '
        Me.txtSpecificaMateriale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSpecificaMateriale.Location = New System.Drawing.Point(620, 249)
        Me.txtSpecificaMateriale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtSpecificaMateriale.Name = "txtSpecificaMateriale"
        Me.txtSpecificaMateriale.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtSpecificaMateriale.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecificaMateriale.Properties.Appearance.Options.UseBackColor = True
        Me.txtSpecificaMateriale.Properties.Appearance.Options.UseFont = True
        Me.txtSpecificaMateriale.Properties.ReadOnly = True
        Me.txtSpecificaMateriale.Size = New System.Drawing.Size(227, 22)
        Me.txtSpecificaMateriale.TabIndex = 61
        Me.txtSpecificaMateriale.TabStop = False
        '
        'lblSpecificaMateriale
        '
        Me.lblSpecificaMateriale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpecificaMateriale.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecificaMateriale.Location = New System.Drawing.Point(621, 231)
        Me.lblSpecificaMateriale.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSpecificaMateriale.Name = "lblSpecificaMateriale"
        Me.lblSpecificaMateriale.Size = New System.Drawing.Size(103, 14)
        Me.lblSpecificaMateriale.TabIndex = 60
        Me.lblSpecificaMateriale.Text = "Specifica Materiale:"
        '
        'lblRepartoLavorazione
        '
        Me.lblRepartoLavorazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRepartoLavorazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRepartoLavorazione.Location = New System.Drawing.Point(412, 279)
        Me.lblRepartoLavorazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblRepartoLavorazione.Name = "lblRepartoLavorazione"
        Me.lblRepartoLavorazione.Size = New System.Drawing.Size(114, 14)
        Me.lblRepartoLavorazione.TabIndex = 64
        Me.lblRepartoLavorazione.Text = "Reparto Lavorazione:"
        '
        'txtOperatore
        '
        Me.txtOperatore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOperatore.Location = New System.Drawing.Point(853, 296)
        Me.txtOperatore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtOperatore.Name = "txtOperatore"
        Me.txtOperatore.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtOperatore.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOperatore.Properties.Appearance.Options.UseBackColor = True
        Me.txtOperatore.Properties.Appearance.Options.UseFont = True
        Me.txtOperatore.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOperatore.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtOperatore.Properties.ReadOnly = True
        Me.txtOperatore.Size = New System.Drawing.Size(214, 22)
        Me.txtOperatore.TabIndex = 68
        Me.txtOperatore.TabStop = False
        '
        'lblOperatore
        '
        Me.lblOperatore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOperatore.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperatore.Location = New System.Drawing.Point(852, 279)
        Me.lblOperatore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblOperatore.Name = "lblOperatore"
        Me.lblOperatore.Size = New System.Drawing.Size(60, 14)
        Me.lblOperatore.TabIndex = 67
        Me.lblOperatore.Text = "Operatore:"
        '
        'lblInfoRitardi
        '
        Me.lblInfoRitardi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfoRitardi.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoRitardi.Location = New System.Drawing.Point(622, 279)
        Me.lblInfoRitardi.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblInfoRitardi.Name = "lblInfoRitardi"
        Me.lblInfoRitardi.Size = New System.Drawing.Size(130, 14)
        Me.lblInfoRitardi.TabIndex = 65
        Me.lblInfoRitardi.Text = "Info Ritardi Lavorazione:"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Dividi Lavorazione"
        Me.BarButtonItem2.Id = 18
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Stampa Barcode"
        Me.BarButtonItem1.Id = 17
        Me.BarButtonItem1.LargeGlyph = CType(resources.GetObject("BarButtonItem1.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "S&tampa"
        Me.BarButtonItem3.Glyph = CType(resources.GetObject("BarButtonItem3.Glyph"), System.Drawing.Image)
        Me.BarButtonItem3.Id = 4
        Me.BarButtonItem3.LargeGlyph = CType(resources.GetObject("BarButtonItem3.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "S&tampa"
        Me.BarButtonItem4.Glyph = CType(resources.GetObject("BarButtonItem4.Glyph"), System.Drawing.Image)
        Me.BarButtonItem4.Id = 4
        Me.BarButtonItem4.LargeGlyph = CType(resources.GetObject("BarButtonItem4.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'cmbInfoRitardiLavorazione
        '
        Me.cmbInfoRitardiLavorazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbInfoRitardiLavorazione.EditValue = ""
        Me.cmbInfoRitardiLavorazione.Location = New System.Drawing.Point(621, 296)
        Me.cmbInfoRitardiLavorazione.MenuManager = Me.bmToolbar
        Me.cmbInfoRitardiLavorazione.Name = "cmbInfoRitardiLavorazione"
        Me.cmbInfoRitardiLavorazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInfoRitardiLavorazione.Properties.Appearance.Options.UseFont = True
        Me.cmbInfoRitardiLavorazione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbInfoRitardiLavorazione.Size = New System.Drawing.Size(226, 22)
        Me.cmbInfoRitardiLavorazione.TabIndex = 66
        '
        'txtDataDDT
        '
        Me.txtDataDDT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataDDT.EditValue = Nothing
        Me.txtDataDDT.Location = New System.Drawing.Point(731, 106)
        Me.txtDataDDT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataDDT.Name = "txtDataDDT"
        Me.txtDataDDT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataDDT.Properties.Appearance.Options.UseFont = True
        Me.txtDataDDT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataDDT.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataDDT.Properties.Mask.EditMask = ""
        Me.txtDataDDT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataDDT.Properties.MaxLength = 10
        Me.txtDataDDT.Size = New System.Drawing.Size(117, 22)
        Me.txtDataDDT.TabIndex = 23
        '
        'spCOM
        '
        Me.spCOM.PortName = "COM5"
        '
        'txtId_mag
        '
        Me.txtId_mag.Location = New System.Drawing.Point(11, 460)
        Me.txtId_mag.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtId_mag.Name = "txtId_mag"
        Me.txtId_mag.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_mag.Properties.Appearance.Options.UseFont = True
        Me.txtId_mag.Properties.Mask.EditMask = "d"
        Me.txtId_mag.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtId_mag.Size = New System.Drawing.Size(23, 22)
        Me.txtId_mag.TabIndex = 57
        Me.txtId_mag.Visible = False
        '
        'txtMagazzino
        '
        Me.txtMagazzino.Location = New System.Drawing.Point(11, 490)
        Me.txtMagazzino.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtMagazzino.Name = "txtMagazzino"
        Me.txtMagazzino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMagazzino.Properties.Appearance.Options.UseFont = True
        Me.txtMagazzino.Properties.Mask.EditMask = "d"
        Me.txtMagazzino.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtMagazzino.Size = New System.Drawing.Size(23, 22)
        Me.txtMagazzino.TabIndex = 57
        Me.txtMagazzino.Visible = False
        '
        'lblNotePN
        '
        Me.lblNotePN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNotePN.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblNotePN.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotePN.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.lblNotePN.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNotePN.Location = New System.Drawing.Point(212, 175)
        Me.lblNotePN.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNotePN.Name = "lblNotePN"
        Me.lblNotePN.Size = New System.Drawing.Size(402, 18)
        Me.lblNotePN.TabIndex = 40
        Me.lblNotePN.Visible = False
        '
        'devGridNormative
        '
        Me.devGridNormative.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.devGridNormative.Location = New System.Drawing.Point(41, 400)
        Me.devGridNormative.MainView = Me.devGridNormativeView
        Me.devGridNormative.Name = "devGridNormative"
        Me.devGridNormative.Size = New System.Drawing.Size(1025, 330)
        Me.devGridNormative.TabIndex = 78
        Me.devGridNormative.TabStop = False
        Me.devGridNormative.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.devGridNormativeView})
        '
        'devGridNormativeView
        '
        Me.devGridNormativeView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.devGridNormativeView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.devGridNormativeView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridNormativeView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.devGridNormativeView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.devGridNormativeView.Appearance.FixedLine.Options.UseBackColor = True
        Me.devGridNormativeView.Appearance.TopNewRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.devGridNormativeView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.devGridNormativeView.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.devGridNormativeView.GridControl = Me.devGridNormative
        Me.devGridNormativeView.Name = "devGridNormativeView"
        Me.devGridNormativeView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.True
        Me.devGridNormativeView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.False
        Me.devGridNormativeView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridNormativeView.OptionsView.ShowGroupPanel = False
        '
        'txtDataConsegna
        '
        Me.txtDataConsegna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataConsegna.EditValue = Nothing
        Me.txtDataConsegna.Location = New System.Drawing.Point(956, 152)
        Me.txtDataConsegna.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataConsegna.Name = "txtDataConsegna"
        Me.txtDataConsegna.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataConsegna.Properties.Appearance.Options.UseFont = True
        Me.txtDataConsegna.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataConsegna.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDataConsegna.Properties.Mask.EditMask = ""
        Me.txtDataConsegna.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.txtDataConsegna.Properties.MaxLength = 10
        Me.txtDataConsegna.Size = New System.Drawing.Size(110, 22)
        Me.txtDataConsegna.TabIndex = 39
        '
        'txtData
        '
        Me.txtData.EditValue = Nothing
        Me.txtData.Location = New System.Drawing.Point(317, 59)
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
        'btnPartnumberNew
        '
        Me.btnPartnumberNew.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPartnumberNew.Image = CType(resources.GetObject("btnPartnumberNew.Image"), System.Drawing.Image)
        Me.btnPartnumberNew.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPartnumberNew.Location = New System.Drawing.Point(182, 153)
        Me.btnPartnumberNew.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPartnumberNew.Name = "btnPartnumberNew"
        Me.btnPartnumberNew.Size = New System.Drawing.Size(23, 22)
        Me.btnPartnumberNew.TabIndex = 83
        Me.btnPartnumberNew.TabStop = False
        '
        'btnPortaSopra
        '
        Me.btnPortaSopra.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPortaSopra.Image = CType(resources.GetObject("btnPortaSopra.Image"), System.Drawing.Image)
        Me.btnPortaSopra.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPortaSopra.Location = New System.Drawing.Point(11, 400)
        Me.btnPortaSopra.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPortaSopra.Name = "btnPortaSopra"
        Me.btnPortaSopra.Size = New System.Drawing.Size(23, 22)
        Me.btnPortaSopra.TabIndex = 88
        Me.btnPortaSopra.TabStop = False
        '
        'btnPortaSotto
        '
        Me.btnPortaSotto.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPortaSotto.Image = CType(resources.GetObject("btnPortaSotto.Image"), System.Drawing.Image)
        Me.btnPortaSotto.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPortaSotto.Location = New System.Drawing.Point(11, 430)
        Me.btnPortaSotto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPortaSotto.Name = "btnPortaSotto"
        Me.btnPortaSotto.Size = New System.Drawing.Size(23, 22)
        Me.btnPortaSotto.TabIndex = 88
        Me.btnPortaSotto.TabStop = False
        '
        'btnRemoveRifOrdine
        '
        Me.btnRemoveRifOrdine.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnRemoveRifOrdine.Image = CType(resources.GetObject("btnRemoveRifOrdine.Image"), System.Drawing.Image)
        Me.btnRemoveRifOrdine.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnRemoveRifOrdine.Location = New System.Drawing.Point(182, 201)
        Me.btnRemoveRifOrdine.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRemoveRifOrdine.Name = "btnRemoveRifOrdine"
        Me.btnRemoveRifOrdine.Size = New System.Drawing.Size(23, 22)
        Me.btnRemoveRifOrdine.TabIndex = 83
        Me.btnRemoveRifOrdine.TabStop = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(12, 279)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(31, 14)
        Me.LabelControl2.TabIndex = 93
        Me.LabelControl2.Text = "Note:"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(12, 296)
        Me.txtNote.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Properties.Appearance.Options.UseBackColor = True
        Me.txtNote.Properties.Appearance.Options.UseFont = True
        Me.txtNote.Properties.MaxLength = 100
        Me.txtNote.Size = New System.Drawing.Size(394, 22)
        Me.txtNote.TabIndex = 64
        Me.txtNote.TabStop = False
        '
        'cmbRepartoLavorazione
        '
        Me.cmbRepartoLavorazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRepartoLavorazione.EditValue = ""
        Me.cmbRepartoLavorazione.Location = New System.Drawing.Point(412, 296)
        Me.cmbRepartoLavorazione.MenuManager = Me.bmToolbar
        Me.cmbRepartoLavorazione.Name = "cmbRepartoLavorazione"
        Me.cmbRepartoLavorazione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRepartoLavorazione.Properties.Appearance.Options.UseFont = True
        Me.cmbRepartoLavorazione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRepartoLavorazione.Size = New System.Drawing.Size(202, 22)
        Me.cmbRepartoLavorazione.TabIndex = 65
        '
        'btnHelp
        '
        Me.btnHelp.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnHelp.Location = New System.Drawing.Point(183, 106)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(23, 22)
        Me.btnHelp.TabIndex = 83
        Me.btnHelp.TabStop = False
        '
        'lblBenestareQualita
        '
        Me.lblBenestareQualita.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBenestareQualita.Location = New System.Drawing.Point(954, 41)
        Me.lblBenestareQualita.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblBenestareQualita.Name = "lblBenestareQualita"
        Me.lblBenestareQualita.Size = New System.Drawing.Size(100, 14)
        Me.lblBenestareQualita.TabIndex = 14
        Me.lblBenestareQualita.Text = "Benestare Qualità:"
        '
        'cmbBenestareQualita
        '
        Me.cmbBenestareQualita.Location = New System.Drawing.Point(955, 58)
        Me.cmbBenestareQualita.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbBenestareQualita.Name = "cmbBenestareQualita"
        Me.cmbBenestareQualita.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBenestareQualita.Properties.Appearance.Options.UseFont = True
        Me.cmbBenestareQualita.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBenestareQualita.Properties.Items.AddRange(New Object() {"NO", "SI"})
        Me.cmbBenestareQualita.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBenestareQualita.Size = New System.Drawing.Size(111, 22)
        Me.cmbBenestareQualita.TabIndex = 15
        '
        'txtNormativeAcc
        '
        Me.txtNormativeAcc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNormativeAcc.Location = New System.Drawing.Point(11, 347)
        Me.txtNormativeAcc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNormativeAcc.Name = "txtNormativeAcc"
        Me.txtNormativeAcc.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtNormativeAcc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNormativeAcc.Properties.Appearance.Options.UseBackColor = True
        Me.txtNormativeAcc.Properties.Appearance.Options.UseFont = True
        Me.txtNormativeAcc.Properties.MaxLength = 100
        Me.txtNormativeAcc.Properties.ReadOnly = True
        Me.txtNormativeAcc.Size = New System.Drawing.Size(526, 22)
        Me.txtNormativeAcc.TabIndex = 98
        Me.txtNormativeAcc.TabStop = False
        '
        'lblNormativeAccettazione
        '
        Me.lblNormativeAccettazione.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormativeAccettazione.Location = New System.Drawing.Point(11, 330)
        Me.lblNormativeAccettazione.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblNormativeAccettazione.Name = "lblNormativeAccettazione"
        Me.lblNormativeAccettazione.Size = New System.Drawing.Size(163, 14)
        Me.lblNormativeAccettazione.TabIndex = 99
        Me.lblNormativeAccettazione.Text = "Sigle Normative Accettazione:"
        '
        'lblSigleNormativeAperte
        '
        Me.lblSigleNormativeAperte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSigleNormativeAperte.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigleNormativeAperte.Location = New System.Drawing.Point(543, 330)
        Me.lblSigleNormativeAperte.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblSigleNormativeAperte.Name = "lblSigleNormativeAperte"
        Me.lblSigleNormativeAperte.Size = New System.Drawing.Size(134, 14)
        Me.lblSigleNormativeAperte.TabIndex = 99
        Me.lblSigleNormativeAperte.Text = "Sigle Normative Residue:"
        '
        'txtNormativeAperte
        '
        Me.txtNormativeAperte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNormativeAperte.Location = New System.Drawing.Point(543, 347)
        Me.txtNormativeAperte.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNormativeAperte.Name = "txtNormativeAperte"
        Me.txtNormativeAperte.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.txtNormativeAperte.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNormativeAperte.Properties.Appearance.Options.UseBackColor = True
        Me.txtNormativeAperte.Properties.Appearance.Options.UseFont = True
        Me.txtNormativeAperte.Properties.MaxLength = 100
        Me.txtNormativeAperte.Properties.ReadOnly = True
        Me.txtNormativeAperte.Size = New System.Drawing.Size(523, 22)
        Me.txtNormativeAperte.TabIndex = 98
        Me.txtNormativeAperte.TabStop = False
        '
        'frmClientiAccettazioni
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.Appearance.Options.UseForeColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1079, 741)
        Me.Controls.Add(Me.txtNormativeAperte)
        Me.Controls.Add(Me.lblSigleNormativeAperte)
        Me.Controls.Add(Me.txtNormativeAcc)
        Me.Controls.Add(Me.lblNormativeAccettazione)
        Me.Controls.Add(Me.cmbRepartoLavorazione)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.btnPortaSotto)
        Me.Controls.Add(Me.btnPortaSopra)
        Me.Controls.Add(Me.btnRemoveRifOrdine)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnPartnumberNew)
        Me.Controls.Add(Me.devGridNormative)
        Me.Controls.Add(Me.txtOrdineDescrizione)
        Me.Controls.Add(Me.lblInfoRitardi)
        Me.Controls.Add(Me.txtOrdine)
        Me.Controls.Add(Me.txtOperatore)
        Me.Controls.Add(Me.txtQntOrdine)
        Me.Controls.Add(Me.lblOperatore)
        Me.Controls.Add(Me.lblNotePN)
        Me.Controls.Add(Me.lblOrdine)
        Me.Controls.Add(Me.lblDataRiferimento)
        Me.Controls.Add(Me.btnOrdineRicerca)
        Me.Controls.Add(Me.lblRepartoLavorazione)
        Me.Controls.Add(Me.lblQntOrdine)
        Me.Controls.Add(Me.txtSpecificaMateriale)
        Me.Controls.Add(Me.lblNumeroOrdine)
        Me.Controls.Add(Me.lblSpecificaMateriale)
        Me.Controls.Add(Me.txtQntGiaRicevuta)
        Me.Controls.Add(Me.txtDurezza)
        Me.Controls.Add(Me.txtNumeroOrdine)
        Me.Controls.Add(Me.lblDurezza)
        Me.Controls.Add(Me.lblQntGiaRicevuta)
        Me.Controls.Add(Me.txtMateriale)
        Me.Controls.Add(Me.lblAnnoOrdine)
        Me.Controls.Add(Me.lblMateriale)
        Me.Controls.Add(Me.txtLinea)
        Me.Controls.Add(Me.txtAnnoOrdine)
        Me.Controls.Add(Me.lblDataConsegna)
        Me.Controls.Add(Me.lblLinea)
        Me.Controls.Add(Me.txtQntLavorazione)
        Me.Controls.Add(Me.txtDataConsegna)
        Me.Controls.Add(Me.txtDataRiferimento)
        Me.Controls.Add(Me.lblQntLavorazione)
        Me.Controls.Add(Me.txtListino)
        Me.Controls.Add(Me.lblListino)
        Me.Controls.Add(Me.cmbGestioneVernice)
        Me.Controls.Add(Me.lblGestioneVernice)
        Me.Controls.Add(Me.txtQntRicevuta)
        Me.Controls.Add(Me.lblQntRicevuta)
        Me.Controls.Add(Me.txtQntDDT)
        Me.Controls.Add(Me.lblQntDDT)
        Me.Controls.Add(Me.cmbBenestareQualita)
        Me.Controls.Add(Me.lblBenestareQualita)
        Me.Controls.Add(Me.cmbRiparazione)
        Me.Controls.Add(Me.lblRiparazione)
        Me.Controls.Add(Me.cmbTipoStampa)
        Me.Controls.Add(Me.lblTipoStampa)
        Me.Controls.Add(Me.txtStato)
        Me.Controls.Add(Me.txtLavorazione)
        Me.Controls.Add(Me.lblLavorazione)
        Me.Controls.Add(Me.lblStato)
        Me.Controls.Add(Me.txtPartnumberDescrizione)
        Me.Controls.Add(Me.txtPartNumber)
        Me.Controls.Add(Me.lblPartnumber)
        Me.Controls.Add(Me.btnPartnumberRicerca)
        Me.Controls.Add(Me.txtNumeroDDT)
        Me.Controls.Add(Me.lblNumeroDDT)
        Me.Controls.Add(Me.lblDDT)
        Me.Controls.Add(Me.txtClienteDescrizione)
        Me.Controls.Add(Me.txtCliente)
        Me.Controls.Add(Me.lblNormative)
        Me.Controls.Add(Me.lblCliente)
        Me.Controls.Add(Me.txtMagazzino)
        Me.Controls.Add(Me.txtId_mag)
        Me.Controls.Add(Me.txtRifCicloCliente)
        Me.Controls.Add(Me.lblRifCicloCliente)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtAnno)
        Me.Controls.Add(Me.lblAnno)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.lblNumero)
        Me.Controls.Add(Me.btnClienteRicerca)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtId_sys)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.cmbInfoRitardiLavorazione)
        Me.Controls.Add(Me.txtDataDDT)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmClientiAccettazioni"
        Me.Text = "Accettazione Cliente"
        CType(Me.txtCodice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClienteDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_sys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRifCicloCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popUpMenuNormative, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumeroDDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartnumberDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLavorazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStato.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoStampa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRiparazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQntDDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQntRicevuta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGestioneVernice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtListino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQntLavorazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrdineDescrizione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrdine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumeroOrdine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAnnoOrdine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLinea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQntGiaRicevuta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQntOrdine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataRiferimento.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataRiferimento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMateriale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDurezza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpecificaMateriale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOperatore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInfoRitardiLavorazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataDDT.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataDDT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId_mag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMagazzino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridNormative, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.devGridNormativeView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataConsegna.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataConsegna.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRepartoLavorazione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBenestareQualita.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNormativeAcc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNormativeAperte.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
