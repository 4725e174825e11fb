' Loads the active materials from the MySQL database into a read-only DevExpress grid and lets the
' user refresh, filter, print or export that grid. Form load and the refresh button both call
' CompilaGrid, which runs the query, binds the result and then calls GridFormat to set up the
' columns and totals. Printing writes the grid to a PDF in the temporary folder, while exporting
' writes an XLS file to a path the user picks. Both then open the file with the program the shell
' associates with it.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress
Imports DevExpress.Utils
Public Class frmMagazzinoInventario

    Private Sub frmMagazzinoInventario_Load(sender As Object, e As EventArgs) Handles Me.Load
        CompilaGrid()

    End Sub

   
    Private Sub btnAggiorna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()

    End Sub

    Private Sub btnFiltri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        devGridView.ShowFilterEditor(devGridView.Columns("Data"))

    End Sub

    Private Sub btnStampa_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim strStampeApprovazioneFileDaAprire As String = String.Empty
        ' A new GUID per click gives every print a new file name, so an earlier PDF that is still
        ' open is never overwritten. The folder path is joined directly, so it needs its own
        ' trailing separator.
        strStampeApprovazioneFileDaAprire = mdlGenerale.m_Local_Dir_Temp & System.Guid.NewGuid().ToString() & ".pdf"

        Me.devGrid.ExportToPdf(strStampeApprovazioneFileDaAprire)

        Process.Start(strStampeApprovazioneFileDaAprire)

    End Sub

    Private Sub btnEsporta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim Sfd As New SaveFileDialog
        Dim strStampeApprovazioneFileDaAprire As String = String.Empty

        Sfd.Filter = "Export Excel|*.xls"


        If Sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            strStampeApprovazioneFileDaAprire = Sfd.FileName
            ' A cancelled dialog is already excluded by the OK check, and this also skips an empty
            ' file name.
            If strStampeApprovazioneFileDaAprire <> String.Empty Then
                Me.devGrid.ExportToXls(strStampeApprovazioneFileDaAprire)
                Process.Start(strStampeApprovazioneFileDaAprire)
            End If

        End If

     
    End Sub

    ''' <summary>
    ''' Builds the query, fills a DataSet through an adapter and binds its single table to the grid.
    ''' The wait cursor shows while the query runs. This method is public, so other code can also
    ''' call it to reload the grid.
    ''' </summary>
    Public Sub CompilaGrid()
        Dim Cn As New MySqlConnection
        Dim Da As New MySqlDataAdapter
        Dim Ds As New DataSet

        Dim StrSQL As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        Cn.ConnectionString = m_ConnectionString
        Try
        Cn.Open()

        StrSQL = StrSQL + "SELECT materiali.id_sys, materiali_categorie.descrizione AS Categoria, materiali.Codice, materiali.Descrizione, unita_misura.Descrizione AS UM, "
        StrSQL = StrSQL + " materiali.PrezzoA, "
        StrSQL = StrSQL + " materiali.PrezzoV, "
        StrSQL = StrSQL + "codice_iva.aliquota as Iva, "
        StrSQL = StrSQL + "materiali.Scorta AS ScortaMinima, "
        StrSQL = StrSQL + "materiali.Quantita "
        StrSQL = StrSQL + "FROM belralio.materiali "
        StrSQL = StrSQL + "INNER JOIN materiali_categorie ON materiali_categorie.id_sys=materiali.id_categoria "
        StrSQL = StrSQL + "LEFT JOIN codice_iva ON codice_iva.id_sys=materiali.id_iva "
        StrSQL = StrSQL + "LEFT JOIN unita_misura ON unita_misura.id_sys=materiali.id_um "
        ' The INNER JOIN drops any material whose category has no match. The LEFT JOINs keep
        ' materials that have no VAT code or unit, leaving Iva or UM empty. Only rows flagged 'A'
        ' are loaded.
        StrSQL = StrSQL + "WHERE materiali.flag='A'"


        StrSQL = StrSQL + " ORDER BY materiali.Codice, materiali.Descrizione"

        Da = New MySqlDataAdapter(StrSQL, Cn)
        Da.Fill(Ds, "Table")

        devGrid.DataSource = Ds.Tables("Table")

        Da.Dispose()
        Ds.Dispose()

        Cn.Dispose()

        ' Formatting runs after binding because GridFormat looks up columns by the aliases in the
        ' query, such as UM, Iva and ScortaMinima. Renaming an alias without updating GridFormat
        ' makes these lookups fail.
        GridFormat()

        Finally
            ' Runs even when the connection or query fails, so the cursor is always reset. Any
            ' exception still reaches the caller.
            Cn.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Makes the grid read-only, shows the auto-filter row, hides the id column, fixes the widths
    ''' of the numeric columns and adds footer and group totals.
    ''' </summary>
    Private Sub GridFormat()
        devGridView.OptionsBehavior.Editable = False

        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        ' Focusing the auto-filter row lets the user start typing a filter straight away.
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle

        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow

        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        devGridView.ShowEditor()


        devGridView.Columns("id_sys").Visible = False
        devGridView.Columns("UM").OptionsColumn.FixedWidth = True
        devGridView.Columns("UM").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        devGridView.Columns("UM").Width = 60
        devGridView.Columns("PrezzoA").OptionsColumn.FixedWidth = True
        devGridView.Columns("PrezzoA").Width = 100
        devGridView.Columns("PrezzoV").OptionsColumn.FixedWidth = True
        devGridView.Columns("PrezzoV").Width = 100
        devGridView.Columns("Iva").OptionsColumn.FixedWidth = True
        devGridView.Columns("Iva").Width = 50
        devGridView.Columns("ScortaMinima").OptionsColumn.FixedWidth = True
        devGridView.Columns("ScortaMinima").Width = 100
        devGridView.Columns("Quantita").OptionsColumn.FixedWidth = True
        devGridView.Columns("Quantita").Width = 100
        ' Each summary is cleared before it is added because GridFormat runs on every refresh.
        ' Without the clear, each reload would add another copy of the same total.
        devGridView.Columns("Categoria").Summary.Clear()
        devGridView.Columns("Categoria").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N° Record {0:N0}")

        devGridView.Columns("PrezzoA").Summary.Clear()
        devGridView.Columns("PrezzoA").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "Tot. {0:C2}")
        devGridView.Columns("PrezzoV").Summary.Clear()
        devGridView.Columns("PrezzoV").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "Tot. {0:C2}")
        devGridView.Columns("Quantita").Summary.Clear()
        devGridView.Columns("Quantita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "Tot. {0:N0}")

        devGridView.GroupSummary.Clear()

        ' These group summaries show the sums of the prices and the quantity in each group row
        ' when the rows are grouped. The collection is cleared first for the same reason as the
        ' footer summaries.
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PrezzoA", devGridView.Columns("PrezzoA"), "{0:C2}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "PrezzoV", devGridView.Columns("PrezzoV"), "{0:C2}")})
        devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantita", devGridView.Columns("Quantita"), "{0:N0}")})


    End Sub

   
End Class
