Imports DevExpress.XtraReports.UI

''' <summary>
''' Gestione Stampe: elenca i layout della cartella report e apre quello scelto nel designer.
''' </summary>
Public Class frmReportDesign

    ''' <summary>
    ''' Only files with the .repx extension are listed, by file name without the folder. The first
    ''' one is preselected so the edit button works at once; an empty folder leaves nothing
    ''' selected.
    ''' </summary>
    Private Sub frmReportDesign_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        For Each sFile As String In System.IO.Directory.GetFiles(m_Local_Dir_Report, "*.repx")
            lstReport.Items.Add(System.IO.Path.GetFileName(sFile))
        Next
        If lstReport.Items.Count > 0 Then lstReport.SelectedIndex = 0
    End Sub

    Private Sub btnModifica_Click(sender As System.Object, e As System.EventArgs) Handles btnModifica.Click
        If lstReport.SelectedItem Is Nothing Then Exit Sub
        Dim oReport As New XtraReport
        ' The full path is built by plain concatenation, so m_Local_Dir_Report must end with a
        ' path separator for the layout file to be found.
        oReport.LoadLayout(m_Local_Dir_Report & lstReport.SelectedItem.ToString)
        oReport.ShowDesignerDialog()
    End Sub

    Private Sub lstReport_DoubleClick(sender As Object, e As System.EventArgs) Handles lstReport.DoubleClick
        ' The edit handler does not read its sender or arguments, so Nothing is passed for both.
        btnModifica_Click(Nothing, Nothing)
    End Sub

    Private Sub btnChiudi_Click(sender As System.Object, e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
