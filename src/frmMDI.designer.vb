<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDI
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents dockManager As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents documentManager As DevExpress.XtraBars.Docking2010.DocumentManager
    Friend WithEvents TabbedView As DevExpress.XtraBars.Docking2010.Views.Tabbed.TabbedView
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents rcMDI As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents btnTabComuni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClienteRicerca As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOfferte As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOrdini As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSpedizioni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFattureVendita As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNoteCredito As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnScadenziario As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLavorazioni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFornitoriAnagrafica As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabIva As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabPagamenti As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabSpedizioni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabOfferta As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabClientiPrincipali As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabDicitureOfferte As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabDicitureFatture As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabProgrammi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabTipoReso As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabTipoParti As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabUnitaMisura As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabCausaliRitLav As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabVettori As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabCatPartnumber As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPartnumber As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGestionePartNumber As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCategoriePartNumber As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGruppiNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSpedizioniCCO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAccettazione As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGestioneStampe As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ribMagazzino As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents ribbonPageGroupAnagrafiche As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ribClienti As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents ribbonPageGroupClienti As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ribFornitori As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents ribbonPageGroupFornitori As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ribTabelle As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents ribbonPageGroupTabelle As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ribStatistiche As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents ribOpzioni As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rpgOpzioni As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnStatAccettazioni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatVernice As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatLavorazioni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatLavorazioniGroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatFatturazione As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatDelta As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatLT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatRitardiMS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatRitardiAccettazioni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnNoteDebito As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSpedizioniCT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRicezioniCT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDDTdaFatturare As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTeleaggiornamento As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnServer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabUtenti As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tTimerInit As System.Windows.Forms.Timer
    Friend WithEvents btnTabellaVernici As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatTestDurometro As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatNonConformità As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLavorazioniDivise As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatLavorazioniEsterne As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAutorizzazioniUtenti As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabCollaudatori As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnArticoli As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCaricoMagazzino As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnScaricoMagazzino As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAllineamentoMagazzino As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMovimentiMagazzino As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ribbonPageGroupMagazzino As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnInventarioMagazzino As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStrumenti As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnReportVernici As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabCatMateriali As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabCausaliCarMag As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabDepositiMag As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabCausaliScaMag As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatOfferte As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTestReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatPartnumber As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOrdineFornitore As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatSpedizioni As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTabRepartiLavorazione As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFatturaElettronica As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOptionInvioReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAggiornaDateScadenza As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSincSigleNormative As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tTimerSinc As System.Windows.Forms.Timer
    Friend WithEvents btnLavorazioni2021 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTipoDoc As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ribDocumentale As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents rpgOpzioniDoc As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents btnDuplicaListini As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExportFatture As DevExpress.XtraBars.BarButtonItem
End Class
