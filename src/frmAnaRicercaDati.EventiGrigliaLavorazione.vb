' Event handlers for a search form whose grid and toolbar behave differently depending on the mode
' code in m_TipoRicerca (MAG, LAV, LDI, ACC, STR, UTE, SCT). Double-click, Enter and several
' buttons either pick a row through SelezionaRiga or open another form for the focused row, and
' refresh actions call CompilaGrid. In LDI mode the start button runs a chain: CreaCicloLavoro
' calls InizioSalvataggio, which calls CreaAccettazione and then CreaLavorazione to copy an
' acceptance and its processing steps. After that, CreaCicloLavoro marks the split row as
' activated and reloads the grid. The remaining handlers only change how rows and cells are
' coloured, aligned and formatted.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraBars

Partial Public Class frmAnaRicercaDati
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' In MAG mode only a double-click on a cell of the nAccettazioniAttive column opens the active
    ''' acceptances for that warehouse item; any other cell, and every other mode, falls through to
    ''' SelezionaRiga.
    ''' </summary>
    Private Sub devGrid_DoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles devGrid.DoubleClick

        'ESEGUO UNA DOPPIO CILK SU UN CAMPO
        If m_TipoRicerca.ToUpper = "MAG" Then
            Dim devView As GridView = CType(devGrid.GetViewAt(e.Location), GridView)
            Dim hi As GridHitInfo = devView.CalcHitInfo(New Point(e.X, e.Y))

            If hi.InRowCell Then

                'LANCIO LA MASCHERA DELLE ACCETTAZIONI DI QUESTO ARTICOLO
                If hi.Column.FieldName = "nAccettazioniAttive" Then

                    Dim sSQL As String = ""
                    Dim dr As DataRow = Nothing

                    'mi trovo l'id_sys della riga del magazzino
                    Dim id_sys As Long
                    ' From here on, a failing statement in this handler is skipped and execution
                    ' continues with the next one.
                    On Error Resume Next

                    ' The row is taken from the focused row, not from the clicked position; with
                    ' no focused row, the first grid row is used.
                    dr = devGridView.GetDataRow(devGridView.FocusedRowHandle)
                    If dr Is Nothing Then
                        If devGridView.RowCount > 0 Then
                            dr = devGridView.GetDataRow(0)
                        End If
                    End If
                    If dr Is Nothing Then Exit Sub

                    ' An empty or non-numeric Id_sys fails the conversion, the assignment is
                    ' skipped under Resume Next, and id_sys keeps its initial 0, so the next line
                    ' leaves.
                    id_sys = dr.Item("Id_sys").ToString
                    If id_sys = 0 Then Exit Sub

                    'filtro la griglia con id_sys del magazzino
                    Dim frmFrm As New EvdaDex.frmAnaRicercaDati

                    ' A new instance of this same form is opened in ACC mode. It is grouped by
                    ' Data, filtered and ordered by Numero, and receives the warehouse id through
                    ' m_filter_vernice before it is shown.
                    frmFrm.m_TipoRicerca = "ACC"
                    frmFrm.m_FilterColumnName = "Numero"
                    frmFrm.m_GroupColumnName = "Data"
                    frmFrm.m_OrderColumnName = "Numero"
                    frmFrm.m_filter_vernice = id_sys
                    frmMDI.openFormDocument(frmFrm, "Accettazioni Attive", id_sys)

                Else
                    SelezionaRiga()

                End If
            End If

        Else
            'ESEGUO LO STESSO CODICE DELLO SELEZIONARIGA
            SelezionaRiga()
        End If

    End Sub

    ''' <summary>
    ''' In LAV mode this opens the ODL edit form for the focused row after a yes/no confirmation.
    ''' The row is labelled as the year of its Data column, a slash, and its Numero. Other modes
    ''' only select the row.
    ''' </summary>
    Private Sub btnModifica_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnModifica.ItemClick

        If m_TipoRicerca.ToUpper = "LAV" Then

            Dim frmChild As New EvdaDex.frmODLModifica
            Dim ID_SYS As String
            ID_SYS = devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "id_sys")

            Dim Numero As String
            Numero = Year(devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "Data")) & "/" & devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "Numero")

            ' A missing id_sys (Nothing or empty) compares equal to vbNullString in VB string
            ' comparison, so in that case no form is opened.
            If ID_SYS <> vbNullString Then

                Dim Risposta As Integer

                Risposta = MsgBox("Vuoi visualizzare o modificare la seguente lavorazione " & Numero & " ?", MsgBoxStyle.Question + vbYesNo)
                If Risposta = vbNo Then Exit Sub

                ' The edit form gets the id before it is opened, so it is already set when
                ' openFormDocument receives it.
                frmChild.m_ID_ACC = ID_SYS
                frmMDI.openFormDocument(frmChild, "Scheda Lavorazione", frmChild.m_ID_ACC)
            End If

        Else
            'ESEGUO LO STESSO CODICE DELLO SELEZIONARIGA
            SelezionaRiga()

        End If

    End Sub

    Private Sub devGridView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles devGridView.KeyUp

        'ESEGUO LO STESSO CODICE DELLO SELEZIONARIGA
        If e.KeyCode = Keys.Enter Then SelezionaRiga()

    End Sub

    Private Sub btnAggiorna_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()
    End Sub

    ''' <summary>
    ''' Any column named id_sys, matched case-insensitively, is aligned to the near side instead of
    ''' the alignment its data type would give.
    ''' </summary>
    Private Sub devGridView_RowCellDefaultAlignment(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowCellAlignmentEventArgs) Handles devGridView.RowCellDefaultAlignment
        Dim gl As DevExpress.XtraGrid.Views.Grid.GridView = sender
        Dim dr As DataRow = gl.GetDataRow(e.RowHandle)

        If e.Column.FieldName.ToUpper = "ID_SYS" Then
            e.HorzAlignment = Global.DevExpress.Utils.HorzAlignment.Near
        End If

    End Sub

    Private Sub devGridView_ColumnFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles devGridView.ColumnFilterChanged
        ' DataRowCount counts only the data rows left by the current filter, not group rows, so
        ' the label tracks what the filter shows.
        Me.lblRecordCount.Text = "N° Record:  " & devGridView.DataRowCount.ToString
    End Sub

    ''' <summary>
    ''' In LDI mode this builds a new work cycle from the selected row. Otherwise it shows the
    ''' processing dialog in a loop: each OK reloads the grid and reopens the dialog, and any other
    ''' result reloads the grid once and stops.
    ''' </summary>
    Private Sub btnIniziaLavorazione_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnIniziaLavorazione.ItemClick

        If m_TipoRicerca = "LDI" Then
            CreaCicloLavoro()

        Else

            Dim iResult As DialogResult
BIS:
            iResult = frmLavorazione.ShowDialog
            frmLavorazione.Dispose()

            'Rimane nel caso di lavorazione senza accettazione
            CompilaGrid()

            ' Jumping back to BIS shows the dialog again after every OK, so several entries can be
            ' made in a row.
            If iResult = Windows.Forms.DialogResult.OK Then GoTo BIS

        End If

    End Sub

    Private Sub btnTutti_CheckedChanged(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnTutti.CheckedChanged
        CompilaGrid()
    End Sub

    ''' <summary>
    ''' This needs a focused data row. It asks for confirmation and lets InizioSalvataggio copy the
    ''' acceptance and its steps from the selected position. It then sets attivata on the
    ''' lavorazioni_divise row on the shared connection connDB, reloads the grid and shows the new
    ''' cycle number.
    ''' </summary>
    Private Sub CreaCicloLavoro()

        Dim cmd As New MySqlCommand
        Dim row As Long = 0
        Dim id_sys As Long = 0
        Dim id_lav As Long = 0
        Dim n_QntAttivare As Long = 0
        Dim PosTabella As String = 0
        Dim sODL As String = String.Empty

        'Prima controllo che venga selezionata una riga
        row = devGridView.FocusedRowHandle
        ' Group rows and "no focus" both give negative handles, so only a real data row gets past
        ' this check.
        If row < 0 Then
            MsgBox("Attenzione, selezionare una riga per creare il Ciclo di Lavoro.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The three cell values are converted from their text form to Long; a NULL cell gives an
        ' empty string, and that conversion raises an error.
        id_sys = devGridView.GetRowCellValue(row, "id_sys").ToString
        id_lav = devGridView.GetRowCellValue(row, "id_lav").ToString
        n_QntAttivare = devGridView.GetRowCellValue(row, "QntAttivare").ToString

        If MsgBox("Attenzione, creare il ciclo la riga selezionata?" & vbNewLine & vbNewLine & _
                  "Accettazione: " & devGridView.GetRowCellValue(row, "Accettazione").ToString, MsgBoxStyle.Question + vbYesNo) = vbNo Then Exit Sub

        'RECUPERO LA LAVORAZIONE E CREO IL NUOVO CICLO DALLA POSIZIONE SELEZIONATA FINO ALLA FINE
        InizioSalvataggio(id_lav, n_QntAttivare, sODL)
        ' sODL is filled only by a successful acceptance insert in CreaAccettazione. If only the
        ' later copy of steps fails, sODL is already set, so the row is still marked and success
        ' is still reported after CreaLavorazione's own warning.
        If sODL = String.Empty Then
            MsgBox("Attenzione, impossibile creare il ciclo di lavoro.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'Aggiorno il sys Ldi a lavorazione già iniziata, in modo tale da toglierla dal filtro
        cmd.Connection = connDB
        cmd.CommandText = "UPDATE lavorazioni_divise SET attivata='1' WHERE id_sys=@id_sys"
        cmd.Parameters.AddWithValue("@id_sys", id_sys)
        ' A failed update is reported and the method stops, without reloading the grid or showing
        ' the success message.
        Try
            cmd.ExecuteNonQuery()
        Catch
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
            cmd.Dispose()
            Exit Sub
        End Try
        cmd.Dispose()

        'Ricarico la griglia
        CompilaGrid()

        MsgBox("Registrazione salvata con successo." & vbNewLine & vbNewLine & _
               "Il nuovo ciclo di lavoro ha questo numero: " & sODL, MsgBoxStyle.Information)


    End Sub

#Region "PER ATTIVARE LA LAVORAZIONE DIVISA CREO LE ACCETTAZIONI DI LAVORAZIONE"

    ''' <summary>
    ''' First, reads id_acc and posizione of the chosen step through its own connection; if the step
    ''' is not found, both stay 0. Next, copies the acceptance, and copies the steps only when a new
    ''' acceptance id comes back. The wait cursor set here, and also by the two helpers, is reset
    ''' only at the end of this method.
    ''' </summary>
    Public Sub InizioSalvataggio(ByVal id_lav As Long, ByVal nQuantita As Long, ByRef sODL As String)

        Dim conn As New MySqlConnection
        Dim cmd As New MySqlCommand
        Dim qry As MySqlDataReader
        Dim id_acc As Long = 0
        Dim id_acc_new As Long = 0

        Dim nPosizioneNormativa As Long = 0

        Me.Cursor = Cursors.WaitCursor

        'Recupero prima l'id_acc
        conn.ConnectionString = m_ConnectionString
        conn.Open()

        cmd.Connection = conn
        cmd.CommandText = "SELECT id_acc, posizione FROM lavorazioni WHERE id_sys=@id_sys"
        cmd.Parameters.AddWithValue("@id_sys", id_lav)
        qry = cmd.ExecuteReader

        If qry.Read Then
            id_acc = qry.Item("id_acc")
            nPosizioneNormativa = qry.Item("posizione")

        End If
        ' The reader and its connection are released before the copy starts; both helpers open
        ' their own connection to read the source rows.
        qry.Close()
        cmd.Dispose()
        conn.Dispose()

        id_acc_new = CreaAccettazione(id_acc, nQuantita, sODL)

        If id_acc_new <> 0 Then CreaLavorazione(id_lav, id_acc, id_acc_new, nQuantita, nPosizioneNormativa)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads the source acceptance on a private connection and inserts a new one through clsSqlDB
    ''' on connDB. Most columns are copied, the three quantity columns are replaced by nQuantita,
    ''' iniziato, stato and flag are forced to S, L and A, and a new numero is drawn for the same
    ''' anno. The result is the new row id, and sODL becomes anno &amp; "/" &amp; numero. If the
    ''' source row is not found, it returns 0 and leaves sODL untouched.
    ''' </summary>
    Private Function CreaAccettazione(ByVal id_acc As Long, ByVal nQuantita As Long, ByRef sODL As String) As Long

        Dim conn As New MySqlConnection
        Dim cmd As New MySqlCommand
        Dim qry As MySqlDataReader
        Dim sql As New clsSqlDB
        Dim id_sys As Long = 0
        Dim nNumeroAccettazione As Long = 0
        On Error GoTo ErrCrea

        Me.Cursor = Cursors.WaitCursor

        'Recupero prima l'id_acc
        conn.ConnectionString = m_ConnectionString
        conn.Open()

        cmd.Connection = conn
        cmd.CommandText = "SELECT *  FROM accettazioni WHERE id_sys=@id_sys"
        cmd.Parameters.AddWithValue("@id_sys", id_acc)
        qry = cmd.ExecuteReader

        If qry.Read Then

            sql.MySqlConnection = connDB
            sql.sqlTable = "accettazioni"
            sql.sqlSetField("anno", qry.Item("anno"), clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("data_ricezione", qry.Item("data_ricezione"), clsSqlDB.sqlTipoDati.DataOra)
            sql.sqlSetField("id_cli", qry.Item("id_cli"), clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("numero_ddt", qry.Item("numero_ddt"), clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("data_ddt", qry.Item("data_ddt"), clsSqlDB.sqlTipoDati.DataOra)
            ' The new acceptance covers only the quantity being activated, not the quantity of the
            ' original delivery note.
            sql.sqlSetField("qnt_ddt", nQuantita, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("qnt_ddt2", nQuantita, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("id_par", qry.Item("id_par"), clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("listino", qry.Item("listino"), clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("quantita", nQuantita, clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("data_consegna", qry.Item("data_consegna"), clsSqlDB.sqlTipoDati.DataOra)
            sql.sqlSetField("riferimento_ciclo", qry.Item("riferimento_ciclo"), clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("materiale", qry.Item("materiale"), clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("specifica_materiale", qry.Item("specifica_materiale"), clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("id_rif", qry.Item("id_rif"), clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("data_rif", qry.Item("data_rif"), clsSqlDB.sqlTipoDati.DataOra)
            sql.sqlSetField("data_inizio", qry.Item("data_inizio"), clsSqlDB.sqlTipoDati.DataOra)
            sql.sqlSetField("iniziato", "S", clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("stato", "L", clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("flag", "A", clsSqlDB.sqlTipoDati.Testo)

            'Questa funzione ritorna un progressivo della versante specificato in modo univoco
            nNumeroAccettazione = getProgressivoTabella(qry.Item("anno"), "accettazioni", "numero")
            sql.sqlSetField("numero", nNumeroAccettazione, clsSqlDB.sqlTipoDati.Numerico)


            sql.sqlInsert()
            ' sqlErrorNumber 0 means the insert succeeded, and only then are the new id and the
            ' cycle number taken.
            If sql.sqlErrorNumber = 0 Then
                id_sys = sql.sqlID
                sODL = qry.Item("anno") & "/" & nNumeroAccettazione

            Else
                MsgBox(sql.sqlErrorDescription, MsgBoxStyle.Exclamation)

            End If

        End If
        sql = Nothing

        conn.Dispose()
        cmd.Dispose()
        qry.Close()

        Return id_sys

' Once the insert has produced an id, every later error is resumed, so the new id is still
' returned. Before that, only conversion errors are resumed. Any other error shows a message and
' returns 0, which makes the caller skip copying the steps.
ErrCrea:
        ' A NULL column (e.g. no data_rif) cannot be converted and is left out of the copy.
        If id_sys <> 0 OrElse TypeOf Err.GetException() Is InvalidCastException Then Resume Next
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        conn.Dispose()
        Return 0

    End Function

    ''' <summary>
    ''' Copies every step of the original acceptance, in posizione order, under id_acc_new. Steps
    ''' before the chosen position are copied in full, with nQuantita as started and worked quantity
    ''' and zero scrap. Steps at or after it get only acceptance, warehouse, position and norm, with
    ''' stato C for the chosen step and L for the rest. Example: steps at positions 1, 2 and 3 with
    ''' step 2 chosen become a full copy of 1, then 2 with C, then 3 with L.
    ''' </summary>
    Private Sub CreaLavorazione(ByVal id_lav As Long, ByVal id_acc As Long, ByVal id_acc_new As Long, ByVal nQuantita As Long, ByVal nPosizioneNormativa As Long)

        Dim conn As New MySqlConnection
        Dim cmd As New MySqlCommand
        Dim qry As MySqlDataReader
        Dim sql As New clsSqlDB
        Dim nIdLavorazione As Long

        On Error GoTo ErrLav
        Me.Cursor = Cursors.WaitCursor

        conn.ConnectionString = m_ConnectionString
        conn.Open()

        cmd.Connection = conn
        cmd.CommandText = "SELECT *  FROM lavorazioni WHERE id_acc=@id_acc ORDER BY posizione"
        cmd.Parameters.AddWithValue("@id_acc", id_acc)
        qry = cmd.ExecuteReader

        Do While qry.Read

            nIdLavorazione = qry.Item("id_sys")

            'Devo fare questa prova perchè per questa lavorazione devo fare in modo diverso l'inserimento
            ' se la posizione della normativa è maggiore devo copiare la lavorazioni normalmente
            ' se la posizione è uguale, allora devo fare in modo che lo stato = C
            ' stesso discorso va fatto all'indietro

            If qry.Item("posizione") < nPosizioneNormativa Then

                'LAVORAZIONI PRECEDENTI ALLA POSIZIONE DI QUELLA CHE MI SONO PRESO
                sql = New clsSqlDB

                sql.MySqlConnection = connDB
                sql.sqlTable = "lavorazioni"
                sql.sqlSetField("id_acc", id_acc_new, clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("id_mag", qry.Item("id_mag"), clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("posizione", qry.Item("posizione"), clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("id_nor", qry.Item("id_nor"), clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("data", qry.Item("data"), clsSqlDB.sqlTipoDati.DataOra)
                ' The time is stored as short-time text, not as a time value.
                sql.sqlSetField("ora", FormatDateTime(qry.Item("ora"), vbShortTime), clsSqlDB.sqlTipoDati.Testo)
                sql.sqlSetField("qnt_inizio", nQuantita, clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("qnt_lavorata", nQuantita, clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("qnt_scarto", "0", clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("id_col", qry.Item("id_col"), clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("note", qry.Item("note"), clsSqlDB.sqlTipoDati.Testo)
                sql.sqlSetField("stato", qry.Item("stato"), clsSqlDB.sqlTipoDati.Testo)
                sql.sqlInsert()
                ' A failed insert jumps to the handler with no active exception. The
                ' InvalidCastException test is then false, so the warning is shown and the
                ' remaining steps are not copied.
                If sql.sqlErrorNumber <> 0 Then GoTo ErrLav

            Else
                sql = New clsSqlDB

                sql.MySqlConnection = connDB
                sql.sqlTable = "lavorazioni"
                sql.sqlSetField("id_acc", id_acc_new, clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("id_mag", qry.Item("id_mag"), clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("posizione", qry.Item("posizione"), clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("id_nor", qry.Item("id_nor"), clsSqlDB.sqlTipoDati.Numerico)

                ' Compared by row id, not by position, so another step that has the same posizione
                ' still gets L.
                If nIdLavorazione = id_lav Then
                    sql.sqlSetField("stato", "C", clsSqlDB.sqlTipoDati.Testo)  'Completata
                Else
                    sql.sqlSetField("stato", "L", clsSqlDB.sqlTipoDati.Testo)  'Lavorata
                End If

                sql.sqlInsert()
                If sql.sqlErrorNumber <> 0 Then GoTo ErrLav

            End If

        Loop
        qry.Close()
        cmd.Dispose()
        conn.Dispose()
        Exit Sub

' The warning joins the runtime error text with clsSqlDB's error text, and whichever is not set
' adds nothing. The wait cursor is not reset here; InizioSalvataggio resets it.
ErrLav:
        ' A NULL or empty column (e.g. no ora) cannot be converted and is left out of the copy.
        If TypeOf Err.GetException() Is InvalidCastException Then Resume Next
        MsgBox("Attenzione, ciclo di lavoro salvato in modo incompleto." & vbNewLine & Err.Description & sql.sqlErrorDescription, MsgBoxStyle.Exclamation)
        conn.Dispose()

    End Sub

#End Region


    ''' <summary>
    ''' Turns rows red by mode: ACC when Flag is D, STR when DataScadenza is a valid date before
    ''' today, and MAG when the SottoScorta display text is SI.
    ''' </summary>
    Private Sub devGridView_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles devGridView.RowStyle

        If m_TipoRicerca = "ACC" Then
            If devGridView.GetRowCellValue(e.RowHandle, "Flag") = "D" Then e.Appearance.ForeColor = Color.Red

        ElseIf m_TipoRicerca = "STR" Then
            ' RowHandle >= 0 limits this to data rows, and IsDate stops empty or NULL expiry dates
            ' from reaching CDate.
            If e.RowHandle >= 0 AndAlso IsDate(devGridView.GetRowCellValue(e.RowHandle, "DataScadenza")) AndAlso CDate(devGridView.GetRowCellValue(e.RowHandle, "DataScadenza")) < Today() Then e.Appearance.ForeColor = Color.Red

        ElseIf m_TipoRicerca = "MAG" Then
            If Not IsDBNull(devGridView.GetRowCellDisplayText(e.RowHandle, "Id_sys").ToString) Then
                If devGridView.GetRowCellDisplayText(e.RowHandle, "SottoScorta").ToString = "SI" Then
                    e.Appearance.ForeColor = Color.Red
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The report file is created first, and the success message is shown only when EmailSend
    ''' returns True.
    ''' </summary>
    Private Sub btnInvioReport_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnInvioReport.ItemClick
        CreateFileToSendEmail()
        If EmailSend() = True Then MsgBox("Report inviato con successo!", MsgBoxStyle.Exclamation)

    End Sub

    ''' <summary>
    ''' In MAG mode several stock columns get a light-yellow background. The colour is set on the
    ''' column's appearance, so it applies to the whole column, not just to the cell being drawn.
    ''' </summary>
    Private Sub devGridView_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles devGridView.CustomColumnDisplayText

        If m_TipoRicerca.ToUpper = "MAG" Then
            If e.Column.FieldName = "LtGgCal" Then e.Column.AppearanceCell.BackColor = Color.LightYellow
            If e.Column.FieldName = "PuntoRiordino" Then e.Column.AppearanceCell.BackColor = Color.LightYellow
            If e.Column.FieldName = "KitTot" Then e.Column.AppearanceCell.BackColor = Color.LightYellow
            If e.Column.FieldName = "KitScaduto" Then e.Column.AppearanceCell.BackColor = Color.LightYellow
            If e.Column.FieldName = "KitNonScaduti" Then e.Column.AppearanceCell.BackColor = Color.LightYellow
            If e.Column.FieldName = "SottoScorta" Then e.Column.AppearanceCell.BackColor = Color.LightYellow
            If e.Column.FieldName = "ConsumoMensile" Then e.Column.AppearanceCell.BackColor = Color.LightYellow
            If e.Column.FieldName = "nAccettazioniAttive" Then e.Column.AppearanceCell.BackColor = Color.LightYellow
        End If

        'MOSTRA '0 = NO, e 1 = SI' NEL CASO DI CONTROLLO QUALITA'
        If m_TipoRicerca.ToUpper = "UTE" Then
            If e.Column.FieldName = "ControlloQualita" Then
                ' Only the values 0 and 1 are translated; any other value keeps the grid's default
                ' text.
                If e.Value = 0 Then e.DisplayText = "NO"
                If e.Value = 1 Then e.DisplayText = "SI"
            End If
        End If

        If m_TipoRicerca.ToUpper = "SCT" Then
            ' Only data rows are reformatted, so group rows keep the default text. The price and
            ' total use the current culture's currency format with three decimals; for example,
            ' 1.5 shows with .500 after the decimal separator.
            If e.RowHandle >= 0 Then
                If e.Column.FieldName = "PrezzoFornitore" Then e.DisplayText = FormatCurrency(e.Value, 3)
                If e.Column.FieldName = "Totale" Then e.DisplayText = FormatCurrency(e.Value, 3)
            End If
        End If

    End Sub

End Class
