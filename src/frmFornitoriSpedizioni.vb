' Manages a supplier shipment document: one header record in table bolle plus bolle_item records
' that tie it to acceptances, shown in a DevExpress grid bound to a DataTable. The form opens
' empty or, when m_ID_Select is set, loads the header through Compila and its items through
' CompilaGrid. Items are added by picking work records in frmSceltaDati, which
' SelezionaPartnumberSpedizione turns into grid rows with quantities and prices. Salva validates
' and writes the header, stores the returned id in txtId_sys, and only then lets SalvaLegami write
' the grid rows against that id. The supplier, carrier and shipment-reason boxes keep the
' confirmed record id in their Tag, and the Tag is what gets saved.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraBars
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing

Public Class frmFornitoriSpedizioni
    ''' <summary>
    ''' Id of the shipment to open, set by the caller before the form loads; any value above zero
    ''' makes Load fill the form from the database, while zero opens a blank form.
    ''' </summary>
    Public m_ID_Select As Long = 0

    Private Sub frmFornitoriSpedizioni_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter (character 13) is turned into a Tab so the user moves field to field, and the key
        ' is marked handled so no control also receives it.
        If e.KeyChar = Chr(13) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub frmFornitoriSpedizioni_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt+F12 prints the order report for the current id, passing True as the second argument,
        ' whereas the print button passes False.
        If (e.Alt And e.KeyCode = Keys.F12) Then
            Call mdlReport.ReportFornitoriOrdine(Val(txtId_sys.Text), True)
        End If
    End Sub

    Private Sub frmFornitoriSpedizioni_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' PulisciForm runs first in both branches so the grid structure exists before Compila adds
        ' rows to it.
        If (m_ID_Select > 0) Then
            Call PulisciForm()
            Me.txtId_sys.Text = m_ID_Select
            Call Compila()
        Else
            Call PulisciForm()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from a fresh DataTable, so calling it also throws away every row currently
    ''' shown. The hidden id columns carry the keys that SalvaLegami and the delete handlers read
    ''' back; of the visible columns, only "Qnt. da spedire" and "Note" are left editable.
    ''' </summary>
    Private Sub CreaStrutturaDatatableSpedizioniFornitori()
        With devGrid
            Dim dtAgenda As New DataTable

            dtAgenda.Columns.Add("id_sys", Type.GetType("System.Int32"))
            dtAgenda.Columns.Add("id_lav", Type.GetType("System.Int32"))
            dtAgenda.Columns.Add("id_acc", Type.GetType("System.Int32"))
            dtAgenda.Columns.Add("Ricezione", Type.GetType("System.String"))
            dtAgenda.Columns.Add("id_par", Type.GetType("System.Int32"))
            dtAgenda.Columns.Add("PartNumber", Type.GetType("System.String"))
            dtAgenda.Columns.Add("id_ord", Type.GetType("System.Int32"))
            dtAgenda.Columns.Add("Rif. cliente", Type.GetType("System.String"))
            dtAgenda.Columns.Add("Qnt. accettata", Type.GetType("System.Decimal"))
            dtAgenda.Columns.Add("Qnt. spedita", Type.GetType("System.Decimal"))
            dtAgenda.Columns.Add("Qnt. da spedire", Type.GetType("System.Decimal"))
            dtAgenda.Columns.Add("PrezzoFornitore", Type.GetType("System.Decimal"))
            dtAgenda.Columns.Add("Totale", Type.GetType("System.Decimal"))
            dtAgenda.Columns.Add("Note", Type.GetType("System.String"))

            .DataSource = dtAgenda

            devGridView.Columns("id_sys").Visible = False
            ' id_lav holds the id of the work record chosen in SelezionaPartnumberSpedizione and
            ' is saved into bolle_item.id_lav.
            devGridView.Columns("id_lav").Visible = False 'qsto campo aggingo dopo la rigenerazione in acquisizioni lavorazioni
            devGridView.Columns("id_acc").Visible = False
            devGridView.Columns("id_par").Visible = False
            devGridView.Columns("id_ord").Visible = False

            ' Locks the derived and loaded columns so the user can change only the quantity to
            ' ship and the note; "Qnt. spedita" is changed through the double-click handler
            ' instead.
            devGridView.Columns("Ricezione").OptionsColumn.AllowEdit = False
            devGridView.Columns("PartNumber").OptionsColumn.AllowEdit = False
            devGridView.Columns("Rif. cliente").OptionsColumn.AllowEdit = False
            devGridView.Columns("Qnt. accettata").OptionsColumn.AllowEdit = False
            devGridView.Columns("Qnt. spedita").OptionsColumn.AllowEdit = False
            devGridView.Columns("PrezzoFornitore").OptionsColumn.AllowEdit = False
            devGridView.Columns("Totale").OptionsColumn.AllowEdit = False

            devGridView.Columns("Ricezione").OptionsColumn.FixedWidth = True
            devGridView.Columns("Ricezione").Width = 100
            devGridView.Columns("Rif. cliente").OptionsColumn.FixedWidth = True
            devGridView.Columns("Rif. cliente").Width = 100
            devGridView.Columns("Qnt. accettata").OptionsColumn.FixedWidth = True
            devGridView.Columns("Qnt. accettata").Width = 100
            devGridView.Columns("Qnt. spedita").OptionsColumn.FixedWidth = True
            devGridView.Columns("Qnt. spedita").Width = 100
            devGridView.Columns("Qnt. da spedire").OptionsColumn.FixedWidth = True
            devGridView.Columns("Qnt. da spedire").Width = 100
            devGridView.Columns("PrezzoFornitore").OptionsColumn.FixedWidth = True
            devGridView.Columns("PrezzoFornitore").Width = 100
            devGridView.Columns("Totale").OptionsColumn.FixedWidth = True
            devGridView.Columns("Totale").Width = 100

        End With
    End Sub

    Private Sub btnNuovo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        ' Asks for confirmation because clearing discards every unsaved header field and grid row.
        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        Call PulisciForm()
        Me.Text = "Spedizione Fornitore"
    End Sub

    ''' <summary>
    ''' Resets every header field and the grid. Clearing txtId_sys is what makes the next Salva
    ''' insert a new record instead of updating the old one.
    ''' </summary>
    Private Sub PulisciForm()
        Me.txtId_sys.Text = String.Empty
        Me.txtCodice.Text = String.Empty
        Me.txtAnno.Text = String.Empty
        Me.txtNumero.Text = String.Empty
        Me.txtData.Text = String.Empty
        ' The Tag properties hold the confirmed record ids, so they are cleared along with the
        ' visible text.
        Me.txtFornitore.Tag = String.Empty
        Me.txtFornitore.Text = String.Empty
        Me.txtFornitoreDescrizione.Text = String.Empty
        Me.txtColli.Text = String.Empty
        Me.txtAspettoBeni.Text = String.Empty
        Me.cmbPorto.Text = String.Empty
        ' The transport date defaults to the current date and time, while txtData below receives
        ' only today's date.
        Me.txtDataTrasporto.Text = Now
        Me.txtVettore.Tag = String.Empty
        Me.txtVettore.Text = String.Empty
        Me.txtVettoreDescrizione.Text = String.Empty
        Me.txtSpedizione.Tag = String.Empty
        Me.txtSpedizione.Text = String.Empty
        Me.txtSpedizioneDescrizione.Text = String.Empty
        Me.txtNote.Text = String.Empty

        'Imposto l'anno corrente e la data corrente
        txtAnno.Text = Today.Year
        txtData.Text = Today

        'Faccio la struttura della datatable che rapprensenta l'elenco delle condizioni per la spedizione
        Call CreaStrutturaDatatableSpedizioniFornitori()


        Me.txtFornitore.Focus()
    End Sub

    Private Sub btnSalva_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Call Salva()
    End Sub

    ''' <summary>
    ''' Saves the header and then the item rows. Under On Error Resume Next a failing statement is
    ''' skipped and execution continues, so the database outcome is read from sqlErrorNumber and the
    ''' boolean returned by SalvaLegami.
    ''' </summary>
    Private Sub Salva()
        Dim SQLquery As New clsSqlDB
        Dim dRecord As New clsSqlDB
        Dim mySQL As String = String.Empty
        Dim sError As String = String.Empty

        On Error Resume Next

        'Controllo che mi siano di data tutti i campi
        If Me.txtFornitore.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Fornitore' è vuoto.", vbExclamation)
            Exit Sub
        End If

        If Me.txtColli.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Colli' è vuoto.", vbExclamation)
            Exit Sub
        End If

        If Me.txtAspettoBeni.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Aspetto Beni' è vuoto.", vbExclamation)
            Exit Sub
        End If

        If Me.txtSpedizione.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Spedizione' è vuoto.", vbExclamation)
            Exit Sub
        End If

        If Me.txtVettore.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Vettore' è vuoto.", vbExclamation)
            Exit Sub
        End If

        ' ValidateEditor runs devGridView_ValidatingEditor on any value still being typed in a
        ' cell, so an over-quantity entry stops the save here.
        If devGridView.ValidateEditor() = False Then
            MsgBox("Attenzione, controllare quantità selezionate da spedire.", vbExclamation)
            Exit Sub
        End If

        'Chiudo l'editor
        devGridView.CloseEditor()
        devGridView.UpdateCurrentRow()

        If devGridView.RowCount = 0 Then
            MsgBox("Attenzione, non ci sono PartNumber selezionati.", vbExclamation)
            Exit Sub
        End If

        'Se il numero è vuoto calcolo il progressivo
        If Me.txtNumero.Text = String.Empty Then
            ' A number is generated only when the field is empty, so re-saving an existing
            ' shipment keeps its number; the progressive is computed for the year in txtAnno.
            Me.txtNumero.Text = getProgressivoTabella(txtAnno.Text, "bolle", "numero")
        End If

        'Inserisco o aggiorno il record
        SQLquery.MySqlConnection = connDB
        SQLquery.sqlTable = "bolle"

        SQLquery.sqlSetField("anno", Me.txtAnno.Text, clsSqlDB.sqlTipoDati.Numerico)
        SQLquery.sqlSetField("numero", Me.txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
        SQLquery.sqlSetField("data", Me.txtData.Text, clsSqlDB.sqlTipoDati.DataOra)

        ' tipo is always written as "X" and flag as "A" for records saved from this form.
        SQLquery.sqlSetField("tipo", "X", clsSqlDB.sqlTipoDati.Testo)
        ' The Tag, not the Text, is saved, so only an id confirmed by a lookup or the search
        ' dialog reaches id_for; the same holds for id_spe and id_vet below.
        SQLquery.sqlSetField("id_for", Me.txtFornitore.Tag, clsSqlDB.sqlTipoDati.Numerico)
        SQLquery.sqlSetField("colli", Me.txtColli.Text, clsSqlDB.sqlTipoDati.Numerico)
        SQLquery.sqlSetField("aspetto", Me.txtAspettoBeni.Text, clsSqlDB.sqlTipoDati.Testo)
        SQLquery.sqlSetField("porto", Me.cmbPorto.Text, clsSqlDB.sqlTipoDati.Testo)
        SQLquery.sqlSetField("data_ora", Me.txtDataTrasporto.Text, clsSqlDB.sqlTipoDati.Testo)
        SQLquery.sqlSetField("id_spe", Me.txtSpedizione.Tag, clsSqlDB.sqlTipoDati.Numerico)
        SQLquery.sqlSetField("id_vet", Me.txtVettore.Tag, clsSqlDB.sqlTipoDati.Numerico)
        SQLquery.sqlSetField("note", Me.txtNote.Text, clsSqlDB.sqlTipoDati.Testo)

        SQLquery.sqlSetField("flag", "A", clsSqlDB.sqlTipoDati.Testo)

        ' An empty txtId_sys means the shipment has never been saved, so the record is inserted;
        ' otherwise the existing row with that id is updated.
        If Me.txtId_sys.Text = Nothing Then
            SQLquery.sqlInsert()
        Else
            SQLquery.sqlSetWhere("id_sys", Me.txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            SQLquery.sqlUpdate()
        End If

        If SQLquery.sqlErrorNumber <> 0 Then
            MsgBox(SQLquery.sqlErrorDescription, vbCritical)
            Exit Sub
        End If

        ' The id is written back before SalvaLegami runs, because every bolle_item row takes its
        ' id_bol from txtId_sys. It also makes the next save an update.
        Me.txtId_sys.Text = SQLquery.sqlID
        Me.txtCodice.Text = SQLquery.sqlID

        SQLquery = Nothing

        'Salvo il legame tra la spedizione e accettazione tramite bolle_item
        If SalvaLegami() = False Then Exit Sub

        If MsgBox("Spedizione del " & Me.txtData.Text & " salvata con successo." & vbCrLf & vbCrLf & "Vuoi stampare la Spedizione?", vbYesNo + vbQuestion) = vbYes Then
            Call btnStampaDDT_ItemClick(Nothing, Nothing)
        End If

        SQLquery = Nothing
    End Sub

    ''' <summary>
    ''' Writes one bolle_item row per grid row and returns False at the first database error. Rows
    ''' handled before the failure stay written and keep their new ids in the grid.
    ''' </summary>
    Private Function SalvaLegami() As Boolean
        Dim xRow As Integer = 0
        Dim dRecord As New clsSqlDB
        Dim storeID As String = String.Empty

        On Error Resume Next

        'Chiudo l'editor
        devGridView.CloseEditor()
        devGridView.UpdateCurrentRow()

        For xRow = 0 To devGridView.RowCount - 1
            dRecord = New clsSqlDB
            ' A grid row with an empty id_sys gives 0 here, marking a row added in this session
            ' that has no bolle_item record yet.
            storeID = Val(devGridView.GetRowCellValue(xRow, "id_sys").ToString)

            dRecord = New clsSqlDB
            dRecord.MySqlConnection = connDB
            dRecord.sqlTable = "bolle_item"

            dRecord.sqlSetField("id_bol", Me.txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            dRecord.sqlSetField("id_acc", devGridView.GetRowCellValue(xRow, devGridView.Columns("id_acc")).ToString, clsSqlDB.sqlTipoDati.Numerico)
            dRecord.sqlSetField("id_lav", devGridView.GetRowCellValue(xRow, devGridView.Columns("id_lav")).ToString, clsSqlDB.sqlTipoDati.Numerico)
            ' Rows loaded by CompilaGrid leave "Qnt. da spedire" empty, so on a re-save this skips
            ' the field and the stored qnt_spedita stays as it was.
            If Convert.ToString(devGridView.GetRowCellValue(xRow, devGridView.Columns("Qnt. da spedire"))) <> String.Empty Then
                dRecord.sqlSetField("qnt_spedita", devGridView.GetRowCellValue(xRow, devGridView.Columns("Qnt. da spedire")).ToString, clsSqlDB.sqlTipoDati.Numerico)
            End If
            dRecord.sqlSetField("note", devGridView.GetRowCellValue(xRow, devGridView.Columns("Note")).ToString, clsSqlDB.sqlTipoDati.Testo)
            dRecord.sqlSetField("flag", "A", clsSqlDB.sqlTipoDati.Testo)

            ' New rows are inserted only when their quantity to ship is above zero; for example, a
            ' row with 0 or an empty value gets no bolle_item record. Rows that already have an id
            ' are updated.
            If storeID = 0 Then
                If Val(devGridView.GetRowCellValue(xRow, devGridView.Columns("Qnt. da spedire")).ToString) > 0 Then
                    dRecord.sqlInsert()
                End If
            Else
                dRecord.sqlSetWhere("id_sys", storeID, clsSqlDB.sqlTipoDati.Numerico)
                dRecord.sqlUpdate()
            End If

            ' The id returned by the insert or update is stored in the hidden column so that a
            ' second Salva updates this record instead of inserting a duplicate.
            devGridView.SetRowCellValue(xRow, "id_sys", dRecord.sqlID)
            devGridView.UpdateCurrentRow()
            devGridView.RefreshData()

            If dRecord.sqlErrorNumber <> 0 Then
                MsgBox(dRecord.sqlErrorDescription, vbCritical)
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Loads the bolle record whose id is in txtId_sys into the header fields, then fills the grid.
    ''' A missing record leaves the fields untouched, but CompilaGrid still runs for that id.
    ''' </summary>
    Sub Compila()
        'Apro la connessione al database
        Dim MySQLDB As New MySqlConnection
        Dim MySQLCmd As New MySqlCommand
        Dim MySQLQuery As String = String.Empty
        Dim MySQLRd As MySqlDataReader

        MySQLDB.ConnectionString = m_ConnectionString
        MySQLDB.Open()

        MySQLCmd.Connection = MySQLDB

        MySQLCmd.CommandText = "SELECT * FROM bolle WHERE id_sys=@id_sys"
        ' The id is passed as a query parameter rather than joined into the SQL text.
        MySQLCmd.Parameters.AddWithValue("@id_sys", Me.txtId_sys.Text)
        MySQLRd = MySQLCmd.ExecuteReader

        If MySQLRd.Read Then
            'Pulisco il form
            Call PulisciForm()

            Me.txtId_sys.Text = MySQLRd("id_sys")
            Me.txtCodice.Text = MySQLRd("Id_sys").ToString
            Me.txtAnno.Text = MySQLRd("anno")
            Me.txtNumero.Text = MySQLRd("numero")
            Me.txtData.Text = MySQLRd("data")

            ' Each lookup field is filled only when the stored id is above zero. Its description
            ' is then fetched from the matching table through getRecord, with the description box
            ' passed along.
            If MySQLRd("id_for") > 0 Then
                txtFornitore.Tag = MySQLRd("id_for").ToString
                txtFornitore.Text = MySQLRd("id_for").ToString
                Call getRecord("Fornitori", "id_sys", txtFornitore.Tag, "Ragione", txtFornitoreDescrizione.Text)
            End If

            Me.txtColli.Text = MySQLRd("colli")
            Me.txtAspettoBeni.Text = MySQLRd("aspetto")
            Me.cmbPorto.Text = MySQLRd("porto")
            Me.txtDataTrasporto.Text = MySQLRd("data_ora")

            If MySQLRd("id_vet") > 0 Then
                txtVettore.Tag = MySQLRd("id_vet").ToString
                txtVettore.Text = MySQLRd("id_vet").ToString
                Call getRecord("vettori", "id_sys", txtVettore.Tag, "Nome", txtVettoreDescrizione.Text)
            End If

            If MySQLRd("id_spe") > 0 Then
                txtSpedizione.Tag = MySQLRd("id_spe").ToString
                txtSpedizione.Text = MySQLRd("id_spe").ToString
                Call getRecord("Causali_Spedizioni", "id_sys", txtSpedizione.Tag, "Descrizione", txtSpedizioneDescrizione.Text)
            End If

            Me.txtNote.Text = MySQLRd("note")
        End If

        MySQLRd.Close()

        MySQLCmd.Dispose()

        MySQLDB.Dispose()

        Call CompilaGrid()
    End Sub

    ''' <summary>
    ''' Adds one grid row per bolle_item of the shipment in txtId_sys. The query joins bolle_item
    ''' with accettazioni, partnumber and bolle, so an item is shown only when its acceptance and
    ''' part number records exist. "Qnt. da spedire" is left empty on these rows.
    ''' </summary>
    Sub CompilaGrid()
        'Apro la connessione al database
        Dim MySQLDB As New MySqlConnection
        Dim MySQLCmd As New MySqlCommand
        Dim MySQLRd As MySqlDataReader
        Dim xRow As Integer = 0

        MySQLDB.ConnectionString = m_ConnectionString
        MySQLDB.Open()

        On Error Resume Next

        MySQLCmd.Connection = MySQLDB

        MySQLCmd.CommandText = "SELECT bolle_item.id_sys, bolle_item.id_lav, bolle_item.id_acc, accettazioni.anno, accettazioni.numero, " _
                & "accettazioni.id_par, accettazioni.riferimento_ciclo,  accettazioni.quantita, bolle_item.qnt_spedita, " _
                & "bolle_item.note, partnumber.pallinatura_euro, partnumber.pallinatura_euro_1, partnumber.pallinatura_euro AS PrezzoFornitore, bolle.id_for " _
                & " FROM accettazioni, bolle_item, bolle, partnumber " _
                & " WHERE bolle_item.id_acc=accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys AND bolle_item.id_bol=bolle.id_sys AND bolle_item.id_bol=@id_bol"
        MySQLCmd.Parameters.AddWithValue("@id_bol", Me.txtId_sys.Text)

        MySQLRd = MySQLCmd.ExecuteReader

        'Compilo la griglia
        While MySQLRd.Read
            Dim controllofor As Decimal = 0

            devGridView.AddNewRow()
            ' Takes the handle of the row just created by AddNewRow, which lies past the existing
            ' data rows.
            xRow = devGridView.GetRowHandle(devGridView.DataRowCount)

            devGridView.SetRowCellValue(xRow, devGridView.Columns("id_sys"), MySQLRd("id_sys"))
            devGridView.SetRowCellValue(xRow, devGridView.Columns("id_lav"), MySQLRd("id_lav"))
            devGridView.SetRowCellValue(xRow, devGridView.Columns("id_acc"), MySQLRd("id_acc"))
            ' The reception column shows the acceptance year and number joined by a slash.
            devGridView.SetRowCellValue(xRow, devGridView.Columns("Ricezione"), MySQLRd("anno") & "/" & MySQLRd("numero"))
            devGridView.SetRowCellValue(xRow, devGridView.Columns("PartNumber"), GetPartNumber(MySQLRd("id_par")))
            devGridView.SetRowCellValue(xRow, devGridView.Columns("Rif. cliente"), MySQLRd("riferimento_ciclo"))
            devGridView.SetRowCellValue(xRow, devGridView.Columns("Qnt. accettata"), CStr(MySQLRd("quantita")))
            devGridView.SetRowCellValue(xRow, devGridView.Columns("Qnt. spedita"), MySQLRd("qnt_spedita"))

            ' The supplier price is chosen by rule. For supplier id 39, a zero pallinatura_euro_1
            ' means pallinatura_euro less 10 percent, and otherwise pallinatura_euro_1 itself.
            ' Every other supplier uses pallinatura_euro rounded to two decimals.
            If MySQLRd("id_for") = 39 Then
                If MySQLRd("pallinatura_euro_1") = 0 Then
                    ' For example, a pallinatura_euro of 5.00 gives 5.00 - (5.00 * 10 / 100) =
                    ' 4.50.
                    controllofor = MySQLRd("pallinatura_euro") - ((MySQLRd("pallinatura_euro") * 10) / 100)
                    devGridView.SetRowCellValue(xRow, devGridView.Columns("PrezzoFornitore"), controllofor)
                Else
                    ' FormatNumber rounds to two decimals and returns text, which the Decimal
                    ' assignment converts back into a number.
                    controllofor = FormatNumber(MySQLRd("pallinatura_euro_1"), 2)
                    devGridView.SetRowCellValue(xRow, devGridView.Columns("PrezzoFornitore"), controllofor)
                End If
            Else
                controllofor = FormatNumber(MySQLRd("pallinatura_euro"), 2)
                devGridView.SetRowCellValue(xRow, devGridView.Columns("PrezzoFornitore"), controllofor)

            End If

            ' The row total is the chosen price times the stored shipped quantity; for example,
            ' 4.50 times 20 gives 90.00.
            devGridView.SetRowCellValue(xRow, devGridView.Columns("Totale"), controllofor * MySQLRd("qnt_spedita"))
            devGridView.SetRowCellValue(xRow, devGridView.Columns("Note"), MySQLRd("note"))
        End While

        MySQLRd.Close()

        MySQLCmd.Dispose()

        MySQLDB.Dispose()
    End Sub

    ''' <summary>
    ''' Deleting requires the "D00" permission. The header is deactivated through RsDisattivaRecord,
    ''' and the items are removed only when that call returns True.
    ''' </summary>
    Private Sub btnElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        Dim MySQLDB As New MySqlConnection
        Dim MySQLCmd As New MySqlCommand
        Dim MySQLRd As MySqlDataReader
        Dim xRow As Integer = 0

        If GetAutorizzazioneUtente("D00") = False Then
            Exit Sub
        End If

        'Disattivo il record
        If RsDisattivaRecord("bolle", "id_sys", Val(Me.txtId_sys.Text)) Then
            'Rimuovo tutti gli elementi e aggiorno le quantità
            MySQLDB.ConnectionString = m_ConnectionString
            MySQLDB.Open()

            On Error Resume Next

            MySQLCmd.Connection = MySQLDB
            ' The id is passed through Val, so the statement always contains a number.
            MySQLCmd.CommandText = "DELETE FROM bolle_item WHERE id_bol=" & Val(Me.txtId_sys.Text)
            MySQLRd = MySQLCmd.ExecuteReader
            MySQLRd.Close()
            MySQLCmd.Dispose()
            MySQLDB.Dispose()

            'Gestisco il magazzino
            For xRow = 0 To devGridView.RowCount - 1
                Call SpedizioneAggiornaQnt(devGridView.GetRowCellValue(xRow, devGridView.Columns("id_acc")))
            Next

            Call PulisciForm()
        End If
    End Sub

    Private Sub btnFornitoreRicerca_Click(sender As Object, e As System.EventArgs) Handles btnFornitoreRicerca.Click
        Call SceltaFornitore()
        txtColli.Focus()
    End Sub

    ''' <summary>
    ''' Runs only when the user actually changed the text. A numeric id that getRecord confirms is
    ''' copied to the Tag; anything else opens the search dialog, and an empty box clears the
    ''' supplier completely.
    ''' </summary>
    Private Sub txtFornitore_Leave(sender As Object, e As System.EventArgs) Handles txtFornitore.Leave
        If txtFornitore.IsModified = False Then
            Exit Sub
        End If

        If txtFornitore.Text <> String.Empty Then
            If IsNumeric(txtFornitore.Text) Then
                If getRecord("Fornitori", "id_sys", txtFornitore.Text, "Ragione", txtFornitoreDescrizione.Text) = True Then
                    txtFornitore.Tag = txtFornitore.Text
                Else
                    'Apro la ricerca
                    Call SceltaFornitore()
                End If
            Else
                Call SceltaFornitore()
            End If
        Else
            txtFornitore.Tag = String.Empty
            txtFornitore.Text = String.Empty
            txtFornitoreDescrizione.Text = String.Empty
        End If

        txtColli.Focus()
    End Sub

    ''' <summary>
    ''' Opens the shared frmSceltaDati instance in supplier mode, filtered on Ragione. Choosing a
    ''' row sets the supplier id, its name and a carrier through getClienteDicitura; cancelling
    ''' clears the supplier.
    ''' </summary>
    Private Sub SceltaFornitore()
        Dim dRow As DataRow = Nothing

        'Apro la maschera di ricerca
        frmSceltaDati.m_TipoRicerca = "FOR"
        frmSceltaDati.m_FilterColumnName = "Ragione"

        If frmSceltaDati.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            dRow = frmSceltaDati.m_DataRowSelect

            txtFornitore.Tag = dRow("Id_sys").ToString
            txtFornitore.Text = dRow("Id_sys").ToString
            txtFornitoreDescrizione.Text = dRow("Ragione").ToString

            'Vado a cercare la dicitura su clienti_dicitura
            Call getClienteDicitura(txtFornitore.Tag, txtVettore.Text, txtVettoreDescrizione.Text)

            txtVettore.Tag = txtVettore.Text
        Else
            txtFornitore.Tag = String.Empty
            txtFornitore.Text = String.Empty
            txtFornitoreDescrizione.Text = String.Empty
        End If

        ' The default form instance is disposed after each use, so the next search works on a
        ' fresh instance.
        frmSceltaDati.Dispose()
    End Sub

    Private Sub btnVettoreRicerca_Click(sender As Object, e As System.EventArgs) Handles btnVettoreRicerca.Click
        Dim dRow As DataRow = Nothing

        'Apro la maschera di ricerca
        frmSceltaDati.m_TipoRicerca = "VET"

        ' Cancelling this dialog leaves the current carrier unchanged, unlike the supplier search,
        ' which clears its fields.
        If frmSceltaDati.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            dRow = frmSceltaDati.m_DataRowSelect

            txtVettore.Text = dRow("Id_sys").ToString
            txtVettore.Tag = dRow("Id_sys").ToString
            txtVettoreDescrizione.Text = dRow("Nome").ToString
        End If

        frmSceltaDati.Dispose()

        txtSpedizione.Focus()
    End Sub

    Private Sub btnSpedizioneRicerca_Click(sender As Object, e As System.EventArgs) Handles btnSpedizioneRicerca.Click
        Dim dRow As DataRow = Nothing

        'Apro la maschera di ricerca
        frmSceltaDati.m_TipoRicerca = "SPE"

        ' Cancelling this dialog leaves the current shipment reason unchanged.
        If frmSceltaDati.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            dRow = frmSceltaDati.m_DataRowSelect

            Me.txtSpedizione.Text = dRow("Id_sys").ToString
            txtSpedizione.Tag = dRow("Id_sys").ToString
            Me.txtSpedizioneDescrizione.Text = dRow("Descrizione").ToString
        End If

        frmSceltaDati.Dispose()

        txtNote.Focus()
    End Sub

    Private Sub devGridListaDDT_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles devGrid.MouseClick
        ' A right click on the grid opens the context menu at the cursor position.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.popMenu.ShowPopup(Cursor.Position)
        End If
    End Sub

    Private Sub btnStampaDDT_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaDDT.ItemClick
        ' Printing needs a saved shipment, since the report is chosen by the id in txtId_sys.
        If Me.txtId_sys.Text = Nothing Then
            MsgBox("Attenzione, selezionare una spedizione per poter eseguire le stampe.", vbExclamation)
            Exit Sub
        End If

        Call mdlReport.ReportFornitoriSpedizioni(Val(Me.txtId_sys.Text), False)
    End Sub

    Private Sub btnStampaOrdineAcquisto_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaOrdineAcquisto.ItemClick
        If Me.txtId_sys.Text = Nothing Then
            MsgBox("Attenzione, selezionare una spedizione per poter eseguire le stampe.", vbExclamation)
            Exit Sub
        End If

        Call mdlReport.ReportFornitoriOrdine(Val(Me.txtId_sys.Text), False)
    End Sub

    Private Sub barAggiungiRiga_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAggiungiRiga.ItemClick
        ' A supplier counts as selected only once its description has been filled by a lookup or
        ' the search; its id in the Tag is used to filter the next dialog.
        If txtFornitoreDescrizione.Text = String.Empty Then
            MsgBox("Attenzione, selezionare prima un Fornitore.", vbExclamation)
            Exit Sub
        End If

        'Apro la maschera di scelta partnumber lavorazioni di un certo cliente
        Call SceltaPartnumberSpedizione()
    End Sub

    ''' <summary>
    ''' Opens a new frmSceltaDati in multi-select mode, filtered on the supplier id, and passes the
    ''' checked rows on only when at least one was chosen. SelezionaPartnumberSpedizione relies on
    ''' that non-empty list.
    ''' </summary>
    Private Sub SceltaPartnumberSpedizione()
        Dim dlgDati As New frmSceltaDati
        Dim dtMultiselect As New ArrayList


        'Imposto il modo di ricerca
        dlgDati.m_TipoRicerca = "PAR_SPE"
        dlgDati.m_FilterSearch = txtFornitore.Tag
        dlgDati.m_SelectionModeCheckBox = True

        If dlgDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            dtMultiselect = dlgDati.m_DataTableSelect

            If dtMultiselect.Count > 0 Then

                Call SelezionaPartnumberSpedizione(dtMultiselect)

            End If
        End If

        'Non faccio più vedere la form
        dlgDati.Dispose()
    End Sub

    ''' <summary>
    ''' Builds one query for all checked work records and appends one grid row per result group. It
    ''' runs on the shared connDB instead of opening its own connection.
    ''' </summary>
    Private Sub SelezionaPartnumberSpedizione(ByVal drSelectMulti As ArrayList)
        Dim dRc As DataRow = Nothing
        Dim xR As Integer = Nothing
        Dim qntSpedita As Long = 0
        Dim MySqlCmd As New MySqlCommand
        Dim MySqlRs As MySqlDataReader

        'Definisco il comando per ricercare i record
        '--------------------------------------------------------------------------------------------
        On Error Resume Next

        MySqlCmd.Connection = connDB
        MySqlCmd.CommandText = "SELECT lavorazioni.id_sys, lavorazioni.id_acc, lavorazioni.stato, accettazioni.anno, accettazioni.numero, partnumber.codice, partnumber.descrizione, accettazioni.riferimento_ciclo, accettazioni.quantita, sum(lavorazioni.qnt_scarto) as qnt_sca FROM lavorazioni, accettazioni, partnumber, Normative Where lavorazioni.id_acc = accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys AND lavorazioni.id_nor=normative.id_sys"

        ' The first selected id opens the parenthesis and the rest are joined with OR. For
        ' example, ids 12 and 15 produce " AND (lavorazioni.id_sys='12' OR
        ' lavorazioni.id_sys='15')". The closing parenthesis below therefore assumes at least one
        ' item.
        For xR = 0 To drSelectMulti.Count - 1
            dRc = CType(drSelectMulti.Item(xR), DataRow)

            If xR = 0 Then
                MySqlCmd.CommandText &= " AND (lavorazioni.id_sys='" & Val(dRc.Item(0).ToString) & "'"
            Else
                MySqlCmd.CommandText &= " OR lavorazioni.id_sys='" & Val(dRc.Item(0).ToString) & "'"
            End If
        Next
        MySqlCmd.CommandText &= ")"

        'Aggiungo il raggruppamento per id_acc
        MySqlCmd.CommandText &= "GROUP BY lavorazioni.id_acc, lavorazioni.stato"

        'Apro la connessione ed eseguo la query
        MySqlRs = MySqlCmd.ExecuteReader
        While MySqlRs.Read
            devGridView.AddNewRow()
            xR = devGridView.GetRowHandle(devGridView.DataRowCount)

            'Riempio le colonne della griglia fornitore
            If devGridView.IsNewItemRow(xR) Then
                ' id_sys starts empty, which is how SalvaLegami recognises the row as new and
                ' inserts it.
                devGridView.SetRowCellValue(xR, devGridView.Columns("id_sys"), Nothing)
                devGridView.SetRowCellValue(xR, devGridView.Columns("id_lav"), MySqlRs("id_sys"))
                devGridView.SetRowCellValue(xR, devGridView.Columns("id_acc"), MySqlRs("id_acc"))
                devGridView.SetRowCellValue(xR, devGridView.Columns("Ricezione"), MySqlRs("anno") & "/" & MySqlRs("numero"))
                devGridView.SetRowCellValue(xR, devGridView.Columns("PartNumber"), MySqlRs("codice") & "-" & MySqlRs("descrizione"))
                devGridView.SetRowCellValue(xR, devGridView.Columns("Rif. cliente"), MySqlRs("riferimento_ciclo"))

                'Qnt. accettata
                qntSpedita = CLng(MySqlRs("quantita") - MySqlRs("qnt_sca"))
                devGridView.SetRowCellValue(xR, devGridView.Columns("Qnt. accettata"), qntSpedita)

                'Qnt. spedita
                Dim qSpedita As Long = getQntSpedita(CLng(MySqlRs("id_acc")), CLng(MySqlRs("id_sys")))

                devGridView.SetRowCellValue(xR, devGridView.Columns("Qnt. spedita"), qSpedita)

                'Qnt. da spedire
                devGridView.SetRowCellValue(xR, devGridView.Columns("Qnt. da spedire"), qntSpedita - qSpedita)

                Dim pFor As Decimal = getPrezzoFornitore(CLng(MySqlRs("id_acc")), CLng(MySqlRs("id_sys")))

                devGridView.SetRowCellValue(xR, devGridView.Columns("PrezzoFornitore"), pFor)

                'Totale
                devGridView.SetRowCellValue(xR, devGridView.Columns("Totale"), pFor * (qntSpedita - qSpedita))

                devGridView.SetRowCellValue(xR, devGridView.Columns("Note"), "")

                ' The row is committed to the table only when part of the quantity is still
                ' unshipped, that is, when the net accepted quantity differs from what
                ' getQntSpedita reports.
                If Val(MySqlRs("quantita") - MySqlRs("qnt_sca")) <> Val(getQntSpedita(CLng(MySqlRs("id_acc")), CLng(MySqlRs("id_sys")))) Then
                    devGridView.UpdateCurrentRow()
                    devGridView.RefreshData()
                End If
            End If
        End While
        MySqlRs.Close()

        MySqlCmd.Dispose()
    End Sub

    ''' <summary>
    ''' Same flow as the supplier box: unchanged text is ignored, a confirmed numeric id goes to the
    ''' Tag, other text opens the search, and empty text clears the fields.
    ''' </summary>
    Private Sub txtSpedizione_Leave(sender As Object, e As System.EventArgs) Handles txtSpedizione.Leave
        If txtSpedizione.IsModified = False Then
            Exit Sub
        End If

        If txtSpedizione.Text <> String.Empty Then
            If IsNumeric(txtSpedizione.Text) Then
                If getRecord("causali_spedizioni", "id_sys", txtSpedizione.Text, "Descrizione", txtSpedizioneDescrizione.Text) = True Then
                    txtSpedizione.Tag = txtSpedizione.Text
                Else
                    Call btnSpedizioneRicerca_Click(Nothing, Nothing)
                End If
            Else
                Call btnSpedizioneRicerca_Click(Nothing, Nothing)
            End If
        Else
            txtSpedizione.Tag = String.Empty
            txtSpedizione.Text = String.Empty
            txtSpedizioneDescrizione.Text = String.Empty
        End If

        txtVettore.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern for the carrier, checked against table vettori by Nome, with focus then moving
    ''' to the notes.
    ''' </summary>
    Private Sub txtVettore_Leave(sender As Object, e As System.EventArgs) Handles txtVettore.Leave
        If txtVettore.IsModified = False Then
            Exit Sub
        End If

        If txtVettore.Text <> String.Empty Then
            If IsNumeric(txtVettore.Text) Then
                If getRecord("vettori", "id_sys", txtVettore.Text, "Nome", txtVettoreDescrizione.Text) = True Then
                    txtVettore.Tag = txtVettore.Text
                Else
                    Call btnVettoreRicerca_Click(Nothing, Nothing)
                End If
            Else
                Call btnVettoreRicerca_Click(Nothing, Nothing)
            End If
        Else
            txtVettore.Tag = String.Empty
            txtVettore.Text = String.Empty
            txtVettoreDescrizione.Text = String.Empty
        End If

        txtNote.Focus()
    End Sub

    ''' <summary>
    ''' Removes the focused row in three steps: its bolle_item record is deleted first, then the
    ''' acceptance quantity is recalculated, and only then is the grid row dropped. If the database
    ''' delete fails, the row stays in the grid.
    ''' </summary>
    Private Sub barElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barElimina.ItemClick
        Dim iRow As Integer = devGridView.FocusedRowHandle

        If iRow < 0 Then
            Exit Sub
        End If

        If MsgBox("Attenzione, vuoi eliminare la riga selezionata?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        'Eseguo l'eliminazione su per db
        If deleteRowItem(devGridView.GetRowCellValue(iRow, "id_sys").ToString) = False Then Exit Sub

        'Ripristino la quantità nella lavorazione
        Call SpedizioneAggiornaQnt(devGridView.GetRowCellValue(iRow, "id_acc"))

        'Elimino la riga
        devGridView.DeleteRow(iRow)
    End Sub

    ''' <summary>
    ''' Deletes one bolle_item by id on its own connection. It returns False after showing the error
    ''' text, and both objects are disposed on either path.
    ''' </summary>
    Function deleteRowItem(ByVal sIdRow As String) As Boolean
        Dim MySqlConn As New MySqlConnection
        Dim MySqlCmd As New MySqlCommand

        MySqlConn.ConnectionString = m_ConnectionString
        MySqlConn.Open()

        MySqlCmd.Connection = MySqlConn
        MySqlCmd.CommandText = "DELETE  FROM bolle_item WHERE id_sys=" & Val(sIdRow)

        Try
            MySqlCmd.ExecuteNonQuery()
        Catch
            MsgBox(Err.Description)
            MySqlCmd.Dispose()
            MySqlConn.Dispose()
            Return False
        End Try

        'Distruggo oggetti mysql
        MySqlCmd.Dispose()

        MySqlConn.Dispose()

        Return True
    End Function


    ''' <summary>
    ''' Lets the user change the stored shipped quantity of a saved item by double-clicking its
    ''' "Qnt. spedita" cell, since that column is not editable in place.
    ''' </summary>
    Private Sub devGridView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles devGridView.DoubleClick
        Dim view As GridView = CType(sender, GridView)

        ' The mouse position is converted to grid coordinates so CalcHitInfo can tell which row
        ' and column were clicked.
        Dim pt As Point = view.GridControl.PointToClient(MousePosition)
        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(pt)

        If info.InRow OrElse info.InRowCell Then
            Dim rowHandle As Integer = info.RowHandle

            'Controllo che sia stata selezionata la colonna qnt spedita
            If info.Column IsNot Nothing AndAlso info.Column.FieldName = "Qnt. spedita" Then
                Dim dRrecord As New clsSqlDB
                Dim nuovoValore As String

                'Controllo che sia stata inserita correttamente la riga
                Dim idsysitem As Long = 0

                ' Rows without a numeric non-zero id_sys have no bolle_item record yet, so there
                ' is nothing to update and the click is ignored.
                If IsNumeric(devGridView.GetRowCellValue(rowHandle, "id_sys")) Then
                    idsysitem = CLng(devGridView.GetRowCellValue(rowHandle, "id_sys"))

                    If idsysitem <> 0 Then
                        'Chiedo la nuova quantità da spedire
                        nuovoValore = InputBox("Inserire la nuova quantita di spedizione:")

                        ' A non-numeric entry, including the empty text that InputBox returns on
                        ' cancel, stops the edit.
                        If IsNumeric(nuovoValore) = False Then
                            MsgBox("Attenzione, quantità inserita non valida!", vbExclamation)
                            Exit Sub
                        End If

                        'Aggiorno il valore della cella
                        devGridView.SetRowCellValue(rowHandle, "Qnt. spedita", nuovoValore)

                        'Aggiorno il record di bolle_item
                        dRrecord.MySqlConnection = connDB
                        dRrecord.sqlTable = "bolle_item"

                        ' Only qnt_spedita of this single bolle_item record is changed,
                        ' immediately and without going through Salva.
                        dRrecord.sqlSetField("qnt_spedita", nuovoValore, clsSqlDB.sqlTipoDati.Numerico)
                        dRrecord.sqlSetWhere("id_sys", idsysitem, clsSqlDB.sqlTipoDati.Numerico)
                        dRrecord.sqlUpdate()

                        If dRrecord.sqlErrorNumber <> 0 Then
                            MsgBox(dRrecord.sqlErrorDescription, vbCritical)
                            Exit Sub
                        End If

                        dRrecord = Nothing
                        MsgBox("Modifica quantità effettuata con successo.", vbInformation)
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Checks only the "Qnt. da spedire" column. Zero and empty are accepted as they are; any other
    ''' value must be numeric, not negative and no larger than accepted minus already shipped.
    ''' </summary>
    Private Sub devGridView_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles devGridView.ValidatingEditor
        Dim sSql As String = String.Empty
        Dim numeroSpedita As Integer = 0
        Dim qntSpedito As String = String.Empty
        Dim rowHandle As Integer = 0

        'Capisco quale colonna sta validando
        qntSpedito = devGridView.FocusedColumn.FieldName

        rowHandle = devGridView.FocusedRowHandle

        If qntSpedito = "Qnt. da spedire" Then
            If e.Value.ToString <> "0" Then
                If e.Value.ToString <> String.Empty Then
                    If IsNumeric(e.Value) = False Then
                        e.ErrorText = "Inserire un valore numerico valido!"
                        e.Valid = False
                        Exit Sub
                    End If

                    If e.Value < 0 Then
                        e.ErrorText = "Inserire un valore numerico valido!"
                        e.Valid = False
                        Exit Sub
                    End If

                    ' For example, with 100 accepted and 30 shipped, 70 passes and 80 is rejected.
                    If e.Value > (Val(devGridView.GetDataRow(rowHandle).Item("Qnt. accettata").ToString) - Val(devGridView.GetDataRow(rowHandle).Item("Qnt. spedita").ToString)) Then
                        e.ErrorText = "Inserite troppe quantità da spedire!"
                        e.Valid = False
                        Exit Sub
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub txtData_Validated(sender As Object, e As System.EventArgs) Handles txtData.Validated
        ' Keeps the year in step with a valid document date; an invalid date leaves txtAnno
        ' unchanged.
        If IsDate(txtData.Text) Then
            txtAnno.Text = Year(txtData.Text)
        End If
    End Sub
End Class
