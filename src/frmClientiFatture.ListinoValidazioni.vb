' Keeps related fields on the form consistent: copying a chosen price-list price into the focused
' DDT grid row, deriving the year from the date, enabling CIG/CUP by recipient-code length, and
' resetting the exchange rate on currency change.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Imports System.ComponentModel

Partial Public Class frmClientiFatture
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnListinoPN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnListinoPN.ItemClick
        Dim idPN As Long = 0

        ' Negative handles are not data rows, so nothing is read.
        If devGridListaDDTView.FocusedRowHandle >= 0 Then
            idPN = devGridListaDDTView.GetRowCellValue(devGridListaDDTView.FocusedRowHandle, "id_par")

            ' A zero id counts as False and skips the price lookup.
            If idPN Then
                Dim idListino As New TextEdit
                Dim prezzo As New TextEdit

                ' The two unshown TextEdits only carry values; the price is read back from
                ' prezzo.Text afterwards.
                SceltaPartNumberListino(idListino, txtCliente.Text, idPN, prezzo)

                ' Non-numeric or zero prices leave the row unchanged; 12.5 is written as 12.50.
                If IsNumeric(prezzo.Text) AndAlso prezzo.Text > 0 Then
                    devGridListaDDTView.SetRowCellValue(devGridListaDDTView.FocusedRowHandle, "Prezzo", FormatNumber(prezzo.Text, 2))
                End If

                idListino.Dispose()
                prezzo.Dispose()
            End If

        End If
    End Sub

    Private Sub txtData_Validated(sender As Object, e As EventArgs) Handles txtData.Validated
        'assegno l'anno della fattura
        If IsDate(txtData.Text) Then txtAnno.Text = Year(txtData.Text)
    End Sub

    Private Sub txtCodiceDestinatario_Validating(sender As Object, e As CancelEventArgs) Handles txtCodiceDestinatario.Validating
        ' Only a code of exactly six characters enables CIG and CUP; a seven-character code clears
        ' and disables them.
        If txtCodiceDestinatario.Text.Length = 6 Then
            'FATTURA ELETTRONICA ABILITO CIG E CUP
            txtCig.Enabled = True
            txtCup.Enabled = True
        Else
            'LA FATTURA NON E' ELETTRONICA QUINDI RESETTO E DISABILITO IL CIG E CUP
            txtCig.Text = String.Empty
            txtCig.Enabled = False
            txtCup.Text = String.Empty
            txtCup.Enabled = False
        End If
    End Sub

    Private Sub cmbValuta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbValuta.SelectedIndexChanged
        ' Both branches reset the rate to 0; only Enabled differs.
        If cmbValuta.SelectedIndex = 0 Then 'E' EURO
            txtTassoCambio.Enabled = False
            txtTassoCambio.Text = 0
        Else
            txtTassoCambio.Enabled = True
            txtTassoCambio.Text = 0
        End If
    End Sub
End Class
