' Part of a credit-note form: it keeps the year field in step with the date, enables CIG and CUP
' only for a six-character recipient code, and adds a free-text descriptive line to the item grid.
' The text comes from a modal dialog. When that dialog is confirmed, a new grid row gets
' placeholder values (zero ids, empty codes, today's date, quantity 1, price 0) plus the text, and
' CompilaItem then runs.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Partial Public Class frmClientiNoteCredito
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub txtData_Validated(sender As Object, e As EventArgs) Handles txtData.Validated
        ' IsDate keeps Year from failing on text that is not a date; empty or invalid text leaves
        ' txtAnno unchanged.
        If IsDate(txtData.Text) Then txtAnno.Text = Year(txtData.Text)
    End Sub
    Private Sub txtCodiceDestinatario_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCodiceDestinatario.Validating
        ' Any length other than six, including empty, clears both fields as well as disabling
        ' them, so no stale CIG or CUP is kept.
        If Me.txtCodiceDestinatario.Text.Length = 6 Then
            txtCig.Enabled = True
            txtCup.Enabled = True
        Else
            txtCig.Text = String.Empty
            txtCig.Enabled = False
            txtCup.Text = String.Empty
            txtCup.Enabled = False
        End If
    End Sub

    Private Sub lblTitle_Click(sender As Object, e As EventArgs) Handles lblTitle.Click

    End Sub

    Private Sub barRigaDescrittiva_ItemClick(sender As Object, e As ItemClickEventArgs) Handles barRigaDescrittiva.ItemClick
        Dim rowtext As String = String.Empty
        ' On cancel the dialog is disposed and no grid row is added.
        If frmClientiNoteCreditoAddRow.ShowDialog() <> DialogResult.OK Then
            frmClientiNoteCreditoAddRow.Dispose()
            Exit Sub
        End If
        ' The text is taken after ShowDialog returns, only when the dialog was confirmed with OK.
        rowtext = frmClientiNoteCreditoAddRow.m_row_text
        devGridListaFattureItemView.AddNewRow()
        ' get the new row's handle
        Dim newRowHandle As Integer = devGridListaFattureItemView.GetRowHandle(devGridListaFattureItemView.DataRowCount)
        ' check if the row with this handle is the new item row
        If devGridListaFattureItemView.IsNewItemRow(newRowHandle) Then
            ' assign values to the required cells
            devGridListaFattureItemView.SetRowCellValue(newRowHandle, devGridListaFattureItemView.Columns("id_sys"), Nothing)
            devGridListaFattureItemView.SetRowCellValue(newRowHandle, devGridListaFattureItemView.Columns("id_fat"), 0)
            devGridListaFattureItemView.SetRowCellValue(newRowHandle, devGridListaFattureItemView.Columns("Fattura"), "")
            devGridListaFattureItemView.SetRowCellValue(newRowHandle, devGridListaFattureItemView.Columns("Data"), FormatDateTime(Today, DateFormat.ShortDate))
            devGridListaFattureItemView.SetRowCellValue(newRowHandle, devGridListaFattureItemView.Columns("id_par"), 0)
            devGridListaFattureItemView.SetRowCellValue(newRowHandle, devGridListaFattureItemView.Columns("CodicePN"), "")
            devGridListaFattureItemView.SetRowCellValue(newRowHandle, devGridListaFattureItemView.Columns("DescrizionePN"), rowtext)
            devGridListaFattureItemView.SetRowCellValue(newRowHandle, devGridListaFattureItemView.Columns("Quantità"), 1)
            devGridListaFattureItemView.SetRowCellValue(newRowHandle, devGridListaFattureItemView.Columns("Prezzo"), FormatNumber(0, 2))
            ' This commits the new row to the data source before the grid is refreshed.
            devGridListaFattureItemView.UpdateCurrentRow()
            devGridListaFattureItemView.RefreshData()
        End If

        Dim res As DialogResult
        ' The result is read before Dispose. Here it can only be OK, because every other result
        ' already left through the cancel path.
        res = frmClientiNoteCreditoAddRow.DialogResult
        frmClientiNoteCreditoAddRow.Dispose()

        If res = DialogResult.OK Then CompilaItem()

    End Sub
End Class
