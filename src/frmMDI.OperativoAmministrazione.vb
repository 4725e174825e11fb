' Handles the main MDI form's ribbon buttons for the operational, administration, base-table and
' warehouse sections, plus a few database maintenance routines. Most button handlers follow one
' sequence. They check a permission code with GetAutorizzazioneUtente, stop if getFormExist
' reports the form title, build the child form, then pass it to openFormDocument. Many of those
' child forms are a frmAnaRicercaDati configured by search type and column names. The maintenance
' routines read whole tables through getDataTable and write back one row at a time through a new
' clsSqlDB bound to the shared connDB connection. AggiornaSgleNormative runs both from a confirmed
' button click and on every tTimerSinc tick.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraScheduler.Localization
Imports DevExpress.XtraScheduler.Services
Imports DevExpress.Data
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Partial Public Class frmMDI
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Sezione Operativo
    Private Sub btnLavorazioniDivise_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLavorazioniDivise.ItemClick
        ' NomeForm is passed both to getFormExist and to openFormDocument, so the duplicate check
        ' and the opened form use the same text.
        Dim NomeForm As String = "Registro Lavorazioni Divise"

        ' When GetAutorizzazioneUtente returns False for M30, this handler shows nothing itself
        ' and returns; every other guarded handler here behaves the same way with its own code.
        If GetAutorizzazioneUtente("M30") = True Then
            ' A True result from getFormExist ends the handler before any child form is
            ' constructed.
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            ' The same frmAnaRicercaDati class backs many buttons in this file. Only the property
            ' values assigned here tell the entries apart, and they are all set before
            ' openFormDocument receives the form.
            frmLoadChild.m_TipoRicerca = "LDI"
            frmLoadChild.m_FilterColumnName = "Utennte"
            ' m_ViewIniziaLavorazione is assigned only in this handler among those shown.
            frmLoadChild.m_ViewIniziaLavorazione = True

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnStatLavorazioniEsterne_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatLavorazioniEsterne.ItemClick
        Dim NomeForm As String = "Statistiche Lavorazioni Esterne"

        ' The statistics form opened under M58 has its own class and needs no properties set
        ' before opening, unlike the frmAnaRicercaDati entries.
        If GetAutorizzazioneUtente("M58") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmStatiticaLavorazioniEsterne
            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    'Sezione Amministrazione
    Public Sub btnAutorizzazioniUtenti_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAutorizzazioniUtenti.ItemClick
        ' Unlike the other handlers this one is Public, so other code can call it directly; it
        ' still applies the M69 permission check first.
        Dim NomeForm As String = "Autorizzazioni Utenti"

        If GetAutorizzazioneUtente("M69") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmTabUtentiModuli

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    'Sezione Tabelle di base
    Private Sub btnTabCollaudatori_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabCollaudatori.ItemClick
        Dim NomeForm As String = "Tabella Collaudatori"

        If GetAutorizzazioneUtente("M02") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            ' For this entry the search type is COL and the filter column is Nome; no grouping or
            ' ordering column is given.
            frmLoadChild.m_TipoRicerca = "COL"
            frmLoadChild.m_FilterColumnName = "Nome"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnArticoli_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnArticoli.ItemClick
        Dim NomeForm As String = "Anagrafica Materiali"

        If GetAutorizzazioneUtente("M47") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            ' Materials use search type MAT and filter on Codice, under permission M47.
            frmLoadChild.m_TipoRicerca = "MAT"
            frmLoadChild.m_FilterColumnName = "Codice"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnStrumenti_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStrumenti.ItemClick
        Dim NomeForm As String = "Anagrafica Strumenti"

        If GetAutorizzazioneUtente("M53") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            frmLoadChild.m_TipoRicerca = "STR"
            frmLoadChild.m_FilterColumnName = "Matricola"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnCaricoMagazzino_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCaricoMagazzino.ItemClick
        Dim NomeForm As String = "Carico Magazzino Materiali"

        If GetAutorizzazioneUtente("M48") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            ' The warehouse load entry (CMM) and the unload entry below (SMM) both filter on
            ' Numero but use separate permission codes, M48 and M49.
            frmLoadChild.m_TipoRicerca = "CMM"
            frmLoadChild.m_FilterColumnName = "Numero"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnScaricoMagazzino_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnScaricoMagazzino.ItemClick
        Dim NomeForm As String = "Scarico Magazzino Materiali"

        If GetAutorizzazioneUtente("M49") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            frmLoadChild.m_TipoRicerca = "SMM"
            frmLoadChild.m_FilterColumnName = "Numero"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnTabCausaliCarMag_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabCausaliCarMag.ItemClick
        Dim NomeForm As String = "Tabella Causali Carico Magazzino"

        If GetAutorizzazioneUtente("M19") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            ' The three warehouse tables (load causes, unload causes, deposits) all filter on
            ' Descrizione and differ only in the search code and the permission.
            frmLoadChild.m_TipoRicerca = "CCA_MAG"
            frmLoadChild.m_FilterColumnName = "Descrizione"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnTabCausaliScaMag_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabCausaliScaMag.ItemClick
        Dim NomeForm As String = "Tabella Causali Scarico Magazzino"

        If GetAutorizzazioneUtente("M20") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            frmLoadChild.m_TipoRicerca = "CSC_MAG"
            frmLoadChild.m_FilterColumnName = "Descrizione"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnTabDepositiMag_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabDepositiMag.ItemClick
        Dim NomeForm As String = "Tabella Depositi Magazzino"

        If GetAutorizzazioneUtente("M21") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            frmLoadChild.m_TipoRicerca = "DEP_MAG"
            frmLoadChild.m_FilterColumnName = "Descrizione"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnMovimentiMagazzino_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMovimentiMagazzino.ItemClick
        Dim NomeForm As String = "Magazzino Movimenti"

        If GetAutorizzazioneUtente("M51") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            ' The movements form is a dedicated class opened directly, with no search
            ' configuration.
            Dim frmLoadChild As New frmMagazzinoMovimenti
            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnInventarioMagazzino_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnInventarioMagazzino.ItemClick
        Dim NomeForm As String = "Magazzino Inventario"

        If GetAutorizzazioneUtente("M52") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            ' The inventory form is opened the same way under permission M52.
            Dim frmLoadChild As New frmMagazzinoInventario
            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnStatOfferte_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatOfferte.ItemClick
        Dim NomeForm As String = "Statistiche Offerte"

        If GetAutorizzazioneUtente("M67") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            ' The offers statistics form is opened under permission M67 with no setup beyond
            ' construction.
            Dim frmLoadChild As New frmStatiticaOfferte
            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnTestReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTestReport.ItemClick
        Dim NomeForm As String = "Test Report"

        If GetAutorizzazioneUtente("M29") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            frmLoadChild.m_TipoRicerca = "TRP"
            frmLoadChild.m_FilterColumnName = "Accettazione"
            ' m_GroupColumnName adds a grouping column next to the filter column; only this entry
            ' and the supplier order entry set it, both grouping by Data.
            frmLoadChild.m_GroupColumnName = "Data"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnAllineamentoMagazzino_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAllineamentoMagazzino.ItemClick
        Dim NomeForm As String = "Allineamento Magazzino Materiali"

        If GetAutorizzazioneUtente("M50") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            ' Warehouse alignment (AMM) follows the same pattern as load and unload, filtering on
            ' Numero.
            frmLoadChild.m_TipoRicerca = "AMM"
            frmLoadChild.m_FilterColumnName = "Numero"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnStatPartnumber_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatPartnumber.ItemClick
        Dim NomeForm As String = "Statistiche Partnumber"

        If GetAutorizzazioneUtente("M68") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmStatiticaPartnumber
            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnLavorazioni2021_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLavorazioni2021.ItemClick
        Dim NomeForm As String = "Dettaglio Avanzamento"

        ' This entry checks M68, the same code as Statistiche Partnumber, so one permission opens
        ' both forms.
        If GetAutorizzazioneUtente("M68") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmStatisticaLavorazioni2021
            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnOrdineFornitore_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOrdineFornitore.ItemClick
        Dim NomeForm As String = "Ordine Fornitore"

        If GetAutorizzazioneUtente("M39") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            frmLoadChild.m_TipoRicerca = "GOF"
            frmLoadChild.m_FilterColumnName = "Numero"
            ' Only this entry sets m_OrderColumnName; ordering and filtering both use Numero.
            frmLoadChild.m_OrderColumnName = "Numero"
            frmLoadChild.m_GroupColumnName = "Data"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnStatSpedizioni_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatSpedizioni.ItemClick
        Dim NomeForm As String = "Statistiche Spedizioni"

        If GetAutorizzazioneUtente("M59") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            ' The shipments statistics form is gated by M59.
            Dim frmLoadChild As New frmStatiticaSpedizioni
            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnTabRepartiLavorazione_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTabRepartiLavorazione.ItemClick
        Dim NomeForm As String = "Tabella Reparti Lavorazione"

        If GetAutorizzazioneUtente("M22") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmAnaRicercaDati
            ' Work departments use search type RLA with Descrizione as filter column.
            frmLoadChild.m_TipoRicerca = "RLA"
            frmLoadChild.m_FilterColumnName = "Descrizione"

            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnScadenziario_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnScadenziario.ItemClick

        If GetAutorizzazioneUtente("M37") = True Then

        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnFatturaElettronica_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFatturaElettronica.ItemClick
        Dim NomeForm As String = "Fatturazione Elettronica"

        ' M73 is also the code checked by the Export Fatture button, so the same permission opens
        ' both.
        If GetAutorizzazioneUtente("M73") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmReportFatturePA
            ' ShowDialog opens this form modally instead of through openFormDocument, so the main
            ' window is blocked until it closes.
            frmLoadChild.ShowDialog()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnReportVernici_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnReportVernici.ItemClick
        Dim NomeForm As String = "Report Vernici Sottoscorta"

        If GetAutorizzazioneUtente("M42") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmStatisticaVerniciSottoscorta
            ' The under-stock paint report is opened as a regular MDI child under permission M42.
            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnOptionInvioReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOptionInvioReport.ItemClick
        ' Uses the VB default instance of frmTabOpzioniInvioReport. After Dispose, the next access
        ' to the default instance creates a new form, so each click starts from a freshly built
        ' dialog.
        frmTabOpzioniInvioReport.ShowDialog()
        frmTabOpzioniInvioReport.Dispose()
    End Sub

    ''' <summary>
    ''' Copies each row's scadenza_base value into scadenza_base_new, matching by Id_sys. The whole
    ''' table is read once and the updates are issued one row at a time.
    ''' </summary>
    Private Sub AggiornaDateScadenzaBase()
        Dim sqlDb As New clsSqlDB
        Dim dt As DataTable = getDataTable("", "SELECT * FROM belralio.magazzino_provenienza")
        If dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
                sqlDb = New clsSqlDB
                ' Only values that IsDate accepts as text are copied; rows holding empty or
                ' unparseable text keep their current scadenza_base_new.
                If IsDate(row("scadenza_base").ToString) Then
                    sqlDb.MySqlConnection = connDB
                    sqlDb.sqlTable = "magazzino_provenienza"
                    ' Written with the DataOra type, so clsSqlDB treats the text as a date-time
                    ' rather than a string.
                    sqlDb.sqlSetField("scadenza_base_new", row("scadenza_base").ToString, clsSqlDB.sqlTipoDati.DataOra)
                    sqlDb.sqlSetWhere("Id_sys", row("Id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
                    sqlDb.sqlUpdate()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same copy as AggiornaDateScadenzaBase, applied to scadenza_comp and scadenza_comp_new with
    ''' the same IsDate filter.
    ''' </summary>
    Private Sub AggiornaDateScadenzaComp()
        Dim sqlDb As New clsSqlDB
        Dim dt As DataTable = getDataTable("", "SELECT * FROM belralio.magazzino_provenienza")
        If dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
                sqlDb = New clsSqlDB
                If IsDate(row("scadenza_comp").ToString) Then
                    sqlDb.MySqlConnection = connDB
                    sqlDb.sqlTable = "magazzino_provenienza"
                    sqlDb.sqlSetField("scadenza_comp_new", row("scadenza_comp").ToString, clsSqlDB.sqlTipoDati.DataOra)
                    sqlDb.sqlSetWhere("Id_sys", row("Id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
                    sqlDb.sqlUpdate()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same copy again, for scadenza_cat into scadenza_cat_new.
    ''' </summary>
    Private Sub AggiornaDateScadenzaCat()
        Dim sqlDb As New clsSqlDB
        Dim dt As DataTable = getDataTable("", "SELECT * FROM belralio.magazzino_provenienza")
        If dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
                sqlDb = New clsSqlDB
                If IsDate(row("scadenza_cat").ToString) Then
                    sqlDb.MySqlConnection = connDB
                    sqlDb.sqlTable = "magazzino_provenienza"
                    sqlDb.sqlSetField("scadenza_cat_new", row("scadenza_cat").ToString, clsSqlDB.sqlTipoDati.DataOra)
                    sqlDb.sqlSetWhere("Id_sys", row("Id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
                    sqlDb.sqlUpdate()
                End If
            Next
        End If
    End Sub

    Private Sub btnSincSigleNormative_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSincSigleNormative.ItemClick
        ' The synchronisation rewrites fields on many accettazioni rows, so it runs only after the
        ' user answers Yes; the wait cursor covers the whole call.
        If MsgBox("Attenzione, vuoi sincronizzare le sigle normative ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor

            AggiornaSgleNormative()

            MsgBox("Sincronizzazione  avvenuta con successo!", MsgBoxStyle.OkOnly)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds two text fields on each accettazione from year 2019 onward. sigle_nor_acc lists
    ''' every non-empty normative sigla of its lavorazioni. sigle_nor_acc_residue lists only those
    ''' whose lavorazione stato is not F. Each sigla is followed by a hyphen.
    ''' </summary>
    Public Sub AggiornaSgleNormative()
        Dim dtAcc As New DataTable
        Dim dtNor As New DataTable

        Dim strSql As String = String.Empty

        ' Only Id_sys is read; the inner joins keep just accettazioni that have a matching cliente
        ' and partnumber, while the outer joins do not remove rows.
        strSql = "SELECT accettazioni.Id_sys " & _
                    " FROM accettazioni " & _
                    " INNER Join clienti on accettazioni.id_cli=clienti.Id_sys " & _
                    " INNER Join partnumber on accettazioni.id_par=partnumber.Id_sys " & _
                    " Left OUTER JOIN Ordini_partnumber on accettazioni.id_rif=Ordini_partnumber.Id_sys " & _
                    " Left OUTER JOIN ordini on Ordini_partnumber.id_ord=ordini.id_sys " & _
                    " WHERE accettazioni.anno >= 2019" & _
                    " ORDER BY accettazioni.anno DESC, accettazioni.numero DESC "
        dtAcc = getDataTable("Accettazioni", strSql)


        ' Loads the sigla and stato of every lavorazione in one query; the comma join with the
        ' WHERE clause pairs each lavorazione with its normativa. Rows are then picked per
        ' accettazione in memory rather than with one query per accettazione.
        strSql = "SELECT id_acc, normative.sigla, lavorazioni.stato " & _
                    " FROM normative, lavorazioni " & _
                    " WHERE normative.id_sys = lavorazioni.id_nor " & _
                    " ORDER BY posizione, id_acc "
        dtNor = getDataTable("Normative", strSql)



        For Each rowAcc As DataRow In dtAcc.Rows
            ' The filter is built by concatenating the numeric id, giving an expression such as
            ' id_acc=57 on the in-memory table.
            Dim selNormative() As DataRow = dtNor.Select("id_acc=" & rowAcc("id_sys") & "")
            Dim strAcc As String = String.Empty
            Dim strAccResidua As String = String.Empty

            ' Sigle are appended in the order the Select returns the rows. For example, sigla A
            ' with stato F and sigla B with stato L give strAcc "A-B-" and strAccResidua "B-".
            For Each rowNor As DataRow In selNormative
                ' Rows with an empty sigla add nothing to either string.
                If rowNor("sigla").ToString <> "" Then
                    If rowNor("stato").ToString <> "F" Then
                        strAcc = strAcc & rowNor("sigla").ToString & "-"
                        strAccResidua = strAccResidua & rowNor("sigla").ToString & "-"
                    Else
                        strAcc = strAcc & rowNor("sigla").ToString & "-"
                    End If
                End If
            Next

            ' Any non-empty residue also appears in strAcc, so in effect this tests whether at
            ' least one sigla was found. Accettazioni with none are not updated and keep whatever
            ' values they held before.
            If strAcc <> "" Or strAccResidua <> "" Then
                ' A new clsSqlDB is built for each update, so field and WHERE settings from the
                ' previous row do not carry over.
                Dim sqlDb As New clsSqlDB
                sqlDb.MySqlConnection = connDB
                sqlDb.sqlTable = "accettazioni"
                sqlDb.sqlSetField("sigle_nor_acc", strAcc, clsSqlDB.sqlTipoDati.Testo)
                sqlDb.sqlSetField("sigle_nor_acc_residue", strAccResidua, clsSqlDB.sqlTipoDati.Testo)
                sqlDb.sqlSetWhere("Id_sys", rowAcc("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
                sqlDb.sqlUpdate()
            End If
        Next

        ' Both tables are disposed once every accettazione has been processed.
        dtAcc.Dispose()
        dtNor.Dispose()
    End Sub

    Private Sub tTimerSinc_Tick(sender As System.Object, e As System.EventArgs) Handles tTimerSinc.Tick
        ' Each timer tick runs the full recomputation with no confirmation or cursor change, the
        ' same work the sync button performs.
        AggiornaSgleNormative()
    End Sub

    ''' <summary>
    ''' Raises the price lists of client 180 by 30%. For each of that client's Partnumber_Clienti
    ''' rows it inserts a new row with the higher price and today's date. It then copies the
    ''' Partnumber_Normative rows linked to the old row so they point to the new one. Existing rows
    ''' are left unchanged.
    ''' </summary>
    Private Sub btnDuplicaListini_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuplicaListini.ItemClick
        Dim dtPart As New DataTable
        Dim dtNor As New DataTable
        Dim strSql As String = String.Empty
        Dim sqlDB As New clsSqlDB

        ' Nothing is read or written unless the user confirms.
        If MsgBox("Attenzione, vuoi aggiornare i listini Dranerix del 30% ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor

            ' Selects every Partnumber_Clienti row of client 180 present at query time, including
            ' rows created by earlier runs; rows inserted during this run are not in dtPart and
            ' are not processed again.
            strSql = "SELECT Partnumber_Clienti.id_sys, Partnumber_Clienti.id_cli, Partnumber_Clienti.id_par, Clienti.id_sys As Codice, Clienti.Ragione, " & _
               " Partnumber_Clienti.Listino " & _
               " FROM Partnumber_Clienti, Clienti " & _
               " WHERE Partnumber_Clienti.id_cli = Clienti.id_sys " & _
               " AND id_cli='180' "
            dtPart = getDataTable("ListiniDranerix", strSql)

            ' Loads all Partnumber_Normative rows in one query; each client row's links are later
            ' filtered in memory by id_pac.
            strSql = "SELECT Partnumber_Normative.id_sys, Normative.id_sys As id_nor, " & _
               " CONCAT('(', Normative.id_sys, ') ', Normative.Codice) AS Codice, " & _
               " Partnumber_Normative.id_mag, Normative.Descrizione, '' AS Vernice, Normative.Lavorazione_Esterna, Partnumber_Normative.id_pac, partnumber_normative.posizione " & _
               " FROM normative, partnumber_normative " & _
               " WHERE partnumber_normative.id_nor = normative.id_sys " & _
               " ORDER BY partnumber_normative.posizione, partnumber_normative.id_pac "
            dtNor = getDataTable("Normative", strSql)

            For Each rowPart As DataRow In dtPart.Rows
                Dim Listino As Decimal
                Listino = 0

                Dim Maggiorazione As Decimal
                Maggiorazione = 0

                Dim lastId As Long = 0

                ' The increase is rounded to one decimal: a Listino of 12.34 gives 12.34 × 30 /
                ' 100 = 3.702, formatted as 3.7. Maggiorazione then becomes 12.34 + 3.7 = 16.04,
                ' so only the increase is rounded.
                Listino = FormatNumber((CDec(rowPart("Listino")) * 30) / 100, 1)
                Maggiorazione = CDec(rowPart("Listino")) + Listino

                sqlDB = New clsSqlDB
                sqlDB.MySqlConnection = connDB
                sqlDB.sqlTable = "Partnumber_Clienti"
                sqlDB.sqlSetField("id_par", rowPart("id_par"), clsSqlDB.sqlTipoDati.Numerico)
                ' The client id is written as 180, the same value the dtPart query filters on.
                sqlDB.sqlSetField("id_cli", 180, clsSqlDB.sqlTipoDati.Numerico)
                sqlDB.sqlSetField("Listino", Maggiorazione, clsSqlDB.sqlTipoDati.Numerico)
                ' data_listino gets today's date without a time part, which marks the new price
                ' row.
                sqlDB.sqlSetField("data_listino", Today, clsSqlDB.sqlTipoDati.DataOra)
                sqlDB.sqlInsert()

                ' On the first insert error the message is shown and the method returns; rows
                ' already inserted by earlier iterations are not removed by this code.
                If sqlDB.sqlErrorNumber <> 0 Then
                    MsgBox(sqlDB.sqlErrorDescription, MsgBoxStyle.Critical)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    ' sqlID holds the id of the row just inserted, which becomes the id_pac of the
                    ' copied normative links.
                    lastId = sqlDB.sqlID
                End If

                ' Matches the links whose id_pac equals the original Partnumber_Clienti id; client
                ' rows with no links get a new price row only.
                Dim selNormative() As DataRow = dtNor.Select("id_pac='" & rowPart("id_sys") & "'")

                If selNormative.Length > 0 Then
                    For Each rowNor As DataRow In selNormative
                        sqlDB = New clsSqlDB
                        sqlDB.MySqlConnection = connDB
                        sqlDB.sqlTable = "Partnumber_Normative"
                        ' Each copied link keeps its id_nor, posizione and id_mag but is attached
                        ' to the new price row through lastId.
                        sqlDB.sqlSetField("id_pac", lastId, clsSqlDB.sqlTipoDati.Numerico)
                        sqlDB.sqlSetField("id_nor", rowNor("id_nor").ToString, clsSqlDB.sqlTipoDati.Numerico)
                        sqlDB.sqlSetField("posizione", rowNor("posizione"), clsSqlDB.sqlTipoDati.Numerico)
                        sqlDB.sqlSetField("id_mag", rowNor("id_mag"), clsSqlDB.sqlTipoDati.Numerico)
                        sqlDB.sqlInsert()
                        If sqlDB.sqlErrorNumber <> 0 Then
                            MsgBox(sqlDB.sqlErrorDescription, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    Next
                End If
            Next

            ' Reached only when every insert succeeded.
            MsgBox("Aggiornamento Listini avvenuta con successo!", MsgBoxStyle.OkOnly)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub btnExportFatture_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportFatture.ItemClick
        Dim NomeForm As String = "Export Fatture"

        ' The same M73 code as Fatturazione Elettronica, but this form opens as an MDI child
        ' through openFormDocument.
        If GetAutorizzazioneUtente("M73") = True Then
            If getFormExist(NomeForm) = True Then
                Exit Sub
            End If

            Dim frmLoadChild As New frmExportFatture
            openFormDocument(frmLoadChild, NomeForm, "")
        Else
            Exit Sub
        End If
    End Sub


End Class
