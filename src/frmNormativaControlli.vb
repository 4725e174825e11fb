' Form that shows one regulation, chosen by m_Id_nor, as a header label, with a read-only grid of
' the checks linked to it. On Load the grid is styled first, then the label is filled, then the
' grid is filled. m_Id_nor must be set before the form loads, since both queries filter on it. The
' label query reuses the shared connDB connection, while the grid opens and disposes its own
' connection built from m_ConnectionString.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Repository

Public Class frmNormativaControlli
    '**************************************************************************
    ' Proprieta'
    '**************************************************************************
    Public m_Id_nor As Long = 0


    '**************************************************************************
    ' Routine eseguita al caricamento del form
    '**************************************************************************
    Private Sub frmNormativaControlli_Load(sender As Object, e As EventArgs) Handles Me.Load
        '  Format della griglia
        GridFormat()

        '  Compila l'etichetta della normativa
        CompilaNormativa()

        '  Compilazione della griglia principale
        CompilaGrid()
    End Sub


    '**************************************************************************
    ' Formattazione griglia principale
    '**************************************************************************
    Private Sub GridFormat()
        Dim devColumn As DevExpress.XtraGrid.Columns.GridColumn

        ' Opzioni generali
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = False
        devGridView.OptionsView.ShowColumnHeaders = False
        devGridView.OptionsView.ShowGroupedColumns = False

        ' Nasconde la freccia nera per marcare la riga corrente
        devGridView.FocusedRowHandle = -999997
        ' The large negative handle matches no row, so no row is focused and the row marker stays
        ' hidden.
        devGridView.ShowEditor()
    End Sub


    '**************************************************************************
    ' Compilazione dell'etichetta della normativa
    '**************************************************************************
    Sub CompilaNormativa()
        Dim comNormativa As MySqlCommand
        Dim resNormativa As MySqlDataReader

        ' Runtime errors in the rest of this routine are skipped and never reach the Load handler.
        On Error Resume Next

        comNormativa = New MySqlCommand
        comNormativa.Connection = connDB

        ' The Long id is inserted as quoted text, so m_Id_nor = 12 gives WHERE Id_sys='12'.
        comNormativa.CommandText = "SELECT * FROM Normative  WHERE Id_sys='" & m_Id_nor & "'"
        resNormativa = comNormativa.ExecuteReader()

        If resNormativa.Read Then
            ' Only the first matching row is used, giving a label such as "12 - ABC-Desc (rev.
            ' 3)".
            lblNormativa.Text = resNormativa("id_sys") & " - " & resNormativa("codice") & "-" & resNormativa("descrizione") & " (rev. " & resNormativa("revisione") & ")"
        End If

        ' The reader must be closed before connDB can run another command, because a MySQL
        ' connection allows only one open reader.
        resNormativa.Close()


        ' Rilascia memoria
        comNormativa.Dispose()
    End Sub


    '**************************************************************************
    ' Compilazione della griglia principale
    '**************************************************************************
    Private Sub CompilaGrid()
        Dim devConn As New MySqlConnection
        Dim devAdapter As New MySqlDataAdapter
        Dim DS As DataSet = New DataSet
        Dim StrSQL As String = String.Empty


        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        devConn.ConnectionString = m_ConnectionString
        Try
        devConn.Open()

        ' Two statements run in one batch: the first resets the session variable, and the second
        ' increments it on each row to give the counter column N.
        StrSQL = "set @row_num = 0; " & _
                 "SELECT @row_num := @row_num + 1 as N, CONCAT(controlli_normativa.descrizione, ' (ID=', controlli_normativa.id_sys, ')') AS Descrizione " & _
                 "FROM normative_controlli, controlli_normativa " & _
                 "WHERE normative_controlli.id_con=controlli_normativa.id_sys AND normative_controlli.id_nor='" & m_Id_nor & "' ORDER BY normative_controlli.posizione"

        devAdapter = New MySqlDataAdapter(StrSQL, devConn)
        devAdapter.Fill(DS, "Table")

        devGrid.DataSource = DS.Tables("Table")

        ' Column 0 is the counter N, kept narrow and right-aligned. Column 1 is the description,
        ' shown in a memo editor that wraps text, with auto row height so long texts stay visible.
        devGridView.Columns(0).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        devGridView.Columns(0).AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        devGridView.Columns(0).MaxWidth = 30

        devGridView.Columns(1).ColumnEdit = New RepositoryItemMemoEdit
        devGridView.Columns(1).ColumnEdit.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        devGridView.OptionsView.RowAutoHeight = True

        Finally
        ' Cleanup runs even if Open or Fill throws, and the cursor is restored before the
        ' exception propagates.
        devAdapter.Dispose()
        DS.Dispose()

        devConn.Dispose()

        Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
