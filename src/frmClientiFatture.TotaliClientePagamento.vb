' Loads the current invoice's lines into devGridListaDDTView and turns the grid back into totals.
' CompilaDDT fills the grid from fatture_item joined to shipment data, and CalcolaTotali reads the
' Quantità, Prezzo and Iva cells plus the collection and transport charges to fill the total
' boxes. Picking a customer, typed on Leave or chosen in the frmSceltaDati dialog, cascades in a
' fixed order: payment terms, then collection charge, VAT code, stamp duty, dicitura, e-invoicing
' fields, and finally lines from AddDDTClienti when the grid is empty. Each lookup box keeps its
' confirmed code in Tag, and later lookups read that Tag.
Imports MySql.Data.MySqlClient
Partial Public Class frmClientiFatture
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Appends one grid row per fatture_item row of the invoice whose id is in txtId_sys; it does
    ''' not clear rows already in the grid.
    ''' </summary>
    Public Sub CompilaDDT()
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        Dim sqlComm As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqlReader As MySql.Data.MySqlClient.MySqlDataReader = Nothing
        Dim iRow As Integer = 0

        Try
        conn.ConnectionString = m_ConnectionString
        conn.Open()

        sqlComm.Connection = conn
        ' The RIGHT OUTER JOIN keeps invoice items with no matching bolle_item, and those come
        ' back with empty shipment columns. Val turns an empty or non-numeric id into 0, so the
        ' SQL text stays numeric.
        sqlComm.CommandText = "SELECT fatture_item.id_sys, fatture_item.id_ddt, bolle.data, bolle.numero, fatture_item.pn_codice, fatture_item.pn_descrizione, fatture_item.pn_qnt, fatture_item.prezzo, fatture_item.id_iva, fatture_item.note, partnumber.codice,  partnumber.descrizione, bolle_item.qnt_spedita, accettazioni.id_par FROM bolle INNER JOIN bolle_item ON bolle.id_sys = bolle_item.id_bol  INNER JOIN accettazioni ON bolle_item.id_acc = accettazioni.id_sys INNER JOIN partnumber ON accettazioni.id_par = partnumber.id_sys RIGHT OUTER JOIN fatture_item ON bolle_item.id_sys = fatture_item.id_ddt WHERE fatture_item.id_fat = " & Val(txtId_sys.Text)
        sqlReader = sqlComm.ExecuteReader()
        While sqlReader.Read()
            devGridListaDDTView.AddNewRow()
            ' Finds the just-added row by its position at the end of the data rows, so every
            ' following SetRowCellValue targets it.
            iRow = devGridListaDDTView.GetRowHandle(devGridListaDDTView.DataRowCount)
            ' An id_ddt of 0 marks a line not tied to a shipment row. It shows "*" for date and
            ' number, id_par 0, and its own pn_codice, pn_descrizione and pn_qnt. Linked lines
            ' take partnumber's code and description and the shipped quantity qnt_spedita.
            If sqlReader("id_ddt") = 0 Then
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("id_sys"), sqlReader("Id_sys"))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("id_ddt"), 0)
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("Data"), "*")
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("DDT"), "*")
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("id_par"), 0)
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("CodicePN"), sqlReader("pn_codice"))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("DescrizionePN"), sqlReader("pn_descrizione"))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("Quantità"), sqlReader("pn_qnt"))
                ' The price is stored as text with two decimals, for example 12.5 becomes 12.50 in
                ' the current culture's format, and CalcolaTotali multiplies it back as a number.
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("Prezzo"), FormatNumber(sqlReader("prezzo"), 2))
                ' The VAT columns are filled only for a positive id_iva. The Iva cell receives
                ' whatever getIva leaves in iva, and CalcolaTotali reads it with Val as a
                ' percentage.
                If Val(sqlReader("id_iva")) > 0 Then
                    Dim iva As String = String.Empty
                    Dim id_iva As String = String.Empty
                    getIva(sqlReader("id_iva"), id_iva, iva)
                    devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("id_iva"), sqlReader("id_iva"))
                    devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("Iva"), iva)
                End If
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("Note"), sqlReader("note"))
                ' Commits the new row before the next AddNewRow.
                devGridListaDDTView.UpdateCurrentRow()
                devGridListaDDTView.RefreshData()
            Else
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("id_sys"), sqlReader("Id_sys"))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("id_ddt"), sqlReader("Id_ddt"))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("Data"), FormatDateTime(sqlReader("data"), DateFormat.ShortDate))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("DDT"), sqlReader("numero"))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("id_par"), sqlReader("id_par"))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("CodicePN"), sqlReader("codice"))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("DescrizionePN"), sqlReader("descrizione"))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("Quantità"), sqlReader("qnt_spedita"))
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("Prezzo"), FormatNumber(sqlReader("prezzo"), 2))
                If Val(sqlReader("id_iva")) > 0 Then
                    Dim iva As String = String.Empty
                    Dim id_iva As String = String.Empty
                    getIva(sqlReader("id_iva"), id_iva, iva)
                    devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("id_iva"), sqlReader("id_iva"))
                    devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("Iva"), iva)
                End If
                devGridListaDDTView.SetRowCellValue(iRow, devGridListaDDTView.Columns("Note"), sqlReader("note"))
                devGridListaDDTView.UpdateCurrentRow()
                devGridListaDDTView.RefreshData()
            End If
        End While
        Finally
        ' Runs even when a read throws. The exception still propagates because there is no Catch.
        If sqlReader IsNot Nothing Then sqlReader.Close()
        sqlComm.Dispose()
        conn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Sums the grid lines, decides stamp duty, then adds the document-level charges. The threshold
    ''' test therefore sees only the goods total.
    ''' </summary>
    Public Sub CalcolaTotali()
        Dim iRow As Integer = 0
        Dim nImponibile As Decimal = 0
        Dim nImposta As Decimal = 0
        Dim nImponibileIva As Decimal = 0
        Dim nBolliIva As Decimal = 0

        ' Any statement that throws, such as multiplying an empty cell, is skipped and execution
        ' goes on with the next one. A failing line simply adds nothing to the sums.
        On Error Resume Next

        For iRow = 0 To devGridListaDDTView.RowCount - 1
            nImponibile += devGridListaDDTView.GetRowCellValue(iRow, "Quantità") * devGridListaDDTView.GetRowCellValue(iRow, "Prezzo")
            ' Example: Quantità 3, Prezzo 10,00 and Iva "22" add 30 to nImponibile and 30 × 22 /
            ' 100 = 6.6 to nImposta.
            nImposta += (devGridListaDDTView.GetRowCellValue(iRow, "Quantità") * devGridListaDDTView.GetRowCellValue(iRow, "Prezzo")) * Val(devGridListaDDTView.GetRowCellValue(iRow, "Iva")) / 100
        Next iRow
        ' Stamp duty applies only when the document VAT rate evaluates to zero, which includes a
        ' non-numeric rate. Example: a threshold of 50 with goods plus tax of 60 shows and adds
        ' nBolliIva; at 40 it shows 0,00 and adds nothing.
        If Val(txtIvaAliquota.Text) = "0" Then
            nImponibileIva = GetImponibileIva(txtIva.Tag)
            nBolliIva = GetBolliIva(txtIva.Tag)
            If (nImponibile + nImposta) >= nImponibileIva Then
                txtBolli.Text = nBolliIva
            Else
                txtBolli.Text = "0,00"
                nBolliIva = 0
            End If
        Else
            ' With a non-zero rate, nBolliIva keeps its initial 0, so the total below carries no
            ' stamp duty.
            txtBolli.Text = "0,00"
        End If
        ' Collection and transport charges are taxed at the document rate in txtIvaAliquota, not
        ' at any row's rate. Example: a charge of 5 at 22 adds 5 to the taxable total and 1.1 to
        ' the tax.
        If IsNumeric(txtSpeseIncasso.Text) Then
            nImponibile += CDec(txtSpeseIncasso.Text)
            nImposta += (CDec(txtSpeseIncasso.Text) * Val(txtIvaAliquota.Text)) / 100
        End If
        If IsNumeric(txtSpeseTrasporto.Text) Then
            nImponibile += CDec(txtSpeseTrasporto.Text)
            nImposta += (CDec(txtSpeseTrasporto.Text) * Val(txtIvaAliquota.Text)) / 100
        End If
        txtTotaleImponibile.Text = FormatCurrency(nImponibile, 2)
        txtTotaleImposta.Text = FormatCurrency(nImposta, 2)
        ' Stamp duty is added to the grand total but never taxed.
        txtTotale.Text = FormatCurrency(nImponibile + nImposta + nBolliIva, 2)
    End Sub
    ''' <summary>
    ''' Needs the "D00" permission and a confirmation. It deactivates the fatture record, deletes
    ''' its items and releases every linked shipment row still listed in the grid.
    ''' </summary>
    Private Sub btnElimina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        Dim iRow As Integer = 0
        Dim nId_ddt As String = String.Empty

        If GetAutorizzazioneUtente("D00") Then
            ' Any answer other than No proceeds.
            If MsgBox("Attenzione, eliminare la fattura selezionata con il codice=" & txtCodice.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
                recordDeactivate(connDB, "fatture", "id_sys", txtId_sys.Text, False)
                recordDelete(connDB, "fatture_item", "id_fat", txtId_sys.Text, False)

                For iRow = 0 To devGridListaDDTView.RowCount - 1
                    ' id_ddt holds a bolle_item id, as in CompilaDDT's join. Rows with 0 are free
                    ' lines with nothing to release.
                    nId_ddt = Val(devGridListaDDTView.GetRowCellValue(iRow, "id_ddt").ToString())
                    ' Passes "0" to updateDDTFattura for each linked shipment row.
                    If nId_ddt > 0 Then updateDDTFattura("0", nId_ddt)
                Next iRow

                Me.Text = "Fattura di Vendita"
                ' The form is cleared only after the loop, because the loop reads the grid rows
                ' that PulisciForm would remove.
                PulisciForm()
            End If
        End If
    End Sub
    Private Sub btnStampa_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare un documento per poterlo stampare!.", MsgBoxStyle.Exclamation)
        Else
            ' Val then CInt turns the id text into the integer the report call takes.
            ReportClientiFattura(CInt(Val(txtId_sys.Text)), False, False, False, False)
        End If
    End Sub
    Private Sub btnClienteRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClienteRicerca.Click
        SceltaCliente()
        txtPagamento.Focus()
    End Sub
    ''' <summary>
    ''' Runs only when the text was edited. A numeric code found in Clienti triggers the full
    ''' cascade and exits. A code that is not found, or not numeric, opens the search dialog
    ''' instead. An empty box clears the customer, stamp duty and collection charge and rebuilds the
    ''' grid structure.
    ''' </summary>
    Private Sub txtCliente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCliente.Leave
        If txtCliente.IsModified Then
            If txtCliente.Text <> String.Empty Then
                If IsNumeric(txtCliente.Text) Then
                    If getRecord("Clienti", "id_sys", txtCliente.Text, "Ragione", txtClienteDescrizione.Text) Then
                        ' Tag records the confirmed customer id, and the lookups below read it
                        ' rather than Text.
                        txtCliente.Tag = txtCliente.Text

                        ' Each code is copied into its Tag right after being loaded, so the next
                        ' call, GetSpeseIncasso or GetBolliIva, uses the code just loaded.
                        getClientePagamento(txtCliente.Tag, txtPagamento.Text, txtPagamentoDescrizione.Text)
                        txtPagamento.Tag = txtPagamento.Text
                        txtSpeseIncasso.Text = GetSpeseIncasso(txtPagamento.Tag)

                        getClienteIva(txtCliente.Tag, txtIva.Text, txtIvaDescrizione.Text, txtIvaAliquota.Text)
                        txtIva.Tag = txtIva.Text
                        ' Shows the VAT code's stamp duty without the threshold test.
                        ' CalcolaTotali later recomputes txtBolli against the threshold.
                        txtBolli.Text = GetBolliIva(txtIva.Tag)

                        getClienteDicitura(txtCliente.Tag, txtDicitura.Text, txtDicituraDescrizione.Text)
                        txtDicitura.Tag = txtDicitura.Text


                        CompilaCliente(txtCliente.Tag)
                        ' Lines already in the grid are kept. Customer lines are added only to an
                        ' empty grid.
                        If devGridListaDDTView.RowCount = 0 Then AddDDTClienti()

                        txtCliente.IsModified = False
                        txtPagamento.Focus()
                        Exit Sub
                    End If
                End If
                Call SceltaCliente()
            Else
                txtCliente.Tag = String.Empty
                txtCliente.Text = String.Empty
                txtClienteDescrizione.Text = String.Empty
                txtBolli.Text = "0,00"
                txtSpeseIncasso.Text = "0,00"
                CreaStrutturaDatatableDDT()
            End If
            txtPagamento.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens frmSceltaDati in "CLI" mode filtered on Ragione. On OK it takes Id_sys and Ragione
    ''' from the selected row and repeats the cascade of txtCliente_Leave; otherwise it clears the
    ''' customer fields. The dialog is disposed after either outcome.
    ''' </summary>
    Private Sub SceltaCliente()
        Dim row As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "CLI"
        frmSceltaDati.m_FilterColumnName = "Ragione"
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            row = frmSceltaDati.m_DataRowSelect

            txtCliente.Tag = row("Id_sys").ToString
            txtCliente.Text = row("Id_sys").ToString
            txtClienteDescrizione.Text = row("Ragione").ToString

            getClientePagamento(txtCliente.Tag, txtPagamento.Text, txtPagamentoDescrizione.Text)
            txtPagamento.Tag = txtPagamento.Text
            txtSpeseIncasso.Text = GetSpeseIncasso(txtPagamento.Tag)

            getClienteIva(txtCliente.Tag, txtIva.Text, txtIvaDescrizione.Text, txtIvaAliquota.Text)
            txtIva.Tag = txtIva.Text
            txtBolli.Text = GetBolliIva(txtIva.Tag)

            getClienteDicitura(txtCliente.Tag, txtDicitura.Text, txtDicituraDescrizione.Text)
            txtDicitura.Tag = txtDicitura.Text

            CompilaCliente(txtCliente.Tag)
            If devGridListaDDTView.RowCount = 0 Then AddDDTClienti()
        Else
            txtCliente.Tag = String.Empty
            txtCliente.Text = String.Empty
            txtClienteDescrizione.Text = String.Empty
            txtBolli.Text = "0,00"
            CreaStrutturaDatatableDDT()
        End If
        frmSceltaDati.Dispose()
    End Sub
    ''' <summary>
    ''' Runs its query on the shared connDB, which must already be open. It fills the e-invoicing
    ''' fields only when a Clienti row matches id_cli.
    ''' </summary>
    Private Sub CompilaCliente(ByVal id_cli As String)
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        Dim sqlComm As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqlReader As MySql.Data.MySqlClient.MySqlDataReader

        sqlComm.Connection = connDB
        sqlComm.CommandText = "SELECT  Clienti.CodiceDestinatario,Clienti.Pec ,Clienti.cFiscale ,Clienti.piva,Clienti.CodiceNazione  FROM  Clienti WHERE Clienti.id_sys=@id_cli"
        sqlComm.Parameters.AddWithValue("@id_cli", id_cli)
        sqlReader = sqlComm.ExecuteReader()
        If sqlReader.Read() Then
            txtCodiceDestinatario.Text = sqlReader("CodiceDestinatario").ToString
            txtPec.Text = sqlReader("Pec").ToString
            txtCodiceFiscale.Text = sqlReader("cFiscale").ToString
            txtPartitaIva.Text = sqlReader("piva").ToString
            txtCodiceNazione.Text = sqlReader("CodiceNazione").ToString
        End If
        ' An empty CodiceDestinatario becomes "0000000", seven characters, so the CIG and CUP
        ' fields are cleared rather than enabled. A six-character code enables them.
        If txtCodiceDestinatario.Text = String.Empty Then txtCodiceDestinatario.Text = "0000000"
        If txtCodiceDestinatario.Text.Length = 6 Then
            txtCig.Enabled = True
            txtCup.Enabled = True
        Else
            txtCig.Text = String.Empty
            txtCup.Text = String.Empty
        End If
        ' The reader is closed before returning because connDB is shared, and a MySqlConnection
        ' allows only one open reader at a time.
        sqlReader.Close()
        sqlComm.Dispose()
    End Sub
    Private Sub btnPagamentoRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPagamentoRicerca.Click
        SceltaPagamento()
        txtIva.Focus()
    End Sub
    ''' <summary>
    ''' Follows the customer pattern: a numeric code found in tipo_pagamento updates the description
    ''' and collection charge; any other non-empty text opens SceltaPagamento; an empty box resets
    ''' the charge to 0,00.
    ''' </summary>
    Private Sub txtPagamento_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPagamento.Leave
        If txtPagamento.IsModified Then
            If txtPagamento.Text <> String.Empty Then
                If IsNumeric(txtPagamento.Text) Then
                    If getRecord("tipo_pagamento", "id_sys", txtPagamento.Text, "Descrizione", txtPagamentoDescrizione.Text) Then
                        txtPagamento.Tag = txtPagamento.Text
                        txtSpeseIncasso.Text = GetSpeseIncasso(txtPagamento.Tag)
                        txtIva.Focus()
                        Exit Sub
                    End If
                End If
                Call SceltaPagamento()
            Else
                txtPagamento.Tag = String.Empty
                txtPagamento.Text = String.Empty
                txtPagamentoDescrizione.Text = String.Empty
                txtSpeseIncasso.Text = "0,00"
            End If
            txtIva.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens frmSceltaDati in "TPA" mode. Cancelling clears the payment code and sets the
    ''' collection charge to 0,00.
    ''' </summary>
    Private Sub SceltaPagamento()
        Dim row As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "TPA"
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            row = frmSceltaDati.m_DataRowSelect
            txtPagamento.Tag = row("Id_sys").ToString
            txtPagamento.Text = row("Id_sys").ToString
            txtPagamentoDescrizione.Text = row("Descrizione").ToString
            txtSpeseIncasso.Text = GetSpeseIncasso(txtPagamento.Tag)
        Else
            txtPagamento.Tag = String.Empty
            txtPagamento.Text = String.Empty
            txtPagamentoDescrizione.Text = String.Empty
            txtSpeseIncasso.Text = "0,00"
        End If
        frmSceltaDati.Dispose()
    End Sub
    ''' <summary>
    ''' Focus moves on to txtDicitura after the VAT choice, whatever the outcome.
    ''' </summary>
    Private Sub btnIvaRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIvaRicerca.Click
        SceltaIva()
        txtDicitura.Focus()
    End Sub
End Class
