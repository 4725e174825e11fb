' Loads the controls linked to the record m_Id_nor, in their stored position order, and shows them
' read-only in a grid. The query returns blank N and controllo columns that are filled row by row
' after binding. The raw codice and descrizione columns are then hidden.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms

Public Class frmVisualizzaControlli

    ''' <summary>
    ''' Load reads m_Id_nor and m_Title once, so both must be set before the form is shown.
    ''' </summary>
    Public m_Id_nor As Integer = 0
    Public m_Title As String = String.Empty

    Private Sub frmVisualizzaControlli_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' With zero or a negative id, the grid is never filled.
        If m_Id_nor > 0 Then
            CompilaGrid()
        End If
        If m_Title = String.Empty Then
            lblTitle.Text = "Tabella Visualizzazione Controlli Normativa"
        Else
            lblTitle.Text = m_Title
        End If
    End Sub

    Public Sub CompilaGrid()
        'Normative collegati alla lavorazione.
        Dim conn_Norm As New MySqlConnection
        Dim da_Norm As New MySqlDataAdapter
        Dim dset_Norm As New DataSet
        Dim query_Norm As String = String.Empty
        Dim i As Long = 0
        Dim descrizione As String = String.Empty
        Dim codice As String = String.Empty
        'Imposta la clessidra di attesa.
        Cursor = Cursors.WaitCursor
        'Lancia la query al server.
        Try
        conn_Norm.ConnectionString = m_ConnectionString
        conn_Norm.Open()
        query_Norm = "SELECT '' AS N, '' AS controllo, controlli_normativa.codice, controlli_normativa.descrizione " & " FROM normative_controlli, controlli_normativa " & " WHERE normative_controlli.id_con=controlli_normativa.id_sys AND id_nor=@id_nor ORDER BY normative_controlli.posizione"
        da_Norm = New MySqlDataAdapter(query_Norm, conn_Norm)
        da_Norm.SelectCommand.Parameters.AddWithValue("@id_nor", m_Id_nor)
        da_Norm.Fill(dset_Norm, "Table")
        Catch
            ' On failure the connection is released and the wait cursor restored before the
            ' original error is rethrown to the caller.
            conn_Norm.Dispose()
            Cursor = Cursors.Default
            Throw
        End Try
        ' Clearing the source first drops any earlier binding when CompilaGrid runs again.
        devGridControlli.DataSource = Nothing
        devGridControlli.DataSource = dset_Norm.Tables("Table")
        da_Norm.Dispose()
        dset_Norm.Dispose()
        conn_Norm.Dispose()
        devGridControlliView.Columns("codice").Visible = False
        devGridControlliView.Columns("descrizione").Visible = False
        For i = 0 To devGridControlliView.RowCount - 1
            descrizione = devGridControlliView.GetDataRow(i).Item("descrizione").ToString
            codice = devGridControlliView.GetDataRow(i).Item("codice").ToString
            ' A row with descrizione "Valvola" and codice "V1" shows "Valvola (Cod.=V1)".
            devGridControlliView.GetDataRow(i).Item("controllo") = descrizione & " (Cod.=" & codice & ")"
            ' Numbering starts from 1, so the first control shows N = 1.
            devGridControlliView.GetDataRow(i).Item("N") = i + 1
        Next
        devGridControlliView.Columns("controllo").Caption = "Controllo"
        devGridControlliView.BestFitColumns()
        devGridControlliView.OptionsBehavior.Editable = False
        Cursor = Cursors.Default
    End Sub
End Class
