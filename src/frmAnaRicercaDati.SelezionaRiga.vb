' Opens the record behind the focused grid row in the editor that fits the current search type.
' SelezionaRiga reads the focused row of devGridView, upper-cases m_TipoRicerca and branches on
' that code. Each branch passes the row's Id_sys value to the target form through m_ID_Select.
' Document forms are created with New and handed to frmMDI.openFormDocument, and the grid is not
' reloaded. Table forms are reached by name without New, shown modally, disposed, and then
' CompilaGrid reloads this grid so edits made in the dialog appear at once.
Imports System.Math
Imports EvdaDex.ModConnessione
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.Export
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraLayout.Utils

Partial Public Class frmAnaRicercaDati
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FUNZIONI GRIGLIA"
    'CLICK SULLA RIGA DELLA GRIGLIA
    Private Sub SelezionaRiga()
        ' Holds the focused record for every branch below, which all read at least the Id_sys
        ' column from it.
        Dim myRow As DataRow = Nothing
        '
        On Error Resume Next
        '
        myRow = devGridView.GetDataRow(devGridView.FocusedRowHandle)
        ' GetDataRow gives Nothing when the focused handle is not a data row, such as a group row
        ' or an invalid handle. In that case no record is opened.
        If myRow Is Nothing Then
            ' Leaving here means no form is created and the grid is not reloaded.
            Exit Sub
        End If
        If myRow Is Nothing Then
            Exit Sub
        End If
        '
        Select Case m_TipoRicerca.ToUpper
            '---------------------------------------------------------------------------------------------------------
            '---------------------------------------------------------------------------------------------------------
            '                          TABELLE
            '---------------------------------------------------------------------------------------------------------
            '---------------------------------------------------------------------------------------------------------
            Case "CLI" 'Anagrafica Clienti
                ' Document pattern: a new instance per click, so several records of the same type
                ' can be open side by side inside the MDI host.
                Dim objForm As New frmClientiAnagrafica
                ' ToString turns the column value into text, and a DBNull value becomes an empty
                ' string. Under On Error Resume Next, a missing Id_sys column makes this statement
                ' fail and be skipped, so m_ID_Select keeps its previous value.
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' The third argument is the record id, passed as the key of the opened document
                ' next to the title.
                frmMDI.openFormDocument(objForm, "Scheda Clienti", objForm.m_ID_Select)
                '
            Case "FOR" 'Anagrafica Fornitori
                Dim objForm As New frmFornitoriAnagrafica
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Anagrafica Fornitore", objForm.m_ID_Select)
                '
            Case "COM" 'Tabella Comuni
                ' Modal table pattern: the form is referenced by name without New, and nothing
                ' after ShowDialog runs until the dialog closes.
                Dim objForm = frmTabComuni
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' Blocks until the user closes the dialog, so the refresh below sees any changes
                ' already saved.
                objForm.ShowDialog()
                ' Disposing after the dialog closes frees the form before the grid is rebuilt, so
                ' field values set on it here do not carry over to the next use.
                objForm.Dispose()
                ' Reloads the grid so a record changed or deleted in the dialog shows its current
                ' state.
                Call CompilaGrid()
                '
            Case "IVA" 'Tabella Tipo IVA
                ' Same modal pattern as COM, for the VAT type table.
                Dim objForm = frmTabIva
                objForm.m_ID_Select = myRow("Id_sys").ToString
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "TPA" 'Tabella TIpo pagamento
                ' Same modal pattern, for the payment type table.
                Dim objForm = frmTabTipoPagamento
                objForm.m_ID_Select = myRow("Id_sys").ToString
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "SPE" 'Tabella Spese
                ' frmTabDati serves many small lookup tables, and m_Tipo_Dati chooses the one it
                ' edits. For example, m_TipoRicerca "spe" becomes "SPE" after ToUpper, matches
                ' this case, and opens frmTabDati with m_Tipo_Dati "SPE" and the row's Id_sys,
                ' e.g. 42 becomes "42".
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "SPE"
                '
                objForm.ShowDialog()
                ' Dispose and refresh follow ShowDialog in the same order as in the COM branch.
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "COF" 'Tabella Causali Offerte
                ' The m_Tipo_Dati code set below always equals this Case label, so the grid code
                ' and the table code stay in step. The same holds for the other frmTabDati
                ' branches.
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "COF"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "CLP" 'Tabella Condizioni Pagamento
                ' frmTabDati branch for payment conditions, with the same dialog, dispose and
                ' refresh steps.
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "CLP"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "DOF" 'Tabella Durata Offerta
                ' frmTabDati branch for offer duration.
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "DOF"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "DFA" 'Tabella Durata Fornitura
                ' frmTabDati branch for supply duration.
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "DFA"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "PRG" 'Tabella Programmazione
                ' frmTabDati branch for scheduling.
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "PRG"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "TRE" 'Tabella Trattamento revisioni
                ' frmTabDati branch for revision treatment.
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "TRE"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "TPT" 'Tabella Tipo trattamento
                ' frmTabDati branch for treatment type.
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "TPT"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "UDM" 'Tabella Unità di Misura
                ' frmTabDati branch for units of measure.
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "UDM"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "TDC" 'Tabella Tipo documento commessa
                ' frmTabDati branch for order document type.
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "TDC"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "CRL" 'Tabella Caratteristiche rilevate
                ' frmTabDati branch for detected characteristics.
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "CRL"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "VET" 'Tabella Vettori
                ' Carriers use their own modal form, with the same show, dispose and reload steps.
                Dim objForm = frmTabVettori
                objForm.m_ID_Select = myRow("Id_sys").ToString
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "MAG" 'Tabella Magazzino
                ' Unlike most table codes, the warehouse table opens as an MDI document, so the
                ' grid is not reloaded here.
                Dim objForm As New frmTabMagazzino
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Anagrafica Magazzino", objForm.m_ID_Select)
                '
            Case "UTE" 'Tabella Utenti
                ' Users table, in the modal pattern.
                Dim objForm = frmTabUtenti
                objForm.m_ID_Select = myRow("Id_sys").ToString
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
                'NOLEGGIO
            Case "COL" 'Tabella Collaudatori
                ' Testers table, in the modal pattern.
                Dim objForm = frmTabCollaudatori
                objForm.m_ID_Select = myRow("Id_sys").ToString
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "CPN" 'Tabella Campi PartNumber
                '
                Dim objForm = frmTabDati
                ' The code assignment comes after the id, as in the other frmTabDati branches, and
                ' both are set before ShowDialog.
                objForm.m_ID_Select = myRow("Id_sys").ToString
                '
                objForm.m_Tipo_Dati = "CPN"
                '
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "PNU" 'Partnumber Anagrafica
                ' Part numbers open as a document, keyed by the record id.
                Dim objForm As New frmPartnumberAnagrafica
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Gestione PartNumber", objForm.m_ID_Select)
                '
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '                          TRANSAZIONI COMMESSE
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
            Case "GOC" 'GESTIONE ORDINI CLIENTI
                ' Besides the id, the whole grid row is passed through m_DataRowSelect, so the
                ' order form can read other columns of this row.
                Dim objForm As New frmClientiOrdini
                objForm.m_ID_Select = myRow("Id_sys").ToString
                objForm.m_DataRowSelect = myRow
                frmMDI.openFormDocument(objForm, "Ordine Cliente", objForm.m_ID_Select)
                '
            Case "GOF" 'GESTIONE ORDINI FORNITORI
                Dim objForm As New frmFornitoriOrdini
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' Supplier orders also get the full DataRow as well as the id.
                objForm.m_DataRowSelect = myRow
                frmMDI.openFormDocument(objForm, "Ordine Fornitore", objForm.m_ID_Select)
                '
            Case "GNO" 'GESTIONE NORMATIVE
                Dim objForm As New frmTabGruppiNormative
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' The document key is an empty string here, not the id, while m_ID_Select still
                ' carries the id into the form.
                frmMDI.openFormDocument(objForm, "Gruppi Normative", "")
                '
            Case "NOR" 'GESTIONE NORMATIVE
                Dim objForm As New frmTabNormative
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' Also opened with an empty document key, like the normative groups branch.
                frmMDI.openFormDocument(objForm, "Normative", "")
                '
            Case "CNO" 'Tabella Condizioni di Offerta
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' Offer conditions use frmTabDati with code "CNO", in the usual modal sequence.
                objForm.m_Tipo_Dati = "CNO"
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "OFF" 'GESTIONE OFFERTE CLIENTI
                ' Customer offers open as a document keyed by the id.
                Dim objForm As New frmClientiOfferte
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Offerta Cliente", objForm.m_ID_Select)
                '
            Case "SBC" 'GESTIONE SPEDIZIONI CLIENTI
                ' Customer shipments open as a document keyed by the id.
                Dim objForm As New frmClientiSpedizioni
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Spedizione Cliente", objForm.m_ID_Select)
                '
            Case "SBO" 'GESTIONE SPEDIZIONI CLIENTI
                ' Code SBO opens the same form class with the same title as SBC.
                Dim objForm As New frmClientiSpedizioni
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Spedizione Cliente", objForm.m_ID_Select)
                '
            Case "FTV" 'GESTIONE FATTURE VENDITA
                Dim objForm As New frmClientiFatture
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' The document key is the row's Numero column, not Id_sys, so this grid must
                ' expose a Numero column.
                frmMDI.openFormDocument(objForm, "Fatture di Vendita", myRow("Numero").ToString)
                '
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '                          TRANSAZIONI FORNITORE
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
            Case "NTC" 'GESTIONE NOTA CREDITO
                Dim objForm As New frmClientiNoteCredito
                ' Credit and debit notes share one form class, and m_TIPO "NC" selects credit
                ' notes before the form is opened.
                objForm.m_TIPO = "NC"
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Nota Credito", objForm.m_ID_Select)
                '
            Case "NTD" 'GESTIONE NOTA DEBITO
                Dim objForm As New frmClientiNoteCredito
                ' m_TIPO "ND" makes the shared note form work as a debit note.
                objForm.m_TIPO = "ND"
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Nota Debito", objForm.m_ID_Select)
                '
            Case "ACC" 'GESTIONE ACCETTAZIONE CLIENTI
                ' Customer acceptances open as a document keyed by the id.
                Dim objForm As New frmClientiAccettazioni
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Accettazione Cliente", objForm.m_ID_Select)
                '
            Case "SCT" 'GESTIONE SPEDIZIONE FORNITORI
                ' Supplier shipments open as a document keyed by the id.
                Dim objForm As New frmFornitoriSpedizioni
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Spedizione Fornitore", objForm.m_ID_Select)
                '
            Case "RCT" 'GESTIONE RICEZIONE FORNITORI
                ' Supplier receipts open as a document keyed by the id.
                Dim objForm As New frmFornitoriRicezioni
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Ricezione Fornitore", objForm.m_ID_Select)
                '
            Case "LAV" 'Lavorazioni
                ' Processings open no editor. The click calls the print handler directly with
                ' Nothing for sender and arguments, so that handler must not depend on either.
                Call btnStampa_ItemClick(Nothing, Nothing)
                '
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '                          MAGAZZINO
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
            Case "MAT" 'GESTIONE MATERIALI
                ' Materials open as a document keyed by the id.
                Dim objForm As New frmMagazzinoAnagrafica
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Gestione Materiali", objForm.m_ID_Select)
                '
            Case "CMA" 'Categorie Materiali
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' Material categories use frmTabDati with code "CMA".
                objForm.m_Tipo_Dati = "CMA"
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "CCA_MAG" 'Causali di carico magazzino per strumenti
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' Codes may contain an underscore, and the Case label must match m_TipoRicerca
                ' exactly after ToUpper.
                objForm.m_Tipo_Dati = "CCA_MAG"
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "CSC_MAG" 'Causali di scarico magazzino per strumenti
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' Unload reasons for instruments, in the same frmTabDati sequence.
                objForm.m_Tipo_Dati = "CSC_MAG"
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
            Case "DEP_MAG" 'Deposito magazzino per lo stato Magazzino
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' Warehouse depots, in the same frmTabDati sequence.
                objForm.m_Tipo_Dati = "DEP_MAG"
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '                          STRUMENTI
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
            Case "STR" 'GESTIONE STRUMENTI
                ' Instruments open as a document keyed by the id.
                Dim objForm As New frmStrumenti
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Strumenti", objForm.m_ID_Select)
                '
            Case "CMM" 'CARICO MAGAZZINO
                Dim objForm As New frmMagazzinoCaricoScarico
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' One form handles both warehouse load and unload, and m_TIPO "C" selects load.
                objForm.m_TIPO = "C"
                frmMDI.openFormDocument(objForm, "Carico Magazzino Materiali", objForm.m_ID_Select)
                '
            Case "SMM" 'SCARICO MAGAZZINO
                Dim objForm As New frmMagazzinoCaricoScarico
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' m_TIPO "S" selects unload on the shared load/unload form.
                objForm.m_TIPO = "S"
                frmMDI.openFormDocument(objForm, "Scarico Magazzino Materiali", objForm.m_ID_Select)
                '
            Case "AMM" 'ALLINEAMENTO MAGAZZINO
                ' Warehouse alignment opens as a document keyed by the id.
                Dim objForm As New frmMagazzinoAllineamento
                objForm.m_ID_Select = myRow("Id_sys").ToString
                frmMDI.openFormDocument(objForm, "Allineamento Magazzino Materiali", objForm.m_ID_Select)
                '
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
                '                          REPORT
                '---------------------------------------------------------------------------------------------------------
                '---------------------------------------------------------------------------------------------------------
            Case "TRP" 'TEST REPORT DATI
                Dim objForm As New frmTestReportDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' The report form also gets the row's TipoReport column through m_ID_Tipo, so this
                ' grid must include that column.
                objForm.m_ID_Tipo = myRow("TipoReport").ToString
                frmMDI.openFormDocument(objForm, "Test Report", objForm.m_ID_Select)
                '
            Case "RLA"
                Dim objForm = frmTabDati
                objForm.m_ID_Select = myRow("Id_sys").ToString
                ' Code "RLA" goes through frmTabDati in the same modal sequence, and after the
                ' dialog closes the grid is reloaded.
                objForm.m_Tipo_Dati = "RLA"
                objForm.ShowDialog()
                objForm.Dispose()
                Call CompilaGrid()
                '
        End Select
    End Sub
#End Region

End Class
