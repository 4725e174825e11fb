' Edits one material record in the Materiali table, together with its per-customer and
' per-supplier price lists. Load clears the form and, when a caller has set m_ID_Select, loads
' that record through Compila. Compila fills the fields, resolves the category, VAT and unit
' descriptions, then reloads both grids for the same id. The text in txtId_sys is the shared state
' for the whole form: empty means a new material, so Salva inserts and price list rows cannot be
' added; otherwise Salva updates that row. Each code box keeps its confirmed id in Tag, which is
' what Salva writes, while grid edits to Listino are saved cell by cell as they happen.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraBars

Public Class frmMagazzinoAnagrafica
    ''' <summary>
    ''' One-shot request from the caller, set before the form is shown. Load opens the record only
    ''' when the value is above 0, then resets it to 0; zero or negative values leave a blank form
    ''' for a new material.
    ''' </summary>
    Public m_ID_Select As Long = 0

    Private Sub frmMagazzinoAnagrafica_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Clearing first gives every field its default even when no record is requested, and
        ' Compila then overwrites what it finds.
        PulisciForm()

        If m_ID_Select > 0 Then
            ' The Long becomes text here, because Compila reads the id back from txtId_sys and not
            ' from m_ID_Select.
            txtId_sys.Text = m_ID_Select
            Compila()
            m_ID_Select = 0
        End If
        txtDescrizione.Focus()
    End Sub

    ''' <summary>
    ''' Looks up Materiali by Val(txtId_sys.Text), so non-numeric text reads as 0 and a value like
    ''' "12abc" as 12. When no row matches, the fields keep their current values, but both grids are
    ''' still reloaded for whatever id the box holds.
    ''' </summary>
    Public Sub Compila()
        Dim sqlCommand As New MySql.Data.MySqlClient.MySqlCommand
        sqlCommand.Connection = connDB
        sqlCommand.CommandText = "SELECT * FROM Materiali  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
        Dim reader As MySql.Data.MySqlClient.MySqlDataReader = sqlCommand.ExecuteReader
        If reader.Read() Then
            ' PulisciForm also empties txtId_sys and unbinds the grids, which is why the id is
            ' written back from the row on the very next line.
            PulisciForm()
            txtId_sys.Text = reader("Id_sys").ToString
            txtCodice.Text = reader("Codice").ToString
            txtDescrizione.Text = reader("Descrizione").ToString
            ' The category id goes into Tag at once. The visible code is set only when getRecord
            ' finds the category, so if the lookup fails, Tag holds an id while Text stays blank,
            ' and Salva will then refuse to save until a category is chosen again.
            txtCodiceCategoria.Tag = reader("id_categoria").ToString
            If getRecord("materiali_categorie", "id_sys", txtCodiceCategoria.Tag, "Descrizione", txtDescrizioneCategoria.Text) = True Then
                txtCodiceCategoria.Text = reader("id_categoria").ToString
            End If
            txtCodiceIva.Tag = reader("id_iva").ToString
            ' Unlike category and unit, the VAT code text is not copied from the reader; it comes
            ' from a second lookup that reads id_sys back from codice_iva, and the description
            ' takes a third call.
            getRecord("codice_iva", "id_sys", txtCodiceIva.Tag, "id_sys", txtCodiceIva.Text)
            getRecord("codice_iva", "id_sys", txtCodiceIva.Tag, "Descrizione", txtDescrizioneIva.Text)

            txtCodiceUnitaMisura.Tag = reader("id_um").ToString
            If getRecord("unita_misura", "id_sys", txtCodiceUnitaMisura.Tag, "Descrizione", txtDescrizioneUnitaMisura.Text) = True Then
                txtCodiceUnitaMisura.Text = reader("id_um").ToString
            End If
            ' These take the reader's ToString, so their format follows the column type and the
            ' current culture rather than the "0,00" defaults set by PulisciForm.
            txtPrezzoAcquisto.Text = reader("PrezzoA").ToString
            txtPrezzoVendita.Text = reader("PrezzoV").ToString
            txtScortaMinima.Text = reader("Scorta").ToString
            txtNote.Text = reader("Note").ToString
            txtDisponibilità.Text = reader("quantita").ToString

        End If
        reader.Close()
        sqlCommand.Dispose()
        ' Runs after the reader is closed. Both grid fills open their own connection, built from
        ' m_ConnectionString, instead of using connDB.
        CompilaGridClientiListino()
        CompilaGridFornitoriListino()

    End Sub

    Private Sub btnSalva_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub


    ''' <summary>
    ''' Resets every input to the new-record state. A blank txtId_sys is what makes Salva insert and
    ''' makes both add buttons refuse. Price defaults use a comma decimal separator, and every Tag
    ''' is cleared along with its Text, so no stale id can be saved.
    ''' </summary>
    Private Sub PulisciForm()
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtDescrizione.Text = String.Empty

        txtCodiceCategoria.Tag = String.Empty
        txtCodiceCategoria.Text = String.Empty
        txtDescrizioneCategoria.Text = String.Empty

        txtCodiceIva.Tag = String.Empty
        txtCodiceIva.Text = String.Empty
        txtDescrizioneIva.Text = String.Empty

        txtCodiceUnitaMisura.Tag = String.Empty
        txtCodiceUnitaMisura.Text = String.Empty
        txtDescrizioneUnitaMisura.Text = String.Empty

        txtPrezzoAcquisto.Text = "0,00"
        txtPrezzoVendita.Text = "0,00"
        txtScortaMinima.Text = "0"
        txtNote.Text = String.Empty
        txtDisponibilità.Text = "0"
        '
        devGridClientiListino.DataSource = Nothing
        devGridFornitoriListino.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Validates and writes the material. Codice, Descrizione and category are required, while VAT
    ''' and unit may be empty. For the category, only the code's Text is checked, but the Tag is
    ''' what gets written. Numeric fields go to clsSqlDB as raw text, tagged Numerico.
    ''' </summary>
    Private Sub Salva()
        Dim dbc As New clsSqlDB

        ' Any runtime error from here on jumps to ErrSalva, which only shows the message; the form
        ' keeps everything the user typed.
        On Error GoTo ErrSalva

        If Trim(txtCodice.Text) = String.Empty Then
            MsgBox("Attenzione, Il campo 'Codice' non è presente", MsgBoxStyle.Exclamation)
            txtCodice.Focus()
            Exit Sub
        End If
        If Trim(txtDescrizione.Text) = String.Empty Then
            MsgBox("Attenzione, Il campo 'Descrizione' non è presente", MsgBoxStyle.Exclamation)
            txtDescrizione.Focus()
            Exit Sub
        End If
        If Trim(txtCodiceCategoria.Text) = String.Empty Then
            MsgBox("Attenzione, Il campo 'Categoria' non è presente", MsgBoxStyle.Exclamation)
            txtCodiceCategoria.Focus()
            Exit Sub
        End If

        dbc.MySqlConnection = connDB
        dbc.sqlTable = "Materiali"
        dbc.sqlSetField("Codice", txtCodice.Text, clsSqlDB.sqlTipoDati.Testo)
        dbc.sqlSetField("Descrizione", txtDescrizione.Text, clsSqlDB.sqlTipoDati.Testo)
        ' The Tag ids are written, not the typed text. Tag is filled only by Compila, by a picker,
        ' or by a Leave handler after a successful lookup.
        dbc.sqlSetField("id_categoria", txtCodiceCategoria.Tag, clsSqlDB.sqlTipoDati.Numerico)
        dbc.sqlSetField("id_iva", txtCodiceIva.Tag, clsSqlDB.sqlTipoDati.Numerico)
        dbc.sqlSetField("id_um", txtCodiceUnitaMisura.Tag, clsSqlDB.sqlTipoDati.Numerico)

        dbc.sqlSetField("PrezzoA", txtPrezzoAcquisto.Text, clsSqlDB.sqlTipoDati.Numerico)
        dbc.sqlSetField("PrezzoV", txtPrezzoVendita.Text, clsSqlDB.sqlTipoDati.Numerico)
        dbc.sqlSetField("Scorta", txtScortaMinima.Text, clsSqlDB.sqlTipoDati.Numerico)
        dbc.sqlSetField("Note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)

        ' Every insert and update stamps the logged-in user id and writes Flag as "A".
        dbc.sqlSetField("id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)
        dbc.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)

        ' The empty id selects the path: an INSERT for a new material, otherwise an UPDATE
        ' restricted to Id_sys.
        If txtId_sys.Text = vbNullString Then
            dbc.sqlInsert()
        Else
            dbc.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            dbc.sqlUpdate()
        End If

        If Not dbc.sqlErrorNumber = 0 Then
            MsgBox(dbc.sqlErrorDescription, MsgBoxStyle.Critical)
        Else
            ' Storing sqlID here lets a newly inserted material be reopened, edited and given
            ' price list rows without reloading the form.
            txtId_sys.Text = dbc.sqlID
            ' Answering No clears the form for the next entry; Yes keeps the saved record on
            ' screen.
            If MsgBox("Salvataggio effettuato con successo." & vbCrLf & vbCrLf & "Vuoi rimanere su questa registrazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                PulisciForm()
            End If
            dbc = Nothing
        End If
        ' Leaves before the ErrSalva label, so a successful save does not also show an error box.
        Exit Sub

ErrSalva:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    Private Sub btnNuovo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        PulisciForm()
    End Sub

    Private Sub btnElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' Passes txtId_sys.Text even when it is blank. The form is cleared only when
        ' recordDeactivate reports True; otherwise it stays as it is.
        If recordDeactivate(connDB, "Materiali", "id_sys", txtId_sys.Text, True) = True Then
            PulisciForm()
        End If
    End Sub

    Private Sub btnRicercaIva_Click(sender As System.Object, e As System.EventArgs) Handles btnRicercaIva.Click
        SceltaIva()

    End Sub

    ''' <summary>
    ''' Opens the shared picker in "IVA" mode. OK copies the chosen id into both Tag and Text, along
    ''' with the description. Cancel clears all three, so cancelling also discards the VAT code that
    ''' was there before.
    ''' </summary>
    Private Sub SceltaIva()
        Dim result As DialogResult
        Dim row As DataRow = Nothing
        Dim frm As New frmSceltaDati

        frm.m_TipoRicerca = "IVA"
        result = frm.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            row = frm.m_DataRowSelect
            txtCodiceIva.Tag = row("Id_sys").ToString
            txtCodiceIva.Text = row("Id_sys").ToString
            txtDescrizioneIva.Text = row("Descrizione").ToString
        Else
            txtCodiceIva.Tag = String.Empty
            txtCodiceIva.Text = String.Empty
            txtDescrizioneIva.Text = String.Empty
        End If
        frm.Dispose()
        ' Focus moves through the entry order: category, VAT, unit, purchase price.
        txtCodiceUnitaMisura.Focus()
    End Sub

    Private Sub btnRicercaUnitaMisura_Click(sender As System.Object, e As System.EventArgs) Handles btnRicercaUnitaMisura.Click
        SceltaUM()

    End Sub

    ''' <summary>
    ''' Same pattern as SceltaIva in "UDM" mode. Cancel clears the unit, and focus then goes on to
    ''' the purchase price.
    ''' </summary>
    Private Sub SceltaUM()
        Dim frm As New frmSceltaDati
        Dim result As DialogResult
        Dim row As DataRow = Nothing

        frm.m_TipoRicerca = "UDM"
        result = frm.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            row = frm.m_DataRowSelect
            txtCodiceUnitaMisura.Text = row("Id_sys").ToString
            txtCodiceUnitaMisura.Tag = row("Id_sys").ToString
            txtDescrizioneUnitaMisura.Text = row("Descrizione").ToString
        Else
            txtCodiceUnitaMisura.Text = String.Empty
            txtCodiceUnitaMisura.Tag = String.Empty
            txtDescrizioneUnitaMisura.Text = String.Empty
        End If
        frm.Dispose()
        txtPrezzoAcquisto.Focus()
    End Sub

    Private Sub btnRicercaCategoria_Click(sender As System.Object, e As System.EventArgs) Handles btnRicercaCategoria.Click
        SceltaCategoriaMateriali()

    End Sub

    ''' <summary>
    ''' Same pattern in "CMA" mode. Cancel clears the category, which makes Salva refuse the record
    ''' until a category is picked.
    ''' </summary>
    Private Sub SceltaCategoriaMateriali()
        Dim frm As New frmSceltaDati
        Dim result As DialogResult
        Dim row As DataRow = Nothing

        frm.m_TipoRicerca = "CMA"
        result = frm.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            row = frm.m_DataRowSelect
            txtCodiceCategoria.Text = row("Id_sys").ToString
            txtCodiceCategoria.Tag = row("Id_sys").ToString
            txtDescrizioneCategoria.Text = row("Descrizione").ToString
        Else
            txtCodiceCategoria.Text = String.Empty
            txtCodiceCategoria.Tag = String.Empty
            txtDescrizioneCategoria.Text = String.Empty
        End If
        frm.Dispose()
        txtCodiceIva.Focus()
    End Sub

    ''' <summary>
    ''' An empty code clears the stored id. A typed code is checked against materiali_categorie: on
    ''' a match, its description fills in and Tag takes the code; with no match, the picker opens,
    ''' and its OK or Cancel decides what is kept.
    ''' </summary>
    Private Sub txtCodiceCategoria_Leave(sender As Object, e As EventArgs) Handles txtCodiceCategoria.Leave
        If txtCodiceCategoria.Text = String.Empty Then
            txtCodiceCategoria.Tag = String.Empty
            txtDescrizioneCategoria.Text = String.Empty
        Else
            If getRecord("materiali_categorie", "id_sys", txtCodiceCategoria.Text, "Descrizione", txtDescrizioneCategoria.Text) = True Then
                txtCodiceCategoria.Tag = txtCodiceCategoria.Text
            Else
                ' The click handler is called directly with no sender or arguments; it only uses
                ' them to start the picker.
                btnRicercaCategoria_Click(Nothing, Nothing)
            End If
        End If
        ' Moving focus on to the next code box will in turn fire that box's Leave check when it
        ' loses focus.
        txtCodiceIva.Focus()
    End Sub

    ''' <summary>
    ''' Same validation as the category box, against codice_iva.
    ''' </summary>
    Private Sub txtCodiceIva_Leave(sender As Object, e As EventArgs) Handles txtCodiceIva.Leave
        If txtCodiceIva.Text = String.Empty Then
            txtCodiceIva.Tag = String.Empty
            txtDescrizioneIva.Text = String.Empty
        Else
            If getRecord("codice_iva", "id_sys", txtCodiceIva.Text, "Descrizione", txtDescrizioneIva.Text) = True Then
                txtCodiceIva.Tag = txtCodiceIva.Text
            Else
                btnRicercaIva_Click(Nothing, Nothing)
            End If
        End If
        txtCodiceUnitaMisura.Focus()
    End Sub

    ''' <summary>
    ''' Same validation against unita_misura, and focus then moves on to the purchase price.
    ''' </summary>
    Private Sub txtCodiceUnitaMisura_Leave(sender As Object, e As EventArgs) Handles txtCodiceUnitaMisura.Leave
        If txtCodiceUnitaMisura.Text = String.Empty Then
            txtCodiceUnitaMisura.Tag = String.Empty
            txtDescrizioneUnitaMisura.Text = String.Empty
        Else
            If getRecord("unita_misura", "id_sys", txtCodiceUnitaMisura.Text, "Descrizione", txtDescrizioneUnitaMisura.Text) = True Then
                txtCodiceUnitaMisura.Tag = txtCodiceUnitaMisura.Text
            Else
                btnRicercaUnitaMisura_Click(Nothing, Nothing)
            End If
        End If
        txtPrezzoAcquisto.Focus()
    End Sub

    ''' <summary>
    ''' Links a customer to the material. The material must be saved first, because the link row
    ''' needs its id. This uses the default frmSceltaDati instance in "CLI" mode, not a new form.
    ''' </summary>
    Private Sub barClientiAggiungi_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barClientiAggiungi.ItemClick
        Dim row As DataRow = Nothing
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio del Nuovo Materiale", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        frmSceltaDati.m_TipoRicerca = "CLI"
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            row = frmSceltaDati.m_DataRowSelect
            ' Scans the grid's rows and compares the hidden id_cli column with the picked
            ' customer's id_sys as strings, so picking customer 7 twice stops at the first row
            ' showing "7".
            For rh As Integer = 0 To devGridClientiListinoView.RowCount - 1
                If devGridClientiListinoView.GetDataRow(rh)("id_cli").ToString = row("id_sys").ToString Then
                    MsgBox("Attenzione, Cliente già inserito nella lista.", MsgBoxStyle.Exclamation)
                    devGridClientiListinoView.Focus()
                    Exit Sub
                End If
            Next
            Dim dbc As New clsSqlDB
            dbc.MySqlConnection = connDB
            dbc.sqlTable = "materiali_listino_clienti"
            dbc.sqlSetField("id_mat", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            dbc.sqlSetField("id_cli", row("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
            ' A new link starts with a Listino of 0; the user sets the real price afterwards by
            ' editing the grid cell.
            dbc.sqlSetField("Listino", "0", clsSqlDB.sqlTipoDati.Numerico)

            dbc.sqlInsert()

            If Not dbc.sqlErrorNumber = 0 Then
                MsgBox(dbc.sqlErrorDescription, MsgBoxStyle.Critical)
                Exit Sub
            Else
                dbc = Nothing
                CompilaGridClientiListino()
            End If
        End If
        frmSceltaDati.Dispose()
    End Sub

    Public Sub CompilaGridClientiListino()
        Dim sqlConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim sqlAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim sqlDataSet As New DataSet
        Dim sqlSelect As String = String.Empty

        ' The Finally block puts the default cursor back even if opening the connection or the
        ' query throws.
        Cursor = Cursors.WaitCursor

        sqlConnection.ConnectionString = m_ConnectionString
        Try
        sqlConnection.Open()

        sqlSelect = "SELECT materiali_listino_clienti.id_sys, materiali_listino_clienti.id_cli ,Clienti.id_sys AS Codice, " & _
        "Clienti.Ragione, materiali_listino_clienti.Listino FROM materiali_listino_clienti, Clienti WHERE materiali_listino_clienti.id_cli = Clienti.id_sys " & _
        " AND materiali_listino_clienti.id_mat = @id_mat"

        sqlAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sqlSelect, sqlConnection)
        sqlAdapter.SelectCommand.Parameters.AddWithValue("@id_mat", txtId_sys.Text)

        sqlAdapter.Fill(sqlDataSet, "Table")

        devGridClientiListino.DataSource = sqlDataSet.Tables("Table")

        sqlAdapter.Dispose()
        sqlDataSet.Dispose()
        sqlConnection.Dispose()

        ' id_sys and id_cli are hidden but stay in the data. The delete and cell-edit handlers
        ' read id_sys, and the add handler's duplicate check reads id_cli.
        devGridClientiListinoView.Columns("id_sys").Visible = False
        devGridClientiListinoView.Columns("id_cli").Visible = False

        devGridClientiListinoView.Columns("Codice").OptionsColumn.AllowEdit = False
        devGridClientiListinoView.Columns("Ragione").OptionsColumn.AllowEdit = False
        ' Listino is the only editable column, and each edit is saved at once by
        ' devGridClientiListinoView_CellValueChanged.
        devGridClientiListinoView.Columns("Listino").OptionsColumn.AllowEdit = True
        devGridClientiListinoView.Columns("Listino").DisplayFormat.FormatType = FormatType.Numeric
        ' "C2" shows the price in the current culture's currency format with two decimals.
        devGridClientiListinoView.Columns("Listino").DisplayFormat.FormatString = "C2"
        devGridClientiListinoView.BestFitColumns()

        Finally
            sqlConnection.Dispose()
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' A right click on the grid opens the customer context menu at the screen position of the
    ''' mouse pointer.
    ''' </summary>
    Private Sub devGridClientiListino_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles devGridClientiListino.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            popupMenuClienti.ShowPopup(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected customer link after asking for confirmation. With no row selected,
    ''' GetSelectedRows(0) raises an index error that Resume Next skips, so id stays 0 and the
    ''' warning is shown; an empty id_sys cell ends the same way.
    ''' </summary>
    Private Sub barClientiElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barClientiElimina.ItemClick
        Dim id As Long

        On Error Resume Next

        id = devGridClientiListinoView.GetRowCellValue(devGridClientiListinoView.GetSelectedRows(0), "id_sys")

        If id = 0 Then
            MsgBox("Attenzione, Id della riga selezionata non presente in Tabella", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            If MsgBox("Attenzione, eliminare il Cliente selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            ' The link row is physically deleted with recordDelete. The material itself goes
            ' through recordDeactivate in btnElimina_ItemClick instead.
            If recordDelete(connDB, "materiali_listino_clienti", "id_sys", id, False) = True Then
                CompilaGridClientiListino()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves an edited cell at once. The value is written to Listino whatever column changed, which
    ''' matches the grid setup, where only Listino can be edited. idMat holds the link row's own
    ''' id_sys, used as the WHERE key.
    ''' </summary>
    Private Sub devGridClientiListinoView_CellValueChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles devGridClientiListinoView.CellValueChanged
        Dim dbc As New clsSqlDB
        Dim idMat As Long = 0

        idMat = devGridClientiListinoView.GetRowCellValue(e.RowHandle, "id_sys")

        dbc.MySqlConnection = connDB
        dbc.sqlTable = "materiali_listino_clienti"
        dbc.sqlSetField("Listino", e.Value, clsSqlDB.sqlTipoDati.Numerico)
        dbc.sqlSetWhere("Id_sys", idMat, clsSqlDB.sqlTipoDati.Numerico)

        dbc.sqlUpdate()

        If Not dbc.sqlErrorNumber = 0 Then
            MsgBox(dbc.sqlErrorDescription, MsgBoxStyle.Critical)
            Exit Sub
        Else
            dbc = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the customer add, in "FOR" mode: it checks id_for for duplicates and inserts into
    ''' materiali_listino_fornitori with a starting Listino of 0.
    ''' </summary>
    Private Sub barFornitoriAggiungi_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barFornitoriAggiungi.ItemClick
        Dim row As DataRow = Nothing
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio del Nuovo Materiale", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        frmSceltaDati.m_TipoRicerca = "FOR"
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            row = frmSceltaDati.m_DataRowSelect
            For rh As Integer = 0 To devGridFornitoriListinoView.RowCount - 1
                If devGridFornitoriListinoView.GetDataRow(rh)("id_for").ToString = row("id_sys").ToString Then
                    MsgBox("Attenzione, Fornitore già inserito nella lista.", MsgBoxStyle.Exclamation)
                    devGridFornitoriListinoView.Focus()
                    Exit Sub
                End If
            Next
            Dim dbc As New clsSqlDB
            dbc.MySqlConnection = connDB
            dbc.sqlTable = "materiali_listino_fornitori"
            dbc.sqlSetField("id_mat", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            dbc.sqlSetField("id_for", row("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
            dbc.sqlSetField("Listino", "0", clsSqlDB.sqlTipoDati.Numerico)

            dbc.sqlInsert()

            If Not dbc.sqlErrorNumber = 0 Then
                MsgBox(dbc.sqlErrorDescription, MsgBoxStyle.Critical)
                Exit Sub
            Else
                dbc = Nothing
                CompilaGridFornitoriListino()
            End If
        End If
        frmSceltaDati.Dispose()

    End Sub

    ''' <summary>
    ''' Mirror of CompilaGridClientiListino, joining materiali_listino_fornitori with Fornitori. The
    ''' hidden id_for column is what the supplier duplicate check reads.
    ''' </summary>
    Public Sub CompilaGridFornitoriListino()
        Dim sqlConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim sqlAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim sqlDataSet As New DataSet
        Dim sqlSelect As String = String.Empty

        Cursor = Cursors.WaitCursor

        sqlConnection.ConnectionString = m_ConnectionString
        Try
        sqlConnection.Open()

        sqlSelect = "SELECT materiali_listino_fornitori.id_sys, materiali_listino_fornitori.id_for, " & _
           "Fornitori.id_sys AS Codice, Fornitori.Ragione, materiali_listino_fornitori.Listino" & _
           " FROM materiali_listino_fornitori, Fornitori" & _
           " WHERE materiali_listino_fornitori.id_for = Fornitori.id_sys " & _
           " AND materiali_listino_fornitori.id_mat = @id_mat"

        sqlAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sqlSelect, sqlConnection)
        sqlAdapter.SelectCommand.Parameters.AddWithValue("@id_mat", txtId_sys.Text)

        sqlAdapter.Fill(sqlDataSet, "Table")
        devGridFornitoriListino.DataSource = sqlDataSet.Tables("Table")
        sqlAdapter.Dispose()

        sqlDataSet.Dispose()

        sqlConnection.Dispose()

        devGridFornitoriListinoView.Columns("id_sys").Visible = False
        devGridFornitoriListinoView.Columns("id_for").Visible = False

        devGridFornitoriListinoView.Columns("Codice").OptionsColumn.AllowEdit = False
        devGridFornitoriListinoView.Columns("Ragione").OptionsColumn.AllowEdit = False
        devGridFornitoriListinoView.Columns("Listino").OptionsColumn.AllowEdit = True
        devGridFornitoriListinoView.Columns("Listino").DisplayFormat.FormatType = FormatType.Numeric
        devGridFornitoriListinoView.Columns("Listino").DisplayFormat.FormatString = "C2"
        devGridFornitoriListinoView.BestFitColumns()
        Finally
            sqlConnection.Dispose()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' A right click on the supplier grid opens the supplier context menu at the pointer.
    ''' </summary>
    Private Sub devGridFornitoriListino_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles devGridFornitoriListino.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            popupMenuFornitori.ShowPopup(Cursor.Position)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as barClientiElimina_ItemClick: with no selection, id stays 0 and triggers the
    ''' warning; otherwise it confirms, deletes the link row and reloads the grid.
    ''' </summary>
    Private Sub barFornitoriElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barFornitoriElimina.ItemClick
        Dim id As Long

        On Error Resume Next

        id = devGridFornitoriListinoView.GetRowCellValue(devGridFornitoriListinoView.GetSelectedRows(0), "id_sys")

        If id = 0 Then
            MsgBox("Attenzione, Id della riga selezionata non presente in Tabella", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            If MsgBox("Attenzione, eliminare il Fornitore selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            If recordDelete(connDB, "materiali_listino_fornitori", "id_sys", id, False) = True Then
                CompilaGridFornitoriListino()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited supplier price straight to materiali_listino_fornitori, keyed by the row's
    ''' hidden id_sys.
    ''' </summary>
    Private Sub devGridFornitoriListinoView_CellValueChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles devGridFornitoriListinoView.CellValueChanged
        Dim dbc As New clsSqlDB
        Dim idMat As Long = 0

        idMat = devGridFornitoriListinoView.GetRowCellValue(e.RowHandle, "id_sys")

        dbc.MySqlConnection = connDB
        dbc.sqlTable = "materiali_listino_fornitori"
        dbc.sqlSetField("Listino", e.Value, clsSqlDB.sqlTipoDati.Numerico)
        dbc.sqlSetWhere("Id_sys", idMat, clsSqlDB.sqlTipoDati.Numerico)

        dbc.sqlUpdate()

        If Not dbc.sqlErrorNumber = 0 Then
            MsgBox(dbc.sqlErrorDescription, MsgBoxStyle.Critical)
            Exit Sub
        Else
            dbc = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Duplicating clears the id and empties both price list grids. The fields stay, so the next
    ''' Salva inserts a new material with the same data. Price lists are not copied, and rows cannot
    ''' be added until the copy is saved.
    ''' </summary>
    Private Sub btnDuplica_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuplica.ItemClick
        ' Every other field, including the category, VAT and unit ids held in Tag, stays as it is,
        ' so the copy keeps those links.
        txtId_sys.Text = String.Empty
        devGridClientiListino.DataSource = Nothing
        devGridFornitoriListino.DataSource = Nothing

        MsgBox("Materiale duplicato con successo! Confermate con il comando salva.", MsgBoxStyle.Information)

    End Sub
End Class
