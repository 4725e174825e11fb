''' <summary>
''' Form for creating, editing and deactivating one row of the Utenti table. A caller sets
''' m_ID_Select before showing the form; Load copies that value into txtId_sys and calls Compila,
''' which reads the row and fills the controls. Salva writes the controls back through clsSqlDB,
''' inserting when txtId_sys is empty and updating by Id_sys otherwise. The profile combo maps to
''' the letters A, U and C in both directions, while the other two combos store their selected index
''' as a number. A user named ADMIN, in any letter case, cannot be renamed or deleted here.
''' </summary>
Public Class frmTabUtenti
    ''' <summary>
    ''' Set by the caller before the form loads; a value of zero or less opens a blank form for a
    ''' new user.
    ''' </summary>
    Public m_ID_Select As Long = 0

    Private Sub frmTabUtenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        cmbProfilo.SelectedIndex = 0  'm_if non faccio questo se voglio creare un  nuovo  utente trovo se e gia selezonoato amministratore e non posso modificarlo


        ' Compila needs txtId_sys filled, because it reads the id from that text box.
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Compila()
        End If

        txtNome.Focus()

    End Sub

    Private Sub btnNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        ' An empty txtId_sys makes the next Salva take the insert branch. Compila also calls this
        ' handler to clear the fields before it loads a row.
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtUser.Text = String.Empty
        txtUser.Enabled = True
        txtPassword.Text = String.Empty
        txtNome.Text = String.Empty
        cmbProfilo.Text = String.Empty
        cmbControlloQualita.SelectedIndex = 0
        cmbEliminazione.SelectedIndex = 0

        txtNome.Focus()
        cmbProfilo.SelectedIndex = 0
    End Sub

    Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub

    Private Sub Salva()
        Dim sqlDB As New clsSqlDB
        Dim sqlProf As String = String.Empty

        On Error Resume Next

        ' The password is the only field checked; if it is empty, nothing is written.
        If txtPassword.Text = String.Empty Then
            MsgBox("Attenzione, controllare il campo password.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        sqlDB.MySqlConnection = mdlDatabase.connDB
        sqlDB.sqlTable = "Utenti"
        sqlDB.sqlSetField("User", txtUser.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDB.sqlSetField("Password", txtPassword.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDB.sqlSetField("Nome", txtNome.Text, clsSqlDB.sqlTipoDati.Testo)

        ' Index to letter, e.g. index 1 saves "U". With no selection (index -1), sqlProf stays
        ' empty and Profilo is saved as an empty string.
        Select Case cmbProfilo.SelectedIndex
            Case 0
                sqlProf = "A"
            Case 1
                sqlProf = "U"
            Case 2
                sqlProf = "C"
        End Select

        sqlDB.sqlSetField("Profilo", sqlProf, clsSqlDB.sqlTipoDati.Testo)
        ' The stored number is the combo index itself, and Compila puts it straight back into
        ' SelectedIndex, so the item order must match the stored values.
        sqlDB.sqlSetField("controllo_qualita", cmbControlloQualita.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        sqlDB.sqlSetField("eliminazione_doc", cmbEliminazione.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)


        If txtId_sys.Text = Nothing Then
            sqlDB.sqlInsert()
        Else
            sqlDB.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sqlDB.sqlUpdate()
        End If

        If sqlDB.sqlErrorNumber <> 0 Then
            MsgBox(sqlDB.sqlErrorDescription, MsgBoxStyle.Critical)
            Exit Sub
        Else
            txtId_sys.Text = sqlDB.sqlID 'prendo l'ID appena caricato
        End If

        MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information)
        sqlDB = Nothing
        ' The form closes only on success; after a database error it stays open with the entered
        ' values.
        Me.Close()

    End Sub

    Public Sub Compila()
        Dim cmdSQL As New MySql.Data.MySqlClient.MySqlCommand
        Dim rs As MySql.Data.MySqlClient.MySqlDataReader

        On Error GoTo ErrCompila
        cmdSQL.Connection = mdlDatabase.connDB
        ' Val turns non-numeric text into 0.
        cmdSQL.CommandText = "SELECT * FROM Utenti  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
        rs = cmdSQL.ExecuteReader
        If rs.Read = True Then
            ' Resetting first keeps values from an earlier record from staying in the fields. It
            ' also empties txtId_sys, which the next line fills again.
            btnNuovo_ItemClick(Nothing, Nothing)

            txtId_sys.Text = rs.Item("Id_sys").ToString()
            txtCodice.Text = rs.Item("Id_sys").ToString()
            txtUser.Text = rs.Item("User").ToString()
            txtPassword.Text = rs.Item("Password").ToString()
            txtNome.Text = rs.Item("Nome").ToString()

            'Devo settare il controllo sulla base della sola lettere, questo per motivi di compatibilità 
            'con le precedenti versioni di Belralio Stampi
            Select Case rs.Item("Profilo").ToString()
                ' This is the reverse of the mapping in Salva. An unknown letter leaves index 0,
                ' which was set during the reset.
                Case "A"
                    cmbProfilo.SelectedIndex = 0
                Case "U"
                    cmbProfilo.SelectedIndex = 1
                Case "C"
                    cmbProfilo.SelectedIndex = 2
            End Select

            cmbControlloQualita.SelectedIndex = rs.Item("controllo_qualita")
            cmbEliminazione.SelectedIndex = rs.Item("eliminazione_doc")

        End If

        txtUser.Focus()
        ' This check runs even when no row was found, so it uses whatever is already in txtUser.
        If txtUser.Text.ToUpper = "ADMIN" Then
            txtUser.Enabled = False
        Else
            txtUser.Enabled = True
        End If

        rs.Close()
        cmdSQL.Dispose()
        Exit Sub

' The reader is closed only if ExecuteReader returned one. Any fields filled before the error keep
' their values.
ErrCompila:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        If rs IsNot Nothing Then rs.Close()
        cmdSQL.Dispose()
    End Sub

    Private Sub btnElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick

        If txtUser.Text.ToUpper = "ADMIN" Then
            MsgBox("Attenzione, non è possibile elimanre l'utente Admin.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' When this returns True, the form is cleared, so a following save inserts a new user and
        ' does not update the deactivated one.
        If recordDeactivate(connDB, "Utenti", "id_sys", txtId_sys.Text, True) = True Then

            btnNuovo_ItemClick(Nothing, Nothing)
        End If

    End Sub

End Class
