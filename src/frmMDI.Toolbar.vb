#Region " Imports "

Imports DevExpress.XtraBars
Imports System.Data.SqlClient
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars.Docking2010.Views

Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraScheduler.Outlook
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraScheduler.Outlook.Objects
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraScheduler.Outlook.Compatibility

#End Region

Partial Public Class frmMDI
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region " Metodi form "

    ''' <summary>
    ''' Adds an already built form as a tab of TabbedView and brings it to the front. Neither oForm
    ''' nor sFormName is reassigned here, so passing them ByRef changes nothing for the caller. The
    ''' default empty id_select leaves the caption equal to the name.
    ''' </summary>
    Public Sub openFormDocument(ByRef oForm As XtraForm, ByRef sFormName As String, Optional ByVal id_select As String = "")
        ' The wait cursor covers adding and activating the tab and is set back to Default at the
        ' end.
        Me.Cursor = Cursors.WaitCursor
        ' The document is added between BeginUpdate and EndUpdate, so the view processes the new
        ' tab as one batch. Activate runs only after EndUpdate has released that batch.
        Me.TabbedView.BeginUpdate()
        ' The tab's Name is always the bare sFormName, even when id_select is given. This keeps it
        ' equal to the string each handler passes to getFormExist; only the caption carries the
        ' id.
        oForm.Name = sFormName
        ' Visual Basic's = operator treats Nothing as equal to an empty string, so passing Nothing
        ' for id_select also takes this branch and gives a caption with no parentheses.
        If id_select = String.Empty Then
            ' Every openFormDocument call in this file passes only two arguments, so this is the
            ' branch every tab opened here takes, and their captions equal their tab names.
            oForm.Text = sFormName
        Else
            ' Caption example: sFormName "Ordini Clienti" with id_select "125" gives "Ordini
            ' Clienti (125)".
            oForm.Text = sFormName + " (" + id_select + ")"
        End If
        ' AddDocument returns the document wrapper, and Activate takes that wrapper rather than
        ' the form itself.
        Dim doc As BaseDocument = Me.TabbedView.Controller.AddDocument(oForm)
        ' Each BeginUpdate on the view needs a matching EndUpdate before the view applies the
        ' pending change. This one closes the batch opened above for the single AddDocument call.
        Me.TabbedView.EndUpdate()
        Me.TabbedView.Controller.Activate(doc)
        ' The cursor is set to Default, not to whatever value it held before the call, so a cursor
        ' set by a caller before opening a tab is not restored.
        Me.Cursor = Cursors.Default
    End Sub


#End Region

#Region " Toolbar Anagrafiche "

    ''' <summary>
    ''' The Handles clause ties this method to btnClienteRicerca, so no other wiring is needed in
    ''' this file. The method name and the Handles target need not match, as the Comuni handler
    ''' below shows.
    ''' </summary>
    Private Sub btnClienteRicerca_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClienteRicerca.ItemClick
        ' Changing this string changes the tab caption and the value given to getFormExist
        ' together, since both come from sFormName.
        Dim sFormName As String = "Anagrafica Clienti"
        ' Code M24 appears in no other handler in this file, so it governs only the customer
        ' master data tab.
        If GetAutorizzazioneUtente("M24") Then
            ' The tab name doubles as the value checked by getFormExist. When it reports the name
            ' as present, this handler creates nothing. Every tab handler below follows the same
            ' order: permission first, then the name check, then build and open.
            If getFormExist(sFormName) Then
            Else
                ' The search settings are set before openFormDocument adds the form to the view.
                Dim oForm As New frmAnaRicercaDati
                ' The same frmAnaRicercaDati class backs every search tab in this file. The
                ' instances differ only in the values set on them before openFormDocument runs.
                ' Each tab has its own m_TipoRicerca code except CPN, which two tabs share.
                oForm.m_TipoRicerca = "CLI"
                ' Ragione is also the filter column of Anagrafica Fornitori. No other tab uses it.
                oForm.m_FilterColumnName = "Ragione"
                ' When this call returns, the new tab is active and the cursor is back to Default,
                ' so the handler has nothing left to do.
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The method is named btnTabelleComuni, but Handles names btnTabComuni, and only the Handles
    ''' clause decides which button runs it.
    ''' </summary>
    Private Sub btnTabelleComuni_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabComuni.ItemClick
        ' getFormExist receives only this string, so a new tab must not reuse the name of another
        ' tab, or it would be taken as already open.
        Dim sFormName As String = "Tabella Comuni"
        ' There is no GetAutorizzazioneUtente call here, so every user can open this table.
        If getFormExist(sFormName) Then
        Else
            Dim oForm As New frmAnaRicercaDati
            ' COM is the only tab that filters on Comune.
            oForm.m_TipoRicerca = "COM"
            oForm.m_FilterColumnName = "Comune"
            ' No id_select is passed, so the tab caption is exactly Tabella Comuni.
            openFormDocument(oForm, sFormName)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the customer handler, but under its own permission code and type code.
    ''' </summary>
    Private Sub btnFornitoriAnagrafica_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFornitoriAnagrafica.ItemClick
        Dim sFormName As String = "Anagrafica Fornitori"
        ' A user holding M24 but not M38 can open the customer list but not this supplier list,
        ' since each checks its own code.
        If GetAutorizzazioneUtente("M38") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "FOR"
                ' Ragione is the filter column here too, so customer and supplier searches start
                ' from the same column.
                oForm.m_FilterColumnName = "Ragione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Method btnTabellaIva handles btnTabIva; the names differ, but the Handles clause does the
    ''' binding.
    ''' </summary>
    Private Sub btnTabellaIva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabIva.ItemClick
        ' From this handler through Tabella Categoria Materiali, the permission codes run M04 to
        ' M18 in the order the handlers appear, with M14 used twice.
        Dim sFormName As String = "Tabella Iva"
        If GetAutorizzazioneUtente("M04") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "IVA"
                ' Descrizione is the filter column of most lookup tables in this region. The
                ' exceptions are the customer and supplier lists (Ragione), Comuni (Comune) and
                ' Vettori (Nome).
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The method name says TipoPagamento, while the button it handles is btnTabPagamenti.
    ''' </summary>
    Private Sub btnTipoPagamento_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabPagamenti.ItemClick
        Dim sFormName As String = "Tabella Pagamenti"
        ' M05 is the next code after M04 of Tabella Iva.
        If GetAutorizzazioneUtente("M05") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "TPA"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabSpedizioni_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabSpedizioni.ItemClick
        ' The tab name here is longer than the button name suggests. Both the caption and the
        ' getFormExist argument use this full text.
        Dim sFormName As String = "Tabella Causali Spedizioni"
        If GetAutorizzazioneUtente("M06") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' SPE search type, filtered on Descrizione like the neighbouring lookup tables.
                oForm.m_TipoRicerca = "SPE"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabOfferta_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabOfferta.ItemClick
        ' Tab name and permission M07 are independent of Offerte Clienti, which uses its own name
        ' and code M25.
        Dim sFormName As String = "Tabella Condizioni Offerte"
        If GetAutorizzazioneUtente("M07") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "COF"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabClientiPrincipali_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabClientiPrincipali.ItemClick
        ' Permission M08 protects only this table.
        Dim sFormName As String = "Tabella Clienti Principali"
        If GetAutorizzazioneUtente("M08") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "CLP"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabDicitureOfferte_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabDicitureOfferte.ItemClick
        ' Diciture Offerte and Diciture Fatture follow each other with codes M09 and M10, and each
        ' can be granted without the other.
        Dim sFormName As String = "Tabella Diciture Offerte"
        If GetAutorizzazioneUtente("M09") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "DOF"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabDicitureFatture_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabDicitureFatture.ItemClick
        Dim sFormName As String = "Tabella Diciture Fatture"
        If GetAutorizzazioneUtente("M10") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' DFA search type, filtered on Descrizione.
                oForm.m_TipoRicerca = "DFA"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabProgrammi_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabProgrammi.ItemClick
        Dim sFormName As String = "Tabella Programmi"
        ' M11 guards only this table.
        If GetAutorizzazioneUtente("M11") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "PRG"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabTipoReso_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabTipoReso.ItemClick
        Dim sFormName As String = "Tabella Tipo Reso"
        ' M12, and the search type TRE, are used only by this handler.
        If GetAutorizzazioneUtente("M12") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "TRE"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabTipoParti_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabTipoParti.ItemClick
        Dim sFormName As String = "Tabella Tipo Parti"
        ' M13 is used only here.
        If GetAutorizzazioneUtente("M13") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "TPT"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabUnitaMisura_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabUnitaMisura.ItemClick
        Dim sFormName As String = "Tabella Unità di Misura"
        ' This M14 check is shared with Tabella Tipologia Documenti further down.
        If GetAutorizzazioneUtente("M14") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' UDM search type with the Descrizione filter column.
                oForm.m_TipoRicerca = "UDM"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTipoDoc_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTipoDoc.ItemClick
        Dim sFormName As String = "Tabella Tipologia Documenti"
        ' Uses the same permission code M14 as Tabella Unità di Misura, so a user granted one of
        ' these two tabs is granted both.
        If GetAutorizzazioneUtente("M14") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' TDC is this tab's own search type even though the permission is shared with the
                ' unit table.
                oForm.m_TipoRicerca = "TDC"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabCausaliRitLav_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabCausaliRitLav.ItemClick
        Dim sFormName As String = "Tabella Causali Ritardi di Lavorazioni"
        ' M15 is used only by this handler.
        If GetAutorizzazioneUtente("M15") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "CRL"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabVettori_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabVettori.ItemClick
        Dim sFormName As String = "Tabella Vettori"
        ' M16 is used only here.
        If GetAutorizzazioneUtente("M16") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "VET"
                ' Nome is the filter column here, as it is for Tabella Utenti and Magazzino
                ' Vernici in the config region.
                oForm.m_FilterColumnName = "Nome"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabCatPartnumber_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabCatPartnumber.ItemClick
        Dim sFormName As String = "Tabella Categoria Partnumber"
        ' M17 guards this tab. Categoria Partnumber in the commercial region reaches the same CPN
        ' search type under M45.
        If GetAutorizzazioneUtente("M17") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' CPN appears in two handlers; this is the first of the two.
                oForm.m_TipoRicerca = "CPN"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabCatMateriali_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabCatMateriali.ItemClick
        Dim sFormName As String = "Tabella Categoria Materiali"
        ' M18 is the last code in the master data region's run from M04.
        If GetAutorizzazioneUtente("M18") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' CMA search type with the usual Descrizione filter.
                oForm.m_TipoRicerca = "CMA"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

