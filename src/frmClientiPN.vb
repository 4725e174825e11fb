' Shows the list of controls linked to the regulation whose id is in m_Id_nor. On load the grid is
' made read-only and headerless, then filled with those controls, numbered in their position
' order. CompilaNormativa is public and not called on load. It fills the heading label from the
' Normative row, using the shared connDB connection. m_Id_nor must be set before either routine
' runs.
Imports MySql.Data.MySqlClient

Public Class frmClientiPN

    ''' <summary>
    ''' Read by both queries and sent as a string parameter. At 0 the grid and label stay empty
    ''' unless a row has that id.
    ''' </summary>
    Public m_Id_nor As Long = 0

    Private Sub frmClientiPN_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Formatta la tabella
        Call GridFormat()
        ' Carica l'elenco dei controlli della normativa
        Call CompilaGrid()
    End Sub

    Private Sub GridFormat()
        ' Proprietà generali
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = False
        devGridView.OptionsView.ShowColumnHeaders = False
        devGridView.OptionsView.ShowGroupedColumns = False
        devGridView.FocusedRowHandle = -999997
        devGridView.ShowEditor()
    End Sub

    Public Sub CompilaNormativa()
        ' Oggetti
        Dim cmdCommand As New MySqlCommand
        Dim rsData As MySqlDataReader
        ' Query per il recupero delle informazioni della normativa
        On Error Resume Next
        cmdCommand.Connection = connDB
        cmdCommand.CommandText = "SELECT * FROM Normative " & _
                                " WHERE Id_sys=@id_sys"
        cmdCommand.Parameters.AddWithValue("@id_sys", CStr(m_Id_nor))
        rsData = cmdCommand.ExecuteReader
        If rsData.Read = True Then
            ' With id_sys 5, codice A1, descrizione Foo and revisione 2, this gives "5 - A1-Foo
            ' (rev. 2)".
            lblNormativa.Text = rsData("id_sys") & " - " & rsData("codice") & "-" & rsData("descrizione") & " (rev. " & rsData("revisione") & ")"
        End If
        rsData.Close()
        ' Cancella l'oggetto command
        cmdCommand.Dispose()
    End Sub

    Private Sub CompilaGrid()
        Dim connGrid As New MySqlConnection
        Dim rsData As New MySqlDataAdapter
        Dim dsData As New DataSet
        Dim sSQL As String = String.Empty
        ' Imposta il cursore
        Cursor = Cursors.WaitCursor
        Refresh()
        ' Indica il database al quale collegarsi
        Try
        connGrid.ConnectionString = m_ConnectionString
        connGrid.Open()
        ' Crea la stringa di ricerca
        sSQL = "set @row_num = 0; SELECT @row_num := @row_num + 1 as N, " & _
                "CONCAT(controlli_normativa.descrizione, ' (ID=', controlli_normativa.id_sys, ')') AS Descrizione " & _
                "FROM normative_controlli, controlli_normativa " & _
               "WHERE normative_controlli.id_con=controlli_normativa.id_sys AND " & _
                "normative_controlli.id_nor=@id_nor ORDER BY normative_controlli.posizione"
        ' Effettua la ricerca e compila il datagrid
        rsData = New MySqlDataAdapter(sSQL, connGrid)
        ' The script first resets @row_num, then raises it by one per row, so column N reads 1, 2,
        ' 3 in posizione order.
        rsData.SelectCommand.Parameters.AddWithValue("@id_nor", CStr(m_Id_nor))
        ' The rows land in a table named "Table": column 0 is N, column 1 is text like "Foo
        ' (ID=7)".
        rsData.Fill(dsData, "Table")
        ' Indica il datasource della griglia
        devGrid.DataSource = dsData.Tables("Table")
        ' Layout delle colonne
        devGridView.Columns(0).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        devGridView.Columns(0).AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        devGridView.Columns(0).MaxWidth = 30
        ' The memo editor with wrapping, together with RowAutoHeight, lets long descriptions grow
        ' the row height.
        devGridView.Columns(1).ColumnEdit = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        devGridView.Columns(1).ColumnEdit.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        devGridView.OptionsView.RowAutoHeight = True
        Finally
        ' Cancella gli oggetti dalla memoria
        rsData.Dispose()
        ' There is no Catch, so errors reach the Load handler, but this still runs and restores
        ' the cursor.
        dsData.Dispose()
        connGrid.Dispose()
        Cursor = Cursors.Default
        End Try
    End Sub

End Class
