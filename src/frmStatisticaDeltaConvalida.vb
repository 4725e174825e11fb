''' <summary>
''' Records a "delta" statistic validation by inserting the entered date range and the logged-in
''' operator into the statistica_convalida table, then closes the dialog on success.
''' </summary>
Public Class frmStatisticaDeltaConvalida

    Private Sub frmStatisticaDeltaConvalida_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Prefills the operator with the current login name, so the saved row names that user.
        txtOperatore.Text = mdlDatabase.m_Login_Name
    End Sub

    Private Sub btnConvalida_Click(sender As Object, e As EventArgs) Handles btnConvalida.Click
        Me.ConvalidaStatistica()
    End Sub

    Private Sub ConvalidaStatistica()
        Dim cDb As New clsSqlDB
        Dim sErrore As String = String.Empty
        ' Runtime errors below are skipped silently, so failure is detected only through
        ' cDb.sqlErrorNumber.
        On Error Resume Next

        ' Only the start date is required; an empty end date still reaches the insert.
        If txtDataDal.Text = String.Empty Then
            MsgBox("Attenzione, inserire il campo descrizione!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        cDb.MySqlConnection = mdlDatabase.connDB
        cDb.sqlTable = "statistica_convalida"
        cDb.sqlSetField("Data_Dal", txtDataDal.Text, clsSqlDB.sqlTipoDati.DataOra)
        cDb.sqlSetField("Data_Al", txtDataAl.Text, clsSqlDB.sqlTipoDati.DataOra)
        cDb.sqlSetField("Operatore", txtOperatore.Text, clsSqlDB.sqlTipoDati.Testo)
        cDb.sqlInsert()

        If cDb.sqlErrorNumber <> 0 Then
            MsgBox(cDb.sqlErrorDescription, MsgBoxStyle.Critical)
        Else
            MsgBox("Statistica Delta covalidata con successo.", MsgBoxStyle.Information)

            cDb = Nothing

            ' Closes a modal dialog with OK only after a successful insert; on error the form
            ' stays open for a retry.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

End Class
