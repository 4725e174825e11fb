' Registers goods coming back from a supplier against delivery-note lines, or shows a receipt that
' was already saved. A new receipt starts from PulisciForm, which rebuilds the grid's table. The
' user confirms a supplier, whose id is kept in txtFornitore.Tag, then adds delivery-note lines
' through SceltaPartnumberRicezione and SelezionaPartnumberRicezione and types the quantity coming
' in. Salva writes one ricezione_ct record for each line with a positive incoming quantity, closes
' the related lavorazioni record, updates the received total on bolle_item and adds the process
' checks. Opening with m_ID_Select set loads a saved receipt through Compila and CompilaGrid, and
' a filled txtId_sys then blocks both saving and adding lines.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting

Public Class frmFornitoriRicezioni
    ''' <summary>
    ''' ID of the ricezione_ct record to open, set before the form loads; zero or less opens an
    ''' empty form.
    ''' </summary>
    Public m_ID_Select As Long = 0

    ''' <summary>
    ''' Turns Enter into Tab so the user moves from field to field; marking the key handled keeps it
    ''' from reaching the focused control.
    ''' </summary>
    Private Sub frmFornitoriRicezione(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub frmFornitoriRicezioni_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Controllo se è stato premuto ALT + F12 per effettuare una stampa
        If e.Alt = True And e.KeyCode = Keys.F12 Then
            ' Val gives 0 when no receipt is loaded; Esc closes without saving and F2 runs the
            ' same save as the toolbar button.
            Call ReportStampaLavorazione(Val(txtId_sys.Text), True, False)
        End If

        '  SALVA IL TUTTO
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F2 Then Call Salva()
    End Sub

    Private Sub frmFornitoriRicezioni_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Controllo se è stato aperto un DDT particolare
        ' altrimenti apro un form pulito
        If m_ID_Select > 0 Then
            ' PulisciForm must come first because it builds the grid table that CompilaGrid fills;
            ' the ID goes into the box because Compila reads it from there.
            Call PulisciForm()
            txtId_sys.Text = m_ID_Select

            Call Compila()
        Else
            Call PulisciForm()
        End If
    End Sub

    ''' <summary>
    ''' Each call binds a new empty table, so any rows in the grid are discarded. The hidden id
    ''' columns carry the keys Salva writes with (id_bol, id_lav, id_acc), and only Qnt. entrata and
    ''' Note stay editable.
    ''' </summary>
    Private Sub CreaStrutturaDatatableDDT()
        Dim tabDDT As DataTable = New DataTable()

        tabDDT.Columns.Add("id_bol", Type.GetType("System.Int32"))
        tabDDT.Columns.Add("id_lav", Type.GetType("System.Int32"))
        tabDDT.Columns.Add("id_acc", Type.GetType("System.Int32"))
        tabDDT.Columns.Add("Ricezione", Type.GetType("System.String"))
        tabDDT.Columns.Add("N° Bolla", Type.GetType("System.String"))
        tabDDT.Columns.Add("id_par", Type.GetType("System.Int32"))
        tabDDT.Columns.Add("PartNumber", Type.GetType("System.String"))
        tabDDT.Columns.Add("id_ord", Type.GetType("System.Int32"))
        tabDDT.Columns.Add("Rif. Ciclo Cliente", Type.GetType("System.String"))
        tabDDT.Columns.Add("Qnt. accettata", Type.GetType("System.Decimal"))
        tabDDT.Columns.Add("Qnt. spedita", Type.GetType("System.Decimal"))
        tabDDT.Columns.Add("Qnt. ricevuta", Type.GetType("System.Decimal"))
        tabDDT.Columns.Add("Qnt. entrata", Type.GetType("System.Decimal"))
        tabDDT.Columns.Add("Note", Type.GetType("System.String"))


        ' Binding the table creates the grid columns, which is why every column setting has to
        ' follow this line.
        devGrid.DataSource = tabDDT

        devGridView.Columns("id_bol").Visible = False
        devGridView.Columns("id_lav").Visible = False
        devGridView.Columns("id_acc").Visible = False
        devGridView.Columns("id_par").Visible = False
        devGridView.Columns("id_ord").Visible = False

        ' Every quantity except Qnt. entrata is read-only; that one is limited by
        ' devGridView_ValidatingEditor.
        devGridView.Columns("Ricezione").OptionsColumn.AllowEdit = False
        devGridView.Columns("N° Bolla").OptionsColumn.AllowEdit = False
        devGridView.Columns("PartNumber").OptionsColumn.AllowEdit = False
        devGridView.Columns("Rif. Ciclo Cliente").OptionsColumn.AllowEdit = False
        devGridView.Columns("Qnt. accettata").OptionsColumn.AllowEdit = False
        devGridView.Columns("Qnt. spedita").OptionsColumn.AllowEdit = False
        devGridView.Columns("Qnt. ricevuta").OptionsColumn.AllowEdit = False

        devGridView.Columns("N° Bolla").OptionsColumn.FixedWidth = True
        devGridView.Columns("N° Bolla").Width = 80

        devGridView.Columns("Ricezione").OptionsColumn.FixedWidth = True
        devGridView.Columns("Ricezione").Width = 100

        devGridView.Columns("Rif. Ciclo Cliente").OptionsColumn.FixedWidth = True
        devGridView.Columns("Rif. Ciclo Cliente").Width = 100

        devGridView.Columns("Qnt. accettata").OptionsColumn.FixedWidth = True
        devGridView.Columns("Qnt. accettata").Width = 100

        devGridView.Columns("Qnt. spedita").OptionsColumn.FixedWidth = True
        devGridView.Columns("Qnt. spedita").Width = 100

        devGridView.Columns("Qnt. ricevuta").OptionsColumn.FixedWidth = True
        devGridView.Columns("Qnt. ricevuta").Width = 100

        devGridView.Columns("Qnt. entrata").OptionsColumn.FixedWidth = True
        devGridView.Columns("Qnt. entrata").Width = 100
    End Sub

    Private Sub btnNuovo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        'Attenzione , vuoi ripulire il form per una nuova registrazione?
        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        Call PulisciForm()
        Me.Text = "Ricezione Fornitore"
    End Sub

    ''' <summary>
    ''' The Tag is cleared together with the text so a supplier id from the previous receipt cannot
    ''' reach Salva; the date box is then set to today, the receipt date Salva stores.
    ''' </summary>
    Private Sub PulisciForm()
        ' pulisce e prepara a un nuovo inserimento
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtData.Text = String.Empty
        txtDDT.Text = String.Empty
        txtDataDDT.Text = String.Empty
        txtCertificatoConformita.Text = String.Empty
        txtCiclo.Text = String.Empty

        txtFornitore.Tag = String.Empty
        txtFornitore.Text = String.Empty
        txtFornitoreDescrizione.Text = String.Empty

        txtData.Text = Today

        ' Rebuilding the table is what empties the grid for a new receipt.
        Call CreaStrutturaDatatableDDT()

        txtFornitore.Focus()
    End Sub

    Private Sub btnSalva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        ' Salva la riga selezionata
        Call Salva()
    End Sub

    ''' <summary>
    ''' Checks the header, then for each grid row with a positive incoming quantity runs four writes
    ''' in order: a ricezione_ct insert, a lavorazioni update, a bolle_item update, then the control
    ''' rows and ControllaUltimaNormativa.
    ''' </summary>
    Private Sub Salva()
        Dim db As New clsSqlDB
        Dim bSalvato As Boolean = False

        On Error GoTo ErrSalva

        ' A filled ID means the form shows a saved receipt, loaded or just saved, which cannot be
        ' changed; this also stops the same screen being saved twice.
        If txtId_sys.Text <> Nothing Then
            MsgBox("Attenzione, non è possibile modificare un rientro conto terzi!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtDDT.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'DDT' è vuoto.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' IsDate rejects both an empty box and text that is not a date.
        If IsDate(txtDataDDT.Text) = False Then
            MsgBox("Attenzione, il campo 'Data DDT' è vuoto.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtFornitore.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Fornitore' è vuoto.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        ' ValidateEditor runs devGridView_ValidatingEditor on the cell being edited, so a rejected
        ' value stops the save before anything is written; CloseEditor and UpdateCurrentRow then
        ' push the accepted value into the row so GetRowCellValue reads it.
        If devGridView.ValidateEditor = False Then
            MsgBox("Attenzione, controllare quantità selezionate da ricevere.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        devGridView.CloseEditor()
        devGridView.UpdateCurrentRow()
 
        ' Controllo che ci siano Partnumber inseriti
        If devGridView.RowCount = 0 Then
            MsgBox("Attenzione, non ci sono PartNumber selezionati.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Ciclo i Partnumber per salvarli tutti
        For i As Integer = 0 To devGridView.RowCount - 1

            ' Se ho immesso delle quantità di ricezione salvo il Partnumber
            If Val(devGridView.GetRowCellValue(i, devGridView.Columns("Qnt. entrata")).ToString) > 0 Then

                ' Salvo la RICEZIONE nella tabella
                db = New clsSqlDB
                ' Rows whose incoming quantity is zero or empty are skipped (Val of empty text is
                ' 0). Each other row gets its own ricezione_ct record with the shared header
                ' fields, that row's id_lav, its incoming quantity and note.
                db.MySqlConnection = connDB
                db.sqlTable = "ricezione_ct"
                db.sqlSetField("data", txtData.Text, clsSqlDB.sqlTipoDati.DataOra)
                db.sqlSetField("ddt", txtDDT.Text, clsSqlDB.sqlTipoDati.Testo)
                db.sqlSetField("data_ddt", txtDataDDT.Text, clsSqlDB.sqlTipoDati.DataOra)
                db.sqlSetField("coc", txtCertificatoConformita.Text, clsSqlDB.sqlTipoDati.Testo)
                db.sqlSetField("ciclo", txtCiclo.Text, clsSqlDB.sqlTipoDati.Testo)
                ' The supplier code is taken from the confirmed value in Tag, not from the text
                ' box.
                db.sqlSetField("id_for", CStr(txtFornitore.Tag), clsSqlDB.sqlTipoDati.Numerico)
                db.sqlSetField("id_lav", devGridView.GetRowCellValue(i, devGridView.Columns("id_lav")), clsSqlDB.sqlTipoDati.Numerico)
                db.sqlSetField("qnt_ricevuta", devGridView.GetRowCellValue(i, devGridView.Columns("Qnt. entrata")), clsSqlDB.sqlTipoDati.Numerico)
                db.sqlSetField("note", devGridView.GetRowCellValue(i, devGridView.Columns("Note")), clsSqlDB.sqlTipoDati.Testo)
                ' After the insert both ID boxes show the new record; with several rows they end
                ' holding the last one, and the filled ID blocks a later save.
                db.sqlInsert()
                ' clsSqlDB has already shown a failed write; the save stops there.
                If db.sqlErrorNumber <> 0 Then Exit Sub

                ' Salvo i dati del main form
                txtId_sys.Text = CStr(db.sqlID) : txtCodice.Text = db.sqlID

                ' Salvo Lavorazione , chiudendola
                db = New clsSqlDB
                db.MySqlConnection = connDB
                db.sqlTable = "lavorazioni"
                ' Closes the work record: state F, today's date, the current time with any dots
                ' turned into colons, zero scrap, the logged-in user, and qnt_lavorata set to the
                ' new received total, e.g. 30 already received plus 70 now gives 100.
                db.sqlSetField("data", Today, clsSqlDB.sqlTipoDati.DataOra)
                db.sqlSetField("ora", Replace(FormatDateTime(TimeOfDay, DateFormat.LongTime), ".", ":"), clsSqlDB.sqlTipoDati.Testo)
                db.sqlSetField("qnt_inizio", devGridView.GetRowCellValue(i, devGridView.Columns("Qnt. accettata")), clsSqlDB.sqlTipoDati.Numerico)
                db.sqlSetField("qnt_lavorata", Val(devGridView.GetRowCellValue(i, devGridView.Columns("Qnt. entrata"))) + Val(devGridView.GetRowCellValue(i, devGridView.Columns("Qnt. ricevuta"))), clsSqlDB.sqlTipoDati.Numerico)
                db.sqlSetField("qnt_scarto", "0", clsSqlDB.sqlTipoDati.Numerico)
                db.sqlSetField("id_col", Val(m_Login_Id), clsSqlDB.sqlTipoDati.Numerico)
                db.sqlSetField("stato", "F", clsSqlDB.sqlTipoDati.Testo)
                db.sqlSetWhere("id_sys", devGridView.GetRowCellValue(i, devGridView.Columns("id_lav")), clsSqlDB.sqlTipoDati.Numerico)
                db.sqlUpdate()
                ' Any failed write ends the save here; writes already made for earlier rows, and
                ' earlier steps of this row, stay in the database and no success message is shown.
                If db.sqlErrorNumber <> 0 Then Exit Sub

                ' Salvo la ricezione nella BOLLA
                db = New clsSqlDB
                db.MySqlConnection = connDB
                db.sqlTable = "bolle_item"
                ' The total is computed in code and written over the old value, not added in SQL:
                ' shipped 100, received before 30, incoming 70 gives qnt_ricevuta 100.
                db.sqlSetField("qnt_ricevuta", CStr(Val(devGridView.GetRowCellValue(i, devGridView.Columns("Qnt. entrata"))) + Val(devGridView.GetRowCellValue(i, devGridView.Columns("Qnt. ricevuta")))), clsSqlDB.sqlTipoDati.Numerico)
                db.sqlSetWhere("id_sys", devGridView.GetRowCellValue(i, devGridView.Columns("id_bol")), clsSqlDB.sqlTipoDati.Numerico)
                db.sqlUpdate()
                If db.sqlErrorNumber <> 0 Then Exit Sub

                ' SalvaLegami gets the norm id returned by getControlliDefault for this work and
                ' the row index; ControllaUltimaNormativa gets the acceptance id and the same
                ' running total.
                Call SalvaLegami(getControlliDefault(devGridView.GetRowCellValue(i, devGridView.Columns("id_lav"))), i)
                Call ControllaUltimaNormativa(devGridView.GetRowCellValue(i, devGridView.Columns("id_acc")), CStr(Val(devGridView.GetRowCellValue(i, devGridView.Columns("Qnt. entrata"))) + Val(devGridView.GetRowCellValue(i, devGridView.Columns("Qnt. ricevuta")))))
                bSalvato = True
            End If
        Next

        db = Nothing

        ' bSalvato stays False when every row had zero incoming, so nothing was written.
        If bSalvato = False Then
            MsgBox("Attenzione, non ci sono quantità da ricevere.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' No clears the form for a new receipt; Yes keeps the saved receipt on screen, where it is
        ' now read-only.
        If MsgBox("Ricezione Conto Terzi  N° " & txtDDT.Text & " del " & txtData.Text & " salvata con successo." & vbCrLf & vbCrLf & _
                  "Vuoi rimanere su questa registrazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Call PulisciForm()
        End If
        Exit Sub

' Runtime errors from the steps above land here; as with the sqlErrorNumber exits, writes already
' made are kept.
ErrSalva:
        MsgBox("Errore durante il salvataggio: " & Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Compares the string forms so the same id matches even when the grid cell and the reader hold
    ''' it in different numeric types.
    ''' </summary>
    Private Function BollaGiaPresente(id_bol As Object) As Boolean
        For r As Integer = 0 To devGridView.DataRowCount - 1
            If Convert.ToString(devGridView.GetRowCellValue(r, devGridView.Columns("id_bol"))) = Convert.ToString(id_bol) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Reads the controls of the given norm in their position order and inserts one
    ''' lavorazione_controlli row per control for the work on grid row nRow, copying its four values
    ''' with zero scrap. The read uses its own connection because a MySqlDataReader keeps its
    ''' connection busy until closed, and the inserts run on connDB during the loop.
    ''' </summary>
    Private Sub SalvaLegami(Id_nor As String, nRow As Long)
        Dim db As New clsSqlDB
        Dim Valore1 As String = String.Empty
        Dim mConn As New MySqlConnection()
        Dim mComm As New MySqlCommand()
        Dim mRead As MySqlDataReader
        Dim cCod As String = String.Empty
        Dim cRif As String = String.Empty

        devGridView.CloseEditor()
        devGridView.UpdateCurrentRow()

        mConn.ConnectionString = m_ConnectionString
        mConn.Open()
        mComm.Connection = mConn

        mComm.CommandText = "SELECT id_con,val1,val2,val3,val4 FROM normative_controlli, controlli_normativa " & _
                                " WHERE normative_controlli.id_con=controlli_normativa.id_sys" & _
                                " AND normative_controlli.id_nor=@id_nor" & _
                                " ORDER BY normative_controlli.posizione"
        ' The norm id is passed as a parameter rather than joined into the SQL text.
        mComm.Parameters.AddWithValue("@id_nor", Id_nor)

        mRead = mComm.ExecuteReader

        Do While mRead.Read
            db = New clsSqlDB
            db.MySqlConnection = connDB
            db.sqlTable = "lavorazione_controlli"
            db.sqlSetField("id_lav", devGridView.GetRowCellValue(nRow, devGridView.Columns("id_lav")), clsSqlDB.sqlTipoDati.Numerico)
            db.sqlSetField("id_con", mRead.Item("id_con"), clsSqlDB.sqlTipoDati.Numerico)
            db.sqlSetField("valore1", mRead.Item("val1"), clsSqlDB.sqlTipoDati.Testo)
            db.sqlSetField("valore2", mRead.Item("val2"), clsSqlDB.sqlTipoDati.Testo)
            db.sqlSetField("valore3", mRead.Item("val3"), clsSqlDB.sqlTipoDati.Testo)
            db.sqlSetField("valore4", mRead.Item("val4"), clsSqlDB.sqlTipoDati.Testo)
            db.sqlSetField("qnt_scarto", "0", clsSqlDB.sqlTipoDati.Numerico)
            ' Unlike Salva, the loop does not read sqlErrorNumber, so it moves on to the next
            ' control after a failed insert.
            db.sqlInsert()
        Loop

        mRead.Close()
        mComm.Dispose()
        mConn.Dispose()
    End Sub
 
    ''' <summary>
    ''' Loads the saved receipt whose ID is in txtId_sys. If no record matches, the fields are left
    ''' as they are and CompilaGrid receives an empty string, so the grid stays empty. The receipt's
    ''' id_lav is the key used to rebuild the grid.
    ''' </summary>
    Public Sub Compila()
        ' carico i dati se già esistenti
        Dim mConn As New MySqlConnection()
        Dim mComm As New MySqlCommand()
        Dim cSQL As String = String.Empty
        Dim mRead As MySqlDataReader

        Dim cIdPartnumbers As String = String.Empty

        mConn.ConnectionString = m_ConnectionString
        mConn.Open()
        mComm.Connection = mConn

        ' Val turns the box text into a number, so only digits reach the SQL text; an empty box
        ' gives 0.
        mComm.CommandText = "SELECT * FROM ricezione_ct " & _
                            " WHERE Id_sys='" & Val(txtId_sys.Text) & "'"

        mRead = mComm.ExecuteReader()
        If mRead.Read Then
            ' PulisciForm also empties txtId_sys; it is filled again from the record on the next
            ' lines.
            Call PulisciForm()

            txtId_sys.Text = mRead.Item("Id_sys").ToString
            txtCodice.Text = mRead.Item("Id_sys").ToString

            txtData.Text = mRead.Item("Data").ToString
            txtDDT.Text = mRead.Item("ddt").ToString
            txtDataDDT.Text = mRead.Item("Data_ddt").ToString
            txtCertificatoConformita.Text = mRead.Item("coc").ToString
            txtCiclo.Text = mRead.Item("ciclo").ToString

            txtFornitore.Tag = mRead.Item("id_for").ToString
            txtFornitore.Text = mRead.Item("id_for").ToString

            ' The supplier box shows the id, and getRecord writes the supplier name into the
            ' description box.
            getRecord("Fornitori", "id_sys", txtFornitore.Tag, "Ragione", txtFornitoreDescrizione.Text)

            cIdPartnumbers = mRead.Item("id_lav")
        End If

        mRead.Close()
        mComm.Dispose()
        mConn.Dispose()

        Call CompilaGrid(cIdPartnumbers)
    End Sub

    ''' <summary>
    ''' Shows the work record of a saved receipt as one grid row. Quantities come from current
    ''' database totals, not from the receipt itself: Qnt. accettata is the accepted quantity less
    ''' all scrap for that acceptance (50 accepted, 5 scrap gives 45), Qnt. spedita sums bolle_item
    ''' for the acceptance and work, and Qnt. ricevuta sums every ricezione_ct for the work, this
    ''' receipt included. id_bol and N° Bolla are not filled.
    ''' </summary>
    Public Sub CompilaGrid(ByVal id_lav As String)
        Dim mConn As New MySqlConnection()
        Dim mComm As New MySqlCommand()
        Dim mRead As MySqlDataReader
        Dim nRows As Integer = 0

        ' An empty id leaves the grid as PulisciForm left it.
        If id_lav <> String.Empty Then
            mConn.ConnectionString = m_ConnectionString
            mConn.Open()
            mComm.Connection = mConn

            mComm.CommandText = "" & _
                "SELECT " & _
                "lavorazioni.id_sys, lavorazioni.id_acc, accettazioni.anno, accettazioni.numero, " & _
                "accettazioni.id_rif, accettazioni.quantita, accettazioni.id_cli, clienti.ragione, " & _
                " accettazioni.id_par, partnumber.codice, partnumber.descrizione, partnumber.revisione, accettazioni.riferimento_ciclo, " & _
                "lavorazioni.id_nor, " & _
                " normative.codice as nc, normative.id_for, normative.descrizione as nd, normative.revisione as nr, normative.id_for" & _
                " FROM (partnumber INNER JOIN (normative INNER JOIN (lavorazioni " & _
                " INNER JOIN accettazioni ON lavorazioni.id_acc = accettazioni.id_sys) ON " & _
                " normative.id_sys = lavorazioni.id_nor) ON partnumber.id_sys = accettazioni.id_par) " & _
                " INNER JOIN clienti ON accettazioni.id_cli = clienti.id_sys WHERE " & _
                " lavorazioni.id_sys=@id_lav"
            mComm.Parameters.AddWithValue("@id_lav", id_lav)

            mRead = mComm.ExecuteReader

            Do While mRead.Read()
                devGridView.AddNewRow()
                nRows = devGridView.GetRowHandle(devGridView.DataRowCount)
                devGridView.SetRowCellValue(nRows, devGridView.Columns("id_lav"), mRead.Item("Id_sys"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("id_acc"), mRead.Item("id_acc"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Ricezione"), mRead.Item("anno") & "/" & mRead.Item("numero"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("PartNumber"), mRead.Item("codice") & "-" & mRead.Item("descrizione"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Rif. Ciclo Cliente"), mRead.Item("riferimento_ciclo"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Qnt. accettata"), CStr(mRead.Item("quantita") - Me.getQuantita(mRead.Item("id_acc"))))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Qnt. spedita"), CStr(Me.getQuantitaSpedita(mRead.Item("id_acc"), mRead.Item("id_sys"))))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Qnt. ricevuta"), CStr(Me.getQuantitaRicevuta(mRead.Item("id_sys"))))
                ' Incoming starts at 0 because a saved receipt is read-only.
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Qnt. entrata"), "0")

                devGridView.UpdateCurrentRow()
                devGridView.RefreshData()
            Loop

            mRead.Close()
            mComm.Dispose()
            mConn.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Sums qnt_spedita over the delivery-note lines of this acceptance and work. SUM gives NULL
    ''' when no line matches, which leaves the result at 0; On Error Resume Next skips failing
    ''' lines, so a failure also returns the value held so far, normally 0. getQuantitaRicevuta and
    ''' getQuantita follow the same pattern.
    ''' </summary>
    Public Function getQuantitaSpedita(ByVal id_acc As Long, id_lav As Long) As Long
        Dim mConn As New MySqlConnection()
        Dim mComm As New MySqlCommand()
        Dim mRead As MySqlDataReader

        On Error Resume Next
        mConn.ConnectionString = m_ConnectionString
        mConn.Open()
        mComm.Connection = mConn

        mComm.CommandText = "SELECT sum(qnt_spedita) as TOT FROM bolle_item " & _
                            " WHERE id_acc=" & id_acc & " AND id_lav=" & id_lav

        mRead = mComm.ExecuteReader
        If mRead.Read Then
            If IsDBNull(mRead.Item("TOT")) = False Then
                getQuantitaSpedita = mRead.Item("TOT")
            End If
        End If

        mRead.Close()
        mComm.Dispose()
        mConn.Dispose()
    End Function

    ''' <summary>
    ''' Total received for the work across all ricezione_ct records; 0 when there are none.
    ''' </summary>
    Public Function getQuantitaRicevuta(ByVal id_lav As Long) As Long
        Dim mConn As New MySqlConnection()
        Dim mComm As New MySqlCommand()
        Dim mRead As MySqlDataReader

        On Error Resume Next
        mConn.ConnectionString = m_ConnectionString
        mConn.Open()
        mComm.Connection = mConn

        mComm.CommandText = "SELECT sum(qnt_ricevuta) as TOT FROM ricezione_ct " & _
                            " WHERE id_lav=" & id_lav

        mRead = mComm.ExecuteReader
        If mRead.Read Then
            If IsDBNull(mRead.Item("TOT")) = False Then
                getQuantitaRicevuta = mRead.Item("TOT")
            End If
        End If

        mRead.Close()
        mComm.Dispose()
        mConn.Dispose()
    End Function

    ''' <summary>
    ''' Total scrap recorded on all work records of the acceptance; CompilaGrid subtracts it from
    ''' the accepted quantity.
    ''' </summary>
    Public Function getQuantita(id_acc As Long) As Long
        Dim cConnection As New MySqlConnection
        Dim cCommand As New MySqlCommand
        Dim cReader As MySqlDataReader

        On Error Resume Next
        cConnection.ConnectionString = m_ConnectionString
        cConnection.Open()
        cCommand.Connection = cConnection

        cCommand.CommandText = "SELECT sum(qnt_scarto) as TOT FROM lavorazioni WHERE id_acc=" & id_acc

        cReader = cCommand.ExecuteReader()
        If cReader.Read Then
            If IsDBNull(cReader.Item("TOT")) = False Then
                getQuantita = cReader.Item("TOT")
            End If
        End If

        cReader.Close()
        cCommand.Dispose()
        cConnection.Dispose()
    End Function

    Private Sub btnElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' As frmFornitoriSpedizioni: permission "D00", then the receipt is deactivated after one
        ' confirmation.
        If GetAutorizzazioneUtente("D00") = False Then
            Exit Sub
        End If

        'Disattivo il record
        If RsDisattivaRecord("ricezione_ct", "id_sys", Val(txtId_sys.Text)) Then
            ' The form is cleared only when the deactivation reports success.
            Call PulisciForm()
        End If
    End Sub

    Private Sub btnFornitoreRicerca_Click(sender As System.Object, e As System.EventArgs) Handles btnFornitoreRicerca.Click
        Call SceltaFornitore()
        ' Tab moves on after the picker, as after typing a supplier.
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Runs only when the text was changed. A typed numeric id that getRecord finds is accepted
    ''' into the Tag and its name filled; anything else opens the picker; an emptied box clears id,
    ''' Tag and name. The Tag therefore holds an id that was found or picked, which Salva and
    ''' SceltaPartnumberRicezione read.
    ''' </summary>
    Private Sub txtFornitore_Leave(sender As System.Object, e As System.EventArgs) Handles txtFornitore.Leave
        If txtFornitore.IsModified = True Then
            If txtFornitore.Text <> String.Empty Then
                If IsNumeric(txtFornitore.Text) AndAlso getRecord("Fornitori", "id_sys", txtFornitore.Text, "Ragione", txtFornitoreDescrizione.Text) = True Then
                    txtFornitore.Tag = txtFornitore.Text
                Else
                    Call SceltaFornitore()
                End If
            Else
                txtFornitore.Tag = String.Empty
                txtFornitore.Text = String.Empty
                txtFornitoreDescrizione.Text = String.Empty
            End If

            SendKeys.Send("{TAB}")
        End If
    End Sub
    '' SCELTA FORNITORE

    Private Sub SceltaFornitore()
        ' Uses the form's default instance; after Dispose, Visual Basic builds a new default
        ' instance on next use, so the search settings are set on each call. Cancel clears the
        ' supplier.
        Dim drSelect As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "FOR"
        frmSceltaDati.m_FilterColumnName = "Ragione"

        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            drSelect = frmSceltaDati.m_DataRowSelect
            txtFornitore.Tag = drSelect("Id_sys").ToString
            txtFornitore.Text = drSelect("Id_sys").ToString
            txtFornitoreDescrizione.Text = drSelect("Ragione").ToString
        Else
            txtFornitore.Tag = String.Empty
            txtFornitore.Text = String.Empty
            txtFornitoreDescrizione.Text = String.Empty
        End If

        frmSceltaDati.Dispose()
    End Sub

    Private Sub devGrid_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles devGrid.MouseClick
        ' Controllo se è stato dato il Click con il secondo tasto che apre il menù
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Right-click opens the row menu at the mouse position, where barAggiungiRiga is
            ' offered.
            popMenu.ShowPopup(Windows.Forms.Cursor.Position)
        End If
    End Sub

    Private Sub barAggiungiRiga_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAggiungiRiga.ItemClick
        ' Same read-only rule as Salva: a loaded or saved receipt takes no new lines.
        If txtId_sys.Text <> Nothing Then
            MsgBox("Attenzione, non è possibile modificare un rientro conto terzi.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The name box is filled only by a lookup, the picker or Compila, so a non-empty name
        ' means a supplier was confirmed.
        If txtFornitoreDescrizione.Text = String.Empty Then
            MsgBox("Attenzione, selezionare prima un Fornitore.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Call SceltaPartnumberRicezione()
    End Sub

    Private Sub SceltaPartnumberRicezione()
        Dim frm As New frmSceltaDati
        Dim multiSelect As New ArrayList

        ' A new instance searches delivery-note lines (PAR_RIC) filtered by the confirmed supplier
        ' id, with checkbox multi-selection; the chosen DataRows come back in m_DataTableSelect,
        ' and an empty choice adds nothing.
        frm.m_TipoRicerca = "PAR_RIC"
        frm.m_FilterSearch = txtFornitore.Tag

        ' Imposto la selezione multipla
        frm.m_SelectionModeCheckBox = True

        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            multiSelect = frm.m_DataTableSelect

            If multiSelect.Count > 0 Then
                Call SelezionaPartnumberRicezione(multiSelect)
            End If
        End If

        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Expects a non-empty list, which the caller checks; with none the closing bracket would have
    ''' no opening one. The query runs on the shared connDB, and the reader is closed on both exits
    ''' so Salva can use that connection afterwards.
    ''' </summary>
    Private Sub SelezionaPartnumberRicezione(drSelectMulti As ArrayList)
        Dim drSelect As DataRow = Nothing
        Dim nRows As Integer = 0
        Dim i As Integer = 0
        Dim mComm As New MySqlCommand
        Dim mRead As MySqlDataReader

        On Error GoTo ErrSeleziona
        mComm.Connection = connDB

        ' compongo la query
        mComm.CommandText = "SELECT DISTINCT " & _
                            "bolle_item.id_sys, bolle_item.id_lav, bolle_item.id_acc, accettazioni.anno, accettazioni.numero, partnumber.codice, " & _
                            " accettazioni.riferimento_ciclo, " & _
                            " partnumber.descrizione, accettazioni.id_rif, " & _
                            " accettazioni.quantita, bolle.numero as nb, " & _
                            " bolle_item.qnt_spedita, bolle_item.qnt_ricevuta" & _
                            " FROM bolle, bolle_item, accettazioni, partnumber, lavorazioni" & _
                            " WHERE bolle.id_sys = bolle_item.id_bol" & _
                            " AND accettazioni.id_sys=bolle_item.id_acc" & _
                            " AND partnumber.id_sys=accettazioni.id_par" & _
                            " AND lavorazioni.id_acc=bolle_item.id_acc"

        For i = 0 To drSelectMulti.Count - 1
            drSelect = drSelectMulti.Item(i)
            If i = 0 Then
                ' The first column of each selected row is the bolle_item id; Val keeps it
                ' numeric. Ids 12 and 15 give " AND (bolle_item.id_sys='12' OR
                ' bolle_item.id_sys='15')".
                mComm.CommandText &= " AND (bolle_item.id_sys='" & Val(drSelect.Item(0).ToString()) & "'"
            Else
                mComm.CommandText &= " OR bolle_item.id_sys='" & Val(drSelect.Item(0).ToString()) & "'"
            End If
        Next

        mComm.CommandText &= ")"

        mRead = mComm.ExecuteReader

        Do While mRead.Read()
            ' Lines already in the grid are skipped, so choosing the same line twice does not add
            ' it twice.
            If BollaGiaPresente(mRead.Item("id_sys")) Then Continue Do
            devGridView.AddNewRow()
            nRows = devGridView.GetRowHandle(devGridView.DataRowCount)

            ' Values are written only when the handle is the grid's new-item row.
            If devGridView.IsNewItemRow(nRows) Then
                devGridView.SetRowCellValue(nRows, devGridView.Columns("id_bol"), mRead.Item("id_sys"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("id_lav"), mRead.Item("id_lav"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("id_acc"), mRead.Item("id_acc"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Ricezione"), mRead.Item("anno") & "/" & mRead.Item("numero"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("N° Bolla"), mRead.Item("nb"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("PartNumber"), mRead.Item("codice") & "-" & mRead.Item("descrizione"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Rif. Ciclo Cliente"), mRead.Item("riferimento_ciclo"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Qnt. accettata"), mRead.Item("quantita"))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Qnt. spedita"), Val(mRead.Item("qnt_spedita").ToString()))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Qnt. ricevuta"), Val(mRead.Item("qnt_ricevuta").ToString()))
                ' Incoming defaults to what is still outstanding: shipped 100, received 30 gives
                ' 70, the largest value the validator accepts.
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Qnt. entrata"), Val(mRead.Item("qnt_spedita").ToString()) - Val(mRead.Item("qnt_ricevuta").ToString()))
                devGridView.SetRowCellValue(nRows, devGridView.Columns("Note"), "")


                devGridView.UpdateCurrentRow()
                devGridView.RefreshData()
            End If
        Loop

        mRead.Close()

        mComm.Dispose()
        Exit Sub

ErrSeleziona:
        ' The reader may be unset or already closed when the error occurs, hence both checks.
        If mRead IsNot Nothing AndAlso Not mRead.IsClosed Then mRead.Close()
        mComm.Dispose()
        MsgBox("Errore durante il caricamento dei PartNumber: " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' Checks only Qnt. entrata, on the focused row. Setting e.Valid to False keeps the editor open
    ''' and makes Salva's ValidateEditor call return False.
    ''' </summary>
    Private Sub devGridView_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles devGridView.ValidatingEditor
        Dim AcceptedValue As String = String.Empty
        Dim nRow As Integer = 0
        Dim ColumnName As String = String.Empty

        ColumnName = devGridView.FocusedColumn.FieldName
        nRow = devGridView.FocusedRowHandle

        If ColumnName = "Qnt. entrata" Then
            ' "0" and an empty cell skip every check; Salva then skips that row.
            If (e.Value.ToString() <> "0") AndAlso (e.Value.ToString() <> String.Empty) Then
                If Not IsNumeric(e.Value) Then
                    e.ErrorText = "Inserire un valore numerico valido!"
                    e.Valid = False
                    Exit Sub
                End If

                If e.Value < 0 Then
                    e.ErrorText = "Inserire un valore numerico valido!"
                    e.Valid = False
                    Exit Sub
                End If

                ' The limit is shipped minus already received: shipped 100, received 30 allows at
                ' most 70, so 80 is rejected.
                If e.Value > (Val(devGridView.GetDataRow(nRow).Item("Qnt. spedita").ToString()) - Val(devGridView.GetDataRow(nRow).Item("Qnt. ricevuta").ToString())) Then
                    e.ErrorText = "Inserite troppe quantità da ricevere!"
                    e.Valid = False
                    Exit Sub
                End If
            End If
        End If
    End Sub
End Class