#End Region

#Region " Toolbar Commerciale "

    ''' <summary>
    ''' The commercial and logistics document lists below all set the filter column to Numero,
    ''' except Lavorazioni Clienti and DDT da Fatturare.
    ''' </summary>
    Private Sub btnOrdini_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOrdini.ItemClick
        Dim sFormName As String = "Ordini Clienti"
        ' M26 is checked only here.
        If GetAutorizzazioneUtente("M26") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' Document lists such as orders, offers, acceptances and invoices group on Nr,
                ' Data or Anno and sort on Numero. Most master data tables set only a filter
                ' column.
                oForm.m_TipoRicerca = "GOC"
                oForm.m_FilterColumnName = "Numero"
                ' Nr is the group column for Ordini Clienti, Offerte Clienti and Spedizione
                ' Cliente CCO. Other document lists group on Data or Anno.
                oForm.m_GroupColumnName = "Nr"
                oForm.m_OrderColumnName = "Numero"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Public, unlike the other menu handlers, so it can also be invoked from outside this form.
    ''' </summary>
    Public Sub btnGestionePartNumber_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGestionePartNumber.ItemClick
        Dim sFormName As String = "Anagrafica PartNumber"
        ' M46 is used only by this handler. Being Public, it can also be called directly from
        ' other code, with the same permission check applied on each call.
        If GetAutorizzazioneUtente("M46") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "PNU"
                ' Codice is the filter column here and for Normative, and for no other tab.
                oForm.m_FilterColumnName = "Codice"
                ' m_LoadAll is set only for this tab among those opened here.
                oForm.m_LoadAll = True
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnCategoriePartNumber_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCategoriePartNumber.ItemClick
        Dim sFormName As String = "Categoria Partnumber"
        ' M45 differs from the M17 used by Tabella Categoria Partnumber, so the two entries can be
        ' granted separately.
        If GetAutorizzazioneUtente("M45") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' Same search type CPN as Tabella Categoria Partnumber, but under a different tab
                ' name and permission (M45 here, M17 there). Both tabs can therefore be open at
                ' once on the same data.
                oForm.m_TipoRicerca = "CPN"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnGruppiNormative_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGruppiNormative.ItemClick
        ' Gruppi Normative uses M43 and Normative uses M44, so each list can be granted without
        ' the other.
        Dim sFormName As String = "Gruppi Normative"
        If GetAutorizzazioneUtente("M43") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' GNO search type filtered on Descrizione, unlike Normative, which filters on
                ' Codice.
                oForm.m_TipoRicerca = "GNO"
                oForm.m_FilterColumnName = "Descrizione"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnNormative_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNormative.ItemClick
        ' The tab name is a single word, and it is used as is for both the caption and the
        ' getFormExist argument.
        Dim sFormName As String = "Normative"
        If GetAutorizzazioneUtente("M44") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "NOR"
                oForm.m_FilterColumnName = "Codice"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnOfferte_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOfferte.ItemClick
        ' Offerte Clienti sets the same filter, group and order columns as Ordini Clienti. Only
        ' the type code and permission differ.
        Dim sFormName As String = "Offerte Clienti"
        ' M25 sits next to M26 of Ordini Clienti but is checked independently.
        If GetAutorizzazioneUtente("M25") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "OFF"
                oForm.m_FilterColumnName = "Numero"
                oForm.m_GroupColumnName = "Nr"
                oForm.m_OrderColumnName = "Numero"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

#End Region

#Region " Toolbar Logistica "

    Private Sub btnSpedizioni_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSpedizioni.ItemClick
        ' Spedizioni Clienti groups on Data, while Spedizione Cliente CCO groups on Nr, although
        ' both filter and sort on Numero.
        Dim sFormName As String = "Spedizioni Clienti"
        ' M31 here and M32 for the CCO list give separate access to the two shipment lists.
        If GetAutorizzazioneUtente("M31") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "SBO"
                oForm.m_FilterColumnName = "Numero"
                oForm.m_GroupColumnName = "Data"
                oForm.m_OrderColumnName = "Numero"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnSpedizioniCCO_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSpedizioniCCO.ItemClick
        ' The name uses the singular Spedizione, unlike Spedizioni Clienti. It is passed verbatim
        ' as both tab name and getFormExist argument.
        Dim sFormName As String = "Spedizione Cliente CCO"
        If GetAutorizzazioneUtente("M32") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' SBC search type, which is distinct from the SBO type of Spedizioni Clienti.
                oForm.m_TipoRicerca = "SBC"
                oForm.m_FilterColumnName = "Numero"
                oForm.m_GroupColumnName = "Nr"
                oForm.m_OrderColumnName = "Numero"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnAccettazione_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAccettazione.ItemClick
        ' Accettazioni Clienti groups on Data and sorts on Numero, the same layout as Spedizioni
        ' Clienti.
        Dim sFormName As String = "Accettazioni Clienti"
        ' M27 is checked only here.
        If GetAutorizzazioneUtente("M27") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "ACC"
                oForm.m_FilterColumnName = "Numero"
                oForm.m_GroupColumnName = "Data"
                oForm.m_OrderColumnName = "Numero"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnFattureVendita_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFattureVendita.ItemClick
        ' Fatture di Vendita, Note Credito and Note Debito share one layout: filter and sort on
        ' Numero, group on Anno. Only the type code and permission differ.
        Dim sFormName As String = "Fatture di Vendita"
        ' M34, M35 and M36 go in order to invoices, credit notes and debit notes.
        If GetAutorizzazioneUtente("M34") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "FTV"
                oForm.m_FilterColumnName = "Numero"
                ' Anno is used as the group column only by these three lists.
                oForm.m_GroupColumnName = "Anno"
                oForm.m_OrderColumnName = "Numero"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnNoteCredito_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNoteCredito.ItemClick
        ' M35 grants only this list.
        Dim sFormName As String = "Note Credito"
        If GetAutorizzazioneUtente("M35") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' NTC type with the same three columns as the invoice list.
                oForm.m_TipoRicerca = "NTC"
                oForm.m_FilterColumnName = "Numero"
                oForm.m_GroupColumnName = "Anno"
                oForm.m_OrderColumnName = "Numero"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnNoteDebito_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNoteDebito.ItemClick
        ' M36 grants only this list.
        Dim sFormName As String = "Note Debito"
        If GetAutorizzazioneUtente("M36") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' NTD type, otherwise identical to the credit note settings.
                oForm.m_TipoRicerca = "NTD"
                oForm.m_FilterColumnName = "Numero"
                oForm.m_GroupColumnName = "Anno"
                oForm.m_OrderColumnName = "Numero"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnGestioneStampe_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGestioneStampe.ItemClick
        ' Unlike the tab handlers, there is no getFormExist check here, because the dialog is
        ' modal and cannot be opened twice at once from this form.
        If GetAutorizzazioneUtente("M70") Then
            ' Forms shown with ShowDialog are not disposed when they close, so Dispose is called
            ' here. Once the default instance is disposed, the next click gets a freshly built
            ' dialog with none of the previous state.
            frmReportDesign.ShowDialog()
            ' ShowDialog returns only when the dialog is closed, so this Dispose never runs while
            ' the dialog is still in use.
            frmReportDesign.Dispose()
        End If
    End Sub

#End Region

#Region " Toolbar Conto Terzi "

    ''' <summary>
    ''' Conto Terzi lists use codes M40 and M41, one per list.
    ''' </summary>
    Private Sub btnSpedizioniCT_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSpedizioniCT.ItemClick
        Dim sFormName As String = "Spedizioni Conto Terzi"
        ' M40 is checked only here.
        If GetAutorizzazioneUtente("M40") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' SCT filters on Numero, groups on Data and sorts on Numero, the same three values
                ' as Spedizioni Clienti.
                oForm.m_TipoRicerca = "SCT"
                oForm.m_FilterColumnName = "Numero"
                ' Here the order column is set before the group column, the reverse of the other
                ' tabs that set both.
                oForm.m_OrderColumnName = "Numero"
                oForm.m_GroupColumnName = "Data"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnRicezioniCT_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRicezioniCT.ItemClick
        Dim sFormName As String = "Ricezioni Conto Terzi"
        ' M41 is separate from M40, so receiving and sending lists can be granted independently.
        If GetAutorizzazioneUtente("M41") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' Unlike Spedizioni Conto Terzi, no m_OrderColumnName is set for this tab.
                oForm.m_TipoRicerca = "RCT"
                oForm.m_FilterColumnName = "Numero"
                ' Grouping on Data matches the sending list of this region.
                oForm.m_GroupColumnName = "Data"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

