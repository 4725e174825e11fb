' Starts the processing of an acceptance identified by a barcode. Pressing Enter in the barcode
' box or clicking the advance button runs the same routine. It splits the barcode into a year and
' a number and looks up the matching open row (flag 'A') in accettazioni. A row already marked as
' started is rejected; otherwise LavorazioneInizio and CambiaStatoNormativa run and the form's
' result becomes OK.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing

Public Class frmLavorazione


    Private Sub frmLavorazione_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmLavorazione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtData.Text = Today            'Data odierna

    End Sub

    Private Sub txtBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            InziaLavorazione()
        End If
    End Sub

    Private Sub btnAvanzaLavorazione_Click(sender As Object, e As EventArgs) Handles btnAvanzaLavorazione.Click
        InziaLavorazione()
    End Sub

    Private Sub InziaLavorazione()
        Dim objCNDitta As New MySql.Data.MySqlClient.MySqlConnection
        Dim objCMD As New MySql.Data.MySqlClient.MySqlCommand
        Dim objDTReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim strAnno As String = String.Empty
        Dim strNumero As String = String.Empty

        ' At least five characters guarantee one character after the four-character year.
        If Len(txtBarcode.Text) < 5 Then
            XtraMessageBox.Show("Attenzione, controllare il barcode minino 5 caratteri.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Val keeps only the leading numeric part, so "2024157" gives anno "2024" and numero
        ' "157", "20240157" also gives numero "157", and a non-numeric barcode yields "0".
        strAnno = Val(Mid(txtBarcode.Text, 1, 4))
        strNumero = Val(Mid(txtBarcode.Text, 5, Microsoft.VisualBasic.Len(txtBarcode.Text) - 4))

        Try
        With objCNDitta
            .ConnectionString = m_ConnectionString
            .Open()
        End With

        With objCMD
            .Connection = objCNDitta
            .CommandText = "SELECT id_sys, iniziato  FROM accettazioni WHERE anno=@anno AND numero=@numero AND flag='A'"
            .Parameters.AddWithValue("@anno", strAnno)
            .Parameters.AddWithValue("@numero", strNumero)
        End With

        objDTReader = objCMD.ExecuteReader()
        ' Only the first matching row is read; any further rows with the same year and number are
        ' ignored.
        If objDTReader.Read() Then                              'Barcode trovato

            If objDTReader("INIZIATO") = "S" Then               'lavorazione già iniziata
                XtraMessageBox.Show("Attenzione, la lavorazione " & txtBarcode.Text & " è già stata iniziata precedentemente.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtBarcode.Text = String.Empty
                txtBarcode.Focus()
            ElseIf LavorazioneInizio(strAnno, strNumero) = True Then
                CambiaStatoNormativa(objDTReader("id_sys"))
                XtraMessageBox.Show("Lavorazione " & txtBarcode.Text & " iniziata con successo.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtBarcode.Text = String.Empty
                txtBarcode.Focus()
                Me.DialogResult = DialogResult.OK
            End If

        Else
            XtraMessageBox.Show("Attenzione, il Barcode " & txtBarcode.Text & " è inesistente.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Finally
            ' The reader is checked for Nothing because an exception during Open or ExecuteReader
            ' reaches this block before it is assigned.
            If objDTReader IsNot Nothing Then objDTReader.Close()
            objCMD.Dispose()
            objCNDitta.Dispose()
        End Try


    End Sub


End Class
