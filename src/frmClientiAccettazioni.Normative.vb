' Loads, shows and edits the standards (normative) attached to an acceptance record, and fills the
' order-line reference fields of the form. CompilaGridListaNormative reads the lavorazioni rows
' for the acceptance id in txtId_sys and adds each one as a new row in devGridNormativeView. That
' grid view is the state shared by the insert, delete, move-up, move-down and material handlers,
' which read and change its rows. A row with state "F" blocks deletion and moves. The material
' handlers write straight to lavorazioni through clsSqlDB on the shared connDB and put the old
' grid values back if the update reports an error. AggiornaPosizioneNormative stores each row's
' grid index as its posizione.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports System.Windows.Forms


Partial Public Class frmClientiAccettazioni
    Inherits DevExpress.XtraEditors.XtraForm


#Region "2. Riempimento struttura Form e operazioni su comboBox e Form in generale"

    ''' <summary>
    ''' Fills the order fields from the order line whose id is held in txtOrdine.Tag, using the
    ''' shared connDB, which must already be open. Because of On Error Resume Next, a failing
    ''' statement is skipped and the next one runs. If no row matches, the fields keep their
    ''' previous values.
    ''' </summary>
    Private Sub CompilaRiferimentoCliente()

        Dim cmdTestata As New MySqlCommand
        Dim sqlSelect As String = String.Empty
        Dim rsTestata As MySqlDataReader = Nothing
        On Error Resume Next

        'definisco la stringa di connessione a Database
        cmdTestata.Connection = connDB

        ' Joins the order header to its line. The line id is concatenated through Val, so a
        ' non-numeric tag is read as 0.
        sqlSelect = "SELECT ordini_partnumber.id_sys, ordini.anno,ordini.numero,ordini.data_riferimento, " _
                        & " ordini_partnumber.quantita, ordini_partnumber.quantita_ric, ordini_partnumber.prezzo, ordini.riferimento, ordini_partnumber.posizione" _
                        & " FROM ordini, ordini_partnumber " _
                        & " WHERE ordini.id_sys=ordini_partnumber.id_ord AND ordini_partnumber.id_sys=" _
                        & Val(txtOrdine.Tag)

        'definisco l'oggetto comando
        cmdTestata.CommandText = sqlSelect

        'eseguo lettura record
        rsTestata = cmdTestata.ExecuteReader


        If rsTestata.Read = True Then


            ' Tag and Text both receive the line id, keeping the value shown and the value stored
            ' in step.
            txtOrdine.Tag = rsTestata("id_sys").ToString
            txtOrdine.Text = rsTestata("id_sys").ToString
            txtOrdineDescrizione.Text = rsTestata("riferimento").ToString
            ' Only the short date part of data_riferimento is shown.
            txtDataRiferimento.Text = FormatDateTime(rsTestata("data_riferimento"), DateFormat.ShortDate)
            txtNumeroOrdine.Text = rsTestata("numero")
            txtAnnoOrdine.Text = rsTestata("anno")
            txtQntOrdine.Text = rsTestata("quantita")
            txtQntGiaRicevuta.Text = rsTestata("quantita_ric")

            ' Prefixing "" keeps the assignment a string even when posizione is empty.
            txtLinea.Text = "" & rsTestata("posizione").ToString
            ' The price is shown with two decimals, so 12.5 becomes "12.50", with the current
            ' locale's decimal separator.
            txtListino.Text = FormatNumber(rsTestata("prezzo"), 2)

        End If

        ' The reader is closed before returning, so connDB is free for the next command, because
        ' the MySQL connector allows only one open reader per connection.
        rsTestata.Close()

        'rilascio risorse
        cmdTestata.Dispose()


    End Sub

    ''' <summary>
    ''' Rebuilds the grid's table structure and then appends one grid row per lavorazioni record of
    ''' the current acceptance, in stored position order, while the wait cursor is shown.
    ''' </summary>
    Public Sub CompilaGridListaNormative()

        Dim cnDB As New MySqlConnection
        Dim cmdDB As New MySqlCommand
        Dim sqlSelect As String = String.Empty
        Dim sqlOrderBy As String = String.Empty
        Dim sqlFilter As String = String.Empty
        Dim sqlFields As String = String.Empty

        Dim rsGrid As MySqlDataReader = Nothing

        Dim strBufferEstesa As String = String.Empty
        Dim strBufferImballo As String = String.Empty
        Dim strBufferNorma As String = String.Empty

        Dim numRowInGrid As Integer = 0
        Dim NewRow() As Object
        Dim rowCount As Integer = 0

        '******************************************************************
        Dim strStato As String = String.Empty
        Dim lngNumColonnaStato As Integer = 0
        Dim lngID_Sys_Ord_par As Integer = 0

        Dim strDescrizioneNormativa As String = String.Empty


        'imposto la busy forn
        Me.Cursor = Cursors.WaitCursor

        'creo la struttura della datatable usata popolare e visualizzare il contenuto nella griglia
        CreaStrutturaDatatableNormative()


        'definisco la stringa di connessione a Database
        cnDB.ConnectionString = m_ConnectionString
        ' This method uses its own connection built from m_ConnectionString rather than connDB.
        ' The Finally block restores the cursor and disposes the reader, command and connection
        ' even if the query throws.
        Try
        'apro la connessione
        cnDB.Open()

        'definisco l'oggetto di connessione
        cmdDB.Connection = cnDB


        ' id_sys is selected twice so the grid gets both ID_SYS and ID_LAV. The '' columns are
        ' placeholders that are filled in code. qnt_lavorata is cast to text, date and time are
        ' concatenated into one value, and ORDER BY posizione makes the grid order match the
        ' stored order.
        sqlSelect = "SELECT lavorazioni.id_sys, lavorazioni.id_nor, lavorazioni.id_sys As id_lav, " _
                        & " '' AS Normativa, normative.codice, normative.descrizione, normative.revisione, " _
                        & " normative.sigla, lavorazioni.id_mag, '' AS Magazzino, normative.lavorazione_esterna, '' AS Esterna, " _
                        & " lavorazioni.stato, lavorazioni.qnt_inizio, CAST(lavorazioni.qnt_lavorata As Char) As qnt_lavorata, lavorazioni.qnt_scarto, lavorazioni.posizione, CONCAT(lavorazioni.data,' ',lavorazioni.ora) AS data, utenti.nome AS Operatore " _
                        & " FROM lavorazioni RIGHT Join normative On lavorazioni.id_nor=normative.id_sys " _
                        & " Left Join utenti ON lavorazioni.id_col=utenti.id_sys " _
                        & " WHERE lavorazioni.id_acc = @id_acc ORDER BY lavorazioni.posizione "

        'definisco l'oggetto comando
        cmdDB.CommandText = sqlSelect
        ' The acceptance id is passed as a parameter taken from the text box, not concatenated
        ' into the SQL.
        cmdDB.Parameters.AddWithValue("@id_acc", txtId_sys.Text)

        'eseguo lettura record
        rsGrid = cmdDB.ExecuteReader

        'ciclo sui record
        '*******************************************************************************
        Do While rsGrid.Read()

            'aggiungo riga vuota in griglia
            devGridNormativeView.AddNewRow()

            'ricavo giusto numeor riga 
            numRowInGrid = devGridNormativeView.GetRowHandle(devGridNormativeView.DataRowCount)

            'ID_SYS
            devGridNormativeView.SetRowCellValue(numRowInGrid, "ID_SYS", rsGrid("Id_sys"))
            'ID_LAV
            devGridNormativeView.SetRowCellValue(numRowInGrid, "ID_LAV", rsGrid("id_lav"))
            'ID_NOR
            devGridNormativeView.SetRowCellValue(numRowInGrid, "ID_NOR", rsGrid("id_nor"))

            'Normativa:
            devGridNormativeView.SetRowCellValue(numRowInGrid, "NORMATIVA", rsGrid("codice") & " - " & rsGrid("descrizione") & " (rev." & rsGrid("revisione") & ")")

            'Magazzino
            devGridNormativeView.SetRowCellValue(numRowInGrid, "ID_MAG", rsGrid("id_mag"))
            ' The warehouse description is obtained from GetMagazzinoTipo using the row's id_mag.
            devGridNormativeView.SetRowCellValue(numRowInGrid, "MAGAZZINO", GetMagazzinoTipo(rsGrid("id_mag")))

            'Sigla
            devGridNormativeView.SetRowCellValue(numRowInGrid, "SIGLA", rsGrid("sigla"))

            'DataAvanzamento
            If rsGrid("data").ToString = "0000-00-00 00:00:00" OrElse IsDBNull(rsGrid("data")) Then
                ' A zero or missing date-time means the step has never advanced, so the cell is left blank.
                devGridNormativeView.SetRowCellValue(numRowInGrid, "DATA_AVANZAMENTO", "")
            Else
                ' Any other value is parsed and shown as day/month/year with 24-hour time and
                ' seconds.
                devGridNormativeView.SetRowCellValue(numRowInGrid, "DATA_AVANZAMENTO", CDate(rsGrid("data").ToString).ToString("dd/MM/yyyy HH:mm:ss"))
            End If


            'Operatore
            devGridNormativeView.SetRowCellValue(numRowInGrid, "OPERATORE", rsGrid("Operatore").ToString)

            'LavorazioneEsterna
            If rsGrid("lavorazione_esterna") = 0 Then
                ' A lavorazione_esterna of 0 is shown as "NO", and any other value as "SI".
                strDescrizioneNormativa = "NO"
            Else
                strDescrizioneNormativa = "SI"
            End If

            devGridNormativeView.SetRowCellValue(numRowInGrid, "ESTERNA", strDescrizioneNormativa)

            'Stato:
            devGridNormativeView.SetRowCellValue(numRowInGrid, "STATO", rsGrid("stato"))

            'qnt lav:
            'se presente lo wrappo tra asterischi
            devGridNormativeView.SetRowCellValue(numRowInGrid, "QNTL", rsGrid("qnt_lavorata"))
            ' When nothing has been processed yet but a starting quantity exists, that starting
            ' quantity replaces the cell wrapped in asterisks. For example, qnt_lavorata 0 and
            ' qnt_inizio 10 show "*10*". The text column is compared numerically through late
            ' binding.
            If rsGrid("qnt_lavorata") = 0 And rsGrid("qnt_inizio") > 0 Then
                devGridNormativeView.SetRowCellValue(numRowInGrid, "QNTL", "*" & rsGrid("qnt_inizio") & "*")

            End If

            'qnt scarto:
            devGridNormativeView.SetRowCellValue(numRowInGrid, "QNTS", rsGrid("qnt_scarto"))

            ' The row is committed and the view refreshed before the next record is read, so the
            ' next AddNewRow starts from a completed row.
            devGridNormativeView.UpdateCurrentRow()
            devGridNormativeView.RefreshData()

        Loop


        Finally
        'close e rindero il cursore user
        Me.Cursor = Cursors.Default

        'disconnetti dal server
        If rsGrid IsNot Nothing Then rsGrid.Close()

        'rilascio risorse
        cmdDB.Dispose()
        cnDB.Dispose()
        End Try


    End Sub