#End Region

#Region " Toolbar Statistiche "

    Private Sub btnStatAccettazioni_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatAccettazioni.ItemClick
        Dim sFormName As String = "Statistiche Accettazioni"
        ' M54 is used only by this handler.
        If GetAutorizzazioneUtente("M54") Then
            If getFormExist(sFormName) Then
            Else
                ' Statistics screens are their own form classes and receive no search settings,
                ' unlike the frmAnaRicercaDati tabs.
                Dim oForm As New frmStatiticaAccettazioni
                ' frmStatiticaAccettazioni is passed where openFormDocument expects an XtraForm,
                ' so the class has to convert to XtraForm for this call to compile.
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnDDTdaFatturare_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDDTdaFatturare.ItemClick
        Dim sFormName As String = "DDT da Fatturare"
        ' M33 is checked only here.
        If GetAutorizzazioneUtente("M33") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "DFT"
                ' Cliente as filter column is used by no other tab.
                oForm.m_FilterColumnName = "Cliente"
                oForm.m_GroupColumnName = "Numero"
                ' This is the only tab that sets m_BestFitColumns. It filters on Cliente and
                ' groups by Numero, whereas the other document lists filter on Numero.
                oForm.m_BestFitColumns = True
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnLavorazioni_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLavorazioni.ItemClick
        Dim sFormName As String = "Lavorazioni Clienti"
        ' M28 is checked only here.
        If GetAutorizzazioneUtente("M28") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "LAV"
                ' Accettazione is the filter column only here. No order column is set, so only
                ' filter and group are given.
                oForm.m_FilterColumnName = "Accettazione"
                oForm.m_GroupColumnName = "Data"
                ' m_ViewIniziaLavorazione is set only for this tab.
                oForm.m_ViewIniziaLavorazione = True
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTeleaggiornamento_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTeleaggiornamento.ItemClick
        ' M71 is the only check before this dialog opens. Without it, the click does nothing.
        If GetAutorizzazioneUtente("M71") Then
            ' Same ShowDialog-then-Dispose pattern as the print management dialog, so each click
            ' works on a new default instance.
            frmWebFileDownloader.ShowDialog()
            frmWebFileDownloader.Dispose()
        End If
    End Sub

