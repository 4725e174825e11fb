' Shows a read-only grid of active part numbers with their customers and linked standards, read
' from MySQL and grouped by customer. The load handler, the refresh button and the combo handler
' each call CompilaGrid. CompilaGrid runs the query, rebinds the grid and then calls GridFormat,
' which depends on the column aliases that the query produces. Printing exports the grid to a
' temporary PDF and opens it. Exporting writes an .xlsx file to a path the user picks and opens
' it.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns

Public Class frmStatiticaPartnumber

#Region "Private Method"

    Private Sub frmStatiticaPartnumber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'Inizializzo la griglia
        CompilaGrid()
    End Sub

    Private Sub btnAggiorna_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()
    End Sub

    Private Sub btnFiltri_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' The filter editor opens on the CodicePN column, which exists only after CompilaGrid has
        ' bound data.
        devGridView.ShowFilterEditor(devGridView.Columns("CodicePN"))
    End Sub

    Private Sub btnStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim str_NomeFile As String = String.Empty

        'Salvo il file su una cartella temporanea
        str_NomeFile = m_Local_Dir_Temp & Guid.NewGuid.ToString & ".pdf"
        devGrid.ExportToPdf(str_NomeFile)
        'Apro il file per la stampa
        System.Diagnostics.Process.Start(str_NomeFile)
    End Sub

    Private Sub btnEsporta_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim objSaveFileDialog As New SaveFileDialog
        Dim str_NomeFile As String = String.Empty

        objSaveFileDialog.Filter = "Export Excel|*.xlsx"
        If (objSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            'Recupero il nome del file
            str_NomeFile = objSaveFileDialog.FileName
            ' This guards against an empty path even after the dialog returns OK.
            If str_NomeFile <> String.Empty Then
                'Salvo il file su disco
                devGrid.ExportToXlsx(str_NomeFile)

                'Lancio il file
                System.Diagnostics.Process.Start(str_NomeFile)
            End If
        End If
    End Sub
#End Region

#Region "Public Method"

    ''' <summary>
    ''' Each call opens a new connection and fills a fresh DataSet. It then rebinds the grid and
    ''' reapplies formatting. The Finally block restores the cursor even when the query fails, but
    ''' the exception still reaches the caller.
    ''' </summary>
    Public Sub CompilaGrid()
        Dim sqlConnection1 As New MySqlConnection
        Dim dbCommand As New MySqlDataAdapter
        Dim DbDataSet As New DataSet
        Dim strSQLStm As String = String.Empty

        Me.Cursor = Cursors.WaitCursor

        Try
        sqlConnection1.ConnectionString = m_ConnectionString
        sqlConnection1.Open()

        ' The implicit joins give one row per part number, customer link and standard. Standards
        ' attach to the customer link through id_pac, not to the part number directly. A
        ' conformity flag of 0 shows as 'No', and any other value shows as 'Si'. Only part numbers
        ' and customers with flag 'A' are included.
        strSQLStm = "SELECT partnumber.id_sys, partnumber.Codice As CodicePN, partnumber.Descrizione As DescrizionePN, " & _
                    "Clienti.id_sys As IDCliente, Clienti.Ragione As Cliente, partnumber_normative.id_pac AS RiferimentoCiclo, " & _
                    "Normative.id_sys As IdNormativa,  Normative.Codice As CodiceNormativa, Normative.Descrizione As DescrizioneNormativa, " & _
                    "IF(Normative.certificato_conformità=0, 'No', 'Si') AS CertificatoConformita, Normative.sigla As SiglaNormativa, " & _
                    "Normative.id_ngr As IdGruppoNormativa,  normative_gruppi.descrizione As GruppoNormativa, normative_gruppi.sigla As SiglaGruppo " & _
                    " FROM partnumber, clienti, partnumber_clienti, partnumber_normative, normative, normative_gruppi " & _
                    " WHERE partnumber_clienti.id_par = partnumber.id_sys " & _
                    " AND partnumber_clienti.id_cli=clienti.id_sys " & _
                    " AND  partnumber_normative.id_nor=normative.id_sys " & _
                    " AND  normative.id_ngr= normative_gruppi.id_sys " & _
                    " AND  partnumber_normative.id_pac=partnumber_clienti.id_sys " & _
                    " AND partnumber.flag='A' " & _
                    " AND clienti.flag='A' " & _
                    " ORDER BY partnumber.Codice, partnumber.Descrizione, Clienti.Ragione, partnumber_normative.posizione "

        dbCommand = New MySqlDataAdapter(strSQLStm, sqlConnection1)
        dbCommand.Fill(DbDataSet, "Table")
        ' Clearing the columns first makes the grid regenerate them from the new table instead of
        ' keeping the previous set.
        devGridView.Columns.Clear()
        devGrid.DataSource = DbDataSet.Tables("Table")

        GridFormat()

        Finally
        dbCommand.Dispose()
        DbDataSet.Dispose()
        sqlConnection1.Dispose()

        Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub GridFormat()
        'Impostazione griglia
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        devGridView.FocusedRowHandle = -999997
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.ShowEditor()

        ' These column names are the query aliases. Renaming an alias in the SQL makes these
        ' lookups fail.
        devGridView.Columns.Item("id_sys").Visible = False

        'Conteggio righe
        devGridView.Columns.Item("CodicePN").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N Righe: {0:N0}")

        'Raggruppo per cliente
        devGridView.Columns.Item("Cliente").Group()
        ' Groups are ordered by customer name descending, which overrides the ascending customer
        ' order from the query.
        devGridView.Columns.Item("Cliente").SortOrder = DevExpress.Data.ColumnSortOrder.Descending

        ' Expanding after grouping keeps every row visible after each refresh.
        devGridView.ExpandAllGroups()
    End Sub

#End Region

    Private Sub cmbTipoRiepilogo_EditValueChanged(sender As System.Object, e As System.EventArgs)
        ' This reruns the full query and formatting rather than just refiltering the existing
        ' data.
        CompilaGrid()
    End Sub
End Class
