' Loads and edits the part-number side of an acceptance record on this form. When a part number is
' validated, its material data, due date and price are read from MySQL into the text boxes. The
' normative grid is then rebuilt as one default 'P' row, then the part's own standards for this
' customer, then one default 'U' row. AggiornaPartnumberNormative writes the grid's non-default
' rows back as the part's standards when none are stored yet. DividiLavorazione opens the split
' dialog at the first grid row in state "C" and reloads the record on OK. txtPartNumber,
' txtCliente and txtId_sys carry the current keys between these methods, and m_ID_Select decides
' whether the price is taken from the customer's price list.
Partial Public Class frmClientiAccettazioni
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills material, notes, due date, price and the normative grid for the part whose id is in
    ''' txtPartNumber.Tag. It opens a connection of its own, connDB, for the reads, and opens MyConn
    ''' only if the user asks to create a missing price-list entry.
    ''' </summary>
    Public Sub CompilaDatiPartNumber()

        Dim MYDB As New clsSqlDB

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand

        Dim sSQL As String = String.Empty

        Dim rdr As MySql.Data.MySqlClient.MySqlDataReader

        Dim sPosizione As String = String.Empty

        Dim nID_MAG As Long = 0

        Dim bPnInvalid As Boolean = False

        Dim connDB As New MySql.Data.MySqlClient.MySqlConnection

        Dim MyConn As New MySql.Data.MySqlClient.MySqlConnection


        ' From here on an error other than a database one (a null column, a blank date) is
        ' skipped and the next statement runs, leaving that field as it was. A database error ends
        ' the load with its message (ErrCompila).
        On Error GoTo ErrCompila

        ' A record in state "F" is left untouched: nothing is read and no field changes.
        If txtStato.Text = "F" Then Exit Sub

        connDB.ConnectionString = m_ConnectionString
        connDB.Open()

        cmd.Connection = connDB

        cmd.CommandText = "SELECT * FROM partnumber  WHERE id_sys=@id_sys"
        ' The first query keys on the Tag, and the later ones on Val(txtPartNumber.Text).
        ' txtPartNumber_Validating sets both to the same id before calling here.
        cmd.Parameters.AddWithValue("@id_sys", txtPartNumber.Tag)

        rdr = cmd.ExecuteReader()

        If rdr.Read = True Then

            txtMateriale.Text = rdr("materiale")
            txtSpecificaMateriale.Text = rdr("specifica")
            txtDurezza.Text = rdr("durezza")

            lblNotePN.Text = rdr("note")
            lblNotePN.ToolTip = rdr("note")
            If lblNotePN.Text = String.Empty Then
                lblNotePN.Visible = False
            Else
                lblNotePN.Visible = True
            End If


            ' The due date is counted in working days from txtData, using the part's lead_time
            ' (see CalcolaDataScadenza).
            CalcolaDataScadenza(txtData.Text, Val(rdr("lead_time")))

            getDataFineLavorazione(txtPartNumber.Tag, txtData.Text)

        End If

        rdr.Close()
        cmd.Dispose()

        cmd = New MySql.Data.MySqlClient.MySqlCommand
        cmd.Connection = connDB

        ' Without GROUP BY the aggregate gives a single row, so nCount is the number of price-list
        ' entries this customer has for the part, and listino comes from one of them.
        cmd.CommandText = "SELECT COUNT(partnumber_clienti.id_sys) AS nCount, partnumber_clienti.* FROM partnumber_clienti  WHERE id_cli=" & Val(txtCliente.Text) & " AND id_par=" & Val(txtPartNumber.Text)

        rdr = cmd.ExecuteReader()

        Dim nCount As Long = 0

        If rdr.Read = True Then
            ' The price is taken only when no record was selected. For a reloaded record nCount
            ' stays 0, so the prompt below depends on txtId_sys alone.
            If m_ID_Select = 0 Then
                nCount = rdr("nCount")
                If nCount > 1 Then

                    ' The two boxes are cleared first so that, if no entry is chosen, Val gives 0
                    ' for nID_MAG and the load ends with the warning below.
                    txtId_mag.Text = Nothing
                    txtMagazzino.Text = Nothing

                    'Listino Multiplo X Cliente
                    SceltaPartNumberListino(txtId_mag, Val(txtCliente.Text), Val(txtPartNumber.Text), txtMagazzino)
                    ' A chosen entry's id later limits the standards query to that single
                    ' price-list entry.
                    nID_MAG = Val(txtId_mag.Text)
                    If IsNumeric(txtMagazzino.Text) Then
                        ' The price is formatted only if numeric; for example 12.5 shows as 12.50,
                        ' with the current culture's separators.
                        txtListino.Text = FormatNumber(txtMagazzino.Text, 2)
                    End If

                    If Val(nID_MAG) = 0 Then
                        MsgBox("Attenzione, selezionare un listino.", vbExclamation)
                        ' Returning here skips the whole standards section, so the grid is not
                        ' rebuilt.
                        connDB.Close()
                        Exit Sub
                    End If
                Else
                    txtListino.Text = FormatNumber(rdr("listino").ToString, 2)
                End If
            End If
        End If

        ' A new acceptance (empty txtId_sys) for a part with no entry for this customer offers to
        ' create one with the current price. The insert goes through the second connection,
        ' MyConn, because connDB still has the reader open.
        If nCount = 0 And txtId_sys.Text = String.Empty Then
            If MsgBox("Attenzione, il partnumber non è disponibile nella lista dei clienti." & vbCrLf & vbCrLf & "Vuoi memorizzarlo adesso?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                With MyConn
                    .ConnectionString = m_ConnectionString
                    .Open()
                End With
                MYDB = New clsSqlDB
                MYDB.MySqlConnection = MyConn
                With MYDB
                    .sqlTable = "partnumber_clienti"
                    .sqlSetField("id_par", txtPartNumber.Text, clsSqlDB.sqlTipoDati.Numerico)
                    .sqlSetField("id_cli", txtCliente.Text, clsSqlDB.sqlTipoDati.Numerico)
                    .sqlSetField("listino", txtListino.Text, clsSqlDB.sqlTipoDati.Numerico)
                    .sqlInsert()
                End With
                MYDB = Nothing
                MyConn.Close()
                MyConn.Dispose()
            End If
        End If


        rdr.Close()
        cmd.Dispose()

        'RICERCA NORMATIVE

        CreaStrutturaDatatableNormative()

        cmd = New MySql.Data.MySqlClient.MySqlCommand
        cmd.Connection = connDB

        'CERCA PARTNUMBER PART NUMBER
        cmd.CommandText = "SELECT * FROM normative WHERE default_lavorazione='P'"
        rdr = cmd.ExecuteReader()

        ' Only the first 'P' default standard is used; with none, no row is added. TIPO "*" marks
        ' default rows, which AggiornaPartnumberNormative skips when saving.
        If rdr.Read = True Then
            devGridNormativeView.AddNewRow()

            ' The handle taken after the DataRowCount data rows is checked with IsNewItemRow. If
            ' it is not the row just added, no cell is set.
            Dim rowHandle As Integer = devGridNormativeView.GetRowHandle(devGridNormativeView.DataRowCount)
            If devGridNormativeView.IsNewItemRow(rowHandle) Then
                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("ID_NOR"), rdr("id_sys"))
                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("TIPO"), "*")
                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("SIGLA"), rdr("sigla"))
                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("NORMATIVA"), rdr("codice") & " - " & rdr("descrizione") & " (rev." & rdr("revisione") & ")")

                ' A lavorazione_esterna of 0 shows "NO"; any other value shows "SI".
                If rdr("lavorazione_esterna") = 0 Then
                    sPosizione = "NO"
                Else
                    sPosizione = "SI"
                End If

                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("ESTERNA"), sPosizione)

                ' A default standard flagged inizio_lavorazione gets the state "*F*".
                If rdr("inizio_lavorazione") Then
                    devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("STATO"), "*F*")
                End If

                devGridNormativeView.UpdateCurrentRow()
                devGridNormativeView.RefreshData()
            End If

        End If

        rdr.Close()
        cmd.Dispose()

        cmd = New MySql.Data.MySqlClient.MySqlCommand
        cmd.Connection = connDB

        ' nID_MAG is 0 when there was no choice to make (one entry or none), so the standards of
        ' every entry for this customer and part are joined. Otherwise only the chosen entry's
        ' standards are joined. The ordering by posizione follows the row index that
        ' AggiornaPartnumberNormative writes.
        If nID_MAG = 0 Then

            cmd.CommandText = "SELECT *  FROM partnumber_clienti, partnumber_normative, normative" &
                   "  WHERE partnumber_clienti.id_sys=partnumber_normative.id_pac" &
                   " AND normative.id_sys=partnumber_normative.id_nor" &
                   " AND partnumber_clienti.id_par=" & Val(txtPartNumber.Text) &
                   " AND partnumber_clienti.id_cli=" & Val(txtCliente.Text) &
                   " ORDER BY partnumber_normative.posizione, partnumber_normative.id_sys"
        Else
            cmd.CommandText = "SELECT *  FROM partnumber_clienti, partnumber_normative, normative" &
                   "  WHERE partnumber_clienti.id_sys=partnumber_normative.id_pac" &
                   " AND normative.id_sys=partnumber_normative.id_nor" &
                   " AND partnumber_clienti.id_par=" & Val(txtPartNumber.Text) &
                   " AND partnumber_clienti.id_cli=" & Val(txtCliente.Text) &
                   " AND partnumber_clienti.id_SYS=" & Val(nID_MAG) &
                   " ORDER BY partnumber_normative.posizione, partnumber_normative.id_sys"
        End If

        rdr = cmd.ExecuteReader()

        While rdr.Read
            devGridNormativeView.AddNewRow()

            Dim rowHandle As Integer = devGridNormativeView.GetRowHandle(devGridNormativeView.DataRowCount)
            If devGridNormativeView.IsNewItemRow(rowHandle) Then
                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("ID_NOR"), rdr("id_nor"))
                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("NORMATIVA"), rdr("codice") & " - " & rdr("descrizione") & " (rev." & rdr("revisione") & ")")
                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("SIGLA"), rdr("sigla"))
                ' Warehouse columns are filled only for a positive id_mag; otherwise they stay
                ' empty.
                If Val(rdr("id_mag")) > 0 Then
                    devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("ID_MAG"), rdr("id_mag"))
                    devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("MAGAZZINO"), GetMagazzinoTipo(rdr("id_mag")))
                End If

                If rdr("lavorazione_esterna") = 0 Then
                    sPosizione = "NO"
                Else
                    sPosizione = "SI"
                End If

                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("ESTERNA"), sPosizione)

                devGridNormativeView.UpdateCurrentRow()
                devGridNormativeView.RefreshData()
            End If

            ' Only the part's own standards, which the part number form opened below can change,
            ' set the obsolete flag; the default 'P' and 'U' rows are not the part's.
            If rdr("obsoleta") = "1" Then
                bPnInvalid = True
            End If
        End While
        rdr.Close()
        cmd.Dispose()

        cmd = New MySql.Data.MySqlClient.MySqlCommand
        cmd.Connection = connDB

        'CERCA PARTNUMBER PART NUMBER
        cmd.CommandText = "SELECT * FROM normative  WHERE default_lavorazione='U'"
        ' The 'U' default is appended after the part's standards, so it is always the grid's last
        ' row when present. Unlike the 'P' row it gets no SIGLA.
        rdr = cmd.ExecuteReader()

        If rdr.Read = True Then
            devGridNormativeView.AddNewRow()

            Dim rowHandle As Integer = devGridNormativeView.GetRowHandle(devGridNormativeView.DataRowCount)
            If devGridNormativeView.IsNewItemRow(rowHandle) Then
                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("ID_NOR"), rdr("id_sys"))
                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("TIPO"), "*")
                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("NORMATIVA"), rdr("codice") & " - " & rdr("descrizione") & " (rev." & rdr("revisione") & ")")

                If rdr("lavorazione_esterna") = 0 Then
                    sPosizione = "NO"
                Else
                    sPosizione = "SI"
                End If

                devGridNormativeView.SetRowCellValue(rowHandle, devGridNormativeView.Columns("ESTERNA"), sPosizione)


                devGridNormativeView.UpdateCurrentRow()
                devGridNormativeView.RefreshData()
            End If
        End If

        rdr.Close()
        cmd.Dispose()


        ' With an obsolete standard, the part form opens modally on this part. Afterwards the part
        ' fields are cleared and the grid is reset, so the user must choose the part again.
        ' Disposing the default instance makes the next use of frmPartnumberAnagrafica create a
        ' fresh one.
        If bPnInvalid = True Then
            MsgBox("Attenzione, questo partnumber ha delle Normative Obsolete!", vbExclamation)
            frmPartnumberAnagrafica.m_ID_Select = txtPartNumber.Text
            frmPartnumberAnagrafica.ShowDialog()
            frmPartnumberAnagrafica.Dispose()

            txtPartNumber.Tag = ""
            txtPartNumber.Text = ""
            txtPartnumberDescrizione.Text = ""
            CreaStrutturaDatatableNormative()
        End If

        connDB.Close()
        connDB.Dispose()

        MyConn.Close()
        MyConn.Dispose()
        Exit Sub

ErrCompila:
        ' A database error (server unreachable, failed query) stops the load. Skipped, it would
        ' send execution into the If blocks with no row read, and into a While loop that never ends.
        If Not TypeOf Err.GetException() Is MySql.Data.MySqlClient.MySqlException Then Resume Next
        MsgBox("Attenzione, dati del partnumber non caricati." & vbCrLf & Err.Description, vbExclamation)
        connDB.Dispose()
        MyConn.Dispose()
    End Sub

    ''' <summary>
    ''' Moves forward one day at a time from nData and counts only Monday to Friday (Weekday with
    ''' vbMonday gives 1–5 for those days) until nLeadTime is reached. From a Friday with lead time
    ''' 2: Saturday and Sunday are skipped, Monday counts 1, Tuesday counts 2, and the result is
    ''' Tuesday. A lead time of 0 or less still advances one day, so Friday gives Saturday.
    ''' </summary>
    Private Sub CalcolaDataScadenza(ByVal nData As Date, ByVal nLeadTime As Integer)
        Dim nCol As Integer = 0

        Dim nLtd As Integer = 0

        Do
            nCol = nCol + 1
            nData = DateAdd("d", 1, nData)

            If Weekday(nData, vbMonday) < 6 Then
                nLtd = nLtd + 1
            End If

        Loop Until nLtd >= nLeadTime

        txtDataConsegna.Text = nData

    End Sub
    ''' <summary>
    ''' Runs only when the box was edited. An empty entry clears the part fields. A known id loads
    ''' the part, and any other text opens the part search. Focus moves to cmbGestioneVernice in all
    ''' three cases.
    ''' </summary>
    Private Sub txtPartNumber_Validating(sender As Object, e As System.EventArgs) Handles txtPartNumber.Validating
        Dim R As System.Data.DataRow = Nothing

        If Me.txtPartNumber.IsModified = False Then
            Exit Sub
        End If


        Select Case True
            Case Me.txtPartNumber.Text = String.Empty
                Me.txtPartNumber.Tag = String.Empty
                Me.txtPartNumber.Text = String.Empty
                Me.txtPartnumberDescrizione.Text = String.Empty
            ' Select Case True tests the cases in order, so getRecordRow is reached only for
            ' non-empty text, and R is read only when it returns True.
            Case getRecordRow("Partnumber", "Id_sys", Val(Me.txtPartNumber.Text), R)
                Me.txtPartNumber.Tag = R("Id_sys").ToString
                Me.txtPartNumber.Text = R("Id_sys").ToString
                ' The description is shown as "code - revision - description".
                Me.txtPartnumberDescrizione.Text = R("Codice").ToString & " - " & R("Revisione").ToString & " - " & R("Descrizione").ToString

                CompilaDatiPartNumber()

                ' The order search opens only for a new acceptance. txtPartNumber is checked again
                ' because CompilaDatiPartNumber clears it when the part has obsolete standards.
                If txtId_sys.Text = String.Empty Then
                    If Me.txtPartNumber.Text <> String.Empty Then
                        btnOrdineRicerca_Click(Nothing, Nothing)
                    End If
                End If
            Case Else
                btnPartnumberRicerca_Click(Nothing, Nothing)
        End Select

        Me.cmbGestioneVernice.Focus()

    End Sub

    ''' <summary>
    ''' Stores the grid's standards for this customer's part entry. It uses the form's connDB, which
    ''' must already be open, unlike CompilaDatiPartNumber, which opens a local one. If several
    ''' entries match, the first row read is used; with none (nId_paz 0), nothing is written.
    ''' </summary>
    Public Sub AggiornaPartnumberNormative()
        Dim MYDB As New clsSqlDB
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim nRowGridControl As Long = 0
        Dim nId_paz As Long = 0
        Dim rdr As MySql.Data.MySqlClient.MySqlDataReader

        cmd.Connection = connDB
        cmd.CommandText = "SELECT id_sys FROM  partnumber_clienti WHERE id_par=" & Val(txtPartNumber.Text) & " AND id_cli=" & Val(txtCliente.Text)
        rdr = cmd.ExecuteReader()
        If rdr.Read Then
            nId_paz = rdr("id_sys")
        End If
        rdr.Close()
        cmd.Dispose()

        If nId_paz <> 0 Then

            cmd = New MySql.Data.MySqlClient.MySqlCommand
            cmd.Connection = connDB
            cmd.CommandText = "SELECT id_pac FROM  partnumber_normative WHERE id_pac=" & Val(nId_paz)
            rdr = cmd.ExecuteReader()
            ' Standards are written only when none are stored yet for this customer part. An
            ' existing list is never changed here. The reader is closed first: the inserts run on
            ' connDB too.
            Dim bNessuna As Boolean = Not rdr.Read
            rdr.Close()
            If bNessuna Then

                With Me.devGridNormativeView
                    For nRowGridControl = 0 To .DataRowCount - 1
                        ' Default rows (TIPO "*") are not stored, because the 'P' and 'U' rows are
                        ' added by the load and do not belong to the part.
                        If Me.devGridNormativeView.GetRowCellValue(nRowGridControl, devGridNormativeView.Columns("TIPO")).ToString <> "*" Then

                            MYDB = New clsSqlDB
                            MYDB.MySqlConnection = connDB
                            MYDB.sqlTable = "partnumber_normative"
                            MYDB.sqlSetField("id_pac", nId_paz, clsSqlDB.sqlTipoDati.Numerico)
                            MYDB.sqlSetField("id_nor", Me.devGridNormativeView.GetRowCellValue(nRowGridControl, devGridNormativeView.Columns("ID_NOR")), clsSqlDB.sqlTipoDati.Numerico)
                            ' posizione is the grid row index, default row included. With a 'P'
                            ' row at index 0, the part's first standard is stored at 1, the next
                            ' at 2, and the load's ORDER BY returns them in the same order.
                            MYDB.sqlSetField("posizione", nRowGridControl, clsSqlDB.sqlTipoDati.Numerico)
                            MYDB.sqlInsert()

                        End If
                    Next
                End With

            End If

            rdr.Close()
            cmd.Dispose()

        End If

    End Sub

    Private Sub btnDividiLavorazione_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDividiLavorazione.ItemClick
        DividiLavorazione()
    End Sub

    ''' <summary>
    ''' Splitting requires state "L" and txtLavorazione "S". The split point is the first grid row
    ''' whose STATO is "C", and it cannot be row 0. The quantity passed to the dialog is the
    ''' previous row's QNTL. If no row is "C", the dialog opens with 0 for both ids and the
    ''' quantity.
    ''' </summary>
    Public Sub DividiLavorazione()

        Dim i As Integer
        Dim nID_ACC As Long
        Dim nID_LAV As Long
        Dim nQTN_OLD As Long

        If txtStato.Text <> "L" Then
            MsgBox("Attenzione, per dividere una lavorazione lo Stato deve essere in Lavorazione", vbExclamation)
            Exit Sub
        End If

        If txtLavorazione.Text <> "S" Then
            MsgBox("Attenzione, per dividere una lavorazione lo Stato deve essere in Lavorazione", vbExclamation)
            Exit Sub
        End If

        For i = 0 To devGridNormativeView.DataRowCount - 1

            If devGridNormativeView.GetRowCellValue(i, devGridNormativeView.Columns("STATO")) = "C" Then
                If i > 0 Then
                    nID_ACC = txtId_sys.Text
                    nID_LAV = devGridNormativeView.GetRowCellValue(i, devGridNormativeView.Columns("ID_SYS"))
                    ' The "*" marker is stripped before conversion; for example "*120" becomes
                    ' 120.
                    nQTN_OLD = Replace(devGridNormativeView.GetRowCellValue(i - 1, devGridNormativeView.Columns("QNTL")).ToString, "*", "")
                    Exit For
                Else
                    MsgBox("Attenzione, non è possibile dividere un ciclo sulla prima lavorazione.", vbExclamation)
                    Exit Sub
                End If
            End If
        Next

        frmLavorazioneDividi.m_ID_ACC = nID_ACC
        frmLavorazioneDividi.m_ID_LAV = nID_LAV
        frmLavorazioneDividi.txtQntAttuali.Text = nQTN_OLD
        frmLavorazioneDividi.ShowDialog()
        ' The result is read before Dispose, and the record is reloaded with Compila only on OK.
        Dim mDiag As DialogResult = frmLavorazioneDividi.DialogResult
        frmLavorazioneDividi.Dispose()

        If mDiag = Windows.Forms.DialogResult.OK Then

            Call Compila()

        End If


    End Sub

    Private Sub btnAggiorna_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick

        ' Nothing happens for an acceptance that has not been saved yet.
        If txtId_sys.Text <> String.Empty Then
            ' m_ID_Select is set to the open record first, so Compila reloads this same
            ' acceptance with its own price; it is zeroed after, as Load does.
            m_ID_Select = txtId_sys.Text
            Call Compila()
            m_ID_Select = 0
        End If
    End Sub
End Class
