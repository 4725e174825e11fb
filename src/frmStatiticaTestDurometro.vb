' Loads the readings from the registrazioni_durometro table, joined with the user who recorded
' each one, from MySQL into a read-only DevExpress grid, both when the form opens and when the
' refresh button is pressed. CompilaGrid runs a parameterized query, binds the result and then
' calls GridFormat. GridFormat looks up columns by the query's aliases, so it only works after
' binding. The print and export handlers write the grid as it is currently displayed to a PDF or
' XLS file and open it.
Imports MySql.Data.MySqlClient
Imports DevExpress.Utils

Public Class frmStatiticaTestDurometro

#Region " EVENTI FORM "
    ' *************************************
    ' *** L O A D   D E L   F O R M 
    ' *************************************
    Private Sub frmStatiticaTestDurometro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CompilaGrid()

    End Sub

    Private Sub btnAggiorna_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()
    End Sub
    '
    Private Sub btnFiltri_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFiltri.ItemClick
        ' Opens the filter editor with the Data column preselected for the first condition.
        devGridView.ShowFilterEditor(devGridView.Columns("Data"))
    End Sub
    '
    ' ****************************************
    ' *** T O O L B A R   S T A M P A 
    ' ****************************************
    Private Sub btnStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim WPath As String = String.Empty
        ' The path is plain concatenation, so m_Local_Dir_Temp must end with a directory
        ' separator. The GUID name keeps each print from overwriting an earlier PDF that may still
        ' be open.
        WPath = mdlGenerale.m_Local_Dir_Temp & System.Guid.NewGuid.ToString & ".pdf"
        Me.devGrid.ExportToPdf(WPath)
        ' Opens the file with the application the system associates with .pdf.
        Process.Start(WPath)
    End Sub
    '
    ' ****************************************
    ' *** T O O L B A R   E S P O R T A 
    ' ****************************************
    Private Sub btnEsporta_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim dlgSave As New SaveFileDialog
        Dim WFileName As String = String.Empty
        '
        '
        dlgSave.Filter = "Export Excel|*.xls"
        If dlgSave.ShowDialog = DialogResult.OK Then
            WFileName = dlgSave.FileName
            ' Guards against writing when the dialog returned OK with no file name.
            If WFileName <> String.Empty Then
                Me.devGrid.ExportToXls(WFileName)
                Process.Start(WFileName)
            End If
        End If
    End Sub
    '
#End Region

#Region " METODI "
    ' **************************************************
    ' *** Compilazione del GRID 
    ' ***************************************************
    Public Sub CompilaGrid()
        Dim WCn As New MySqlConnection
        Dim WDA As New MySqlDataAdapter
        Dim WDS As New DataSet
        Dim WSQL As String = String.Empty
        '
        Me.Cursor = Cursors.WaitCursor
        '
        Dim WDadapter As MySqlDataAdapter = Nothing
        ' There is no Catch, so a connection or query error reaches the caller. The Finally block
        ' still restores the cursor and disposes the objects.
        Try
        WCn.ConnectionString = mdlDatabase.m_ConnectionString
        WCn.Open()
        '
        Dim WDataDa As Date = CDate("01/01/2000")
        ' Between is inclusive, so only readings dated from 1 Jan 2000 onward are
        ' loaded.
        Dim WDataA As Date = Date.MaxValue
        '
        WSQL = "SELECT registrazioni_durometro.id_sys, " & _
                      "registrazioni_durometro.Scala, " & _
                      "registrazioni_durometro.Tolleranza, " & _
                      " registrazioni_durometro.Lettura1, " & _
                      "registrazioni_durometro.Lettura2, " & _
                      "registrazioni_durometro.Lettura3, " & _
                      " registrazioni_durometro.Media, " & _
                      "registrazioni_durometro.Data, " & _
                      "utenti.nome AS Collaudatore, " & _
                      "registrazioni_durometro.Note " & _
               "FROM registrazioni_durometro, utenti " & _
               "WHERE registrazioni_durometro.id_col=utenti.id_sys AND " & _
                     "registrazioni_durometro.data Between @DataDa AND @DataA " & _
               "ORDER BY registrazioni_durometro.data, registrazioni_durometro.id_sys "

        '
        WDadapter = New MySqlDataAdapter(WSQL, WCn)
        ' The .Date calls drop any time part. Date.MaxValue leaves the upper bound effectively
        ' open.
        WDadapter.SelectCommand.Parameters.AddWithValue("@DataDa", WDataDa.Date)
        WDadapter.SelectCommand.Parameters.AddWithValue("@DataA", WDataA.Date)
        ' The connection is already open, so Fill uses it as is.
        WDadapter.Fill(WDS, "Table")
        Me.devGrid.DataSource = WDS.Tables("Table")
        ' Formatting must follow binding, because the grid creates its columns from the bound
        ' table.
        GridFormat()
        Finally
        If WDadapter IsNot Nothing Then WDadapter.Dispose()
        WDS.Dispose()
        WCn.Dispose()
        Me.Cursor = Cursors.Default
        End Try

    End Sub
    '
    Private Sub GridFormat()
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        ' Focusing the auto-filter row, together with ShowEditor below, puts the cursor in the
        ' filter cell so the user can type a filter immediately.
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle

        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        devGridView.ShowEditor()
        '
        devGridView.Columns("id_sys").Visible = False
        devGridView.Columns("Note").Width = 350
        devGridView.Columns("Collaudatore").Width = 200
        ' FixedWidth keeps the 200-pixel width when the view resizes the other columns.
        devGridView.Columns("Collaudatore").OptionsColumn.FixedWidth = True
        '
        devGridView.Columns("Scala").Summary.Clear()
        ' Adds a row count under Scala. For example, 1234 rows show as "N° Record 1,234", with the
        ' separator taken from the current culture.
        devGridView.Columns("Scala").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N° Record {0:N0}")
        '
        devGridView.Columns("Data").Group()
        ' Grouping by Data with descending order lists the newest date groups first, even though
        ' the query returns rows in ascending date order.
        devGridView.Columns("Data").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        ' Groups start collapsed unless expanded, so this keeps every row visible after each
        ' reload.
        devGridView.ExpandAllGroups()
        '
    End Sub
    '

#End Region
End Class
