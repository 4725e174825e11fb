' Handles the New, Print and Export buttons of the search form, choosing what to do from the
' search-type code held in m_TipoRicerca. New either opens a document form inside the MDI host
' through frmMDI.openFormDocument, or shows a modal table editor and calls CompilaGrid once that
' editor has closed. Print sends a few codes to their own report routines and exports the grid to
' a temporary PDF for every other code. Export sends the selected invoices to ReportClientiFattura
' for "FTV" and writes the grid to an Excel file otherwise. All three read devGrid or devGridView,
' and the PDF and invoice paths share the folder in m_Local_Dir_Temp.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class frmAnaRicercaDati
    Inherits DevExpress.XtraEditors.XtraForm


#Region "EVENTI TASTI TEST REPORTS"

    ''' <summary>
    ''' Creates a new record for the current search type. Document-style types open a fresh form in
    ''' the MDI host and return at once, while table types show a modal editor, wait for it to
    ''' close, dispose it and then call CompilaGrid.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick

        ' Upper-casing makes the match case-insensitive, so "cli" and "CLI" both land in the first
        ' branch. A code with no matching Case does nothing.
        Select Case m_TipoRicerca.ToUpper
            Case "CLI"
                Dim DocForm As New frmClientiAnagrafica
                frmMDI.openFormDocument(DocForm, "Scheda Clienti", "")
            Case "FOR"
                ' This uses the VB default form instance instead of New, so repeated clicks reuse
                ' the same form object as long as it has not been disposed.
                Dim DocForm As frmFornitoriAnagrafica = frmFornitoriAnagrafica
                frmMDI.openFormDocument(DocForm, "Anagrafica Fornitore", "")

            Case "COM"
                Dim frmNew As frmTabComuni = frmTabComuni
                ' ShowDialog blocks until the editor closes, so Dispose and CompilaGrid only run
                ' after the user has finished. Once disposed, the next read of the default
                ' instance yields a new form.
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "IVA"
                Dim frmNew As frmTabIva = frmTabIva
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "TPA"
                Dim frmNew As frmTabTipoPagamento = frmTabTipoPagamento
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()
            Case "SPE"
                Dim frmNew As frmTabDati = frmTabDati
                ' frmTabDati is one shared editor for many code tables. m_Tipo_Dati must be set
                ' before ShowDialog so the dialog opens on the table named by the same code as
                ' this branch.
                frmNew.m_Tipo_Dati = "SPE"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "COF"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "COF"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()
            Case "CLP"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "CLP"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "DOF"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "DOF"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()
            Case "DFA"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "DFA"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()
            Case "PRG"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "PRG"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()
            Case "TRE"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "TRE"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()
            Case "TPT"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "TPT"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()
            Case "UDM"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "UDM"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()
            Case "TDC"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "TDC"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "CRL"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "CRL"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "VET"
                Dim frmNew As frmTabVettori = frmTabVettori
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "MAG"
                Dim DocForm As New frmTabMagazzino
                frmMDI.openFormDocument(DocForm, "Anagrafica Magazzino", "")

            Case "UTE"
                Dim frmNew As frmTabUtenti = frmTabUtenti
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "COL"
                Dim frmNew As frmTabCollaudatori = frmTabCollaudatori
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "CPN"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "CPN"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "GOC"
                Dim DocForm As New frmClientiOrdini
                frmMDI.openFormDocument(DocForm, "Ordine Cliente", "")
            Case "GOF"
                Dim DocForm As New frmFornitoriOrdini
                frmMDI.openFormDocument(DocForm, "Ordine Fornitore", "")
            Case "PNU"
                Dim DocForm As New frmPartnumberAnagrafica
                frmMDI.openFormDocument(DocForm, "Gestione Partnumber", "")

            Case "GNO"
                Dim frmNew As frmTabGruppiNormative = frmTabGruppiNormative
                ' The default instance goes to the MDI host without being disposed here, so it
                ' stays alive after this handler returns.
                frmMDI.openFormDocument(frmNew, "Gruppi Normative", "")

            Case "NOR"
                Dim frmNew As frmTabNormative = frmTabNormative
                frmMDI.openFormDocument(frmNew, "Normative", "")

            Case "CNO"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "CNO"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "OFF"
                Dim DocForm As New frmClientiOfferte
                frmMDI.openFormDocument(DocForm, "Offerta Cliente", "")
            Case "SBC"
                Dim DocForm As New frmClientiSpedizioni
                frmMDI.openFormDocument(DocForm, "Spedizioni Cliente", "")
            Case "SBO"
                Dim DocForm As New frmClientiSpedizioni
                frmMDI.openFormDocument(DocForm, "Spedizione Cliente", "")
            Case "FTV"
                Dim DocForm As New frmClientiFatture
                frmMDI.openFormDocument(DocForm, "Fattura di Vendita", "")

            Case "NTC"
                Dim DocForm As New frmClientiNoteCredito
                ' NTC and NTD open the same form class and differ only in m_TIPO ("NC" or "ND")
                ' and the caption. The flag is set before the form is handed to openFormDocument.
                DocForm.m_TIPO = "NC"
                frmMDI.openFormDocument(DocForm, "Nota Credito", "")

            Case "NTD"
                Dim DocForm As New frmClientiNoteCredito
                DocForm.m_TIPO = "ND"
                frmMDI.openFormDocument(DocForm, "Nota Debito", "")
            Case "ACC"
                Dim DocForm As New frmClientiAccettazioni
                frmMDI.openFormDocument(DocForm, "Accettazione Cliente", "")
            Case "SCT"
                Dim DocForm As New frmFornitoriSpedizioni
                frmMDI.openFormDocument(DocForm, "Spedizione Fornitore", "")
            Case "RCT"
                Dim DocForm As New frmFornitoriRicezioni
                frmMDI.openFormDocument(DocForm, "Ricezione Fornitore", "")
            Case "MAT"
                Dim DocForm As New frmMagazzinoAnagrafica
                frmMDI.openFormDocument(DocForm, "Gestione Materiali", "")
            Case "CMA"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "CMA"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "CCA_MAG"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "CCA_MAG"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "CSC_MAG"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "CSC_MAG"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()

            Case "DEP_MAG"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "DEP_MAG"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()
            Case "STR"
                Dim DocForm As New frmStrumenti
                frmMDI.openFormDocument(DocForm, "Strumenti", "")

            Case "CMM"
                Dim DocForm As New frmMagazzinoCaricoScarico
                ' Loading ("C") and unloading ("S") share one form class and are told apart only
                ' by m_TIPO.
                DocForm.m_TIPO = "C"
                frmMDI.openFormDocument(DocForm, "Carico Magazzino Materiali", "")
            Case "SMM"
                Dim DocForm As New frmMagazzinoCaricoScarico
                DocForm.m_TIPO = "S"
                frmMDI.openFormDocument(DocForm, "Scarico Magazzino Materiali", "")
            Case "AMM"
                Dim DocForm As New frmMagazzinoAllineamento
                frmMDI.openFormDocument(DocForm, "Allineamento Magazzino Materiali", "")

            Case "TRP"
                ' A selection dialog first asks for the report type and acceptance record. Nothing
                ' happens unless it returns OK.
                Dim frmNew As New frmTestReportNew
                If frmNew.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Only the "Applicazione Vernice" type can go on. The dialog is disposed here
                    ' because Exit Sub skips the Dispose at the end of this branch.
                    If frmNew.m_ID_Tipo <> "Applicazione Vernice" Then
                        MsgBox("Creazione report non disponibile!", MsgBoxStyle.Exclamation)
                        frmNew.Dispose()
                        Exit Sub
                    End If

                    ' The two values chosen in the selection dialog are copied across before that
                    ' dialog is disposed, so the report form does not depend on it afterwards.
                    Dim frmReport As New frmTestReportDati
                    frmReport.m_ID_Tipo = frmNew.m_ID_Tipo
                    frmReport.m_ID_ACC = frmNew.m_ID_ACC

                    frmMDI.openFormDocument(frmReport, "Test Report", "")

                End If
                frmNew.Dispose()

            Case "RLA"
                Dim frmNew As frmTabDati = frmTabDati
                frmNew.m_Tipo_Dati = "RLA"
                frmNew.ShowDialog()
                frmNew.Dispose()
                CompilaGrid()
        End Select

    End Sub

