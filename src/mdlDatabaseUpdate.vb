' Rewrites the Id_Clp of each Partnumber row with a mapped id. The old value is looked up in
' tab_dati through getRecordByType, matching id_orig and tipo 'tab_clp' and taking id_sys. Rows
' are read on the shared connDB while updates go through a second connection opened from
' m_ConnectionString. MySQL does not allow another command on a connection that has an open
' reader.
Imports MySql.Data.MySqlClient
Module mdlDatabaseUpdate


    Public Sub UpdateClientiDicitura()
        Dim connMySql As New MySqlConnection
        Dim cmdmySql As New MySqlCommand
        Dim rsSource As MySqlDataReader

        Dim idClD As Long = 0
        Dim idClp As Long = 0
        Dim idlp As Long = 0
        Dim clsDB As New clsSqlDB


        cmdmySql.Connection = connDB


        cmdmySql.CommandText = "SELECT * FROM Partnumber "
        rsSource = cmdmySql.ExecuteReader()
        Try
        connMySql.ConnectionString = m_ConnectionString

        connMySql.Open()
        While rsSource.Read()

            idClD = rsSource("id_sys")
            idClp = rsSource("Id_Clp")  'elenco id clienti da riportare

            ' Rows with no match in tab_dati keep their Id_Clp as it is. When a match is reported,
            ' idlp is written into the row whose id_sys was just read.
            If getRecordByType("tab_dati", "id_orig", idClp, "tipo", "tab_clp", "id_sys", idlp) Then
                Dim clsSqlUpdate As New clsSqlDB
                clsSqlUpdate.MySqlConnection = connMySql
                clsSqlUpdate.sqlTable = "Partnumber"

                clsSqlUpdate.sqlSetField("Id_Clp", idlp, clsSqlDB.sqlTipoDati.Numerico)

                clsSqlUpdate.sqlSetWhere("id_sys", idClD, clsSqlDB.sqlTipoDati.Numerico)
                clsSqlUpdate.sqlUpdate()

            End If


        End While
        Finally
        rsSource.Close()

        cmdmySql.Dispose()
        connMySql.Dispose()
        End Try

    End Sub
End Module
