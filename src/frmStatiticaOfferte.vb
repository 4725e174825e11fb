' Loads offers with flag 'A' and year above 2015 from MySQL and shows them in a DevExpress grid,
' grouped by year and month with currency totals. CompilaGrid runs on load and on refresh. It
' binds the query result, fills the blank Partnumber column row by row through
' getCodicePartnumber, then calls GridFormat to set up columns, summaries and grouping. GridFormat
' looks up columns by the aliases the query produces, so the two must stay in step. The print and
' export buttons write the current grid to PDF or XLS and open the file with the system's default
' program.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Public Class frmStatiticaOfferte

    Private Sub frmStatiticaOfferte_Load(sender As Object, e As EventArgs) Handles Me.Load

        CompilaGrid()

    End Sub

    Private Sub btnAggiorna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick

        CompilaGrid()

    End Sub

    ''' <summary>
    ''' Opens the filter editor with the Anno column preselected.
    ''' </summary>
    Private Sub btnFiltri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        '
        'Visualizzo il filtro
        '
        devGridView.ShowFilterEditor(devGridView.Columns("Anno"))
    End Sub

    Private Sub btnStampa_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick

        Dim fileName As String = String.Empty
        ' A new GUID names each PDF, so earlier exports are never overwritten. The folder value is
        ' joined by plain concatenation, so it must end with a path separator.
        fileName = m_Local_Dir_Temp & Guid.NewGuid().ToString() & ".pdf"
        'Esportiamo nel file PDF
        devGrid.ExportToPdf(fileName)
        'Apriamo il file 
        System.Diagnostics.Process.Start(fileName)

    End Sub

    Private Sub btnEsporta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        'Creo il file di excel con i dati visualizzati

        Dim save As New SaveFileDialog()
        Dim sFileName As String = String.Empty
        'aggiungiamo un filtro per vedere solamente i file di Excel
        save.Filter = "Export Excel|*.xls"
        ' If the dialog is cancelled or returns no name, nothing is exported.
        If save.ShowDialog() = DialogResult.OK Then
            'otteniamo il nome del file
            sFileName = save.FileName
            If sFileName <> String.Empty Then
                'Esportiamolo in Excel chiamando il file con il nome scelto dall'utente
                devGrid.ExportToXls(sFileName)
                'Apriamo il file
                System.Diagnostics.Process.Start(sFileName)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call. Errors are not caught here: the Finally block
    ''' only restores the cursor and disposes the connection, and the exception goes on to the
    ''' caller.
    ''' </summary>
    Public Sub CompilaGrid()
        Dim cConnessione As New MySqlConnection
        Dim cComando As New MySqlDataAdapter
        Dim dDataset As New DataSet
        Dim sSQL As String = String.Empty
        Dim sSql_Tmp As String = String.Empty
        Dim sCodicePartnumber As String = String.Empty
        Dim i As Integer
        Dim bim_inizio As Boolean = False

        Me.Cursor = Cursors.WaitCursor

        Try
        cConnessione.ConnectionString = m_ConnectionString
        cConnessione.Open()

        ' Rows are grouped by offer, part code and price, so offer lines sharing both code and
        ' price become one row. For example, lines (X, qty 2, price 10) and (X, qty 3, price 10)
        ' give one row with Prezzo 10 and Totale 50. Partnumber starts as a one-space placeholder
        ' that the loop below fills in.
        sSQL = "SELECT Offerte.id_sys, Offerte.Anno, MONTH(Offerte.Data) AS Mese, Offerte.Numero, Offerte.Data, "
        sSQL = sSQL & "clienti.ragione AS Cliente, tipo_pagamento.Descrizione AS Pagamento, " & _
              "offerte_partnumber.codice_par_new, offerte_partnumber.prezzo AS Prezzo, ' ' AS Partnumber, " & _
               " SUM(offerte_partnumber.quantita * offerte_partnumber.prezzo) AS Totale " & _
               "FROM(clienti, Offerte, tipo_pagamento, offerte_partnumber) WHERE Offerte.id_cli = clienti.id_sys " & _
               "AND offerte_partnumber.id_off=Offerte.id_sys " & _
               "AND Offerte.id_pag=tipo_pagamento.id_sys AND Offerte.flag='A' AND Offerte.Anno>'2015' " & _
               "GROUP BY Offerte.id_sys, Offerte.Anno, MONTH(Offerte.Data), Offerte.Numero, Offerte.Data, " & _
               "clienti.ragione, offerte_partnumber.codice_par_new, offerte_partnumber.prezzo, tipo_pagamento.Descrizione " & _
               "ORDER BY Offerte.Data DESC, Offerte.Numero DESC"
        cComando = New MySqlDataAdapter(sSQL, cConnessione)
        cComando.Fill(dDataset, "Table")

        'clear any exisiting columns:
        devGridView.Columns.Clear()

        'popolo la griglia con i dati 
        devGrid.DataSource = dDataset.Tables("Table")

        'pulisco le risorse
        cComando.Dispose()
        dDataset.Dispose()
        ' This connection is no longer needed here, because the part lookups below go through
        ' connDB instead.
        cConnessione.Dispose()

        ' Row handles are read before GridFormat groups the view, so handles 0 to RowCount-1 point
        ' at data rows rather than group rows.
        For i = 0 To devGridView.RowCount - 1
            ' Rows with no part code keep the placeholder in Partnumber.
            If devGridView.GetDataRow(i)("codice_par_new").ToString <> String.Empty Then
                sCodicePartnumber = getCodicePartnumber(devGridView.GetDataRow(i)("codice_par_new").ToString)
                ' Writes into the bound DataRow, so the grid shows the lookup text with no further
                ' binding.
                devGridView.GetDataRow(i)("Partnumber") = sCodicePartnumber
            End If

        Next
        ' Formatting has to follow the binding, because the column objects exist only after the
        ' DataSource is set.
        GridFormat()

        Finally
            cConnessione.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub GridFormat()

        'definiamo le proprieta generali della struttura della grid
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        devGridView.FocusedRowHandle = -999997
        '
        'colore riga evidenziata
        '
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow

        '
        'Apre automaticamente la riga in editing al click di selezione
        '
        devGridView.ShowEditor()

        '
        'definiamo le caratteristiche delle singole colonne
        '
        devGridView.Columns("id_sys").Visible = False

        devGridView.Columns("Numero").OptionsColumn.FixedWidth = True
        devGridView.Columns("Numero").Width = 100

        devGridView.Columns("Data").OptionsColumn.FixedWidth = True
        devGridView.Columns("Data").Width = 100

        devGridView.Columns("codice_par_new").OptionsColumn.FixedWidth = True
        devGridView.Columns("codice_par_new").Width = 150

        devGridView.Columns("Prezzo").OptionsColumn.FixedWidth = True
        devGridView.Columns("Prezzo").Width = 100
        devGridView.Columns("Prezzo").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns("Prezzo").DisplayFormat.FormatString = "c2"

        devGridView.Columns("Partnumber").OptionsColumn.FixedWidth = True
        devGridView.Columns("Partnumber").Width = 250

        devGridView.Columns("Totale").OptionsColumn.FixedWidth = True
        devGridView.Columns("Totale").Width = 100
        devGridView.Columns("Totale").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        devGridView.Columns("Totale").DisplayFormat.FormatString = "c2"

        ' Clear the previous GroupSummaryItems:
        devGridView.GroupSummary.Clear()
        ' Populate the GridView.GroupSummary collection with a GridGroupSummaryItem:
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {
        New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Totale", devGridView.Columns("Totale"), "{0:C2}")})

        ' Footer summaries: a row count under Numero and the grand total under Totale.
        devGridView.Columns("Numero").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N Righe: {0:N0}")
        devGridView.Columns("Totale").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")

        ' Grouping by Anno and then Mese nests months inside years. The descending sorts below put
        ' the newest year, month and date first.
        devGridView.Columns("Anno").Group()
        devGridView.Columns("Mese").Group()

        devGridView.Columns("Anno").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Mese").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        devGridView.Columns("Data").SortOrder = DevExpress.Data.ColumnSortOrder.Descending

        ' Groups would otherwise start collapsed, hiding all rows after each refresh.
        devGridView.ExpandAllGroups()

    End Sub

    Private Sub cmbTipoRiepilogo_EditValueChanged(sender As Object, e As System.EventArgs)
        CompilaGrid()

    End Sub

    ''' <summary>
    ''' Returns "code  description" (two spaces between), e.g. "AB1  Filtro", or an empty string if
    ''' no part matches. It uses the shared connDB, which must already be open. Because of On Error
    ''' Resume Next, any failure still returns whatever sCodice holds at that point, which is
    ''' usually empty.
    ''' </summary>
    Private Function getCodicePartnumber(ByVal sCodicePartnemberNew As String) As String
        'torno la descrizione marca/modello_new del partnumber
        Dim cmdDB As New MySqlCommand
        Dim rsDB As MySqlDataReader
        Dim sCodice As String = String.Empty

        On Error Resume Next

        'recuperiamo la ricerca 
        cmdDB.Connection = connDB
        cmdDB.CommandText = "SELECT  codice, descrizione FROM partnumber WHERE codice=@codice"
        cmdDB.Parameters.AddWithValue("@codice", sCodicePartnemberNew)
        rsDB = cmdDB.ExecuteReader
        ' Only the first matching row is used.
        If rsDB.Read = True Then
            If rsDB("codice").ToString <> String.Empty Then
                sCodice = rsDB("codice").ToString & "  " & rsDB("descrizione").ToString
            End If
        End If

        rsDB.Close()
        cmdDB.Dispose()

        getCodicePartnumber = sCodice

    End Function

End Class
