' Shows a read-only grid of external processing jobs that are not in state 'F' and that appear on
' delivery note items, and lets the user refresh, filter, print to PDF or export to Excel. Both
' the form load and the refresh button call CompilaGrid, which queries MySQL, binds the resulting
' table to devGrid and then calls GridFormat to hide, size and summarize columns. GridFormat looks
' columns up by the aliases used in the SQL, so any renamed alias needs the same change there.
' Printing and exporting both write a file and then open it with the program associated with its
' extension.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Actions
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid

Public Class frmStatiticaLavorazioniEsterne

    Private Sub frmStatiticaLavorazioniEsterne_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        CompilaGrid()
    End Sub

    Private Sub btnAggiorna_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()
    End Sub

    Private Sub btnFiltri_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        devGridView.ShowFilterEditor(devGridView.Columns.Item("Data"))
    End Sub

    Private Sub btnStampa_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim m_PathFile As String = String.Empty

        ' m_Local_Dir_Temp is joined without a separator, so it must already end with one. A new
        ' GUID gives every print its own file, so a PDF still open from an earlier print is not
        ' overwritten.
        m_PathFile = m_Local_Dir_Temp + Guid.NewGuid().ToString + ".pdf"

        devGrid.ExportToPdf(m_PathFile)
        Process.Start(m_PathFile)
    End Sub

    Private Sub btnEsporta_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim xsfSave As SaveFileDialog = New SaveFileDialog
        Dim m_PathFile As String = String.Empty

        xsfSave.Filter = "Export Excel|*.xls"

        If xsfSave.ShowDialog() = DialogResult.OK Then
            m_PathFile = xsfSave.FileName

            ' Guards the export so the grid is never written to an empty path.
            If m_PathFile <> String.Empty Then
                devGrid.ExportToXls(m_PathFile)
                Process.Start(m_PathFile)
            End If
        End If
    End Sub

    Public Sub CompilaGrid()
        Dim m_Conn As MySqlConnection = New MySqlConnection
        Dim m_Cmd As MySqlDataAdapter = New MySqlDataAdapter
        Dim m_Ds As DataSet = New DataSet
        Dim sSQL As String = String.Empty

        ' The Finally block restores the cursor, so a failed query does not leave the form stuck
        ' in the wait state.
        Me.Cursor = Cursors.WaitCursor

        Dim m_da As MySqlDataAdapter = Nothing
        Try
        m_Conn.ConnectionString = m_ConnectionString
        m_Conn.Open()

        ' The comma-separated tables are inner joins, so a delivery note item whose customer, part
        ' number, standard or supplier row is missing produces no row at all. There is one row per
        ' delivery note item, which means a job shipped on two notes appears twice.
        sSQL = "SELECT lavorazioni.id_sys, " & _
               "CONCAT(accettazioni.Anno, '-', accettazioni.Numero) AS Accettazione, " & _
               "bolle.data AS DataSpedizione, " & _
               "accettazioni.id_cli AS Codice, " & _
               "clienti.ragione AS Cliente, " & _
               "partnumber.Codice AS PN, " & _
               "partnumber.descrizione AS Partnumber, " & _
               " accettazioni.Quantita, " & _
               "fornitori.ragione AS Fornitore, " & _
               "normative.descrizione AS Normativa, " & _
               " normative.revisione AS Revisione, " & _
               "lavorazioni.Stato " & _
               "FROM bolle_item, bolle, accettazioni, clienti, partnumber, lavorazioni, normative, fornitori " & _
               "WHERE bolle_item.id_bol=bolle.id_sys " & _
               "AND bolle_item.id_acc=accettazioni.id_sys " & _
               "AND bolle_item.id_lav=lavorazioni.id_sys " & _
               "AND accettazioni.id_cli=clienti.id_sys " & _
               "AND accettazioni.id_par=partnumber.id_sys " & _
               "AND lavorazioni.id_acc = accettazioni.id_sys " & _
               "AND lavorazioni.id_nor = normative.id_sys " & _
               "AND normative.id_for = fornitori.id_sys " & _
               "AND lavorazioni.stato<>'F' " & _
               " AND normative.lavorazione_esterna='1'"

        ' Newest shipping date comes first, and rows with the same date are ordered by supplier
        ' name.
        sSQL = sSQL & " ORDER BY bolle.data DESC, fornitori.ragione"
        m_da = New MySqlDataAdapter(sSQL, m_Conn)

        ' Fill creates a table named "Table", and the next line reads it back by that name.
        Call m_da.Fill(m_Ds, "Table")
        devGrid.DataSource = m_Ds.Tables("Table")

        GridFormat()

        Finally
            ' m_da is still Nothing if opening the connection failed, so it is disposed only after
            ' checking.
            If m_da IsNot Nothing Then m_da.Dispose()
            m_Cmd.Dispose()
            m_Ds.Dispose()
            m_Conn.Dispose()

            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub GridFormat()
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = ShowFilterPanelMode.Never
        ' Focusing the auto-filter row lets ShowEditor below open its editor, so the user can
        ' start typing a filter straight away.
        devGridView.FocusedRowHandle = GridControl.AutoFilterRowHandle
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False

        devGridView.ShowEditor()

        ' id_sys is hidden from view but stays in the bound table.
        devGridView.Columns.Item("id_sys").Visible = False
        devGridView.Columns.Item("Accettazione").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Accettazione").Width = 100
        devGridView.Columns.Item("DataSpedizione").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("DataSpedizione").Width = 100
        devGridView.Columns.Item("Codice").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Codice").Width = 60
        devGridView.Columns.Item("Quantita").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Quantita").Width = 80
        devGridView.Columns.Item("Revisione").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Revisione").Width = 60
        devGridView.Columns.Item("Stato").OptionsColumn.FixedWidth = True
        devGridView.Columns.Item("Stato").Width = 60


        ' Clearing before adding keeps repeated refreshes from stacking duplicate footer counts.
        devGridView.Columns.Item("Accettazione").Summary.Clear()
        devGridView.Columns.Item("Accettazione").Summary.Add(DevExpress.Data.SummaryItemType.Count, String.Empty, "N° Record {0:N0}")


        devGridView.GroupSummary.Clear()
        ' Adds a per-group row count that is shown against the Accettazione column whenever rows
        ' are grouped.
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Accettazione", devGridView.Columns.Item("Accettazione"), "{0:N0}")})

    End Sub

End Class
