Partial Class frmMDI
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDI))
        Me.dockManager = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.documentManager = New DevExpress.XtraBars.Docking2010.DocumentManager(Me.components)
        Me.TabbedView = New DevExpress.XtraBars.Docking2010.Views.Tabbed.TabbedView(Me.components)
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.ribOpzioni = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgOpzioni = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.btnAutorizzazioniUtenti = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGestioneStampe = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTeleaggiornamento = New DevExpress.XtraBars.BarButtonItem()
        Me.btnServer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOptionInvioReport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSincSigleNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDuplicaListini = New DevExpress.XtraBars.BarButtonItem()
        Me.ribStatistiche = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.btnStatAccettazioni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatVernice = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatLavorazioni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatLavorazioniGroup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatLavorazioniEsterne = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatSpedizioni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatFatturazione = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatDelta = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatLT = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatRitardiMS = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatRitardiAccettazioni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatTestDurometro = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatNonConformità = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatOfferte = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatPartnumber = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLavorazioni2021 = New DevExpress.XtraBars.BarButtonItem()
        Me.ribTabelle = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ribbonPageGroupTabelle = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.btnTabUtenti = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabCollaudatori = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabComuni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabIva = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabPagamenti = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabSpedizioni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabOfferta = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabClientiPrincipali = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabDicitureOfferte = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabDicitureFatture = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabProgrammi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabTipoReso = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabTipoParti = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabUnitaMisura = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabCausaliRitLav = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabVettori = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabCatPartnumber = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabCatMateriali = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabCausaliCarMag = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabCausaliScaMag = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabDepositiMag = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTabRepartiLavorazione = New DevExpress.XtraBars.BarButtonItem()
        Me.ribFornitori = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ribbonPageGroupFornitori = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.btnFornitoriAnagrafica = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOrdineFornitore = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSpedizioniCT = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRicezioniCT = New DevExpress.XtraBars.BarButtonItem()
        Me.ribClienti = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ribbonPageGroupClienti = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.btnClienteRicerca = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOfferte = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOrdini = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAccettazione = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLavorazioni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTestReport = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLavorazioniDivise = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSpedizioni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSpedizioniCCO = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDDTdaFatturare = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFattureVendita = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNoteCredito = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNoteDebito = New DevExpress.XtraBars.BarButtonItem()
        Me.btnScadenziario = New DevExpress.XtraBars.BarButtonItem()
        Me.btnFatturaElettronica = New DevExpress.XtraBars.BarButtonItem()
        Me.ribMagazzino = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ribbonPageGroupAnagrafiche = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.btnTabellaVernici = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGruppiNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.btnNormative = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCategoriePartNumber = New DevExpress.XtraBars.BarButtonItem()
        Me.btnGestionePartNumber = New DevExpress.XtraBars.BarButtonItem()
        Me.ribbonPageGroupMagazzino = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.btnArticoli = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCaricoMagazzino = New DevExpress.XtraBars.BarButtonItem()
        Me.btnScaricoMagazzino = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAllineamentoMagazzino = New DevExpress.XtraBars.BarButtonItem()
        Me.btnMovimentiMagazzino = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInventarioMagazzino = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStrumenti = New DevExpress.XtraBars.BarButtonItem()
        Me.btnReportVernici = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPartnumber = New DevExpress.XtraBars.BarButtonItem()
        Me.rcMDI = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.btnTipoDoc = New DevExpress.XtraBars.BarButtonItem()
        Me.ribDocumentale = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.rpgOpzioniDoc = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.tTimerInit = New System.Windows.Forms.Timer(Me.components)
        Me.btnAggiornaDateScadenza = New DevExpress.XtraBars.BarButtonItem()
        Me.tTimerSinc = New System.Windows.Forms.Timer(Me.components)
        Me.btnExportFatture = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.dockManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.documentManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rcMDI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dockManager
        '
        Me.dockManager.Form = Me
        Me.dockManager.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl"})
        '
        'documentManager
        '
        Me.documentManager.MdiParent = Me
        Me.documentManager.View = Me.TabbedView
        Me.documentManager.ViewCollection.AddRange(New DevExpress.XtraBars.Docking2010.Views.BaseView() {Me.TabbedView})
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.ActAsDropDown = True
        Me.BarButtonItem8.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem8.Caption = "&Clienti"
        Me.BarButtonItem8.Glyph = CType(resources.GetObject("BarButtonItem8.Glyph"), System.Drawing.Image)
        Me.BarButtonItem8.Id = 1
        Me.BarButtonItem8.LargeGlyph = CType(resources.GetObject("BarButtonItem8.LargeGlyph"), System.Drawing.Image)
        Me.BarButtonItem8.Name = "BarButtonItem8"
        Me.BarButtonItem8.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'ribOpzioni
        '
        Me.ribOpzioni.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgOpzioni})
        Me.ribOpzioni.Name = "ribOpzioni"
        Me.ribOpzioni.Text = "Opzioni"
        '
        'rpgOpzioni
        '
        Me.rpgOpzioni.ItemLinks.Add(Me.btnAutorizzazioniUtenti)
        Me.rpgOpzioni.ItemLinks.Add(Me.btnGestioneStampe)
        Me.rpgOpzioni.ItemLinks.Add(Me.btnTeleaggiornamento)
        Me.rpgOpzioni.ItemLinks.Add(Me.btnServer)
        Me.rpgOpzioni.ItemLinks.Add(Me.btnInfo)
        Me.rpgOpzioni.ItemLinks.Add(Me.btnOptionInvioReport)
        Me.rpgOpzioni.ItemLinks.Add(Me.btnSincSigleNormative)
        Me.rpgOpzioni.ItemLinks.Add(Me.btnDuplicaListini)
        Me.rpgOpzioni.Name = "rpgOpzioni"
        Me.rpgOpzioni.Text = "Opzioni"
        '
        'btnAutorizzazioniUtenti
        '
        Me.btnAutorizzazioniUtenti.Caption = "Autorizzazioni Utenti"
        Me.btnAutorizzazioniUtenti.Glyph = CType(resources.GetObject("btnAutorizzazioniUtenti.Glyph"), System.Drawing.Image)
        Me.btnAutorizzazioniUtenti.Id = 24
        Me.btnAutorizzazioniUtenti.Name = "btnAutorizzazioniUtenti"
        Me.btnAutorizzazioniUtenti.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnGestioneStampe
        '
        Me.btnGestioneStampe.Caption = "Gestione &Stampe"
        Me.btnGestioneStampe.Glyph = CType(resources.GetObject("btnGestioneStampe.Glyph"), System.Drawing.Image)
        Me.btnGestioneStampe.Id = 43
        Me.btnGestioneStampe.Name = "btnGestioneStampe"
        Me.btnGestioneStampe.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTeleaggiornamento
        '
        Me.btnTeleaggiornamento.Caption = "&Aggiornamento"
        Me.btnTeleaggiornamento.Glyph = CType(resources.GetObject("btnTeleaggiornamento.Glyph"), System.Drawing.Image)
        Me.btnTeleaggiornamento.Id = 15
        Me.btnTeleaggiornamento.Name = "btnTeleaggiornamento"
        Me.btnTeleaggiornamento.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnServer
        '
        Me.btnServer.Caption = "Impostazioni &Server"
        Me.btnServer.Glyph = CType(resources.GetObject("btnServer.Glyph"), System.Drawing.Image)
        Me.btnServer.Id = 17
        Me.btnServer.Name = "btnServer"
        Me.btnServer.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnInfo
        '
        Me.btnInfo.Caption = "&Informazioni"
        Me.btnInfo.Glyph = CType(resources.GetObject("btnInfo.Glyph"), System.Drawing.Image)
        Me.btnInfo.Id = 16
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnOptionInvioReport
        '
        Me.btnOptionInvioReport.Caption = "Invio Report Vernici"
        Me.btnOptionInvioReport.Glyph = CType(resources.GetObject("btnOptionInvioReport.Glyph"), System.Drawing.Image)
        Me.btnOptionInvioReport.Id = 46
        Me.btnOptionInvioReport.LargeGlyph = CType(resources.GetObject("btnOptionInvioReport.LargeGlyph"), System.Drawing.Image)
        Me.btnOptionInvioReport.Name = "btnOptionInvioReport"
        '
        'btnSincSigleNormative
        '
        Me.btnSincSigleNormative.Caption = "Sinc Sigle Normative"
        Me.btnSincSigleNormative.Glyph = CType(resources.GetObject("btnSincSigleNormative.Glyph"), System.Drawing.Image)
        Me.btnSincSigleNormative.Id = 49
        Me.btnSincSigleNormative.LargeGlyph = CType(resources.GetObject("btnSincSigleNormative.LargeGlyph"), System.Drawing.Image)
        Me.btnSincSigleNormative.Name = "btnSincSigleNormative"
        '
        'btnDuplicaListini
        '
        Me.btnDuplicaListini.Caption = "Duplica Listini Dranerix"
        Me.btnDuplicaListini.Glyph = CType(resources.GetObject("btnDuplicaListini.Glyph"), System.Drawing.Image)
        Me.btnDuplicaListini.Id = 52
        Me.btnDuplicaListini.LargeGlyph = CType(resources.GetObject("btnDuplicaListini.LargeGlyph"), System.Drawing.Image)
        Me.btnDuplicaListini.Name = "btnDuplicaListini"
        Me.btnDuplicaListini.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'ribStatistiche
        '
        Me.ribStatistiche.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1})
        Me.ribStatistiche.Name = "ribStatistiche"
        Me.ribStatistiche.Text = "Statistiche"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatAccettazioni)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatVernice)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatLavorazioni)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatLavorazioniGroup)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatLavorazioniEsterne)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatSpedizioni)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatFatturazione)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatDelta)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatLT)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatRitardiMS)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatRitardiAccettazioni)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatTestDurometro)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatNonConformità)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatOfferte)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnStatPartnumber)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnLavorazioni2021)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.btnExportFatture)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Statistiche"
        '
        'btnStatAccettazioni
        '
        Me.btnStatAccettazioni.Caption = "Accettazioni"
        Me.btnStatAccettazioni.Glyph = CType(resources.GetObject("btnStatAccettazioni.Glyph"), System.Drawing.Image)
        Me.btnStatAccettazioni.Id = 2
        Me.btnStatAccettazioni.Name = "btnStatAccettazioni"
        Me.btnStatAccettazioni.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatVernice
        '
        Me.btnStatVernice.Caption = "Vernice"
        Me.btnStatVernice.Glyph = CType(resources.GetObject("btnStatVernice.Glyph"), System.Drawing.Image)
        Me.btnStatVernice.Id = 3
        Me.btnStatVernice.Name = "btnStatVernice"
        Me.btnStatVernice.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatLavorazioni
        '
        Me.btnStatLavorazioni.Caption = "Lavorazioni"
        Me.btnStatLavorazioni.Glyph = CType(resources.GetObject("btnStatLavorazioni.Glyph"), System.Drawing.Image)
        Me.btnStatLavorazioni.Id = 4
        Me.btnStatLavorazioni.Name = "btnStatLavorazioni"
        Me.btnStatLavorazioni.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatLavorazioniGroup
        '
        Me.btnStatLavorazioniGroup.Caption = "Lavorazioni Group"
        Me.btnStatLavorazioniGroup.Glyph = CType(resources.GetObject("btnStatLavorazioniGroup.Glyph"), System.Drawing.Image)
        Me.btnStatLavorazioniGroup.Id = 5
        Me.btnStatLavorazioniGroup.Name = "btnStatLavorazioniGroup"
        Me.btnStatLavorazioniGroup.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        Me.btnStatLavorazioniGroup.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnStatLavorazioniEsterne
        '
        Me.btnStatLavorazioniEsterne.Caption = "Lavorazioni Esterne"
        Me.btnStatLavorazioniEsterne.Glyph = CType(resources.GetObject("btnStatLavorazioniEsterne.Glyph"), System.Drawing.Image)
        Me.btnStatLavorazioniEsterne.Id = 23
        Me.btnStatLavorazioniEsterne.Name = "btnStatLavorazioniEsterne"
        Me.btnStatLavorazioniEsterne.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatSpedizioni
        '
        Me.btnStatSpedizioni.Caption = "Spedizioni"
        Me.btnStatSpedizioni.Glyph = CType(resources.GetObject("btnStatSpedizioni.Glyph"), System.Drawing.Image)
        Me.btnStatSpedizioni.Id = 42
        Me.btnStatSpedizioni.Name = "btnStatSpedizioni"
        Me.btnStatSpedizioni.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatFatturazione
        '
        Me.btnStatFatturazione.Caption = "Fatturazione"
        Me.btnStatFatturazione.Glyph = CType(resources.GetObject("btnStatFatturazione.Glyph"), System.Drawing.Image)
        Me.btnStatFatturazione.Id = 6
        Me.btnStatFatturazione.Name = "btnStatFatturazione"
        Me.btnStatFatturazione.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatDelta
        '
        Me.btnStatDelta.Caption = "Delta"
        Me.btnStatDelta.Glyph = CType(resources.GetObject("btnStatDelta.Glyph"), System.Drawing.Image)
        Me.btnStatDelta.Id = 7
        Me.btnStatDelta.Name = "btnStatDelta"
        Me.btnStatDelta.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatLT
        '
        Me.btnStatLT.Caption = "Lead time"
        Me.btnStatLT.Glyph = CType(resources.GetObject("btnStatLT.Glyph"), System.Drawing.Image)
        Me.btnStatLT.Id = 8
        Me.btnStatLT.Name = "btnStatLT"
        Me.btnStatLT.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatRitardiMS
        '
        Me.btnStatRitardiMS.Caption = "Ritardi Belralio"
        Me.btnStatRitardiMS.Glyph = CType(resources.GetObject("btnStatRitardiMS.Glyph"), System.Drawing.Image)
        Me.btnStatRitardiMS.Id = 9
        Me.btnStatRitardiMS.Name = "btnStatRitardiMS"
        Me.btnStatRitardiMS.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatRitardiAccettazioni
        '
        Me.btnStatRitardiAccettazioni.Caption = "Ritardi Accettazioni"
        Me.btnStatRitardiAccettazioni.Glyph = CType(resources.GetObject("btnStatRitardiAccettazioni.Glyph"), System.Drawing.Image)
        Me.btnStatRitardiAccettazioni.Id = 10
        Me.btnStatRitardiAccettazioni.Name = "btnStatRitardiAccettazioni"
        Me.btnStatRitardiAccettazioni.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatTestDurometro
        '
        Me.btnStatTestDurometro.Caption = "Durometro"
        Me.btnStatTestDurometro.Glyph = CType(resources.GetObject("btnStatTestDurometro.Glyph"), System.Drawing.Image)
        Me.btnStatTestDurometro.Id = 20
        Me.btnStatTestDurometro.Name = "btnStatTestDurometro"
        Me.btnStatTestDurometro.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatNonConformità
        '
        Me.btnStatNonConformità.Caption = "&Non Conformità"
        Me.btnStatNonConformità.Glyph = CType(resources.GetObject("btnStatNonConformità.Glyph"), System.Drawing.Image)
        Me.btnStatNonConformità.Id = 21
        Me.btnStatNonConformità.Name = "btnStatNonConformità"
        Me.btnStatNonConformità.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatOfferte
        '
        Me.btnStatOfferte.Caption = "Offerte"
        Me.btnStatOfferte.Glyph = CType(resources.GetObject("btnStatOfferte.Glyph"), System.Drawing.Image)
        Me.btnStatOfferte.Id = 38
        Me.btnStatOfferte.LargeGlyph = CType(resources.GetObject("btnStatOfferte.LargeGlyph"), System.Drawing.Image)
        Me.btnStatOfferte.Name = "btnStatOfferte"
        '
        'btnStatPartnumber
        '
        Me.btnStatPartnumber.Caption = "Partnumber"
        Me.btnStatPartnumber.Glyph = CType(resources.GetObject("btnStatPartnumber.Glyph"), System.Drawing.Image)
        Me.btnStatPartnumber.Id = 40
        Me.btnStatPartnumber.Name = "btnStatPartnumber"
        Me.btnStatPartnumber.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnLavorazioni2021
        '
        Me.btnLavorazioni2021.Caption = "Dettaglio Avanzamento"
        Me.btnLavorazioni2021.Glyph = CType(resources.GetObject("btnLavorazioni2021.Glyph"), System.Drawing.Image)
        Me.btnLavorazioni2021.Id = 50
        Me.btnLavorazioni2021.LargeGlyph = CType(resources.GetObject("btnLavorazioni2021.LargeGlyph"), System.Drawing.Image)
        Me.btnLavorazioni2021.Name = "btnLavorazioni2021"
        '
        'ribTabelle
        '
        Me.ribTabelle.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ribbonPageGroupTabelle})
        Me.ribTabelle.Name = "ribTabelle"
        Me.ribTabelle.Text = "Tabelle"
        '
        'ribbonPageGroupTabelle
        '
        Me.ribbonPageGroupTabelle.AllowTextClipping = False
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabUtenti)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabCollaudatori)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabComuni)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabIva)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabPagamenti)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabSpedizioni)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabOfferta)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabClientiPrincipali)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabDicitureOfferte)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabDicitureFatture)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabProgrammi)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabTipoReso)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabTipoParti)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabUnitaMisura)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabCausaliRitLav)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabVettori)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabCatPartnumber)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabCatMateriali)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabCausaliCarMag)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabCausaliScaMag)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabDepositiMag)
        Me.ribbonPageGroupTabelle.ItemLinks.Add(Me.btnTabRepartiLavorazione)
        Me.ribbonPageGroupTabelle.Name = "ribbonPageGroupTabelle"
        Me.ribbonPageGroupTabelle.ShowCaptionButton = False
        Me.ribbonPageGroupTabelle.Text = "Tabelle"
        '
        'btnTabUtenti
        '
        Me.btnTabUtenti.Caption = "Utenti"
        Me.btnTabUtenti.Glyph = CType(resources.GetObject("btnTabUtenti.Glyph"), System.Drawing.Image)
        Me.btnTabUtenti.Id = 18
        Me.btnTabUtenti.Name = "btnTabUtenti"
        Me.btnTabUtenti.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabCollaudatori
        '
        Me.btnTabCollaudatori.Caption = "&Collaudatori"
        Me.btnTabCollaudatori.Glyph = CType(resources.GetObject("btnTabCollaudatori.Glyph"), System.Drawing.Image)
        Me.btnTabCollaudatori.Id = 25
        Me.btnTabCollaudatori.Name = "btnTabCollaudatori"
        Me.btnTabCollaudatori.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabComuni
        '
        Me.btnTabComuni.Caption = "&Comuni"
        Me.btnTabComuni.Glyph = CType(resources.GetObject("btnTabComuni.Glyph"), System.Drawing.Image)
        Me.btnTabComuni.Id = 2
        Me.btnTabComuni.LargeGlyph = CType(resources.GetObject("btnTabComuni.LargeGlyph"), System.Drawing.Image)
        Me.btnTabComuni.Name = "btnTabComuni"
        Me.btnTabComuni.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnTabIva
        '
        Me.btnTabIva.Caption = "Iva"
        Me.btnTabIva.Glyph = CType(resources.GetObject("btnTabIva.Glyph"), System.Drawing.Image)
        Me.btnTabIva.Id = 16
        Me.btnTabIva.Name = "btnTabIva"
        Me.btnTabIva.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabPagamenti
        '
        Me.btnTabPagamenti.Caption = "Pagamenti"
        Me.btnTabPagamenti.Glyph = CType(resources.GetObject("btnTabPagamenti.Glyph"), System.Drawing.Image)
        Me.btnTabPagamenti.Id = 17
        Me.btnTabPagamenti.LargeGlyph = CType(resources.GetObject("btnTabPagamenti.LargeGlyph"), System.Drawing.Image)
        Me.btnTabPagamenti.Name = "btnTabPagamenti"
        '
        'btnTabSpedizioni
        '
        Me.btnTabSpedizioni.Caption = "Causali" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Spedizioni"
        Me.btnTabSpedizioni.Glyph = CType(resources.GetObject("btnTabSpedizioni.Glyph"), System.Drawing.Image)
        Me.btnTabSpedizioni.Id = 18
        Me.btnTabSpedizioni.Name = "btnTabSpedizioni"
        Me.btnTabSpedizioni.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabOfferta
        '
        Me.btnTabOfferta.Caption = "Condizioni " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Offerta"
        Me.btnTabOfferta.Glyph = CType(resources.GetObject("btnTabOfferta.Glyph"), System.Drawing.Image)
        Me.btnTabOfferta.Id = 19
        Me.btnTabOfferta.LargeGlyph = CType(resources.GetObject("btnTabOfferta.LargeGlyph"), System.Drawing.Image)
        Me.btnTabOfferta.Name = "btnTabOfferta"
        Me.btnTabOfferta.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabClientiPrincipali
        '
        Me.btnTabClientiPrincipali.Caption = "Clienti" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Principali"
        Me.btnTabClientiPrincipali.Glyph = CType(resources.GetObject("btnTabClientiPrincipali.Glyph"), System.Drawing.Image)
        Me.btnTabClientiPrincipali.Id = 20
        Me.btnTabClientiPrincipali.LargeGlyph = CType(resources.GetObject("btnTabClientiPrincipali.LargeGlyph"), System.Drawing.Image)
        Me.btnTabClientiPrincipali.Name = "btnTabClientiPrincipali"
        Me.btnTabClientiPrincipali.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabDicitureOfferte
        '
        Me.btnTabDicitureOfferte.Caption = "Diciture" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Offerte"
        Me.btnTabDicitureOfferte.Glyph = CType(resources.GetObject("btnTabDicitureOfferte.Glyph"), System.Drawing.Image)
        Me.btnTabDicitureOfferte.Id = 21
        Me.btnTabDicitureOfferte.Name = "btnTabDicitureOfferte"
        Me.btnTabDicitureOfferte.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabDicitureFatture
        '
        Me.btnTabDicitureFatture.Caption = "Diciture" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fatture"
        Me.btnTabDicitureFatture.Glyph = CType(resources.GetObject("btnTabDicitureFatture.Glyph"), System.Drawing.Image)
        Me.btnTabDicitureFatture.Id = 22
        Me.btnTabDicitureFatture.Name = "btnTabDicitureFatture"
        Me.btnTabDicitureFatture.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabProgrammi
        '
        Me.btnTabProgrammi.Caption = "Programmi"
        Me.btnTabProgrammi.Glyph = CType(resources.GetObject("btnTabProgrammi.Glyph"), System.Drawing.Image)
        Me.btnTabProgrammi.Id = 23
        Me.btnTabProgrammi.Name = "btnTabProgrammi"
        Me.btnTabProgrammi.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabTipoReso
        '
        Me.btnTabTipoReso.Caption = "Tipo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reso"
        Me.btnTabTipoReso.Glyph = CType(resources.GetObject("btnTabTipoReso.Glyph"), System.Drawing.Image)
        Me.btnTabTipoReso.Id = 24
        Me.btnTabTipoReso.Name = "btnTabTipoReso"
        Me.btnTabTipoReso.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabTipoParti
        '
        Me.btnTabTipoParti.Caption = "Tipo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Parti"
        Me.btnTabTipoParti.Glyph = CType(resources.GetObject("btnTabTipoParti.Glyph"), System.Drawing.Image)
        Me.btnTabTipoParti.Id = 25
        Me.btnTabTipoParti.Name = "btnTabTipoParti"
        Me.btnTabTipoParti.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabUnitaMisura
        '
        Me.btnTabUnitaMisura.Caption = "Unità" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di Misura"
        Me.btnTabUnitaMisura.Glyph = CType(resources.GetObject("btnTabUnitaMisura.Glyph"), System.Drawing.Image)
        Me.btnTabUnitaMisura.Id = 26
        Me.btnTabUnitaMisura.Name = "btnTabUnitaMisura"
        Me.btnTabUnitaMisura.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabCausaliRitLav
        '
        Me.btnTabCausaliRitLav.Caption = "Causali Ritardi " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lavorazioni"
        Me.btnTabCausaliRitLav.Glyph = CType(resources.GetObject("btnTabCausaliRitLav.Glyph"), System.Drawing.Image)
        Me.btnTabCausaliRitLav.Id = 27
        Me.btnTabCausaliRitLav.Name = "btnTabCausaliRitLav"
        Me.btnTabCausaliRitLav.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabVettori
        '
        Me.btnTabVettori.Caption = "Vettori"
        Me.btnTabVettori.Glyph = CType(resources.GetObject("btnTabVettori.Glyph"), System.Drawing.Image)
        Me.btnTabVettori.Id = 28
        Me.btnTabVettori.Name = "btnTabVettori"
        Me.btnTabVettori.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabCatPartnumber
        '
        Me.btnTabCatPartnumber.Caption = "Categoria" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Partnumber"
        Me.btnTabCatPartnumber.Glyph = CType(resources.GetObject("btnTabCatPartnumber.Glyph"), System.Drawing.Image)
        Me.btnTabCatPartnumber.Id = 32
        Me.btnTabCatPartnumber.Name = "btnTabCatPartnumber"
        Me.btnTabCatPartnumber.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTabCatMateriali
        '
        Me.btnTabCatMateriali.Caption = "Categoria Materiali"
        Me.btnTabCatMateriali.Glyph = CType(resources.GetObject("btnTabCatMateriali.Glyph"), System.Drawing.Image)
        Me.btnTabCatMateriali.Id = 33
        Me.btnTabCatMateriali.LargeGlyph = CType(resources.GetObject("btnTabCatMateriali.LargeGlyph"), System.Drawing.Image)
        Me.btnTabCatMateriali.Name = "btnTabCatMateriali"
        '
        'btnTabCausaliCarMag
        '
        Me.btnTabCausaliCarMag.Caption = "Causali Carico Magazzino"
        Me.btnTabCausaliCarMag.Glyph = CType(resources.GetObject("btnTabCausaliCarMag.Glyph"), System.Drawing.Image)
        Me.btnTabCausaliCarMag.Id = 34
        Me.btnTabCausaliCarMag.LargeGlyph = CType(resources.GetObject("btnTabCausaliCarMag.LargeGlyph"), System.Drawing.Image)
        Me.btnTabCausaliCarMag.Name = "btnTabCausaliCarMag"
        '
        'btnTabCausaliScaMag
        '
        Me.btnTabCausaliScaMag.Caption = "Causali Scarico Magazzino"
        Me.btnTabCausaliScaMag.Glyph = CType(resources.GetObject("btnTabCausaliScaMag.Glyph"), System.Drawing.Image)
        Me.btnTabCausaliScaMag.Id = 37
        Me.btnTabCausaliScaMag.LargeGlyph = CType(resources.GetObject("btnTabCausaliScaMag.LargeGlyph"), System.Drawing.Image)
        Me.btnTabCausaliScaMag.Name = "btnTabCausaliScaMag"
        '
        'btnTabDepositiMag
        '
        Me.btnTabDepositiMag.Caption = "Depositi Magazzino"
        Me.btnTabDepositiMag.Glyph = CType(resources.GetObject("btnTabDepositiMag.Glyph"), System.Drawing.Image)
        Me.btnTabDepositiMag.Id = 36
        Me.btnTabDepositiMag.LargeGlyph = CType(resources.GetObject("btnTabDepositiMag.LargeGlyph"), System.Drawing.Image)
        Me.btnTabDepositiMag.Name = "btnTabDepositiMag"
        '
        'btnTabRepartiLavorazione
        '
        Me.btnTabRepartiLavorazione.Caption = "Reparti Lavorazioni"
        Me.btnTabRepartiLavorazione.Glyph = CType(resources.GetObject("btnTabRepartiLavorazione.Glyph"), System.Drawing.Image)
        Me.btnTabRepartiLavorazione.Id = 43
        Me.btnTabRepartiLavorazione.Name = "btnTabRepartiLavorazione"
        Me.btnTabRepartiLavorazione.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'ribFornitori
        '
        Me.ribFornitori.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ribbonPageGroupFornitori})
        Me.ribFornitori.Name = "ribFornitori"
        Me.ribFornitori.Text = "Fornitori"
        '
        'ribbonPageGroupFornitori
        '
        Me.ribbonPageGroupFornitori.AllowTextClipping = False
        Me.ribbonPageGroupFornitori.Glyph = CType(resources.GetObject("ribbonPageGroupFornitori.Glyph"), System.Drawing.Image)
        Me.ribbonPageGroupFornitori.ItemLinks.Add(Me.btnFornitoriAnagrafica)
        Me.ribbonPageGroupFornitori.ItemLinks.Add(Me.btnOrdineFornitore)
        Me.ribbonPageGroupFornitori.ItemLinks.Add(Me.btnSpedizioniCT)
        Me.ribbonPageGroupFornitori.ItemLinks.Add(Me.btnRicezioniCT)
        Me.ribbonPageGroupFornitori.Name = "ribbonPageGroupFornitori"
        Me.ribbonPageGroupFornitori.ShowCaptionButton = False
        Me.ribbonPageGroupFornitori.Text = "Fornitori"
        '
        'btnFornitoriAnagrafica
        '
        Me.btnFornitoriAnagrafica.Caption = "Anagrafica"
        Me.btnFornitoriAnagrafica.Glyph = CType(resources.GetObject("btnFornitoriAnagrafica.Glyph"), System.Drawing.Image)
        Me.btnFornitoriAnagrafica.Id = 15
        Me.btnFornitoriAnagrafica.Name = "btnFornitoriAnagrafica"
        Me.btnFornitoriAnagrafica.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnOrdineFornitore
        '
        Me.btnOrdineFornitore.Caption = "Ordini"
        Me.btnOrdineFornitore.Glyph = CType(resources.GetObject("btnOrdineFornitore.Glyph"), System.Drawing.Image)
        Me.btnOrdineFornitore.Id = 41
        Me.btnOrdineFornitore.Name = "btnOrdineFornitore"
        Me.btnOrdineFornitore.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnSpedizioniCT
        '
        Me.btnSpedizioniCT.Caption = "Spedizioni Conto terzi"
        Me.btnSpedizioniCT.Glyph = CType(resources.GetObject("btnSpedizioniCT.Glyph"), System.Drawing.Image)
        Me.btnSpedizioniCT.Id = 12
        Me.btnSpedizioniCT.Name = "btnSpedizioniCT"
        Me.btnSpedizioniCT.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnRicezioniCT
        '
        Me.btnRicezioniCT.Caption = "Ricezioni Conto Terzi"
        Me.btnRicezioniCT.Glyph = CType(resources.GetObject("btnRicezioniCT.Glyph"), System.Drawing.Image)
        Me.btnRicezioniCT.Id = 13
        Me.btnRicezioniCT.Name = "btnRicezioniCT"
        Me.btnRicezioniCT.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'ribClienti
        '
        Me.ribClienti.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ribbonPageGroupClienti})
        Me.ribClienti.Name = "ribClienti"
        Me.ribClienti.Text = "Clienti"
        '
        'ribbonPageGroupClienti
        '
        Me.ribbonPageGroupClienti.AllowTextClipping = False
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnClienteRicerca)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnOfferte)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnOrdini)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnAccettazione)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnLavorazioni)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnTestReport)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnLavorazioniDivise)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnSpedizioni)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnSpedizioniCCO)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnDDTdaFatturare)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnFattureVendita)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnNoteCredito)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnNoteDebito)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnScadenziario)
        Me.ribbonPageGroupClienti.ItemLinks.Add(Me.btnFatturaElettronica)
        Me.ribbonPageGroupClienti.Name = "ribbonPageGroupClienti"
        Me.ribbonPageGroupClienti.ShowCaptionButton = False
        Me.ribbonPageGroupClienti.Text = "Clienti"
        '
        'btnClienteRicerca
        '
        Me.btnClienteRicerca.Caption = "&Anagrafica"
        Me.btnClienteRicerca.Glyph = CType(resources.GetObject("btnClienteRicerca.Glyph"), System.Drawing.Image)
        Me.btnClienteRicerca.Id = 6
        Me.btnClienteRicerca.Name = "btnClienteRicerca"
        Me.btnClienteRicerca.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnOfferte
        '
        Me.btnOfferte.Caption = "&Offerte"
        Me.btnOfferte.Glyph = CType(resources.GetObject("btnOfferte.Glyph"), System.Drawing.Image)
        Me.btnOfferte.Id = 7
        Me.btnOfferte.Name = "btnOfferte"
        Me.btnOfferte.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnOrdini
        '
        Me.btnOrdini.Caption = "Ordini"
        Me.btnOrdini.Glyph = CType(resources.GetObject("btnOrdini.Glyph"), System.Drawing.Image)
        Me.btnOrdini.Id = 8
        Me.btnOrdini.Name = "btnOrdini"
        Me.btnOrdini.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnAccettazione
        '
        Me.btnAccettazione.Caption = "Accettazioni"
        Me.btnAccettazione.Glyph = CType(resources.GetObject("btnAccettazione.Glyph"), System.Drawing.Image)
        Me.btnAccettazione.Id = 42
        Me.btnAccettazione.LargeGlyph = CType(resources.GetObject("btnAccettazione.LargeGlyph"), System.Drawing.Image)
        Me.btnAccettazione.Name = "btnAccettazione"
        '
        'btnLavorazioni
        '
        Me.btnLavorazioni.Caption = "Lavorazioni"
        Me.btnLavorazioni.Glyph = CType(resources.GetObject("btnLavorazioni.Glyph"), System.Drawing.Image)
        Me.btnLavorazioni.Id = 13
        Me.btnLavorazioni.Name = "btnLavorazioni"
        Me.btnLavorazioni.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnTestReport
        '
        Me.btnTestReport.Caption = "Test Report"
        Me.btnTestReport.Glyph = CType(resources.GetObject("btnTestReport.Glyph"), System.Drawing.Image)
        Me.btnTestReport.Id = 39
        Me.btnTestReport.Name = "btnTestReport"
        Me.btnTestReport.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnLavorazioniDivise
        '
        Me.btnLavorazioniDivise.Caption = "Lavorazioni &Divise"
        Me.btnLavorazioniDivise.Glyph = CType(resources.GetObject("btnLavorazioniDivise.Glyph"), System.Drawing.Image)
        Me.btnLavorazioniDivise.Id = 22
        Me.btnLavorazioniDivise.Name = "btnLavorazioniDivise"
        Me.btnLavorazioniDivise.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnSpedizioni
        '
        Me.btnSpedizioni.Caption = "Spedizioni"
        Me.btnSpedizioni.Glyph = CType(resources.GetObject("btnSpedizioni.Glyph"), System.Drawing.Image)
        Me.btnSpedizioni.Id = 9
        Me.btnSpedizioni.Name = "btnSpedizioni"
        Me.btnSpedizioni.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnSpedizioniCCO
        '
        Me.btnSpedizioniCCO.Caption = "SpedizioniCCO"
        Me.btnSpedizioniCCO.Glyph = CType(resources.GetObject("btnSpedizioniCCO.Glyph"), System.Drawing.Image)
        Me.btnSpedizioniCCO.Id = 41
        Me.btnSpedizioniCCO.LargeGlyph = CType(resources.GetObject("btnSpedizioniCCO.LargeGlyph"), System.Drawing.Image)
        Me.btnSpedizioniCCO.Name = "btnSpedizioniCCO"
        '
        'btnDDTdaFatturare
        '
        Me.btnDDTdaFatturare.Caption = "DDT da Fatturare"
        Me.btnDDTdaFatturare.Glyph = CType(resources.GetObject("btnDDTdaFatturare.Glyph"), System.Drawing.Image)
        Me.btnDDTdaFatturare.Id = 14
        Me.btnDDTdaFatturare.LargeGlyph = CType(resources.GetObject("btnDDTdaFatturare.LargeGlyph"), System.Drawing.Image)
        Me.btnDDTdaFatturare.Name = "btnDDTdaFatturare"
        Me.btnDDTdaFatturare.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnFattureVendita
        '
        Me.btnFattureVendita.Caption = "Fatture"
        Me.btnFattureVendita.Glyph = CType(resources.GetObject("btnFattureVendita.Glyph"), System.Drawing.Image)
        Me.btnFattureVendita.Id = 10
        Me.btnFattureVendita.Name = "btnFattureVendita"
        Me.btnFattureVendita.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnNoteCredito
        '
        Me.btnNoteCredito.Caption = "Note Credito"
        Me.btnNoteCredito.Glyph = CType(resources.GetObject("btnNoteCredito.Glyph"), System.Drawing.Image)
        Me.btnNoteCredito.Id = 11
        Me.btnNoteCredito.Name = "btnNoteCredito"
        Me.btnNoteCredito.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnNoteDebito
        '
        Me.btnNoteDebito.Caption = "Note Debito"
        Me.btnNoteDebito.Glyph = CType(resources.GetObject("btnNoteDebito.Glyph"), System.Drawing.Image)
        Me.btnNoteDebito.Id = 11
        Me.btnNoteDebito.Name = "btnNoteDebito"
        Me.btnNoteDebito.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnScadenziario
        '
        Me.btnScadenziario.Caption = "Scadenziario"
        Me.btnScadenziario.Glyph = CType(resources.GetObject("btnScadenziario.Glyph"), System.Drawing.Image)
        Me.btnScadenziario.Id = 12
        Me.btnScadenziario.Name = "btnScadenziario"
        Me.btnScadenziario.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        Me.btnScadenziario.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btnFatturaElettronica
        '
        Me.btnFatturaElettronica.Caption = "Fattura Elettronica"
        Me.btnFatturaElettronica.Glyph = CType(resources.GetObject("btnFatturaElettronica.Glyph"), System.Drawing.Image)
        Me.btnFatturaElettronica.Id = 44
        Me.btnFatturaElettronica.LargeGlyph = CType(resources.GetObject("btnFatturaElettronica.LargeGlyph"), System.Drawing.Image)
        Me.btnFatturaElettronica.Name = "btnFatturaElettronica"
        '
        'ribMagazzino
        '
        Me.ribMagazzino.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ribbonPageGroupAnagrafiche, Me.ribbonPageGroupMagazzino})
        Me.ribMagazzino.Name = "ribMagazzino"
        Me.ribMagazzino.Text = "Magazzino"
        '
        'ribbonPageGroupAnagrafiche
        '
        Me.ribbonPageGroupAnagrafiche.ItemLinks.Add(Me.btnTabellaVernici)
        Me.ribbonPageGroupAnagrafiche.ItemLinks.Add(Me.btnGruppiNormative)
        Me.ribbonPageGroupAnagrafiche.ItemLinks.Add(Me.btnNormative)
        Me.ribbonPageGroupAnagrafiche.ItemLinks.Add(Me.btnCategoriePartNumber)
        Me.ribbonPageGroupAnagrafiche.ItemLinks.Add(Me.btnGestionePartNumber)
        Me.ribbonPageGroupAnagrafiche.Name = "ribbonPageGroupAnagrafiche"
        Me.ribbonPageGroupAnagrafiche.Text = "Anagrafiche"
        '
        'btnTabellaVernici
        '
        Me.btnTabellaVernici.Caption = "Tabella Vernici"
        Me.btnTabellaVernici.Glyph = CType(resources.GetObject("btnTabellaVernici.Glyph"), System.Drawing.Image)
        Me.btnTabellaVernici.Id = 19
        Me.btnTabellaVernici.Name = "btnTabellaVernici"
        Me.btnTabellaVernici.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnGruppiNormative
        '
        Me.btnGruppiNormative.Caption = "Gruppi Normative"
        Me.btnGruppiNormative.Glyph = CType(resources.GetObject("btnGruppiNormative.Glyph"), System.Drawing.Image)
        Me.btnGruppiNormative.Id = 40
        Me.btnGruppiNormative.Name = "btnGruppiNormative"
        Me.btnGruppiNormative.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnNormative
        '
        Me.btnNormative.Caption = "Normative"
        Me.btnNormative.Glyph = CType(resources.GetObject("btnNormative.Glyph"), System.Drawing.Image)
        Me.btnNormative.Id = 39
        Me.btnNormative.Name = "btnNormative"
        Me.btnNormative.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnCategoriePartNumber
        '
        Me.btnCategoriePartNumber.Caption = "Categorie Part Number"
        Me.btnCategoriePartNumber.Glyph = CType(resources.GetObject("btnCategoriePartNumber.Glyph"), System.Drawing.Image)
        Me.btnCategoriePartNumber.Id = 38
        Me.btnCategoriePartNumber.Name = "btnCategoriePartNumber"
        Me.btnCategoriePartNumber.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnGestionePartNumber
        '
        Me.btnGestionePartNumber.Caption = "PartNumber"
        Me.btnGestionePartNumber.Glyph = CType(resources.GetObject("btnGestionePartNumber.Glyph"), System.Drawing.Image)
        Me.btnGestionePartNumber.Id = 37
        Me.btnGestionePartNumber.Name = "btnGestionePartNumber"
        Me.btnGestionePartNumber.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'ribbonPageGroupMagazzino
        '
        Me.ribbonPageGroupMagazzino.ItemLinks.Add(Me.btnArticoli)
        Me.ribbonPageGroupMagazzino.ItemLinks.Add(Me.btnCaricoMagazzino)
        Me.ribbonPageGroupMagazzino.ItemLinks.Add(Me.btnScaricoMagazzino)
        Me.ribbonPageGroupMagazzino.ItemLinks.Add(Me.btnAllineamentoMagazzino)
        Me.ribbonPageGroupMagazzino.ItemLinks.Add(Me.btnMovimentiMagazzino)
        Me.ribbonPageGroupMagazzino.ItemLinks.Add(Me.btnInventarioMagazzino)
        Me.ribbonPageGroupMagazzino.ItemLinks.Add(Me.btnStrumenti)
        Me.ribbonPageGroupMagazzino.ItemLinks.Add(Me.btnReportVernici)
        Me.ribbonPageGroupMagazzino.Name = "ribbonPageGroupMagazzino"
        Me.ribbonPageGroupMagazzino.Text = "Magazzino"
        '
        'btnArticoli
        '
        Me.btnArticoli.Caption = "&Materiali"
        Me.btnArticoli.Glyph = CType(resources.GetObject("btnArticoli.Glyph"), System.Drawing.Image)
        Me.btnArticoli.Id = 26
        Me.btnArticoli.Name = "btnArticoli"
        Me.btnArticoli.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnCaricoMagazzino
        '
        Me.btnCaricoMagazzino.Caption = "Carico"
        Me.btnCaricoMagazzino.Glyph = CType(resources.GetObject("btnCaricoMagazzino.Glyph"), System.Drawing.Image)
        Me.btnCaricoMagazzino.Id = 27
        Me.btnCaricoMagazzino.Name = "btnCaricoMagazzino"
        Me.btnCaricoMagazzino.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnScaricoMagazzino
        '
        Me.btnScaricoMagazzino.Caption = "Scarico"
        Me.btnScaricoMagazzino.Glyph = CType(resources.GetObject("btnScaricoMagazzino.Glyph"), System.Drawing.Image)
        Me.btnScaricoMagazzino.Id = 28
        Me.btnScaricoMagazzino.Name = "btnScaricoMagazzino"
        Me.btnScaricoMagazzino.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnAllineamentoMagazzino
        '
        Me.btnAllineamentoMagazzino.Caption = "Allineamento"
        Me.btnAllineamentoMagazzino.Glyph = CType(resources.GetObject("btnAllineamentoMagazzino.Glyph"), System.Drawing.Image)
        Me.btnAllineamentoMagazzino.Id = 29
        Me.btnAllineamentoMagazzino.Name = "btnAllineamentoMagazzino"
        Me.btnAllineamentoMagazzino.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnMovimentiMagazzino
        '
        Me.btnMovimentiMagazzino.Caption = "Movimenti"
        Me.btnMovimentiMagazzino.Glyph = CType(resources.GetObject("btnMovimentiMagazzino.Glyph"), System.Drawing.Image)
        Me.btnMovimentiMagazzino.Id = 30
        Me.btnMovimentiMagazzino.Name = "btnMovimentiMagazzino"
        Me.btnMovimentiMagazzino.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnInventarioMagazzino
        '
        Me.btnInventarioMagazzino.Caption = "Inventario"
        Me.btnInventarioMagazzino.Glyph = CType(resources.GetObject("btnInventarioMagazzino.Glyph"), System.Drawing.Image)
        Me.btnInventarioMagazzino.Id = 31
        Me.btnInventarioMagazzino.Name = "btnInventarioMagazzino"
        Me.btnInventarioMagazzino.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStrumenti
        '
        Me.btnStrumenti.Caption = "Strumenti"
        Me.btnStrumenti.Glyph = CType(resources.GetObject("btnStrumenti.Glyph"), System.Drawing.Image)
        Me.btnStrumenti.Id = 32
        Me.btnStrumenti.Name = "btnStrumenti"
        Me.btnStrumenti.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnReportVernici
        '
        Me.btnReportVernici.Caption = "Vernici Sottoscorta"
        Me.btnReportVernici.Id = 54
        Me.btnReportVernici.Name = "btnReportVernici"
        Me.btnReportVernici.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Fornitori"
        Me.BarButtonItem9.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BarButtonItem9.Id = 3
        Me.BarButtonItem9.Name = "BarButtonItem9"
        Me.BarButtonItem9.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'btnPartnumber
        '
        Me.btnPartnumber.Caption = "Part Number"
        Me.btnPartnumber.Glyph = CType(resources.GetObject("btnPartnumber.Glyph"), System.Drawing.Image)
        Me.btnPartnumber.Id = 36
        Me.btnPartnumber.Name = "btnPartnumber"
        Me.btnPartnumber.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'rcMDI
        '
        Me.rcMDI.ApplicationIcon = CType(resources.GetObject("rcMDI.ApplicationIcon"), System.Drawing.Bitmap)
        Me.rcMDI.ExpandCollapseItem.Id = 0
        Me.rcMDI.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.rcMDI.ExpandCollapseItem, Me.btnTabComuni, Me.BarButtonItem9, Me.btnClienteRicerca, Me.btnOfferte, Me.btnOrdini, Me.btnSpedizioni, Me.btnFattureVendita, Me.btnNoteCredito, Me.btnScadenziario, Me.btnLavorazioni, Me.btnFornitoriAnagrafica, Me.btnTabIva, Me.btnTabPagamenti, Me.btnTabSpedizioni, Me.btnTabOfferta, Me.btnTabClientiPrincipali, Me.btnTabDicitureOfferte, Me.btnTabDicitureFatture, Me.btnTabProgrammi, Me.btnTabTipoReso, Me.btnTabTipoParti, Me.btnTabUnitaMisura, Me.btnTabCausaliRitLav, Me.btnTabVettori, Me.btnTabCatPartnumber, Me.btnPartnumber, Me.btnGestionePartNumber, Me.btnCategoriePartNumber, Me.btnNormative, Me.btnGruppiNormative, Me.btnSpedizioniCCO, Me.btnAccettazione, Me.btnGestioneStampe, Me.btnStatAccettazioni, Me.btnStatVernice, Me.btnStatLavorazioni, Me.btnStatLavorazioniGroup, Me.btnStatFatturazione, Me.btnStatDelta, Me.btnStatLT, Me.btnStatRitardiMS, Me.btnStatRitardiAccettazioni, Me.btnNoteDebito, Me.btnSpedizioniCT, Me.btnRicezioniCT, Me.btnDDTdaFatturare, Me.btnTeleaggiornamento, Me.btnInfo, Me.btnServer, Me.btnTabUtenti, Me.btnTabellaVernici, Me.btnStatTestDurometro, Me.btnStatNonConformità, Me.btnLavorazioniDivise, Me.btnStatLavorazioniEsterne, Me.btnAutorizzazioniUtenti, Me.btnTabCollaudatori, Me.btnArticoli, Me.btnCaricoMagazzino, Me.btnScaricoMagazzino, Me.btnAllineamentoMagazzino, Me.btnMovimentiMagazzino, Me.btnInventarioMagazzino, Me.btnStrumenti, Me.btnTabCatMateriali, Me.btnTabCausaliCarMag, Me.btnTabDepositiMag, Me.btnTabCausaliScaMag, Me.btnStatOfferte, Me.btnTestReport, Me.btnStatPartnumber, Me.btnOrdineFornitore, Me.btnStatSpedizioni, Me.btnTabRepartiLavorazione, Me.btnFatturaElettronica, Me.btnOptionInvioReport, Me.btnSincSigleNormative, Me.btnLavorazioni2021, Me.btnTipoDoc, Me.btnDuplicaListini, Me.btnExportFatture, Me.btnReportVernici})
        Me.rcMDI.Location = New System.Drawing.Point(0, 0)
        Me.rcMDI.MaxItemId = 55
        Me.rcMDI.Name = "rcMDI"
        Me.rcMDI.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.ribTabelle, Me.ribClienti, Me.ribFornitori, Me.ribMagazzino, Me.ribStatistiche, Me.ribOpzioni, Me.ribDocumentale})
        Me.rcMDI.ShowToolbarCustomizeItem = False
        Me.rcMDI.Size = New System.Drawing.Size(1231, 144)
        Me.rcMDI.Toolbar.ShowCustomizeItem = False
        '
        'btnTipoDoc
        '
        Me.btnTipoDoc.Caption = "Tipologie Documenti"
        Me.btnTipoDoc.Glyph = CType(resources.GetObject("btnTipoDoc.Glyph"), System.Drawing.Image)
        Me.btnTipoDoc.Id = 51
        Me.btnTipoDoc.LargeGlyph = CType(resources.GetObject("btnTipoDoc.LargeGlyph"), System.Drawing.Image)
        Me.btnTipoDoc.Name = "btnTipoDoc"
        '
        'ribDocumentale
        '
        Me.ribDocumentale.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.rpgOpzioniDoc})
        Me.ribDocumentale.Name = "ribDocumentale"
        Me.ribDocumentale.Text = "Documentale"
        '
        'rpgOpzioniDoc
        '
        Me.rpgOpzioniDoc.ItemLinks.Add(Me.btnTipoDoc)
        Me.rpgOpzioniDoc.Name = "rpgOpzioniDoc"
        Me.rpgOpzioniDoc.Text = "Documentale"
        '
        'tTimerInit
        '
        Me.tTimerInit.Enabled = True
        '
        'btnAggiornaDateScadenza
        '
        Me.btnAggiornaDateScadenza.Caption = "Aggiorna Scad. Vernici"
        Me.btnAggiornaDateScadenza.Glyph = CType(resources.GetObject("btnAggiornaDateScadenza.Glyph"), System.Drawing.Image)
        Me.btnAggiornaDateScadenza.Id = 48
        Me.btnAggiornaDateScadenza.LargeGlyph = CType(resources.GetObject("btnAggiornaDateScadenza.LargeGlyph"), System.Drawing.Image)
        Me.btnAggiornaDateScadenza.LargeWidth = 80
        Me.btnAggiornaDateScadenza.Name = "btnAggiornaDateScadenza"
        '
        'tTimerSinc
        '
        Me.tTimerSinc.Enabled = True
        Me.tTimerSinc.Interval = 3600000
        '
        'btnExportFatture
        '
        Me.btnExportFatture.Caption = "Export Fatture"
        Me.btnExportFatture.Glyph = CType(resources.GetObject("btnExportFatture.Glyph"), System.Drawing.Image)
        Me.btnExportFatture.Id = 53
        Me.btnExportFatture.LargeGlyph = CType(resources.GetObject("btnExportFatture.LargeGlyph"), System.Drawing.Image)
        Me.btnExportFatture.Name = "btnExportFatture"
        '
        'frmMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 721)
        Me.Controls.Add(Me.rcMDI)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(1024, 726)
        Me.Name = "frmMDI"
        Me.Ribbon = Me.rcMDI
        Me.Text = "EvdaDex"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dockManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.documentManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rcMDI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
