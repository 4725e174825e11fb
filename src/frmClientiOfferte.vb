' Edits one customer offer: a header row in Offerte with year, number, date, customer, payment and
' notes, plus two child lists. The first list holds conditions linked through Offerte_condizioni;
' the second holds partnumber rows in Offerte_Partnumber. Compila reads the header for the id in
' txtId_sys and then reloads both grids; Salva inserts or updates the header and then passes
' ticked grid prices to AggiornaListinoClienti. The child lists can change only once the header
' has an id, and each add, delete or cell edit is written to the database at once, followed by a
' grid reload where needed. txtCliente.Tag and txtPagamento.Tag carry the ids that are stored,
' while their Text shows what was typed or found; header writes use the shared connDB, whereas
' grid loads open their own connection from m_ConnectionString.
Imports MySql.Data.MySqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports EvdaDex.MyTableRowCacheApplication

''' <summary>
''' The offer id in txtId_sys is the form's central state: empty means an unsaved offer, and saving,
''' deleting, grid loading and every child-list action branch on it.
''' </summary>
Public Class frmClientiOfferte
    ''' <summary>
    ''' Set by the caller before the form is shown; a value above zero makes Load open that offer,
    ''' after which it is reset to 0 so it is not applied again.
    ''' </summary>
    Public m_ID_Select As Long = 0

    ''' <summary>
    ''' Check-box editor for the unbound AggiornaListino column; created the first time the
    ''' partnumber grid finds that column missing, and reused after that.
    ''' </summary>
    Private checkEdit As RepositoryItemCheckEdit
    ' Data Row Cache 
    Private _RowCache As New MyTableRowCache("id_sys")

    Private Sub frmClientiOfferte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt+F12 prints the current offer through ReportClientiOfferta with its second argument
        ' True, while the toolbar print passes False; an unsaved form's empty id reaches it as 0
        ' through Val.
        If e.Alt And e.KeyCode = Keys.F12 Then
            ReportClientiOfferta(Val(txtId_sys.Text), True)
        End If

        If e.KeyCode = Keys.F2 Then
            txtAnno.Focus()
            Salva()
        End If
    End Sub

    Private Sub frmClientiOfferte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is turned into Tab and swallowed, so pressing Enter walks the fields in tab order
        ' and fires each field's Leave handler, which is where typed customer and payment codes
        ' get resolved.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub frmClientiOfferte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opening an existing offer fills everything from the database; a new one only gets the
        ' current year and today's date, and its number is assigned on first save.
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Compila()
            m_ID_Select = 0
        Else
            txtAnno.Text = Today.Year
            txtData.Text = Today
        End If

        txtCliente.Focus()
    End Sub

   
    ''' <summary>
    ''' Opens the shared search dialog in customer mode, filtered on Ragione. On OK the chosen id
    ''' goes into both the text and the Tag, the customer's payment is looked up, and the payment
    ''' Tag is then copied from the payment text so that the looked-up code becomes the id Salva
    ''' stores. Cancelling leaves every field as it was.
    ''' </summary>
    Private Sub btnClienteRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClienteRicerca.Click
        Dim dr_selected As DataRow = Nothing

        With frmSceltaDati
            .m_TipoRicerca = "CLI"
            .m_FilterColumnName = "Ragione"
            If (.ShowDialog()) = Windows.Forms.DialogResult.OK Then
                dr_selected = .m_DataRowSelect
                txtCliente.Text = dr_selected("Id_sys").ToString
                txtCliente.Tag = dr_selected("Id_sys").ToString
                txtClienteDescrizione.Text = dr_selected("Ragione").ToString
                getClientePagamento(txtCliente.Tag, txtPagamento.Text, txtPagamentoDescrizione.Text)
                txtPagamento.Tag = txtPagamento.Text
            End If
            ' Disposing the default instance means the next use of frmSceltaDati gets a new form,
            ' so the search type and filter set here do not carry over into the next search.
            .Dispose()
        End With

        txtPagamento.Focus()
    End Sub

    ''' <summary>
    ''' Same dialog in payment mode; on OK the chosen id fills both text and Tag and the description
    ''' fills the label field, then focus moves on to the notes.
    ''' </summary>
    Private Sub btnPagamentoRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPagamentoRicerca.Click
        Dim dr_selected As DataRow = Nothing

        With frmSceltaDati
            .m_TipoRicerca = "TPA"
            If (.ShowDialog()) = Windows.Forms.DialogResult.OK Then
                dr_selected = .m_DataRowSelect
                txtPagamento.Text = dr_selected("Id_sys").ToString
                txtPagamento.Tag = dr_selected("Id_sys").ToString
                txtPagamentoDescrizione.Text = dr_selected("Descrizione").ToString
            End If

            .Dispose()
        End With

        txtNote.Focus()
    End Sub

    Private Sub btnNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        ' An offer that is already saved but has no partnumber rows cannot be cleared, the same
        ' rule FormClosing enforces. An unsaved form, or a saved one with rows, goes on to the
        ' confirmation.
        If (devGridListaPartnumberView.RowCount < 1) And (txtId_sys.Text <> String.Empty) Then
            MsgBox("Attenzione, lista partnumber vuota. Associare almeno un partnumber prima di ripulire", MsgBoxStyle.Exclamation)
        Else
            ' Any answer other than No clears the form; year and date are then refilled as for a
            ' new offer.
            If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
                PulisciForm()
                Me.Text = "Offerta Cliente"
                txtAnno.Text = Today.Year
                txtData.Text = Today
                txtCliente.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every header field and unbinds both grids, with the customer and payment Tags set
    ''' back to 0. The empty txtId_sys left behind makes the next Salva insert a new offer. Compila
    ''' also calls this before filling, so nothing from a previously shown offer survives.
    ''' </summary>
    Private Sub PulisciForm()
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtAnno.Text = String.Empty
        txtNumero.Text = String.Empty
        txtData.Text = String.Empty
        txtCliente.Tag = 0
        txtCliente.Text = String.Empty
        txtClienteDescrizione.Text = String.Empty
        txtPagamento.Tag = 0
        txtPagamento.Text = String.Empty
        txtPagamentoDescrizione.Text = String.Empty
        txtNote.Text = String.Empty
        devGridListaCondizioni.DataSource = Nothing
        devGridListaPartnumber.DataSource = Nothing
    End Sub

    Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        ' Moving focus first makes the control being edited fire its Leave and Validated events.
        ' That settles the customer and payment tags and the year taken from txtData before Salva
        ' reads them. The F2 shortcut takes the same step.
        txtAnno.Focus()
        Salva()
    End Sub

    ''' <summary>
    ''' Writes the header and then the price lists. Customer and payment are checked only by their
    ''' Text, but the values stored are the Tags set by the lookups and Leave handlers.
    ''' </summary>
    Private Sub Salva()
        Dim objSql As New clsSqlDB
        Dim objSql_Riga As New clsSqlDB
        Dim newIDTemp As String = String.Empty
        Dim sDataInserimento As String = String.Empty

        ' From here on, a runtime error stops the save and is reported.
        On Error GoTo ErroreSalva

        If txtCliente.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Cliente' è vuoto. ", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf txtPagamento.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Pagamento' è vuoto. ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' A date that does not parse is sent as an empty string; a valid one is turned into a Date
        ' and back into text in the current culture before it reaches the helper.
        If IsDate(txtData.Text) = True Then
            sDataInserimento = CDate(txtData.Text)
        Else
            sDataInserimento = String.Empty
        End If

        ' A number is generated only while txtNumero is empty, from getProgressivoTabella for the
        ' year in txtAnno, so an offer that already shows a number keeps it on update.
        If txtNumero.Text = vbNullString Then
            ' Genero il progressivo
            txtNumero.Text = getProgressivoTabella(txtAnno.Text, "Offerte", "numero")
        End If

        With objSql
            .MySqlConnection = connDB
            .sqlTable = "Offerte"

            ' Imposto i capi 
            .sqlSetField("Anno", txtAnno.Text, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Numero", txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Data", sDataInserimento, clsSqlDB.sqlTipoDati.DataOra)
            .sqlSetField("Id_cli", txtCliente.Tag, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("id_pag", txtPagamento.Tag, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
            ' Flag is written as "A" on both insert and update, so every save sets it.
            .sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)

            ' An empty id means the offer has never been stored, so it is inserted; otherwise the
            ' existing row is updated by its id.
            If txtId_sys.Text = vbNullString Then
                ' Eseguo INSERT
                .sqlInsert()
            Else
                ' Eseguo UPDATE
                .sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                .sqlUpdate()
            End If

            ' Controllo Errori
            If .sqlErrorNumber <> 0 Then
                ' On a database error only this message is shown; the id, the price lists and the
                ' print prompt are updated only on success.
                MsgBox(.sqlErrorDescription, MsgBoxStyle.Critical)
            Else
                ' Imposto ID visualizzato
                txtId_sys.Text = .sqlID

                ' SALVATAGGIO LISTINI CLIENTI
                AggiornaListiniClienti()

                ' With no partnumber rows only a plain confirmation appears; otherwise the user
                ' may print at once, which runs the same handler as the print button.
                If devGridListaPartnumberView.RowCount < 1 Then
                    MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information)
                Else
                    If MsgBox("Offerta " & txtNumero.Text & " del " & txtData.Text & " salvata con successo." & vbCrLf & vbCrLf & "Vuoi stampare il documento?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Call btnStampa_ItemClick(Nothing, Nothing)
                    End If
                End If
                objSql = Nothing
            End If

        End With
        ' Leaving here keeps the success path from falling into the error handler below.
        Exit Sub

' Reached for any runtime error after the On Error line, including ones raised inside
' AggiornaListiniClienti or the print call, so the header may already be stored when this message
' appears.
ErroreSalva:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Pushes the price of each ticked partnumber row into the customer's price list through
    ''' AggiornaListinoClienti. Unticked rows are skipped, and an unset tick reads as Nothing, which
    ''' the If treats as False.
    ''' </summary>
    Private Sub AggiornaListiniClienti()
        Dim objSql As New clsSqlDB
        Dim id_cli As Long = 0
        Dim prezzo As Decimal = 0

        ' Commits a cell still being edited, so a price typed just before saving is in the row and
        ' is the one read here.
        devGridListaPartnumberView.CloseEditor()
        devGridListaPartnumberView.UpdateCurrentRow()

        For t As Integer = 0 To devGridListaPartnumberView.RowCount - 1
            If devGridListaPartnumberView.GetRowCellValue(t, "AggiornaListino") Then
                ' Free rows carry id_par 0 and are passed on with that value when ticked.
                Dim idPar As Long = Val(devGridListaPartnumberView.GetRowCellValue(t, "id_par").ToString)
                id_cli = Val(txtCliente.Tag)
                ' The price passes through text and is converted back to Decimal in the current
                ' culture; it is the stored cell value, not its C2 display, that is sent.
                prezzo = CStr(devGridListaPartnumberView.GetRowCellValue(t, "Prezzo").ToString)

                ' Salvataggio
                AggiornaListinoClienti(idPar, id_cli, prezzo)
                id_cli = 0
                prezzo = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the offer whose id is in txtId_sys. Under On Error Resume Next a failing step is
    ''' skipped instead of stopping the load. When no row matches, the header keeps what it showed,
    ''' but both grids are still reloaded for that id, so an unknown id leaves them empty.
    ''' </summary>
    Public Sub Compila()
        Dim objCommand As New MySqlCommand
        Dim objDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim sSql As String = String.Empty
        On Error Resume Next

        objCommand.Connection = connDB

        ' Val turns a blank or non-numeric id into 0, which the filter then looks up.
        objCommand.CommandText = "SELECT * FROM Offerte  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"

        objDataReader = objCommand.ExecuteReader


        If objDataReader.Read() Then

            ' The form is cleared only once a row is found, so a missing id does not wipe what is
            ' on screen.
            PulisciForm()

            txtId_sys.Text = objDataReader("Id_sys").ToString()
            ' txtCodice mirrors the id; the delete confirmation shows it.
            txtCodice.Text = objDataReader("Id_sys").ToString()
            txtAnno.Text = objDataReader("Anno").ToString()
            txtNumero.Text = objDataReader("Numero").ToString()
            ' The stored date is shown as a short date in the current culture, which
            ' txtData_Validated and Salva later parse back.
            txtData.Text = FormatDateTime(CDate(objDataReader("Data").ToString()), DateFormat.ShortDate)

            'TESTATA 
            txtCliente.Tag = objDataReader("id_cli").ToString()
            ' Text and Tag both start from the stored id, and the description fields are filled
            ' from Clienti and tipo_pagamento by that id.
            txtCliente.Text = objDataReader("id_cli").ToString()
            getRecord("Clienti", "id_sys", txtCliente.Tag, "Ragione", txtClienteDescrizione.Text)
            txtPagamento.Tag = objDataReader("Id_pag").ToString()
            txtPagamento.Text = objDataReader("Id_pag").ToString()
            getRecord("tipo_pagamento", "id_sys", txtPagamento.Tag, "Descrizione", txtPagamentoDescrizione.Text)
            txtNote.Text = objDataReader("Note").ToString()


        End If

        txtAnno.Focus()

        ' MySQL connections allow one open reader at a time, so the reader must be closed before
        ' anything else runs a command on connDB.
        objDataReader.Close()
        objCommand.Dispose()

        ' Both grids filter on txtId_sys, so they must run after the header has set it.
        CompilaGridListaCondizioni()
        CompilaGridPartNumber()
    End Sub

    ''' <summary>
    ''' Rebinds the conditions grid for the current offer on a private connection. Each row joins a
    ''' link in Offerte_condizioni to its entry in condizioni_offerta: id_sys and Codice are the
    ''' condition's id, id_sys_off is the link row's id and id_con repeats the condition. There is
    ''' no Catch, so an exception reaches the caller once the Finally has restored the cursor and
    ''' released the connection.
    ''' </summary>
    Public Sub CompilaGridListaCondizioni()
        Dim objConn As New MySqlConnection
        Dim da As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim sSql As String = String.Empty
        Me.Cursor = Cursors.WaitCursor

        objConn.ConnectionString = m_ConnectionString

        Try
        objConn.Open()

        sSql = " SELECT condizioni_offerta.id_sys, " & _
               "condizioni_offerta.id_sys AS Codice, " & _
               "condizioni_offerta.Descrizione, " & _
               "Offerte_condizioni.id_sys AS id_sys_off, " & _
               "Offerte_condizioni.id_con " & _
               "FROM Offerte_condizioni, condizioni_offerta " & _
               " WHERE Offerte_condizioni.id_con=condizioni_offerta.id_sys AND Offerte_condizioni.id_off=" & Val(txtId_sys.Text) & _
               " ORDER BY Offerte_condizioni.id_sys"
        da = New MySqlDataAdapter(sSql, objConn)
        da.Fill(ds, "Table")

        devGridListaCondizioni.DataSource = ds.Tables("Table")

        ' COLONNE NASCOSTE 
        devGridListaCondizioniView.Columns("id_sys").Visible = False
        ' The hidden condition id is what the duplicate check in barAttestatiAggiungi_ItemClick
        ' compares, and the hidden id_sys_off is what barAttestatiElimina_ItemClick deletes.
        devGridListaCondizioniView.Columns("id_sys_off").Visible = False
        devGridListaCondizioniView.Columns("id_con").Visible = False

        ' IMPOSTO AUTOWIDTH, TEXT FORMAT ed EDITABILITA'
        devGridListaCondizioniView.Columns("Codice").OptionsColumn.AllowEdit = False
        devGridListaCondizioniView.Columns("Descrizione").OptionsColumn.AllowEdit = False
        devGridListaCondizioniView.Columns("Codice").Width = 90
        devGridListaCondizioniView.Columns("Codice").OptionsColumn.FixedWidth = True
        devGridListaCondizioniView.Columns("Codice").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Near

        da.Dispose()
        ds.Dispose()
        objConn.Dispose()

        Finally
            objConn.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the partnumber grid to the offer's Offerte_Partnumber rows, then fills in display
    ''' values row by row. A row with id_par 0 is a free entry and keeps its typed code and
    ''' description, while any other row gets them from the Partnumber catalog. Every row is then
    ''' ticked for price-list update. Exceptions reach the caller after the Finally restores the
    ''' cursor.
    ''' </summary>
    Public Sub CompilaGridPartNumber()
        Dim objConn As New MySqlConnection
        Dim da As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim sSql As String = String.Empty
        Dim tmp_Id_par As Long = 0
        Dim tmp_codice As String = String.Empty
        Dim tmp_descrizione As String = String.Empty
        Dim tmpI As Long = 0

        Me.Cursor = Cursors.WaitCursor

        objConn.ConnectionString = m_ConnectionString
        Try
        objConn.Open()

        ' non leggo piu i partnumber dalla tabella condizioni_offerta ma da Offerte_Partnumber
        sSql = "SELECT " &
        "id_sys, " &
        "id_par, " &
        "'' AS ID, " &
        "codice_par_new AS CodicePN, " &
        "desc_par_new AS Descrizione, " &
        "Quantita, " &
        "Prezzo, " &
        "Data, " &
        "Offerte_Partnumber.rif_cliente, " &
        "Offerte_Partnumber.rif_data " &
        "FROM Offerte_Partnumber" &
        " WHERE id_off=" & Val(txtId_sys.Text)

        ' The query returns an empty ID column for the loop below to fill, and renames the typed
        ' code and description so catalog and free rows share the same display columns.
        da = New MySqlDataAdapter(sSql, objConn)
        da.Fill(ds, "Table")

        devGridListaPartnumber.DataSource = Nothing
        devGridListaPartnumber.DataSource = ds.Tables("Table")

        da.Dispose()
        ds.Dispose()
        objConn.Dispose()

        With devGridListaPartnumberView

            ' The tick column is not in the query, so it is added as an unbound Boolean column
            ' only when the view lacks it; later reloads reuse the column and its editor, and
            ' unset values show as unchecked.
            If .Columns("AggiornaListino") Is Nothing Then
                checkEdit = New RepositoryItemCheckEdit()
                checkEdit.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
                checkEdit.ValueChecked = True
                checkEdit.ValueUnchecked = False

                'al valore nullo metto "unchecked" di default
                devGridListaPartnumberView.Columns.AddVisible("AggiornaListino", "Aggiorna Listino").UnboundType = DevExpress.Data.UnboundColumnType.Boolean
                .Columns("AggiornaListino").ColumnEdit = checkEdit
                .Columns("AggiornaListino").VisibleIndex = 0
            End If

            ' COLONNE NASCOSTE 
            .Columns("ID").Visible = False
            .Columns("id_sys").Visible = False
            .Columns("id_par").Visible = False

            ' IMPOSTO AUTOWIDTH, TEXT FORMAT ed EDITABILITA'
            .Columns("CodicePN").OptionsColumn.AllowEdit = False
            ' Code and description are read-only; quantity, price, date and rif_data are the
            ' editable cells, and CellValueChanged saves each edit.
            .Columns("Descrizione").OptionsColumn.AllowEdit = False

            .Columns("Quantita").OptionsColumn.AllowEdit = True
            .Columns("Quantita").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

            .Columns("Prezzo").OptionsColumn.AllowEdit = True
            .Columns("Prezzo").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            .Columns("Prezzo").DisplayFormat.FormatString = "C2"

            .Columns("Data").OptionsColumn.AllowEdit = True
            .Columns("Data").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            .Columns("Data").DisplayFormat.FormatString = "d"

            ' rif_cliente, captioned "Dicitura Lavorazione", cannot be typed in the grid;
            ' barPartnumberAggiorna_ItemClick is where it is set.
            .Columns("rif_cliente").OptionsColumn.AllowEdit = False
            .Columns("rif_data").OptionsColumn.AllowEdit = True
            .Columns("rif_data").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            .Columns("rif_data").DisplayFormat.FormatString = "d"

            ' ciclo righe della griglia: ogni riga corrisponde ad un partnumber presente una condizione - all'interno di Offerte_Partnumber
            ' non leggo piu dalla tabella Offerte_condizioni
            For tmpI = 0 To devGridListaPartnumberView.RowCount - 1
                ' leggo l'id del partnumber selezionato
                tmp_Id_par = devGridListaPartnumberView.GetDataRow(tmpI)("id_par").ToString  'valore "0" se inserimento partnumber libero
                'leggo i dati del partnumber
                If tmp_Id_par = 0 Then
                    ' leggo i dati dalle colonne codice_par_new, desc_par_new 
                    devGridListaPartnumberView.GetDataRow(tmpI)("ID") = "-"
                Else
                    ' leggo i dati partendo dalla tabella anagrafica partnumber
                    getRecord("Partnumber", "id_sys", tmp_Id_par, "codice", tmp_codice)
                    ' Catalog rows get their code and description written into the bound DataTable
                    ' in memory, so the grid shows the catalog text; Offerte_Partnumber itself is
                    ' not written here.
                    devGridListaPartnumberView.GetDataRow(tmpI)("CodicePN") = tmp_codice
                    getRecord("Partnumber", "id_sys", tmp_Id_par, "descrizione", tmp_descrizione)
                    devGridListaPartnumberView.GetDataRow(tmpI)("Descrizione") = tmp_descrizione
                End If
                ' aggiorno listino di default
                devGridListaPartnumberView.SetRowCellValue(tmpI, "AggiornaListino", True)
            Next

            ' CAPTION
            .Columns("CodicePN").Caption = "Codice Partnumber"
            .Columns("Descrizione").Caption = "Descrizione Partnumber"
            .Columns("rif_cliente").Caption = "Dicitura Lavorazione"
            .Columns("rif_data").Caption = "Data Riferimento"

            ' IMPOSTO AUTOWIDTH, TEXT FORMAT ed EDITABILITA'
            .Columns("AggiornaListino").OptionsColumn.FixedWidth = True
            .Columns("AggiornaListino").Width = 90
            .Columns("Quantita").OptionsColumn.FixedWidth = True
            .Columns("Prezzo").OptionsColumn.FixedWidth = True
            .Columns("Data").OptionsColumn.FixedWidth = True
            .Columns("Data").Width = 90
            .Columns("rif_data").Width = 100
            .Columns("rif_data").OptionsColumn.FixedWidth = True


        End With

        Finally
            objConn.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare un documento per poterlo eliminare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, eliminare il record selezionato con il codice=" & txtCodice.Text & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            ' The offer is deactivated, not deleted. Its id is dropped, so clearing through
            ' btnNuovo_ItemClick passes the empty-list check and only asks its own confirmation.
            recordDeactivate(connDB, "Offerte", "id_sys", txtId_sys.Text, False)
            txtId_sys.Text = String.Empty
            btnNuovo_ItemClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Right-click on devGridListaPartnumber, the grid this handler serves, opens its context menu
    ''' at the mouse pointer.
    ''' </summary>
    Private Sub devGridListaControlli_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles devGridListaPartnumber.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            popUpMenuPartnumber.ShowPopup(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Right-click on devGridListaCondizioni opens the conditions menu the same way.
    ''' </summary>
    Private Sub devGridAttestatiClienti_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles devGridListaCondizioni.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            popMenuCondizioni.ShowPopup(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Adds a condition to the offer, which must already be saved because link rows need its id. A
    ''' condition whose id already appears in the grid is refused; otherwise a link row is inserted
    ''' with posizione equal to the current row count, so the first link gets 0, the second 1, and
    ''' the grid is reloaded.
    ''' </summary>
    Private Sub barAttestatiAggiungi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAttestatiAggiungi.ItemClick
        Dim dr_selected As DataRow = Nothing

        ' Controllo se è già stato selezionato quel record nella colonna/campo corrispondente
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Offerta", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Controllo le condizioni 
        With frmSceltaDati
            .m_TipoRicerca = "COF"
            If (.ShowDialog()) = Windows.Forms.DialogResult.OK Then
                ' Leggo DataRow
                dr_selected = .m_DataRowSelect

                ' Controllo doppioni (lo cerco all'interno delle righe)
                For i As Integer = 0 To devGridListaCondizioniView.RowCount - 1
                    If devGridListaCondizioniView.GetDataRow(i)("id_sys").ToString = dr_selected("id_sys").ToString Then
                        ' Trovato doppione
                        MsgBox("Attenzione, Condizione Offerta già inserito nella lista.", MsgBoxStyle.Exclamation)
                        devGridListaCondizioniView.Focus()
                        Exit Sub
                    End If
                Next

                ' Inserisco
                Dim objSql As New clsSqlDB
                With objSql
                    .MySqlConnection = connDB
                    .sqlTable = "Offerte_condizioni"
                    .sqlSetField("id_con", dr_selected("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
                    .sqlSetField("id_off", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                    .sqlSetField("posizione", devGridListaCondizioniView.RowCount, clsSqlDB.sqlTipoDati.Numerico)

                    ' Eseguo INSERT
                    .sqlInsert()
                    ' Controllo Errori
                    If .sqlErrorNumber <> 0 Then
                        MsgBox(.sqlErrorDescription, MsgBoxStyle.Critical)
                        Exit Sub
                    Else
                        objSql = Nothing
                        CompilaGridListaCondizioni()
                    End If
                End With
            End If
        End With
        frmSceltaDati.Dispose()

    End Sub

    ''' <summary>
    ''' Adds a catalog partnumber to the saved offer. Unlike conditions, a partnumber already in the
    ''' list is only announced: the loop stops at the first match and the row is still inserted, so
    ''' the same partnumber can sit on several rows.
    ''' </summary>
    Private Sub barPartnumberInserisci_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPartnumberInserisci.ItemClick
        Dim dr_selected As DataRow = Nothing

        ' Controllo se è già stato selezionato quel record nella colonna/campo corrispondente 
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Offerta", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        ' Controllo i partnumber 
        With frmSceltaDati
            .m_TipoRicerca = "PNO"
            If (.ShowDialog()) = Windows.Forms.DialogResult.OK Then
                ' Leggo DataRow
                dr_selected = .m_DataRowSelect

                For i As Integer = 0 To devGridListaPartnumberView.RowCount - 1
                    If devGridListaPartnumberView.GetDataRow(i)("id_par").ToString = dr_selected("id_sys").ToString Then
                        ' Trovato doppione
                        MsgBox("Attenzione, il Partnumber verrà  reinserito nella lista.", MsgBoxStyle.Exclamation)
                        Exit For
                    End If
                Next


                ' Creo oggetto
                Dim objSql As New clsSqlDB

                With objSql
                    .MySqlConnection = connDB
                    .sqlTable = "offerte_partnumber"
                    .sqlSetField("id_off", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                    .sqlSetField("id_par", dr_selected("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
                    ' New rows start with an empty rif_cliente, rif_data 1900-01-01, quantity 0
                    ' and today's date; the code and description fields stay empty because catalog
                    ' rows take theirs from Partnumber when the grid loads.
                    .sqlSetField("rif_cliente", "", clsSqlDB.sqlTipoDati.Testo)
                    .sqlSetField("rif_data", "1900-01-01", clsSqlDB.sqlTipoDati.DataOra)
                    .sqlSetField("quantita", "0", clsSqlDB.sqlTipoDati.Numerico)
                    ' The starting price comes from getPrezzoPartnumberCliente for this partnumber
                    ' and the offer's customer; Val of an empty customer Tag gives 0.
                    .sqlSetField("prezzo", getPrezzoPartnumberCliente(Val(dr_selected("id_sys").ToString), Val(txtCliente.Tag), -1), clsSqlDB.sqlTipoDati.Numerico)
                    .sqlSetField("data", Today, clsSqlDB.sqlTipoDati.DataOra)
                    .sqlSetField("codice_par_new", "", clsSqlDB.sqlTipoDati.Testo)
                    .sqlSetField("desc_par_new", "", clsSqlDB.sqlTipoDati.Testo)

                    ' Eseguo INSERT
                    .sqlInsert()
                    ' Controllo Errori
                    If .sqlErrorNumber <> 0 Then
                        MsgBox(.sqlErrorDescription, MsgBoxStyle.Critical)
                        Exit Sub
                    Else
                        objSql = Nothing
                        CompilaGridPartNumber()
                    End If
                End With
            End If
        End With
        frmSceltaDati.Dispose()
    End Sub

    ''' <summary>
    ''' Adds a free partnumber outside the catalog, stored with id_par 0, the typed code and
    ''' description, and quantity and price 0. An empty code, which is also what InputBox returns on
    ''' Cancel, stops here, while an empty description is accepted.
    ''' </summary>
    Private Sub barPartnumberAggiungi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPartnumberAggiungi.ItemClick
        Dim tempCodice As String = String.Empty
        Dim tempDescrizione As String = String.Empty

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Offerta", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        tempCodice = InputBox("Inserire Codice Partnumber", "Inserimento Nuovo Partnumber")
        If tempCodice <> String.Empty Then
            tempDescrizione = InputBox("Inserire Descrizione Partnumber", "Inserimento Nuovo Partnumber")
            ' INSERIMENTO PARTNUMBER LIBERO 
            Dim objSql As New clsSqlDB
            With objSql
                .MySqlConnection = connDB
                .sqlTable = "offerte_partnumber"
                .sqlSetField("id_off", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                .sqlSetField("id_par", "0", clsSqlDB.sqlTipoDati.Numerico)
                .sqlSetField("rif_cliente", "", clsSqlDB.sqlTipoDati.Testo)
                .sqlSetField("rif_data", "1900-01-01", clsSqlDB.sqlTipoDati.DataOra)
                .sqlSetField("quantita", "0", clsSqlDB.sqlTipoDati.Numerico)
                .sqlSetField("prezzo", "0", clsSqlDB.sqlTipoDati.Numerico)
                .sqlSetField("data", Today, clsSqlDB.sqlTipoDati.DataOra)
                .sqlSetField("codice_par_new", tempCodice, clsSqlDB.sqlTipoDati.Testo)
                .sqlSetField("desc_par_new", tempDescrizione, clsSqlDB.sqlTipoDati.Testo)

                'eseguo insert
                .sqlInsert()
                ' eccezzione
                If .sqlErrorNumber <> 0 Then
                    MsgBox(.sqlErrorDescription, MsgBoxStyle.Critical)
                    Exit Sub
                Else
                    objSql = Nothing
                    CompilaGridPartNumber()
                End If
            End With


        End If

    End Sub

    
    ''' <summary>
    ''' Double-clicking either grid runs the same search-and-add as its context menu, including the
    ''' check that the offer is saved.
    ''' </summary>
    Private Sub devGridListaPartnumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles devGridListaPartnumber.DoubleClick
        barPartnumberInserisci_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub devGridListaCondizioni_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles devGridListaCondizioni.DoubleClick
        barAttestatiAggiungi_ItemClick(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Sets rif_cliente on the selected partnumber row from a description picked in the search
    ''' dialog, writing it by the row's Offerte_Partnumber id and then reloading the grid.
    ''' </summary>
    Private Sub barPartnumberAggiorna_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPartnumberAggiorna.ItemClick
        Dim dr_selected As DataRow = Nothing
        Dim id_sys_off_par As Long = 0

        ' Controllo se è già stato selezionato quel record nella colonna/campo corrispondente
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Offerta", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'controllo righe 
        If devGridListaPartnumberView.GetSelectedRows().Length = 0 Then
            MsgBox("Attenzione, Id della riga selezionata non presente in Tabella", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only the first selected row is used; its id_sys is the Offerte_Partnumber row id, and 0
        ' means there is no stored row to change.
        id_sys_off_par = devGridListaPartnumberView.GetRowCellValue(devGridListaPartnumberView.GetSelectedRows(0), "id_sys")
        If id_sys_off_par = 0 Then
            MsgBox("Attenzione, Id della riga selezionata non presente in Tabella", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Controllo le descrizioni
        With frmSceltaDati
            .m_TipoRicerca = "DOF"
            If (.ShowDialog()) = Windows.Forms.DialogResult.OK Then
                ' Leggo DataRow
                dr_selected = .m_DataRowSelect

                setRecord("Offerte_Partnumber", "id_sys", id_sys_off_par, "rif_cliente", dr_selected("Descrizione"))

                'Aggiorno la Tabella
                CompilaGridPartNumber()
            End If
        End With
        frmSceltaDati.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes the selected Offerte_Partnumber row after confirmation and reloads only when
    ''' recordDelete returns True. Under On Error Resume Next, with no row selected the read of
    ''' GetSelectedRows(0) fails and is skipped, so id_componente stays 0 and the "not present"
    ''' message appears.
    ''' </summary>
    Private Sub barPartnumberElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPartnumberElimina.ItemClick
        Dim id_componente As Long = 0

        On Error Resume Next
        ' Controllo se è già stato selezionato quel record nella colonna/campo corrispondente
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Offerta", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        id_componente = devGridListaPartnumberView.GetRowCellValue(devGridListaPartnumberView.GetSelectedRows(0), "id_sys")
        If id_componente = 0 Then
            MsgBox("Attenzione, Id della riga selezionata non presente in Tabella", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            If MsgBox("Attenzione, eliminare il Partnumber selezionato ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            Else
                If recordDelete(connDB, "Offerte_Partnumber", "id_sys", id_componente, False) = True Then
                    CompilaGridPartNumber()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same flow for conditions, but the id used is id_sys_off, the Offerte_condizioni link row, so
    ''' only the offer's link is removed and the condition itself stays in condizioni_offerta.
    ''' </summary>
    Private Sub barAttestatiElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAttestatiElimina.ItemClick
        Dim id_componente As Long = 0
        On Error Resume Next
        ' Controllo se è già stato selezionato quel record nella colonna/campo corrispondente
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Offerta", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        id_componente = devGridListaCondizioniView.GetRowCellValue(devGridListaCondizioniView.GetSelectedRows(0), "id_sys_off")
        If id_componente = 0 Then
            MsgBox("Attenzione, Id della riga selezionata non presente in Tabella", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            If MsgBox("Attenzione, eliminare la Condizione selezionata ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            Else
                If recordDelete(connDB, "Offerte_condizioni", "id_sys", id_componente, False) = True Then
                    CompilaGridListaCondizioni()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Supplies and stores AggiornaListino values for the unbound column: reads come from _RowCache
    ''' for the row's data object, which is keyed on id_sys, and writes go back into it. The ticks
    ''' set during load and by the user therefore live only here, and AggiornaListiniClienti reads
    ''' them through the view.
    ''' </summary>
    Private Sub devGridListaPartnumberView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As CustomColumnDataEventArgs) Handles devGridListaPartnumberView.CustomUnboundColumnData
        ' *** GET *** 
        If e.IsGetData Then
            e.Value = _RowCache.GetValue(e.Row)
        End If
        ' *** SET *** 
        If e.IsSetData Then
            ' Set value to the cache
            _RowCache.SetValue(e.Row, e.Value)
        End If
    End Sub

    ''' <summary>
    ''' Saves the edited partnumber row to Offerte_Partnumber at once. All four editable values are
    ''' written together: the edited column's value comes from e.Value and the others from the row.
    ''' A failed write shows the database message, and the grid keeps the edited value.
    ''' </summary>
    Private Sub devGridListaPartnumberView_CellValueChanged(ByVal sender As Object, ByVal e As CellValueChangedEventArgs) Handles devGridListaPartnumberView.CellValueChanged
        Dim objSql As New clsSqlDB
        Dim tmp_id_sys_part As Long = 0
        Dim prezzo As Decimal = 0
        Dim quantita As Long = 0
        Dim data As Date = Today
        ' rif_data starts at the same 1900 placeholder that the insert handlers store.
        Dim rif_data As Date = CDate("01/01/1900")


        ' This is the row's own Offerte_Partnumber id, the key of the update, not the partnumber's
        ' id_par.
        tmp_id_sys_part = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "id_sys")
        ' leggo l'id 

        ' estraggo e assegno dati di interesse
        Select Case e.Column.Name
            ' Cases match the column's Name, not its field name; a column that matches none of
            ' them, such as the AggiornaListino tick, takes Case Else and writes the row's current
            ' values back.
            Case "colPrezzo"
                prezzo = CDec(e.Value)
                quantita = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Quantita")
                data = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Data")
                rif_data = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "rif_data")
            Case "colQuantita"
                prezzo = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Prezzo")
                quantita = CLng(e.Value)
                data = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Data")
                rif_data = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "rif_data")
            Case "colData"
                prezzo = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Prezzo")
                quantita = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Quantita")
                data = CDate(e.Value)
                rif_data = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "rif_data")
            Case "rif_data"
                prezzo = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Prezzo")
                quantita = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Quantita")
                data = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Data")
                rif_data = CDate(e.Value)
            Case Else
                prezzo = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Prezzo")
                quantita = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Quantita")
                data = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "Data")
                rif_data = devGridListaPartnumberView.GetRowCellValue(e.RowHandle, "rif_data")
        End Select
        ' scrivo su db
        With objSql
            .MySqlConnection = connDB
            .sqlTable = "Offerte_Partnumber"
            .sqlSetField("Quantita", quantita, clsSqlDB.sqlTipoDati.Numerico)
            ' FormatNumber rounds the price to two decimals as text with the current culture's
            ' separators, so 7.5 becomes 7.50 written with the local decimal mark.
            .sqlSetField("Prezzo", FormatNumber(prezzo, 2), clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Data", data, clsSqlDB.sqlTipoDati.DataOra)
            .sqlSetField("rif_data", rif_data, clsSqlDB.sqlTipoDati.DataOra)
            .sqlSetWhere("Id_sys", tmp_id_sys_part, clsSqlDB.sqlTipoDati.Numerico)
            .sqlUpdate()

            ' Controllo Errori
            If .sqlErrorNumber <> 0 Then
                MsgBox(.sqlErrorDescription, MsgBoxStyle.Critical)
                Exit Sub
            Else
                objSql = Nothing

            End If
        End With

    End Sub

    ''' <summary>
    ''' A saved offer cannot be closed with an empty partnumber list; the close is cancelled until a
    ''' row is added or the offer is deleted, which empties txtId_sys. An unsaved form closes
    ''' freely.
    ''' </summary>
    Private Sub frmClientiOfferte_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If (devGridListaPartnumberView.RowCount < 1) And (txtId_sys.Text <> String.Empty) Then
            MsgBox("Attenzione, lista partnumber vuota. Associare almeno un partnumber oppure eliminare l'ordine corrente", MsgBoxStyle.Exclamation)
            e.Cancel = True
        End If

        
    End Sub

    ''' <summary>
    ''' Val turns an unsaved form's empty id into 0 before the report call.
    ''' </summary>
    Private Sub btnStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        ReportClientiOfferta(Val(txtId_sys.Text), False)
    End Sub

    ''' <summary>
    ''' Resolves a typed customer code, but only when the field was changed. A numeric code found in
    ''' Clienti sets the Tag and loads the customer's payment, with the payment Tag copied from the
    ''' resulting text as in the search button. A code that is not found, or not numeric, opens the
    ''' customer search. Clearing the field clears the customer, and focus then moves to the payment
    ''' field.
    ''' </summary>
    Private Sub txtCliente_Leave(sender As Object, e As System.EventArgs) Handles txtCliente.Leave
       
        If txtCliente.IsModified = True Then
            If txtCliente.Text <> String.Empty Then
                If IsNumeric(txtCliente.Text) Then
                    If getRecord("Clienti", "id_sys", txtCliente.Text, "Ragione", txtClienteDescrizione.Text) Then
                        txtCliente.Tag = txtCliente.Text

                        getClientePagamento(txtCliente.Tag, txtPagamento.Text, txtPagamentoDescrizione.Text)
                        txtPagamento.Tag = txtPagamento.Text
                    Else
                        btnClienteRicerca_Click(Nothing, Nothing)
                    End If
                Else
                    btnClienteRicerca_Click(Nothing, Nothing)
                End If
            Else
                txtCliente.Tag = String.Empty
                txtCliente.Text = String.Empty
                txtClienteDescrizione.Text = String.Empty
            End If

            txtPagamento.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same resolution for the payment code against tipo_pagamento, with no follow-up lookup; focus
    ''' then moves to the notes.
    ''' </summary>
    Private Sub txtPagamento_Leave(sender As Object, e As System.EventArgs) Handles txtPagamento.Leave
        If txtPagamento.IsModified = True Then
            If txtPagamento.Text <> String.Empty Then
                If IsNumeric(txtPagamento.Text) Then
                    If getRecord("tipo_pagamento", "id_sys", txtPagamento.Text, "Descrizione", txtPagamentoDescrizione.Text) Then
                        txtPagamento.Tag = txtPagamento.Text

                    Else
                        btnPagamentoRicerca_Click(Nothing, Nothing)
                    End If
                Else
                    btnPagamentoRicerca_Click(Nothing, Nothing)
                End If
            Else
                txtPagamento.Tag = String.Empty
                txtPagamento.Text = String.Empty
                txtPagamentoDescrizione.Text = String.Empty
            End If


            txtNote.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps Anno in line with the typed date: a date in a later year switches txtAnno to that
    ''' year, which is also the year Salva uses when it generates a new number. Text that does not
    ''' parse leaves Anno unchanged.
    ''' </summary>
    Private Sub txtData_Validated(sender As Object, e As System.EventArgs) Handles txtData.Validated
        If IsDate(txtData.Text) Then
            txtAnno.Text = Year(CDate(txtData.Text))
        End If
    End Sub

    
End Class
