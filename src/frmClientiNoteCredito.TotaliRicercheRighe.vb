' Handles the totals, row editing, lookups and actions of a form that builds a credit note or
' debit note for a client; m_TIPO = "NC" selects the credit-note behaviour. CalcolaTotali is the
' meeting point: grid edits, added or removed rows and validation of the extra quantity and price
' boxes all call it. Code fields for client, payment, VAT and wording follow one pattern: typed
' numeric codes are looked up directly and anything else opens frmSceltaDati. A code box's Tag
' holds the confirmed id. Invoice lines are pulled in through a multi-select search filtered by
' that client id, and totals are recalculated afterwards.
Imports DevExpress.XtraBars.Alerter
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository


Partial Public Class frmClientiNoteCredito
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sums quantity × price over every grid row, adds the manual line from txtNotePrezzo ×
    ''' txtNoteQnt, and applies the rate in txtIvaAliquota. Example: one row of 3 × 10 with rate 22
    ''' gives taxable 30, tax 6.60 and total 36.60. The grid cells are converted with CDec and the
    ''' text boxes with CDbl.
    ''' </summary>
    Public Sub CalcolaTotali()
        Dim i As Integer = 0
        Dim nTotale As Decimal = 0
        Dim nTotaleImponibile As Decimal = 0
        Dim nTotaleImposta As Decimal = 0


        For i = 0 To devGridListaFattureItemView.RowCount - 1
            nTotaleImponibile += (CDec(devGridListaFattureItemView.GetRowCellValue(i, "Quantità")) * CDec(devGridListaFattureItemView.GetRowCellValue(i, "Prezzo")))
            nTotale += (CDec(devGridListaFattureItemView.GetRowCellValue(i, "Quantità")) * CDec(devGridListaFattureItemView.GetRowCellValue(i, "Prezzo")))
            nTotaleImposta += (CDec(devGridListaFattureItemView.GetRowCellValue(i, "Quantità")) * CDec(devGridListaFattureItemView.GetRowCellValue(i, "Prezzo"))) * Val(txtIvaAliquota.Text) / 100
        Next

        ' The extra line counts only when both boxes hold numbers; otherwise it is ignored rather
        ' than raising an error.
        If IsNumeric(txtNotePrezzo.Text) And IsNumeric(txtNoteQnt.Text) Then
            nTotaleImponibile += (CDbl(txtNotePrezzo.Text) * CDbl(txtNoteQnt.Text))
            nTotale += (CDbl(txtNotePrezzo.Text) * CDbl(txtNoteQnt.Text))
            nTotaleImposta += (CDbl(txtNotePrezzo.Text) * CDbl(txtNoteQnt.Text) * Val(txtIvaAliquota.Text) / 100)
        End If

        ' Calcolo Iva
        If Val(txtIvaAliquota.Text) = CDbl("0") Then
            Dim nImponibileIva As Decimal = 0
            Dim nBolloIva As Decimal = 0

            nImponibileIva = GetImponibileIva(txtIva.Tag)
            nBolloIva = GetBolliIva(txtIva.Tag)

            If (nTotale + nTotaleImposta) >= nImponibileIva Then
                txtBolli.Text = nBolloIva
                If m_TIPO = "NC" Then
                    nTotale -= nBolloIva
                Else
                    nTotale += nBolloIva
                End If
            Else
                txtBolli.Text = "0,00"
            End If

        Else
            txtBolli.Text = "0,00"
        End If

        ' The displayed total is net plus tax, so it includes any stamp adjustment made above.
        txtTotale.Text = FormatCurrency(nTotale + nTotaleImposta)

        txtTotaleImposta.Text = FormatCurrency(nTotaleImposta)
        txtTotaleImponibile.Text = FormatCurrency(nTotaleImponibile)


    End Sub

    ''' <summary>
    ''' Requires a loaded document, with the question worded by note type. It passes the id to
    ''' recordDeactivate on note_cd, then resets the form through the New handler.
    ''' </summary>
    Private Sub btnElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare un documento per poterlo eliminare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If m_TIPO = "NC" Then
            If MsgBox("Attenzione, eliminare la Nota Credito selezionata con il codice=" & txtCodice.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Else
            If MsgBox("Attenzione, eliminare la Nota Debito selezionata con il codice=" & txtCodice.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        recordDeactivate(connDB, "note_cd", "id_sys", txtId_sys.Text, False)
        btnNuovo_ItemClick(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Printing needs a saved id. Val then CInt turns the id text into an integer, and m_TIPO is
    ''' passed along so the report matches the note type.
    ''' </summary>
    Private Sub btnStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare una fattura o salvare quella corrente.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ReportClientiNotaCredito(CInt(Val(txtId_sys.Text)), m_TIPO, False)
    End Sub

    ''' <summary>
    ''' The TAB keystroke moves focus past the code box once a choice has been made.
    ''' </summary>
    Private Sub btnClienteRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClienteRicerca.Click
        SceltaCliente()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Acts only when the user changed the text. A numeric code found in Clienti is accepted as is
    ''' and becomes the Tag. A code that is missing or not numeric opens the search dialog, and an
    ''' emptied box clears the code, Tag and name.
    ''' </summary>
    Private Sub txtCliente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCliente.Leave
        Dim bFound As Boolean = False

        If txtCliente.IsModified = True Then
            If txtCliente.Text <> String.Empty Then
                If IsNumeric(txtCliente.Text) Then
                    bFound = getRecord("Clienti", "id_sys", txtCliente.Text, "Ragione", txtClienteDescrizione.Text)
                    If bFound Then
                        txtCliente.Tag = txtCliente.Text
                        GoTo EndSub
                    End If
                End If
                SceltaCliente()
            Else
                txtCliente.Tag = String.Empty
                txtCliente.Text = String.Empty
                txtClienteDescrizione.Text = String.Empty
            End If
EndSub:
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' After a client is chosen, its payment, VAT and wording defaults are loaded and stored as
    ''' confirmed Tags. Then CompilaCliente fills the e-invoicing fields. Cancelling clears the
    ''' client fields only.
    ''' </summary>
    Private Sub SceltaCliente()
        Dim drSelect As DataRow = Nothing
        frmSceltaDati.m_TipoRicerca = "CLI"
        frmSceltaDati.m_FilterColumnName = "Ragione"
        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            drSelect = frmSceltaDati.m_DataRowSelect
            txtCliente.Tag = drSelect.Item("Id_sys").ToString
            txtCliente.Text = drSelect.Item("Id_sys").ToString
            txtClienteDescrizione.Text = drSelect.Item("Ragione").ToString
            getClientePagamento(txtCliente.Tag, txtPagamento.Text, txtPagamentoDescrizione.Text)
            txtPagamento.Tag = txtPagamento.Text
            getClienteIva(txtCliente.Tag, txtIva.Text, txtIvaDescrizione.Text, txtIvaAliquota.Text)
            txtIva.Tag = txtIva.Text
            getClienteDicitura(txtCliente.Tag, txtDicitura.Text, txtDicituraDescrizione.Text)
            txtDicitura.Tag = txtDicitura.Text
            CompilaCliente(txtCliente.Tag)
        Else
            txtCliente.Tag = String.Empty
            txtCliente.Text = String.Empty
            txtClienteDescrizione.Text = String.Empty
        End If
        frmSceltaDati.Dispose()
    End Sub

    ''' <summary>
    ''' Reads one client row on the shared connDB and copies its e-invoicing identifiers into the
    ''' form. The reader is closed at the end because a MySqlConnection allows only one open reader
    ''' at a time.
    ''' </summary>
    Private Sub CompilaCliente(ByVal id_cli As String)
        Dim cnVerify As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim myReader As MySqlDataReader
        cmdSQL.Connection = connDB
        cmdSQL.CommandText = "SELECT  Clienti.CodiceDestinatario,Clienti.Pec ,Clienti.cFiscale ,Clienti.piva,Clienti.CodiceNazione  FROM  Clienti WHERE Clienti.id_sys=@id_cli"
        cmdSQL.Parameters.AddWithValue("@id_cli", id_cli)
        myReader = cmdSQL.ExecuteReader()

        If myReader.Read Then
            txtCodiceDestinatario.Text = myReader!CodiceDestinatario.ToString
            txtPec.Text = myReader!Pec.ToString
            txtCodiceFiscale.Text = myReader!cFiscale.ToString
            txtPartitaIva.Text = myReader!piva.ToString
            txtCodiceNazione.Text = myReader!CodiceNazione.ToString
        End If

        ' An empty destination code falls back to seven zeros.
        If txtCodiceDestinatario.Text = String.Empty Then
            txtCodiceDestinatario.Text = "0000000"
        End If

        ' CIG and CUP stay editable only for six-character destination codes. Any other length
        ' clears and locks them, so stale values do not remain.
        If txtCodiceDestinatario.Text.Length = 6 Then
            txtCig.Enabled = True
            txtCup.Enabled = True
        Else
            txtCig.Text = String.Empty
            txtCup.Text = String.Empty
            txtCig.Enabled = False
            txtCup.Enabled = False
        End If

        myReader.Close()
        cmdSQL.Dispose()
    End Sub


    Private Sub btnPagamentoRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPagamentoRicerca.Click
        SceltaPagamento()
        SendKeys.Send("{TAB}")

    End Sub

    ''' <summary>
    ''' Same lookup-or-search pattern as the client box, against tipo_pagamento.
    ''' </summary>
    Private Sub txtPagamento_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPagamento.Leave
        Dim bFound As Boolean = False

        If txtPagamento.IsModified = True Then
            If txtPagamento.Text <> String.Empty Then
                If IsNumeric(txtPagamento.Text) Then
                    bFound = getRecord("tipo_pagamento", "id_sys", txtPagamento.Text, "Descrizione", txtPagamentoDescrizione.Text)
                    If bFound Then
                        txtPagamento.Tag = txtPagamento.Text
                        GoTo EndSub
                    End If
                End If
                SceltaPagamento()
            Else
                txtPagamento.Tag = String.Empty
                txtPagamento.Text = String.Empty
                txtPagamentoDescrizione.Text = String.Empty
            End If
EndSub:
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' "TPA" selects the payment-type search. OK copies id and description, and cancel clears all
    ''' three payment fields.
    ''' </summary>
    Private Sub SceltaPagamento()
        Dim drSelect As DataRow = Nothing
        frmSceltaDati.m_TipoRicerca = "TPA"
        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            drSelect = frmSceltaDati.m_DataRowSelect
            txtPagamento.Tag = drSelect.Item("Id_sys").ToString
            txtPagamento.Text = drSelect.Item("Id_sys").ToString
            txtPagamentoDescrizione.Text = drSelect.Item("Descrizione").ToString
        Else
            txtPagamento.Tag = String.Empty
            txtPagamento.Text = String.Empty
            txtPagamentoDescrizione.Text = String.Empty
        End If
        frmSceltaDati.Dispose()
    End Sub

    Private Sub btnIvaRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIvaRicerca.Click
        SceltaIva()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Unlike the other boxes, this one fetches the whole codice_iva row, so the rate used by
    ''' CalcolaTotali is refreshed along with the description.
    ''' </summary>
    Private Sub txtIva_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIva.Leave
        Dim dr As DataRow = Nothing

        If txtIva.IsModified = True Then
            If txtIva.Text <> String.Empty Then
                If IsNumeric(txtIva.Text) Then
                    If getRecordRow("codice_iva", "id_sys", txtIva.Text, dr) Then
                        txtIva.Tag = dr("id_sys")
                        txtIvaDescrizione.Text = dr("descrizione")
                        txtIvaAliquota.Text = dr("aliquota")
                    Else
                        SceltaIva()
                    End If
                Else
                    SceltaIva()
                End If
            Else
                txtIva.Tag = String.Empty
                txtIva.Text = String.Empty
                txtIvaDescrizione.Text = String.Empty
                txtIvaAliquota.Text = String.Empty
            End If
            SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' The aliquota column feeds txtIvaAliquota, which CalcolaTotali reads. Cancelling leaves the
    ''' rate empty, and Val then treats it as 0.
    ''' </summary>
    Private Sub SceltaIva()
        Dim drSelect As DataRow = Nothing
        frmSceltaDati.m_TipoRicerca = "IVA"
        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            drSelect = frmSceltaDati.m_DataRowSelect
            txtIva.Tag = drSelect.Item("Id_sys").ToString
            txtIva.Text = drSelect.Item("Id_sys").ToString
            txtIvaDescrizione.Text = drSelect.Item("Descrizione").ToString
            txtIvaAliquota.Text = drSelect.Item("aliquota").ToString
        Else
            txtIva.Tag = String.Empty
            txtIva.Text = String.Empty
            txtIvaDescrizione.Text = String.Empty
            txtIvaAliquota.Text = String.Empty
        End If
        frmSceltaDati.Dispose()
    End Sub

    Private Sub btnDicituraRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDicituraRicerca.Click
        SceltaDicitura()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same lookup-or-search pattern, against the diciture table.
    ''' </summary>
    Private Sub txtDicitura_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDicitura.Leave
        Dim bFound As Boolean = False

        If txtDicitura.IsModified = True Then
            If txtDicitura.Text <> String.Empty Then
                If IsNumeric(txtDicitura.Text) Then
                    bFound = getRecord("diciture", "id_sys", txtDicitura.Text, "Descrizione", txtDicituraDescrizione.Text)
                    If bFound Then
                        txtDicitura.Tag = txtDicitura.Text
                        GoTo EndSub
                    End If
                End If
                SceltaDicitura()
            Else
                txtDicitura.Tag = String.Empty
                txtDicitura.Text = String.Empty
                txtDicituraDescrizione.Text = String.Empty
            End If
EndSub:
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' "DFA" selects the wording search, and the dialog is disposed after each use.
    ''' </summary>
    Private Sub SceltaDicitura()
        Dim drSelect As DataRow = Nothing
        frmSceltaDati.m_TipoRicerca = "DFA"
        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            drSelect = frmSceltaDati.m_DataRowSelect
            txtDicitura.Tag = drSelect.Item("Id_sys").ToString
            txtDicitura.Text = drSelect.Item("Id_sys").ToString
            txtDicituraDescrizione.Text = drSelect.Item("Descrizione").ToString
        Else
            txtDicitura.Tag = String.Empty
            txtDicitura.Text = String.Empty
            txtDicituraDescrizione.Text = String.Empty
        End If
        frmSceltaDati.Dispose()
    End Sub


    ''' <summary>
    ''' Once BoolSincronizzata is set, the row menu cannot be opened, which blocks adding or
    ''' removing lines. A right click otherwise shows popMenu at the cursor.
    ''' </summary>
    Private Sub devGridListadtListaFattureItem_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles devGridListaFattureItem.MouseClick
        If BoolSincronizzata Then
            MsgBox("Attenzione, Documento già sincronizzato col sistema SDI. Impossibile modificarlo!")
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            popMenu.ShowPopup(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' A client must be chosen first because the invoice-line search is filtered by the client's
    ''' Tag. Totals are recalculated once after all selected lines are added.
    ''' </summary>
    Private Sub barAggiungiRighe_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAggiungiRighe.ItemClick
        If txtClienteDescrizione.Text = String.Empty Then
            MsgBox("Attenzione, selezionare prima un Cliente.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        SceltaFattureItem()
        CalcolaTotali()
    End Sub

    ''' <summary>
    ''' Negative row handles are not data rows, so nothing is deleted for them. The database row
    ''' goes first, and the grid row is removed and totals recalculated only when deleteRowItem
    ''' reports success.
    ''' </summary>
    Private Sub barElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barElimina.ItemClick
        Dim row As Integer = devGridListaFattureItemView.FocusedRowHandle
        If row >= 0 Then
            If MsgBox("Attenzione, vuoi eliminare la riga selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            If deleteRowItem(devGridListaFattureItemView.GetRowCellValue(row, "id_sys").ToString) = False Then Exit Sub
            devGridListaFattureItemView.DeleteRow(row)
            CalcolaTotali()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the search in checkbox multi-select mode, grouped by year and filtered by the current
    ''' client id. The selected rows come back in m_DataTableSelect.
    ''' </summary>
    Private Sub SceltaFattureItem()
        Dim alDataSelect As New ArrayList
        frmSceltaDati.m_TipoRicerca = "PAR_FAT"
        frmSceltaDati.m_FilterSearch = txtCliente.Tag
        frmSceltaDati.m_SelectionModeCheckBox = True
        frmSceltaDati.m_GroupColumnName = "anno"

        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            alDataSelect = frmSceltaDati.m_DataTableSelect
            SelezionaFattureItem(alDataSelect)
        End If
        frmSceltaDati.Dispose()
    End Sub

    ''' <summary>
    ''' Builds one query for all selected invoice lines, joining invoice, invoice line,
    ''' delivery-note line, acceptance and part number. Each result is appended to the grid as a new
    ''' note line.
    ''' </summary>
    Private Sub SelezionaFattureItem(ByVal drSelectMulti As ArrayList)
        Dim dr As DataRow = Nothing
        Dim i As Integer = 0
        Dim cmdSQL As New MySqlCommand
        Dim myReader As MySqlDataReader

        If drSelectMulti Is Nothing OrElse drSelectMulti.Count = 0 Then Exit Sub

        ' A failing statement jumps to the handler at the end, which reports the error.
        On Error GoTo ErrSelezione
        cmdSQL.Connection = connDB
        cmdSQL.CommandText = "SELECT fatture_item.id_sys, fatture_item.id_fat, fatture.anno ,fatture.numero, fatture.data, partnumber.id_sys as id_par,  partnumber.codice, partnumber.descrizione, bolle_item.qnt_spedita, fatture_item.prezzo FROM accettazioni, partnumber, bolle_item, fatture_item, fatture WHERE fatture.id_sys=fatture_item.id_fat AND bolle_item.id_sys=fatture_item.id_ddt AND accettazioni.id_sys=bolle_item.id_acc AND partnumber.id_sys=accettazioni.id_par"

        ' The first column of each selected row is the invoice line id. For ids 5 and 9 the filter
        ' becomes " AND (fatture_item.id_sys='5' OR fatture_item.id_sys='9')", and the closing
        ' parenthesis is added after the loop.
        For i = 0 To drSelectMulti.Count - 1
            dr = drSelectMulti(i)
            If i = 0 Then
                cmdSQL.CommandText &= " AND (fatture_item.id_sys='" & Val(dr.Item(0).ToString) & "'"
            Else
                cmdSQL.CommandText &= " OR fatture_item.id_sys='" & Val(dr.Item(0).ToString) & "'"
            End If
        Next
        cmdSQL.CommandText &= ")"

        myReader = cmdSQL.ExecuteReader()

        While myReader.Read()
            ' AddNewRow opens the new-item row. Its handle is found from DataRowCount and checked
            ' with IsNewItemRow before any cell is written.
            devGridListaFattureItemView.AddNewRow()
            Dim rowHandle As Integer = devGridListaFattureItemView.GetRowHandle(devGridListaFattureItemView.DataRowCount)
            If devGridListaFattureItemView.IsNewItemRow(rowHandle) Then
                ' id_sys is left empty because the line is not yet stored in note_cd_item. The
                ' quantity comes from the shipped quantity of the delivery-note line.
                devGridListaFattureItemView.SetRowCellValue(rowHandle, devGridListaFattureItemView.Columns("id_sys"), Nothing)
                devGridListaFattureItemView.SetRowCellValue(rowHandle, devGridListaFattureItemView.Columns("id_fat"), myReader!id_fat)
                devGridListaFattureItemView.SetRowCellValue(rowHandle, devGridListaFattureItemView.Columns("Fattura"), myReader!anno & "/" & myReader!numero)
                devGridListaFattureItemView.SetRowCellValue(rowHandle, devGridListaFattureItemView.Columns("Data"), FormatDateTime(myReader!data, DateFormat.ShortDate))
                devGridListaFattureItemView.SetRowCellValue(rowHandle, devGridListaFattureItemView.Columns("id_par"), myReader!id_par)
                devGridListaFattureItemView.SetRowCellValue(rowHandle, devGridListaFattureItemView.Columns("CodicePN"), myReader!codice)
                devGridListaFattureItemView.SetRowCellValue(rowHandle, devGridListaFattureItemView.Columns("DescrizionePN"), myReader!descrizione)
                devGridListaFattureItemView.SetRowCellValue(rowHandle, devGridListaFattureItemView.Columns("Quantità"), myReader!qnt_spedita)
                devGridListaFattureItemView.SetRowCellValue(rowHandle, devGridListaFattureItemView.Columns("Prezzo"), FormatNumber(myReader!prezzo, 2))
                ' UpdateCurrentRow commits the new row into the data source before the next record
                ' starts another.
                devGridListaFattureItemView.UpdateCurrentRow()
                devGridListaFattureItemView.RefreshData()
            End If
        End While

        myReader.Close()

        cmdSQL.Dispose()
        Exit Sub

' Shows the error text, closes the reader if it is still open, and disposes the command, so the
' shared connection can take a later reader.
ErrSelezione:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        If myReader IsNot Nothing AndAlso Not myReader.IsClosed Then myReader.Close()
        cmdSQL.Dispose()

    End Sub
    ''' <summary>
    ''' Handles below zero, such as the new-item row being filled, are skipped. Only committed data
    ''' rows trigger a recalculation.
    ''' </summary>
    Private Sub devGridListaFattureItemView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles devGridListaFattureItemView.CellValueChanged
        If e.RowHandle >= 0 Then
            CalcolaTotali()
        End If
    End Sub

    ''' <summary>
    ''' Runs on its own connection built from m_ConnectionString instead of connDB. It returns False
    ''' after showing the error and True when the delete runs. The id text goes through Val before
    ''' being placed in the statement.
    ''' </summary>
    Function deleteRowItem(ByVal sIdRow As String) As Boolean
        Dim cnDelete As New MySqlConnection
        Dim cmdSQL As New MySqlCommand

        cnDelete.ConnectionString = m_ConnectionString

        cnDelete.Open()

        cmdSQL.Connection = cnDelete
        cmdSQL.CommandText = "DELETE  FROM note_cd_item WHERE id_sys=" & Val(sIdRow)
        Try
            cmdSQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(Err.Description)
            cmdSQL.Dispose()
            cnDelete.Dispose()
            Return False
        End Try
        cmdSQL.Dispose()

        cnDelete.Dispose()

        Return True

    End Function


    ''' <summary>
    ''' The extra-line boxes trigger a recalculation on validation. e.Cancel is never set, so focus
    ''' always moves on.
    ''' </summary>
    Private Sub txtNoteQnt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtNoteQnt.Validating
        CalcolaTotali()
    End Sub

    Private Sub txtNotePrezzo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtNotePrezzo.Validating
        CalcolaTotali()
    End Sub
End Class
