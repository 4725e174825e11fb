Imports MySql.Data.MySqlClient

''' <summary>
''' Accesso al programma: controlla utente e password sulla tabella Utenti (come li salva
''' frmTabUtenti) e imposta i dati m_Login_* dell'utente. Restituisce OK solo ad accesso riuscito.
''' </summary>
Public Class frmLogin

    Private Sub frmLogin_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = Application.ProductName & " - Accesso"
        txtUser.Focus()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If Accedi() = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function Accedi() As Boolean
        Dim dtblUtente As New DataTable

        If txtUser.Text.Trim = String.Empty Or txtPassword.Text = String.Empty Then
            MsgBox("Attenzione, inserire utente e password.", MsgBoxStyle.Exclamation)
            Return False
        End If

        Dim cmdSQL As New MySqlCommand("SELECT * FROM Utenti WHERE User=@user AND Flag<>'D'", connDB)
        cmdSQL.Parameters.AddWithValue("@user", txtUser.Text.Trim)
        Dim da As New MySqlDataAdapter(cmdSQL)
        da.Fill(dtblUtente)

        ' La password è salvata in chiaro da frmTabUtenti: il confronto distingue le maiuscole.
        If dtblUtente.Rows.Count = 0 OrElse dtblUtente.Rows(0)("Password").ToString <> txtPassword.Text Then
            MsgBox("Attenzione, utente o password errati.", MsgBoxStyle.Exclamation)
            txtPassword.Text = String.Empty
            txtPassword.Focus()
            Return False
        End If

        With dtblUtente.Rows(0)
            m_Login_Id = CLng(.Item("Id_sys"))
            m_Login_User = .Item("User").ToString
            m_Login_Name = .Item("Nome").ToString
            m_Login_Type = .Item("Profilo").ToString
            m_Login_Controllo_Qualita = (Val(.Item("controllo_qualita").ToString) <> 0)
        End With

        Return True
    End Function

End Class
