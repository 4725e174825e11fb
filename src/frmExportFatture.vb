' Lists active documents from MySQL in a DevExpress grid and exports them to spreadsheets. The
' grid holds rows of fatture plus note_cd rows of tipo 'C' (tagged NTC, amounts negated) and tipo
' 'D' (tagged NTD), within a date range and optionally for one client, grouped by year and month.
' btnFiltra_Click copies the date boxes and the client Tag into mData1, mData2 and mCliente, and
' CompilaGrid builds its query from those fields and also fills dtTable. The spreadsheet export
' must run TabelleExport before ExportaFileExcel, because the second reads the lookup tables the
' first loads from a template workbook. The grid itself can also be saved as an .xls file.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Data

Public Class frmExportFatture

    '*** Table ***
    Private dtTableGrid As New DataTable
    ''' <summary>
    ''' Set by CompilaGrid from the same SQL text that fills the grid and read row by row by
    ''' ExportaFileExcel, so an export reflects the last applied filter, not text boxes edited
    ''' since.
    ''' </summary>
    Private dtTable As New DataTable
    ''' <summary>
    ''' This and the next two lookup tables are rebuilt by TabelleExport from the template workbook;
    ''' each has three string columns, and the third, IdMSnet, is matched against database ids in
    ''' ExportaFileExcel.
    ''' </summary>
    Private dtTableClienti As New DataTable
    Private dtTablePagamenti As New DataTable
    Private dtTableCodiciIva As New DataTable

    '*** Data ***
    Private mData1 As Date = "01/10/2014"
    ''' <summary>
    ''' mData1 and mData2 bound the BETWEEN on Data in every SELECT, inclusive at both ends;
    ''' btnFiltra_Click overwrites both before CompilaGrid first runs from Load.
    ''' </summary>
    Private mData2 As Date = "08/10/2014"
    ''' <summary>
    ''' Client id taken from txtClientePrincipale.Tag; when empty, no client condition is added to
    ''' any of the three SELECTs.
    ''' </summary>
    Private mCliente As String = String.Empty

#Region " LOAD "

    ''' <summary>
    ''' Sets the range from the first of January of the current year to today, then runs the filter
    ''' so the grid is filled as soon as the form opens.
    ''' </summary>
    Private Sub frmExportFatture_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Setto le date.
        txtDataDal.Text = "01/01/" & Today.Year
        txtDataAl.Text = Today

        btnFiltra_Click(Nothing, Nothing)

    End Sub

    Private Sub frmExportFatture_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Turns Enter into Tab so the user moves to the next field; marking the key handled stops
        ' the Enter from being processed further.
        If Asc(e.KeyChar) = Keys.Enter Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub
#End Region