#End Region

#Region " Toolbar Info "

    ''' <summary>
    ''' frmInfo opens with no permission check, so it is reachable by every user, like Tabella
    ''' Comuni.
    ''' </summary>
    Private Sub btnInfo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnInfo.ItemClick
        ' Disposed after closing like the other modal dialogs, so every open starts from a new
        ' instance.
        frmInfo.ShowDialog()
        frmInfo.Dispose()
    End Sub


    Private Sub btnServer_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnServer.ItemClick
        ' This is the only check in this form based on the login name instead of a permission
        ' code. ToUpper makes the match case-insensitive, so "admin" and "Admin" are accepted as
        ' well.
        If m_Login_User.ToUpper = "ADMIN" Then
            ' Same ShowDialog-then-Dispose sequence as the other modal dialogs, so each admin
            ' click builds a fresh instance.
            frmSQLServer.ShowDialog()
            frmSQLServer.Dispose()
        Else
            ' Only this entry shows a refusal message here. The entries guarded by
            ' GetAutorizzazioneUtente show none of their own when the permission is missing.
            MsgBox("Attenzione, autorizzazioni insufficienti." + vbNewLine + vbNewLine + "Per utilizzare la funzione contattare l'amministratore di sistema.", MsgBoxStyle.Exclamation)
        End If
    End Sub

