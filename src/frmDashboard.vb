''' <summary>
''' Pagina iniziale ("Start"), aperta come prima scheda da frmMDI all'avvio.
''' </summary>
Public Class frmDashboard

    Private Sub frmDashboard_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = Application.ProductName & " - Benvenuto " & m_Login_Name
    End Sub

End Class
