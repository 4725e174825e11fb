' Provides the editing screen for a customer order: a header saved in the Ordini table and a grid
' of part-number lines stored in Ordini_Partnumber. Compila fills the header from the database,
' then calls CompilaGridPartnumber to load the lines and CalcolaTotale to compute the totals.
' Every change to the lines is written to the database at once, and then the grid is reloaded or
' the totals are recomputed. This covers lines added from acceptances or from the part-number
' list, line deletions, and price or quantity edits. The Tag of txtCliente and txtPagamento holds
' the confirmed id, kept apart from the typed Text, and saving needs both Tags. Lines can be added
' only after the header has been saved, because each line needs txtId_sys as its id_ord.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Public Class frmClientiOrdini

    ''' <summary>
    ''' When this is above zero before the form loads, Load copies it into txtId_sys, fills the form
    ''' through Compila, and then sets it back to 0. PulisciForm also sets it back to 0.
    ''' </summary>
    Public m_ID_Select As Long = 0
    Public m_DataRowSelect As DataRow = Nothing

#Region "Inizializzazione"

    ''' <summary>
    ''' Alt+F12 runs the order report with True as the second argument, while the Stampa button
    ''' passes False. Val turns a blank or non-numeric id into 0.
    ''' </summary>
    Private Sub frmClientiOrdini_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.Alt) And (e.KeyCode = Keys.F12) Then
            ReportClientiOrdini(CInt(Val(txtId_sys.Text)), True)
        End If
    End Sub

    ''' <summary>
    ''' Closing is cancelled while a saved order (non-empty txtId_sys) has no lines, so a saved
    ''' header cannot be left without part numbers. A form that was never saved closes normally even
    ''' with an empty grid.
    ''' </summary>
    Private Sub frmClientiOrdini_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '***Controllo se ci sono Dettagli prima di salvare
        If devGridPartNumberClientiView.RowCount < 1 And txtId_sys.Text <> String.Empty Then
            MsgBox("Attenzione, lista partnumber vuota. Associare almeno un partnumber oppure eliminare l'ordine corrente.", vbExclamation)
            e.Cancel = True
        End If
        '***
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab so it moves to the next field. Setting Handled keeps the original
    ''' Enter from reaching the control.
    ''' </summary>
    Private Sub frmClientiOrdini_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Load runs in edit mode when m_ID_Select was set by the caller and in new-record mode
    ''' otherwise.
    ''' </summary>
    Private Sub frmClientiOrdini_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '***Selezione da griglia
        If m_ID_Select > 0 Then
            ' The id must be in txtId_sys before Compila runs, because Compila reads the order by
            ' that text. Clearing m_ID_Select afterwards keeps a later load from reusing the same
            ' id.
            txtId_sys.Text = m_ID_Select
            Compila()
            m_ID_Select = 0
        Else
            '***Se inserimento nuovo record
            txtAnno.Text = Today.Year
            txtData.Text = Today
        End If

        txtCliente.Focus()

    End Sub

    ''' <summary>
    ''' Opens the shared chooser in client mode, filtering on Ragione. On OK both Text and Tag get
    ''' the client's Id_sys, and the Tag is the value Salva requires.
    ''' </summary>
    Private Sub btnClienteRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClienteRicerca.Click

        Dim selectClienti As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "CLI"            'CLI Clienti
        frmSceltaDati.m_FilterColumnName = "Ragione"   'Nome del campo su cui applicare il Filtro della Ricerca

        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then

            selectClienti = frmSceltaDati.m_DataRowSelect

            txtCliente.Text = selectClienti.Item("Id_sys").ToString
            txtCliente.Tag = selectClienti.Item("Id_sys").ToString

            txtClienteDescrizione.Text = selectClienti.Item("Ragione").ToString

            '***Carico il tipo di Pagamento associato
            If txtPagamento.Tag Is Nothing Then
                txtPagamento.Tag = String.Empty
            End If

            ' The client's default payment is loaded only while no payment has been chosen yet. A
            ' payment the user already picked is kept when the client changes. The Tag is then
            ' copied from whatever txtPagamento.Text holds after the call.
            If txtPagamento.Tag.ToString = String.Empty Then
                getClientePagamento(CLng(txtCliente.Tag), txtPagamento.Text, txtPagamentoDescrizione.Text)
                txtPagamento.Tag = txtPagamento.Text
            End If

        End If

        ' In VB, disposing the default instance makes the next use of frmSceltaDati create a new
        ' form. As a result, settings such as m_FilterColumnName do not carry over into the next
        ' search.
        frmSceltaDati.Dispose()

        txtRiferimentoCliente.Focus()

    End Sub

    ''' <summary>
    ''' Opens the payment chooser without setting a filter column. On OK, Text and Tag get the
    ''' payment id and the description box is filled.
    ''' </summary>
    Private Sub btnPagamentoRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPagamentoRicerca.Click

        Dim selectPagamenti As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "TPA"            'TPA Tipo Pagamento

        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then

            selectPagamenti = frmSceltaDati.m_DataRowSelect

            txtPagamento.Text = selectPagamenti.Item("Id_sys").ToString
            txtPagamento.Tag = selectPagamenti.Item("Id_sys").ToString
            txtPagamentoDescrizione.Text = selectPagamenti.Item("Descrizione").ToString

        End If

        frmSceltaDati.Dispose()

        txtNote.Focus()

    End Sub

    ''' <summary>
    ''' Clearing is refused under the same rule as closing: a saved order with no lines. Any answer
    ''' except No clears the form and restores today's year and date.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick

        '***Controllo se ci sono Dettagli prima di salvare
        If devGridPartNumberClientiView.RowCount < 1 And txtId_sys.Text <> String.Empty Then
            MsgBox("Attenzione, lista partnumber vuota. Associare almeno un partnumber prima di ripulire", vbExclamation)
            Exit Sub
        End If
        '***

        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", vbYesNo + vbQuestion) <> MsgBoxResult.No Then
            Me.Text = "Ordine Cliente"
            PulisciForm()
            txtAnno.Text = Today.Year
            txtData.Text = Today
            txtCliente.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Empties every header field and both lookup Tags, then detaches the grid's data source. After
    ''' this the grid's RowCount is 0, so the empty-grid checks elsewhere see no lines.
    ''' </summary>
    Private Sub PulisciForm()

        m_ID_Select = 0

        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtAnno.Text = String.Empty
        txtNumero.Text = String.Empty
        txtData.Text = String.Empty
        txtStato.Text = String.Empty
        txtCliente.Text = String.Empty
        txtCliente.Tag = String.Empty
        txtClienteDescrizione.Text = String.Empty
        txtPagamento.Text = String.Empty
        txtPagamento.Tag = String.Empty
        txtPagamentoDescrizione.Text = String.Empty
        txtRiferimentoCliente.Text = String.Empty
        txtDataRiferimento.Text = String.Empty
        txtNote.Text = String.Empty
        txtTotale.Text = String.Empty
        txtQuantitaTotale.Text = String.Empty

        devGridPartNumberClienti.DataSource = Nothing

    End Sub

    Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub

    ''' <summary>
    ''' Checks the header, normalises both dates, assigns an order number if none is set, and then
    ''' either inserts or updates the Ordini row. Which one depends on whether txtId_sys is empty.
    ''' </summary>
    Private Sub Salva()

        Dim sqlQuery As clsSqlDB = New clsSqlDB, vDataOk As String = String.Empty, vDataRiferimentoOk As String = String.Empty

        ' From here on, a failing statement stops the save and its error is shown.
        On Error GoTo ErroreSalva

        ' An order with status F cannot be saved. Any other status is replaced by L, because the
        ' header write below always sets Stato to L.
        If txtStato.Text = "F" Then
            MsgBox("Attenzione, l'Ordine selezionato non può essere modificato, controllare lo Stato.", vbExclamation)
            Exit Sub
        End If
        ' The typed text alone is not enough; the Tags must hold ids confirmed by a lookup or
        ' chooser. In VB string comparison an unset Tag (Nothing) counts as empty.
        If txtCliente.Tag = String.Empty Then
            MsgBox("Attenzione, selezionare un Cliente esistente per poter effettuare un salvataggio.", vbExclamation)
            Exit Sub
        End If
        If txtPagamento.Tag = String.Empty Then
            MsgBox("Attenzione, selezionare un Pagamento esistente per poter effettuare un salvataggio.", vbExclamation)
            Exit Sub
        End If

        ' A date that does not parse is stored as an empty string. The reference date instead
        ' falls back to a fixed date literal, so data_riferimento always gets a date. Both
        ' variables are strings, so the CDate result is converted back to text.
        If IsDate(txtData.Text) Then
            vDataOk = CDate(txtData.Text)
        Else
            vDataOk = String.Empty
        End If
        If IsDate(txtDataRiferimento.Text) Then
            vDataRiferimentoOk = CDate(txtDataRiferimento.Text)
        Else
            vDataRiferimentoOk = CDate("01/01/1900")
        End If

        '***Nuovo numero
        If txtNumero.Text = Nothing Then txtNumero.Text = getProgressivoTabella(CInt(txtAnno.Text), "Ordini", "numero")

        '***Salvo la testata dell'ordine
        With sqlQuery
            .MySqlConnection = connDB
            .sqlTable = "Ordini"

            .sqlSetField("Anno", txtAnno.Text, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Numero", txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Data", vDataOk, clsSqlDB.sqlTipoDati.DataOra)
            .sqlSetField("Id_cli", txtCliente.Tag, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("id_pag", txtPagamento.Tag, clsSqlDB.sqlTipoDati.Numerico)
            ' These three values are fixed: every insert or update writes id_res 0, Stato L and
            ' flag A.
            .sqlSetField("id_res", "0", clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("riferimento", txtRiferimentoCliente.Text, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("data_riferimento", vDataRiferimentoOk, clsSqlDB.sqlTipoDati.DataOra)
            .sqlSetField("note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("Stato", "L", clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("flag", "A", clsSqlDB.sqlTipoDati.Testo)

            ' An empty id means the order was never saved, so a new row is inserted. Otherwise the
            ' existing row is updated by Id_sys.
            If txtId_sys.Text = Nothing Then
                .sqlInsert()
            Else
                .sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                .sqlUpdate()
            End If

            If .sqlErrorNumber <> 0 Then
                MsgBox(.sqlErrorDescription, vbCritical)
            Else

                ' On success both the hidden id and the code field take sqlID. That id is later
                ' used as id_ord by the line-insert methods and as the key for updates.
                txtId_sys.Text = .sqlID
                txtCodice.Text = .sqlID

                ' A header with no lines prompts the user to add part numbers. Otherwise the user
                ' is offered a print, which calls the Stampa handler with Nothing arguments.
                If (devGridPartNumberClientiView.RowCount = 0) Then
                    MsgBox("Ordine " & txtNumero.Text & " del " & txtData.Text & " salvato con successo, continuare con l'inserimento dei partnumber.", vbInformation)
                Else
                    '***Stampa Riepilogo
                    If MsgBox("Ordine " & txtNumero.Text & " del " & txtData.Text & " salvato con successo." & vbNewLine & vbNewLine & "Vuoi stampare il documento?", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then
                        Me.btnStampa_ItemClick(Nothing, Nothing)
                    End If
                End If

                sqlQuery = Nothing

            End If

        End With
        '***

        Exit Sub

' Any runtime error raised after On Error is reported here by its description, and the save ends
' without the success messages.
ErroreSalva:
        MsgBox(Err.Description, vbCritical)

    End Sub

    ''' <summary>
    ''' Reads the Ordini row whose Id_sys matches txtId_sys on the shared connDB and fills the
    ''' header. It then closes the reader and command, loads the lines and recomputes the totals.
    ''' The lines and totals are refreshed even when no row is found.
    ''' </summary>
    Public Sub Compila()

        Dim ms As New MySqlCommand, dr As MySqlDataReader

        ms.Connection = connDB
        ' Val turns a blank or non-numeric id into 0. In that case Read finds nothing and the
        ' header fields are left as they were.
        ms.CommandText = "SELECT * FROM Ordini WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
        dr = ms.ExecuteReader

        If dr.Read Then

            ' PulisciForm runs only when a row exists. It also empties txtId_sys, which is why the
            ' id is written back from the row immediately afterwards.
            PulisciForm()

            txtId_sys.Text = dr("Id_sys").ToString
            txtCodice.Text = dr("Id_sys").ToString
            txtAnno.Text = dr("Anno").ToString
            txtNumero.Text = dr("Numero").ToString
            ' The stored date goes through CDate and is shown as a short date in the current
            ' culture.
            txtData.Text = FormatDateTime(CDate(dr("Data").ToString), vbShortDate)

            ' The Tag takes the stored client id first, and the Text is filled only when getRecord
            ' finds that client. A client that no longer exists leaves Text empty, but the Tag is
            ' still set and still passes Salva's check. Payment is handled the same way below.
            txtCliente.Tag = dr("Id_cli").ToString
            If getRecord("Clienti", "id_sys", txtCliente.Tag, "Ragione", txtClienteDescrizione.Text) Then
                txtCliente.Text = txtCliente.Tag
            End If

            txtPagamento.Tag = dr("Id_Pag").ToString
            If getRecord("tipo_pagamento", "id_sys", txtPagamento.Tag, "Descrizione", txtPagamentoDescrizione.Text) Then
                txtPagamento.Text = txtPagamento.Tag
            End If

            txtRiferimentoCliente.Text = dr("Riferimento").ToString
            txtDataRiferimento.Text = FormatDateTime(CDate(dr("Data_Riferimento").ToString), vbShortDate)

            txtNote.Text = dr("Note").ToString
            txtStato.Text = dr("Stato").ToString

        End If
        txtAnno.Focus()

        ' The reader is closed before any more work is done on connDB, since MySqlClient allows
        ' only one open reader per connection.
        dr.Close()
        ms.Dispose()

        '***Inserimento nella griglia i valori dei partnumber
        CompilaGridPartnumber()
        CalcolaTotale()

    End Sub

    ''' <summary>
    ''' Loads the order's lines on its own connection, opened from m_ConnectionString, and binds
    ''' them to the grid. Partnumber and Ricezione come back from the query as empty columns and are
    ''' filled in row by row afterwards. The Finally block restores the cursor even if the query
    ''' fails, and any exception still reaches the caller.
    ''' </summary>
    Public Sub CompilaGridPartnumber()

        Dim mySqlConn As New MySqlConnection, myAdapter As New MySqlDataAdapter,
            ds As New DataSet, sqlQuery As String = String.Empty,
            vCodice As String = String.Empty, vDescrizione As String = String.Empty, vRicezione As String = String.Empty


        Me.Cursor = Cursors.WaitCursor          'ATTENDERE

        mySqlConn.ConnectionString = m_ConnectionString
        Try
        mySqlConn.Open()

        '***Lista Partnumber associati
        sqlQuery = "SELECT Ordini_Partnumber.id_sys, Ordini_Partnumber.id_acc, Ordini_Partnumber.Item, '' AS Partnumber, Ordini_Partnumber.id_par," &
                    " '' AS Ricezione, Ordini_Partnumber.Quantita, Ordini_Partnumber.Prezzo, " &
                    " Ordini_Partnumber.quantita_ric, Ordini_Partnumber.Stato, " &
                    " Partnumber.Codice, Partnumber.Descrizione" &
                    " FROM  Partnumber, Ordini_Partnumber " &
                    " WHERE Ordini_Partnumber.id_par=Partnumber.id_sys" &
                    " AND Ordini_Partnumber.id_ord=@id_ord"
        myAdapter = New MySqlDataAdapter(sqlQuery, mySqlConn)
        ' The order id is passed as a parameter. An empty txtId_sys matches no lines, so the grid
        ' is bound to an empty table.
        myAdapter.SelectCommand.Parameters.AddWithValue("@id_ord", txtId_sys.Text)
        myAdapter.Fill(ds, "Table")

        ' The table must be bound before the Columns lookups that follow. A field name missing
        ' from the result would return Nothing, and setting its properties would then fail.
        devGridPartNumberClienti.DataSource = ds.Tables("Table")

        ' The ids, code and description stay in the data while hidden, because other code reads
        ' them. The fill loop uses Codice and Descrizione, CellValueChanged uses id_sys, line
        ' deletion uses id_acc, and the double-click handler uses id_par.
        devGridPartNumberClientiView.Columns("id_sys").Visible = False
        devGridPartNumberClientiView.Columns("id_acc").Visible = False
        devGridPartNumberClientiView.Columns("id_par").Visible = False
        devGridPartNumberClientiView.Columns("Codice").Visible = False
        devGridPartNumberClientiView.Columns("Descrizione").Visible = False

        devGridPartNumberClientiView.Columns("Item").MaxWidth = 100
        ' The two computed columns are read-only because they are not stored. Quantita and Prezzo
        ' are editable, and their edits are written back through CellValueChanged.
        devGridPartNumberClientiView.Columns("Partnumber").OptionsColumn.AllowEdit = False
        devGridPartNumberClientiView.Columns("Ricezione").OptionsColumn.AllowEdit = False
        devGridPartNumberClientiView.Columns("Ricezione").Width = 180
        devGridPartNumberClientiView.Columns("Ricezione").OptionsColumn.FixedWidth = True
        devGridPartNumberClientiView.Columns("Quantita").OptionsColumn.AllowEdit = True
        devGridPartNumberClientiView.Columns("Quantita").Width = 100
        devGridPartNumberClientiView.Columns("Quantita").OptionsColumn.FixedWidth = True
        devGridPartNumberClientiView.Columns("Prezzo").OptionsColumn.AllowEdit = True
        devGridPartNumberClientiView.Columns("Prezzo").DisplayFormat.FormatType = FormatType.Numeric
        devGridPartNumberClientiView.Columns("Prezzo").DisplayFormat.FormatString = "C2"
        devGridPartNumberClientiView.Columns("Prezzo").Width = 100
        devGridPartNumberClientiView.Columns("Prezzo").OptionsColumn.FixedWidth = True

        devGridPartNumberClientiView.Columns("quantita_ric").OptionsColumn.AllowEdit = False
        devGridPartNumberClientiView.Columns("quantita_ric").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        devGridPartNumberClientiView.Columns("quantita_ric").Width = 100
        devGridPartNumberClientiView.Columns("quantita_ric").OptionsColumn.FixedWidth = True
        devGridPartNumberClientiView.Columns("Stato").OptionsColumn.AllowEdit = False
        devGridPartNumberClientiView.Columns("Stato").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
        devGridPartNumberClientiView.Columns("Stato").Width = 60
        devGridPartNumberClientiView.Columns("Stato").OptionsColumn.FixedWidth = True

        ' The blue, underlined Partnumber cell signals the double-click that opens the part-number
        ' record.
        devGridPartNumberClientiView.Columns("Partnumber").AppearanceCell.ForeColor = Color.Blue
        devGridPartNumberClientiView.Columns("Partnumber").AppearanceCell.Font = New Font(devGridPartNumberClientiView.Columns("Partnumber").AppearanceCell.Font, System.Drawing.FontStyle.Underline)

        devGridPartNumberClientiView.Columns("quantita_ric").Caption = "Quantita Ricevuta"


        ' For each row, Partnumber is built as code and description joined by a dash. For example,
        ' code A1 with description Gear gives "A1 - Gear". Ricezione is filled with the result of
        ' GetAccettazione for the row's id_acc.
        For X As Integer = 0 To devGridPartNumberClientiView.RowCount - 1
            '***Imposto il Partnumber
            vCodice = devGridPartNumberClientiView.GetDataRow(X).Item("Codice").ToString
            vDescrizione = devGridPartNumberClientiView.GetDataRow(X).Item("Descrizione").ToString
            devGridPartNumberClientiView.GetDataRow(X).Item("Partnumber") = vCodice & " - " & vDescrizione
            '***Imposto la Ricezione
            vRicezione = GetAccettazione(devGridPartNumberClientiView.GetDataRow(X).Item("id_acc").ToString)
            devGridPartNumberClientiView.GetDataRow(X).Item("Ricezione") = vRicezione

        Next

        myAdapter.Dispose()
        ds.Dispose()
        mySqlConn.Close()
        mySqlConn.Dispose()

        Finally
            mySqlConn.Dispose()
            Me.Cursor = Cursors.Default             'PREDEFINITO
        End Try
    End Sub

    ''' <summary>
    ''' Requires a saved order and a Yes answer. An order with no lines is deleted outright, while
    ''' one that has lines is only deactivated.
    ''' </summary>
    Private Sub btnElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick

        Dim sqlQuery As clsSqlDB

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare un documento per poterlo eliminare!", vbExclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, eliminare il record selezionato con il codice=" & txtCodice.Text & "?", vbYesNo + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If

        '***Controllo se ci sono dettagli prima di cancellare
        Me.Cursor = Cursors.WaitCursor

        If devGridPartNumberClientiView.RowCount < 1 Then
            recordDelete(connDB, "Ordini", "id_sys", txtId_sys.Text, False)
        Else
            recordDeactivate(connDB, "Ordini", "id_sys", txtId_sys.Text, False)
        End If

        '***Tolgo il blocco sulle Accettazioni
        Dim vPosizione As Long = 0
        sqlQuery = New clsSqlDB
        For vPosizione = 0 To Me.devGridPartNumberClientiView.RowCount - 1
            sqlQuery = New clsSqlDB
            With sqlQuery
                .MySqlConnection = connDB
                .sqlTable = "Accettazioni"

                .sqlSetField("id_rif", "0", clsSqlDB.sqlTipoDati.Numerico)
                .sqlSetWhere("id_rif", Me.devGridPartNumberClientiView.GetRowCellValue(CInt(vPosizione), "id_sys"), clsSqlDB.sqlTipoDati.Numerico)
                .sqlUpdate()
            End With
        Next
        '***

        Me.Cursor = Cursors.Default
        '***

        txtId_sys.Text = String.Empty

        '***Prepara per nuovo inserimento
        btnNuovo_ItemClick(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' On leaving the field, a typed client id is looked up in Clienti. If it is found, the Tag is
    ''' set and the default payment is loaded when none is chosen. If it is not found, the client
    ''' chooser opens. Because of On Error Resume Next, a failing step is skipped and the next
    ''' statement runs.
    ''' </summary>
    Private Sub txtCliente_Leave(sender As Object, e As EventArgs) Handles txtCliente.Leave

        On Error Resume Next

        If txtCliente.Text = String.Empty Then
            txtCliente.Tag = String.Empty
            txtClienteDescrizione.Text = String.Empty
        Else
            If getRecord("Clienti", "id_sys", txtCliente.Text, "Ragione", txtClienteDescrizione.Text) Then
                txtCliente.Tag = txtCliente.Text
                '***
                If txtPagamento.Tag.ToString = String.Empty Then
                    getClientePagamento(CLng(txtCliente.Tag), txtPagamento.Text, txtPagamentoDescrizione.Text)
                    txtPagamento.Tag = txtPagamento.Text
                End If

            Else
                Call btnClienteRicerca_Click(Nothing, Nothing)
            End If
        End If

        txtRiferimentoCliente.Focus()

    End Sub

    ''' <summary>
    ''' Clearing the code also clears the Tag and the description. A code not found in
    ''' tipo_pagamento opens the payment chooser; a found code becomes the Tag.
    ''' </summary>
    Private Sub txtPagamento_Leave(sender As Object, e As EventArgs) Handles txtPagamento.Leave

        If txtPagamento.Text = String.Empty Then
            txtPagamento.Tag = String.Empty
            txtPagamentoDescrizione.Text = String.Empty
        Else
            If getRecord("tipo_pagamento", "id_sys", txtPagamento.Text, "Descrizione", txtPagamentoDescrizione.Text) Then
                txtPagamento.Tag = txtPagamento.Text
            Else
                Call btnPagamentoRicerca_Click(Nothing, Nothing)
            End If
        End If

        txtNote.Focus()

    End Sub


    '**************************************************************************************************************
    '*****PARTNUMBER
    '**************************************************************************************************************
    Private Sub devGridPartNumberClienti_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles devGridPartNumberClienti.MouseClick
        ' A right-click anywhere on the grid opens the line menu at the mouse position. It offers
        ' adding, deleting and choosing a price-list entry.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            popUpMenuPartnumber.ShowPopup(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the first selected line unless its status is F. If the delete succeeds, it releases
    ''' the linked acceptance by setting id_rif to 0 on the Accettazioni row whose Id_sys equals the
    ''' line's id_acc. It then reloads the grid and recomputes the totals.
    ''' </summary>
    Private Sub barPartnumberElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPartnumberElimina.ItemClick

        Dim sqlQuery As clsSqlDB = Nothing, selRow As Long = 0

        '***Controllo se ci sono Partnumber prima di eliminare
        If devGridPartNumberClientiView.RowCount <= 0 Then
            MsgBox("Attenzione, nessun valore presente in tabella.", vbExclamation)
            Exit Sub
        End If

        '***Eliminazione da griglia
        selRow = devGridPartNumberClientiView.GetSelectedRows()(0)
        ' A negative handle, such as a group row, is not a data row, so it is rejected before
        ' GetDataRow is called.
        If selRow < 0 Then
            MsgBox("Attenzione, selezionare una riga valida.", vbExclamation)
            Exit Sub
        End If

        If devGridPartNumberClientiView.GetDataRow(CInt(selRow)).Item("STATO").ToString = "F" Then
            MsgBox("Attenzione, non è possibile eliminare la Normativa selezionata, controllare lo Stato.", vbExclamation)
            Exit Sub
        End If
        If recordDelete(connDB, "Ordini_Partnumber", "id_sys", devGridPartNumberClientiView.GetDataRow(CInt(selRow)).Item("id_sys").ToString, False) Then
            '***Tolgo il blocco sulle Accettazioni
            sqlQuery = New clsSqlDB
            With sqlQuery
                .MySqlConnection = connDB
                .sqlTable = "Accettazioni"

                .sqlSetField("id_rif", "0", clsSqlDB.sqlTipoDati.Numerico)
                .sqlSetWhere("Id_sys", devGridPartNumberClientiView.GetDataRow(CInt(selRow)).Item("id_acc").ToString, clsSqlDB.sqlTipoDati.Numerico)
                .sqlUpdate()
            End With
            '***
            CompilaGridPartnumber()
            CalcolaTotale()
        End If

    End Sub

    Private Sub barPartnumberElenco_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPartnumberElenco.ItemClick
        AssociaPartNumber()
    End Sub


    Private Sub barPartnumberAssocia_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPartnumberAssocia.ItemClick
        AssociaPartNumberOrdine()
    End Sub

    ''' <summary>
    ''' Adds one line per acceptance ticked in the chooser, which opens with checkboxes and is
    ''' filtered by the client Tag. Each new line takes its quantity and received quantity from the
    ''' acceptance and gets Stato C. The acceptance's id_rif is then set to the new line's id.
    ''' </summary>
    Public Sub AssociaPartNumberOrdine()

        Dim frmArrivo As New frmSceltaDati, myList As New ArrayList, selArrivo As DataRow = Nothing,
        sqlQuery As New clsSqlDB, conta As Integer = 0, contb As Integer = 0, vId_ordine As Long = 0, vPrezzo As Decimal = 0
        Dim vStop As Boolean = False

        ' All three fields must be filled. The saved id is needed as id_ord, and the client Tag
        ' drives the chooser filter and the price rule.
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il salvataggio del nuovo ordine.", vbExclamation)
            Exit Sub
        End If
        If txtCliente.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Cliente' è vuoto. ", vbExclamation)
            Exit Sub
        End If
        If txtPagamento.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Pagamento' è vuoto. ", vbExclamation)
            Exit Sub
        End If

        frmArrivo.m_TipoRicerca = "ACC"                     'ACC Accettazioni
        frmArrivo.m_FilterSearch = txtCliente.Tag           'Parametri del Filtro della Ricerca
        frmArrivo.m_FilterColumnName = "Anno"               'Nome del campo su cui applicare il Filtro della Ricerca
        frmArrivo.m_SelectionModeCheckBox = True            'Con CheckBox

        If frmArrivo.ShowDialog = Windows.Forms.DialogResult.OK Then

            myList = frmArrivo.m_DataTableSelect                               '***Eventuali selezioni multiple se presenti

            '***Partnumber selezionati
            For conta = 0 To myList.Count - 1

                selArrivo = myList.Item(conta)
                vStop = False
                '***Controllo se il Partnumber è già presente
                For contb = 0 To devGridPartNumberClientiView.RowCount - 1
                    ' A row already in the grid is skipped. The other selected rows are still
                    ' inserted, and the grid is reloaded at the end.
                    If devGridPartNumberClientiView.GetDataRow(contb).Item("id_acc") = selArrivo.Item("id_sys") Then
                        MsgBox("Attenzione, partnumber già inserito nella lista.", vbExclamation)
                        selArrivo = Nothing
                        vStop = True
                        Exit For
                    End If
                Next

                If vStop = False Then

                    '***Associo il Partnumber alla Prenotazione
                    sqlQuery = New clsSqlDB
                    With sqlQuery
                        .MySqlConnection = connDB
                        .sqlTable = "Ordini_Partnumber"

                        .sqlSetField("id_par", selArrivo.Item("id_par"), clsSqlDB.sqlTipoDati.Numerico)
                        .sqlSetField("id_acc", selArrivo.Item("id_sys"), clsSqlDB.sqlTipoDati.Numerico)

                        .sqlSetField("Quantita", selArrivo.Item("quantita"), clsSqlDB.sqlTipoDati.Numerico)

                        '***Prezzo Partnumber dell'Anagrafica
                        If (txtCliente.Tag = 11) Or (txtCliente.Tag = 37) Or (txtCliente.Tag = 42) Then

                            'Aggiunto per compatibilita Target
                            If getRecord("partnumber", "id_sys", selArrivo.Item("id_par"), "target_velnetra", vPrezzo) Then
                                If vPrezzo = 0 Then
                                    .sqlSetField("Prezzo", FormatNumber(selArrivo.Item("listino"), 2), clsSqlDB.sqlTipoDati.Numerico)
                                Else
                                    .sqlSetField("Prezzo", FormatNumber(vPrezzo, 2), clsSqlDB.sqlTipoDati.Numerico)
                                End If
                            Else
                                .sqlSetField("Prezzo", FormatNumber(selArrivo.Item("listino"), 2), clsSqlDB.sqlTipoDati.Numerico)
                            End If

                        Else
                            .sqlSetField("Prezzo", FormatNumber(selArrivo.Item("listino"), 2), clsSqlDB.sqlTipoDati.Numerico)
                        End If

                        .sqlSetField("quantita_ric", selArrivo.Item("quantita"), clsSqlDB.sqlTipoDati.Numerico)
                        .sqlSetField("Stato", "C", clsSqlDB.sqlTipoDati.Testo)
                        .sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)
                        .sqlSetField("id_ord", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                        ' Positions continue after the existing rows, and the grid's RowCount
                        ' stays fixed during the loop because the grid is reloaded only at the
                        ' end. With 3 rows and two selections, the lines get positions 4 and 5. A
                        ' skipped duplicate still uses up its index.
                        .sqlSetField("posizione", (devGridPartNumberClientiView.RowCount + conta + 1), clsSqlDB.sqlTipoDati.Numerico)
                        .sqlSetField("note", "", clsSqlDB.sqlTipoDati.Testo)

                        .sqlInsert()

                        If .sqlErrorNumber <> 0 Then
                            MsgBox(.sqlErrorDescription, vbCritical)
                        End If

                        ' The new line's id is written into the acceptance's id_rif below. That
                        ' link is what the two delete paths later reset to 0.
                        vId_ordine = .sqlID

                    End With
                    '***

                    '***Blocco l'Arrivo associato
                    sqlQuery = New clsSqlDB
                    With sqlQuery
                        .MySqlConnection = connDB
                        .sqlTable = "Accettazioni"

                        .sqlSetField("id_rif", CStr(vId_ordine), clsSqlDB.sqlTipoDati.Numerico)
                        .sqlSetWhere("Id_sys", selArrivo.Item("id_sys"), clsSqlDB.sqlTipoDati.Numerico)
                        .sqlUpdate()
                    End With
                    '***
                    sqlQuery = Nothing

                End If

            Next
            '***

        End If

        ' The grid reload and the totals run whether or not the chooser returned OK.
        frmArrivo.Dispose()
        CompilaGridPartnumber()
        CalcolaTotale()

    End Sub

    ''' <summary>
    ''' Adds a single part number that is not tied to an acceptance, so id_acc, Quantita and
    ''' quantita_ric are all 0. Its price comes from getPrezzoPartnumberCliente for this client,
    ''' with -1 as the third argument. The exception is the three client ids listed, when their
    ''' non-zero target_velnetra applies.
    ''' </summary>
    Public Sub AssociaPartNumber()

        Dim selPartnumber As DataRow = Nothing, sqlQuery As New clsSqlDB, vPrezzo As Decimal = 0

        '***Controllo se documento salvato per la prima volta
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il salvataggio del nuovo ordine.", vbExclamation)
            Exit Sub
        End If

        frmSceltaDati.m_TipoRicerca = "PNU"                               'PNU Partnumber
        frmSceltaDati.m_FilterSearch = txtCliente.Tag                     'Parametri del Filtro della Ricerca
        frmSceltaDati.m_FilterColumnName = "Codice"                       'Nome del campo su cui applicare il Filtro della Ricerca

        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then

            '***Selezionati
            selPartnumber = frmSceltaDati.m_DataRowSelect
            '***Associo il Partnumber alla Prenotazione
            sqlQuery.MySqlConnection = connDB
            sqlQuery.sqlTable = "Ordini_Partnumber"

            sqlQuery.sqlSetField("id_par", selPartnumber.Item("id_sys"), clsSqlDB.sqlTipoDati.Numerico)
            sqlQuery.sqlSetField("id_acc", 0, clsSqlDB.sqlTipoDati.Numerico)
            sqlQuery.sqlSetField("Quantita", 0, clsSqlDB.sqlTipoDati.Numerico)

            '***Prezzo Partnumber dell'Anagrafica
            If (txtCliente.Tag = 11) Or (txtCliente.Tag = 37) Or (txtCliente.Tag = 42) Then

                'Aggiunto per compatibilita Target
                If getRecord("Partnumber", "id_sys", selPartnumber.Item("id_sys"), "target_velnetra", vPrezzo) Then
                    If vPrezzo = 0 Then
                        sqlQuery.sqlSetField("Prezzo", getPrezzoPartnumberCliente(CLng(Val(selPartnumber.Item("id_sys"))), CLng(Val(txtCliente.Tag)), -1), clsSqlDB.sqlTipoDati.Numerico)
                    Else
                        sqlQuery.sqlSetField("Prezzo", FormatNumber(vPrezzo, 2), clsSqlDB.sqlTipoDati.Numerico)
                    End If
                Else
                    sqlQuery.sqlSetField("Prezzo", getPrezzoPartnumberCliente(CLng(Val(selPartnumber.Item("id_sys"))), CLng(Val(txtCliente.Tag)), -1), clsSqlDB.sqlTipoDati.Numerico)
                End If

            Else
                sqlQuery.sqlSetField("Prezzo", getPrezzoPartnumberCliente(CLng(Val(selPartnumber.Item("id_sys"))), CLng(Val(txtCliente.Tag)), -1), clsSqlDB.sqlTipoDati.Numerico)
            End If

            sqlQuery.sqlSetField("quantita_ric", 0, clsSqlDB.sqlTipoDati.Numerico)
            sqlQuery.sqlSetField("Stato", "C", clsSqlDB.sqlTipoDati.Testo)
            sqlQuery.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)
            sqlQuery.sqlSetField("id_ord", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            '***Inserisco nella posizione ultima
            sqlQuery.sqlSetField("posizione", devGridPartNumberClientiView.RowCount(), clsSqlDB.sqlTipoDati.Numerico)
            sqlQuery.sqlSetField("note", "", clsSqlDB.sqlTipoDati.Testo)

            sqlQuery.sqlInsert()

            ' The grid is reloaded only after a successful insert. On failure, the error is shown
            ' and the method exits at this point.
            If sqlQuery.sqlErrorNumber <> 0 Then
                MsgBox(sqlQuery.sqlErrorDescription, vbCritical)
                Exit Sub
            Else
                sqlQuery = Nothing
            End If

            CompilaGridPartnumber()

        End If

        frmSceltaDati.Dispose()
        CalcolaTotale()

    End Sub

    ''' <summary>
    ''' Works on the focused line. The price-list chooser is filtered by the client Tag and by that
    ''' line's id_par.
    ''' </summary>
    Public Sub AssociaListinoPartNumber()

        Dim selPartnumber As DataRow = Nothing

        '***Controllo se il Partnumber è Selezionato
        If devGridPartNumberClientiView.FocusedRowHandle < 0 Then
            Exit Sub
        End If

        Dim frmListino As New frmSceltaDati

        frmListino.m_TipoRicerca = "PAR_LIS"                               'PAR_LIS Listino Partnumber
        frmListino.m_FilterSearch = txtCliente.Tag                         'Parametri del Filtro della Ricerca
        frmListino.m_FilterSearchPlus = devGridPartNumberClientiView.GetRowCellValue(devGridPartNumberClientiView.FocusedRowHandle, "id_par").ToString       'Partnumber Selezionato
        frmListino.m_FilterColumnName = "Codice"                           'Nome del campo su cui applicare il Filtro della Ricerca

        If frmListino.ShowDialog = Windows.Forms.DialogResult.OK Then

            '***Selezionato
            selPartnumber = frmListino.m_DataRowSelect

            ' SetRowCellValue raises the grid's CellValueChanged, so the chosen price is also
            ' written to the database by that handler.
            devGridPartNumberClientiView.SetRowCellValue(devGridPartNumberClientiView.FocusedRowHandle, "Prezzo", selPartnumber.Item("Listino"))

        End If

        frmListino.Dispose()
        CalcolaTotale()

    End Sub

    ''' <summary>
    ''' Writes the edited row's Item, Quantita and Prezzo to Ordini_Partnumber by its id_sys, then
    ''' recomputes the totals. The value being edited comes from e.Value, and the other two values
    ''' are read from the grid.
    ''' </summary>
    Private Sub devGridPartNumberClientiView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles devGridPartNumberClientiView.CellValueChanged

        Dim sqlQuery As New clsSqlDB, vId_sys As Long = 0, vItem As String = String.Empty, vPrezzo As Decimal = 0, vQuantita As Long = 0

        ' Because of On Error Resume Next, a value that fails to convert stays at its initial 0 or
        ' empty string. That initial value is what gets written.
        On Error Resume Next

        vId_sys = devGridPartNumberClientiView.GetRowCellValue(e.RowHandle, "id_sys")

        ' The branches depend on the column Name, not its FieldName. The grid gives generated
        ' columns names of the form "col" plus the field name, which is why these names match
        ' Prezzo and Quantita.
        If e.Column.Name = "colPrezzo" Then
            vPrezzo = e.Value
            vQuantita = devGridPartNumberClientiView.GetRowCellValue(e.RowHandle, "Quantita")
            vItem = devGridPartNumberClientiView.GetRowCellValue(e.RowHandle, "Item").ToString
        ElseIf e.Column.Name = "colQuantita" Then
            vPrezzo = devGridPartNumberClientiView.GetRowCellValue(e.RowHandle, "Prezzo")
            vItem = devGridPartNumberClientiView.GetRowCellValue(e.RowHandle, "Item").ToString
            vQuantita = e.Value
        Else
            vPrezzo = devGridPartNumberClientiView.GetRowCellValue(e.RowHandle, "Prezzo")
            vQuantita = devGridPartNumberClientiView.GetRowCellValue(e.RowHandle, "Quantita")
            vItem = devGridPartNumberClientiView.GetRowCellValue(e.RowHandle, "Item").ToString
        End If

        With sqlQuery
            .MySqlConnection = connDB
            .sqlTable = "Ordini_Partnumber"

            .sqlSetField("Item", vItem, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("Quantita", vQuantita, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Prezzo", FormatNumber(vPrezzo, 2), clsSqlDB.sqlTipoDati.Numerico)

            .sqlSetWhere("Id_sys", vId_sys, clsSqlDB.sqlTipoDati.Numerico)
            .sqlUpdate()

            If .sqlErrorNumber <> 0 Then
                MsgBox(.sqlErrorDescription, vbCritical)
            Else
                sqlQuery = Nothing
                CalcolaTotale()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Adds up Quantita and Prezzo times Quantita over every grid row. For example, rows with 2
    ''' units at 10.00 and 3 units at 1.50 give a quantity of 5 and a total of 24.50. The total is
    ''' shown after the euro sign. An empty grid shows 0.
    ''' </summary>
    Public Sub CalcolaTotale()

        Dim vPosizione As Integer = 0, vTotale As Decimal = 0, vQuantita As Decimal = 0

        For vPosizione = 0 To devGridPartNumberClientiView.RowCount - 1
            vQuantita = vQuantita + devGridPartNumberClientiView.GetDataRow(vPosizione).Item("Quantita")
            vTotale = vTotale + (devGridPartNumberClientiView.GetDataRow(vPosizione).Item("Prezzo") * devGridPartNumberClientiView.GetDataRow(vPosizione).Item("Quantita"))
        Next

        txtTotale.Text = "€ " & FormatNumber(vTotale, 2)
        txtQuantitaTotale.Text = vQuantita

    End Sub

    '**************************************************************************************************************
    '***END PARTNUMBER
    '**************************************************************************************************************

    Private Sub btnEvadiOrdine_Click(sender As Object, e As EventArgs) Handles btnEvadiOrdine.Click

        ' Marks the order as fulfilled by writing stato E to Ordini. It refuses to run when no
        ' order is loaded or the order is already E, and it asks for confirmation first.
        Dim sqlQuery As New clsSqlDB

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, non è possibile evadere l'ordine. Causa non è selezionato nessun Ordine.", vbExclamation)
            Exit Sub
        End If

        If txtStato.Text = "E" Then
            MsgBox("Attenzione, l'ordine è già stato Evaso.", vbExclamation)
            Exit Sub
        End If

        If MsgBox("Vuoi evadere l'ordine selezionato?", vbYesNo + vbQuestion) = MsgBoxResult.No Then
            Exit Sub
        End If

        With sqlQuery
            .MySqlConnection = connDB
            .sqlTable = "Ordini"

            .sqlSetField("stato", "E", clsSqlDB.sqlTipoDati.Testo)
            .sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            .sqlUpdate()

            If .sqlErrorNumber <> 0 Then
                MsgBox(.sqlErrorDescription, vbCritical)
                Exit Sub
            Else
                MsgBox("Ordine evaso con successo.", vbInformation)
                ' The status box is updated only when the update succeeds, so the form matches the
                ' stored state.
                txtStato.Text = "E"
                sqlQuery = Nothing
            End If
        End With

    End Sub

    Private Sub btnStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick

        ' Prints the current order. Val turns an empty id into 0.
        ReportClientiOrdini(CInt(Val(txtId_sys.Text)), False)

    End Sub

    Private Sub devGridPartNumberClienti_DoubleClick(sender As Object, e As EventArgs) Handles devGridPartNumberClienti.DoubleClick

        Dim vId As Long = 0

        ' A double-click outside any column leaves FocusedColumn as Nothing, and the handler stops
        ' there.
        If devGridPartNumberClientiView.FocusedColumn Is Nothing Then Exit Sub

        If devGridPartNumberClientiView.FocusedColumn.FieldName = "Partnumber" Then 'me.FieldName paragona il nome del campo selezionato

            ' The focused row's id_par identifies the part number. A value of 0 opens nothing,
            ' otherwise the part-number form opens inside the MDI parent with that id.
            vId = CLng(devGridPartNumberClientiView.GetRowCellValue(devGridPartNumberClientiView.FocusedRowHandle, devGridPartNumberClientiView.Columns("id_par")))

            If vId <> 0 Then
                Dim Frm As New frmPartnumberAnagrafica
                Frm.m_ID_Select = vId
                frmMDI.openFormDocument(Frm, "Gestione Partnumber", Frm.m_ID_Select)
            End If

        End If

    End Sub

    Private Sub barListinoPrezziPN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barListinoPrezziPN.ItemClick
        AssociaListinoPartNumber()
    End Sub

#End Region

    ''' <summary>
    ''' Once a valid date is entered, the year field follows it. For example, a date in a different
    ''' year moves the year to match, which later decides the year of a new order number. Text that
    ''' is not a date leaves the year unchanged.
    ''' </summary>
    Private Sub txtData_Validated(sender As Object, e As EventArgs) Handles txtData.Validated
        If IsDate(txtData.Text) Then
            txtAnno.Text = Year(CDate(txtData.Text))
        End If
    End Sub

End Class