#End Region

#Region " Toolbar config "

    ''' <summary>
    ''' Sets up the user table the same way as the other master data tables; access depends on
    ''' permission code M01.
    ''' </summary>
    Private Sub btnTabUtenti_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabUtenti.ItemClick
        Dim sFormName As String = "Tabella Utenti"
        ' M01 is the lowest permission code checked in this file.
        If GetAutorizzazioneUtente("M01") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                ' UTE filters on Nome, like Magazzino Vernici and Tabella Vettori.
                oForm.m_TipoRicerca = "UTE"
                oForm.m_FilterColumnName = "Nome"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnTabellaVernici_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabellaVernici.ItemClick
        ' The tab name is Magazzino Vernici, although the handler is named btnTabellaVernici. Only
        ' sFormName reaches getFormExist and openFormDocument.
        Dim sFormName As String = "Magazzino Vernici"
        ' M42 is checked only here.
        If GetAutorizzazioneUtente("M42") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmAnaRicercaDati
                oForm.m_TipoRicerca = "MAG"
                oForm.m_FilterColumnName = "Nome"
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

#End Region

#Region "Toolbar Statistiche "

    ''' <summary>
    ''' This region's label differs from the earlier Toolbar Statistiche region only by the missing
    ''' leading space. #Region affects outlining only, so the split does not change how any handler
    ''' runs.
    ''' </summary>
    Private Sub btnStatTestDurometro_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatTestDurometro.ItemClick
        Dim sFormName As String = "Statistiche Test Durometro"
        ' M65 is used only here.
        If GetAutorizzazioneUtente("M65") Then
            If getFormExist(sFormName) Then
            Else
                ' Like the other statistics handlers, it builds a dedicated form class and passes
                ' nothing but the name to openFormDocument.
                Dim oForm As New frmStatiticaTestDurometro
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnStatNonConformità_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatNonConformità.ItemClick
        Dim sFormName As String = "Statistiche Non conformità"
        ' M66 is the highest permission code checked in this file.
        If GetAutorizzazioneUtente("M66") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmStatiticaNonConformita
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnStatLavorazioni_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatLavorazioni.ItemClick
        Dim sFormName As String = "Statistiche Lavorazioni"
        ' M56 is used only here.
        If GetAutorizzazioneUtente("M56") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmStatiticaLavorazioni
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnStatVernice_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatVernice.ItemClick
        Dim sFormName As String = "Statistiche Vernici"
        ' M55 sits between M54 and M56 but guards its own tab.
        If GetAutorizzazioneUtente("M55") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmStatiticaVernici
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnStatFatturazione_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatFatturazione.ItemClick
        Dim sFormName As String = "Statistiche Fatturazione"
        ' M60 is checked only here.
        If GetAutorizzazioneUtente("M60") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmStatiticaFatturazione
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnStatLavorazioniGroup_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatLavorazioniGroup.ItemClick
        Dim sFormName As String = ""
        If GetAutorizzazioneUtente("M57") Then
        End If
    End Sub

    Private Sub btnStatDelta_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatDelta.ItemClick
        Dim sFormName As String = "Statistiche Delta"
        ' From this handler to the end of the file, codes M61 to M64 go one each to the four
        ' handlers, in order.
        If GetAutorizzazioneUtente("M61") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmStatisticaDelta
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnStatLT_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatLT.ItemClick
        ' The caption and the getFormExist argument both use this full text.
        Dim sFormName As String = "Statistiche Lead Time"
        If GetAutorizzazioneUtente("M62") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmStatiticaLT
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnStatRitardiMS_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatRitardiMS.ItemClick
        Dim sFormName As String = "Statistiche Ritardi Belralio"
        ' M63 is checked only by this handler.
        If GetAutorizzazioneUtente("M63") Then
            If getFormExist(sFormName) Then
            Else
                Dim oForm As New frmStatiticaRitardiBelralio
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

    Private Sub btnStatRitardiAccettazioni_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatRitardiAccettazioni.ItemClick
        Dim sFormName As String = "Statistiche Ritardi Accettazioni"
        ' M64 is the last code of the M61 to M64 run.
        If GetAutorizzazioneUtente("M64") Then
            If getFormExist(sFormName) Then
            Else
                ' This tab, like every other one opened in this file, reaches the view only
                ' through openFormDocument.
                Dim oForm As New frmStatiticaRitardiAccettazioni
                openFormDocument(oForm, sFormName)
            End If
        End If
    End Sub

#End Region

End Class
