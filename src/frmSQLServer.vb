''' <summary>
''' Impostazioni del server MySQL: modifica MSQL_* e le salva in My.Settings. dbConnOpen la mostra
''' quando la connessione fallisce e, con OK, riprova con i valori scelti qui.
''' </summary>
Public Class frmSQLServer

    Private Sub frmSQLServer_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        txtServer.Text = MSQL_Server
        txtDatabase.Text = MSQL_Database
        txtUtente.Text = MSQL_User
        txtPassword.Text = MSQL_Password
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        MSQL_Server = txtServer.Text.Trim
        MSQL_Database = txtDatabase.Text.Trim
        MSQL_User = txtUtente.Text.Trim
        MSQL_Password = txtPassword.Text

        My.Settings.SQLServer = MSQL_Server
        My.Settings.SQLDatabase = MSQL_Database
        My.Settings.SQLUtente = MSQL_User
        My.Settings.SQLPassword = MSQL_Password
        My.Settings.Save()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
