' Builds and runs INSERT and UPDATE statements against one MySQL table over a connection the
' caller supplies. The caller sets MySqlConnection and sqlTable, then calls sqlSetField once per
' column. For updates it also calls sqlSetWhere, optionally followed by sqlSetAnd. It finishes
' with sqlInsert or sqlUpdate. Text values and WHERE dates become numbered @pN parameters in
' colParam and are bound at execution, while numbers and booleans are written into the SQL as
' literals. sql_id records the last key or inserted id, and sqlSetImage uses it to pick the row.
' Failures store Err data in the error fields and show a message box.
Imports MySql.Data.MySqlClient
Imports System.IO

Public Class clsSqlDB

    Private sql_connection As MySqlConnection
    Private sql_table As String
    ''' <summary>
    ''' Full WHERE clause text: sqlSetWhere replaces it and sqlSetAnd appends to it.
    ''' </summary>
    Private sql_where As String
    ''' <summary>
    ''' Kept as text: the last WHERE value, or the id returned by getIdMax after an insert.
    ''' </summary>
    Private sql_id As String

    Private sql_ErrorNumber As Long
    Private sql_ErrorDescription As String

    ''' <summary>
    ''' colField and colFieldValue are parallel 1-based collections, and item i of each describes
    ''' the same column.
    ''' </summary>
    Private colField As New Collection
    Private colFieldValue As New Collection
    Private colParam As New Collection

    ''' <summary>
    ''' sqlSetWhere and sqlSetAnd match these by their numeric values 1 to 4.
    ''' </summary>
    Public Enum sqlTipoDati
        Testo = 1
        Numerico = 2
        DataOra = 3
        Booleano = 4
    End Enum

    Public Property MySqlConnection() As MySqlConnection
        Get
            Return Me.sql_connection
        End Get
        Set(ByVal Value As MySqlConnection)
            Me.sql_connection = Value
        End Set
    End Property
    Public Property sqlTable() As String
        Get
            Return Me.sql_table
        End Get
        Set(ByVal Value As String)
            Me.sql_table = Value
        End Set
    End Property
    ''' <summary>
    ''' Converts whatever sql_id last held, so it works only when that value is numeric text.
    ''' </summary>
    Public ReadOnly Property sqlID() As Long
        Get
            Return CLng(Me.sql_id)
        End Get
    End Property
    Public ReadOnly Property sqlErrorNumber() As String
        Get
            Return CStr(Me.sql_ErrorNumber)
        End Get
    End Property
    Public ReadOnly Property sqlErrorDescription() As String
        Get
            Return Me.sql_ErrorDescription
        End Get
    End Property
    ''' <summary>
    ''' LAST_INSERT_ID is tracked per connection in MySQL, so this must run on the same connection
    ''' right after the insert. It returns 0 when no row matches.
    ''' </summary>
    Public Function getIdMax() As Long
        'funzione che restituisce l'ultimo id inserito sulla tabella
        Dim Cmd As New MySqlCommand
        Dim RecSet As MySqlDataReader
        Dim lngIDMax As Long

        'apro un recordset in sola lettura di una singola riga
        Cmd.Connection = Me.sql_connection
        Cmd.CommandText = "SELECT id_sys as IdMax FROM " & Me.sql_table & " WHERE id_sys = LAST_INSERT_ID();"

        RecSet = Cmd.ExecuteReader()
        If RecSet.Read() Then
            lngIDMax = RecSet.Item("IdMax")
            RecSet.Close()
            Cmd.Dispose()
            getIdMax = lngIDMax
        Else
            RecSet.Close()
            Cmd.Dispose()
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Appends the column name and its formatted value at the same position. For example, Numerico
    ''' "3,5" under a comma-decimal culture becomes 3.5, prints as "3,5", and is stored as '3.5'.
    ''' </summary>
    Public Sub sqlSetField(ByVal strNomeCampo As String, ByVal strValueCampo As String, Optional ByVal IsStringa As sqlTipoDati = sqlTipoDati.Testo)
        'funzione che compila la tabella per l'inserimento o aggiornamento dei campi

        If strValueCampo Is Nothing Then strValueCampo = ""
        ' A null key means no key, so repeated column names are allowed and kept in call order.
        Call colField.Add(strNomeCampo, vbNullString, Nothing, Nothing)
        Select Case Val(IsStringa)
            Case sqlTipoDati.Testo
                'la stringa
                strValueCampo = Replace(strValueCampo, "’", "'")
                strValueCampo = getEncodeUTF8(strValueCampo)
                ' Only the placeholder name, such as @p1, goes into the SQL, and the text is bound
                ' later.
                Call colFieldValue.Add(sqlAddParam(strValueCampo))

            Case sqlTipoDati.Numerico
                'un numero
                If IsNumeric(strValueCampo) Then
                    strValueCampo = Replace(CDec(strValueCampo), ",", ".")
                    Call colFieldValue.Add("'" & strValueCampo & "'")
                Else
                    Call colFieldValue.Add("0")
                End If

            Case sqlTipoDati.DataOra
                'una data
                If IsDate(strValueCampo) Then
                    ' Going through the short date drops any time part, and the next line outputs
                    ' yyyy-MM-dd.
                    strValueCampo = FormatDateTime(CDate(strValueCampo), DateFormat.ShortDate)
                    strValueCampo = Convert.ToDateTime(strValueCampo).ToString("yyyy-MM-dd")
                    Call colFieldValue.Add("'" & strValueCampo & "'")
                Else
                    ' An unparseable date is stored as SQL NULL rather than failing.
                    Call colFieldValue.Add("NULL")
                End If

            Case sqlTipoDati.Booleano
                'un booleano
                If CBool(strValueCampo) Then
                    Call colFieldValue.Add("1")
                Else
                    Call colFieldValue.Add("0")
                End If

        End Select
    End Sub
    Private Function sqlAddParam(ByVal objValue As Object) As String
        Dim strNome As String = "@p" & (colParam.Count + 1)
        Call colParam.Add(New MySqlParameter(strNome, objValue))
        Return strNome
    End Function
    ''' <summary>
    ''' Copies each collected parameter onto the command by name and value.
    ''' </summary>
    Private Sub sqlBindParams(ByVal Cmd As MySqlCommand)
        Dim p As MySqlParameter
        For Each p In colParam
            Cmd.Parameters.AddWithValue(p.ParameterName, p.Value)
        Next
    End Sub
    ''' <summary>
    ''' Removes every character outside U+0000 to U+007F, so "Città" becomes "Citt". Nothing or an
    ''' empty string returns an empty string, and so does any exception.
    ''' </summary>
    Public Shared Function getEncodeUTF8(ByVal sValue As String) As String
        Dim strTMP As String

        strTMP = sValue

        Try
            If strTMP = Nothing Then
                Return String.Empty
            End If

            strTMP = Text.RegularExpressions.Regex.Replace(sValue, "[^\u0000-\u007F]", String.Empty)

        Catch ex As Exception
            strTMP = String.Empty
        End Try

        getEncodeUTF8 = strTMP

    End Function
    ''' <summary>
    ''' Reads the whole file into memory and writes it to the column of the row whose id_sys equals
    ''' sql_id. So sqlInsert or a WHERE call must run first.
    ''' </summary>
    Public Sub sqlSetImage(ByVal strNomeCampoImage As String, ByVal strFileImage As String)

        ' A missing file or a failed update sets the error fields and shows the message.
        On Error GoTo Errore
        Dim fs As New FileStream(strFileImage, FileMode.Open, FileAccess.Read)
        Dim br As New BinaryReader(fs)
        Dim imgBytes As Byte() = br.ReadBytes(CInt(fs.Length))
        br.Close()
        fs.Close()

        ' Table and column names are concatenated into the SQL, while the bytes and id are
        ' parameters.
        Dim cmd As New MySqlCommand("UPDATE " & Me.sql_table & " SET " & strNomeCampoImage & "=@Logo WHERE id_sys=@IdSys", Me.sql_connection)
        cmd.Parameters.Add("@Logo", MySqlDbType.Blob, imgBytes.Length).Value = imgBytes
        cmd.Parameters.AddWithValue("@IdSys", Me.sql_id)
        cmd.ExecuteNonQuery()
        Exit Sub

Errore:
        sql_ErrorNumber = Err.Number
        sql_ErrorDescription = Err.Description
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)

    End Sub
    ''' <summary>
    ''' Starts a new clause and discards any earlier one. For non-text types, ASCII apostrophes are
    ''' swapped for the typographic form.
    ''' </summary>
    Public Sub sqlSetWhere(ByVal strNomeCampo As String, ByVal strValueCampo As String, ByVal IsStringa As sqlTipoDati)
        '   funzione che compila il Where

        If IsStringa <> sqlTipoDati.Testo Then strValueCampo = Replace(strValueCampo, "'", "’")
        Me.sql_where = "WHERE " & strNomeCampo & "="
        Select Case IsStringa
            Case 1

                Me.sql_where = Me.sql_where & sqlAddParam(strValueCampo)
                sql_id = strValueCampo

            Case 2

                ' The invariant culture keeps the literal dotted, so "3,5" under a comma culture
                ' becomes 3.5.
                Me.sql_where = Me.sql_where & CDbl(strValueCampo).ToString(System.Globalization.CultureInfo.InvariantCulture)
                sql_id = CDbl(strValueCampo)

            Case 3

                Me.sql_where = Me.sql_where & sqlAddParam(CDate(strValueCampo))
                sql_id = CDate(strValueCampo)

            Case 4

                ' Appends the True or False text, which MySQL reads as its boolean literals.
                Me.sql_where = Me.sql_where & CBool(strValueCampo)
                sql_id = CBool(strValueCampo)

        End Select
    End Sub
    ''' <summary>
    ''' Only appends " AND col=value", so sqlSetWhere must run first. Each call also overwrites
    ''' sql_id.
    ''' </summary>
    Public Sub sqlSetAnd(ByVal strNomeCampo As String, ByVal strValueCampo As String, ByVal IsStringa As sqlTipoDati)
        '   funzione che compila il Where

        If IsStringa <> sqlTipoDati.Testo Then strValueCampo = Replace(strValueCampo, "'", "’")

        Me.sql_where = Me.sql_where & " AND " & strNomeCampo & "="

        Select Case IsStringa
            Case 1

                Me.sql_where = Me.sql_where & sqlAddParam(strValueCampo)
                sql_id = strValueCampo


            Case 2

                Me.sql_where = Me.sql_where & CDbl(strValueCampo).ToString(System.Globalization.CultureInfo.InvariantCulture)
                sql_id = CDbl(strValueCampo)

            Case 3

                Me.sql_where = Me.sql_where & sqlAddParam(CDate(strValueCampo))
                sql_id = CDate(strValueCampo)

            Case 4

                Me.sql_where = Me.sql_where & CBool(strValueCampo)
                sql_id = CBool(strValueCampo)

        End Select
    End Sub
    Public Function sqlInsert() As Boolean

        Dim Cmd As New MySqlCommand
        Dim Strsql As String
        Dim i As Integer
        Dim strN As String = ""
        Dim strV As String = ""

        On Error GoTo Errore

        sqlInsert = False


        ' Comparing to Nothing is also true for an empty table name.
        If Me.sql_table = Nothing Then
            Exit Function
        End If

        If colField.Count = 0 Then
            Exit Function
        End If

        Strsql = "INSERT INTO " & Me.sql_table & " "

        ' Each sqlSetField call adds to both collections, so the two counts match.
        For i = 1 To colFieldValue.Count
            strN = strN & colField.Item(i) & ","
            strV = strV & colFieldValue.Item(i) & ","
        Next

        ' Drops the trailing comma, and the Count check above guarantees one exists.
        strN = Left(strN, Len(strN) - 1)
        strV = Left(strV, Len(strV) - 1)

        Strsql = Strsql & " (" & strN & ")"

        Strsql = Strsql & " VALUES "

        Strsql = Strsql & " (" & strV & ")"

        Cmd.Connection = Me.sql_connection
        Cmd.CommandText = Strsql
        sqlBindParams(Cmd)
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()
        colField = Nothing
        colFieldValue = Nothing


        'prendere ed assegnare qua l'id ritornato

        sql_id = CStr(getIdMax())
        Return True

' Reached only through On Error, and it shows the failed SQL text with the message.
Errore:
        sql_ErrorNumber = Err.Number
        sql_ErrorDescription = Err.Description
        MsgBox(Err.Description & vbCrLf & vbCrLf & Strsql, MsgBoxStyle.Exclamation)
        Return False

    End Function

    Public Function sqlUpdate() As Boolean

        Dim Cmd As New MySqlCommand
        Dim Strsql As String
        Dim i As Integer
        Dim strN As String = ""
        On Error GoTo Errore

        sqlUpdate = False

        If Me.sql_table = Nothing Then
            Exit Function
        End If

        If colField.Count = 0 Then
            Exit Function
        End If


        Strsql = "UPDATE " & sql_table & " SET "

        For i = 1 To colFieldValue.Count

            strN = strN & colField.Item(i) & "=" & (colFieldValue.Item(i)) & ","

        Next

        strN = Left(strN, Len(strN) - 1)
        Strsql = Strsql & " " & strN


        'leggiamo ora il filter
        If sql_where = Nothing Then
            MsgBox("Manca Condizione WHERE", MsgBoxStyle.Exclamation)
            Exit Function
        End If

        Strsql = Strsql & " " & sql_where

        Cmd.Connection = Me.sql_connection
        Cmd.CommandText = Strsql
        ' SET and WHERE parameters share colParam, so a single binding pass covers both.
        sqlBindParams(Cmd)
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()

        Return True

Errore:
        sql_ErrorNumber = Err.Number
        sql_ErrorDescription = Err.Description
        MsgBox(Err.Description & vbCrLf & vbCrLf & Strsql, MsgBoxStyle.Exclamation)
        Return False

    End Function
End Class
