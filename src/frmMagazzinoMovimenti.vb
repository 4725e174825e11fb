' Shows a read-only list of warehouse document items, which can be filtered, printed as a PDF or
' saved as an Excel file. CompilaGrid fills it when the form opens and when Aggiorna is clicked.
' It joins items with their material, user and deposit from MySQL and binds the result to devGrid.
' GridFormat then finds the columns by the alias names in that SELECT, so the query and GridFormat
' must be renamed together.
Imports MySql
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils

Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors
Imports System.IO
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraReports.UI

Public Class frmMagazzinoMovimenti

    Private Sub frmMagazzinoMovimenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CompilaGrid()
    End Sub

    Private Sub btnAggiorna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()
    End Sub

    Private Sub btnFiltri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' Opens the filter editor with the Data column already chosen for the first condition.
        devGridView.ShowFilterEditor(devGridView.Columns("Data"))
    End Sub
    Private Sub btnStampa_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim tempFile As String = String.Empty

        ' Torno il nome del file temporaneo
        tempFile = mdlGenerale.m_Local_Dir_Temp & Guid.NewGuid.ToString & ".pdf"
        'Export
        devGrid.ExportToPdf(tempFile)
        ' Process.Start opens the PDF in the viewer the system links to that file type.
        Process.Start(tempFile)
    End Sub
    Private Sub btnEsporta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim SaveFileDialog1 As New SaveFileDialog()
        Dim strNomeFile As String = String.Empty

        ' ExportToXls writes the older binary Excel format, which matches this filter.
        SaveFileDialog1.Filter = "Export Excel|*.xls"
        If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then

            strNomeFile = SaveFileDialog1.FileName

            ' Skips the export and the opening of the file when no name came back from the dialog.
            If strNomeFile <> String.Empty Then

                devGrid.ExportToXls(strNomeFile)
                Process.Start(strNomeFile)
            End If
        End If
    End Sub
    Public Sub CompilaGrid()
        Dim MConn As MySqlConnection = New MySqlConnection()
        Dim MDataAdapter As MySqlDataAdapter = New MySqlDataAdapter()
        Dim MDataSet As DataSet = New DataSet
        Dim strSQL As String = String.Empty

        ' The Finally block puts the cursor back even if the query throws. With no Catch, the
        ' error still reaches the caller.
        Cursor = Cursors.WaitCursor

        Try
        MConn.ConnectionString = m_ConnectionString
        MConn.Open()

        ' The WHERE conditions act as inner joins, so an item with no matching material, user or
        ' deposit is left out of the list.
        strSQL = "SELECT materiali_documenti_item.id_sys, materiali_documenti_item.Data, materiali_documenti_item.Tipo, materiali_documenti_item.Tab_rif AS TipoM, materiali_documenti_item.Destinatario, materiali.Codice, materiali.Descrizione, materiali_documenti_item.Id_rif AS IDMovimento, materiali_documenti_item.Prezzo, materiali_documenti_item.Quantita, Utenti.Nome AS Utente, materiali_depositi.descrizione AS Deposito " & _
                 "FROM materiali_documenti_item, materiali, utenti, materiali_depositi " & _
                 "WHERE materiali_documenti_item.id_mat=materiali.id_sys AND materiali_documenti_item.id_usr=Utenti.id_sys AND materiali_documenti_item.id_dep=materiali_depositi.id_sys"
        ' DESC covers only id_sys. Dates ascend, and within one date the highest id_sys comes
        ' first.
        strSQL &= " ORDER BY materiali_documenti_item.data, materiali_documenti_item.id_sys DESC"

        Dim MDA As New MySqlDataAdapter(strSQL, MConn)

        MDA.Fill(MDataSet, "Table")

        devGrid.DataSource = MDataSet.Tables("Table")

        MDA.Dispose()
        MDataSet.Dispose()
        MConn.Dispose()

        ' Runs after binding, because the grid creates its columns from the bound table. Before
        ' that, a lookup such as Columns("Tipo") finds nothing.
        GridFormat()

        Finally
            MConn.Dispose()
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub GridFormat()

        'NON permetto l'edit 
        devGridView.OptionsBehavior.Editable = False

        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never

        devGridView.FocusedRowHandle = -999997

        'TOTALE GENERALE
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        'Disabilito il colore di selezione della cella attiva
        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False

        devGridView.ShowEditor()

        ' The hidden columns stay in the bound table and are only removed from view.
        devGridView.Columns("id_sys").Visible = False
        devGridView.Columns("IDMovimento").Visible = False

        ' FixedWidth keeps these widths when the view resizes the other columns.
        devGridView.Columns("Data").OptionsColumn.FixedWidth = True
        devGridView.Columns("Data").Width = 80

        devGridView.Columns("Tipo").OptionsColumn.FixedWidth = True
        devGridView.Columns("Tipo").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        devGridView.Columns("Tipo").Width = 50

        devGridView.Columns("TipoM").OptionsColumn.FixedWidth = True
        devGridView.Columns("TipoM").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        devGridView.Columns("TipoM").Width = 60

        devGridView.Columns("Prezzo").OptionsColumn.FixedWidth = True
        devGridView.Columns("Prezzo").Width = 100

        devGridView.Columns("Quantita").OptionsColumn.FixedWidth = True
        devGridView.Columns("Quantita").Width = 100

        ' Visualizzare il riepilogo nel pannello del controllo contatore
        devGridView.Columns("Data").Summary.Clear()
        ' A Count summary on Data gives the number of rows that pass the filter, for example "N°
        ' Record 1,234" with thousands separators.
        devGridView.Columns("Data").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N° Record {0:N0}")

        devGridView.Columns("Quantita").Summary.Clear()
        ' N0 hides decimals, so a total quantity of 12.75 is shown as 13.
        devGridView.Columns("Quantita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "Tot. Qnt {0:N0}")

        'Riga di TOTALE del Nome che viene inserito sulla destra
        devGridView.GroupSummary.Clear()
        ' When rows are grouped, each group row shows its own Quantita total.
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantita", devGridView.Columns("Quantita"), "{0:N0}")})

    End Sub

End Class
