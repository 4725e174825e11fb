''' <summary>
''' Collects a report type and an acceptance ID, picked through a search dialog, and returns them in
''' the two public fields when the form closes with OK.
''' </summary>
Public Class frmTestReportNew
    Public m_ID_Tipo As String = ""
    Public m_ID_ACC As Long = 0

    Private Sub frmTestReportNew_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Prefills the date box with the current date, without a time part.
        txtData.Text = Today
    End Sub

    Private Sub btnClienteAccettazione_Click(sender As System.Object, e As System.EventArgs) Handles btnClienteAccettazione.Click

        Dim frm As New frmSceltaDati
        Dim DR As DataRow = Nothing
        With frm
            .m_TipoRicerca = "ACC2"
            .m_FilterColumnName = "Cliente"
            ' Cancelling the search leaves the acceptance box unchanged.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                DR = .m_DataRowSelect
                txtAccettazione.Text = DR("Id_sys").ToString
            End If
            .Dispose()
        End With
    End Sub

    Private Sub btnCreaReport_Click(sender As System.Object, e As System.EventArgs) Handles btnCreaReport.Click
        If cmbTestReport.Text = String.Empty Then
            MsgBox("Attenzione, inserire un tipo report!", MsgBoxStyle.Exclamation)
            Return
        End If
        If txtAccettazione.Text = String.Empty Then
            MsgBox("Attenzione, inserire una accettazione!", MsgBoxStyle.Exclamation)
            Return
        End If
        ' Both checks above pass before the fields are set, so OK always comes with a report type
        ' and an acceptance.
        m_ID_Tipo = cmbTestReport.Text
        ' The text is converted implicitly to Long.
        m_ID_ACC = txtAccettazione.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
