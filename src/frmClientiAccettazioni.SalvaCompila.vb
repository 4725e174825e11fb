' Loads, validates and saves one acceptance record of the `accettazioni` table, together with its
' processing rows in `lavorazioni`. `Compila` reads the record whose id is in `txtId_sys` and
' fills the form, after `PulisciForm` has reset it. `Salva` runs `ControllaDatiSalvataggio` first.
' It then writes the header through `clsSqlDB` and passes the new id to `SalvaLegami`, which
' builds the `lavorazioni` rows from the normative grid. Whether `txtId_sys` is empty decides
' between insert and update in both `Salva` and `SalvaLegami`, so the order of those steps
' matters. `sStatoBenestareQualita`, set by `Compila`, is the state that `Salva` compares against
' for the quality-approval permission check.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraScheduler
Imports MySql.Data.MySqlClient

Partial Public Class frmClientiAccettazioni
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Resets every editor to blank. The client, part number and order Tags, which hold record ids,
    ''' go back to 0. `Compila` also calls this before filling, so values left from a previous
    ''' record never leak into the one being loaded.
    ''' </summary>
    Private Sub PulisciForm()
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtAnno.Text = String.Empty
        txtNumero.Text = String.Empty
        txtData.Text = String.Empty
        cmbTipoStampa.Text = String.Empty

        txtNumeroDDT.Text = String.Empty
        txtDataDDT.Text = String.Empty
        txtQntDDT.Text = String.Empty
        txtQntRicevuta.Text = String.Empty
        cmbRiparazione.Text = String.Empty
        cmbBenestareQualita.Text = String.Empty
        txtRifCicloCliente.Text = String.Empty

        txtStato.Text = String.Empty
        txtLavorazione.Text = String.Empty

        txtCliente.Text = String.Empty
        txtCliente.Tag = 0
        txtClienteDescrizione.Text = String.Empty
        txtPartNumber.Text = String.Empty
        txtPartNumber.Tag = 0
        txtPartnumberDescrizione.Text = String.Empty

        cmbGestioneVernice.Text = String.Empty
        txtListino.Text = String.Empty
        txtQntLavorazione.Text = String.Empty

        txtDataConsegna.Text = String.Empty
        txtOrdine.Text = String.Empty
        txtOrdine.Tag = 0
        txtOrdineDescrizione.Text = String.Empty

        txtDataRiferimento.Text = String.Empty

        txtNumeroOrdine.Text = String.Empty
        txtAnnoOrdine.Text = String.Empty
        txtQntOrdine.Text = String.Empty
        txtQntGiaRicevuta.Text = String.Empty
        txtLinea.Text = String.Empty

        txtRifCicloCliente.Text = String.Empty
        txtMateriale.Text = String.Empty
        txtDurezza.Text = String.Empty
        cmbRepartoLavorazione.Text = String.Empty

        ' The delay-reason lookup is reset through `EditValue` (0) rather than its text, because
        ' `Salva` stores `EditValue` as `id_ritardo`.
        cmbInfoRitardiLavorazione.EditValue = 0
        txtOperatore.Text = String.Empty

        txtNormativeAcc.Text = String.Empty
        txtNormativeAperte.Text = String.Empty


        ' The part-number note label is emptied and hidden. Nothing in this file shows it again,
        ' so other part-number code is responsible for displaying it.
        lblNotePN.Text = String.Empty
        lblNotePN.ToolTip = String.Empty
        lblNotePN.Visible = False


        txtNote.Text = String.Empty
        ' The normative data is rebuilt last. Focus then goes to the client field, the first value
        ' `ControllaDatiSalvataggio` requires.
        Call CreaStrutturaDatatableNormative()
        txtCliente.Focus()
    End Sub
    Private Sub btnSalva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Call Salva()

    End Sub

    ''' <summary>
    ''' With `On Error Resume Next`, a failing statement is skipped and execution continues.
    ''' Database failures therefore surface only through `sqlErrorNumber`, checked after the insert
    ''' or update.
    ''' </summary>
    Private Sub Salva()
        Dim oSqlDB As New clsSqlDB
        Dim sSqlCommand As String = String.Empty
        Dim sID As Long = 0

        On Error Resume Next

        If ControllaDatiSalvataggio() = False Then
            Exit Sub
        End If

        ' Only for users other than ADMIN (the login name is upper-cased before comparing).
        ' Example: a record was loaded with `benestare_qualita` at index 1, and the user has
        ' switched the combo to index 0. If `m_Login_Controllo_Qualita` is False, the save is
        ' abandoned.
        If m_Login_User.ToUpper <> "ADMIN" Then
            If (Val(txtId_sys.Text) <> 0) And (sStatoBenestareQualita = 1) Then
                If cmbBenestareQualita.SelectedIndex = 0 Then

                    If m_Login_Controllo_Qualita = False Then
                        MsgBox("Attenzione impossibile salvare la seguente accettazione, utente non abilitato per la disattivazione del controllo qualità!", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                End If
            End If
        End If
        ' Builds a list of the grid's warehouse items flagged `SottoScorta = "SI"` in `oTable`,
        ' matching grid `ID_MAG` against `oTable.Id_sys`. Rows with `ID_MAG` 0 are ignored, and an
        ' empty `oTable` skips the lookup.
        Dim sMateriali As String = String.Empty
        For i = 0 To devGridNormativeView.RowCount - 1
            If CInt(devGridNormativeView.GetRowCellValue(i, "ID_MAG")) > 0 Then
                If oTable.Rows.Count > 0 Then
                    Dim foundRows() As DataRow
                    foundRows = oTable.Select("Id_sys=" & CInt(devGridNormativeView.GetRowCellValue(i, "ID_MAG")))
                    If foundRows Is Nothing Then
                        Exit For
                    End If

                    If foundRows.Length > 0 Then
                        If foundRows(0).Item("SottoScorta").ToString = "SI" Then
                            sMateriali += " - " & devGridNormativeView.GetRowCellValue(i, "MAGAZZINO") & vbCrLf
                        End If
                    End If
                End If
            End If
        Next

        ' The below-stock list is only a warning: saving continues after the message.
        If sMateriali <> String.Empty Then
            MsgBox("Attenzione, ci sono i seguenti materiali sottoscorta: " + vbCrLf + sMateriali, MsgBoxStyle.Critical)
        End If

        ' In VB a string compared with `Nothing` also matches an empty string. A blank number is
        ' therefore replaced by the next progressive from `getProgressivoTabella` for the year in
        ' `txtAnno`.
        If txtNumero.Text = Nothing Then
            txtNumero.Text = getProgressivoTabella(txtAnno.Text, "accettazioni", "numero")

        End If


        oSqlDB.MySqlConnection = connDB
        oSqlDB.sqlTable = "accettazioni"
        oSqlDB.sqlSetField("Anno", txtAnno.Text, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("Numero", txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("data_ricezione", txtData.Text, clsSqlDB.sqlTipoDati.DataOra)
        ' Client and part number are saved from their Tags, which hold record ids, not from the
        ' visible text.
        oSqlDB.sqlSetField("id_cli", txtCliente.Tag, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("numero_ddt", txtNumeroDDT.Text, clsSqlDB.sqlTipoDati.Testo)
        oSqlDB.sqlSetField("data_ddt", txtDataDDT.Text, clsSqlDB.sqlTipoDati.DataOra)
        oSqlDB.sqlSetField("qnt_ddt", txtQntDDT.Text, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("qnt_ddt2", txtQntRicevuta.Text, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("id_par", txtPartNumber.Tag, clsSqlDB.sqlTipoDati.Numerico)
        ' Combo boxes are stored as their `SelectedIndex`, and `Compila` restores them the same
        ' way. Reordering a combo's items changes the meaning of rows already saved.
        oSqlDB.sqlSetField("gestione_vernice", cmbGestioneVernice.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("listino", txtListino.Text, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("quantita", txtQntLavorazione.Text, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("data_consegna", txtDataConsegna.Text, clsSqlDB.sqlTipoDati.DataOra)
        oSqlDB.sqlSetField("riferimento_ciclo", txtRifCicloCliente.Text, clsSqlDB.sqlTipoDati.Testo)

        oSqlDB.sqlSetField("materiale", txtMateriale.Text, clsSqlDB.sqlTipoDati.Testo)
        oSqlDB.sqlSetField("specifica_materiale", txtSpecificaMateriale.Text, clsSqlDB.sqlTipoDati.Testo)
        ' `id_rif` is taken from the order text box. `Compila` sets that text equal to the order
        ' Tag when the order record is found.
        oSqlDB.sqlSetField("id_rif", txtOrdine.Text, clsSqlDB.sqlTipoDati.Numerico)

        ' An empty reference date leaves `data_rif` out of the statement. An update then keeps the
        ' date already stored.
        If txtDataRiferimento.Text <> String.Empty Then
            oSqlDB.sqlSetField("data_rif", txtDataRiferimento.Text, clsSqlDB.sqlTipoDati.DataOra)
        End If

        ' Only a new record gets the initial flags `iniziato = N` and `stato = L`. Updates leave
        ' both columns as they are in the database.
        If txtId_sys.Text = Nothing Then
            oSqlDB.sqlSetField("iniziato", "N", clsSqlDB.sqlTipoDati.Testo)
            oSqlDB.sqlSetField("stato", "L", clsSqlDB.sqlTipoDati.Testo)
        End If

        oSqlDB.sqlSetField("tipo_stampa_cco", cmbTipoStampa.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("riparazione", cmbRiparazione.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("benestare_qualita", cmbBenestareQualita.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("id_ritardo", cmbInfoRitardiLavorazione.EditValue, clsSqlDB.sqlTipoDati.Numerico)
        oSqlDB.sqlSetField("codice_operatore", txtOperatore.Text, clsSqlDB.sqlTipoDati.Testo)

        oSqlDB.sqlSetField("reparto", cmbRepartoLavorazione.Text, clsSqlDB.sqlTipoDati.Testo)

        ' `flag` is always written as `A`. `Compila` locks the form when it reads `D` in this
        ' column.
        oSqlDB.sqlSetField("flag", "A", clsSqlDB.sqlTipoDati.Testo)
        oSqlDB.sqlSetField("note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
        oSqlDB.sqlSetField("sigle_nor_acc", txtNormativeAcc.Text, clsSqlDB.sqlTipoDati.Testo)
        oSqlDB.sqlSetField("sigle_nor_acc_residue", txtNormativeAperte.Text, clsSqlDB.sqlTipoDati.Testo)
        ' An empty `txtId_sys` means the record has never been saved, so it is inserted. Otherwise
        ' the row with that `Id_sys` is updated.
        If txtId_sys.Text = Nothing Then
            oSqlDB.sqlInsert()
        Else
            oSqlDB.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            oSqlDB.sqlUpdate()
        End If

        If oSqlDB.sqlErrorNumber <> 0 Then
            MsgBox(oSqlDB.sqlErrorDescription, MsgBoxStyle.Critical)


        Else
            ' `SalvaLegami` must run before `txtId_sys` is filled in. It tests whether `txtId_sys`
            ' is still empty to choose between inserting fresh `lavorazioni` rows and rebuilding
            ' the existing ones.
            Call SalvaLegami(oSqlDB.sqlID)
            txtId_sys.Text = oSqlDB.sqlID
            txtCodice.Text = txtId_sys.Text
            ' After the id is known, the code field mirrors it and `AggiornaPartnumberNormative`
            ' runs with the saved record in place.
            Call AggiornaPartnumberNormative()

            ' Barcodes are printed after every save except when the acceptance is in state `F`.
            ' When the grid has rows, the user may choose No, and the form moves to a new record
            ' through `btnNuovo_ItemClick`.
            If devGridNormativeView.RowCount < 1 Then
                If txtStato.Text <> "F" Then
                    Call StampaBarcode()
                End If

                MsgBox("Accettazione " + txtNumero.Text + " del " + txtData.Text + " salvata con successo.", MsgBoxStyle.Information)
            Else

                If txtStato.Text <> "F" Then
                    Call StampaBarcode()
                End If

                If MsgBox("Accettazione " + txtNumero.Text + " del " + txtData.Text + " salvata con successo." + vbCrLf + vbCrLf + "Vuoi rimanere su questa registrazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    btnNuovo_ItemClick(Nothing, Nothing)
                End If
            End If
            oSqlDB = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order. The first failure shows its message and returns False, so the
    ''' user sees one problem per attempt. Saving a record in state `F` needs an explicit Yes first.
    ''' </summary>
    Private Function ControllaDatiSalvataggio() As Boolean

        If txtStato.Text = "F" Then
            If MsgBox("Attenzione, aggiornare l'accettazione selezionata con stato FINITO?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return False
            End If
        End If

        If txtCliente.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Cliente' è vuoto.", MsgBoxStyle.Exclamation)
            Return False
        End If

        If txtNumeroDDT.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Numero DDT' è vuoto. ", MsgBoxStyle.Exclamation)
            Return False
        End If

        If txtDataDDT.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Data DDT' è vuoto. ", MsgBoxStyle.Exclamation)
            Return False
        End If

        If txtPartNumber.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Partnumber' è vuoto. ", MsgBoxStyle.Exclamation)
            Return False
        End If

        If cmbGestioneVernice.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Gestione Vernice' è vuoto. ", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' The price-list value is optional but must be numeric when given. For example, "12,50"
        ' passes only if `IsNumeric` accepts the current culture's format.
        If txtListino.Text <> String.Empty AndAlso Not IsNumeric(txtListino.Text) Then
            MsgBox("Attenzione, il campo 'Listino' non è valido. ", MsgBoxStyle.Exclamation)
            Return False
        End If

        If txtQntLavorazione.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Qnt Lavorazione' è vuoto. ", MsgBoxStyle.Exclamation)
            Return False
        End If

        If cmbRepartoLavorazione.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Reparto Lavorazione' è vuoto. ", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' At least one normative row must be present in the grid before anything is written.
        If (devGridNormativeView.DataRowCount = 0) Then
            MsgBox("Attenzione, non ci sono Normative selezionate.", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' `Val` reads only the leading numeric part, and an empty field gives 0. With 12 in
        ' processing and 10 received, the save is refused. With received left blank, any positive
        ' processing quantity is refused.
        If Val(txtQntLavorazione.Text) > Val(txtQntRicevuta.Text) Then
            MsgBox("Attenzione, le quantita in lavorazione sono maggiori delle quantita ricevute.", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Writes one `lavorazioni` row per normative grid row for acceptance `id_acc`. Only the first
    ''' row written gets `stato = C`, tracked by `bPrimo`. Each new row id is copied back into the
    ''' grid's `id_sys` cell.
    ''' </summary>
    Private Sub SalvaLegami(ByVal id_acc As Long)

        Dim j As Integer = 0
        Dim oSqlDB As New clsSqlDB
        Dim sSqlCommand As String = String.Empty
        Dim bPrimo As Boolean = False

        On Error Resume Next

        ' Commits any cell still being edited in the grid, so the values read below include the
        ' user's last change.
        devGridNormativeView.CloseEditor()
        devGridNormativeView.UpdateCurrentRow()

        ' First save of the acceptance: every grid row is inserted. Positions are 1-based, so grid
        ' rows 0, 1, 2 become positions 1, 2, 3.
        If txtId_sys.Text = String.Empty Then

            For j = 0 To devGridNormativeView.RowCount - 1

                oSqlDB = New clsSqlDB
                oSqlDB.MySqlConnection = connDB
                oSqlDB.sqlTable = "lavorazioni"

                oSqlDB.sqlSetField("id_acc", id_acc, clsSqlDB.sqlTipoDati.Numerico)
                oSqlDB.sqlSetField("posizione", j + 1, clsSqlDB.sqlTipoDati.Numerico)
                oSqlDB.sqlSetField("id_nor", devGridNormativeView.GetRowCellValue(j, "ID_NOR"), clsSqlDB.sqlTipoDati.Numerico)
                oSqlDB.sqlSetField("id_mag", devGridNormativeView.GetRowCellValue(j, "ID_MAG"), clsSqlDB.sqlTipoDati.Numerico)

                ' Only the row at `j = 0` gets `stato = C`. After it `bPrimo` is True, so the
                ' `Else` branch never sets a state.
                If j = 0 Then
                    oSqlDB.sqlSetField("stato", "C", clsSqlDB.sqlTipoDati.Testo)
                    bPrimo = True
                Else
                    If Not bPrimo Then
                        oSqlDB.sqlSetField("stato", "C", clsSqlDB.sqlTipoDati.Testo)
                        bPrimo = True
                    End If
                End If

                oSqlDB.sqlInsert()
                ' On the first insert error, the message is shown and the loop stops. Rows
                ' inserted before that remain in the table.
                If oSqlDB.sqlErrorNumber <> 0 Then
                    MsgBox(oSqlDB.sqlErrorDescription, MsgBoxStyle.Critical)
                    Exit Sub
                Else
                    devGridNormativeView.SetRowCellValue(j, "id_sys", oSqlDB.sqlID)
                    devGridNormativeView.UpdateCurrentRow()
                    devGridNormativeView.RefreshData()
                End If

            Next

            ' Runs only on the first save: the order linked through `txtOrdine.Tag` is updated
            ' with the received quantity.
            Call AggiornaQNTOrdine(txtOrdine.Tag, txtQntRicevuta.Text)

        Else

            ' Existing acceptance not in state `F`: all its `lavorazioni` are deleted, then
            ' re-created from the grid. An acceptance in state `F` leaves its rows untouched.
            If txtStato.Text <> "F" Then

                Call EliminaLavorazioniAccettazione(id_acc)
                For j = 0 To devGridNormativeView.RowCount - 1
                    ' Grid rows in state `F` are not re-inserted. Here `posizione` is the grid
                    ' index `j` itself, so the first grid row is stored at position 0.
                    If devGridNormativeView.GetRowCellValue(j, "STATO") <> "F" Then
                        oSqlDB = New clsSqlDB
                        oSqlDB.MySqlConnection = connDB
                        oSqlDB.sqlTable = "lavorazioni"

                        oSqlDB.sqlSetField("id_acc", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                        oSqlDB.sqlSetField("posizione", j, clsSqlDB.sqlTipoDati.Numerico)
                        oSqlDB.sqlSetField("id_nor", devGridNormativeView.GetRowCellValue(j, "ID_NOR").ToString, clsSqlDB.sqlTipoDati.Numerico)
                        oSqlDB.sqlSetField("id_mag", devGridNormativeView.GetRowCellValue(j, "ID_MAG").ToString, clsSqlDB.sqlTipoDati.Numerico)

                        ' The first non-`F` row inserted in this pass gets `stato = C`, whatever
                        ' its grid position.
                        If Not bPrimo Then
                            oSqlDB.sqlSetField("stato", "C", clsSqlDB.sqlTipoDati.Testo)
                            bPrimo = True
                        End If

                        oSqlDB.sqlInsert()
                        If oSqlDB.sqlErrorNumber <> 0 Then
                            MsgBox(oSqlDB.sqlErrorDescription, MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            devGridNormativeView.SetRowCellValue(j, "id_sys", oSqlDB.sqlID)
                            devGridNormativeView.UpdateCurrentRow()
                            devGridNormativeView.RefreshData()

                        End If

                    End If
                Next
            End If

        End If

    End Sub
    ''' <summary>
    ''' Uses its own connection built from `m_ConnectionString` rather than the shared `connDB`. It
    ''' is disposed once the header row has been read.
    ''' </summary>
    Public Sub Compila()
        Dim oSqlConn As New MySqlConnection
        Dim oSqlComm As New MySqlCommand
        Dim strSql As String = String.Empty

        Dim oRead As MySqlDataReader

        ' Errors are skipped line by line. For example, a NULL `data_rif` makes `CDate` fail, so
        ' `txtDataRiferimento` stays empty as `PulisciForm` left it.
        On Error Resume Next
        oSqlConn.ConnectionString = m_ConnectionString
        oSqlConn.Open()

        oSqlComm.Connection = oSqlConn
        ' The id is passed through `Val`, so a blank or non-numeric `txtId_sys` queries id 0.
        oSqlComm.CommandText = "SELECT * FROM accettazioni " & _
                          " WHERE Id_sys='" & Val(txtId_sys.Text) & "'"


        oRead = oSqlComm.ExecuteReader()

        ' When no row matches, the form is not cleared and keeps its current contents.
        If oRead.Read Then
            Call PulisciForm()

            txtId_sys.Text = oRead("Id_sys").ToString
            txtCodice.Text = oRead("Id_sys").ToString
            txtAnno.Text = oRead("Anno").ToString
            txtNumero.Text = oRead("Numero").ToString
            txtData.Text = FormatDateTime(CDate(oRead("data_ricezione")), DateFormat.ShortDate)
            txtStato.Text = oRead("stato")
            txtLavorazione.Text = oRead("iniziato")

            txtCliente.Tag = oRead("id_cli").ToString
            ' The client name is looked up from the client id in `Clienti.Ragione`. The client
            ' field shows the id only when that lookup returns True.
            If getRecord("Clienti", "id_sys", txtCliente.Tag, "Ragione", txtClienteDescrizione.Text) = True Then
                txtCliente.Text = txtCliente.Tag
            End If

            ' Part-number details are loaded only when a part number is set (id greater than 0).
            ' `CompilaDatiPartNumber` then fills the dependent fields.
            If oRead("id_par").ToString > 0 Then
                txtPartNumber.Tag = oRead("id_par").ToString
                txtPartNumber.Text = oRead("id_par").ToString
                txtPartnumberDescrizione.Text = GetPartNumber(txtPartNumber.Tag)
                Call CompilaDatiPartNumber()
            End If

            txtNumeroDDT.Text = oRead("numero_ddt").ToString
            txtDataDDT.Text = FormatDateTime(CDate(oRead("data_ddt").ToString), DateFormat.ShortDate)
            txtQntDDT.Text = oRead("qnt_ddt").ToString
            txtQntRicevuta.Text = oRead("qnt_ddt2").ToString


            txtListino.Text = FormatNumber((oRead("listino")), 2)
            txtQntLavorazione.Text = oRead("quantita").ToString

            txtDataConsegna.Text = FormatDateTime(CDate(oRead("data_consegna").ToString), DateFormat.ShortDate)

            txtRifCicloCliente.Text = oRead("riferimento_ciclo").ToString

            txtMateriale.Text = oRead("materiale").ToString

            txtSpecificaMateriale.Text = oRead("specifica_materiale").ToString


            txtOrdine.Tag = oRead("id_rif").ToString

            ' The order field shows the order id only when a matching `Ordini_partnumber` record
            ' is found.
            If getRecord("Ordini_partnumber", "id_sys", txtOrdine.Tag, "Numero", txtOrdineDescrizione.Text) = True Then
                txtOrdine.Text = txtOrdine.Tag
            End If

            txtDataRiferimento.Text = FormatDateTime(CDate(oRead("data_rif")), DateFormat.ShortDate)
            cmbTipoStampa.SelectedIndex = oRead("tipo_stampa_cco")

            cmbGestioneVernice.SelectedIndex = oRead("gestione_vernice")


            cmbRiparazione.SelectedIndex = oRead("riparazione")
            cmbBenestareQualita.SelectedIndex = oRead("benestare_qualita")
            ' Keeps the quality-approval index as loaded. `Salva` compares the combo against it to
            ' detect a non-ADMIN user switching approval off.
            sStatoBenestareQualita = cmbBenestareQualita.SelectedIndex
            txtOperatore.Text = oRead("codice_operatore")
            cmbInfoRitardiLavorazione.EditValue = oRead("id_ritardo").ToString
            cmbRepartoLavorazione.Text = oRead("reparto").ToString
            txtNote.Text = oRead("Note").ToString

            txtNormativeAcc.Text = oRead("sigle_nor_acc").ToString
            txtNormativeAperte.Text = oRead("sigle_nor_acc_residue").ToString

            ' Flag `D` locks the record: saving, deleting, duplicating, printing, splitting,
            ' reordering and the normative grid are all disabled.
            If oRead("Flag").ToString = "D" Then

                btnPulisci.Enabled = False
                btnSalva.Enabled = False
                btnElimina.Enabled = False
                btnAggiorna.Enabled = False
                btnDuplica.Enabled = False


                btnStampa.Enabled = False
                btnDividiLavorazione.Enabled = False

                devGridNormative.Enabled = False
                btnPortaSopra.Enabled = False
                btnPortaSotto.Enabled = False

            End If


        End If
        oRead.Close()

        oSqlComm.Dispose()
        oSqlConn.Dispose()

        ' Customer-reference details are filled only for a loaded order id that is non-empty and
        ' non-zero.
        If (CStr(txtOrdine.Tag) <> String.Empty) AndAlso (Val(txtOrdine.Tag) <> 0) Then
            Call CompilaRiferimentoCliente()
        End If

        ' The normative grid is refilled even when no header row was found.
        Call CompilaGridListaNormative()

        txtAnno.Focus()
    End Sub

End Class