#End Region

#Region "EVENTI TASTI MENU"

    ''' <summary>
    ''' Prints according to the search type. "CPN", "COM" and "IVA" call their table reports, "LAV"
    ''' prints the focused job, "FTV" prints every selected invoice, and any other code falls back
    ''' to a PDF export of the grid.
    ''' </summary>
    Private Sub btnStampa_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick

        Select Case m_TipoRicerca.ToUpper
            Case "CPN"
                ReportTabCategoriaPartnumber()
            Case "COM"
                ReportTabComuni()
            Case "IVA"
                ReportTabIva()
            Case "LAV"

                Dim nID_Sys As String = devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "id_sys")
                ' The confirmation label joins the year of the row's Data with its Numero, giving
                ' a "year/number" text.
                Dim sNumero As String = Year(CDate(devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "Data"))) & "/" & devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "Numero")
                ' In VB, comparing a String with Nothing is also true for "", so this exits when
                ' the id cell is either missing or empty.
                If nID_Sys = Nothing Then Exit Sub
                If MsgBox("Vuoi stampare la seguente lavorazione " & sNumero & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
                ReportStampaLavorazione(nID_Sys, False, False)
            Case "FTV"
                StampaFatture()

            Case Else
                ' Any search type without its own report prints by exporting what the grid
                ' currently shows.
                EsportaPDF()


        End Select

    End Sub
    ''' <summary>
    ''' Prints each selected invoice in selection order by passing its id_sys to
    ''' ReportClientiFattura with the second flag set. With no rows selected, nFine is -1 and the
    ''' loop never runs.
    ''' </summary>
    Private Sub StampaFatture()

        Dim nCount As Integer = 0
        Dim nFine As Integer = devGridView.GetSelectedRows.Length - 1
        nCount = 0

        Do While nCount <= nFine
            ' id_sys is turned into a String and then an Integer, so a cell that cannot be read as
            ' a whole number throws here and stops the rest of the batch.
            ReportClientiFattura(CInt(CStr(devGridView.GetRowCellValue(devGridView.GetSelectedRows(nCount), "id_sys"))), False, True, False, False)
            nCount += 1
        Loop
    End Sub

    ''' <summary>
    ''' Same loop as StampaFatture, but the third flag is set instead of the second. Afterwards it
    ''' opens the temp folder, but only if at least one row was selected.
    ''' </summary>
    Private Sub ExportFatture()

        Dim nCount As Integer = 0
        Dim nFine As Integer = devGridView.GetSelectedRows.Length - 1
        nCount = 0

        Do While nCount <= nFine
            ReportClientiFattura(CInt(CStr(devGridView.GetRowCellValue(devGridView.GetSelectedRows(nCount), "id_sys"))), False, False, True, False)
            nCount += 1
        Loop
        ' This runs once per export, after the last selected invoice.
        If nFine >= 0 Then Process.Start(m_Local_Dir_Temp, "open")
    End Sub
    ''' <summary>
    ''' Writes the whole grid to a new PDF under a GUID name and opens it with the viewer the system
    ''' associates with PDF files.
    ''' </summary>
    Private Sub EsportaPDF()
        Dim sFileName As String = String.Empty
        ' The GUID keeps each export from overwriting an earlier one that may still be open. The
        ' folder path is joined with no separator, so it must already end with one.
        sFileName = m_Local_Dir_Temp & Guid.NewGuid.ToString & ".pdf"
        devGrid.ExportToPdf(sFileName)
        Process.Start(sFileName)
    End Sub

    ''' <summary>
    ''' Export splits by search type. Invoices go through ExportFatture without any dialog, while
    ''' every other type asks for a destination and saves the grid as Excel.
    ''' </summary>
    Private Sub btnEsporta_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim fsc1 As New SaveFileDialog
        Dim sFile As String = String.Empty
        Select Case m_TipoRicerca.ToUpper
            ' For "FTV" the SaveFileDialog is created but never shown.
            Case "FTV"
                ExportFatture()

            Case Else
                fsc1.Filter = "Export Excel|*.xls"
                If fsc1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    sFile = fsc1.FileName
                    ' After a successful export the file is opened at once with the application
                    ' registered for .xls files.
                    If sFile <> String.Empty Then
                        devGrid.ExportToXls(sFile)
                        System.Diagnostics.Process.Start(sFile)
                    End If
                End If
        End Select


    End Sub


#End Region


End Class
