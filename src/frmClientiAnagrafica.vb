' Edits one customer record in the Clienti table. Compila loads a row by id into the controls,
' Salva validates them and writes them back as an insert or an update, and CompilaGridPartnumber
' shows the customer's part prices in an editable grid. Activated sets the combo defaults once
' and, when a caller has set m_ID_Select, loads that customer. The city, VAT, payment and wording
' lookups all use frmSceltaDati as a modal picker, and the Leave handlers resolve a typed code or
' fall back to that picker. The Tag of each code box holds the id that Salva stores, which is kept
' separate from the displayed Text.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils

Public Class frmClientiAnagrafica

    ''' <summary>
    ''' Public so a caller can set the customer id before activating the form. Activated uses it
    ''' once and then resets it to 0, so that later activations do not reload the record and
    ''' overwrite edits.
    ''' </summary>
    Public m_ID_Select As Long = 0

    ''' <summary>
    ''' Activated also fires when a modal picker closes. This flag limits the combo defaults to the
    ''' first activation, so values the user has chosen are not reset.
    ''' </summary>
    Private m_DefaultsSet As Boolean = False

    Private Sub frmClientiAnagrafica_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If Not m_DefaultsSet Then
            cmbNazione.SelectedIndex = 0
            ' Index 1 is the index Compila selects when the stored flag is not 1, so these
            ' defaults match a record whose flags are 0.
            cmbDisattivo.SelectedIndex = 1
            cmbOrdineObbligatorio.SelectedIndex = 1
            cmbDisattivaSpedizione.SelectedIndex = 1
            m_DefaultsSet = True
        End If

        ' Compila reads the id from txtId_sys, so the id must be written there before the call.
        If m_ID_Select > 0 Then
            txtId_sys.Text = CStr(m_ID_Select)
            Compila()
            m_ID_Select = 0
        End If
        txtRagioneSociale.Focus()
    End Sub

    ''' <summary>
    ''' F2 first moves focus to txtCodice so that the field being edited runs its Leave or
    ''' Validating handler (code lookup, CAP check) before Salva reads the controls.
    ''' </summary>
    Private Sub frmClientiAnagrafica_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            txtCodice.Focus()
            Call Salva()
        End If

        ' Val of an empty id gives 0, which is the value the all-customers print button passes, so
        ' Alt+F12 with no record loaded behaves like that button but with True.
        If e.Alt And e.KeyCode = Keys.F12 Then
            Call ReportClientiListini(CInt(Val(txtId_sys.Text)), True)
        End If
    End Sub

    ''' <summary>
    ''' The picker returns the chosen row in m_DataRowSelect, and its cap, comune and provincia
    ''' columns fill the three address fields. Cancelling leaves them unchanged.
    ''' </summary>
    Private Sub btnRicercaComune_Click(sender As System.Object, e As System.EventArgs) Handles btnRicercaCitta.Click
        Dim dataRowComune As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "COM"

        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            dataRowComune = frmSceltaDati.m_DataRowSelect
            txtCap.Text = dataRowComune.Item("cap").ToString
            txtCitta.Text = dataRowComune.Item("comune").ToString
            txtProvincia.Text = dataRowComune.Item("provincia").ToString
        End If

        ' Disposing the default instance makes the next reference to frmSceltaDati build a fresh
        ' form, so no search type or selection carries over between lookups.
        frmSceltaDati.Dispose()

        txtRagioneSociale.Focus()

    End Sub

    ''' <summary>
    ''' Id_sys goes into both Text and Tag, because Salva stores the Tag as Id_Iva and the Text is
    ''' only what the user sees and edits.
    ''' </summary>
    Private Sub btnIvaRicerca_Click(sender As System.Object, e As System.EventArgs) Handles btnIvaRicerca.Click
        Dim dataRowIva As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "IVA"

        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            dataRowIva = frmSceltaDati.m_DataRowSelect
            txtIvaCodice.Text = dataRowIva.Item("Id_sys").ToString
            txtIvaCodice.Tag = dataRowIva.Item("Id_sys").ToString
            txtIvaDescrizione.Text = dataRowIva.Item("Descrizione").ToString
        End If

        frmSceltaDati.Dispose()

        txtIvaDescrizione.Focus()

    End Sub

    Private Sub btnPagamentoRicerca_Click(sender As System.Object, e As System.EventArgs) Handles btnPagamentoRicerca.Click
        Dim dataRowPagamento As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "TPA"

        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            dataRowPagamento = frmSceltaDati.m_DataRowSelect
            txtPagamentoTipo.Text = dataRowPagamento.Item("Id_sys").ToString
            txtPagamentoTipo.Tag = dataRowPagamento.Item("Id_sys").ToString
            txtPagamentoDescrizione.Text = dataRowPagamento.Item("Descrizione").ToString
        End If

        frmSceltaDati.Dispose()

        txtPagamentoDescrizione.Focus()

    End Sub

    ''' <summary>
    ''' Works like the VAT and payment pickers, but focus then jumps to txtNote, the next field in
    ''' the entry order.
    ''' </summary>
    Private Sub btnRicercaDicitura_Click(sender As System.Object, e As System.EventArgs) Handles btnRicercaDicitura.Click
        Dim dataRowDicitura As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "DFA"

        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            dataRowDicitura = frmSceltaDati.m_DataRowSelect
            txtDicituraCodice.Text = dataRowDicitura.Item("Id_sys").ToString
            txtDicituraCodice.Tag = dataRowDicitura.Item("Id_sys").ToString

            txtDicituraDescrizione.Text = dataRowDicitura.Item("Descrizione").ToString
        End If

        frmSceltaDati.Dispose()

        txtNote.Focus()

    End Sub

    ''' <summary>
    ''' The dialog has only Yes and No, so any answer other than No (that is, Yes) clears the form.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            Me.Text = "Anagrafica Cliente"
            Call PulisciForm()
        End If
    End Sub

    ''' <summary>
    ''' Clearing txtId_sys is what makes the next Salva insert a new row instead of updating. A
    ''' SelectedIndex of -1 on cmbRaggruppaOrdini forces a new choice, because Salva rejects -1.
    ''' </summary>
    Private Sub PulisciForm()
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty

        cmbRaggruppaOrdini.SelectedIndex = -1

        cmbDisattivo.SelectedIndex = 1
        cmbOrdineObbligatorio.SelectedIndex = 1
        cmbDisattivaSpedizione.SelectedIndex = 1

        txtRagioneSociale.Text = String.Empty
        txtCodiceFiscale.Text = String.Empty
        txtPartitaIva.Text = String.Empty
        txtIndirizzo.Text = String.Empty
        txtCap.Text = String.Empty
        txtCitta.Text = String.Empty
        txtProvincia.Text = String.Empty
        cmbNazione.Text = String.Empty
        txtTelefono.Text = String.Empty
        txtFax.Text = String.Empty
        txtEmail.Text = String.Empty
        txtWWW.Text = String.Empty

        txtNote.Text = String.Empty
        txtIvaCodice.Text = String.Empty
        txtIvaDescrizione.Text = String.Empty
        txtPagamentoTipo.Text = String.Empty
        txtPagamentoDescrizione.Text = String.Empty
        txtDicituraCodice.Text = String.Empty
        txtDicituraDescrizione.Text = String.Empty
        txtCodiceDestinatario.Text = String.Empty
        txtCodiceNazione.Text = String.Empty
        txtPec.Text = String.Empty
        txtSedeSociale.Text = String.Empty
        txtLuogoDestinazione.Text = String.Empty
        cmbTipologiaFattura.SelectedIndex = 0

        devGridPartnumber.DataSource = Nothing

        txtRagioneSociale.Focus()
    End Sub

    Private Sub btnSalva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        txtCodice.Focus()
        Call Salva()
    End Sub

    ''' <summary>
    ''' Checks the required fields, fills in defaults for the e-invoicing codes, queues every column
    ''' in clsSqlDB, and then inserts or updates depending on whether an id is present.
    ''' </summary>
    Private Sub Salva()
        Dim sqlSave As New clsSqlDB
        Dim strQuery As String = String.Empty

        ' With Resume Next, a runtime error in any statement moves on to the next one, so the
        ' result is judged only by sqlErrorNumber at the end.
        On Error Resume Next

        If Trim(txtRagioneSociale.Text) = String.Empty Then
            MsgBox("Attenzione, Il campo 'Ragione Sociale' non è presente", MsgBoxStyle.Exclamation)
            txtRagioneSociale.Focus()
            Exit Sub
        End If

        ' Either tax identifier is enough. The check fails only when both are blank after
        ' trimming.
        If Trim(txtPartitaIva.Text) = String.Empty And Trim(txtCodiceFiscale.Text) = String.Empty Then
            MsgBox("Attenzione, inserire o La Partita IVA o il Codice Fiscale !", MsgBoxStyle.Exclamation)
            txtPartitaIva.Focus()
            Exit Sub
        End If

        If cmbRaggruppaOrdini.SelectedIndex = -1 Then
            MsgBox("Attenzione, inserire un valore corretto all voce 'Raggruppa Ordini'!", MsgBoxStyle.Exclamation)
            cmbRaggruppaOrdini.Focus()
            Exit Sub
        End If

        ' Defaults apply only to blank fields. For example, a blank nation code becomes "IT" and a
        ' blank recipient then becomes seven zeros, while a nation code of "DE" with a blank
        ' recipient gets seven X characters.
        If txtCodiceNazione.Text = String.Empty Then txtCodiceNazione.Text = "IT"
        If txtCodiceDestinatario.Text = String.Empty Then
            If txtCodiceNazione.Text = "IT" Then
                txtCodiceDestinatario.Text = "0000000"
            Else
                ' XXXXXXX per non limitare gli inserimenti di destinatari per estero su partite iva anche estere
                txtCodiceDestinatario.Text = "XXXXXXX"
            End If
        End If

        sqlSave.MySqlConnection = connDB
        sqlSave.sqlTable = "Clienti"

        ' The combo index itself is stored, and Compila writes the number straight back into
        ' SelectedIndex, so the order of the combo items defines the stored values.
        Call sqlSave.sqlSetField("Raggruppa_Ordini", cmbRaggruppaOrdini.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)

        Call sqlSave.sqlSetField("Ragione", txtRagioneSociale.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("CFiscale", txtCodiceFiscale.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("PIva", txtPartitaIva.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("Indirizzo", txtIndirizzo.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("Cap", txtCap.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("Località", txtCitta.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("Provincia", txtProvincia.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("Nazione", cmbNazione.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("Telefono", txtTelefono.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("Fax", txtFax.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("Email", txtEmail.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("SitoWeb", txtWWW.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("Note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
        ' The foreign keys come from the Tags, which hold the id confirmed by a picker or lookup,
        ' not from the editable Text.
        Call sqlSave.sqlSetField("Id_Iva", txtIvaCodice.Tag, clsSqlDB.sqlTipoDati.Numerico)
        Call sqlSave.sqlSetField("Id_Pag", txtPagamentoTipo.Tag, clsSqlDB.sqlTipoDati.Numerico)
        Call sqlSave.sqlSetField("Id_Dic", txtDicituraCodice.Tag, clsSqlDB.sqlTipoDati.Numerico)
        Call sqlSave.sqlSetField("id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)
        Call sqlSave.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("CodiceNazione", txtCodiceNazione.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("CodiceDestinatario", txtCodiceDestinatario.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("Pec", txtPec.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("RiferimentoAmministrazione", txtRiferimentoAmministrazione.Text, clsSqlDB.sqlTipoDati.Testo)

        ' Only the exact text "NO" stores 0. Any other text, including an empty one, stores 1,
        ' which Compila shows again as index 0.
        If cmbDisattivo.Text = "NO" Then
            Call sqlSave.sqlSetField("Disattivo", "0", clsSqlDB.sqlTipoDati.Numerico)
        Else
            Call sqlSave.sqlSetField("Disattivo", "1", clsSqlDB.sqlTipoDati.Numerico)
        End If

        If cmbDisattivaSpedizione.Text = "NO" Then
            Call sqlSave.sqlSetField("DisattivaSpedizione", "0", clsSqlDB.sqlTipoDati.Numerico)
        Else
            Call sqlSave.sqlSetField("DisattivaSpedizione", "1", clsSqlDB.sqlTipoDati.Numerico)
        End If

        If cmbOrdineObbligatorio.Text = "NO" Then
            Call sqlSave.sqlSetField("ordine_obbligatorio", "0", clsSqlDB.sqlTipoDati.Numerico)
        Else
            Call sqlSave.sqlSetField("ordine_obbligatorio", "1", clsSqlDB.sqlTipoDati.Numerico)
        End If

        Call sqlSave.sqlSetField("sede_sociale", txtSedeSociale.Text, clsSqlDB.sqlTipoDati.Testo)
        Call sqlSave.sqlSetField("luogo_destinazione", txtLuogoDestinazione.Text, clsSqlDB.sqlTipoDati.Testo)
        ' The index is sent as text. Compila converts the stored value back into SelectedIndex
        ' when it is not null.
        Call sqlSave.sqlSetField("TipoFattura", cmbTipologiaFattura.SelectedIndex, clsSqlDB.sqlTipoDati.Testo)

        ' In VB, a string compared with Nothing matches an empty string, so an empty id field
        ' leads to an insert.
        If txtId_sys.Text = Nothing Then
            Call sqlSave.sqlInsert()
        Else
            Call sqlSave.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            Call sqlSave.sqlUpdate()
        End If

        If sqlSave.sqlErrorNumber <> 0 Then
            MsgBox(sqlSave.sqlErrorDescription, MsgBoxStyle.Critical)
        Else
            ' The returned id is written to both boxes. After an insert, this is what makes the
            ' next save on the same record an update.
            txtId_sys.Text = sqlSave.sqlID
            txtCodice.Text = sqlSave.sqlID
            ' Answering No clears the form for a new entry. Answering Yes keeps the saved record
            ' on screen.
            If MsgBox("Salvataggio effettuato con successo." + vbCrLf + vbCrLf +
                               "Vuoi rimanere su questa registrazione?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Call PulisciForm()
            End If
            sqlSave = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Loads the customer whose id is in txtId_sys, then refreshes the part grid. It does nothing
    ''' to the fields if no row matches.
    ''' </summary>
    Public Sub Compila()
        Dim connCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim connDataset As MySql.Data.MySqlClient.MySqlDataReader

        connCommand.Connection = connDB
        ' Val followed by CStr reduces the box to a plain number, so " 12abc" queries 12 and an
        ' empty box queries 0. The località column gets an unaccented alias, which is read back
        ' below.
        connCommand.CommandText = "SELECT clienti.*, clienti.località AS Localita FROM clienti " &
                                      " WHERE Id_sys='" & CStr(Val(txtId_sys.Text)) & "'"

        connDataset = connCommand.ExecuteReader

        Try
        If connDataset.Read Then
            ' Clearing first resets every field the row does not supply. That also empties
            ' txtId_sys, which is why it is set again right after.
            Call PulisciForm()
            txtId_sys.Text = connDataset.Item("Id_sys").ToString
            txtCodice.Text = connDataset.Item("Id_sys").ToString
            cmbRaggruppaOrdini.SelectedIndex = connDataset.Item("Raggruppa_Ordini")

            ' A stored 1 selects index 0, and any other value selects index 1, the reverse of the
            ' order of the values.
            If connDataset.Item("disattivo") = 1 Then
                cmbDisattivo.SelectedIndex = 0
            Else
                cmbDisattivo.SelectedIndex = 1
            End If

            If connDataset.Item("DisattivaSpedizione") = 1 Then
                cmbDisattivaSpedizione.SelectedIndex = 0
            Else
                cmbDisattivaSpedizione.SelectedIndex = 1
            End If

            If connDataset.Item("ordine_obbligatorio") = 1 Then
                cmbOrdineObbligatorio.SelectedIndex = 0
            Else
                cmbOrdineObbligatorio.SelectedIndex = 1
            End If

            txtRagioneSociale.Text = connDataset.Item("Ragione").ToString
            txtCodiceFiscale.Text = connDataset.Item("CFiscale").ToString
            txtPartitaIva.Text = connDataset.Item("PIva").ToString
            txtIndirizzo.Text = connDataset.Item("Indirizzo").ToString
            txtCap.Text = connDataset.Item("Cap").ToString
            txtCitta.Text = connDataset.Item("Localita").ToString
            txtProvincia.Text = connDataset.Item("Provincia").ToString
            cmbNazione.Text = connDataset.Item("Nazione").ToString
            txtTelefono.Text = connDataset.Item("Telefono").ToString
            txtFax.Text = connDataset.Item("Fax").ToString
            txtEmail.Text = connDataset.Item("Email").ToString
            txtWWW.Text = connDataset.Item("SitoWeb").ToString

            txtNote.Text = connDataset.Item("Note").ToString

            txtIvaCodice.Tag = connDataset.Item("Id_Iva").ToString
            ' The Tag holds the stored VAT id, and the two lookups on codice_iva fill the visible
            ' code and its description from it.
            Call getRecord("codice_iva", "id_sys", txtIvaCodice.Tag, "id_sys", txtIvaCodice.Text)
            Call getRecord("codice_iva", "id_sys", txtIvaCodice.Tag, "Descrizione", txtIvaDescrizione.Text)

            txtCodiceNazione.Text = connDataset.Item("CodiceNazione").ToString
            txtCodiceDestinatario.Text = connDataset.Item("CodiceDestinatario").ToString
            txtPec.Text = connDataset.Item("Pec").ToString
            txtRiferimentoAmministrazione.Text = connDataset.Item("RiferimentoAmministrazione").ToString

            txtPagamentoTipo.Tag = connDataset.Item("Id_Pag").ToString
            ' The code Text is set only when the payment lookup succeeds, so an id with no
            ' matching row stays in the Tag while the visible code stays blank.
            If getRecord("tipo_pagamento", "id_sys", txtPagamentoTipo.Tag, "Descrizione", txtPagamentoDescrizione.Text) = True Then txtPagamentoTipo.Text = connDataset.Item("Id_Pag").ToString

            txtDicituraCodice.Tag = connDataset.Item("Id_Dic").ToString
            If getRecord("diciture", "id_sys", txtDicituraCodice.Tag, "Descrizione", txtDicituraDescrizione.Text) = True Then txtDicituraCodice.Text = connDataset.Item("Id_Dic").ToString

            txtSedeSociale.Text = connDataset.Item("sede_sociale").ToString
            txtLuogoDestinazione.Text = connDataset.Item("luogo_destinazione").ToString
            ' A null TipoFattura keeps the default index 0 that PulisciForm set, and a non-null
            ' value is converted from text to the index.
            If IsDBNull(connDataset.Item("TipoFattura")) = False Then cmbTipologiaFattura.SelectedIndex = connDataset.Item("TipoFattura").ToString
        End If

        ' Runs whether or not a row was read, so an unknown id leaves an empty grid.
        Call CompilaGridPartnumber()

        txtRagioneSociale.Focus()

        Finally
            ' Finally closes the reader even if filling the controls throws, which frees connDB
            ' for later commands.
            connDataset.Close()
        End Try
        connCommand.Dispose()
    End Sub

    ''' <summary>
    ''' Uses its own connection built from m_ConnectionString rather than connDB, because Compila
    ''' calls it while its reader on connDB is still open.
    ''' </summary>
    Public Sub CompilaGridPartnumber()
        Dim Connessione As New MySql.Data.MySqlClient.MySqlConnection
        Dim Comando As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim DataSet As New DataSet
        Dim Query As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        Connessione.ConnectionString = m_ConnectionString
        Connessione.Open()

        ' Joins the customer's price rows to the part master through id_par. The id is passed as a
        ' parameter rather than concatenated into the query.
        Query = "SELECT Partnumber_Clienti.id_sys, Partnumber.Codice, Partnumber.Descrizione, Partnumber_Clienti.Listino FROM Partnumber_Clienti, Partnumber" &
                " WHERE Partnumber_Clienti.id_par = Partnumber.id_sys " &
                " AND Partnumber_Clienti.Id_Cli = @IdCli"

        Comando = New MySql.Data.MySqlClient.MySqlDataAdapter(Query, Connessione)
        Comando.SelectCommand.Parameters.AddWithValue("@IdCli", txtId_sys.Text)
        Comando.Fill(DataSet, "Table")
        devGridPartnumber.DataSource = DataSet.Tables("Table")

        ' id_sys is hidden but stays in the data source, because CellValueChanged reads it to find
        ' the row to update.
        devGridPartnumberView.Columns("id_sys").Visible = False

        devGridPartnumberView.Columns("Codice").OptionsColumn.AllowEdit = False
        devGridPartnumberView.Columns("Descrizione").OptionsColumn.AllowEdit = False
        ' Listino is the only editable column, so CellValueChanged can assume any edit is a price
        ' change.
        devGridPartnumberView.Columns("Listino").OptionsColumn.AllowEdit = True

        devGridPartnumberView.Columns("Listino").DisplayFormat.FormatType = FormatType.Numeric
        ' C2 shows currency with two decimals in the current culture's format.
        devGridPartnumberView.Columns("Listino").DisplayFormat.FormatString = "C2"

        Comando.Dispose()
        DataSet.Dispose()
        Connessione.Dispose()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' The form is cleared only when recordDeactivate returns True.
        If recordDeactivate(connDB, "Clienti", "id_sys", txtId_sys.Text, True) = True Then Call PulisciForm()
    End Sub

    ''' <summary>
    ''' A blank code clears both the Tag and the description. A code found in codice_iva sets the
    ''' Tag to its id, and an unknown code opens the picker. Focus is then forced to the next field.
    ''' </summary>
    Private Sub txtIvaCodice_Leave(sender As Object, e As System.EventArgs) Handles txtIvaCodice.Leave
        If txtIvaCodice.Text = String.Empty Then
            txtIvaCodice.Tag = String.Empty
            txtIvaDescrizione.Text = String.Empty
        Else
            If getRecord("codice_iva", "id_sys", txtIvaCodice.Text, "Descrizione", txtIvaDescrizione.Text) = True Then
                Call getRecord("codice_iva", "id_sys", txtIvaCodice.Text, "id_sys", txtIvaCodice.Tag)
            Else
                Call btnIvaRicerca_Click(Nothing, Nothing)
            End If
        End If

        txtPagamentoTipo.Focus()
    End Sub

    Private Sub txtPagamentoTipo_Leave(sender As Object, e As System.EventArgs) Handles txtPagamentoTipo.Leave
        If txtPagamentoTipo.Text = String.Empty Then
            txtPagamentoTipo.Tag = String.Empty
            txtPagamentoDescrizione.Text = String.Empty
        Else
            If getRecord("tipo_pagamento", "id_sys", txtPagamentoTipo.Text, "Descrizione", txtPagamentoDescrizione.Text) = True Then
                Call getRecord("tipo_pagamento", "id_sys", txtPagamentoTipo.Text, "id_sys", txtPagamentoTipo.Tag)
            Else
                Call btnPagamentoRicerca_Click(Nothing, Nothing)
            End If
        End If

        txtDicituraCodice.Focus()
    End Sub

    Private Sub txtDicituraCodice_Leave(sender As Object, e As System.EventArgs) Handles txtDicituraCodice.Leave
        If txtDicituraCodice.Text = String.Empty Then
            txtDicituraCodice.Tag = String.Empty
            txtDicituraDescrizione.Text = String.Empty
        Else
            If getRecord("diciture", "id_sys", txtDicituraCodice.Text, "Descrizione", txtDicituraDescrizione.Text) = True Then
                ' Here the typed code is copied straight into the Tag once the description is
                ' found, instead of running a second lookup for the id as the VAT and payment
                ' handlers do.
                txtDicituraCodice.Tag = txtDicituraCodice.Text
            Else
                Call btnRicercaDicitura_Click(Nothing, Nothing)
            End If
        End If

        txtNote.Focus()
    End Sub

    ''' <summary>
    ''' Each edit to a Listino cell is written to Partnumber_Clienti at once, keyed by the hidden
    ''' id_sys of that grid row. No separate save step is needed.
    ''' </summary>
    Private Sub devGridPartnumberView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles devGridPartnumberView.CellValueChanged
        Dim sqlUpdate As New clsSqlDB
        Dim recId As Long = 0

        recId = devGridPartnumberView.GetRowCellValue(e.RowHandle, "id_sys")

        sqlUpdate.MySqlConnection = connDB
        sqlUpdate.sqlTable = "Partnumber_Clienti"
        Call sqlUpdate.sqlSetField("Listino", e.Value, clsSqlDB.sqlTipoDati.Numerico)
        Call sqlUpdate.sqlSetWhere("Id_sys", recId, clsSqlDB.sqlTipoDati.Numerico)

        sqlUpdate.sqlUpdate()

        ' On failure the error is shown but the grid keeps the edited value.
        If sqlUpdate.sqlErrorNumber <> 0 Then
            MsgBox(sqlUpdate.sqlErrorDescription, MsgBoxStyle.Critical)
            Exit Sub
        Else
            sqlUpdate = Nothing
        End If
    End Sub

    Private Sub btnStampaListinoCliente_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaListinoCliente.ItemClick
        ' Prints only the loaded customer, with 0 when no id is present.
        Call ReportClientiListini(CInt(Val(txtId_sys.Text)), False)
    End Sub

    Private Sub btnStampaListiniCliente_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaListiniCliente.ItemClick
        ' 0 is passed as the customer id here, unlike the single-customer button, which passes the
        ' loaded id.
        Call ReportClientiListini(0, False)
    End Sub

    ''' <summary>
    ''' Any non-numeric value, including an empty box, is replaced with "00000". Validation is not
    ''' cancelled, so focus still moves on.
    ''' </summary>
    Private Sub txtCap_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCap.Validating
        If Not IsNumeric(txtCap.Text) Then
            MsgBox("Attenzione, CAP non valido, inserire un valore numerico")
            txtCap.Text = "00000"
        End If
    End Sub

End Class
