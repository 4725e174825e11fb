' Shows invoicing statistics in a grid, in one of four summary modes picked from cmbTipoRiepilogo:
' invoiced totals with credit and debit notes, sales by programme, sales by principal customer,
' and a price check against customer list prices. CompilaGrid builds the SQL for the selected
' mode, fills a DataSet from MySQL, rebinds devGrid and then calls the format routine that matches
' that mode. The format routines reach columns by the aliases the queries produce, so a query
' alias and its format routine must change together. The price-check mode adds a second pass,
' getListinoCliente, which overwrites one column row by row. The toolbar buttons reload, filter,
' print to PDF or export to Excel whatever the grid currently shows.
Imports MySql.Data.MySqlClient
Imports EvdaDex.mdlGenerale
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars


''' <summary>
''' Form class; the selected summary mode in cmbTipoRiepilogo is the only state that ties loading,
''' formatting and row colouring together.
''' </summary>
Public Class frmStatiticaFatturazione

    ''' <summary>
    ''' Selects the default mode when the form opens; if this changes the editor's value,
    ''' cmbTipoRiepilogo_EditValueChanged fires and loads the grid.
    ''' </summary>
    Private Sub frmStatiticaFatturazione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbTipoRiepilogo.EditValue = "Fatturato"
    End Sub

    ''' <summary>
    ''' Reloads the grid for the mode currently selected, picking up database changes made since the
    ''' last load.
    ''' </summary>
    Private Sub btnAggiorna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()
    End Sub

    ''' <summary>
    ''' Opens the grid's filter editor with the Anno column preselected, so every mode must keep an
    ''' Anno column.
    ''' </summary>
    Private Sub btnFiltri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        devGridView.ShowFilterEditor(devGridView.Columns.Item("Anno"))
    End Sub
    ''' <summary>
    ''' Exports the grid, including its current grouping, summaries and filters, to a PDF and opens
    ''' it in the viewer registered for that file type.
    ''' </summary>
    Private Sub btnStampa_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim sFileNamePDF As String = String.Empty

        ' A new GUID names each file, so repeated prints never overwrite each other; the path is
        ' joined without a separator, so m_Local_Dir_Temp must already end with one.
        sFileNamePDF = m_Local_Dir_Temp & System.Guid.NewGuid().ToString() & ".pdf"
        devGrid.ExportToPdf(sFileNamePDF)
        System.Diagnostics.Process.Start(sFileNamePDF)
    End Sub

    ''' <summary>
    ''' Lets the user pick a target file, writes the grid as an Excel workbook and opens it.
    ''' </summary>
    Private Sub btnEsporta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim oSaveDialog As New SaveFileDialog
        Dim sNomeFile As String = String.Empty

        oSaveDialog.Filter = "Export Excel|*.xls"

        If oSaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            sNomeFile = oSaveDialog.FileName
            ' Guards against an empty name being returned even though the dialog reported OK.
            If sNomeFile <> String.Empty Then
                devGrid.ExportToXls(sNomeFile)
                System.Diagnostics.Process.Start(sNomeFile)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads data for the selected mode and applies the matching layout; the query, binding and
    ''' formatting must run in this order because formatting looks up columns created by the
    ''' binding.
    ''' </summary>
    Public Sub CompilaGrid()
        Dim oConnection As New MySqlConnection
        Dim oDataAdapter As New MySqlDataAdapter
        Dim oDataSet As New DataSet
        Dim sQuery As String = String.Empty

        ' The wait cursor is reset on the failure path in Catch and at the end on success, so
        ' every exit restores the default cursor.
        Me.Cursor = Cursors.WaitCursor
        oConnection.ConnectionString = mdlDatabase.m_ConnectionString
        Try
        oConnection.Open()

        ' Fatturato mode: one result set of invoices, credit notes and debit notes, told apart by
        ' the literal Tipo column (FAT, NTC, NTD).
        If cmbTipoRiepilogo.EditValue = "Fatturato" Then

            ' Sets the MySQL session locale to Italian; it is sent in the same command text, ahead
            ' of the selects, so it applies to the same session.
            sQuery = "SET lc_time_names = 'it_IT';"

            ' Invoices with flag 'A'; collection charges (spese_incasso) are taken out of both
            ' Imponibile and Totale, e.g. taxable 1000, tax 220, charges 5 gives Imponibile 995
            ' and Totale 1215.
            sQuery = sQuery & "(SELECT fatture.id_sys, fatture.Anno, MONTH(fatture.Data) AS Mese, " & _
            " fatture.Numero, fatture.Data, clienti.ragione AS Cliente, tipo_pagamento.Descrizione AS Pagamento, (fatture.Imponibile-fatture.spese_incasso) AS Imponibile, fatture.Imposta, (fatture.imponibile+fatture.imposta-fatture.spese_incasso) AS Totale, 'FAT' AS Tipo " & _
            " FROM clienti, fatture, tipo_pagamento " & _
            " WHERE fatture.id_cli=clienti.id_sys AND fatture.id_pag=tipo_pagamento.id_sys AND fatture.flag='A' ORDER BY fatture.Data DESC)"

            ' UNION drops identical rows, but the differing Tipo literal keeps rows from different
            ' branches apart.
            sQuery = sQuery & " UNION "

            ' Credit notes (tipo 'C') have Imponibile and Totale negated so group sums net them
            ' off against invoices: taxable 100, tax 22, no charges gives Imponibile -100 and
            ' Totale -122.
            sQuery = sQuery & "(SELECT note_cd.id_sys, note_cd.Anno, MONTH(note_cd.Data) AS Mese, " & _
            " note_cd.Numero, note_cd.Data, clienti.ragione AS Cliente, tipo_pagamento.Descrizione AS Pagamento, - (note_cd.Imponibile-note_cd.spese_incasso) AS Imponibile, note_cd.Imposta, - (note_cd.imponibile+note_cd.imposta-note_cd.spese_incasso) AS Totale, 'NTC' AS Tipo " & _
            " FROM clienti, note_cd, tipo_pagamento " & _
            " WHERE note_cd.id_cli=clienti.id_sys AND note_cd.id_pag=tipo_pagamento.id_sys AND note_cd.tipo='C' AND note_cd.flag='A' ORDER BY note_cd.Data DESC)"

            sQuery = sQuery & " UNION "

            ' Debit notes (tipo 'D') keep positive amounts, like invoices; the column list matches
            ' the other two branches, as the UNION requires.
            sQuery = sQuery & "(SELECT note_cd.id_sys, note_cd.Anno, MONTH(note_cd.Data) AS Mese, " & _
           " note_cd.Numero, note_cd.Data, clienti.ragione AS Cliente, tipo_pagamento.Descrizione AS Pagamento, (note_cd.Imponibile-note_cd.spese_incasso) AS Imponibile, note_cd.Imposta, (note_cd.imponibile+note_cd.imposta-note_cd.spese_incasso) AS Totale, 'NTD' AS Tipo " & _
           " FROM clienti, note_cd, tipo_pagamento " & _
           " WHERE note_cd.id_cli=clienti.id_sys AND note_cd.id_pag=tipo_pagamento.id_sys AND note_cd.tipo='D' AND note_cd.flag='A' ORDER BY note_cd.Data DESC)"

        End If

        ' Programma mode: one row per delivery-note line billed on an invoice, joined through
        ' acceptance and part number to its programme and customer.
        If cmbTipoRiepilogo.EditValue = "Programma" Then

            ' Importo is quantity shipped times the invoice-line price, e.g. 12 pieces at 3.50
            ' gives 42.00; there is no flag filter here, unlike Fatturato.
            sQuery = "SELECT fatture.id_sys, clienti.id_sys AS CodiceCliente, clienti.ragione AS Cliente, programmi.descrizione AS Programma, " & _
            " Fatture.Anno, Fatture.Data, Fatture.Numero, partnumber.Codice, partnumber.descrizione AS Partnumber, bolle_item.qnt_spedita AS Quantita," & _
            " fatture_item.Prezzo, " & _
            " (bolle_item.qnt_spedita*fatture_item.Prezzo) AS Importo" & _
            " FROM bolle_item, fatture, clienti, accettazioni, partnumber, programmi, fatture_item" & _
            " WHERE bolle_item.id_fat = fatture.id_sys AND bolle_item.id_acc=accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys AND partnumber.id_pro=programmi.id_sys AND fatture_item.id_ddt=bolle_item.id_sys AND fatture.id_cli=clienti.id_sys" & _
            " ORDER BY Fatture.Data DESC, Fatture.Numero DESC"

        End If

        ' Clienti Principale mode: the same line-level detail as Programma, but tied to the
        ' principal customer of the part number instead of the invoice customer.
        If cmbTipoRiepilogo.EditValue = "Clienti Principale" Then

            sQuery = "SELECT fatture.id_sys, clienti_principali.descrizione AS ClientePrincipale, Fatture.Anno, Fatture.Data, Fatture.Numero, partnumber.Codice, " & _
            " partnumber.descrizione AS Partnumber, bolle_item.qnt_spedita AS Quantita, fatture_item.Prezzo, " & _
            " (bolle_item.qnt_spedita*fatture_item.Prezzo) AS Importo" & _
            " FROM bolle_item, fatture, accettazioni, partnumber, clienti_principali, fatture_item " & _
            " WHERE bolle_item.id_fat = fatture.id_sys AND bolle_item.id_acc=accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys AND partnumber.id_clp=clienti_principali.id_sys AND fatture_item.id_ddt=bolle_item.id_sys" & _
            " ORDER BY Fatture.Data DESC, Fatture.Numero DESC"

        End If

        ' Controllo Prezzi mode: invoice lines of the current calendar year only, with the part
        ' and customer ids that the list-price lookup needs.
        If cmbTipoRiepilogo.EditValue = "Controllo Prezzi" Then

            ' Listino starts as a copy of Prezzo only to create the column; getListinoCliente
            ' later overwrites it with the customer's list price.
            sQuery = "SELECT fatture.id_sys, accettazioni.id_par, accettazioni.id_cli, Fatture.Anno, Fatture.Data, Fatture.Numero, partnumber.Codice, " & _
            " partnumber.descrizione AS Partnumber, bolle_item.qnt_spedita AS Quantita, fatture_item.Prezzo, fatture_item.Prezzo AS Listino" & _
            " FROM bolle_item, fatture, accettazioni, partnumber, fatture_item" & _
            " WHERE bolle_item.id_fat = fatture.id_sys AND bolle_item.id_acc=accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys AND fatture_item.id_ddt=bolle_item.id_sys AND Fatture.Anno=" & Today.Year & _
            " ORDER BY Fatture.Data DESC, Fatture.Numero DESC"

        End If

        ' If no mode matched, sQuery is still empty when it reaches the adapter.
        oDataAdapter = New MySqlDataAdapter(sQuery, oConnection)
        oDataAdapter.Fill(oDataSet, "Table")

        ' Clearing the columns before rebinding makes the grid rebuild them from the new table,
        ' dropping grouping, summaries and widths left by the previous mode.
        devGridView.Columns.Clear()
        devGrid.DataSource = oDataSet.Tables("Table")

        Catch
            ' Restores the cursor and rethrows the original error, so the caller sees the failure
            ' and no formatting runs on a half-loaded grid.
            Me.Cursor = Cursors.Default
            Throw
        Finally
            ' Runs on both success and failure, so the connection is released before the grid is
            ' formatted.
            oDataAdapter.Dispose()
            oDataSet.Dispose()
            oConnection.Dispose()
        End Try

        ' Each mode has its own layout; the mode names here must match the strings tested above
        ' and in devGridView_RowStyle.
        If cmbTipoRiepilogo.EditValue = "Fatturato" Then GridFormat()
        If cmbTipoRiepilogo.EditValue = "Programma" Then GridFormatProgramma()
        If cmbTipoRiepilogo.EditValue = "Clienti Principale" Then GridFormatClientiPrincipali()
        ' List prices are filled in before formatting, while the grid is still ungrouped, so row
        ' handles 0 to RowCount-1 map straight to data rows.
        If cmbTipoRiepilogo.EditValue = "Controllo Prezzi" Then
            getListinoCliente()
            GridFormatControlloPrezzi()
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Layout for Clienti Principale: read-only grid with an auto-filter row, hidden id,
    ''' fixed-width numeric columns, totals per group and overall, grouped by year and principal
    ''' customer.
    ''' </summary>
    Private Sub GridFormatClientiPrincipali()

        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        ' Focusing the auto-filter row and opening its editor lets the user start typing a filter
        ' at once.
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.ShowEditor()

        ' id_sys is kept in the data but hidden from view.
        devGridView.Columns.Item("id_sys").Visible = False

        ' Fixed widths keep the numeric and date columns from stretching when the grid resizes; n0
        ' shows whole quantities and c2 shows currency with two decimals.
        devGridView.Columns.Item("Numero").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Numero").Width = 100
        devGridView.Columns.Item("Data").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Data").Width = 120
        devGridView.Columns.Item("Quantita").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Quantita").Width = 100
        devGridView.Columns.Item("Quantita").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Quantita").DisplayFormat.FormatString = "n0"
        devGridView.Columns.Item("Prezzo").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Prezzo").Width = 100
        devGridView.Columns.Item("Prezzo").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Prezzo").DisplayFormat.FormatString = "c2"
        devGridView.Columns.Item("Importo").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Importo").Width = 100
        devGridView.Columns.Item("Importo").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Importo").DisplayFormat.FormatString = "c2"

        ' Clears group footers left by an earlier mode before adding sums of quantity, price and
        ' amount for each group.
        devGridView.GroupSummary.Clear()
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantita", devGridView.Columns("Quantita"), "{0:N0}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Prezzo", devGridView.Columns("Prezzo"), "{0:C2}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Importo", devGridView.Columns("Importo"), "{0:C2}")})

        ' Column footers over all rows: a row count under Numero and sums under the numeric
        ' columns.
        devGridView.Columns("Numero").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N Righe: {0:N0}")
        devGridView.Columns("Quantita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")
        devGridView.Columns("Prezzo").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")
        devGridView.Columns("Importo").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")

        ' Grouping order sets the nesting: year outside, principal customer inside.
        devGridView.Columns("Anno").Group()
        devGridView.Columns("ClientePrincipale").Group()

        ' Descending sorts put the latest year first and the newest documents first inside each
        ' group.
        devGridView.Columns("Anno").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("ClientePrincipale").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Data").SortOrder = DevExpress.Data.ColumnSortOrder.Descending

        ' Groups open fully expanded so all detail rows are visible without clicking.
        devGridView.ExpandAllGroups()

    End Sub

    ''' <summary>
    ''' Layout for Programma: same scheme as the principal-customer view, with a fixed-width
    ''' customer code column and grouping by year and programme.
    ''' </summary>
    Private Sub GridFormatProgramma()

        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.ShowEditor()

        devGridView.Columns.Item("id_sys").Visible = False

        devGridView.Columns.Item("CodiceCliente").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("CodiceCliente").Width = 100
        devGridView.Columns.Item("Numero").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Numero").Width = 100
        devGridView.Columns.Item("Data").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Data").Width = 120
        devGridView.Columns.Item("Quantita").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Quantita").Width = 100
        devGridView.Columns.Item("Quantita").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Quantita").DisplayFormat.FormatString = "n0"
        devGridView.Columns.Item("Prezzo").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Prezzo").Width = 100
        devGridView.Columns.Item("Prezzo").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Prezzo").DisplayFormat.FormatString = "c2"
        devGridView.Columns.Item("Importo").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Importo").Width = 100
        devGridView.Columns.Item("Importo").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Importo").DisplayFormat.FormatString = "c2"

        devGridView.GroupSummary.Clear()
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantita", devGridView.Columns("Quantita"), "{0:N0}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Prezzo", devGridView.Columns("Prezzo"), "{0:C2}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Importo", devGridView.Columns("Importo"), "{0:C2}")})

        devGridView.Columns("Numero").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N Righe: {0:N0}")
        devGridView.Columns("Quantita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")
        devGridView.Columns("Prezzo").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")
        devGridView.Columns("Importo").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")

        ' Year groups contain one group per programme, both sorted descending.
        devGridView.Columns("Anno").Group()
        devGridView.Columns("Programma").Group()

        devGridView.Columns("Anno").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Programma").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Data").SortOrder = DevExpress.Data.ColumnSortOrder.Descending

        devGridView.ExpandAllGroups()

    End Sub

    ''' <summary>
    ''' Layout for Fatturato: currency formatting on taxable, tax and total, a narrow Tipo column,
    ''' and grouping by year and month.
    ''' </summary>
    Private Sub GridFormat()

        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.ShowEditor()

        ' Data is narrower here than in the line-level views, 100 instead of 120.
        devGridView.Columns.Item("id_sys").Visible = False
        devGridView.Columns.Item("Numero").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Numero").Width = 100
        devGridView.Columns.Item("Data").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Data").Width = 100
        devGridView.Columns.Item("Imponibile").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Imponibile").Width = 100
        devGridView.Columns.Item("Imponibile").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Imponibile").DisplayFormat.FormatString = "c2"
        devGridView.Columns.Item("Imposta").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Imposta").Width = 100
        devGridView.Columns.Item("Imposta").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Imposta").DisplayFormat.FormatString = "c2"
        devGridView.Columns.Item("Totale").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Totale").Width = 100
        devGridView.Columns.Item("Totale").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Totale").DisplayFormat.FormatString = "c2"

        ' Tipo holds only the three-letter document codes, so 60 pixels is enough.
        devGridView.Columns.Item("Tipo").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Tipo").Width = 60

        ' Group footers sum Totale, Imponibile and Imposta; negated credit notes reduce these
        ' sums.
        devGridView.GroupSummary.Clear()
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Totale", devGridView.Columns("Totale"), "{0:C2}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Imponibile", devGridView.Columns("Imponibile"), "{0:C2}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Imposta", devGridView.Columns("Imposta"), "{0:C2}")})

        devGridView.Columns("Numero").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N Righe: {0:N0}")
        devGridView.Columns("Imponibile").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")
        devGridView.Columns("Imposta").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")
        devGridView.Columns("Totale").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")

        ' Mese comes from MONTH() in the query, so groups are month numbers 1 to 12 inside each
        ' year, newest first.
        devGridView.Columns("Anno").Group()
        devGridView.Columns("Mese").Group()

        devGridView.Columns("Anno").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Mese").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Data").SortOrder = DevExpress.Data.ColumnSortOrder.Descending

        devGridView.ExpandAllGroups()

    End Sub

    ''' <summary>
    ''' Layout for Controllo Prezzi: no grouping, so rows stay in a flat list whose colour comes
    ''' from the price comparison in devGridView_RowStyle.
    ''' </summary>
    Private Sub GridFormatControlloPrezzi()

        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.ShowEditor()

        ' The ids used for the list-price lookup stay in the data source but are hidden.
        devGridView.Columns.Item("id_sys").Visible = False
        devGridView.Columns.Item("id_cli").Visible = False
        devGridView.Columns.Item("id_par").Visible = False

        devGridView.Columns.Item("Numero").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Numero").Width = 100
        devGridView.Columns.Item("Data").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Data").Width = 120
        devGridView.Columns.Item("Quantita").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Quantita").Width = 100
        devGridView.Columns.Item("Quantita").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Quantita").DisplayFormat.FormatString = "n0"
        devGridView.Columns.Item("Prezzo").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Prezzo").Width = 100
        devGridView.Columns.Item("Prezzo").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Prezzo").DisplayFormat.FormatString = "c2"
        ' Listino is formatted like Prezzo so both values appear side by side in the same currency
        ' format.
        devGridView.Columns.Item("Listino").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Listino").Width = 100
        devGridView.Columns.Item("Listino").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns.Item("Listino").DisplayFormat.FormatString = "c2"

        ' Column footers only; this mode sets no group summaries because nothing is grouped.
        devGridView.Columns("Numero").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N Righe: {0:N0}")
        devGridView.Columns("Quantita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")
        devGridView.Columns("Prezzo").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")
        devGridView.Columns("Listino").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")

    End Sub

    ''' <summary>
    ''' Any mode change reloads the grid at once, including the one caused by the default set in the
    ''' Load handler.
    ''' </summary>
    Private Sub cmbTipoRiepilogo_EditValueChanged(sender As Object, e As EventArgs) Handles cmbTipoRiepilogo.EditValueChanged
        CompilaGrid()
    End Sub

    ''' <summary>
    ''' Fills the Listino column for every grid row from partnumber_clienti, using one connection
    ''' opened here for all lookups.
    ''' </summary>
    Private Sub getListinoCliente()
        Dim oConnection As New MySqlConnection
        Dim i As Integer = 0
        Dim fPrezzo As String = ""

        Me.Cursor = Cursors.WaitCursor
        ' The connection is opened before the Try, so an open failure leaves the cursor set to
        ' wait.
        oConnection.ConnectionString = mdlDatabase.m_ConnectionString
        oConnection.Open()

        Try
        ' Walks row handles 0 to RowCount-1 in view order; this relies on the grid not being
        ' grouped, since group rows would have their own handles.
        For i = 0 To devGridView.RowCount - 1

            ' Each row costs one query, so the time taken grows with the number of invoice lines
            ' in the current year.
            fPrezzo = getPrezzoPnCliente(oConnection, devGridView.GetRowCellValue(i, "id_par"), devGridView.GetRowCellValue(i, "id_cli"))
            ' Writing back into the bound row changes the DataTable, which makes the row repaint
            ' and re-run the colour check.
            devGridView.SetRowCellValue(i, "Listino", fPrezzo)

        Next

        Finally
            ' Disposing the connection and resetting the cursor run even if a lookup throws.
            oConnection.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns the list price of a part number for a customer; the caller owns the connection and
    ''' must pass it already open, as it is neither opened nor closed here.
    ''' </summary>
    Public Function getPrezzoPnCliente(ByRef oConnection As MySqlConnection, ByVal id_par As Long, ByVal id_cli As Long) As Decimal
        Dim oCommand As New MySqlCommand
        Dim oReader As MySqlDataReader
        ' Defaults to zero, which is what comes back when the customer has no list price for the
        ' part.
        getPrezzoPnCliente = 0

        oCommand.Connection = oConnection
        ' Sorting descending and reading only the first row returns the highest price when several
        ' exist: 12.50 and 10.00 give 12.50.
        oCommand.CommandText = "SELECT listino FROM partnumber_clienti " & _
                                " WHERE id_par=@id_par AND id_cli=@id_cli ORDER BY listino DESC"
        ' Parameters carry both ids, so the values never become part of the SQL text.
        oCommand.Parameters.AddWithValue("@id_par", id_par)
        oCommand.Parameters.AddWithValue("@id_cli", id_cli)
        oReader = oCommand.ExecuteReader
        If oReader.Read Then
            getPrezzoPnCliente = oReader.Item("listino")
        End If
        ' The reader is closed before returning because the same connection is used again for the
        ' next row's lookup.
        oReader.Close()

        oCommand.Dispose()
        oReader = Nothing
    End Function

    ''' <summary>
    ''' Colours rows according to the current mode; it runs for each visible row every time the grid
    ''' paints.
    ''' </summary>
    Private Sub devGridView_RowStyle(sender As Object, e As RowStyleEventArgs) Handles devGridView.RowStyle
        ' Negative handles belong to group rows and the auto-filter row, which have no data cells
        ' to test.
        If e.RowHandle >= 0 Then
            ' In Fatturato mode, credit notes are drawn in red to set them apart from invoices and
            ' debit notes.
            If cmbTipoRiepilogo.EditValue = "Fatturato" Then
                If devGridView.GetRowCellValue(e.RowHandle, "Tipo").ToString() = "NTC" Then e.Appearance.ForeColor = Color.Red
            End If

            ' In Controllo Prezzi mode a row turns red when the billed price and list price differ
            ' as text; a part with no list price shows Listino 0 and turns red whenever it was
            ' billed at a nonzero price.
            If cmbTipoRiepilogo.EditValue = "Controllo Prezzi" Then
                If devGridView.GetRowCellValue(e.RowHandle, "Prezzo").ToString() <> devGridView.GetRowCellValue(e.RowHandle, "Listino").ToString() Then e.Appearance.ForeColor = Color.Red
            End If
        End If


    End Sub
End Class
