' Shows shipped delivery notes from MySQL in one DevExpress grid, either as a summary (one row per
' note, acceptance and invoice flag, with a summed amount) or as a detail list (one row per
' shipped item with part number and program). CompilaGrid and CompilaGridArticoli each query the
' database, clear the grid columns, rebind devGrid and then call their own format routine, which
' addresses columns by the query's aliases, so query and format routine must change together. The
' btnDettaglio toggle decides which pair runs on refresh. Print and export write whatever the grid
' currently shows, and double-clicking an amount opens the linked acceptance.
Imports MySql.Data.MySqlClient

Public Class frmStatiticaSpedizioni

    Private Sub frmStatiticaSpedizioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Loading always starts in summary mode, without looking at the state of btnDettaglio.
        CompilaGrid()

    End Sub

    Private Sub btnAggiorna_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick

        ' Refresh reruns the query that matches the current mode, so the column set and its
        ' formatting stay in step with the toggle.
        If btnDettaglio.Checked Then
            CompilaGridArticoli()
        Else
            CompilaGrid()
        End If

    End Sub

    Private Sub btnFiltri_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick

        ' The format routines hide the filter panel, so this editor, opened on Anno, is the way to
        ' see and change the combined filter beyond the auto filter row.
        devGridView.ShowFilterEditor(devGridView.Columns("Anno"))

    End Sub

    Private Sub btnStampa_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick

        Dim sPath As String = String.Empty
        'Mi genero un nome di file univoco
        sPath = m_Local_Dir_Temp & System.Guid.NewGuid().ToString() & ".pdf"
        'Esporto la griglia in PDF
        devGrid.ExportToPdf(sPath)
        'Visualizzo a video il file generato
        Process.Start(sPath)

    End Sub

    Private Sub btnEsporta_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick

        Dim dgFind As New SaveFileDialog
        Dim sFile As String = String.Empty

        ' Only .xlsx is offered, matching the ExportToXlsx call below.
        dgFind.Filter = "Export Excel|*.xlsx"

        If dgFind.ShowDialog = DialogResult.OK Then
            sFile = dgFind.FileName

            ' Guards against an empty name even after OK, so the export never runs without a
            ' target path.
            If sFile <> String.Empty Then
                'Esporto la griglia in Excel
                devGrid.ExportToXlsx(sFile)
                'Visualizzo a video il file generato
                Process.Start(sFile)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Summary query: items are joined to note, client, acceptance and shipping causal through
    ''' comma joins, so an item missing any of these rows is dropped; only notes with id_for = 0 and
    ''' both Flag = 'A' are kept. Importo sums qnt_spedita * Listino within each group, e.g. two
    ''' items of one acceptance with quantities 2 and 3 at price 10 give 50. Because
    ''' bolle_item.id_fat is in the GROUP BY, one acceptance on one note can appear twice if its
    ''' items were invoiced differently.
    ''' </summary>
    Sub CompilaGrid()

        Dim MySQLConn As New MySqlConnection
        Dim MySQLDa As New MySqlDataAdapter
        Dim MySQLDs As New DataSet

        Dim strQuery As String = String.Empty

        ' The wait cursor is set before Try so that Finally always restores it; any query error
        ' still reaches the calling event handler.
        Me.Cursor = Cursors.WaitCursor

        Try
        MySQLConn.ConnectionString = m_ConnectionString
        MySQLConn.Open()

        strQuery = "SELECT bolle.id_sys, bolle_item.id_acc, bolle.Anno, MONTH(bolle.Data) AS Mese, bolle.Numero AS NumeroBolla, bolle.Data AS DataBolla, " & _
                   " CONCAT(accettazioni.Anno, '/', accettazioni.Numero) AS Accettazione, bolle.id_cli AS Codice, clienti.Ragione, " & _
                   "SUM(bolle_item.qnt_spedita * accettazioni.Listino) AS Importo, IF(bolle.conto_visione=0, 'No', 'Si') AS ContoVisione, " & _
                   "IF(accettazioni.riparazione=0, 'No', 'Si') AS Riparazione, IF(bolle_item.id_fat=0, 'No', 'Si') AS Fatturata, " & _
                   "CONCAT(bolle.id_spe,' - ', causali_spedizioni.Descrizione) AS Spedizione FROM (bolle, bolle_item, clienti, accettazioni, causali_spedizioni) WHERE " & _
                   "bolle_item.id_bol = bolle.id_sys AND bolle_item.id_acc=accettazioni.id_sys AND bolle.id_cli=clienti.id_sys " & _
                   "AND bolle.id_spe=causali_spedizioni.id_sys " & _
                   "AND bolle.id_for=0 AND bolle.Flag='A' AND bolle_item.Flag='A' GROUP BY bolle.id_sys, bolle.anno, bolle.data, bolle.numero, bolle.id_cli, clienti.Ragione, " & _
                   "bolle_item.id_fat, accettazioni.Anno, accettazioni.Numero, " & _
                   "bolle.id_spe, causali_spedizioni.Descrizione " & _
                   "ORDER BY bolle.data desc"

        ' The connection is already open, so Fill uses it and leaves it open until the Dispose
        ' calls in Finally close it.
        MySQLDa = New MySqlDataAdapter(strQuery, MySQLConn)

        MySQLDa.Fill(MySQLDs, "Table")

        ' Columns must be cleared before rebinding so the grid regenerates them from the new
        ' table; otherwise columns, widths and summaries from the other mode would remain.
        devGridView.Columns.Clear()
        devGrid.DataSource = MySQLDs.Tables("Table")

        ' Formatting has to follow the binding because it looks up columns by name; a renamed
        ' alias makes Columns(...) return Nothing and the next property access throws.
        GridFormat()

        Finally
        MySQLDa.Dispose()
        MySQLDs.Dispose()
        MySQLConn.Dispose()

        Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Detail query: no GROUP BY, so each bolle_item row is one grid row, and Totale is computed
    ''' per row, e.g. 3 pieces at 12.50 give 37.50. The extra joins to partnumber and programmi drop
    ''' items whose acceptance has no matching part number or program.
    ''' </summary>
    Sub CompilaGridArticoli()

        Dim MySQLConn As New MySqlConnection
        Dim MySQLDa As New MySqlDataAdapter
        Dim MySQLDs As New DataSet

        Dim strQuery As String = String.Empty

        Me.Cursor = Cursors.WaitCursor

        Try
        MySQLConn.ConnectionString = m_ConnectionString
        MySQLConn.Open()


        strQuery = "SELECT bolle_item.id_acc, bolle.Anno, MONTH(bolle.Data) AS Mese, partnumber.Codice AS Partnumber, partnumber.Descrizione, programmi.descrizione AS Programma, " & _
                   " accettazioni.Data_Ricezione AS DataRicezione, CONCAT(accettazioni.Anno, '/', accettazioni.Numero) AS Accettazione, bolle.Data AS DataDDT, bolle.Numero AS NumeroDDT, bolle.id_cli AS Codice, clienti.Ragione AS Cliente, " & _
                   "accettazioni.sigle_nor_acc AS SigleNormative, accettazioni.reparto AS Reparto, bolle_item.qnt_spedita AS Quantita, Accettazioni.Listino AS Prezzo, (bolle_item.qnt_spedita *Accettazioni.Listino) AS Totale, " & _
                   "IF(accettazioni.riparazione=0, 'No', 'Si') AS Riparazione, IF(bolle.conto_visione=0, 'No', 'Si') AS ContoVisione, " & _
                   "CONCAT(bolle.id_spe,' - ', causali_spedizioni.Descrizione) AS Spedizione " & _
                   "FROM (bolle, bolle_item, clienti, causali_spedizioni, accettazioni, partnumber, programmi) WHERE bolle_item.id_bol = bolle.id_sys AND bolle_item.id_acc=accettazioni.id_sys AND bolle.id_cli=clienti.id_sys " & _
                   "AND bolle.id_spe=causali_spedizioni.id_sys AND accettazioni.id_par=partnumber.id_sys AND partnumber.id_pro=programmi.id_sys AND " & _
                   "bolle.id_for=0 AND bolle.Flag='A' AND bolle_item.Flag='A'" & _
                   " ORDER BY bolle.data DESC, bolle.Numero DESC"

        MySQLDa = New MySqlDataAdapter(strQuery, MySQLConn)

        MySQLDa.Fill(MySQLDs, "Table")

        devGridView.Columns.Clear()
        devGrid.DataSource = MySQLDs.Tables("Table")

        GridFormatArticoli()

        Finally
        MySQLDa.Dispose()
        MySQLDs.Dispose()
        MySQLConn.Dispose()

        Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Sets up the summary layout: read-only cells, auto filter row, no group panel and no filter
    ''' panel.
    ''' </summary>
    Private Sub GridFormat()

        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never

        devGridView.FocusedRowHandle = -999997

        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow

        devGridView.ShowEditor()

        ' id_sys and id_acc stay in the data but are hidden; the double-click handler reads id_acc
        ' from the focused row.
        devGridView.Columns("id_sys").Visible = False
        devGridView.Columns("id_acc").Visible = False

        devGridView.Columns("NumeroBolla").OptionsColumn.FixedWidth = True
        devGridView.Columns("NumeroBolla").Width = 120
        devGridView.Columns("DataBolla").OptionsColumn.FixedWidth = True
        devGridView.Columns("DataBolla").Width = 120

        devGridView.Columns("Accettazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("Accettazione").Width = 140
        devGridView.Columns("Anno").OptionsColumn.FixedWidth = True
        devGridView.Columns("Anno").Width = 80
        devGridView.Columns("Codice").OptionsColumn.FixedWidth = True
        devGridView.Columns("Codice").Width = 80

        ' Importo is shown in the current culture's currency with two decimals, the same format as
        ' its footer and group sums.
        devGridView.Columns("Importo").OptionsColumn.FixedWidth = True
        devGridView.Columns("Importo").Width = 100
        devGridView.Columns("Importo").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns("Importo").DisplayFormat.FormatString = "c2"

        devGridView.Columns("ContoVisione").OptionsColumn.FixedWidth = True
        devGridView.Columns("ContoVisione").Width = 85
        devGridView.Columns("ContoVisione").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        devGridView.Columns("Riparazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("Riparazione").Width = 85
        devGridView.Columns("Riparazione").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        devGridView.Columns("Fatturata").OptionsColumn.FixedWidth = True
        devGridView.Columns("Fatturata").Width = 70
        devGridView.Columns("Fatturata").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

        devGridView.Columns("Spedizione").OptionsColumn.FixedWidth = True
        devGridView.Columns("Spedizione").Width = 150
        devGridView.Columns("Spedizione").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

        ' Both modes share devGridView and this runs on every refresh, so group summaries are
        ' cleared first; without it the sums would pile up. Column footer summaries need no
        ' clearing because the columns were recreated.
        devGridView.GroupSummary.Clear()

        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Importo", devGridView.Columns("Importo"), "{0:C2}")})

        ' The footer count is of grid rows, which are note/acceptance/invoice combinations, not
        ' distinct notes.
        devGridView.Columns("NumeroBolla").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N Righe: {0:N0}")
        devGridView.Columns("Importo").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")

        ' Grouping Anno then Mese nests months inside years; each group footer, in yellow, shows
        ' the Importo sum defined above.
        devGridView.Columns("Anno").Group()
        devGridView.Columns("Mese").Group()

        ' Years and months list newest first, and inside a month rows sort by note date and then
        ' note number, both descending.
        devGridView.Columns("Anno").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Mese").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("DataBolla").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("NumeroBolla").SortOrder = DevExpress.Data.ColumnSortOrder.Descending

        ' Groups are expanded so rows are visible at once instead of only the year headers.
        devGridView.ExpandAllGroups()

    End Sub

    ''' <summary>
    ''' Same layout rules as GridFormat for the detail columns; this query has no id_sys, so only
    ''' id_acc is hidden, and hiding id_sys here would throw.
    ''' </summary>
    Private Sub GridFormatArticoli()

        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never

        devGridView.FocusedRowHandle = -999997

        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow

        devGridView.ShowEditor()

        devGridView.Columns("id_acc").Visible = False

        devGridView.Columns("Codice").OptionsColumn.FixedWidth = True
        devGridView.Columns("Codice").Width = 80
        devGridView.Columns("NumeroDDT").OptionsColumn.FixedWidth = True
        devGridView.Columns("NumeroDDT").Width = 80
        devGridView.Columns("DataDDT").OptionsColumn.FixedWidth = True
        devGridView.Columns("DataDDT").Width = 80
        devGridView.Columns("DataRicezione").OptionsColumn.FixedWidth = True
        devGridView.Columns("DataRicezione").Width = 80
        devGridView.Columns("Accettazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("Accettazione").Width = 80
        devGridView.Columns("Quantita").OptionsColumn.FixedWidth = True
        devGridView.Columns("Quantita").Width = 100
        devGridView.Columns("Quantita").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns("Prezzo").OptionsColumn.FixedWidth = True
        devGridView.Columns("Prezzo").Width = 100
        devGridView.Columns("Prezzo").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns("Prezzo").DisplayFormat.FormatString = "c2"
        devGridView.Columns("Totale").OptionsColumn.FixedWidth = True
        devGridView.Columns("Totale").Width = 100
        devGridView.Columns("Totale").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns("Totale").DisplayFormat.FormatString = "c2"
        devGridView.Columns("Riparazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("Riparazione").Width = 80
        devGridView.Columns("ContoVisione").OptionsColumn.FixedWidth = True
        devGridView.Columns("ContoVisione").Width = 80

        devGridView.Columns("Spedizione").OptionsColumn.FixedWidth = True
        devGridView.Columns("Spedizione").Width = 150
        devGridView.Columns("Spedizione").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

        devGridView.GroupSummary.Clear()

        ' Each month and year group footer gets both the quantity sum and the currency total.
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantita", devGridView.Columns("Quantita"), "{0:N0}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Totale", devGridView.Columns("Totale"), "{0:C2}")})

        ' Count, quantity and total appear in the footer under Partnumber, Quantita and Totale
        ' respectively.
        devGridView.Columns("Partnumber").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N Righe: {0:N0}")
        devGridView.Columns("Quantita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")
        devGridView.Columns("Totale").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")

        devGridView.Columns("Anno").Group()
        devGridView.Columns("Mese").Group()

        devGridView.Columns("Anno").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Mese").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("DataDDT").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("NumeroDDT").SortOrder = DevExpress.Data.ColumnSortOrder.Descending

        devGridView.ExpandAllGroups()

    End Sub

    ''' <summary>
    ''' Always reloads the summary view, whatever the state of btnDettaglio.
    ''' </summary>
    Private Sub cmbTipoRiepilogo_EditValueChanged(sender As Object, e As EventArgs)

        CompilaGrid()

    End Sub


    ''' <summary>
    ''' Switching the toggle runs the matching query immediately, so the grid changes mode without a
    ''' separate refresh.
    ''' </summary>
    Private Sub btnDettaglio_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDettaglio.CheckedChanged

        If btnDettaglio.Checked Then
            CompilaGridArticoli()
        Else
            CompilaGrid()
        End If

    End Sub

    Private Sub devGrid_DoubleClick(sender As Object, e As EventArgs) Handles devGrid.DoubleClick

        Dim IDAccett As Int64 = 0

        ' Nothing is done when no column has focus.
        If devGridView.FocusedColumn Is Nothing = False Then

            ' Only the Importo column reacts; the detail view has no Importo column, so
            ' double-clicking there opens nothing.
            If devGridView.FocusedColumn.FieldName = "Importo" Then

                ' The cell value is converted implicitly to Int64, so a Nothing value becomes 0
                ' and is filtered out by the next check.
                IDAccett = devGridView.GetRowCellValue(devGridView.FocusedRowHandle, devGridView.Columns("id_acc"))

                If IDAccett <> 0 Then

                    Dim fAccettRiparazioni As New frmClientiAccettazioni

                    ' The selected acceptance id is set on the new form and also passed to
                    ' openFormDocument together with its title.
                    fAccettRiparazioni.m_ID_Select = IDAccett

                    frmMDI.openFormDocument(fAccettRiparazioni, "Accettazione Cliente", fAccettRiparazioni.m_ID_Select)

                End If

            End If

        End If

    End Sub


End Class
