' Shows acceptances with paint management enabled, limited to a fixed set of standard groups, in a
' read-only DevExpress grid that can be filtered, printed to PDF or exported to Excel. Loading the
' form and the refresh button both go through CompilaGrid, which queries MySQL, binds the result
' to devGrid and then calls GridFormat to lay out the columns and summaries. The print and export
' handlers write whatever devGrid currently shows and open the resulting file with the program the
' system associates with it.
Imports System.IO.Directory
Imports System.Type
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports DevExpress.Data.Helpers
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars
Imports MySql.Data.MySqlClient

Public Class frmStatiticaVernici

    Private Sub frmStatiticaVernici_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CompilaGrid()
    End Sub

    Private Sub btnAggiorna_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()
    End Sub

    Private Sub btnFiltri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' Opens the filter editor with the Data column preselected, so the column must exist,
        ' which it only does after CompilaGrid has bound data.
        devGridView.ShowFilterEditor(devGridView.Columns("Data"))
    End Sub

    Private Sub btnStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim pdFile As String = String.Empty
        ' A new GUID names each PDF, so repeated prints into the temporary folder never overwrite
        ' a file that may still be open.
        pdFile = m_Local_Dir_Temp & System.Guid.NewGuid.ToString & ".pdf"

        Me.devGrid.ExportToPdf(pdFile)

        Process.Start(pdFile)
    End Sub

    Private Sub btnEsporta_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim SaveDialog = New SaveFileDialog()
        Dim pdFile As String = String.Empty
        SaveDialog.Filter = "Export Excel|*.xls"

        If SaveDialog.ShowDialog() = DialogResult.OK Then
            pdFile = SaveDialog.FileName

            ' Guards against an empty file name even after the dialog returns OK; when the user
            ' cancels, nothing is written.
            If pdFile <> String.Empty Then
                Me.devGrid.ExportToXls(pdFile)

                Process.Start(pdFile)
            End If
        End If
    End Sub

    Public Sub CompilaGrid()
        Dim mMyConnection As New MySqlConnection
        Dim MyData As New MySqlDataAdapter
        Dim myDataSet As New DataSet
        Dim MySql As String = String.Empty

        ' The cursor is reset in Finally, so a failed query never leaves it busy; with no Catch,
        ' the exception reaches the Load or refresh handler.
        Me.Cursor = Cursors.WaitCursor

        Try
        mMyConnection.ConnectionString = m_ConnectionString
        mMyConnection.Open()

        ' Inner joins drop acceptances lacking a matching lavorazione, standard, client, part
        ' number or program, while the left join keeps those without a main client, leaving
        ' ClientePrincipale null. An acceptance with several matching lavorazioni appears once for
        ' each, so its Quantita counts that many times in the sums. Rows come newest first, by
        ' year and then by number.
        MySql = "SELECT accettazioni.id_sys, partnumber.Codice AS Partnumber, programmi.descrizione AS Programma, " & _
                "CONCAT(accettazioni.Anno, '/', accettazioni.Numero) AS Accettazione, " & _
                "accettazioni.Data_Ricezione AS Data, " & _
                " accettazioni.id_cli AS CodiceCliente, clienti.ragione AS Cliente, " & _
                "clienti_principali.Descrizione AS ClientePrincipale, " & _
                " accettazioni.Stato, normative.descrizione AS Normativa, " & _
                "accettazioni.Quantita " & _
                "FROM accettazioni INNER JOIN lavorazioni ON " & _
                "accettazioni.id_sys=lavorazioni.id_acc INNER JOIN normative ON " & _
                "lavorazioni.id_nor=normative.id_sys INNER JOIN clienti ON accettazioni.id_cli=clienti.id_sys " & _
                "INNER JOIN partnumber ON accettazioni.id_par=partnumber.id_sys INNER JOIN programmi ON " & _
                "partnumber.id_pro=programmi.id_sys LEFT OUTER JOIN clienti_principali ON " & _
                "partnumber.id_clp=clienti_principali.id_sys " & _
                "WHERE accettazioni.flag='A' AND " & _
                "accettazioni.gestione_vernice=1 AND " & _
                "(normative.id_ngr=24 OR " & _
                "normative.id_ngr=25 OR " & _
                "normative.id_ngr=30 OR " & _
                "normative.id_ngr=98 OR " & _
                "normative.id_ngr=128) " & _
                "ORDER BY accettazioni.anno DESC, accettazioni.numero DESC"

        MyData = New MySqlDataAdapter(MySql, mMyConnection)
        MyData.Fill(myDataSet, "Table")

        devGrid.DataSource = myDataSet.Tables("Table")

        GridFormat()

        Finally
            MyData.Dispose()
            myDataSet.Dispose()
            mMyConnection.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Addresses columns by the query's aliases, so renaming an alias in CompilaGrid without
    ''' changing it here makes Columns return Nothing and the call fail.
    ''' </summary>
    Private Sub GridFormat()
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        devGridView.FocusedRowHandle = -999997
        ' Yellow marks the group footers where the Quantita group sum added at the end of this
        ' method is shown.
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        devGridView.ShowEditor()

        devGridView.Columns("id_sys").Visible = False

        devGridView.Columns("Accettazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("Accettazione").Width = 100

        devGridView.Columns("Data").OptionsColumn.FixedWidth = True
        devGridView.Columns("Data").Width = 80

        devGridView.Columns("Stato").OptionsColumn.FixedWidth = True
        devGridView.Columns("Stato").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        devGridView.Columns("Stato").Width = 50

        devGridView.Columns("CodiceCliente").OptionsColumn.FixedWidth = True
        devGridView.Columns("CodiceCliente").Width = 80

        devGridView.Columns("Quantita").OptionsColumn.FixedWidth = True
        devGridView.Columns("Quantita").Width = 70

        ' Clearing first keeps repeated refreshes from stacking duplicate footer summaries; the
        ' count footer then reads, for example, "N° Record 1,234", with the thousands separator of
        ' the current culture.
        devGridView.Columns("Partnumber").Summary.Clear()
        devGridView.Columns("Partnumber").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N° Record {0:N0}")

        devGridView.Columns("Quantita").Summary.Clear()
        devGridView.Columns("Quantita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")
        ' Each group's footer sums Quantita for its rows, using the same integer format as the
        ' column's total.
        devGridView.GroupSummary.Clear()
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantita", devGridView.Columns("Quantita"), "{0:N0}")})
    End Sub

End Class
