' Loads and saves a credit or debit note together with its lines, which come from invoice rows in
' a grid; m_TIPO "NC" selects a credit note and any other value a debit note. Salva checks the
' form and assigns a number if there is none. It then writes the note_cd row, has SalvaLegami
' write one note_cd_item row per grid row linked by the note id, updates the customer through
' AggiornaCliente and passes the note id to CreaFattura. Compila does the reverse: it reads a
' note_cd row into the form, then fills the customer data and the grid through CompilaCliente and
' CompilaItem. txtId_sys is the shared state: when it is empty the note is new, and once a save or
' a load has run it holds the note id.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors

Partial Public Class frmClientiNoteCredito
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Validation stops at the first failing check and shows a message, so nothing is written
    ''' unless every check passes.
    ''' </summary>
    Private Sub Salva()
        Dim cnNota As New clsSqlDB
        Dim cnNotaItem As New clsSqlDB
        Dim m_Note_cd As String = String.Empty
        Dim m_Note_cd_Item As String = String.Empty
        Dim nodoFattura As New clsFatturaPA
        ' From here, a run-time error does not stop the save and execution continues with the next
        ' statement, except in the customer update and the invoice creation (ErrSalva). The
        ' sqlErrorNumber check below is what stops the save before the lines are written.
        On Error Resume Next

        ' Commits the cell being edited, so that RowCount and the values SalvaLegami reads include
        ' the last edit.
        devGridListaFattureItemView.CloseEditor()
        devGridListaFattureItemView.UpdateCurrentRow()

        If txtCliente.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Cliente' è vuoto.", MsgBoxStyle.Exclamation)
        ElseIf txtPagamento.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Pagamento' è vuoto.", MsgBoxStyle.Exclamation)
        ElseIf txtIva.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Iva' è vuoto.", MsgBoxStyle.Exclamation)
        ElseIf txtNotePrezzo.Text <> String.Empty And Not IsNumeric(txtNotePrezzo.Text) Then
            MsgBox("Attenzione, il campo 'Prezzo' non è numerico.", MsgBoxStyle.Exclamation)
        ElseIf devGridListaFattureItemView.RowCount = 0 Then
            MsgBox("Attenzione, non ci sono Righe selezionate.", MsgBoxStyle.Exclamation)
        Else
            'ASSEGNO NUMERO NOTA
            If txtNumero.Text = Nothing Then
                If m_TIPO = "NC" Then
                    txtNumero.Text = getProgressivoNotaCredito(txtAnno.Text, "C")
                Else
                    txtNumero.Text = getProgressivoNotaCredito(txtAnno.Text, "D")
                End If
            End If

            ' txtNumero is already filled at this point, so a failed check leaves the assigned
            ' number in the form.
            If checkSDIFattura() = False Then Exit Sub

            cnNota.MySqlConnection = connDB
            cnNota.sqlTable = "note_cd"

            If m_TIPO = "NC" Then
                cnNota.sqlSetField("Tipo", "C", clsSqlDB.sqlTipoDati.Testo)
            Else
                cnNota.sqlSetField("Tipo", "D", clsSqlDB.sqlTipoDati.Testo)
            End If
            cnNota.sqlSetField("Anno", txtAnno.Text, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("Numero", txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("Data", txtData.Text, clsSqlDB.sqlTipoDati.DataOra)
            cnNota.sqlSetField("id_cli", txtCliente.Tag, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("id_pag", txtPagamento.Tag, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("id_iva", txtIva.Tag, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("id_dic", txtDicitura.Tag, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("bolli", txtBolli.Text, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("imponibile", txtTotaleImponibile.Text, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("imposta", txtTotaleImposta.Text, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("note_qnt", txtNoteQnt.Text, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("note_prezzo", txtNotePrezzo.Text, clsSqlDB.sqlTipoDati.Numerico)
            cnNota.sqlSetField("Cig", txtCig.Text, clsSqlDB.sqlTipoDati.Testo)
            cnNota.sqlSetField("Cup", txtCup.Text, clsSqlDB.sqlTipoDati.Testo)
            cnNota.sqlSetField("Note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
            ' The combo's selected index is stored as the value, and Compila puts it back as
            ' SelectedIndex. Reordering the combo items therefore changes the meaning of stored
            ' rows.
            cnNota.sqlSetField("Invio", cmbSincronizzazioneSdi.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
            ' Flag is written as "A" on both insert and update.
            cnNota.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)

            ' An empty id means a new note, so the row is inserted. Otherwise the row with that
            ' Id_sys is updated.
            If txtId_sys.Text = Nothing Then
                cnNota.sqlInsert()
            Else
                cnNota.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                cnNota.sqlUpdate()
            End If

            'CONTROLLO ERRORE SQL
            If cnNota.sqlErrorNumber <> 0 Then
                MsgBox(cnNota.sqlErrorDescription, MsgBoxStyle.Critical)
                Exit Sub
            Else
                ' The id from sqlID goes into both boxes, and SalvaLegami uses it as id_not for
                ' every line.
                txtId_sys.Text = cnNota.sqlID
                txtCodice.Text = cnNota.sqlID

                cnNota = Nothing
            End If

            ' SalvaLegami reads txtId_sys as id_not, so it runs only after the note row has been
            ' written and its id copied into the form. An SQL error inside SalvaLegami stops the
            ' save before the customer is updated and the invoice is created. An error in these
            ' two is shown instead of the success message.
            If SalvaLegami() = False Then Exit Sub
            ' The ErrSalva handler covers only these two calls. Resume Next is restored right
            ' after them.
            On Error GoTo ErrSalva
            AggiornaCliente()
            nodoFattura.CreaFattura(txtId_sys.Text, txtCup.Text, txtCig.Text, True, False, True)
            On Error Resume Next

            If m_TIPO = "NC" Then
                If MsgBox("Nota Credito " & txtNumero.Text & " del " & txtData.Text & " salvata con successo." & vbCrLf & vbCrLf & "Vuoi stampare la Nota Credito?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The print handler is called directly with no sender or event arguments.
                    btnStampa_ItemClick(Nothing, Nothing)
                End If
            Else
                If MsgBox("Nota Debito " & txtNumero.Text & " del " & txtData.Text & " salvata con successo." & vbCrLf & vbCrLf & "Vuoi stampare la Nota Debito?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    btnStampa_ItemClick(Nothing, Nothing)
                End If
            End If

        End If
        ' Leaves before the ErrSalva label, so a successful save does not show an error box.
        Exit Sub

ErrSalva:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Returns False at the first failing check, after showing its message. tmp_EsitoControllo is
    ''' never set to False, so reaching the end means every check passed.
    ''' </summary>
    Private Function checkSDIFattura() As Boolean

        Dim tmp_EsitoControllo As Boolean
        tmp_EsitoControllo = True

        Dim tmp_clsFatturaPA As New clsFatturaPA
        ' Fails only when both identifiers are unusable, and only the length is tested. With an
        ' empty Partita Iva and a 16-character Codice Fiscale, the second group is False, so the
        ' whole condition is False and the check passes.
        If (txtPartitaIva.Text = String.Empty Or txtPartitaIva.Text.Length <> 11) And (txtCodiceFiscale.Text = String.Empty Or txtCodiceFiscale.Text.Length <> 16) Then
            MsgBox("Attenzione, inserire un Codice Fiscale o una Partita Iva validi!.", MsgBoxStyle.Exclamation)
            Return False

        ElseIf txtCodiceDestinatario.Text.Length <> 7 And txtCodiceDestinatario.Text.Length <> 6 Then
            MsgBox("Attenzione, formato codice destinatario non valido!.", MsgBoxStyle.Exclamation)
            Return False

        ElseIf txtPec.Text <> String.Empty AndAlso IsValidEmailFormat(txtPec.Text) = False Then
            MsgBox("Attenzione, formato Pec non valido!.", MsgBoxStyle.Exclamation)
            Return False

        ElseIf txtCig.Enabled = True AndAlso txtCig.Text.Length <> 10 Then
            MsgBox("Attenzione, inserire un CIG valido per Fattura PA!.", MsgBoxStyle.Exclamation)
            Return False

        ElseIf txtCup.Enabled = True AndAlso txtCup.Text.Length <> 15 Then
            MsgBox("Attenzione, inserire un CUP valido per Fattura PA!.", MsgBoxStyle.Exclamation)
            Return False

        ElseIf tmp_clsFatturaPA.ControllaAnagraficaCliente(txtCliente.Tag.ToString()) = False Then
            MsgBox("Attenzione, dati anagrafici del cliente mancanti!", MsgBoxStyle.OkOnly)
            Return False
        End If

        Return (tmp_EsitoControllo)
    End Function

    ''' <summary>
    ''' Writes the e-invoicing fields edited on this form back to the Clienti row whose id_sys is in
    ''' txtCliente.Tag, so they persist on the customer. The outcome of sqlUpdate is not read here.
    ''' </summary>
    Private Sub AggiornaCliente()
        Dim cliente As New clsSqlDB
        cliente.MySqlConnection = connDB
        cliente.sqlTable = "Clienti"

        cliente.sqlSetField("CodiceDestinatario", txtCodiceDestinatario.Text, clsSqlDB.sqlTipoDati.Testo)
        cliente.sqlSetField("Pec", txtPec.Text, clsSqlDB.sqlTipoDati.Testo)
        cliente.sqlSetField("cFiscale", txtCodiceFiscale.Text, clsSqlDB.sqlTipoDati.Testo)
        cliente.sqlSetField("piva", txtPartitaIva.Text.ToString, clsSqlDB.sqlTipoDati.Testo)
        cliente.sqlSetField("CodiceNazione", txtCodiceNazione.Text.ToString, clsSqlDB.sqlTipoDati.Testo)

        cliente.sqlSetWhere("id_sys", txtCliente.Tag, clsSqlDB.sqlTipoDati.Numerico)
        cliente.sqlUpdate()

    End Sub

    ''' <summary>
    ''' Writes each grid row to note_cd_item and returns False at the first row that gets an SQL
    ''' error. Rows already written before that row stay in the table.
    ''' </summary>
    Private Function SalvaLegami() As Boolean
        Dim riga As Integer = 0
        Dim legameCD As New clsSqlDB
        Dim idCDItem As String = String.Empty
        On Error Resume Next

        ' Commits pending edits, as Salva does, because this function can be reached with the
        ' editor still open.
        devGridListaFattureItemView.CloseEditor()
        devGridListaFattureItemView.UpdateCurrentRow()

        For riga = 0 To devGridListaFattureItemView.RowCount - 1

            legameCD = New clsSqlDB
            ' Val turns an empty id into 0. For example, a new row with no id gives 0 and is
            ' inserted, while a loaded row with id 57 updates id_sys 57.
            idCDItem = Val(devGridListaFattureItemView.GetRowCellValue(riga, "id_sys").ToString)

            legameCD.MySqlConnection = connDB
            legameCD.sqlTable = "note_cd_item"
            legameCD.sqlSetField("id_not", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            legameCD.sqlSetField("id_fat", devGridListaFattureItemView.GetRowCellValue(riga, "id_fat"), clsSqlDB.sqlTipoDati.Numerico)
            legameCD.sqlSetField("id_par", devGridListaFattureItemView.GetRowCellValue(riga, "id_par"), clsSqlDB.sqlTipoDati.Numerico)
            legameCD.sqlSetField("quantita", devGridListaFattureItemView.GetRowCellValue(riga, "Quantità"), clsSqlDB.sqlTipoDati.Numerico)
            legameCD.sqlSetField("prezzo", devGridListaFattureItemView.GetRowCellValue(riga, "Prezzo"), clsSqlDB.sqlTipoDati.Numerico)

            ' A row with id_fat 0 is not tied to an invoice, so it stores its own description from
            ' DescrizionePN. Rows linked to an invoice write no description.
            If devGridListaFattureItemView.GetRowCellValue(riga, "id_fat") = 0 Then
                legameCD.sqlSetField("descrizione", devGridListaFattureItemView.GetRowCellValue(riga, "DescrizionePN"), clsSqlDB.sqlTipoDati.Testo)
            End If

            If idCDItem = 0 Then
                legameCD.sqlInsert()
            Else
                legameCD.sqlSetWhere("id_sys", idCDItem, clsSqlDB.sqlTipoDati.Numerico)
                legameCD.sqlUpdate()
            End If

            ' The row id goes back into the grid, so saving again updates these rows instead of
            ' inserting them a second time.
            devGridListaFattureItemView.SetRowCellValue(riga, "id_sys", legameCD.sqlID)
            devGridListaFattureItemView.UpdateCurrentRow()
            devGridListaFattureItemView.RefreshData()

            'CONTROLLO ERRORE SQL
            If legameCD.sqlErrorNumber <> 0 Then
                MsgBox(legameCD.sqlErrorDescription, MsgBoxStyle.Critical)
                Return False
            End If

        Next

        Return True
    End Function

    ''' <summary>
    ''' Loads the note whose id is in txtId_sys. PulisciForm runs only when a row is found, so with
    ''' an unknown id the form is not cleared, yet CompilaCliente and CompilaItem still run. The
    ''' Finally block closes the reader and disposes the command and the connection even when an
    ''' error is raised.
    ''' </summary>
    Public Sub Compila()
        Dim cmdDB As New MySqlCommand
        Dim cnDB As New MySqlConnection
        Dim tmpSQL As String = String.Empty
        Dim rsDB As MySqlDataReader = Nothing

        Try
        cnDB.ConnectionString = m_ConnectionString
        cnDB.Open()

        cmdDB.Connection = cnDB

        ' Val makes an empty or non-numeric id into 0.
        cmdDB.CommandText = "SELECT * FROM note_cd  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
        rsDB = cmdDB.ExecuteReader

        If rsDB.Read Then
            PulisciForm()
            txtId_sys.Text = rsDB("Id_sys").ToString
            txtCodice.Text = rsDB("Id_sys").ToString

            txtAnno.Text = rsDB("Anno").ToString
            txtNumero.Text = rsDB("Numero").ToString
            txtData.Text = rsDB("Data").ToString

            txtCliente.Tag = rsDB("id_cli").ToString
            txtCliente.Text = rsDB("id_cli").ToString
            ' getRecord receives the table, the key column, the id and the field to read, and
            ' fills the description box next to the code.
            getRecord("Clienti", "id_sys", txtCliente.Tag, "Ragione", txtClienteDescrizione.Text)

            txtPagamento.Tag = rsDB("id_pag").ToString
            txtPagamento.Text = rsDB("id_pag").ToString
            getRecord("tipo_pagamento", "id_sys", txtPagamento.Tag, "Descrizione", txtPagamentoDescrizione.Text)

            txtIva.Tag = rsDB("id_iva").ToString
            txtIva.Text = rsDB("id_iva").ToString
            getIva(rsDB("id_iva").ToString, txtIvaDescrizione.Text, txtIvaAliquota.Text)

            txtDicitura.Tag = rsDB("id_dic").ToString
            txtDicitura.Text = rsDB("id_dic").ToString
            getRecord("diciture", "id_sys", txtDicitura.Tag, "Descrizione", txtDicituraDescrizione.Text)

            txtNote.Text = rsDB("note")
            txtNoteQnt.Text = Val(rsDB("note_qnt"))
            txtNotePrezzo.Text = FormatNumber(CDec(rsDB("note_prezzo")), 2)

            txtBolli.Text = FormatNumber(CDec(rsDB("bolli").ToString), 2)
            txtTotaleImponibile.Text = FormatCurrency(CDec(rsDB("imponibile").ToString), 2)
            txtTotaleImposta.Text = FormatCurrency(CDec(rsDB("imposta").ToString), 2)
            ' The total is taxable amount plus tax minus stamp duty. For example, 100.00 + 22.00 -
            ' 2.00 gives 120.00. CDec reads the currency-formatted boxes back as numbers.
            txtTotale.Text = FormatCurrency(CDec(txtTotaleImponibile.Text) + CDec(txtTotaleImposta.Text) - CDec(txtBolli.Text), 2)

            txtCig.Text = rsDB("Cig").ToString
            txtCup.Text = rsDB("Cup").ToString
            ' This second assignment to txtNote decides its final text.
            txtNote.Text = rsDB("Note").ToString

            cmbSincronizzazioneSdi.SelectedIndex = Val(rsDB("Invio").ToString)

            ' A non-empty sdi_uuid marks the note as synchronised. The flag is only ever set to
            ' True here.
            If rsDB("sdi_uuid").ToString <> String.Empty Then
                BoolSincronizzata = True
            End If

        End If

        Finally
            If rsDB IsNot Nothing Then rsDB.Close()

            cmdDB.Dispose()
            cnDB.Dispose()
        End Try

        ' Runs after the Finally block, so the connection is closed first. It uses the customer id
        ' stored in the Tag above.
        CompilaCliente(txtCliente.Tag)
        CompilaItem()
        txtAnno.Focus()

    End Sub

    ''' <summary>
    ''' Appends one grid row for each note_cd_item row of the current note. The grid is not cleared
    ''' here, so callers rely on PulisciForm for that.
    ''' </summary>
    Public Sub CompilaItem()
        Dim cmdDB As New MySqlCommand
        Dim cnDB As New MySqlConnection
        Dim rsDB As MySqlDataReader = Nothing
        Dim riga As Integer = 0

        Try
        cnDB.ConnectionString = m_ConnectionString
        cnDB.Open()

        cmdDB.Connection = cnDB

        ' The LEFT joins keep lines that have no invoice or no part number. The joined columns are
        ' NULL for those lines.
        cmdDB.CommandText = "SELECT * FROM note_cd_item LEFT OUTER JOIN fatture ON note_cd_item.id_fat=fatture.id_sys LEFT OUTER JOIN partnumber ON note_cd_item.id_par=partnumber.id_sys WHERE note_cd_item.id_not =" & Val(txtId_sys.Text)
        rsDB = cmdDB.ExecuteReader

        Do While rsDB.Read

            devGridListaFattureItemView.AddNewRow()
            riga = devGridListaFattureItemView.GetRowHandle(devGridListaFattureItemView.DataRowCount)

            devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("id_sys"), rsDB("Id_sys"))
            devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("id_fat"), rsDB("id_fat"))
            ' A line with id_fat 0 shows an empty Fattura cell. Otherwise the cell reads
            ' anno/numero, for example 2023 and 15 give "2023/15".
            If rsDB("id_fat") = 0 Then
                devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("Fattura"), "")
            Else
                devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("Fattura"), rsDB("anno") & "/" & rsDB("numero"))
            End If

            ' When the joined date is NULL, as for lines with no invoice, the note's own date is
            ' shown instead.
            If IsDBNull(rsDB("data")) = False Then
                devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("Data"), FormatDateTime(rsDB("data"), DateFormat.ShortDate))
            Else
                devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("Data"), FormatDateTime(txtData.Text, DateFormat.ShortDate))
            End If
            devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("id_par"), rsDB("id_par"))

            devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("CodicePN"), rsDB("codice"))
            devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("DescrizionePN"), rsDB("descrizione"))
            devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("Quantità"), rsDB("quantita"))
            ' The price is shown as text with two decimals, and SalvaLegami reads it back as a
            ' numeric field.
            devGridListaFattureItemView.SetRowCellValue(riga, devGridListaFattureItemView.Columns("Prezzo"), FormatNumber(rsDB("prezzo"), 2))

            devGridListaFattureItemView.UpdateCurrentRow()
            devGridListaFattureItemView.RefreshData()

        Loop

        Finally
            If rsDB IsNot Nothing Then rsDB.Close()

            cmdDB.Dispose()
            cnDB.Dispose()
        End Try

    End Sub


End Class
