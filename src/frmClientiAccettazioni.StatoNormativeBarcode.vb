' These are the handlers behind the accepted-lot form's processing grid: change a row's ID_NOR or
' processed quantity by hand, record a step as done, view its checks, and print the lot label.
' Recording a step runs CambiaStatoNormativa, which writes the step's row in lavorazioni and
' copies the procedure's check template into lavorazione_controlli. It then calls
' ControllaUltimaNormativa, which either sets the next unfinished step to 'C' through
' AggiornaStatoLavorazione or closes the whole acceptance with 'F'. The handlers need a saved
' acceptance in txtId_sys and a selected or focused grid row whose ID_SYS is already filled.
Imports DevExpress.XtraGrid.Views.Base
Imports System.IO.Ports
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid

Imports MySql.Data.MySqlClient
Imports DevExpress.XtraPrinting

Partial Public Class frmClientiAccettazioni
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub barCambioID_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barCambioID.ItemClick
        Dim bRow As Long = 0
        Dim lId_sys As Long = 0
        Dim lId_nor As Long = 0


        ' From here on, a runtime error does not stop the handler; execution moves on to the next
        ' statement.
        On Error Resume Next
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare o salvare l'accettazione.", MsgBoxStyle.Exclamation)
            Exit Sub

        End If


        ' Only the first selected row is used, even when several rows are selected.
        If Me.devGridNormativeView.GetSelectedRows().Length = 0 Then Exit Sub
        bRow = Me.devGridNormativeView.GetSelectedRows()(0)
        If bRow < 0 Then Exit Sub


        ' An empty ID_SYS means the grid row has no lavorazioni record yet, so there is nothing to
        ' update.
        If Me.devGridNormativeView.GetRowCellValue(bRow, "ID_SYS").ToString = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Normativa", MsgBoxStyle.Exclamation)
            Exit Sub

        Else

            ' Val reads only the leading number, so "12abc" gives 12, while Cancel or an empty
            ' reply gives 0, which the check below ignores.
            lId_nor = CLng(Val(InputBox("Inserire ID da Cambiare", "Cambio Manuale ID Normativa - Fare Attenzione!!!")))

            If lId_nor > 0 Then

                lId_sys = CLng(Me.devGridNormativeView.GetRowCellValue(bRow, "ID_SYS").ToString)

                If lId_sys > 0 Then
                    Dim sql As New clsSqlDB

                    sql.MySqlConnection = connDB
                    sql.sqlTable = "lavorazioni"

                    ' Only id_nor changes on the lavorazioni row that matches the grid row's
                    ' ID_SYS.
                    sql.sqlSetField("id_nor", CStr(lId_nor), clsSqlDB.sqlTipoDati.Numerico)
                    sql.sqlSetWhere("id_sys", CStr(lId_sys), clsSqlDB.sqlTipoDati.Numerico)

                    sql.sqlUpdate()
                    If sql.sqlErrorNumber <> 0 Then
                        MsgBox(sql.sqlErrorDescription, MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    sql = Nothing

                End If

                ' The bound row is also updated in memory so the grid shows the new ID_NOR without
                ' a reload, and then CompilaNormative is called.
                Me.devGridNormativeView.GetDataRow(bRow).Item("ID_NOR") = lId_nor

                CompilaNormative()

                MsgBox("Attenzione, ID Normativa cambiato con successo.", MsgBoxStyle.Information)

            End If
        End If

    End Sub

    Private Sub barQuantita_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barQuantita.ItemClick
        Dim bRow As Long = 0
        Dim sQnt_lav As String = String.Empty
        Dim lId_sys As Long = 0


        On Error Resume Next
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare o salvare l'accettazione.", MsgBoxStyle.Exclamation)
            Exit Sub

        End If


        If Me.devGridNormativeView.GetSelectedRows().Length = 0 Then Exit Sub
        bRow = Me.devGridNormativeView.GetSelectedRows()(0)
        If bRow < 0 Then Exit Sub


        If Me.devGridNormativeView.GetRowCellValue(bRow, "ID_SYS").ToString = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Normativa", MsgBoxStyle.Exclamation)
            Exit Sub

        Else

            ' The number is parsed with Val and kept as text, so "7.5 pz" becomes "7.5". That text
            ' is passed unchanged to the update and to the grid cell.
            sQnt_lav = CStr(Val(InputBox("Inserire la Quantità da impostare", "Cambio Manuale Quantità Lavorazione - Fare Attenzione!!!")))

            ' The string is converted to a number for this comparison, so 0, an empty reply or
            ' Cancel leaves the row unchanged.
            If sQnt_lav > 0 Then

                lId_sys = Me.devGridNormativeView.GetRowCellValue(bRow, "ID_SYS")

                If lId_sys > 0 Then
                    Dim sql As New clsSqlDB

                    sql.MySqlConnection = connDB
                    sql.sqlTable = "lavorazioni"

                    sql.sqlSetField("qnt_lavorata", sQnt_lav, clsSqlDB.sqlTipoDati.Numerico)
                    sql.sqlSetWhere("id_sys", CStr(lId_sys), clsSqlDB.sqlTipoDati.Numerico)

                    sql.sqlUpdate()
                    If sql.sqlErrorNumber <> 0 Then
                        MsgBox(sql.sqlErrorDescription, MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    sql = Nothing

                End If

                ' Only the cell in memory changes here. Unlike the ID change above,
                ' CompilaNormative is not called afterwards.
                Me.devGridNormativeView.GetDataRow(bRow).Item("QNTL") = sQnt_lav

                MsgBox("Attenzione, Quantità Lavorazione cambiata con successo.", MsgBoxStyle.Information)

            End If
        End If

    End Sub

    Private Sub barCambioStato_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barCambioStato.ItemClick

        ' Nothing happens when no real data row has focus, because group and new-item rows have
        ' negative handles.
        If devGridNormativeView.FocusedRowHandle >= 0 Then

            If txtId_sys.Text = Nothing Then

                MsgBox("Attenzione, selezionare o salvare l'accettazione.", MsgBoxStyle.Exclamation)
                Exit Sub

            End If

            'prima devo controllare se è la prima normativa / lavorazione
            'oppure se la normativa precedete è COMPLETATA.

            If devGridNormativeView.FocusedRowHandle > 0 Then

                ' Steps must be done in grid order. Every row after the first needs the row just
                ' above it to be in state "F", while row 0 skips this check.
                If Me.devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle - 1, "STATO").ToString = "F" Then
                    'lavorazione precedente completata quindi si può eseguire la nuova.

                Else
                    MsgBox("Attenzione, la lavorazione precedente non è stata ancora lavorata.", MsgBoxStyle.Exclamation)
                    Exit Sub

                End If

            End If
            'controllo che la lavorazione non sia già stata lavorata.
            If Me.devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle, "STATO").ToString = "F" Then

                MsgBox("Attenzione, la lavorazione è stata già lavorata.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            'IMPOSSIBILE CAMBIARE STATO LAVORAZIONE PRESENTE CONTROLLO BENESTARE QUALITA

            If (cmbBenestareQualita.SelectedIndex = 1 And CInt(Me.devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle, "ID_NOR").ToString) = 656) Then
                MsgBox("Attenzione, impossibile aggioranre stato lavorazione presente controllo benestare qualità!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' Both values are passed as text and converted to the method's Long parameters.
            CambiaStatoNormativa(Me.devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle, "ID_SYS").ToString, Me.devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle, "ID_NOR").ToString)

            CompilaNormative()

        End If

    End Sub

    ''' <summary>
    ''' Records one step as done after the user confirms. It updates the step row, inserts one check
    ''' row per configured check, moves the sequence forward, and marks the selected grid row "F".
    ''' </summary>
    Public Sub CambiaStatoNormativa(ByVal id_lav As Long, ByVal id_nor As Long)

        Dim cmdMyCommand As New MySqlCommand
        Dim sdrMyData As MySqlDataReader
        Dim cnMyConnection As New MySqlConnection
        Dim lRow As Long = 0
        Dim lQuanitaInizioLavorazione As Long = 0

        'CONTROLLO SE C'è QUALCHE COSA CHE NON FILA
        If MsgBox("Attenzione, eseguire la lavorazione selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        Else
            ' The start quantity is the received quantity minus the value from
            ' getQuantitaInizioLavorazione for this acceptance. For example, 100 received and 20
            ' returned gives 80.
            lQuanitaInizioLavorazione = CLng(Val(txtQntRicevuta.Text) - getQuantitaInizioLavorazione(Val(txtId_sys.Text)))


            Dim sql As New clsSqlDB
            sql.MySqlConnection = connDB
            sql.sqlTable = "lavorazioni"

            sql.sqlSetField("data", Today, clsSqlDB.sqlTipoDati.DataOra)
            sql.sqlSetField("ora", Now.TimeOfDay.ToString, clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("qnt_inizio", CStr(lQuanitaInizioLavorazione), clsSqlDB.sqlTipoDati.Numerico)
            ' The processed quantity starts equal to the start quantity, and scrap starts at zero.
            sql.sqlSetField("qnt_lavorata", CStr(lQuanitaInizioLavorazione), clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("qnt_scarto", "0", clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("id_col", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("stato", "F", clsSqlDB.sqlTipoDati.Testo)

            ' Only the lavorazioni row with this id_sys is closed, with state "F" and the current
            ' user in id_col.
            sql.sqlSetWhere("id_sys", id_lav, clsSqlDB.sqlTipoDati.Numerico)

            sql.sqlUpdate()

            cnMyConnection.ConnectionString = m_ConnectionString
            cnMyConnection.Open()

            cmdMyCommand.Connection = cnMyConnection

            ' The checks are read in their posizione order, by joining the procedure's check list
            ' to the check definitions.
            cmdMyCommand.CommandText = "SELECT normative_controlli.id_con, controlli_normativa.val1, controlli_normativa.val2, " &
                                        " controlli_normativa.val3, controlli_normativa.val4 FROM normative_controlli, controlli_normativa " &
                                        " WHERE normative_controlli.id_con=controlli_normativa.id_sys AND normative_controlli.id_nor=" & id_nor & " ORDER BY normative_controlli.posizione"
            sdrMyData = cmdMyCommand.ExecuteReader()

            'ciclo per controlli lavorazione
            Do While sdrMyData.Read()

                ' Each check row is written with its own clsSqlDB on connDB, while the reader
                ' stays open on the separate connection opened above.
                Dim sqlC As New clsSqlDB
                sqlC.MySqlConnection = connDB
                sqlC.sqlTable = "lavorazione_controlli"

                ' Each template's four reference values are copied as text into the new check row.
                ' Scrap is set to 0 and the note is left empty.
                sqlC.sqlSetField("id_lav", CStr(id_lav), clsSqlDB.sqlTipoDati.Numerico)
                sqlC.sqlSetField("id_con", sdrMyData("id_con").ToString, clsSqlDB.sqlTipoDati.Numerico)
                sqlC.sqlSetField("valore1", sdrMyData("val1").ToString, clsSqlDB.sqlTipoDati.Testo)
                sqlC.sqlSetField("valore2", sdrMyData("val2").ToString, clsSqlDB.sqlTipoDati.Testo)
                sqlC.sqlSetField("valore3", sdrMyData("val3").ToString, clsSqlDB.sqlTipoDati.Testo)
                sqlC.sqlSetField("valore4", sdrMyData("val4").ToString, clsSqlDB.sqlTipoDati.Testo)
                sqlC.sqlSetField("qnt_scarto", "0", clsSqlDB.sqlTipoDati.Numerico)
                sqlC.sqlSetField("note", "", clsSqlDB.sqlTipoDati.Testo)

                sqlC.sqlInsert()

            Loop

            ' The reader must be closed before its connection is closed and disposed.
            sdrMyData.Close()
            cmdMyCommand.Dispose()
            cnMyConnection.Close()
            cnMyConnection.Dispose()

            'controllo che sia l'ultima lavorazione
            ControllaUltimaNormativa()


            ' The grid is updated through the first selected row, not the focused row that the
            ' caller checked.
            lRow = Me.devGridNormativeView.GetSelectedRows()(0)
            Me.devGridNormativeView.GetDataRow(lRow).Item("STATO") = "F"

        End If

    End Sub

    ''' <summary>
    ''' Finds the lowest-posizione lavorazioni row of this acceptance that is not yet "F". If one
    ''' exists, it is set to "C". If none is left, the acceptance itself gets "F" and its processed
    ''' quantity.
    ''' </summary>
    Public Sub ControllaUltimaNormativa()

        Dim lQuanitaInizioLavorazione As Long = 0
        Dim cmdMyCommand As New MySqlCommand
        Dim sdrMyData As MySqlDataReader
        Dim cnMyConnection As New MySqlConnection

        ' The same start-quantity formula as in CambiaStatoNormativa is used, so the acceptance's
        ' final qnt_lavorata matches what the last step recorded.
        lQuanitaInizioLavorazione = CLng(Val(txtQntRicevuta.Text) - getQuantitaInizioLavorazione(Val(txtId_sys.Text)))

        cnMyConnection.ConnectionString = m_ConnectionString
        cnMyConnection.Open()
        cmdMyCommand.Connection = cnMyConnection
        cmdMyCommand.CommandText = "SELECT id_sys, posizione FROM lavorazioni " & _
                                    " WHERE id_acc=@id_acc AND stato<>'F' ORDER BY posizione"
        ' The acceptance id is sent as a parameter, taken straight from the text box.
        cmdMyCommand.Parameters.AddWithValue("@id_acc", txtId_sys.Text)
        sdrMyData = cmdMyCommand.ExecuteReader()

        ' Only the first row is read. Because of ORDER BY posizione, this is the earliest
        ' unfinished step.
        If sdrMyData.Read Then
            AggiornaStatoLavorazione(sdrMyData("id_sys"), sdrMyData("posizione"))

        Else

            Dim sql As New clsSqlDB
            sql.MySqlConnection = connDB
            sql.sqlTable = "accettazioni"

            sql.sqlSetField("stato", "F", clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("qnt_lavorata", CStr(lQuanitaInizioLavorazione), clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetWhere("id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlUpdate()

        End If

        sdrMyData.Close()
        cmdMyCommand.Dispose()
        cnMyConnection.Close()
        cnMyConnection.Dispose()

    End Sub

    ''' <summary>
    ''' Sets one lavorazioni row to state "C". The row must match both id_sys and posizione, so a
    ''' posizione that does not match changes nothing.
    ''' </summary>
    Private Sub AggiornaStatoLavorazione(ByVal id_sys As Long, ByVal sPosizione As Integer)
        Dim cmdMyCommand As New MySqlCommand
        Dim cnMyConnection As New MySqlConnection


        cnMyConnection.ConnectionString = m_ConnectionString
        cnMyConnection.Open()
        cmdMyCommand.Connection = cnMyConnection


        ' Both values are placed in quotes inside the SQL text, and MySQL converts them for the
        ' numeric comparison.
        cmdMyCommand.CommandText = "UPDATE lavorazioni SET " &
                                    "stato='C' WHERE" &
                                    " id_sys='" & id_sys & "' AND posizione='" & sPosizione & "'"

        cmdMyCommand.ExecuteNonQuery()

        cmdMyCommand.Dispose()
        cnMyConnection.Close()
        cnMyConnection.Dispose()

    End Sub

    Private Sub barVisualizzaControlli_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barVisualizzaControlli.ItemClick
        Dim bRow As Long = 0
        Dim lId_nor As Long = 0

        If Me.devGridNormativeView.GetSelectedRows().Length = 0 Then Exit Sub
        bRow = Me.devGridNormativeView.GetSelectedRows()(0)
        If bRow < 0 Then Exit Sub

        ' Rows with no procedure, where ID_NOR is 0 or less, do not open the dialog.
        lId_nor = Me.devGridNormativeView.GetRowCellValue(bRow, "ID_NOR")
        If lId_nor <= 0 Then Exit Sub

        ' The procedure id is set on the dialog before ShowDialog, and the dialog is disposed once
        ' it closes.
        frmNormativaControlli.m_Id_nor = lId_nor
        frmNormativaControlli.ShowDialog()
        frmNormativaControlli.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a lot label from the form fields and sends it as text lines over the serial port
    ''' spCOM. The lines end with Chr(10), and each printed value is wrapped in Chr(34) quotes.
    ''' </summary>
    Public Sub StampaBarcode()
        Dim mystrBarCodeFormat As String = String.Empty
        Dim mystrBarCodeSemilavorato As String = String.Empty
        Dim iX As Integer = 0

        ' All printer errors are caught here and reported at the end, so the cursor is reset even
        ' after a failure.
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        'creo barcode semilavorato
        mystrBarCodeFormat = CStr(Val(txtAnno.Text)) & Format(Val(txtNumero.Text), "00000")

        ' Each non-empty SIGLA is uppercased and followed by "-" in grid order. For example, "ab"
        ' and "cd" give "AB-CD-".
        For iX = 0 To devGridNormativeView.RowCount - 1
            If Me.devGridNormativeView.GetRowCellValue(iX, "SIGLA").ToString() <> String.Empty Then

                mystrBarCodeSemilavorato = mystrBarCodeSemilavorato + Me.devGridNormativeView.GetRowCellValue(iX, "SIGLA").ToString().ToUpper & "-"

            End If
        Next

        'NORMATIVA
        spCOM.Open()

        spCOM.Write(Chr(10))
        spCOM.Write("N" & Chr(10))
        spCOM.Write("FK" & Chr(34) & "MX52DR5S" & Chr(34) & Chr(10))
        spCOM.Write("FS" & Chr(34) & "MX52DR5S" & Chr(34) & Chr(10))
        spCOM.Write("Q240,24+0" & Chr(10))
        spCOM.Write("R0,0" & Chr(10))
        spCOM.Write("S3" & Chr(10))
        spCOM.Write("D8" & Chr(10))
        spCOM.Write("ZT" & Chr(10))
        spCOM.Write("OD" & Chr(10))

        spCOM.Write("LO599,8,182,1" & Chr(10))
        spCOM.Write("LO599,26,182,1" & Chr(10))
        spCOM.Write("LO599,9,3,17" & Chr(10))
        spCOM.Write("LO778,9,3,17" & Chr(10))
        spCOM.Write("A601,10,0,2,1,1,N," & Chr(34) & "BelraLio S.R.L." & Chr(34) & Chr(10))
        ' The printed fields are the part description, the received quantity with the client cycle
        ' reference, the delivery date, the client, and the SIGLA list.
        spCOM.Write("A536,32,0,2,1,1,N," & Chr(34) & txtPartnumberDescrizione.Text & Chr(34) & Chr(10))
        spCOM.Write("A536,52,0,2,1,1,N," & Chr(34) & "Q.ta: " & txtQntRicevuta.Text & " -  " & txtRifCicloCliente.Text & Chr(34) & Chr(10))
        spCOM.Write("A536,72,0,2,1,1,N," & Chr(34) & "Consegna:  " & txtDataConsegna.Text & Chr(34) & Chr(10))
        spCOM.Write("A536,92,0,2,1,1,N," & Chr(34) & txtClienteDescrizione.Text & Chr(34) & Chr(10))
        spCOM.Write("A530,112,0,1,1,1,N," & Chr(34) & mystrBarCodeSemilavorato & Chr(34) & Chr(10))
        ' The encoded barcode carries only the year and number value built above.
        spCOM.Write("B532,128,0,3,2,4,79,B," & Chr(34) & mystrBarCodeFormat & Chr(34) & Chr(10))
        spCOM.Write("FE" & Chr(10))
        spCOM.Write("FR" & Chr(34) & "MX52DR5S" & Chr(34) & Chr(10))
        spCOM.Write("?" & Chr(10))
        spCOM.Write("P1,1" & Chr(10))

        ' The port is closed after each label, so each print needs a free port.
        spCOM.Close()

        Me.Cursor = Cursors.Default


        ' Err still holds the last error raised since On Error Resume Next, such as a failed port
        ' open, so any earlier failure is shown here.
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Errore Stampa Barcode")
        End If
    End Sub

End Class
