''' <summary>
''' Informazioni sul programma: nome e versione.
''' </summary>
Public Class frmInfo

    Private Sub frmInfo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        lblProdotto.Text = Application.ProductName
        lblVersione.Text = "Versione " & Application.ProductVersion
    End Sub

End Class