#End Region

#Region "3. Finestra nuova normativa e operazioni in dettaglio"

    ''' <summary>
    ''' Deactivates the current acceptance after four checks, in order: a record is loaded, its
    ''' state is not "F", the user confirms, and the user holds authorisation "D00". Permission is
    ''' checked only after the user has confirmed.
    ''' </summary>
    Private Sub btnElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick

        Dim Risposta As MsgBoxResult

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare un documento per poterlo eliminare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Acceptances in state "F" cannot be removed.
        If txtStato.Text = "F" Then
            MsgBox("Attenzione, non è possibile eliminare un'accettazione con stato Finito.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'chiedo conferma eliminazione
        Risposta = MsgBox("Attenzione, eliminare il record selezionato con il codice=" & txtCodice.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

        If Risposta = MsgBoxResult.No Then
            Exit Sub
        End If

        ' If authorisation is refused the method simply returns; no message is shown here.
        If GetAutorizzazioneUtente("D00") = False Then Exit Sub

        ' Only a True result from recordDeactivate resets the form, by reusing the New button's
        ' handler.
        If recordDeactivate(connDB, "accettazioni", "id_sys", txtId_sys.Text, False) = True Then
            'se operaizone eliminazione è andata bene 
            'ripulisco e rendo pulito il form
            btnNuovo_ItemClick(Nothing, Nothing)
        End If


    End Sub

    ''' <summary>
    ''' Validates the client code only when the user changed it. A numeric code is looked up in
    ''' Clienti. A code that is found but inactive clears the client fields. A code that is not
    ''' found, or is not numeric, opens the search window. An empty code clears the fields. Every
    ''' path that gets past the first check moves focus to the DDT number.
    ''' </summary>
    Private Sub txtCliente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCliente.Leave

        If txtCliente.IsModified = False Then Exit Sub


        If txtCliente.Text <> String.Empty Then

            If IsNumeric(txtCliente.Text) Then

                ' Tag, the value written to the database, is set only after a successful lookup.
                If getRecord("Clienti", "id_sys", Val(txtCliente.Text), "Ragione", txtClienteDescrizione.Text) = True Then

                    'aggiorno il tag per la scrittura nel DB
                    txtCliente.Tag = txtCliente.Text

                    'controllo se è attivo
                    If GetClienteIsAttivo(Val(txtCliente.Text)) = True Then

                    Else
                        ' An inactive client cannot receive acceptances, so code, tag and
                        ' description are all cleared together.
                        MsgBox("Attenzione, impossibile creare accettazioni per questo cliente." & vbCrLf & vbCrLf & _
                               "Il cliente risulta con stato disattivato!", MsgBoxStyle.Exclamation)
                        txtCliente.Text = String.Empty
                        txtCliente.Tag = String.Empty
                        txtClienteDescrizione.Text = String.Empty
                    End If

                Else

                    'apro la finestra per cercare
                    'il cliente non è stato trovato
                    btnClienteRicerca_Click(Nothing, Nothing)

                End If

            Else

                'apro la finestra per cercare
                'il cliente non è stato trovato
                btnClienteRicerca_Click(Nothing, Nothing)

            End If

        Else

            ' Clearing Tag together with Text keeps an emptied field from saving a stale client
            ' id.
            txtCliente.Tag = String.Empty
            txtCliente.Text = String.Empty
            txtClienteDescrizione.Text = String.Empty

        End If


        txtNumeroDDT.Focus()

    End Sub

#End Region

#Region "5. Normative: operazioni su pulsanti e funziuoni"


    Private Sub devGridNormative_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles devGridNormative.MouseClick
        'mostra il menu con il tasto destro
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The popup opens at the mouse's screen position, whichever row was clicked.
            popUpMenuNormative.ShowPopup(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a standard in "INO" mode and appends it to the grid. A standard already
    ''' in the list, or one with zero controls, is rejected. The new row receives its display fields
    ''' and a starting state. CompilaNormative and the disposal of the picker run when the dialog is
    ''' cancelled as well as when a row is added.
    ''' </summary>
    Private Sub barInserisciNormativa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barInserisciNormativa.ItemClick

        Dim DataRowSearch As DataRow = Nothing
        Dim strEsterna As String = String.Empty
        Dim i As Integer = 0

        frmSceltaDati.m_TipoRicerca = "INO"
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'setto la datarow selezionata nell'oggetto di scambio
            DataRowSearch = frmSceltaDati.m_DataRowSelect

            'controllo se esiste già nella lista
            For i = 0 To devGridNormativeView.RowCount - 1
                ' Duplicates are detected by comparing the ids as strings against every grid row's
                ' id_nor.
                If devGridNormativeView.GetDataRow(i)("id_nor").ToString = DataRowSearch("id_sys").ToString Then
                    MsgBox("Attenzione, Normativa già inserita nella lista.", MsgBoxStyle.Exclamation)
                    devGridNormativeView.Focus()
                    Exit Sub
                End If
            Next

            'verifico se ci sono controlli in normativa
            If GetNumeroControlliNormativa(DataRowSearch("id_sys")) = 0 Then
                MsgBox("Attenzione, non è possibile inserire una Normativa senza controlli.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If


            'aggiungo riga vuota in griglia
            devGridNormativeView.AddNewRow()

            'ricavo giusto numeor riga 
            Dim numRowInGrid As Integer = devGridNormativeView.GetRowHandle(devGridNormativeView.DataRowCount)

            ' The cells are filled only if the handle really points at the new-item row.
            If devGridNormativeView.IsNewItemRow(numRowInGrid) Then

                'dati normativa
                devGridNormativeView.SetRowCellValue(numRowInGrid, devGridNormativeView.Columns("ID_NOR"), DataRowSearch("id_sys"))
                ' The label format matches the one used when loading: code - description
                ' (rev.revision).
                devGridNormativeView.SetRowCellValue(numRowInGrid, devGridNormativeView.Columns("NORMATIVA"), DataRowSearch("codice") & " - " & DataRowSearch("descrizione") & " (rev." & DataRowSearch("revisione") & ")")
                devGridNormativeView.SetRowCellValue(numRowInGrid, devGridNormativeView.Columns("SIGLA"), DataRowSearch("sigla"))

                If DataRowSearch("lavorazione_esterna") = 0 Then
                    strEsterna = "NO"
                Else
                    strEsterna = "SI"
                End If
                devGridNormativeView.SetRowCellValue(numRowInGrid, devGridNormativeView.Columns("ESTERNA"), strEsterna)

                'setto il prossimo stato utile per accettato o lavorazione
                'in base a quello prima guardando l'ultima riga
                'se è finito metto la successiva inizio in caso contrario 
                'metto stato accettato
                'se ultima riga
                If devGridNormativeView.RowCount > 1 Then
                    ' When the grid already counts more than one row, the new state follows the
                    ' last data row. If that row is "F" the new one gets "C", otherwise "L". For
                    ' example, a last row in "C" gives "L", while an empty grid gives "C".
                    Dim NumRowLast As Integer = devGridNormativeView.GetRowHandle(devGridNormativeView.DataRowCount - 1)
                    If devGridNormativeView.GetRowCellValue(NumRowLast, devGridNormativeView.Columns("STATO")).ToString = "F" Then
                        devGridNormativeView.SetRowCellValue(numRowInGrid, devGridNormativeView.Columns("STATO"), "C")
                    Else
                        devGridNormativeView.SetRowCellValue(numRowInGrid, devGridNormativeView.Columns("STATO"), "L")
                    End If
                Else
                    devGridNormativeView.SetRowCellValue(numRowInGrid, devGridNormativeView.Columns("STATO"), "C")
                End If


                ' The row is committed before the grid is refreshed, as in the loading loop.
                devGridNormativeView.UpdateCurrentRow()
                devGridNormativeView.RefreshData()

            End If


        End If

        ' This call runs after the picker closes, whether or not a row was added.
        CompilaNormative()

        frmSceltaDati.Dispose()

    End Sub

    ''' <summary>
    ''' Moves the selected standard up one place by swapping every column value with the row above
    ''' it, then moves focus with it. When nothing is selected, the read of the selection fails and
    ''' is skipped, so appoNum stays 0 and the method returns.
    ''' </summary>
    Private Sub gridPortaSopra()

        Dim appoNum As Integer = 0
        Dim appoAvanza As Object
        Dim i As Integer = 0
        On Error Resume Next

        appoNum = devGridNormativeView.GetSelectedRows(0)

        'se è la prima riga non sposto in alto 
        If appoNum <= 0 Then
            Exit Sub
        End If

        ' A move is refused if either of the two rows involved is in state "F", so finished steps
        ' never change places.
        If devGridNormativeView.GetRowCellValue(appoNum, "STATO").ToString = "F" Or devGridNormativeView.GetRowCellValue(appoNum - 1, "STATO").ToString = "F" Then
            MsgBox("Attenzione, non è possibile spostare la Normativa selezionata, controllare lo Stato.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'setto la riga che voglio modificare 
        Dim dr0 As DataRow = devGridNormativeView.GetDataRow(appoNum)
        Dim dr1 As DataRow = devGridNormativeView.GetDataRow(appoNum - 1)


        ' The swap includes ID_SYS, so each record's data travels with it. View columns are used
        ' as DataRow indexes, which assumes both share the same column order. Within this file,
        ' the new order reaches the database only through AggiornaPosizioneNormative.
        For i = 0 To devGridNormativeView.Columns.Count - 1
            appoAvanza = dr1(i)
            dr1(i) = dr0(i)
            dr0(i) = appoAvanza
        Next i

        'ritorno sulla riga che mi interessa spostare che è quella precedente
        devGridNormativeView.FocusedRowHandle = appoNum - 1


    End Sub

    ''' <summary>
    ''' Mirror of gridPortaSopra: swaps the selected row with the one below it. It does nothing when
    ''' the grid has one row, nothing is selected, or the last row is selected. For example, with 3
    ''' rows and index 2 selected, 2 = 3 - 1, so it returns.
    ''' </summary>
    Private Sub gridPortaSotto()

        Dim appoNum As Integer = 0
        Dim appoAvanza As Object
        Dim i As Integer = 0
        Dim numeroRigheTotGrid As Integer = 0


        On Error Resume Next
        numeroRigheTotGrid = devGridNormativeView.RowCount
        appoNum = devGridNormativeView.GetSelectedRows(0)

        'se ce solo 1 riga oppure se è l'ultima riga non sposto in basso 
        If numeroRigheTotGrid = 1 OrElse devGridNormativeView.GetSelectedRows().Length = 0 Then
            Exit Sub
        End If

        If appoNum = numeroRigheTotGrid - 1 Then
            Exit Sub
        End If

        ' Same "F" rule as moving up, checked on the selected row and the row below it.
        If devGridNormativeView.GetRowCellValue(appoNum, "STATO").ToString = "F" Or devGridNormativeView.GetRowCellValue(appoNum + 1, "STATO").ToString = "F" Then
            MsgBox("Attenzione, non è possibile spostare la Normativa selezionata, controllare lo Stato.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'setto la riga che voglio modificare 
        Dim dr0 As DataRow = devGridNormativeView.GetDataRow(appoNum)
        Dim dr1 As DataRow = devGridNormativeView.GetDataRow(appoNum + 1)

        For i = 0 To devGridNormativeView.Columns.Count - 1
            appoAvanza = dr1(i)
            dr1(i) = dr0(i)
            dr0(i) = appoAvanza
        Next i


        'ritorno sulla riga che mi interessa spostare che è quella successiva
        devGridNormativeView.FocusedRowHandle = appoNum + 1

    End Sub

    ''' <summary>
    ''' Writes each grid row's index into lavorazioni.posizione, so the first row gets 0 and the
    ''' third gets 2. An update error is shown for that row and the loop continues with the next
    ''' one.
    ''' </summary>
    Private Sub AggiornaPosizioneNormative()

        Dim objDB As New clsSqlDB
        Dim sIndex As Integer = 0

        On Error Resume Next


        'a seconda del ciclo setto identificativo riga normativa e nuova posizione
        For sIndex = 0 To devGridNormativeView.RowCount - 1

            'pulisco op
            objDB = New clsSqlDB

            'attacco classe a db
            objDB.MySqlConnection = connDB

            'imposto tabella per update
            objDB.sqlTable = "Lavorazioni"

            'imposto i campi e valori che voglio aggiornare in tabella
            objDB.sqlSetField("posizione", sIndex, clsSqlDB.sqlTipoDati.Numerico)

            'filtro di accesso sulla query infine tipo
            objDB.sqlSetWhere("Id_sys", devGridNormativeView.GetDataRow(sIndex)("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)

            'aggiorno record tabella
            objDB.sqlUpdate()

            'gestione errori
            If objDB.sqlErrorNumber <> 0 Then
                MsgBox(objDB.sqlErrorDescription, MsgBoxStyle.Critical)
            End If

            'rilascio classe
            objDB = Nothing

        Next


    End Sub
    'cancella normativa
    Private Sub barEliminaNormativa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barEliminaNormativa.ItemClick

        'se ce alemno una righa selezionata
        If devGridNormativeView.GetSelectedRows().Count() Then

            ' Any selection allows deletion, but the state check and the deletion both act on the
            ' focused row. Rows in state "F" are kept.
            If devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle, "STATO").ToString = "F" Then
                MsgBox("Attenzione, non è possibile eliminare la Normativa selezionata, controllare lo Stato.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            'elimina una linea normativa
            devGridNormativeView.DeleteRow(devGridNormativeView.FocusedRowHandle)
            ' CompilaNormative runs after the row has been removed from the grid.
            CompilaNormative()
        End If

    End Sub

    ''' <summary>
    ''' Assigns a warehouse material, picked in "MAG" mode, to the selected step. The grid is
    ''' updated first, then lavorazioni.id_mag is written. If the update reports an error, the
    ''' previous grid values are restored.
    ''' </summary>
    Private Sub barAssociaMateriale_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAssociaMateriale.ItemClick

        Dim dRow As DataRow = Nothing
        Dim numRiga As Long = 0
        Dim numIdRiga As Long = 0
        Dim numIdMateriale As Long = 0
        Dim strmAteriale As String = String.Empty
        Dim strColor As String = String.Empty


        On Error Resume Next

        ' Without a selection, or with a negative handle such as a group row, there is nothing to
        ' assign to.
        If devGridNormativeView.GetSelectedRows().Length = 0 Then Exit Sub
        numRiga = devGridNormativeView.GetSelectedRows()(0)
        If numRiga < 0 Then
            Exit Sub
        End If

        'gestione del salvataggio automatico
        If devGridNormativeView.GetRowCellValue(numRiga, "ID_SYS").ToString = String.Empty Then
            ' An empty ID_SYS marks a row that has not been saved yet, so there is no lavorazioni
            ' record to update.
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Normativa", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        frmSceltaDati.m_TipoRicerca = "MAG"

        'apro la form di ricerca dati 
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'passo attributi e valori
            dRow = frmSceltaDati.m_DataRowSelect

            'grid servono id_sys id_mag
            numIdMateriale = dRow("id_sys").ToString
            ' The grid shows the material as Specifica and color joined by " - ".
            strmAteriale = dRow("Specifica").ToString
            strColor = dRow("color").ToString

        Else
            frmSceltaDati.Dispose()
            Exit Sub
        End If

        frmSceltaDati.Dispose()

        ' The previous id and description are kept so the grid can be rolled back if the database
        ' update fails.
        Dim objOldMag As Object = devGridNormativeView.GetDataRow(numRiga)("ID_MAG")
        Dim objOldMagDescr As Object = devGridNormativeView.GetDataRow(numRiga)("MAGAZZINO")

        'aggiorno datarow sulla griglia
        devGridNormativeView.GetDataRow(numRiga)("ID_MAG") = numIdMateriale
        devGridNormativeView.GetDataRow(numRiga)("MAGAZZINO") = strmAteriale & " - " & strColor


        'in più aggiro anxhe su db però su tabella lavorazioni 
        'dove id_sys è determinato nella view
        'fac.ID_SYS diventa numIdRiga 
        'fac.ID_MAG diventa numIdMateriale
        numIdRiga = devGridNormativeView.GetRowCellValue(numRiga, "ID_SYS")


        'eseguo update Lavorazioni set id_mag=numIdMateriale where id_sys=numIdRiga
        Dim objDB As New clsSqlDB
        ' Writes id_mag on the lavorazioni record whose id is the row's ID_SYS, using the shared
        ' connDB.
        objDB.MySqlConnection = connDB
        objDB.sqlTable = "lavorazioni"
        objDB.sqlSetField("id_mag", numIdMateriale, clsSqlDB.sqlTipoDati.Numerico)
        objDB.sqlSetWhere("id_sys", numIdRiga, clsSqlDB.sqlTipoDati.Numerico)
        objDB.sqlUpdate()

        'gestione errori
        If objDB.sqlErrorNumber <> 0 Then
            MsgBox(objDB.sqlErrorDescription, MsgBoxStyle.Critical)
            ' On failure the grid returns to the values it had before the assignment, keeping it
            ' in step with the database.
            devGridNormativeView.GetDataRow(numRiga)("ID_MAG") = objOldMag
            devGridNormativeView.GetDataRow(numRiga)("MAGAZZINO") = objOldMagDescr
        End If

        objDB = Nothing


    End Sub

    ''' <summary>
    ''' Removes the material from the selected step by setting ID_MAG to "0" and the description to
    ''' blank in the grid, then writing id_mag 0 to lavorazioni. On error the old values are
    ''' restored.
    ''' </summary>
    Private Sub barEliminaMateriale_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barEliminaMateriale.ItemClick

        Dim numRiga As Long = 0
        Dim numIdRiga As Long = 0


        On Error Resume Next

        If devGridNormativeView.GetSelectedRows().Length = 0 Then Exit Sub
        numRiga = devGridNormativeView.GetSelectedRows()(0)
        If numRiga < 0 Then
            Exit Sub
        End If

        'gestione del salvataggio automatico
        If devGridNormativeView.GetRowCellValue(numRiga, "ID_SYS").ToString = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuova Normativa", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        Dim objOldMag As Object = devGridNormativeView.GetDataRow(numRiga)("ID_MAG")
        Dim objOldMagDescr As Object = devGridNormativeView.GetDataRow(numRiga)("MAGAZZINO")

        'aggiorno datarow sulla griglia
        devGridNormativeView.GetDataRow(numRiga)("ID_MAG") = "0"
        devGridNormativeView.GetDataRow(numRiga)("MAGAZZINO") = ""


        'in più aggiro anxhe su db però su tabella lavorazioni 
        'dove id_sys è determinato nella view
        numIdRiga = devGridNormativeView.GetRowCellValue(numRiga, "ID_SYS")

        ' The database is updated only for a positive record id. Otherwise only the grid cells are
        ' cleared.
        If numIdRiga > 0 Then

            'eseguo update Lavorazioni set id_mag=0 where id_sys=numIdRiga
            Dim objDB As New clsSqlDB
            objDB.MySqlConnection = connDB
            objDB.sqlTable = "lavorazioni"
            objDB.sqlSetField("id_mag", "0", clsSqlDB.sqlTipoDati.Numerico)
            objDB.sqlSetWhere("id_sys", numIdRiga, clsSqlDB.sqlTipoDati.Numerico)
            objDB.sqlUpdate()

            'gestione errori
            If objDB.sqlErrorNumber <> 0 Then
                MsgBox(objDB.sqlErrorDescription, MsgBoxStyle.Critical)
                ' Rollback keeps the grid consistent with the database when the update reports an
                ' error.
                devGridNormativeView.GetDataRow(numRiga)("ID_MAG") = objOldMag
                devGridNormativeView.GetDataRow(numRiga)("MAGAZZINO") = objOldMagDescr
            End If

            objDB = Nothing

        End If


    End Sub


#End Region


End Class
