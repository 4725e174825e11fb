''' <summary>
''' Messaggio di auguri mostrato all'avvio nel mese di dicembre, prima dell'accesso.
''' </summary>
Public Class frmtips

    Private Sub frmtips_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        lblMessaggio.Text = "Buone Feste da " & Application.ProductName & "!"
    End Sub

End Class
