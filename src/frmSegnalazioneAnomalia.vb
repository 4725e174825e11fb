' Shows and edits the nonconformity details (description, cause, correction, corrective action,
' serial number) stored on one lavorazione_controlli row, identified by id_lav. On load the row is
' read over a separate connection, and any progressive number it already has is shown. OK checks
' that all four text fields are filled, updates the row through clsSqlDB on the shared connDB,
' assigns a progressive number on the first save and offers to print. Two other actions change
' quantities: one sets the row's qnt_scarto to zero, the other adds qnt_scarto back to the
' ACCETTAZIONI row id_acc. The caller must set the three public fields before the form loads.
Imports MySql.Data.MySqlClient

Public Class frmSegnalazioneAnomalia
    ''' <summary>
    ''' Key of the lavorazione_controlli row that is read, saved, zeroed and printed.
    ''' </summary>
    Public id_lav As Long
    ''' <summary>
    ''' Key of the ACCETTAZIONI row that the reactivate action updates.
    ''' </summary>
    Public id_acc As Long
    ''' <summary>
    ''' Quantity that the reactivate action adds back to qnt_lavorata.
    ''' </summary>
    Public qnt_scarto As Long

    ''' <summary>
    ''' The shortcuts call the click handlers directly with Nothing arguments, so they work whatever
    ''' the state of the buttons. F12 prints with True, while the print offered after saving passes
    ''' False.
    ''' </summary>
    Private Sub frmSegnalazioneAnomalia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F2 Then
            btnOk_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.F3 Then
            btnElimina_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.F4 Then
            btnRiattiva_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel
        End If
        If e.KeyCode = Keys.F12 Then
            ReportSegnalazioneAnomalia(id_lav, True)
        End If
    End Sub

    Private Sub frmSegnalazioneAnomalia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CompilaDati()
    End Sub

    Private Sub CompilaDati()

        Dim objDBconnect As New MySqlConnection
        Dim objDBCommand As New MySqlCommand
        Dim objDBReader As MySqlDataReader

        ' Any error jumps to the next statement. A failed connection, or a DBNull column that
        ' cannot go into Text, leaves fields blank, and the cursor is still restored.
        On Error Resume Next

        Cursor = Cursors.WaitCursor

        objDBconnect.ConnectionString = m_ConnectionString
        objDBconnect.Open()

        objDBCommand.Connection = objDBconnect
        objDBCommand.CommandText = "SELECT serial_number, note, causa, correzione, azione  FROM lavorazione_controlli WHERE lavorazione_controlli.id_sys=@id_lav"
        objDBCommand.Parameters.AddWithValue("@id_lav", id_lav)
        objDBReader = objDBCommand.ExecuteReader()

        ' Only the first matching row is used. If there is none, every field stays empty.
        If objDBReader.Read Then

            ' The date shown is today's date, not a stored value.
            txtDataCompilazione.Text = Today
            txtDescrizione.Text = objDBReader("note")
            txtSerialNumber.Text = objDBReader("serial_number")
            txtCausale.Text = objDBReader("causa")
            txtCorrezione.Text = objDBReader("correzione")
            txtAzione.Text = objDBReader("azione")
            ' This is empty while no number has been assigned, and Salva relies on that emptiness
            ' to assign one.
            txtProgressivo.Text = getProgressivoByID("SEG-ANO", id_lav)

        End If

        objDBconnect.Close()
        objDBconnect.Dispose()
        objDBReader.Close()
        objDBCommand.Dispose()

        Cursor = Cursors.Default

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' Fields are checked in the order they appear. The first empty one gets a message and
        ' focus, and nothing is saved.
        If txtDescrizione.Text = vbNullString Then
            MsgBox("Attenzione, non è stata inserita la Descrizione della non Conformità.", MsgBoxStyle.Exclamation)
            txtDescrizione.Focus()
            Exit Sub
        End If

        If txtCausale.Text = vbNullString Then
            MsgBox("Attenzione, non è stata inserita la Causa della non Conformità.", MsgBoxStyle.Exclamation)
            txtCausale.Focus()
            Exit Sub
        End If

        If txtCorrezione.Text = vbNullString Then
            MsgBox("Attenzione, non è stata inserita la Correzione o Trattamento della non Conformità.", MsgBoxStyle.Exclamation)
            txtCorrezione.Focus()
            Exit Sub
        End If

        If txtAzione.Text = vbNullString Then
            MsgBox("Attenzione, non è stata inserita l'Azione Correttiva della non Conformità.", MsgBoxStyle.Exclamation)
            txtAzione.Focus()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        ' The result is set only after a successful save. On failure the form stays open after the
        ' error shown by Salva.
        If Salva() Then
            If MsgBox("Salvataggio effettuato con successo." & vbCrLf & vbCrLf & "Vuoi stampare il documento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ReportSegnalazioneAnomalia(id_lav, False)
            End If
            Me.DialogResult = DialogResult.OK
        End If
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Returns False only when clsSqlDB reports a nonzero error number after the update. Otherwise
    ''' it returns True.
    ''' </summary>
    Private Function Salva() As Boolean

        '::::::::::::::: UPDATE lavorazione controlli
        Dim objSqlDB As New clsSqlDB
        With objSqlDB
            .MySqlConnection = connDB
            .sqlTable = "lavorazione_controlli"
            .sqlSetField("note", txtDescrizione.Text, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("causa", txtCausale.Text, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("correzione", txtCorrezione.Text, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("azione", txtAzione.Text, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("serial_number", txtSerialNumber.Text, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetWhere("id_sys", id_lav, clsSqlDB.sqlTipoDati.Numerico)
            .sqlUpdate()

            If .sqlErrorNumber <> 0 Then
                MsgBox(.sqlErrorDescription, MsgBoxStyle.Exclamation)
                Return False
            Else

                ' The number is assigned once, with the current year. Later saves keep the
                ' existing value.
                If txtProgressivo.Text = String.Empty Then
                    txtProgressivo.Text = setProgressivo("SEG-ANO", Today.Year, id_lav)
                End If

            End If

        End With
        objSqlDB = Nothing

        Return True

    End Function

    ''' <summary>
    ''' Nothing is deleted. The row stays, with its qnt_scarto set to 0, using the shared connDB.
    ''' </summary>
    Private Sub btnElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimina.Click

        ' Only an explicit No cancels the action.
        If MsgBox("Attenzione, vuoi eliminare lo scarto selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim objDBcmd As New MySqlCommand
        objDBcmd.Connection = connDB

        objDBcmd.CommandText = "UPDATE Lavorazione_controlli SET qnt_scarto=0 WHERE Lavorazione_controlli.id_sys=@id_lav"
        objDBcmd.Parameters.AddWithValue("@id_lav", id_lav)
        Try
            objDBcmd.ExecuteNonQuery()
        Catch
            ' Err.Description holds the caught exception's message. The command is disposed on
            ' both the error path and the success path.
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
            objDBcmd.Dispose()
            Exit Sub
        End Try
        objDBcmd.Dispose()

        MsgBox("Scarto eliminato con successo!", MsgBoxStyle.Information)

        Me.DialogResult = DialogResult.OK 'ok valore restituito

    End Sub

    ''' <summary>
    ''' Unlike the delete action, this runs without asking for confirmation.
    ''' </summary>
    Private Sub btnRiattiva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRiattiva.Click

        Dim objDBcmd As New MySqlCommand
        objDBcmd.Connection = connDB

        ' Example: with qnt_scarto 5 and qnt_lavorata 100, the result is 105. note_accettazione is
        ' replaced, not extended, with text built from that 5.
        objDBcmd.CommandText = "UPDATE ACCETTAZIONI SET qnt_lavorata=qnt_lavorata+@qnt_scarto, note_accettazione=CONCAT(' * ', @qnt_scarto, ' Quantità riattivata da report scarti* ')  WHERE id_sys=@id_acc"
        objDBcmd.Parameters.AddWithValue("@qnt_scarto", qnt_scarto)
        objDBcmd.Parameters.AddWithValue("@id_acc", id_acc)
        Try
            objDBcmd.ExecuteNonQuery()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
            objDBcmd.Dispose()
            Exit Sub
        End Try
        objDBcmd.Dispose()

        MsgBox("Operazione eseguita con successo, le quantita scartate sono in fase di spedizione.", MsgBoxStyle.Information)

        Me.DialogResult = DialogResult.OK 'ok valore restituito

    End Sub

End Class
