' Shows acceptance records with flag 'A' from MySQL in a read-only DevExpress grid, with their
' part number, program, client and optional main client, grouped by client. Form load and the
' refresh button both call CompilaGrid. CompilaGrid fills a new DataSet, binds its table to the
' grid, then calls GridFormat, which finds columns by the aliases set in the query. The print and
' export buttons write the current grid to a PDF or XLS file and open it. The connection string
' and the temp directory come from m_ConnectionString and m_Local_Dir_Temp, defined outside this
' class.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Grid
Public Class frmStatiticaAccettazioni

    Private Sub frmStatiticaAccettazioni_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.CompilaGrid()
    End Sub

    Private Sub btnAggiorna_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        Me.CompilaGrid()
    End Sub

    Private Sub btnFiltri_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' The filter panel is hidden by GridFormat, so this editor, opened on the Data column, and
        ' the auto-filter row are where filters are set.
        Me.devGridView.ShowFilterEditor(Me.devGridView.Columns("Data"))
    End Sub

    Private Sub btnStampa_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim m_Path As String = String.Empty
        ' A new GUID per print gives each PDF its own name, so a file still open in a viewer is
        ' not overwritten. The directory is joined by plain concatenation, so it must end with a
        ' path separator.
        m_Path = m_Local_Dir_Temp & Guid.NewGuid.ToString & ".pdf"
        Me.devGrid.ExportToPdf(m_Path)
        System.Diagnostics.Process.Start(m_Path)
    End Sub

    Private Sub btnEsporta_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim frmSave As New SaveFileDialog
        Dim m_Path As String = String.Empty
        frmSave.Filter = "Export Excel|*.xls"
        If frmSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            m_Path = frmSave.FileName
            If Not m_Path = String.Empty Then
                Me.devGrid.ExportToXls(m_Path)
                System.Diagnostics.Process.Start(m_Path)
            End If
        End If
    End Sub


    Public Sub CompilaGrid()
        ' Despite its name, this holds the connection object, not a string.
        Dim ConnectionString As New MySql.Data.MySqlClient.MySqlConnection
        Dim m_dataadapter As New MySqlDataAdapter
        Dim m_dataset As New DataSet
        Dim m_strSql As String = String.Empty
        Me.Cursor = Cursors.WaitCursor
        ConnectionString.ConnectionString = m_ConnectionString
        Try
        ' A failed open or query is passed to the caller after Finally resets the cursor, and the
        ' grid keeps its previous data.
        ConnectionString.Open()

        ' GridFormat looks up columns by these aliases, so renaming one breaks formatting. The
        ' inner joins drop acceptances with no part number, program or client. The left join keeps
        ' part numbers with no main client, leaving ClientePricipale null. Year 24 and number 15
        ' show as "24/15".
        m_strSql = "SELECT accettazioni.id_cli AS Codice, partnumber.codice AS Partnumber, partnumber.Descrizione, programmi.descrizione AS Programma, CONCAT(accettazioni.anno, '/', accettazioni.numero) AS Accettazione , accettazioni.data_ricezione AS Data, clienti.ragione AS Cliente, " & _
        " clienti_principali.Descrizione AS ClientePricipale, accettazioni.Stato, accettazioni.Quantita FROM partnumber INNER JOIN programmi ON programmi.id_sys=partnumber.id_pro" & _
        " INNER JOIN accettazioni ON partnumber.id_sys=accettazioni.id_par INNER JOIN clienti ON clienti.id_sys=accettazioni.id_cli LEFT OUTER JOIN clienti_principali ON partnumber.Id_Clp=clienti_principali.id_sys" & _
        " WHERE accettazioni.flag='A' ORDER BY accettazioni.anno, accettazioni.numero"
        ' This replaces the adapter created above, so Finally disposes only this one.
        m_dataadapter = New MySqlDataAdapter(m_strSql, ConnectionString)
        m_dataadapter.Fill(m_dataset, "Table")
        Me.devGrid.DataSource = m_dataset.Tables("Table")

        Call Me.GridFormat()
        Finally
        m_dataadapter.Dispose()
        m_dataset.Dispose()
        ConnectionString.Dispose()

        Me.Cursor = Cursors.Default
        End Try
    End Sub
    
    Private Sub GridFormat()
        Me.devGridView.OptionsBehavior.Editable = False
        Me.devGridView.OptionsView.ShowAutoFilterRow = True
        Me.devGridView.OptionsView.ShowGroupPanel = False
        Me.devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never

        ' Focusing the auto-filter row and opening its editor lets typing start filtering at once.
        ' Editable is False, so data cells stay locked.
        Me.devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle

        Me.devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        Me.devGridView.OptionsSelection.EnableAppearanceFocusedCell = False

        Me.devGridView.ShowEditor()

        Me.devGridView.Columns("Codice").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Codice").Width = 100

        Me.devGridView.Columns("Accettazione").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Accettazione").Width = 100

        Me.devGridView.Columns("Data").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Data").Width = 100

        Me.devGridView.Columns("Stato").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Stato").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.devGridView.Columns("Stato").Width = 60

        Me.devGridView.Columns("Quantita").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Quantita").Width = 80
        
        ' GridFormat runs on every refresh, so summaries are cleared first to avoid adding
        ' duplicates. This footer counts rows under Partnumber.
        Me.devGridView.Columns("Partnumber").Summary.Clear()
        Me.devGridView.Columns("Partnumber").Summary.Add(DevExpress.Data.SummaryItemType.Count, String.Empty, "N° Record {0:N0}")

        Me.devGridView.Columns("Quantita").Summary.Clear()
        Me.devGridView.Columns("Quantita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, String.Empty, "{0:N0}")

        Me.devGridView.GroupSummary.Clear()
        ' Each client group also gets a sum of Quantita.
        Me.devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantita", Me.devGridView.Columns("Quantita"), "{0:N0}")})

        ' Rows are grouped by client in descending order, and all groups start expanded.
        Me.devGridView.Columns("Cliente").Group()
        Me.devGridView.Columns("Cliente").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        Me.devGridView.ExpandAllGroups()

    End Sub
End Class
