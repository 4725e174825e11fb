' Splits a processing batch. On OK it checks that the new quantity is at least 1 and below the
' current one, then rewrites the starting quantity of the open rows for m_ID_ACC. It then records
' the split-off remainder as a row in lavorazioni_divise. The caller sets m_ID_ACC and m_ID_LAV
' before showing the form and gets DialogResult OK only when the insert reports no error.
Imports MySql.Data.MySqlClient

Public Class frmLavorazioneDividi

    Public m_ID_ACC As Long = 0
    Public m_ID_LAV As Long = 0

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click


        Dim connDB As New MySqlConnection
        Dim commTmp As New MySqlCommand
        Dim sqlDB As New clsSqlDB

        Dim qnt_attuali As Integer = 0
        Dim qnt_nuove As Integer = 0

        qnt_attuali = Val(txtQntAttuali.Text)
        qnt_nuove = Val(txtQuantitaNuova.Text)

        ' Example: with a current quantity of 10, a new 4 passes, while 10 or 12 is rejected here
        ' and 0 is rejected below, so each part keeps at least one unit.
        If qnt_nuove >= qnt_attuali Then
            MsgBox("Attenzione, la nuova Quantità deve essere minore della Quantità Attuale", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If qnt_nuove < 1 Then
            MsgBox("Attenzione, la nuova Quantità deve essere maggiore di 0.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        connDB.ConnectionString = m_ConnectionString
        connDB.Open()

        commTmp.Connection = connDB
        ' Every row for this record whose state is not 'F' gets the new quantity, not only the row
        ' identified by m_ID_LAV.
        commTmp.CommandText = "UPDATE lavorazioni SET qnt_inizio='" & qnt_nuove & "',  note='LAVORAZIONE DIVISA' WHERE id_acc='" & m_ID_ACC & "' AND stato<>'F'"
        commTmp.ExecuteNonQuery()


        commTmp.Dispose()
        connDB.Dispose()

        '-> Imposto la nuova quantità per tenere traccia della nuova partita ...

        With New clsSqlDB
            ' This insert uses the shared module connection, because the local connDB was disposed
            ' above.
            .MySqlConnection = mdlDatabase.connDB
            .sqlTable = "lavorazioni_divise"

            .sqlSetField("id_lav", m_ID_LAV, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("data", Today, clsSqlDB.sqlTipoDati.DataOra)
            ' Stores the split-off part, so a current 10 with a new 4 records 6.
            .sqlSetField("quantita", Val(qnt_attuali) - Val(qnt_nuove), clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("attivata", 0, clsSqlDB.sqlTipoDati.Numerico)

            .sqlInsert()

            If .sqlErrorDescription = Nothing Then
                MsgBox("La nuova quantità è stata impostata correttamente. ", MsgBoxStyle.Information)
            Else
                MsgBox(.sqlErrorDescription, MsgBoxStyle.Exclamation)
                ' Leaving here keeps the form open, although the UPDATE above has already run.
                Exit Sub
            End If

        End With


        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()


    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
End Class
