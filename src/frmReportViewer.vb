Imports DevExpress.XtraReports.UI

''' <summary>
''' Anteprima di un report preparato da mdlReport (mReport), aperta come scheda di frmMDI:
''' mostra il documento e permette di stamparlo o esportarlo in PDF / XLS.
''' </summary>
Public Class frmReportViewer

    ''' <summary>
    ''' The caller sets this before the form loads. Load skips building the preview when it is
    ''' Nothing.
    ''' </summary>
    Public mReport As XtraReport

    Private Sub frmReportViewer_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If mReport Is Nothing Then Exit Sub
        ' The document is created first so its pages exist before their text lines are joined with
        ' CR LF into the text box.
        mReport.CreateDocument()
        txtDocumento.Text = String.Join(vbCrLf, mReport.GetLines())
    End Sub

    Private Sub frmReportViewer_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub btnStampa_Click(sender As System.Object, e As System.EventArgs) Handles btnStampa.Click
        Try
            ' Print errors are caught and shown in a message, so a failed print leaves the preview
            ' open.
            mReport.Print()
        Catch ex As Exception
            MsgBox("Errore di stampa: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnEsportaPdf_Click(sender As System.Object, e As System.EventArgs) Handles btnEsportaPdf.Click
        Esporta("pdf")
    End Sub

    Private Sub btnEsportaXls_Click(sender As System.Object, e As System.EventArgs) Handles btnEsportaXls.Click
        Esporta("xls")
    End Sub

    ''' <summary>
    ''' sTipo is lowercase "pdf" or "xls". With "pdf" the filter becomes "PDF|*.pdf", and a form
    ''' caption of "Fattura" suggests "Fattura.pdf". Any value other than "pdf" exports to XLS.
    ''' </summary>
    Private Sub Esporta(ByVal sTipo As String)
        Dim dlgSalva As New SaveFileDialog
        dlgSalva.Filter = sTipo.ToUpper & "|*." & sTipo
        dlgSalva.FileName = Me.Text & "." & sTipo
        If dlgSalva.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If sTipo = "pdf" Then
            mReport.ExportToPdf(dlgSalva.FileName)
        Else
            mReport.ExportToXls(dlgSalva.FileName)
        End If
        ' This runs only after a confirmed save. The exported file is opened with the program
        ' associated with its extension.
        Process.Start(dlgSalva.FileName)
    End Sub

End Class
