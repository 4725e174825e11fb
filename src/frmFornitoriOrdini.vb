''' <summary>
''' Edits one supplier order: a header row in ordini_fornitori and its lines in
''' ordini_fornitori_materiali, which a DevExpress grid shows. Loading runs Compila, which reads the
''' header from connDB and then calls CompilaGridMateriali to rebind the grid and CalcolaTotale to
''' sum it. txtId_sys.Text is the shared key: when empty, Salva inserts a new header, and every line
''' operation refuses to run until a header exists. Header fields reach the database only through
''' Salva, but line items are written at once when added, edited or deleted. The supplier and
''' payment boxes keep the typed code in Text and the confirmed id in Tag, and only Tag is saved.
''' </summary>
Public Class frmFornitoriOrdini

    ''' <summary>
    ''' Set by the caller before the form is shown; a positive value makes Load fill the form from
    ''' that order.
    ''' </summary>
    Public m_ID_Select As Long = 0
    Public m_DataRowSelect As System.Data.DataRow = Nothing


    Private Sub frmFornitoriOrdini_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Alt And e.KeyCode = Keys.F12 Then
            ' Prints the same report as the print button, but passes True as the second argument;
            ' Val turns an empty id into 0.
            ReportFornitoriOrdine2(CInt(Val(txtId_sys.Text)), True)
        End If
    End Sub

    Private Sub frmFornitoriOrdini_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Turns Enter into Tab so the user can move through fields with Enter; Handled stops the
        ' Enter from also reaching the focused control.
        If e.KeyChar = ChrW(13) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub frmFornitoriOrdini_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Call Compila()
            ' Reset after loading, so a later Load on the same instance starts a blank order.
            m_ID_Select = 0
        Else
            ' With no record to load, a new order defaults its year and date to today.
            txtAnno.Text = Today.Year
            txtData.Text = Today.Date
        End If

        txtFornitore.Focus()
    End Sub

    Private Sub btnFornitoreRicerca_Click(sender As Object, e As System.EventArgs) Handles btnFornitoreRicerca.Click
        Dim dataRowSearch As DataRow = Nothing

        ' The search dialog is the default instance; it gets a search type and filter column and
        ' returns the chosen row in m_DataRowSelect.
        frmSceltaDati.m_TipoRicerca = "FOR"
        frmSceltaDati.m_FilterColumnName = "Ragione"
        If frmSceltaDati.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            dataRowSearch = frmSceltaDati.m_DataRowSelect

            txtFornitore.Text = dataRowSearch("Id_sys").ToString
            ' Tag gets the confirmed id that Salva requires; Text alone is not enough to save.
            txtFornitore.Tag = dataRowSearch("Id_sys").ToString
            txtFornitoreDescrizione.Text = dataRowSearch("Ragione").ToString
        End If
        ' Disposing the default instance makes the next reference create a new one, so the
        ' settings from this search do not carry over to the next.
        frmSceltaDati.Dispose()
        txtPagamento.Focus()
    End Sub


    Private Sub btnPagamentoRicerca_Click(sender As Object, e As System.EventArgs) Handles btnPagamentoRicerca.Click
        Dim dataRowSearch As DataRow = Nothing

        ' The same dialog is used for payment types with type "TPA"; the chosen row supplies the
        ' id and the Descrizione text.
        frmSceltaDati.m_TipoRicerca = "TPA"
        If frmSceltaDati.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            dataRowSearch = frmSceltaDati.m_DataRowSelect

            txtPagamento.Text = dataRowSearch("Id_sys").ToString
            txtPagamento.Tag = dataRowSearch("Id_sys").ToString
            txtPagamentoDescrizione.Text = dataRowSearch("Descrizione").ToString
        End If
        frmSceltaDati.Dispose()
        txtNote.Focus()
    End Sub

    Private Sub btnNuovo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        ' A saved order with no lines can't be cleared, the same rule FormClosing applies; an
        ' unsaved form can always be cleared.
        If devGridMaterialiView.RowCount < 1 And txtId_sys.Text <> String.Empty Then
            MsgBox("Attenzione, lista partnumber vuota. Associare almeno un partnumber prima di ripulire", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.No Then
            Me.Text = "Ordine Fornitore"
            PulisciForm()
            txtAnno.Text = Today.Year
            txtData.Text = Today.Date

            txtFornitore.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the header, both lookup Tags, the totals and the grid binding; the delivery date goes
    ''' to today instead of empty, and year and date are left for the caller to set.
    ''' </summary>
    Private Sub PulisciForm()
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtAnno.Text = String.Empty
        txtNumero.Text = String.Empty
        txtData.Text = String.Empty

        txtFornitore.Text = String.Empty
        txtFornitore.Tag = String.Empty
        txtFornitoreDescrizione.Text = String.Empty

        txtPagamento.Text = String.Empty
        txtPagamento.Tag = String.Empty
        txtPagamentoDescrizione.Text = String.Empty


        txtDataConsegna.Text = Today.Date
        txtNote.Text = String.Empty

        Me.txtTotale.Text = String.Empty
        Me.txtQuantitaTotale.Text = String.Empty

        devGridMateriali.DataSource = Nothing
    End Sub

    Private Sub btnSalva_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub

    ''' <summary>
    ''' Checks the inputs, gives the order a number if it has none, inserts or updates the header,
    ''' and then shows the resulting id.
    ''' </summary>
    Private Sub Salva()
        Dim sqlDB As New clsSqlDB

        On Error GoTo ErrSalva

        ' An empty Tag means no supplier was confirmed by lookup or search, even if a code was
        ' typed.
        If txtFornitore.Tag = String.Empty Then
            MsgBox("Attenzione, selezionare un Fornitore esistente per poter effettuare un salvataggio.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtPagamento.Tag = String.Empty Then
            MsgBox("Attenzione, selezionare un Pagamento esistente per poter effettuare un salvataggio.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Not IsDate(txtDataConsegna.Text) Then
            MsgBox("Attenzione, il campo 'Data Consegna' non è valido.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' A number is assigned only when empty, so an existing order keeps its number, while a new
        ' or duplicated one gets the next progressive number for the year in txtAnno.
        If txtNumero.Text = vbNullString Then
            txtNumero.Text = getProgressivoTabella(txtAnno.Text, "ordini_fornitori", "numero")
        End If

        sqlDB.MySqlConnection = connDB
        sqlDB.sqlTable = "ordini_fornitori"

        sqlDB.sqlSetField("Anno", txtAnno.Text, clsSqlDB.sqlTipoDati.Numerico)
        sqlDB.sqlSetField("Numero", txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
        sqlDB.sqlSetField("Data", txtData.Text, clsSqlDB.sqlTipoDati.DataOra)
        sqlDB.sqlSetField("Id_for", txtFornitore.Tag, clsSqlDB.sqlTipoDati.Numerico)
        sqlDB.sqlSetField("id_pag", txtPagamento.Tag, clsSqlDB.sqlTipoDati.Numerico)
        sqlDB.sqlSetField("data_consegna", txtDataConsegna.Text, clsSqlDB.sqlTipoDati.DataOra)
        sqlDB.sqlSetField("note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
        ' Every save writes flag "A", which btnElimina changes on the records it deactivates.
        sqlDB.sqlSetField("flag", "A", clsSqlDB.sqlTipoDati.Testo)

        ' An empty id means a new order and an INSERT; otherwise the header row with that Id_sys
        ' is updated.
        If txtId_sys.Text = vbNullString Then
            sqlDB.sqlInsert()
        Else
            sqlDB.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sqlDB.sqlUpdate()

        End If

        If sqlDB.sqlErrorNumber <> 0 Then
            MsgBox(sqlDB.sqlErrorDescription, MsgBoxStyle.Critical)
        Else
            ' Both the hidden id and the visible code take sqlDB.sqlID, which then keys the line
            ' operations.
            txtId_sys.Text = sqlDB.sqlID
            txtCodice.Text = sqlDB.sqlID

            ' Printing is offered only when the order has lines.
            If devGridMaterialiView.RowCount = 0 Then
                MsgBox("Ordine " & txtNumero.Text & " del " & txtData.Text & " salvato con successo.", MsgBoxStyle.Information)

            Else
                If MsgBox("Ordine " & txtNumero.Text & " del " & txtData.Text & " salvato con successo." & vbCrLf & vbCrLf & "Vuoi stampare il documento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    Call btnStampa_ItemClick(Nothing, Nothing)
                End If

            End If

            sqlDB = Nothing

        End If

        Exit Sub
' Any runtime error raised after On Error GoTo lands here and is shown as a message.
ErrSalva:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Loads the order whose id is in txtId_sys, then the grid and totals; under On Error Resume
    ''' Next a failing step is skipped and the rest still runs.
    ''' </summary>
    Public Sub Compila()
        Dim sqlCMD As New MySql.Data.MySqlClient.MySqlCommand
        Dim sqlDR As MySql.Data.MySqlClient.MySqlDataReader

        On Error Resume Next

        sqlCMD.Connection = connDB
        ' Val reads the leading number of the text, so "12abc" queries id 12 and empty text
        ' queries id 0.
        sqlCMD.CommandText = "SELECT * FROM ordini_fornitori WHERE Id_sys='" & Val(txtId_sys.Text) & "'"

        sqlDR = sqlCMD.ExecuteReader

        If sqlDR.Read Then
            ' PulisciForm also clears txtId_sys, which is why the id is written back from the
            ' reader on the next line.
            PulisciForm()
            txtId_sys.Text = sqlDR("Id_sys").ToString()
            txtCodice.Text = sqlDR("Id_sys").ToString()
            txtAnno.Text = sqlDR("Anno").ToString()
            txtNumero.Text = sqlDR("Numero").ToString()

            txtData.Text = FormatDateTime(CDate(sqlDR("Data").ToString()), DateFormat.ShortDate)

            txtFornitore.Tag = sqlDR("Id_for").ToString()
            ' The supplier code is copied from Tag into the visible box only when getRecord finds
            ' the supplier.
            If getRecord("Fornitori", "id_sys", txtFornitore.Tag, "Ragione", txtFornitoreDescrizione.Text) Then
                txtFornitore.Text = txtFornitore.Tag
            End If

            txtPagamento.Tag = sqlDR("Id_Pag").ToString()
            If getRecord("tipo_pagamento", "id_sys", txtPagamento.Tag, "Descrizione", txtPagamentoDescrizione.Text) Then
                txtPagamento.Text = txtPagamento.Tag
            End If


            ' The delivery date is taken as stored, not reformatted like Data above.
            txtDataConsegna.Text = sqlDR("data_consegna")
            txtNote.Text = sqlDR("Note").ToString()

        End If

        txtAnno.Focus()



        ' Closing the reader frees connDB, which Salva and the line operations reuse; a MySQL
        ' connection allows only one open reader at a time.
        sqlDR.Close()
        sqlCMD.Dispose()

        ' The grid and total run even if no header row was found, using whatever id remains in
        ' txtId_sys.
        Call CompilaGridMateriali()
        Call CalcolaTotale()
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the lines of the current order, using its own connection built from
    ''' m_ConnectionString rather than connDB.
    ''' </summary>
    Public Sub CompilaGridMateriali()
        Dim conn As New MySql.Data.MySqlClient.MySqlConnection
        Dim dataAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim dataSetObj As New DataSet
        Dim sqlSelect As String = String.Empty


        ' The wait cursor is put back in the Finally block, even when the query fails.
        Cursor = Cursors.WaitCursor

        conn.ConnectionString = m_ConnectionString
        Try
        conn.Open()

        ' A line with id_mat 5 shows as that material's "Codice - Descrizione"; a descriptive line
        ' with id_mat 0 finds no material through the LEFT JOIN and shows its note text.
        sqlSelect = "SELECT ordini_fornitori_materiali.id_sys, ordini_fornitori_materiali.id_mat, " & _
                    " IF(ordini_fornitori_materiali.id_mat > 0, CONCAT(Materiali.Codice, ' - ', Materiali.Descrizione), ordini_fornitori_materiali.note) AS Materiale, " & _
                    " ordini_fornitori_materiali.Quantita, ordini_fornitori_materiali.Prezzo " & _
                    " FROM ordini_fornitori_materiali" & _
                    " LEFT OUTER Join  Materiali On ordini_fornitori_materiali.id_mat = Materiali.id_sys " & _
                    " WHERE ordini_fornitori_materiali.id_ord = " & Val(txtId_sys.Text)

        dataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sqlSelect, conn)
        dataAdapter.Fill(dataSetObj, "Table")

        ' The columns below are found by field name, so they must match the aliases in the SELECT.
        devGridMateriali.DataSource = dataSetObj.Tables("Table")

        ' The ids are hidden but still read by line deletion, cell editing and double-click.
        devGridMaterialiView.Columns("id_sys").Visible = False
        devGridMaterialiView.Columns("id_mat").Visible = False

        ' Only Quantita and Prezzo are editable, and their edits go to CellValueChanged, which
        ' saves them.
        devGridMaterialiView.Columns("Materiale").OptionsColumn.AllowEdit = False

        devGridMaterialiView.Columns("Quantita").OptionsColumn.AllowEdit = True
        devGridMaterialiView.Columns("Quantita").Width = 100
        devGridMaterialiView.Columns("Quantita").OptionsColumn.FixedWidth = True

        devGridMaterialiView.Columns("Prezzo").OptionsColumn.AllowEdit = True
        devGridMaterialiView.Columns("Prezzo").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' "C2" shows the price as currency with two decimals in the current culture's format.
        devGridMaterialiView.Columns("Prezzo").DisplayFormat.FormatString = "C2"
        devGridMaterialiView.Columns("Prezzo").Width = 100
        devGridMaterialiView.Columns("Prezzo").OptionsColumn.FixedWidth = True

        'colore colonna
        devGridMaterialiView.Columns("Materiale").AppearanceCell.ForeColor = Color.Blue
        ' Blue underlined text marks the column that opens the material on double-click.
        devGridMaterialiView.Columns("Materiale").AppearanceCell.Font = New Font(devGridMaterialiView.Columns("Materiale").AppearanceCell.Font, FontStyle.Underline)


        dataAdapter.Dispose()
        dataSetObj.Dispose()
        conn.Close()
        conn.Dispose()

        Finally
            conn.Dispose()
            Cursor = Cursors.Default
        End Try


    End Sub


    ''' <summary>
    ''' Removes the current order after confirmation, then resets the form to a blank one.
    ''' </summary>
    Private Sub btnElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare un documento per poterlo eliminare!", MsgBoxStyle.Exclamation)
        Else
            If MsgBox("Attenzione, eliminare il record selezionato con il codice=" & txtCodice.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.No Then
                Me.Cursor = Cursors.WaitCursor

                ' A header with no lines is deleted outright; one with lines is only deactivated.
                If devGridMaterialiView.RowCount < 1 Then
                    recordDelete(connDB, "ordini_fornitori", "id_sys", txtId_sys.Text, False)
                Else
                    recordDeactivate(connDB, "ordini_fornitori", "id_sys", txtId_sys.Text, False)
                End If

                ' The order's lines are deactivated in both cases.
                recordDeactivate(connDB, "ordini_fornitori_materiali", "id_ord", txtId_sys.Text, False)

                Me.Cursor = Cursors.Default

                txtId_sys.Text = String.Empty
                ' Clearing the id first lets the New handler pass its empty-list check; the user
                ' is still asked whether to clear the form.
                Call btnNuovo_ItemClick(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub frmFornitoriOrdini_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A saved order may not be closed with an empty line list; the user must add a line or
        ' delete the order.
        If devGridMaterialiView.RowCount < 1 And txtId_sys.Text <> String.Empty Then
            MsgBox("Attenzione, lista materiali vuota. Associare almeno un materiale oppure eliminare l'ordine corrente", MsgBoxStyle.Exclamation)
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Checks a typed supplier code: if found, Tag takes the code; if not, the search dialog opens;
    ''' empty text clears the supplier.
    ''' </summary>
    Private Sub txtFornitore_Leave(sender As Object, e As System.EventArgs) Handles txtFornitore.Leave
        On Error Resume Next

        If txtFornitore.Text = String.Empty Then
            txtFornitore.Tag = String.Empty
            txtFornitoreDescrizione.Text = String.Empty
        Else
            If getRecord("Fornitori", "id_sys", txtFornitore.Text, "Ragione", txtFornitoreDescrizione.Text) Then
                txtFornitore.Tag = txtFornitore.Text
            Else
                Call btnFornitoreRicerca_Click(Nothing, Nothing)
            End If
        End If

        ' Focus moves on to payment whatever the lookup result.
        txtPagamento.Focus()
    End Sub

    ''' <summary>
    ''' Same check as for the supplier, against tipo_pagamento, with focus going on to the notes.
    ''' </summary>
    Private Sub txtPagamento_Leave(sender As Object, e As System.EventArgs) Handles txtPagamento.Leave
        If txtPagamento.Text = String.Empty Then
            txtPagamento.Tag = String.Empty
            txtPagamentoDescrizione.Text = String.Empty
        Else
            If getRecord("tipo_pagamento", "id_sys", txtPagamento.Text, "Descrizione", txtPagamentoDescrizione.Text) Then
                txtPagamento.Tag = txtPagamento.Text
            Else
                Call btnPagamentoRicerca_Click(Nothing, Nothing)
            End If
        End If

        txtNote.Focus()
    End Sub

    Private Sub devGridPartNumberClienti_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles devGridMateriali.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click on the grid opens the line menu at the mouse position.
            popUpMenuPartnumber.ShowPopup(System.Windows.Forms.Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected line from the database, then reloads the grid and the totals.
    ''' </summary>
    Private Sub barMaterialeElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barMaterialeElimina.ItemClick
        Dim rowHndl As Long = 0


        If devGridMaterialiView.RowCount <= 0 Then
            MsgBox("Attenzione, nessun valore presente in tabella.", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            rowHndl = devGridMaterialiView.GetSelectedRows(0)
            ' A negative handle is not a data row, so there is no line id to read.
            If rowHndl < 0 Then
                MsgBox("Attenzione, selezionare una riga valida.", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                Dim id_sys As String = devGridMaterialiView.GetDataRow(rowHndl)("id_sys").ToString()

                ' Grid and total are rebuilt only if recordDelete reports success.
                If recordDelete(connDB, "ordini_fornitori_materiali", "id_sys", id_sys, False) Then
                    Call CompilaGridMateriali()
                    Call CalcolaTotale()
                End If

            End If
        End If
    End Sub

    Private Sub barMaterialiElenco_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barMaterialiElenco.ItemClick
        Call AssociaMateriale()
    End Sub


    ''' <summary>
    ''' Adds a material chosen from the search dialog as a new line of the saved order, with
    ''' quantity 1.
    ''' </summary>
    Public Sub AssociaMateriale()
        Dim dataRowMateriale As System.Data.DataRow = Nothing
        Dim sqlDB As New clsSqlDB
        Dim dPrezzo As Decimal = 0

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il salvataggio del nuovo ordine.", MsgBoxStyle.Exclamation)
        Else
            frmSceltaDati.m_TipoRicerca = "MAT"
            ' The material search is filtered by the confirmed supplier id.
            frmSceltaDati.m_FilterSearch = txtFornitore.Tag
            frmSceltaDati.m_FilterColumnName = "Codice"
            If frmSceltaDati.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                dataRowMateriale = frmSceltaDati.m_DataRowSelect

                sqlDB.MySqlConnection = connDB
                sqlDB.sqlTable = "ordini_fornitori_materiali"
                sqlDB.sqlSetField("id_mat", dataRowMateriale("id_sys"), clsSqlDB.sqlTipoDati.Numerico)
                sqlDB.sqlSetField("Quantita", 1, clsSqlDB.sqlTipoDati.Numerico)

                ' The supplier-specific price is used first; if it is 0, the material's prezzoA
                ' from the chosen row is used, so a supplier price of 0 and a prezzoA of 12.50
                ' give 12.50.
                dPrezzo = getPrezzoMaterialeFornitore(Val(dataRowMateriale("id_sys")), Val(txtFornitore.Tag))
                If dPrezzo = 0 Then dPrezzo = dataRowMateriale("prezzoA")

                sqlDB.sqlSetField("Prezzo", dPrezzo, clsSqlDB.sqlTipoDati.Numerico)

                sqlDB.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)
                sqlDB.sqlSetField("id_ord", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                ' The position is the current row count, so with 3 lines the new one gets
                ' posizione 3 and goes after them.
                sqlDB.sqlSetField("posizione", devGridMaterialiView.RowCount, clsSqlDB.sqlTipoDati.Numerico)
                sqlDB.sqlSetField("note", "", clsSqlDB.sqlTipoDati.Testo)

                sqlDB.sqlInsert()

                ' On an insert error the method returns before CalcolaTotale.
                If sqlDB.sqlErrorNumber <> 0 Then
                    MsgBox(sqlDB.sqlErrorDescription, MsgBoxStyle.Critical)
                    Exit Sub
                Else
                    sqlDB = Nothing
                    Call CompilaGridMateriali()
                End If
            End If
            frmSceltaDati.Dispose()


            Call CalcolaTotale()
        End If
    End Sub

    ''' <summary>
    ''' Saves an edited Quantita or Prezzo straight back to its line row: the edited column takes
    ''' the new e.Value, and the other is read from the grid row.
    ''' </summary>
    Private Sub devGridPartNumberClientiView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles devGridMaterialiView.CellValueChanged
        Dim sqlDB As New clsSqlDB
        Dim id_sys As Long = 0
        Dim dPrezzo As Decimal = 0
        Dim prgg As Long = 0

        id_sys = devGridMaterialiView.GetRowCellValue(e.RowHandle, "id_sys")

        If e.Column.Name = "colPrezzo" Then
            dPrezzo = e.Value
            prgg = devGridMaterialiView.GetRowCellValue(e.RowHandle, "Quantita")

        ElseIf e.Column.Name = "colQuantita" Then
            dPrezzo = devGridMaterialiView.GetRowCellValue(e.RowHandle, "Prezzo")
            prgg = e.Value
        Else
            dPrezzo = devGridMaterialiView.GetRowCellValue(e.RowHandle, "Prezzo")
            prgg = devGridMaterialiView.GetRowCellValue(e.RowHandle, "Quantita")
        End If

        sqlDB.MySqlConnection = connDB
        sqlDB.sqlTable = "ordini_fornitori_materiali"

        sqlDB.sqlSetField("Quantita", prgg, clsSqlDB.sqlTipoDati.Numerico)
        ' The price is sent rounded to two decimals as text from FormatNumber.
        sqlDB.sqlSetField("Prezzo", FormatNumber(dPrezzo, 2), clsSqlDB.sqlTipoDati.Numerico)

        sqlDB.sqlSetWhere("Id_sys", id_sys, clsSqlDB.sqlTipoDati.Numerico)
        sqlDB.sqlUpdate()

        If sqlDB.sqlErrorNumber <> 0 Then
            MsgBox(sqlDB.sqlErrorDescription, MsgBoxStyle.Critical)
            Exit Sub
        Else
            sqlDB = Nothing
        End If


        ' Totals are rebuilt from the grid after a successful update.
        Call CalcolaTotale()

    End Sub

    ''' <summary>
    ''' Sums quantities and price times quantity over the grid rows; for example, rows 2 × 10.00 and
    ''' 3 × 1.50 give a total of 24.50 and a quantity of 5.
    ''' </summary>
    Public Sub CalcolaTotale()
        Dim rr As Integer = 0
        Dim pp As Decimal = 0
        Dim prgg As Decimal = 0

        For rr = 0 To devGridMaterialiView.RowCount - 1
            ' The loop index is used as a row handle, so each of the RowCount rows is visited
            ' once.
            prgg += devGridMaterialiView.GetDataRow(rr)("Quantita")
            pp += devGridMaterialiView.GetDataRow(rr)("Prezzo") * devGridMaterialiView.GetDataRow(rr)("Quantita")
        Next

        ' The amount is shown with two decimals after a euro sign.
        Me.txtTotale.Text = "€ " & FormatNumber(pp, 2)
        Me.txtQuantitaTotale.Text = prgg
    End Sub

    Private Sub btnStampa_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        ReportFornitoriOrdine2(CInt(Val(txtId_sys.Text)), False)
    End Sub

    ''' <summary>
    ''' Double-clicking the Materiale cell opens that material's record in the materials form.
    ''' </summary>
    Private Sub devGridMateriali_DoubleClick(sender As System.Object, e As System.EventArgs) Handles devGridMateriali.DoubleClick
        Dim id_mat As Long = 0

        If Not devGridMaterialiView.FocusedColumn Is Nothing Then
            If devGridMaterialiView.FocusedColumn.FieldName = "Materiale" Then
                id_mat = devGridMaterialiView.GetRowCellValue(devGridMaterialiView.FocusedRowHandle, devGridMaterialiView.Columns("id_mat"))

                ' Descriptive lines have id_mat 0 and open nothing.
                If id_mat <> 0 Then
                    Dim obj As New frmMagazzinoAnagrafica
                    obj.m_ID_Select = id_mat

                    frmMDI.openFormDocument(obj, "Gestione Materiali", obj.m_ID_Select)
                End If
            End If
        End If
    End Sub

    Private Sub txtData_Validated(sender As Object, e As System.EventArgs) Handles txtData.Validated, txtDataConsegna.Validated
        ' Handles both date boxes, but the year always comes from the order date: a valid txtData
        ' sets txtAnno to its year, which Salva uses for numbering.
        If IsDate(txtData.Text) Then txtAnno.Text = Year(CDate(txtData.Text))
    End Sub

    ''' <summary>
    ''' Opens a stock load form of type "C", passing the id of this order.
    ''' </summary>
    Private Sub btnCreaCaricoMagazzino_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCreaCaricoMagazzino.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare un documento!", MsgBoxStyle.Exclamation)
        ElseIf MsgBox("Vuoi creare un carico di magazzino dall'ordine selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.No Then
            Dim obj As New frmMagazzinoCaricoScarico
            obj.m_TIPO = "C"
            ' The new form gets the current order id as its source order.
            obj.m_ID_Ordine_Fornitore = txtId_sys.Text

            frmMDI.openFormDocument(obj, "Carico Magazzino Materiali", "")
        End If
    End Sub

    Private Sub btnDuplica_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuplica.ItemClick
        If txtId_sys.Text <> String.Empty Then
            ' Clearing the id and number makes the next Salva insert a new header with a new
            ' number; the other header fields stay as they are.
            m_ID_Select = 0 'setto lo zero per FORZARE un salvataggio di un nuovo record
            txtId_sys.Text = String.Empty
            txtCodice.Text = String.Empty
            txtNumero.Text = String.Empty
            ' The grid reloads for order id 0, because Val of the empty id is 0, so the original
            ' order's lines are no longer shown.
            Call CompilaGridMateriali()
            Call CalcolaTotale()

            MsgBox("Ordine fornitore duplicato con successo!" & vbCrLf & vbCrLf & "Confermare con il comando salva.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Adds a text-only line through a dialog that gets the order id and the next position, and
    ''' reloads the grid if the dialog returns OK.
    ''' </summary>
    Private Sub barAddRigaDescrittiva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAddRigaDescrittiva.ItemClick
        If txtId_sys.Text <> String.Empty Then
            frmFornitoriOrdiniAddRow.m_id_ordine = txtId_sys.Text
            frmFornitoriOrdiniAddRow.m_posizione = devGridMaterialiView.RowCount
            frmFornitoriOrdiniAddRow.ShowDialog()

            ' The result is read before Dispose, because disposing discards the default instance.
            Dim esito As System.Windows.Forms.DialogResult = frmFornitoriOrdiniAddRow.DialogResult
            frmFornitoriOrdiniAddRow.Dispose()

            If esito = Windows.Forms.DialogResult.OK Then
                Call CompilaGridMateriali()
            End If
        End If
    End Sub
End Class