#Region " TOOLBAR "

    Private Sub btnAggiorna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        btnFiltra_Click(Nothing, Nothing)
    End Sub

    Private Sub btnFiltri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' Opens the filter editor with the Cliente column already chosen as the field to filter
        ' on.
        devGridView.ShowFilterEditor(devGridView.Columns("Cliente"))
    End Sub

    ''' <summary>
    ''' Builds a caption from the range and client name, commits any pending cell edit, then works
    ''' on a copy of dtTableGrid so the grid's own data is not altered.
    ''' </summary>
    Private Sub StampaStatistica()
        Dim sDati As String = String.Empty
        Dim dtDati As DataTable
        sDati = "Data Dal " & mData1 & " Al " & mData2
        If mCliente <> String.Empty Then
            sDati = sDati & " - " & txtClientePrincipale.Text
        End If
        ' Closing the editor and updating the current row push a value still being edited into the
        ' data source before it is copied.
        devGridView.CloseEditor()
        devGridView.UpdateCurrentRow()
        '*** Elimino dal datatable le righe non selezionate. ***
        dtDati = Me.dtTableGrid.Copy

        ' Walks backward so deleting a row never shifts the index of a row not yet visited; each
        ' row whose first column converts to False is dropped.
        For i As Integer = dtDati.Rows.Count - 1 To 0 Step -1
            If dtDati.Rows(i).Item(0).ToString = False Then
                dtDati.Rows(i).Delete()
            End If
        Next
        ' When no row is left the user gets a warning and nothing else happens.
        If dtDati.Rows.Count = 0 Then
            MsgBox("Attenzione, non ci sono dati da stampare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        dtDati.Dispose()

    End Sub

    ''' <summary>
    ''' Saves the grid view as shown, with its current filter, grouping and summaries, to an .xls
    ''' file the user picks, then opens that file with its associated program.
    ''' </summary>
    Private Sub btnEsporta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick

        Dim oSave As New SaveFileDialog
        Dim FileName As String = String.Empty
        oSave.Filter = "Export Excel|*.xls"
        If oSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            FileName = oSave.FileName
            If FileName <> String.Empty Then
                devGrid.ExportToXls(FileName)
                System.Diagnostics.Process.Start(FileName)
            End If
        End If

    End Sub

#End Region

    Private Sub btnFiltra_Click(sender As Object, e As EventArgs) Handles btnFiltra.Click
        ' Assigning the text to a Date field converts it with the current culture, so text that
        ' isn't a valid date throws here before any query is built.
        mData1 = txtDataDal.Text
        mData2 = txtDataAl.Text
        ' If Tag was never set it is Nothing, and in Visual Basic Nothing compares equal to
        ' String.Empty, so the query gets no client filter.
        mCliente = txtClientePrincipale.Tag
        CompilaGrid()
    End Sub

    ''' <summary>
    ''' Builds a UNION of three parenthesised SELECTs that return the same 19 columns in the same
    ''' order, which UNION requires; plain UNION also drops rows that are identical in every column.
    ''' Fills the grid, then applies GridFormat, which finds columns by the SQL aliases, so renaming
    ''' an alias breaks GridFormat.
    ''' </summary>
    Sub CompilaGrid()
        Dim cnMySql As New MySqlConnection
        Dim cmsMysql As New MySqlDataAdapter
        Dim dsMysql As New DataSet
        Dim sSql As String = String.Empty
        Me.Cursor = Cursors.WaitCursor
        Try
        cnMySql.ConnectionString = m_ConnectionString
        cnMySql.Open()
        ' Invoice rows, tagged FAT, with Totale computed as imponibile plus imposta; the comma
        ' joins tie each row to its client, payment type and VAT code, and only flag 'A' rows
        ' count. Dates are written as yyyy-MM-dd so MySQL compares them as dates whatever the PC
        ' culture.
        sSql &= "(SELECT fatture.id_sys, fatture.Anno, MONTH(fatture.Data) AS Mese, " & _
                " fatture.Numero, fatture.Data, clienti.ragione AS Cliente, tipo_pagamento.Descrizione AS Pagamento, " & _
                "(fatture.Imponibile) AS Imponibile, fatture.Imposta, (fatture.imponibile+fatture.imposta) AS Totale, " & _
                "'FAT' AS Tipo, clienti.Nazione, fatture.id_iva, fatture.spese_incasso, fatture.bolli, fatture.id_pag, clienti.id_sys AS IdCliente, fatture.split_payment, codice_iva.aliquota " & _
                " FROM clienti, fatture, tipo_pagamento, codice_iva " & _
                " WHERE fatture.id_cli=clienti.id_sys AND fatture.id_pag=tipo_pagamento.id_sys AND fatture.id_iva=codice_iva.id_sys AND fatture.flag='A' AND " & _
                " fatture.Data Between '" & Format(mData1, "yyyy-MM-dd") & "' AND '" & Format(mData2, "yyyy-MM-dd") & "'"
        If mCliente <> String.Empty Then
            ' Val turns the Tag into a number, so a Tag that isn't numeric filters on client 0.
            sSql &= " AND fatture.id_cli='" & Val(mCliente) & "'"
        End If
        sSql &= " ORDER BY fatture.Data DESC)"


        sSql &= " UNION "
        ' Rows of tipo 'C' are tagged NTC with Imponibile and Totale negated, so grid sums net
        ' them against invoices; split_payment is fixed at 0 for every note row.
        sSql &= "(SELECT note_cd.id_sys, note_cd.Anno, MONTH(note_cd.Data) AS Mese, " & _
                " note_cd.Numero, note_cd.Data, clienti.ragione AS Cliente, tipo_pagamento.Descrizione AS Pagamento, " & _
                "- (note_cd.Imponibile) AS Imponibile, note_cd.Imposta, - (note_cd.imponibile+note_cd.imposta) AS Totale, " & _
                "'NTC' AS Tipo, clienti.Nazione, note_cd.id_iva,  note_cd.spese_incasso, note_cd.bolli, note_cd.id_pag, clienti.id_sys AS IdCliente, 0 AS split_payment, codice_iva.aliquota " & _
                " FROM clienti, note_cd, tipo_pagamento, codice_iva  " & _
                " WHERE note_cd.id_cli=clienti.id_sys AND note_cd.id_pag=tipo_pagamento.id_sys AND note_cd.id_iva=codice_iva.id_sys AND note_cd.tipo='C' AND note_cd.flag='A' AND " & _
                " note_cd.Data Between '" & Format(mData1, "yyyy-MM-dd") & "' AND '" & Format(mData2, "yyyy-MM-dd") & "'"
        If mCliente <> String.Empty Then
            sSql &= " AND note_cd.id_cli='" & Val(mCliente) & "'"
        End If
        sSql &= " ORDER BY note_cd.Data DESC)"

        sSql &= " UNION "
        ' Rows of tipo 'D' are tagged NTD and keep positive amounts, like invoices.
        sSql &= "(SELECT note_cd.id_sys, note_cd.Anno, MONTH(note_cd.Data) AS Mese, " & _
                " note_cd.Numero, note_cd.Data, clienti.ragione AS Cliente, tipo_pagamento.Descrizione AS Pagamento, " & _
                "(note_cd.Imponibile) AS Imponibile, note_cd.Imposta, (note_cd.imponibile+note_cd.imposta) AS Totale, " & _
                "'NTD' AS Tipo, clienti.Nazione, note_cd.id_iva, note_cd.spese_incasso, note_cd.bolli, note_cd.id_pag, clienti.id_sys AS IdCliente, 0 AS split_payment, codice_iva.aliquota " & _
                " FROM clienti, note_cd, tipo_pagamento, codice_iva  " & _
                " WHERE note_cd.id_cli=clienti.id_sys AND note_cd.id_pag=tipo_pagamento.id_sys AND note_cd.id_iva=codice_iva.id_sys AND note_cd.tipo='D' AND note_cd.flag='A' AND " & _
                " note_cd.Data Between '" & Format(mData1, "yyyy-MM-dd") & "' AND '" & Format(mData2, "yyyy-MM-dd") & "'"
        If mCliente <> String.Empty Then
            sSql &= " AND note_cd.id_cli='" & Val(mCliente) & "'"
        End If
        sSql &= " ORDER BY note_cd.Data DESC)"

        ' This ORDER BY applies to the whole union, sorting by date then number; the grid re-sorts
        ' the rows anyway through GridFormat.
        sSql &= " ORDER BY data, numero "
        cmsMysql = New MySqlDataAdapter(sSql, cnMySql)
        cmsMysql.Fill(dsMysql, "Table")
        ' Clearing the columns lets the view create new ones from the new table's schema instead
        ' of keeping the previous layout.
        devGridView.Columns.Clear()
        devGrid.DataSource = dsMysql.Tables("Table")
        cmsMysql.Dispose()
        dsMysql.Dispose()
        cnMySql.Dispose()

        'Mi preparo anche i dati da esportare.
        dtTable = mdlReport.getDataTable("Fatture", sSql)

        GridFormat()

        Me.Cursor = Cursors.Default

        Finally
            ' Runs whether or not the query throws, so the cursor never stays on WaitCursor;
            ' disposing the connection a second time after success is harmless.
            cnMySql.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Makes the grid read-only with an auto-filter row, hides the technical columns, formats the
    ''' amounts as currency with two decimals, adds group and footer totals, and groups by Anno then
    ''' Mese.
    ''' </summary>
    Private Sub GridFormat()
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        devGridView.FocusedRowHandle = -999997

        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow

        devGridView.ShowEditor()
        devGridView.Columns("id_sys").Visible = False

        devGridView.Columns("Numero").OptionsColumn.FixedWidth = True
        devGridView.Columns("Numero").Width = 100
        devGridView.Columns("Data").OptionsColumn.FixedWidth = True
        devGridView.Columns("Data").Width = 100

        devGridView.Columns("Imponibile").OptionsColumn.FixedWidth = True
        devGridView.Columns("Imponibile").Width = 100
        devGridView.Columns("Imponibile").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns("Imponibile").DisplayFormat.FormatString = "c2"

        devGridView.Columns("Imposta").OptionsColumn.FixedWidth = True
        devGridView.Columns("Imposta").Width = 100
        devGridView.Columns("Imposta").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns("Imposta").DisplayFormat.FormatString = "c2"

        devGridView.Columns("Totale").OptionsColumn.FixedWidth = True
        devGridView.Columns("Totale").Width = 100
        devGridView.Columns("Totale").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns("Totale").DisplayFormat.FormatString = "c2"

        devGridView.Columns("Tipo").OptionsColumn.FixedWidth = True
        devGridView.Columns("Tipo").Width = 60

        devGridView.Columns("id_iva").Visible = False
        devGridView.Columns("Nazione").Visible = False
        devGridView.Columns("spese_incasso").Visible = False
        devGridView.Columns("bolli").Visible = False
        devGridView.Columns("id_pag").Visible = False
        devGridView.Columns("IdCliente").Visible = False
        devGridView.Columns("split_payment").Visible = False
        devGridView.Columns("aliquota").Visible = False

        devGridView.GroupSummary.Clear()
        ' Each Anno/Mese group shows sums of Totale, Imponibile and Imposta; because NTC amounts
        ' come back negative, the sums are net, e.g. an FAT with Totale 122 and an NTC with Totale
        ' -22 in the same month sum to 100.
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Totale", devGridView.Columns("Totale"), "{0:C2}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Imponibile", devGridView.Columns("Imponibile"), "{0:C2}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Imposta", devGridView.Columns("Imposta"), "{0:C2}")})

        ' Footer: a row count under Numero and grand totals under the three amount columns.
        devGridView.Columns("Numero").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N Righe: {0:N0}")
        devGridView.Columns("Imponibile").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")
        devGridView.Columns("Imposta").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")
        devGridView.Columns("Totale").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")

        ' Grouping Anno before Mese nests months inside years; the descending sorts show the
        ' latest year and month first, with dates descending inside each month.
        devGridView.Columns("Anno").Group()
        devGridView.Columns("Mese").Group()
        devGridView.Columns("Anno").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Mese").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Data").SortOrder = DevExpress.Data.ColumnSortOrder.Descending

        devGridView.ExpandAllGroups()
    End Sub


#Region " FUNZIONI - "

    Private Sub txtDataDal_Validated(sender As Object, e As EventArgs) Handles txtDataDal.Validated
        ' Once the start date passes validation, the end date becomes start plus seven days, e.g.
        ' day 1 gives day 8; DateAdd parses the text with the current culture, so invalid text
        ' throws.
        txtDataAl.Text = DateAdd("d", 7, txtDataDal.Text)
    End Sub
    ''' <summary>
    ''' Opens frmSceltaDati in CLI mode; on OK the client name goes into Text and its id into Tag,
    ''' and on cancel both are cleared, which removes the client filter. The grid is then refreshed.
    ''' </summary>
    Private Sub btnClientePrincipaleRicerca_Click(sender As Object, e As EventArgs) Handles btnClientePrincipaleRicerca.Click
        Dim frmScelta As frmSceltaDati
        Dim oRow As DataRow = Nothing
        frmScelta = New frmSceltaDati
        frmScelta.m_TipoRicerca = "CLI"
        frmScelta.m_FilterColumnName = "Ragione"
        If frmScelta.ShowDialog() = Windows.Forms.DialogResult.OK Then
            oRow = frmScelta.m_DataRowSelect
            txtClientePrincipale.Text = oRow("Ragione").ToString
            txtClientePrincipale.Tag = oRow("Id_sys").ToString
        Else
            txtClientePrincipale.Text = String.Empty
            txtClientePrincipale.Tag = String.Empty
        End If
        frmScelta.Dispose()
        SendKeys.Send("{TAB}")
        btnFiltra_Click(Nothing, Nothing)
    End Sub


    Private Sub txtDataAl_Validated(sender As Object, e As EventArgs) Handles txtDataAl.Validated
        ' The refresh runs only if txtDataAl still reports focus when Validated fires; otherwise
        ' the user refreshes with btnFiltra or the toolbar.
        If txtDataAl.Focused = True Then
            btnFiltra_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnArchivioStatistiche_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnArchivioStatistiche.ItemClick
        Dim frmScelta As New frmSceltaDati
        Dim oRow As DataRow = Nothing
        ' Opens frmSceltaDati in SDE mode as a modal dialog and disposes it once it closes.
        frmScelta.m_TipoRicerca = "SDE"
        If frmScelta.ShowDialog() = Windows.Forms.DialogResult.OK Then
            oRow = frmScelta.m_DataRowSelect
        End If
        frmScelta.Dispose()

    End Sub

    Private Sub btnStampaConvalida_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaConvalida.ItemClick
        ' Passes the current date texts to the dialog, reads its DialogResult before disposing it,
        ' and runs StampaStatistica only on OK.
        Dim frmStatisticaDeltaConvalida As New frmStatisticaDeltaConvalida
        frmStatisticaDeltaConvalida.txtDataDal.Text = txtDataDal.Text
        frmStatisticaDeltaConvalida.txtDataAl.Text = txtDataAl.Text
        frmStatisticaDeltaConvalida.ShowDialog()
        Dim DialogResult As DialogResult = frmStatisticaDeltaConvalida.DialogResult
        frmStatisticaDeltaConvalida.Dispose()

        If DialogResult = Windows.Forms.DialogResult.OK Then
            StampaStatistica()
        End If

    End Sub


    Private Sub btnStampaAll_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaAll.ItemClick
        'Mi assicuro che tutti i punti siano selezionati.
        For i As Integer = dtTableGrid.Rows.Count - 1 To 0 Step -1
            ' Sets the first column of every row to True so StampaStatistica keeps all rows.
            dtTableGrid.Rows(i).Item(0) = True
        Next
        StampaStatistica()
    End Sub

    Private Sub btnStampaSelect_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaSelect.ItemClick
        StampaStatistica()
    End Sub

    Private Sub btnEsportaExcel_Click(sender As Object, e As EventArgs) Handles btnEsportaExcel.Click
        'Creo le tabelle da esportare.
        TabelleExport()

        'Export dei dati.
        ExportaFileExcel()
    End Sub

    ''' <summary>
    ''' Opens the template workbook through Excel automation and reads sheets 1, 5 and 7, by
    ''' position, into the client, payment and VAT lookup tables. Each loop starts at row 2, reads
    ''' columns A to C, replaces empty cells with an empty string, and stops at the first row whose
    ''' column A is empty, even if UsedRange reaches further.
    ''' </summary>
    Private Sub TabelleExport()

        Dim sPathFile As String = My.Application.Info.DirectoryPath & "\temp\GALLERIX_Export_Tabelle.xlsx"

        'Mi preparo le tabelle di transcodifica: Clienti, Pagamenti, Codici Iva.
        dtTableClienti.Columns.Clear()
        dtTableClienti.Columns.Add("Customer")
        dtTableClienti.Columns.Add("RagioneSociale")
        dtTableClienti.Columns.Add("IdMSnet")
        dtTablePagamenti.Columns.Clear()
        dtTablePagamenti.Columns.Add("Codice")
        dtTablePagamenti.Columns.Add("Pagamento")
        dtTablePagamenti.Columns.Add("IdMSnet")

        dtTableCodiciIva.Columns.Clear()
        dtTableCodiciIva.Columns.Add("Codice")
        dtTableCodiciIva.Columns.Add("Iva")
        dtTableCodiciIva.Columns.Add("IdMSnet")

        ' CreateObject needs Excel installed; the calls on these Object variables are late-bound
        ' and resolved only at run time.
        Dim objApp As Object = CreateObject("Excel.Application")
        Try
        ' The third argument of Open is ReadOnly, here False; the second, UpdateLinks, is left
        ' out.
        Dim objBook As Object = objApp.Workbooks.Open(sPathFile, , False)


        Dim objSheet As Object = objBook.Worksheets(1) 'Tabella Clienti.
        Dim objSheetPagamenti As Object = objBook.Worksheets(5) 'Tabella Pagamenti.
        Dim objSheetIva As Object = objBook.Worksheets(7) 'Tabella Iva.

        Dim x As Object
        'Creo il datatable Clienti.
        For x = 2 To objSheet.UsedRange.Rows.Count
            Dim A As String = String.Empty
            Dim B As String = String.Empty
            Dim C As String = String.Empty

            ' A numeric cell comes back as a Double and is turned into a string on assignment,
            ' e.g. 5 becomes "5", which then matches row("id_iva").ToString in ExportaFileExcel.
            A = objSheet.Range("A" & x).Value
            If A Is Nothing Then A = String.Empty
            B = objSheet.Range("B" & x).Value
            If B Is Nothing Then B = String.Empty
            C = objSheet.Range("C" & x).Value
            If C Is Nothing Then C = String.Empty
            If A = "" Then Exit For

            dtTableClienti.Rows.Add(New String() {A, B, C})
        Next

        'Creo il datatable Pagamenti.
        For x = 2 To objSheetPagamenti.UsedRange.Rows.Count
            Dim A As String = String.Empty
            Dim B As String = String.Empty
            Dim C As String = String.Empty

            A = objSheetPagamenti.Range("A" & x).Value
            If A Is Nothing Then A = String.Empty
            B = objSheetPagamenti.Range("B" & x).Value
            If B Is Nothing Then B = String.Empty
            C = objSheetPagamenti.Range("C" & x).Value
            If C Is Nothing Then C = String.Empty
            If A = "" Then Exit For

            dtTablePagamenti.Rows.Add(New String() {A, B, C})
        Next

        'Creo il datatable Iva.
        For x = 2 To objSheetIva.UsedRange.Rows.Count
            Dim A As String = String.Empty
            Dim B As String = String.Empty
            Dim C As String = String.Empty

            A = objSheetIva.Range("A" & x).Value
            If A Is Nothing Then A = String.Empty
            B = objSheetIva.Range("B" & x).Value
            If B Is Nothing Then B = String.Empty
            C = objSheetIva.Range("C" & x).Value
            If C Is Nothing Then C = String.Empty
            If A = "" Then Exit For

            dtTableCodiciIva.Rows.Add(New String() {A, B, C})
        Next

        ' After a normal run objApp is Nothing, so the Finally block does not quit Excel a second
        ' time; after an exception it quits so no Excel process is left running.
        objBook.Close()
        objApp.Quit()
        objApp = Nothing
        objBook = Nothing
        objSheet = Nothing
        objSheetPagamenti = Nothing
        objSheetIva = Nothing
        Finally
            If objApp IsNot Nothing Then objApp.Quit()
        End Try

    End Sub
    ''' <summary>
    ''' Copies the template to a file named with the current day, month and year without zero
    ''' padding, e.g. day 5 month 3 gives _5_3_ plus the year, then writes one to three rows per
    ''' document of dtTable on sheet "Data", starting at row 7, and opens the result.
    ''' </summary>
    Private Sub ExportaFileExcel()

        Dim sPathFile As String = My.Application.Info.DirectoryPath & "\temp\GALLERIX_Export_Fatture.xlsx"
        Dim sPathFileCopia As String = My.Application.Info.DirectoryPath & "\temp\GALLERIX_Export_Fatture_" & Today.Day & "_" & Today.Month & "_" & Today.Year & ".xlsx"


        Try
            ' An existing copy for the same day is deleted and replaced; if the file is locked,
            ' e.g. open in Excel, the error is shown and the export stops before Excel is started.
            If System.IO.File.Exists(sPathFileCopia) = False Then
                System.IO.File.Copy(sPathFile, sPathFileCopia, True)
            Else
                System.IO.File.Delete(sPathFileCopia)
                System.IO.File.Copy(sPathFile, sPathFileCopia, True)
            End If
        Catch ex As Exception
            MsgBox("Attenzione, impossibile sostituire il file " & sPathFileCopia & ": chiuderlo e riprovare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try


        Dim objApp As Object = CreateObject("Excel.Application")
        Try
        Dim objBook As Object = objApp.Workbooks.Open(sPathFileCopia, , False)

        Dim objSheet As Object = objBook.Worksheets("Data") 'Tabella Fatture.


        'Inizializzo le variabili.
        Dim nRigaExcel As Integer = 7

        ' n is the document counter in column A; every row written for the same document repeats
        ' it, while nRigaExcel advances once per written row.
        Dim n As Integer = 1
        Dim nTipoDoc As Integer = 0
        Dim sCliente As String = String.Empty
        Dim sTipoDoc As String = String.Empty
        Dim sNumDoc As String = String.Empty
        Dim sBanca As String = String.Empty

        For Each row As DataRow In dtTable.Rows

            sCliente = String.Empty
            sTipoDoc = String.Empty
            sBanca = String.Empty

            ' FAT and NTD give document kind 1, NTC gives 2; nTipoDoc is not reset per row, but
            ' the query only returns these three Tipo values, so one always matches.
            If row("Tipo").ToString = "FAT" Then nTipoDoc = 1
            If row("Tipo").ToString = "NTC" Then nTipoDoc = 2
            If row("Tipo").ToString = "NTD" Then nTipoDoc = 1

            ' Looks up the client by database id in the IdMSnet column; with no match sCliente
            ' stays empty and Val writes 0 in column D.
            Dim foundRowsCliente() As DataRow = Me.dtTableClienti.Select("IdMSnet='" & row("IdCliente").ToString & "'")
            If foundRowsCliente.Length > 0 Then
                sCliente = foundRowsCliente(0)("Customer").ToString
            End If

            ' sTipoDoc and sBanca are chosen from Tipo together with Nazione, which must be
            ' Italia, Intra, CEE or ExtraCEE; any other Nazione leaves both empty.
            If row("Tipo").ToString = "FAT" And row("Nazione") = "Italia" Then
                sTipoDoc = "CA"
                sBanca = "FA020010"
            End If
            If row("Tipo").ToString = "NTC" And row("Nazione") = "Italia" Then
                sTipoDoc = "CB"
                sBanca = "FA020010"
            End If
            If row("Tipo").ToString = "NTD" And row("Nazione") = "Italia" Then
                sTipoDoc = "CC"
                sBanca = "FA020010"
            End If


            If row("Tipo").ToString = "FAT" And row("Nazione") = "Intra" Then
                sTipoDoc = "CA"
                sBanca = "FA020040"
            End If
            If row("Tipo").ToString = "NTC" And row("Nazione") = "Intra" Then
                sTipoDoc = "CB"
                sBanca = "FA020040"
            End If
            If row("Tipo").ToString = "NTD" And row("Nazione") = "Intra" Then
                sTipoDoc = "CC"
                sBanca = "FA020040"
            End If

            If row("Tipo").ToString = "FAT" And row("Nazione") = "CEE" Then
                sTipoDoc = "CE"
                sBanca = "FA020020"
            End If
            If row("Tipo").ToString = "NTC" And row("Nazione") = "CEE" Then
                sTipoDoc = "CF"
                sBanca = "FA020020"
            End If
            If row("Tipo").ToString = "NTD" And row("Nazione") = "CEE" Then
                sTipoDoc = "CG"
                sBanca = "FA020020"
            End If

            If row("Tipo").ToString = "FAT" And row("Nazione") = "ExtraCEE" Then
                sTipoDoc = "CI"
                sBanca = "FA020030"
            End If
            If row("Tipo").ToString = "NTC" And row("Nazione") = "ExtraCEE" Then
                sTipoDoc = "CJ"
                sBanca = "FA020030"
            End If
            If row("Tipo").ToString = "NTD" And row("Nazione") = "ExtraCEE" Then
                sTipoDoc = "CK"
                sBanca = "FA020030"
            End If

            ' Client id 417 gets sBanca FA010040 whatever the document kind or Nazione.
            If row("IdCliente").ToString = "417" Then
                sBanca = "FA010040"
            End If

            ' Split payment replaces the document code with CN, CO or CQ; the SQL gives every note
            ' row split_payment 0, so only FAT rows arrive here with 1.
            If row("split_payment").ToString = 1 Then
                If row("Tipo").ToString = "FAT" Then
                    sTipoDoc = "CN"
                End If
                If row("Tipo").ToString = "NTC" Then
                    sTipoDoc = "CO"
                End If
                If row("Tipo").ToString = "NTD" Then
                    sTipoDoc = "CQ"
                End If
            End If

            Dim sDareAvere = String.Empty
            ' FAT and NTD rows get H in column DG, NTC rows get S.
            If row("Tipo").ToString = "FAT" Or row("Tipo").ToString = "NTD" Then
                sDareAvere = "H"
            Else
                sDareAvere = "S"
            End If

            Dim sCodiceIva As String = String.Empty
            Dim sCodicePagamento As String = String.Empty
            Dim sTipoPagamento As String = String.Empty
            Dim sDataPagamento As String = String.Empty

            Dim DecimalTotale As Decimal = 0
            Dim Bolli As Decimal = 0
            Dim SpeseIncassoImp As Decimal = 0

            ' With a VAT lookup match, id_iva 5 becomes FF, or FG for ExtraCEE, and any other id
            ' takes Codice from the sheet; with no match the code stays empty. Split payment then
            ' forces SC.
            Dim foundRowsIva() As DataRow = Me.dtTableCodiciIva.Select("IdMSnet='" & row("id_iva").ToString & "'")
            If foundRowsIva.Length > 0 Then

                If row("id_iva").ToString = "5" Then
                    If row("Nazione").ToString <> "ExtraCEE" Then
                        sCodiceIva = "FF"
                    Else
                        sCodiceIva = "FG"
                    End If

                Else
                    sCodiceIva = foundRowsIva(0)("Codice").ToString
                End If

            End If
            If row("split_payment").ToString = 1 Then 'valgono i due caratteri S e P.
                sCodiceIva = "SC"
            End If

            Dim sNumFatt As String = String.Empty
            ' Suffixes replace rather than add to each other: Numero 12 gives 12SP for split
            ' payment, 12C for NTC and 12D for NTD.
            sNumFatt = row("Numero").ToString
            If row("split_payment").ToString = 1 Then 'valgono i due caratteri S e P.
                sNumFatt = row("Numero").ToString & "SP"
            End If
            If row("Tipo").ToString = "NTC" Then
                sNumFatt = row("Numero").ToString & "C"
            End If
            If row("Tipo").ToString = "NTD" Then
                sNumFatt = row("Numero").ToString & "D"
            End If

            Dim foundRowsPagamenti() As DataRow = Me.dtTablePagamenti.Select("IdMSnet='" & row("id_pag").ToString & "'")
            ' Fills the payment code and due date; sTipoPagamento is never assigned by
            ' getCodicePagamento, so it stays empty unless the payments sheet has this id, in
            ' which case its Codice is used.
            Call getCodicePagamento(row("id_pag"), row("Nazione"), CDate(row("Data")).ToShortDateString, sCodicePagamento, sTipoPagamento, sDataPagamento)
            If foundRowsPagamenti.Length > 0 Then
                sTipoPagamento = foundRowsPagamenti(0)("Codice").ToString
            End If


            Bolli = row("bolli")
            SpeseIncassoImp = row("spese_incasso")
            Dim SpeseIncassoLordo As Decimal = 0
            ' Collection costs are grossed up by the row's VAT rate through
            ' mdlGenerale.AggiungiIVA, unless split payment applies or the rate is 0; e.g. costs
            ' of 2 at rate 0 stay 2.
            If SpeseIncassoImp > 0 And row("split_payment").ToString = 0 Then
                If Val(row("aliquota")) <> 0 Then
                    SpeseIncassoLordo = mdlGenerale.AggiungiIVA(SpeseIncassoImp, CInt(Val(row("aliquota"))))
                Else
                    SpeseIncassoLordo = SpeseIncassoImp
                End If
            Else
                SpeseIncassoLordo = SpeseIncassoImp
            End If


            ' Split payment totals on Imponibile, other rows on Totale; the absolute value makes
            ' notes positive, e.g. an NTC with Totale -122 and bolli 2 gives 124.
            If row("split_payment").ToString = 1 Then
                DecimalTotale = (Math.Abs(CDec(row("Imponibile"))) + Bolli)
            Else
                DecimalTotale = (Math.Abs(CDec(row("Totale"))) + Bolli)
            End If

            ' Main row: column K holds the full total and DH the part left after gross collection
            ' costs and bolli, so the DH values of the document's rows add up to K, e.g. Totale
            ' 100, bolli 2, costs 5 give K 102 and DH 95, 2 and 5.
            objSheet.Range("A" & nRigaExcel).Value = n
            objSheet.Range("B" & nRigaExcel).Value = "CI03"

            objSheet.Range("C" & nRigaExcel).Value = nTipoDoc
            objSheet.Range("D" & nRigaExcel).Value = Val(sCliente)
            objSheet.Range("E" & nRigaExcel).Value = sNumFatt
            ' Converting to a short date string and back drops the time part of Data.
            objSheet.Range("F" & nRigaExcel).Value = CDate(CDate(row("Data")).ToShortDateString)
            objSheet.Range("G" & nRigaExcel).Value = CDate(CDate(row("Data")).ToShortDateString)
            objSheet.Range("H" & nRigaExcel).Value = sTipoDoc

            objSheet.Range("J" & nRigaExcel).Value = "EUR"
            objSheet.Range("K" & nRigaExcel).Value = Math.Abs(DecimalTotale)
            ' sDataPagamento is a string built by getCodicePagamento in the current culture, and
            ' CDate parses it back with the same culture.
            objSheet.Range("P" & nRigaExcel).Value = CDate(sDataPagamento)
            objSheet.Range("S" & nRigaExcel).Value = sCodicePagamento
            objSheet.Range("AG" & nRigaExcel).Value = sTipoPagamento

            objSheet.Range("DE" & nRigaExcel).Value = sBanca '*** Dati azienda(BANCA) ***
            objSheet.Range("DG" & nRigaExcel).Value = sDareAvere
            objSheet.Range("DH" & nRigaExcel).Value = DecimalTotale - SpeseIncassoLordo - Bolli

            objSheet.Range("DI" & nRigaExcel).Value = sCodiceIva
            objSheet.Range("DM" & nRigaExcel).Value = "I373000000"


            '*** Bolli ***
            If Bolli > 0 Then
                ' Extra row for bolli, repeating the document's header fields with the fixed
                ' values FC040010 in DE and EG in DI, and the bolli amount in DH.
                nRigaExcel += 1
                objSheet.Range("A" & nRigaExcel).Value = n
                objSheet.Range("B" & nRigaExcel).Value = "CI03"
                objSheet.Range("C" & nRigaExcel).Value = nTipoDoc
                objSheet.Range("D" & nRigaExcel).Value = Val(sCliente)
                objSheet.Range("E" & nRigaExcel).Value = sNumFatt
                objSheet.Range("F" & nRigaExcel).Value = CDate(CDate(row("Data")).ToShortDateString)
                objSheet.Range("G" & nRigaExcel).Value = CDate(CDate(row("Data")).ToShortDateString)
                objSheet.Range("H" & nRigaExcel).Value = sTipoDoc

                objSheet.Range("J" & nRigaExcel).Value = "EUR"
                objSheet.Range("K" & nRigaExcel).Value = Math.Abs(DecimalTotale)
                objSheet.Range("P" & nRigaExcel).Value = CDate(sDataPagamento)
                objSheet.Range("S" & nRigaExcel).Value = sCodicePagamento
                objSheet.Range("AG" & nRigaExcel).Value = sTipoPagamento

                objSheet.Range("DE" & nRigaExcel).Value = "FC040010" '*** Dati azienda(BOLLI) ***
                objSheet.Range("DG" & nRigaExcel).Value = sDareAvere

                objSheet.Range("DH" & nRigaExcel).Value = Math.Abs(Bolli)

                objSheet.Range("DI" & nRigaExcel).Value = "EG"
                objSheet.Range("DM" & nRigaExcel).Value = "I373000000"
            End If


            '*** Spese d'incasso ***
            If SpeseIncassoImp > 0 Then

                ' Extra row for collection costs with FC040100 in DE, the grossed-up amount in DH
                ' and the document's own VAT code in DI.
                nRigaExcel += 1
                objSheet.Range("A" & nRigaExcel).Value = n
                objSheet.Range("B" & nRigaExcel).Value = "CI03"
                objSheet.Range("C" & nRigaExcel).Value = nTipoDoc
                objSheet.Range("D" & nRigaExcel).Value = Val(sCliente)
                objSheet.Range("E" & nRigaExcel).Value = sNumFatt
                objSheet.Range("F" & nRigaExcel).Value = CDate(CDate(row("Data")).ToShortDateString)
                objSheet.Range("G" & nRigaExcel).Value = CDate(CDate(row("Data")).ToShortDateString)
                objSheet.Range("H" & nRigaExcel).Value = sTipoDoc

                objSheet.Range("J" & nRigaExcel).Value = "EUR"
                objSheet.Range("K" & nRigaExcel).Value = Math.Abs(DecimalTotale)
                objSheet.Range("P" & nRigaExcel).Value = CDate(sDataPagamento)
                objSheet.Range("S" & nRigaExcel).Value = sCodicePagamento
                objSheet.Range("AG" & nRigaExcel).Value = sTipoPagamento

                objSheet.Range("DE" & nRigaExcel).Value = "FC040100" '*** Dati azienda(SPESE INCASSO) ***
                objSheet.Range("DG" & nRigaExcel).Value = sDareAvere
                objSheet.Range("DH" & nRigaExcel).Value = Math.Abs(SpeseIncassoLordo)
                objSheet.Range("DI" & nRigaExcel).Value = sCodiceIva
                objSheet.Range("DM" & nRigaExcel).Value = "I373000000"
            End If


            'Preparo la nuova riga.
            nRigaExcel += 1
            ' Both counters move on only here, after every row of the current document has been
            ' written.
            n += 1
        Next

        ' Saves the dated copy, then closes the workbook and Excel; on failure the Finally block
        ' turns off alerts so Excel quits without asking to save.
        objBook.Save()
        objBook.Close()
        objApp.Quit()
        objApp = Nothing
        Finally
            If objApp IsNot Nothing Then
                objApp.DisplayAlerts = False
                objApp.Quit()
            End If
        End Try
        Threading.Thread.Sleep(500)
        ' After a 500 ms pause the saved copy is opened with its associated program.
        System.Diagnostics.Process.Start(sPathFileCopia)

    End Sub

    ''' <summary>
    ''' Maps a payment id to a payment code and a due date counted from the document date. The area
    ''' code is A for Italia and B for any other Nazione; ids 1, 4 and 6 use fixed codes and ids not
    ''' listed take the area code due the same day. E.g. id 10 for Italia gives A, due 30 days after
    ''' the document date. The due date returns as a string built with the current culture.
    ''' </summary>
    Private Sub getCodicePagamento(ByVal nIdPagamento As Integer, ByVal sNazione As String, ByVal sDataFattura As String, ByRef sCodicePagamento As String, ByRef sTipoPagamento As String, ByRef sDataPagamento As String)

        Dim sCodiceArea As String = String.Empty

        If sNazione = "Italia" Then
            sCodiceArea = "A"
        Else
            sCodiceArea = "B"
        End If


        Select Case nIdPagamento
            Case 1
                sCodicePagamento = "J"
                sDataPagamento = sDataFattura
            Case 3
                sCodicePagamento = sCodiceArea
                sDataPagamento = sDataFattura
            Case 4
                sCodicePagamento = "R"
                sDataPagamento = CDate(sDataFattura).AddDays(60)
            Case 5
                sCodicePagamento = sCodiceArea
                sDataPagamento = CDate(sDataFattura).AddDays(120)
            Case 6
                sCodicePagamento = "R"
                sDataPagamento = CDate(sDataFattura).AddDays(90)
            Case 7
                sCodicePagamento = sCodiceArea
                sDataPagamento = CDate(sDataFattura).AddDays(60)
            Case 8
                sCodicePagamento = sCodiceArea
                sDataPagamento = CDate(sDataFattura).AddDays(90)
            Case 10
                sCodicePagamento = sCodiceArea
                sDataPagamento = CDate(sDataFattura).AddDays(30)
            Case 24
                sCodicePagamento = sCodiceArea
                sDataPagamento = CDate(sDataFattura).AddDays(45)
            Case 29
                sCodicePagamento = sCodiceArea
                sDataPagamento = sDataFattura

            Case Else
                sCodicePagamento = sCodiceArea
                sDataPagamento = sDataFattura
        End Select
    End Sub

#End Region

End Class
