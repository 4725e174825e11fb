' Edits one record of the Normative table together with three lists tied to it: the ordered
' controls in Normative_Controlli, the client attestations in Normative_Attestati and the
' authorised inspectors in autorizzazioni_collaudatori. A caller sets m_ID_Select before the form
' activates, and Activated then loads that record through Compila, which fills the fields and then
' refills the three grids through the CompilaGrid methods. Salva checks four required fields,
' rewrites the stored control list from the grid, inserts or updates the Normative row and closes
' the form. Adding or deleting attestations, inspectors and controls, and editing attestation
' cells, writes to the database at once, while moving controls up or down changes only the grid
' until Salva runs. Every list action that writes first needs a saved record, that is a non-empty
' txtId_sys.
Imports MySql.Data.MySqlClient

Public Class frmTabNormative
    ''' <summary>
    ''' Id of the record to open, set from outside before the form is shown. Activated loads it once
    ''' and then puts it back to 0.
    ''' </summary>
    Public m_ID_Select As Long = 0

    ''' <summary>
    ''' Activated fires each time the form regains focus, including after the frmSceltaDati dialogs
    ''' close. Only a positive m_ID_Select loads a record, so returning from a dialog does not
    ''' reload and overwrite what the user has typed.
    ''' </summary>
    Private Sub frmTabNormative_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Compila()
            ' Resetting after Compila makes the load happen once: with m_ID_Select = 42, record 42
            ' is read on the first activation and later activations take the Else branch.
            m_ID_Select = 0
        Else
            ' The two handlers read only their checkboxes, so calling them with Nothing arguments
            ' just brings the supplier controls and the attestation grid in line with the current
            ' check states.
            chekLavorazioneEsterna_CheckedChanged(Nothing, Nothing)
            chekAttestatiClienti_CheckedChanged(Nothing, Nothing)
        End If
        txtCodiceNormativa.Focus()
    End Sub

    ''' <summary>
    ''' Opens the shared search dialog in "GNO" mode. On OK, the chosen row's id_sys goes into both
    ''' Tag and Text, and its Descrizione fills the description box. Salva stores Tag as Id_Ngr.
    ''' txtGruppo_Leave also calls this handler when a typed group id is not found.
    ''' </summary>
    Private Sub btnGruppoRicerca_Click(sender As Object, e As EventArgs) Handles btnGruppoRicerca.Click
        Dim row As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "GNO"
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            row = frmSceltaDati.m_DataRowSelect

            txtGruppo.Tag = row("id_sys").ToString
            txtGruppo.Text = row("id_sys").ToString
            txtGruppoDescrizione.Text = row("Descrizione").ToString
            ' Only a chosen group rebuilds the control list from its template. Any list shown
            ' before is replaced; a cancelled search keeps it.
            CompilaGridListaControlli_fromGruppi()
        End If

        ' The dialog is the form's default instance, so after Dispose the next use of
        ' frmSceltaDati creates a fresh form. The dialog is disposed whether the user confirmed or
        ' cancelled.
        frmSceltaDati.Dispose()
        chekObsoleta.Focus()
    End Sub

    ''' <summary>
    ''' Same flow as the group search, in "FOR" mode. The supplier's id_sys goes into Tag and Text
    ''' and Ragione goes into the description, and Salva stores Tag as Id_Ngr's counterpart Id_For.
    ''' </summary>
    Private Sub btnFornitoreRicerca_Click(sender As Object, e As EventArgs) Handles btnFornitoreRicerca.Click
        Dim row As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "FOR"
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            row = frmSceltaDati.m_DataRowSelect

            txtFornitore.Tag = row("id_sys").ToString
            txtFornitore.Text = row("id_sys").ToString
            txtFornitoreDescrizione.Text = row("Ragione").ToString
        End If

        frmSceltaDati.Dispose()
        chekObsoleta.Focus()
    End Sub

    ''' <summary>
    ''' Resets the form to an empty new record. Clearing txtId_sys is what makes the next Salva an
    ''' insert, and the zero Tags make Salva store 0 for group and supplier. Compila calls this
    ''' before filling a loaded record, and btnElimina calls it after a deactivation.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        txtId_sys.Text = String.Empty

        txtCodiceNormativa.Text = String.Empty
        txtDescrizione.Text = String.Empty
        txtRevisione.Text = String.Empty
        txtSigla.Text = String.Empty
        txtLimitazioneNote.Text = String.Empty
        txtGruppo.Tag = 0
        txtGruppo.Text = String.Empty
        txtGruppoDescrizione.Text = String.Empty
        chekFlagModifica.Checked = False
        chekObsoleta.Checked = False

        chekLavorazioneEsterna.Checked = False
        chekCertificatoConformita.Checked = False
        chekAttestatiClienti.Checked = False
        chekPrevistoConsumoMateriale.Checked = False

        cmbDefaultLavorazione.SelectedIndex = -1
        txtFornitore.Tag = 0
        txtFornitore.Text = String.Empty
        txtFornitoreDescrizione.Text = String.Empty

        devGridAttestatiClienti.DataSource = Nothing
        devGridListaControlli.DataSource = Nothing

        ' Setting Checked to False raises CheckedChanged only when the value actually changes. The
        ' explicit calls set the enable states even when the boxes were already unchecked.
        chekLavorazioneEsterna_CheckedChanged(Nothing, Nothing)
        chekAttestatiClienti_CheckedChanged(Nothing, Nothing)
        txtCodiceNormativa.Focus()
    End Sub

    ''' <summary>
    ''' Moving focus first makes the control being left fire its Leave handler. For example, a group
    ''' id typed into txtGruppo is resolved into Tag by txtGruppo_Leave before Salva reads it.
    ''' </summary>
    Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        txtCodiceNormativa.Focus()
        Salva()
    End Sub

    ''' <summary>
    ''' Saves the record shown. Blank Codice, Descrizione, Revisione or Gruppo stops the save with a
    ''' message and focus on that field. Each column value is queued with sqlSetField. For a saved
    ''' record the control list is rewritten first, then the row is inserted or updated, and on
    ''' success the form closes.
    ''' </summary>
    Private Sub Salva()
        Dim cmd As New clsSqlDB
        Dim cmdList As New clsSqlDB
        Dim DefaultLavorazione As String = String.Empty

        ' From here on, a runtime error moves on to the next statement instead of leaving the
        ' method. Database failures reported by clsSqlDB are caught through sqlErrorNumber.
        On Error Resume Next

        ' Trim turns whitespace into an empty string, and in Visual Basic an empty string equals
        ' Nothing. So "   " counts as missing here, just like "".
        If Trim(txtCodiceNormativa.Text) = Nothing Then
            MsgBox("Attenzione, il campo 'Codice' non è presente.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            txtCodiceNormativa.Focus()
            Return
        End If

        If Trim(txtDescrizione.Text) = Nothing Then
            MsgBox("Attenzione, il campo 'Descrizione' non è presente.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            txtDescrizione.Focus()
            Return
        End If

        If Trim(txtRevisione.Text) = Nothing Then
            MsgBox("Attenzione, il campo 'Revisione' non è presente.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            txtRevisione.Focus()
            Return
        End If

        ' The check looks at the visible id text, while the value stored is txtGruppo.Tag. Tag is
        ' set by the group search or by txtGruppo_Leave.
        If Trim(txtGruppo.Text) = Nothing Then
            MsgBox("Attenzione, il campo 'Gruppo' non è presente.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            txtGruppo.Focus()
            Return
        End If

        cmd.MySqlConnection = connDB
        cmd.sqlTable = "Normative"
        cmd.sqlSetField("Codice", txtCodiceNormativa.Text, clsSqlDB.sqlTipoDati.Testo)
        cmd.sqlSetField("Descrizione", txtDescrizione.Text, clsSqlDB.sqlTipoDati.Testo)
        cmd.sqlSetField("Revisione", txtRevisione.Text, clsSqlDB.sqlTipoDati.Testo)
        cmd.sqlSetField("Sigla", txtSigla.Text, clsSqlDB.sqlTipoDati.Testo)
        cmd.sqlSetField("Limitazione", txtLimitazioneNote.Text, clsSqlDB.sqlTipoDati.Testo)
        cmd.sqlSetField("Id_Ngr", txtGruppo.Tag, clsSqlDB.sqlTipoDati.Numerico)
        cmd.sqlSetField("Obsoleta", chekObsoleta.Checked, clsSqlDB.sqlTipoDati.Booleano)
        cmd.sqlSetField("Flag_Modifica", chekFlagModifica.Checked, clsSqlDB.sqlTipoDati.Booleano)
        ' The column name holds an accented letter. Compila reads it back through the plain alias
        ' Certificato_Conformita.
        cmd.sqlSetField("Certificato_Conformità", CStr(chekCertificatoConformita.Checked), clsSqlDB.sqlTipoDati.Booleano)
        cmd.sqlSetField("Richiesta_Qualifica", CStr(chekAttestatiClienti.Checked), clsSqlDB.sqlTipoDati.Booleano)
        cmd.sqlSetField("Lavorazione_Esterna", CStr(chekLavorazioneEsterna.Checked), clsSqlDB.sqlTipoDati.Booleano)
        cmd.sqlSetField("Consumo_Materiale", CStr(chekPrevistoConsumoMateriale.Checked), clsSqlDB.sqlTipoDati.Booleano)
        ' Maps the combo position to a one-letter code: 0 gives "-", 1 gives "P", 2 gives "U", and
        ' no selection (-1) also gives "-". Compila maps back with "-" to 0, so a record saved
        ' with no choice reloads with the first item selected.
        Select Case cmbDefaultLavorazione.SelectedIndex
            Case 0
                DefaultLavorazione = "-"

            Case 1
                DefaultLavorazione = "P"

            Case 2
                DefaultLavorazione = "U"

            Case Else
                DefaultLavorazione = "-"
        End Select
        cmd.sqlSetField("Default_Lavorazione", DefaultLavorazione, clsSqlDB.sqlTipoDati.Testo)
        cmd.sqlSetField("Id_For", txtFornitore.Tag, clsSqlDB.sqlTipoDati.Numerico)
        ' These five columns get fixed values on every save, insert or update alike, so whatever
        ' they held is replaced. Scadenza, for example, always becomes today's date.
        cmd.sqlSetField("Id_Rev", 0, clsSqlDB.sqlTipoDati.Numerico)
        cmd.sqlSetField("Id_Cli", 0, clsSqlDB.sqlTipoDati.Numerico)
        cmd.sqlSetField("Attestato", "", clsSqlDB.sqlTipoDati.Testo)
        cmd.sqlSetField("Scadenza", Today, clsSqlDB.sqlTipoDati.DataOra)
        cmd.sqlSetField("Inizio_Lavorazione", 0, clsSqlDB.sqlTipoDati.Numerico)

        ' For a saved record the whole control list is rewritten: every Normative_Controlli row
        ' for this id is deleted, then each grid row is inserted with posizione equal to its grid
        ' index. Three rows get posizione 0, 1 and 2. This is the only step that stores the order
        ' set with Porta Sopra and Porta Sotto. It runs before the main update and does not depend
        ' on its result. A failed insert stops the save with its message, and the form keeps the
        ' list, so saving again writes it whole.
        If txtId_sys.Text <> vbNullString Then
            'aggiornamento lista controlli associati alla normativa
            Call recordDelete(connDB, "Normative_Controlli", "id_nor", txtId_sys.Text, False)
            ' Walks rows by their index in the grid view, so the position stored follows the order
            ' the user sees, including any moves made in this session.
            For i As Integer = 0 To devGridListaControlliView.RowCount - 1
                cmdList = New clsSqlDB
                cmdList.MySqlConnection = connDB
                cmdList.sqlTable = "Normative_Controlli"
                cmdList.sqlSetField("id_nor", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                cmdList.sqlSetField("id_con", devGridListaControlliView.GetDataRow(i)("id_con").ToString, clsSqlDB.sqlTipoDati.Testo)
                cmdList.sqlSetField("posizione", i, clsSqlDB.sqlTipoDati.Numerico)
                cmdList.sqlInsert()
                If cmdList.sqlErrorNumber <> 0 Then
                    MsgBox(cmdList.sqlErrorDescription, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                    Return
                End If
            Next i
            cmdList = Nothing
        End If

        ' The creation date is queued only for a new record, so an update leaves the stored
        ' DataCreazione unchanged.
        If txtId_sys.Text = vbNullString Then
            cmd.sqlSetField("DataCreazione", Today, clsSqlDB.sqlTipoDati.DataOra)
        End If

        ' An empty id means the record has never been saved, so a new row is inserted. Otherwise
        ' the row whose Id_sys equals the shown id is updated.
        If txtId_sys.Text = vbNullString Then
            cmd.sqlInsert()
        Else
            cmd.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            cmd.sqlUpdate()
        End If

        ' On failure the form stays open with everything the user entered, so the save can be
        ' retried. On success txtId_sys takes the id reported by clsSqlDB.
        If cmd.sqlErrorNumber <> 0 Then
            MsgBox(cmd.sqlErrorDescription, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            Return
        Else
            txtId_sys.Text = cmd.sqlID
        End If

        cmbDefaultLavorazione.SelectedIndex = -1
        txtFornitore.Text = String.Empty
        txtFornitoreDescrizione.Text = String.Empty

        MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)

        cmd = Nothing
        ' The form closes only after a successful save. Validation failures and database errors
        ' return earlier and leave the form open.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Loads the Normative row whose Id_sys equals Val(txtId_sys.Text). Val reads the leading
    ''' number, so "42" gives 42 and text with no leading digits gives 0. When the row is found, the
    ''' form is first cleared with btnNuovo and then filled. The grids are refilled in either case.
    ''' </summary>
    Public Sub Compila()
        Dim cmd As MySqlCommand = New MySqlCommand
        Dim reader As MySqlDataReader
        Dim DefaultLavorazione As String = String.Empty

        On Error Resume Next

        cmd.Connection = connDB
        ' The alias exposes the accented column under a plain name, which is the one read below.
        cmd.CommandText = "SELECT *, Certificato_Conformità AS Certificato_Conformita FROM Normative " _
                      + " WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
        reader = cmd.ExecuteReader()

        If reader.Read() Then
            ' Clearing the form also clears txtId_sys, so the id is written back from the reader
            ' on the next line.
            btnNuovo_ItemClick(Nothing, Nothing)
            txtId_sys.Text = reader("Id_sys").ToString
            txtCodiceNormativa.Text = reader("Codice").ToString
            txtDescrizione.Text = reader("Descrizione").ToString
            txtRevisione.Text = reader("Revisione").ToString
            txtSigla.Text = reader("Sigla").ToString
            txtLimitazioneNote.Text = reader("Limitazione").ToString

            txtGruppo.Tag = reader("Id_Ngr").ToString
            ' A stored group id of 0 or empty means no group. The id text and description then
            ' stay blank, as btnNuovo left them.
            If txtGruppo.Tag <> 0 And txtGruppo.Tag <> "" Then
                txtGruppo.Text = reader("Id_Ngr").ToString
                getRecord("Normative_Gruppi", "id_sys", txtGruppo.Tag, "Descrizione", txtGruppoDescrizione.Text)
            End If
            chekObsoleta.Checked = reader("Obsoleta")
            ' Only a non-empty Flag_Modifica sets the box. Otherwise it keeps the False set by
            ' btnNuovo.
            If reader("Flag_Modifica") <> "" Then
                chekFlagModifica.Checked = reader("Flag_Modifica")
            End If

            chekCertificatoConformita.Checked = reader("Certificato_Conformita")
            chekPrevistoConsumoMateriale.Checked = reader("Consumo_Materiale")

            ' Inverse of the mapping in Salva. "P" selects item 1 and "U" item 2, and any code
            ' other than the three known ones leaves the combo with no selection.
            Select Case reader("Default_Lavorazione").ToString
                Case "P"
                    cmbDefaultLavorazione.SelectedIndex = 1

                Case "U"
                    cmbDefaultLavorazione.SelectedIndex = 2

                Case "-"
                    cmbDefaultLavorazione.SelectedIndex = 0

                Case Else
                    cmbDefaultLavorazione.SelectedIndex = -1
            End Select

            chekAttestatiClienti.Checked = reader("Richiesta_Qualifica")
            chekLavorazioneEsterna.Checked = reader("Lavorazione_Esterna")
            txtFornitore.Tag = reader("Id_For").ToString
            If txtFornitore.Tag <> 0 And txtFornitore.Tag <> "" Then
                txtFornitore.Text = reader("Id_For").ToString
                getRecord("Fornitori", "id_sys", txtFornitore.Tag, "Ragione", txtFornitoreDescrizione.Text)
            End If

            ' Assigning Checked raises CheckedChanged only on a real change. These calls set the
            ' enable states even when the loaded value matched the cleared one.
            chekLavorazioneEsterna_CheckedChanged(Nothing, Nothing)
            chekAttestatiClienti_CheckedChanged(Nothing, Nothing)
        End If

        ' These run even when no row matched. With an empty or unknown id, Val gives 0 or a number
        ' no row uses, and the lists show the rows for that value.
        Call CompilaGridAttestatiClienti()
        Dim sys As String = String.Empty
        ' If no Normative_Controlli row belongs to this record, the list is built from the group's
        ' template controls instead. Those rows exist only in the grid until Salva writes them.
        If Not getRecord("Normative_Controlli", "id_nor", txtId_sys.Text, "id_sys", sys) Then
            Call CompilaGridListaControlli_fromGruppi()
        Else
            Call CompilaGridListaControlli()
        End If
        Call CompilaGridCollaudatori()
        txtDescrizione.Focus()
        ' The reader on connDB stays open until here. The grid methods above open their own
        ' connections from m_ConnectionString rather than using connDB.
        reader.Close()
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the client attestations of the current record by joining Normative_Attestati to
    ''' Clienti. The hidden id_sys is the attestation row id used by cell edits and deletion, and
    ''' the hidden id_cliente is used by the duplicate check when adding. The connection lives only
    ''' for the fill, and the DataTable stays bound after the adapter, data set and connection are
    ''' disposed.
    ''' </summary>
    Public Sub CompilaGridAttestatiClienti()
        Dim connector As New MySqlConnection
        Dim adapter As New MySqlDataAdapter
        Dim dataSet As New DataSet
        Dim sql As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        connector.ConnectionString = m_ConnectionString
        connector.Open()

        sql = "SELECT Normative_Attestati.id_sys, Clienti.id_sys AS id_cliente, Clienti.Ragione AS Cliente, " _
                   & "Normative_Attestati.Attestato, Normative_Attestati.Data, " _
                   & "Normative_Attestati.Note " _
                   & "FROM Normative_Attestati, Clienti " _
                   & "WHERE Normative_Attestati.id_cli=Clienti.id_sys " _
                   & "AND Normative_Attestati.id_nor=" & Val(txtId_sys.Text) & ""

        adapter = New MySqlDataAdapter(sql, connector)
        adapter.Fill(dataSet, "Table")
        devGridAttestatiClienti.DataSource = dataSet.Tables("Table")
        adapter.Dispose()
        dataSet.Dispose()
        connector.Dispose()

        devGridAttestatiClientiView.Columns("id_sys").Visible = False
        devGridAttestatiClientiView.Columns("id_cliente").Visible = False
        ' Only Attestato, Data and Note can be edited, and each edit is written straight to the
        ' database by devGridAttestatiClientiView_CellValueChanged.
        devGridAttestatiClientiView.Columns("Cliente").OptionsColumn.AllowEdit = False
        devGridAttestatiClientiView.Columns("Attestato").OptionsColumn.AllowEdit = True
        devGridAttestatiClientiView.Columns("Data").OptionsColumn.AllowEdit = True
        devGridAttestatiClientiView.Columns("Data").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        ' "d" is the short date pattern, so Data shows without a time part.
        devGridAttestatiClientiView.Columns("Data").DisplayFormat.FormatString = "d"
        devGridAttestatiClientiView.Columns("Note").OptionsColumn.AllowEdit = True
        devGridAttestatiClientiView.Columns("Data").Caption = "Data Scadenza"
        devGridAttestatiClientiView.BestFitColumns()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the stored control list of the current record, ordered by posizione, which Salva and
    ''' barControlliAggiungi write. Here id_sys holds real Normative_Controlli row ids, so
    ''' barControlliElimina can delete these rows.
    ''' </summary>
    Public Sub CompilaGridListaControlli()
        Dim connector As New MySqlConnection
        Dim adapter As New MySqlDataAdapter
        Dim dataSet As New DataSet
        Dim sql As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        connector.ConnectionString = m_ConnectionString
        connector.Open()

        sql = "SELECT Normative_Controlli.id_sys, Normative_Controlli.id_con, " _
                   & "Controlli_Normativa.Descrizione AS Controllo " _
                   & "FROM Normative_Controlli, Controlli_Normativa " _
                   & "WHERE Normative_Controlli.id_con=Controlli_Normativa.id_sys " _
                   & "AND Normative_Controlli.id_nor=" & Val(txtId_sys.Text) _
                   & " ORDER BY Normative_Controlli.posizione"

        adapter = New MySqlDataAdapter(sql, connector)
        adapter.Fill(dataSet, "Table")
        devGridListaControlli.DataSource = Nothing
        devGridListaControlli.DataSource = dataSet.Tables("Table")
        adapter.Dispose()
        dataSet.Dispose()
        connector.Dispose()

        devGridListaControlliView.Columns("id_sys").Visible = False
        devGridListaControlliView.Columns("id_con").Visible = False
        devGridListaControlliView.Columns("Controllo").OptionsColumn.AllowEdit = False
        devGridAttestatiClientiView.BestFitColumns()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the control list from the template of the group in txtGruppo.Tag: its
    ''' Controlli_Normativa rows with Flag 'A', in posizione order and then by id. id_sys is the
    ''' constant '0' on every row, which marks them as not yet stored. For example,
    ''' barControlliElimina reads 0 for such a row and refuses to delete it.
    ''' </summary>
    Public Sub CompilaGridListaControlli_fromGruppi()
        Dim connector As New MySqlConnection
        Dim adapter As New MySqlDataAdapter
        Dim dataSet As New DataSet
        Dim sql As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        connector.ConnectionString = m_ConnectionString
        connector.Open()

        sql = "SELECT '0' as id_sys, id_sys As id_con,  Descrizione AS Controllo " _
                   & "FROM Controlli_Normativa " _
                   & "WHERE id_grn=" & Val(txtGruppo.Tag) & " AND Flag='A' " _
                   & "ORDER BY posizione, id_sys"

        adapter = New MySqlDataAdapter(sql, connector)
        adapter.Fill(dataSet, "Table")
        devGridListaControlli.DataSource = Nothing
        devGridListaControlli.DataSource = dataSet.Tables("Table")
        adapter.Dispose()
        dataSet.Dispose()
        connector.Dispose()

        devGridListaControlliView.Columns("id_sys").Visible = False
        devGridListaControlliView.Columns("id_con").Visible = False
        devGridListaControlliView.Columns("Controllo").OptionsColumn.AllowEdit = False
        devGridAttestatiClientiView.BestFitColumns()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the users authorised as inspectors for the current record, joining
    ''' autorizzazioni_collaudatori to Utenti. The hidden id_sys is the row that
    ''' gridDeleteCollaudatore removes, and id_usr is used for the duplicate check in
    ''' gridAddCollaudatore.
    ''' </summary>
    Public Sub CompilaGridCollaudatori()
        Dim connector As New MySqlConnection
        Dim adapter As New MySqlDataAdapter
        Dim dataSet As New DataSet
        Dim sql As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        connector.ConnectionString = m_ConnectionString
        connector.Open()

        sql = "SELECT autorizzazioni_collaudatori.id_sys, autorizzazioni_collaudatori.id_usr, " _
                   & "utenti.Nome AS Collaudatore FROM Utenti, autorizzazioni_collaudatori " _
                   & "WHERE autorizzazioni_collaudatori.id_usr=Utenti.id_sys " _
                   & "AND autorizzazioni_collaudatori.id_nor=" & Val(txtId_sys.Text) & ""

        adapter = New MySqlDataAdapter(sql, connector)
        adapter.Fill(dataSet, "Table")
        devGridCollaudatori.DataSource = dataSet.Tables("Table")
        adapter.Dispose()
        dataSet.Dispose()
        connector.Dispose()

        devGridCollaudatoriView.Columns("id_sys").Visible = False
        devGridCollaudatoriView.Columns("id_usr").Visible = False
        devGridCollaudatoriView.Columns("Collaudatore").OptionsColumn.AllowEdit = False
        devGridAttestatiClientiView.BestFitColumns()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deactivates the record through recordDeactivate. Only when that returns True are the
    ''' Normative_Controlli and Normative_Attestati rows with this id_nor deactivated as well and
    ''' the form cleared. A False result shows the message asking the user to save first.
    ''' </summary>
    Private Sub btnElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick

        If recordDeactivate(connDB, "Normative", "id_sys", txtId_sys.Text, True) Then
            Call recordDeactivate(connDB, "Normative_Controlli", "id_nor", txtId_sys.Text, False)
            Call recordDeactivate(connDB, "Normative_Attestati", "id_nor", txtId_sys.Text, False)

            btnNuovo_ItemClick(Nothing, Nothing)
        Else
            MsgBox("Effettuare il Salvataggio prima di poter effettuare la Cancellazione !", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub devGridListaControlliView_DoubleClick(sender As Object, e As EventArgs) Handles devGridListaControlliView.DoubleClick, devGridCollaudatoriView.DoubleClick
        ' SelezionaRiga edits a row of the controls list, so a double-click on the inspectors opens nothing.
        If sender Is devGridListaControlliView Then SelezionaRiga()
    End Sub

    ''' <summary>
    ''' Opens the control editor for the first selected row of the control list. If the selection is
    ''' empty, GetSelectedRows()(0) raises an error that On Error Resume Next skips, so rowDD stays
    ''' Nothing and row 0 is used instead. With an empty list the warning is shown.
    ''' </summary>
    Private Sub SelezionaRiga()
        Dim rowDD As DataRow = Nothing

        On Error Resume Next

        rowDD = devGridListaControlliView.GetDataRow(devGridListaControlliView.GetSelectedRows()(0))

        If rowDD Is Nothing Then
            If devGridListaControlliView.RowCount > 0 Then
                rowDD = devGridListaControlliView.GetDataRow(0)
            End If
        End If

        If rowDD Is Nothing Then
            MsgBox("Attenzione, nessuna riga selezionata!", MsgBoxStyle.Exclamation)
        Else
            ' Passes the control id, the group, the list row id (0 for template rows) and the
            ' current row count. After the dialog closes, the stored list is reloaded, which
            ' replaces any unsaved moves or template rows in the grid with what
            ' Normative_Controlli holds.
            With frmTabControlliNormative
                .m_ID_Select = rowDD("id_con").ToString
                .m_ID_Grn = txtGruppo.Tag
                .m_ID_Nor = rowDD("id_sys").ToString
                .m_Pos = devGridListaControlliView.RowCount
                .lblTitle.Text = "Gruppo: " & txtGruppo.Text & " (" & txtGruppoDescrizione.Text & ")"
                .ShowDialog()
                .Dispose()
                CompilaGridListaControlli()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Writes each attestation cell edit to the database at once. The target row comes from the
    ''' hidden id_sys cell of the edited row, and the field comes from the grid column's Name. An
    ''' edit in a column not listed sets no field before the update.
    ''' </summary>
    Private Sub devGridAttestatiClientiView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles devGridAttestatiClientiView.CellValueChanged
        Dim cmd As New clsSqlDB
        Dim idTable As Long = 0

        idTable = devGridAttestatiClientiView.GetRowCellValue(e.RowHandle, "id_sys")

        cmd.MySqlConnection = connDB
        cmd.sqlTable = "Normative_Attestati"

        Select Case e.Column.Name
            Case "colAttestato"
                cmd.sqlSetField("Attestato", e.Value.ToString, clsSqlDB.sqlTipoDati.Testo)

            Case "colNote"
                cmd.sqlSetField("Note", e.Value.ToString, clsSqlDB.sqlTipoDati.Testo)

            Case "colData"
                ' The new date goes through its string form, with the DataOra type telling
                ' clsSqlDB how to treat it.
                cmd.sqlSetField("Data", e.Value.ToString, clsSqlDB.sqlTipoDati.DataOra)
        End Select

        cmd.sqlSetWhere("Id_sys", CStr(idTable), clsSqlDB.sqlTipoDati.Numerico)

        cmd.sqlUpdate()

        If cmd.sqlErrorNumber <> 0 Then
            MsgBox(cmd.sqlErrorDescription, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
            Return
        End If

        cmd = Nothing
    End Sub

    ''' <summary>
    ''' The supplier search and fields are usable only while external processing is checked. Turning
    ''' the box off does not clear the supplier, and Salva still writes txtFornitore.Tag as Id_For.
    ''' </summary>
    Private Sub chekLavorazioneEsterna_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chekLavorazioneEsterna.CheckedChanged
        Select Case chekLavorazioneEsterna.Checked
            Case True
                lblFornitore.Enabled = True
                txtFornitore.Enabled = True
                btnFornitoreRicerca.Enabled = True
                txtFornitoreDescrizione.Enabled = True

            Case False
                lblFornitore.Enabled = False
                txtFornitore.Enabled = False
                btnFornitoreRicerca.Enabled = False
                txtFornitoreDescrizione.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Wired to two checkboxes but reads only chekAttestatiClienti, so toggling the
    ''' material-consumption box just reapplies the same enable state to the attestation grid.
    ''' </summary>
    Private Sub chekAttestatiClienti_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chekAttestatiClienti.CheckedChanged, chekPrevistoConsumoMateriale.CheckedChanged
        Select Case chekAttestatiClienti.Checked
            Case True
                lblAttestatiClienti.Enabled = True
                devGridAttestatiClienti.Enabled = True
            Case False
                lblAttestatiClienti.Enabled = False
                devGridAttestatiClienti.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Resolves a typed group id when the user leaves the box. Empty text sets Tag to 0 and clears
    ''' the description. An id found in Normative_Gruppi becomes the Tag and fills the description.
    ''' An unknown id opens the group search, and if that search is cancelled, Tag and Text keep the
    ''' values they had.
    ''' </summary>
    Private Sub txtGruppo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGruppo.Leave
        Dim bFind As Boolean = False

        If txtGruppo.Text = String.Empty Then
            txtGruppo.Tag = 0
            txtGruppoDescrizione.Text = String.Empty
        Else
            bFind = getRecord("Normative_Gruppi", "id_sys", txtGruppo.Text, "Descrizione", txtGruppoDescrizione.Text)
            If bFind Then
                txtGruppo.Tag = txtGruppo.Text
            Else
                btnGruppoRicerca_Click(Nothing, Nothing)
            End If
        End If

        chekObsoleta.Focus()
    End Sub

    ''' <summary>
    ''' Same resolution for the supplier against Fornitori, with Ragione as the description. An
    ''' unknown id opens the supplier search.
    ''' </summary>
    Private Sub txtFornitore_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFornitore.Leave
        Dim bFind As Boolean = False

        If txtFornitore.Text = String.Empty Then
            txtFornitore.Tag = 0
            txtFornitoreDescrizione.Text = String.Empty
        Else
            bFind = getRecord("Fornitori", "id_sys", txtFornitore.Text, "Ragione", txtFornitoreDescrizione.Text)
            If bFind Then
                txtFornitore.Tag = txtFornitore.Text
            Else
                btnFornitoreRicerca_Click(Nothing, Nothing)
            End If
        End If

        devGridListaControlliView.Focus()
    End Sub

    ''' <summary>
    ''' A right click on the control list opens its menu at the mouse position. The menu offers add,
    ''' move up, move down and delete.
    ''' </summary>
    Private Sub devGridListaControlli_MouseClick(sender As Object, e As MouseEventArgs) Handles devGridListaControlli.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            popMenuControlli.ShowPopup(Cursor.Position)
        End If
    End Sub

    Private Sub devGridAttestatiClienti_MouseClick(sender As Object, e As MouseEventArgs) Handles devGridAttestatiClienti.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            popMenuAttestati.ShowPopup(Cursor.Position)
        End If
    End Sub

    Private Sub devGridCollaudatori_MouseClick(sender As Object, e As MouseEventArgs) Handles devGridCollaudatori.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            popMenuCollaudatori.ShowPopup(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Adds a control chosen in "CNO" mode to the stored list of a saved record. A control already
    ''' present (same id_con) is refused. The new row is appended, and the grid is reloaded from the
    ''' database.
    ''' </summary>
    Private Sub barControlliAggiungi_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barControlliAggiungi.ItemClick
        Dim cmd As clsSqlDB = New clsSqlDB
        Dim row As DataRow = Nothing
        Dim n As Integer

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Normativa", MsgBoxStyle.Exclamation)
            Return
        End If

        frmSceltaDati.m_TipoRicerca = "CNO"
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            row = frmSceltaDati.m_DataRowSelect
            For n = 0 To devGridListaControlliView.RowCount - 1
                If devGridListaControlliView.GetDataRow(n)("id_con").ToString = row("id_sys").ToString Then
                    MsgBox("Attenzione, Controlllo già inserito nella lista.", MsgBoxStyle.Exclamation)
                    devGridListaControlliView.Focus()
                    Return
                End If
            Next n

            cmd.MySqlConnection = connDB
            cmd.sqlTable = "Normative_Controlli"
            cmd.sqlSetField("id_nor", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            cmd.sqlSetField("id_con", row("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
            ' posizione equals the current row count, which puts the new control after the others.
            ' With three rows at positions 0, 1 and 2, the new one gets 3.
            cmd.sqlSetField("posizione", devGridListaControlliView.RowCount, clsSqlDB.sqlTipoDati.Numerico)
            cmd.sqlInsert()

            If cmd.sqlErrorNumber <> 0 Then
                MsgBox(cmd.sqlErrorDescription, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                Return
            End If

            cmd = Nothing
            ' After the reload the grid holds only rows stored in Normative_Controlli, in
            ' posizione order.
            Call CompilaGridListaControlli()
        End If

        frmSceltaDati.Dispose()
    End Sub

    Private Sub barControlliPortaSopra_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barControlliPortaSopra.ItemClick
        Dim n As Integer = 0
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim orig As Object
        Dim prevRow As DataRow
        Dim currRow As DataRow

        ' Moving a row up swaps every column value of the selected row with the row above, in the
        ' bound table only. Nothing reaches the database until Salva rewrites posizione from grid
        ' order. Row 0 and an empty list (no focused row) have no row above, so they are left as is.
        n = devGridListaControlliView.FocusedRowHandle
        If n > 0 Then
            currRow = devGridListaControlliView.GetDataRow(n)
            prevRow = devGridListaControlliView.GetDataRow(n - 1)

            ' Swaps by column position across the view's columns (id_sys, id_con, Controllo), so
            ' the hidden ids move with the text. With A in row 0, B in row 1 and row 1 focused,
            ' the rows afterwards read B then A.
            For i = 0 To devGridListaControlliView.Columns.Count - 1
                orig = prevRow.Item(i)
                prevRow.Item(i) = currRow.Item(i)
                currRow.Item(i) = orig
            Next i

            ' Focus follows the moved control, so repeated clicks keep moving the same item up.
            devGridListaControlliView.FocusedRowHandle = n - 1
        End If

    End Sub

    Private Sub barControlliPortaSotto_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barControlliPortaSotto.ItemClick
        Dim n As Integer = 0
        Dim nRow As Integer = 0
        Dim i As Integer = 0
        Dim orig As Object
        Dim nextRow As DataRow
        Dim currRow As DataRow

        ' nRow is the row count of the view, and n is the focused handle, which is negative when
        ' no row is focused.
        nRow = devGridListaControlliView.RowCount()
        n = devGridListaControlliView.FocusedRowHandle
        ' With a single row, no focused row (an empty list) or the last row selected, there is no
        ' row below to swap with.
        If nRow = 1 Then Return
        If n < 0 Then Return

        If n = nRow - 1 Then Return

        ' Same column-by-column swap as moving up, this time with the row below. Focus then
        ' follows the moved control down.
        currRow = devGridListaControlliView.GetDataRow(n)
        nextRow = devGridListaControlliView.GetDataRow(n + 1)
        For i = 0 To devGridListaControlliView.Columns.Count - 1
            orig = nextRow(i)
            nextRow(i) = currRow(i)
            currRow(i) = orig
        Next i
        devGridListaControlliView.FocusedRowHandle = n + 1
    End Sub

    ''' <summary>
    ''' Deletes the selected stored control after a confirmation, then reloads the list. If nothing
    ''' is selected, the error on GetSelectedRows()(0) is skipped and idTable stays 0. A template
    ''' row also reads 0 from its '0' id_sys. Both cases end with the message that the control is
    ''' not part of the record.
    ''' </summary>
    Private Sub barControlliElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barControlliElimina.ItemClick
        Dim idTable As Long = 0
        Dim codice As String = String.Empty

        On Error Resume Next

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Normativa", MsgBoxStyle.Exclamation)
            Return
        End If

        idTable = devGridListaControlliView.GetRowCellValue(devGridListaControlliView.GetSelectedRows()(0), "id_sys")

        If idTable = Nothing Then
            MsgBox("Attenzione, il controllo selezionato non è stato ancora aggiunto alla Normativa e non può essere eliminato.", MsgBoxStyle.Exclamation)
            Return
        Else
            codice = devGridListaControlliView.GetRowCellValue(devGridListaControlliView.GetSelectedRows()(0), "Codice")
            If MsgBox("Attenzione, eliminare il controllo " & codice & " dalla lista associata alla Normativa corrente ?", _
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return

            ' recordDelete removes the single row by its id_sys. A False result stops the method
            ' before the reload.
            If recordDelete(connDB, "Normative_Controlli", "id_sys", idTable, False) = False Then Return
            CompilaGridListaControlli()
        End If

    End Sub

    ''' <summary>
    ''' Adds a client chosen in "CLI" mode to the attestations of a saved record. A client already
    ''' listed (same Id_cliente) is refused. The new row starts with an empty Attestato and empty
    ''' Note, to be filled in the grid, where each edit is saved at once.
    ''' </summary>
    Private Sub barAttestatiAggiungi_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAttestatiAggiungi.ItemClick
        Dim row As DataRow = Nothing
        Dim cmd As clsSqlDB
        Dim n As Integer

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Normativa", MsgBoxStyle.Exclamation)
            Return
        End If

        frmSceltaDati.m_TipoRicerca = "CLI"
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            row = frmSceltaDati.m_DataRowSelect
            For n = 0 To devGridAttestatiClientiView.RowCount - 1
                If devGridAttestatiClientiView.GetDataRow(n)("Id_cliente").ToString = row("id_sys").ToString Then
                    MsgBox("Attenzione, Cliente già inserito nella lista.", MsgBoxStyle.Exclamation)
                    devGridAttestatiClientiView.Focus()
                    Return
                End If
            Next n

            cmd = New clsSqlDB
            cmd.MySqlConnection = connDB
            cmd.sqlTable = "Normative_Attestati"
            cmd.sqlSetField("id_nor", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            cmd.sqlSetField("id_cli", row("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
            cmd.sqlSetField("Attestato", "", clsSqlDB.sqlTipoDati.Testo)
            cmd.sqlSetField("Note", "", clsSqlDB.sqlTipoDati.Testo)
            cmd.sqlInsert()

            If cmd.sqlErrorNumber <> 0 Then
                MsgBox(cmd.sqlErrorDescription, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                Return
            End If

            cmd = Nothing
            Call CompilaGridAttestatiClienti()

        End If

        frmSceltaDati.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the selected attestation by its hidden id_sys after a confirmation. No selection
    ''' leaves idTable at 0 through On Error Resume Next, and the warning is shown instead.
    ''' </summary>
    Private Sub barAttestatiElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAttestatiElimina.ItemClick
        Dim idTable As Long = 0

        On Error Resume Next

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Normativa", MsgBoxStyle.Exclamation)
            Return
        End If

        idTable = devGridAttestatiClientiView.GetRowCellValue(devGridAttestatiClientiView.GetSelectedRows()(0), "id_sys")

        If idTable = 0 Then
            MsgBox("Attenzione, Id della riga selezionata non presente in Tabella", MsgBoxStyle.Exclamation)
            Return
        Else
            If MsgBox("Attenzione, eliminare la qualifica selezionata ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
            If recordDelete(connDB, "Normative_Attestati", "id_sys", idTable, False) = False Then Return
            Call CompilaGridAttestatiClienti()
        End If

    End Sub

    ''' <summary>
    ''' Adds a user chosen in "COL" mode as an authorised inspector of the saved record. It uses its
    ''' own new frmSceltaDati instance rather than the default one. A user already listed (same
    ''' id_usr) is refused, and the grid is reloaded after the insert.
    ''' </summary>
    Private Sub gridAddCollaudatore()
        Dim rowDD As DataRow = Nothing
        Dim frmSel As New frmSceltaDati
        Dim cmd As clsSqlDB
        Dim n As Integer

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il salvataggio del collaudatore.", MsgBoxStyle.Exclamation)
            Return
        End If

        With frmSel
            .m_TipoRicerca = "COL"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                rowDD = .m_DataRowSelect
                For n = 0 To devGridCollaudatoriView.RowCount - 1
                    If devGridCollaudatoriView.GetDataRow(n)("id_usr").ToString = rowDD("id_sys").ToString Then
                        MsgBox("Attenzione, Collaudatore già inserito nella lista.", MsgBoxStyle.Exclamation)
                        devGridCollaudatoriView.Focus()
                        Return
                    End If
                Next n

                cmd = New clsSqlDB
                cmd.MySqlConnection = connDB
                cmd.sqlTable = "autorizzazioni_collaudatori"
                cmd.sqlSetField("id_usr", rowDD("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
                cmd.sqlSetField("id_nor", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                cmd.sqlInsert()

                If cmd.sqlErrorNumber <> 0 Then
                    MsgBox(cmd.sqlErrorDescription, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                    Return
                End If

                cmd = Nothing
                Call CompilaGridCollaudatori()
            End If
        End With
        frmSel.Dispose()
    End Sub

    ''' <summary>
    ''' Removes the selected inspector row from autorizzazioni_collaudatori by its id_sys after a
    ''' confirmation, then reloads the grid. With no selection, idTable stays 0 and the warning is
    ''' shown.
    ''' </summary>
    Private Sub gridDeleteCollaudatore()
        Dim idTable As Long = 0

        On Error Resume Next

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il salvataggio del collaudatore.", MsgBoxStyle.Exclamation)
            Return
        End If

        idTable = devGridCollaudatoriView.GetRowCellValue(devGridCollaudatoriView.GetSelectedRows()(0), "id_sys")

        If idTable = 0 Then
            MsgBox("Attenzione, Id della riga selezionata non è presente nella lista.", MsgBoxStyle.Exclamation)
            Return
        Else
            If MsgBox("Attenzione, eliminare il collaudatore selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
            If recordDelete(connDB, "autorizzazioni_collaudatori", "id_sys", idTable, False) = False Then Return
            Call CompilaGridCollaudatori()
        End If

    End Sub

    ''' <summary>
    ''' The inspector menu items only delegate, so the add and delete logic lives in
    ''' gridAddCollaudatore and gridDeleteCollaudatore.
    ''' </summary>
    Private Sub barCollaudatoriAdd_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barCollaudatoriAdd.ItemClick
        Call gridAddCollaudatore()
    End Sub

    Private Sub barCollaudatoriDelete_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barCollaudatoriDelete.ItemClick
        Call gridDeleteCollaudatore()
    End Sub

End Class
