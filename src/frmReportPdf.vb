Public Class frmReportPdf
    ''' <summary>
    ''' Set this before showing the form, since Load reads it once.
    ''' </summary>
    Public m_FilePDF As String
    Private Sub frmReportPdf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pdfView.DocumentFilePath = m_FilePDF
    End Sub
End Class
