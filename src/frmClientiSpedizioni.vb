' Manages a customer shipment document: a header row in Bolle plus one bolle_item row for each
' shipped accettazioni item, with saving, deleting and printing. Load opens an existing document
' through Compila, which reads the header and then calls CompilaGrid for its saved lines, or it
' clears the form through PulisciForm. Choosing a customer calls CompilaGrid_fromCLiente, which
' lists that customer's items that still have worked quantity left to ship. The user ticks the
' unbound Select column, whose values live in riRowCache, and each tick fills qnt_spedire. Salva
' validates the header and grid, writes the header, then calls SalvaLegami to write the lines. The
' shared flag bolBollaFatturata is set when a loaded document is invoiced and blocks saving and
' the right-click menu; GrigliaDaBolla tells which of the two queries filled the grid.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Data
Imports DevExpress.Printing
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting

''' <summary>
''' Holds the open document's id in txtId_sys; an empty txtId_sys means a new, unsaved document
''' throughout the form.
''' </summary>
Public Class frmClientiSpedizioni

    ''' <summary>
    ''' Set by the caller before the form is shown; Load opens that document when the value is above
    ''' zero and then resets it to 0.
    ''' </summary>
    Public m_ID_Select As Long = 0
    ''' <summary>
    ''' Check editor for the unbound Select column, created the first time either grid filler adds
    ''' that column.
    ''' </summary>
    Dim riCheckEdit As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    ''' <summary>
    ''' Stores the check state of the unbound Select column per row, read and written by the
    ''' CustomUnboundColumnData handler; PulisciForm disposes it when the grid is cleared.
    ''' </summary>
    Dim riRowCache As New MyTableRowCacheApplication.MyTableRowCache("id_sys")
    ''' <summary>
    ''' True when the loaded document's first line has id_fat &gt; 0; CompilaGrid sets it,
    ''' PulisciForm clears it, and Salva and the grid right-click both refuse to continue while it
    ''' is True.
    ''' </summary>
    Public bolBollaFatturata As Boolean

    Private Sub frmClientiSpedizioni_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter sends a Tab keystroke so the user moves through the fields with Enter.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        ' F2 runs the same save as the Salva toolbar button.
        If e.KeyCode = Keys.F2 Then
            Salva()
        End If

        '----------------------------------------------------------------------------------------
        ' Tastiera per Bollettino Propio
        '----------------------------------------------------------------------------------------
        If e.Alt And e.KeyCode = System.Windows.Forms.Keys.F12 Then
            ReportClientiCCO(txtId_sys.Text, True)
        End If

    End Sub

    Private Sub frmClientiSpedizioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A positive m_ID_Select loads that document; otherwise the form starts empty with the
        ' current year and date.
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Compila()
            ' Cleared after use so the value is not applied a second time.
            m_ID_Select = 0
        Else
            PulisciForm()
            txtAnno.Text = Today.Year
            txtData.Text = Today
        End If
    End Sub

    Private Sub btnClienteRicerca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClienteRicerca.Click
        ' Creates its own selection form and disposes it afterwards; the Spedizione and Vettore
        ' buttons use the default frmSceltaDati instance instead.
        Dim frmSelezione As New frmSceltaDati
        Dim dr As DataRow = Nothing

        '--- Cliente ---
        frmSelezione.m_TipoRicerca = "CLI"
        ' Kind "CLI" with the filter column Ragione asks the selection form for customers.
        frmSelezione.m_FilterColumnName = "Ragione"

        If frmSelezione.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            dr = frmSelezione.m_DataRowSelect

            ' A customer whose DisattivaSpedizione is 1 is refused: the customer fields are
            ' emptied and the grid is left untouched.
            If dr("DisattivaSpedizione").ToString = 1 Then

                MsgBox("Attenzione,spedizione bloccata per il cliente selezionato! " & vbCrLf & vbCrLf & _
                         " Selezionare un nuovo cliente.", MsgBoxStyle.Exclamation)
                Call frmSelezione.Dispose()

                txtCliente.Tag = String.Empty
                txtCliente.Text = String.Empty

                Exit Sub

            End If

            ' Text shows the id, and Tag holds the same id; Salva writes the Tag as Id_cli.
            txtCliente.Text = dr("Id_sys").ToString
            txtCliente.Tag = dr("Id_sys").ToString
            txtClienteDescrizione.Text = dr("Ragione").ToString

            ' The default argument clears the header while keeping the customer, then lists the
            ' customer's items that can be shipped.
            Call CompilaGrid_fromCLiente()

        End If

        Call frmSelezione.Dispose()
        ' The selection form is disposed whether the dialog was confirmed or cancelled, and focus
        ' moves on to the packages field.
        Call txtColli.Focus()
    End Sub

    Private Sub btnSpedizioneRicerca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSpedizioneRicerca.Click
        Dim dr As DataRow = Nothing

        '--- Spedizione ---
        frmSceltaDati.m_TipoRicerca = "SPE"
        ' On OK the chosen row's Id_sys goes to both Text and Tag; Salva writes the Tag as Id_spe
        ' and checks the description box for emptiness.
        If frmSceltaDati.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            dr = frmSceltaDati.m_DataRowSelect
            txtSpedizione.Text = dr("Id_sys").ToString
            txtSpedizione.Tag = dr("Id_sys").ToString
            txtSpedizioneDescrizione.Text = dr("Descrizione").ToString
        End If
        ' Focus moves to the carrier field, following the order in which the form is filled in.
        Call frmSceltaDati.Dispose()
        Call txtVettore.Focus()

    End Sub

    Private Sub btnVettoreRicerca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVettoreRicerca.Click
        Dim dr As DataRow = Nothing

        '--- Vettore ---
        frmSceltaDati.m_TipoRicerca = "VET"
        ' Same pattern as the Spedizione lookup, using the carrier's Nome as the description;
        ' Salva writes the Tag as Id_vet.
        If frmSceltaDati.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            dr = frmSceltaDati.m_DataRowSelect
            txtVettore.Text = dr("Id_sys").ToString
            txtVettore.Tag = dr("Id_sys").ToString
            txtVettoreDescrizione.Text = dr("Nome").ToString
        End If
        Call frmSceltaDati.Dispose()
        Call txtNote.Focus()
    End Sub

    'o cancella la maggior parte delle caratteristiche dei controlli
    Private Sub btnNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        ' A saved document with no lines may not be cleared; FormClosing enforces the same rule,
        ' so an empty saved header is not left behind without a prompt.
        If devGridView.RowCount < 1 And txtId_sys.Text <> String.Empty Then
            MsgBox("Attenzione, lista partnumber vuota. " & _
            "Associare almeno un partnumber prima di ripulire", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        Else
            ' Restores the caption, then asks PulisciForm to reset everything, including the
            ' customer.
            Text = "Spedizione Cliente"
            PulisciForm()
        End If

    End Sub

    ''' <summary>
    ''' Resets the header, the grid and the selection counter; bolMantieniCliente = True keeps the
    ''' customer fields, which CompilaGrid_fromCLiente uses when a customer is chosen.
    ''' </summary>
    Private Sub PulisciForm(Optional ByVal bolMantieniCliente As Boolean = False)

        ' Clearing the invoiced flag here re-enables saving; CompilaGrid may set it again when it
        ' loads a document.
        bolBollaFatturata = False

        '--- Testate ---
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        ' Year and date default to today, so a new document is numbered within the current year.
        txtAnno.Text = Today.Year
        txtNumero.Text = String.Empty
        txtData.Text = Today
        cmbPorto.SelectedIndex = -1
        chkContoVisione.Checked = False
        txtColli.Text = String.Empty
        txtAspetti.Text = String.Empty
        txtSpedizione.Text = String.Empty
        ' Tags go back to 0, while the Leave handlers set them to String.Empty when a field is
        ' cleared; Salva writes whichever is present as a numeric field.
        txtSpedizione.Tag = 0
        txtSpedizioneDescrizione.Text = String.Empty
        txtVettore.Text = String.Empty
        txtVettore.Tag = 0
        txtVettoreDescrizione.Text = String.Empty

        txtAspetti.Text = String.Empty
        ' The transport date and time default to the current moment.
        txtDataTrasporto.Text = Now

        txtNote.Text = String.Empty

        'Label Tag
        lblCodice.Tag = 0
        lblCount.Tag = 0

        lblCount.Text = String.Empty

        '--- Griglia devExpress---
        devGrid.DataSource = Nothing
        riRowCache.Dispose()
        If bolMantieniCliente = False Then
            txtCliente.Text = String.Empty
            txtCliente.Tag = 0
            txtClienteDescrizione.Text = String.Empty
            ' The customer is cleared and focused only on a full reset; when called with True it
            ' stays in place for the grid reload.
            Call txtCliente.Focus()
        End If

    End Sub

    Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()

    End Sub

    ''' <summary>
    ''' Commits any pending cell edit, refuses invoiced documents, checks the required header fields
    ''' and the grid in turn, numbers a new document, inserts or updates the Bolle header, takes
    ''' back the id, writes the lines through SalvaLegami and offers to print.
    ''' </summary>
    Private Sub Salva()
        Dim cn As New MySqlConnection
        Dim sql As New clsSqlDB
        Dim strData As String = String.Empty

        'Chiudo l'editor della griglia per prendere il dato dalla testata
        devGridView.CloseEditor()
        devGridView.UpdateCurrentRow()

        ' An invoiced document is never written again; the flag comes from CompilaGrid.
        If bolBollaFatturata = True Then
            MsgBox("Attenzione, la bolla selezionata risulta fatturata e non è posssibile risalvare il documento!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtCliente.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Cliente' è vuoto.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtColli.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Colli' è vuoto. ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtAspetti.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Aspetto dei beni' è vuoto. ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' cmbPorto.Text is checked rather than SelectedIndex, so a typed value passes as long as
        ' it is not empty.
        If cmbPorto.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Porto' è vuoto. ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The description boxes are checked instead of the code boxes because they are only filled
        ' after a lookup succeeds or a row is chosen in the selection dialog.
        If txtSpedizioneDescrizione.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Spedizione' è vuoto. ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtVettoreDescrizione.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Vettore' è vuoto. ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The grid checks run in order: selection counts, then the mandatory order reference, then
        ' the single-order rule; the first one that fails stops the save with its own message.
        If ControllaDatiGrid() = False Then Exit Sub
        If ControllaRifOrdineInvio() = False Then Exit Sub
        If ControllaClienteRaggruppaOrdini() = False Then Exit Sub

        ' An unreadable date is sent as an empty string with type DataOra; how clsSqlDB writes
        ' that is decided there.
        If IsDate(txtData.Text) Then
            strData = CDate(txtData.Text)
        Else
            strData = String.Empty
        End If

        'Se numero è vuoto assegnamelo
        If txtNumero.Text = Nothing Then txtNumero.Text = getProgressivoTabella(txtAnno.Text, "Bolle", "numero")

        '--- Set della Connection ---
        cn.ConnectionString = m_ConnectionString
        cn.Open()

        '--- Set della Sql ---
        sql.MySqlConnection = cn

        sql.sqlTable = "Bolle"
        sql.sqlSetField("Anno", txtAnno.Text, clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Numero", txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
        ' Anno_doc, Numero_doc and Id_for are written as 0 and Tipo as "X";
        ' CompilaGrid_fromCLiente counts shipped quantity only from Bolle with id_for=0, so these
        ' lines are included there.
        sql.sqlSetField("Anno_doc", "0", clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Numero_doc", "0", clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Data", strData, clsSqlDB.sqlTipoDati.DataOra)
        sql.sqlSetField("Tipo", "X", clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Id_cli", txtCliente.Tag, clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Id_for", "0", clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Colli", txtColli.Text, clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Aspetto", txtAspetti.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Id_spe", txtSpedizione.Tag, clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Id_vet", txtVettore.Tag, clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
        ' CInt(True) is -1 in Visual Basic, so a ticked box stores -1 and an unticked one 0;
        ' Compila turns any nonzero value back into Checked.
        sql.sqlSetField("Conto_visione", CInt(chkContoVisione.Checked), clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Porto", cmbPorto.Text, clsSqlDB.sqlTipoDati.Testo)
        ' Stored as the control's display text, in the "dd/MM/yyyy HH:mm:ss" display format, not
        ' as a date value.
        sql.sqlSetField("Data_ora", txtDataTrasporto.Text, clsSqlDB.sqlTipoDati.Testo)
        ' flag "A" is the value Elimina's recordDeactivate path is expected to change.
        sql.sqlSetField("flag", "A", clsSqlDB.sqlTipoDati.Testo)

        ' An empty id inserts a new header; otherwise the existing row is updated, matched on
        ' Id_sys.
        If txtId_sys.Text = Nothing Then
            sql.sqlInsert()
        Else
            sql.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlUpdate()
        End If

        '--- Controllo errori ---
        If sql.sqlErrorNumber <> 0 Then
            MsgBox(sql.sqlErrorDescription, MsgBoxStyle.Critical)
            Call cn.Dispose()
            Exit Sub
        End If

        '--- Prendo l'ID inserito ---
        txtId_sys.Text = sql.sqlID

        '--- Prendo lo stesso valore dell'ID mettendolo su due textbox differenti ---
        txtCodice.Text = sql.sqlID

        ' Lines are written on their own connection only after the header id is known.
        SalvaLegami()

        ' Printing is offered only when the grid has rows; the print runs through the DDT toolbar
        ' handler with Nothing arguments.
        If devGridView.RowCount < 1 Then
            MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information)
        Else
            If MsgBox("Spedizione " & txtNumero.Text & " del " & txtData.Text & " salvata con successo." & vbCrLf & vbCrLf & "Vuoi stampare il documento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call btnStampaDDT_ItemClick(Nothing, Nothing)
            End If
        End If

        '--- Rilascio ---
        sql = Nothing

        '--- Pulisco tutto e chiudo la connessione ---
        Call cn.Dispose()
    End Sub

    ''' <summary>
    ''' Walks every grid row: a ticked row with qnt_spedire &gt; 0 becomes a new bolle_item with its
    ''' own CCO number; otherwise, when the grid shows a saved document's lines, only the row's note
    ''' is written back to its bolle_item.
    ''' </summary>
    Private Sub SalvaLegami()
        Dim cn As New MySqlConnection
        Dim intRow As Integer = 0
        Dim sql As New clsSqlDB
        Dim lngIdCCO As Long = 0

        'Chiudo l'editor della griglia per prendere il dato dalla testata
        devGridView.CloseEditor()
        devGridView.UpdateCurrentRow()

        '--- Set della Connection ---
        cn.ConnectionString = m_ConnectionString
        cn.Open()

        For intRow = 0 To devGridView.RowCount - 1
            ' Val of an empty qnt_spedire is 0, so ticked rows without a quantity fall through to
            ' the note update. For example, a ticked row with "3" inserts a line, while a ticked
            ' saved line with "" only updates its note.
            If devGridView.GetRowCellValue(intRow, "Select") And Val(devGridView.GetRowCellValue(intRow, "qnt_spedire")) > 0 Then

                ' Each inserted line takes a fresh number from getProgressivoCCO for the document
                ' year, so two rows saved together get two numbers.
                lngIdCCO = getProgressivoCCO(txtAnno.Text)
                ' A new clsSqlDB for each row keeps fields set for the previous row out of this
                ' insert.
                sql = New clsSqlDB

                sql.MySqlConnection = cn

                sql.sqlTable = "bolle_item"
                sql.sqlSetField("id_bol", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("id_acc", devGridView.GetRowCellValue(intRow, "id_acc"), clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("numero_cc", lngIdCCO, clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("qnt_spedita", devGridView.GetRowCellValue(intRow, "qnt_spedire"), clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetField("note", devGridView.GetRowCellValue(intRow, "note").ToString, clsSqlDB.sqlTipoDati.Testo)
                sql.sqlSetField("flag", "A", clsSqlDB.sqlTipoDati.Testo)

                sql.sqlInsert()
                '--- Controllo errori ---
                If sql.sqlErrorNumber <> 0 Then
                    ' A failed insert shows its message and the loop goes on with the next row;
                    ' that row keeps its qnt_spedire.
                    MsgBox(sql.sqlErrorDescription, MsgBoxStyle.Critical)
                Else
                    ' After a successful insert the quantity moves to qnt_spedita and qnt_spedire
                    ' is emptied, so saving again does not insert the same line twice (Val("") =
                    ' 0).
                    devGridView.SetRowCellValue(intRow, "qnt_spedita", devGridView.GetRowCellValue(intRow, "qnt_spedire"))
                    devGridView.SetRowCellValue(intRow, "qnt_spedire", String.Empty)

                    ' SpedizioneAggiornaQnt is called with the item's id_acc after each line that
                    ' is inserted.
                    SpedizioneAggiornaQnt(devGridView.GetRowCellValue(intRow, "id_acc"))
                End If

            ElseIf GrigliaDaBolla() Then
                sql = New clsSqlDB
                sql.MySqlConnection = cn
                sql.sqlTable = "bolle_item"

                ' The note is stored as text and the row is matched on its bolle_item id_sys.
                sql.sqlSetField("note", devGridView.GetRowCellValue(intRow, "note").ToString, clsSqlDB.sqlTipoDati.Testo)
                sql.sqlSetWhere("id_sys", devGridView.GetRowCellValue(intRow, "id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlUpdate()
            End If
        Next

        '--- Pulisco tutto e chiudo la connessione ---
        Call cn.Dispose()

    End Sub

    ''' <summary>
    ''' Only CompilaGrid's query selects id_fat, and CompilaGrid_fromCLiente's does not, so True
    ''' means the grid shows a saved document's lines and id_sys holds bolle_item ids; an unbound
    ''' grid gives False.
    ''' </summary>
    Private Function GrigliaDaBolla() As Boolean
        Dim dt As DataTable = TryCast(devGrid.DataSource, DataTable)
        Return dt IsNot Nothing AndAlso dt.Columns.Contains("id_fat")
    End Function

    '-----------------------------------------------------------------------
    ' Compilazione del Form
    '-----------------------------------------------------------------------
    Public Sub Compila()
        ' Reads the Bolle header for txtId_sys through the shared connDB, fills the header fields
        ' and lookups, then calls CompilaGrid for the lines; any error goes to ErroreCompila.
        Dim cm As New MySqlCommand
        Dim dr As MySqlDataReader
        Dim data_ordine As String = String.Empty

        '--- Forzo uscita in caso di errore ----
        On Error GoTo ErroreCompila

        '--- Set della Connection ---
        cm.Connection = connDB

        '--- Set della Query ---
        cm.CommandText = "SELECT * FROM Bolle  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"

        '--- Interrogo il database e prendo i dati ---
        dr = cm.ExecuteReader

        ' When no header matches, the fields are left as they were and CompilaGrid still runs for
        ' the same id.
        If dr.Read Then

            ' PulisciForm also empties txtId_sys and the invoiced flag, so the id is written back
            ' from the reader right after, before CompilaGrid needs it.
            Call PulisciForm()

            txtId_sys.Text = dr("Id_sys").ToString ' La key
            txtCodice.Text = dr("Id_sys").ToString
            txtAnno.Text = dr("Anno").ToString
            txtNumero.Text = dr("Numero").ToString
            ' The stored date is shown in short date format.
            txtData.Text = FormatDateTime(dr("Data").ToString, DateFormat.ShortDate)
            cmbPorto.Text = dr("porto").ToString
            ' A stored -1 or 1 gives a ticked box and 0 an unticked one.
            chkContoVisione.Checked = dr("Conto_visione")
            txtColli.Text = dr("colli").ToString
            txtAspetti.Text = dr("aspetto").ToString
            txtDataTrasporto.Text = dr("data_ora").ToString

            '--- Cliente ---
            txtCliente.Tag = dr("id_cli").ToString
            txtCliente.Text = dr("id_cli").ToString
            ' getRecord fills the customer description from Clienti.Ragione for the id; its
            ' Boolean result is not used here.
            Call getRecord("Clienti", "id_sys", txtCliente.Tag, "Ragione", txtClienteDescrizione.Text)

            '--- Spedizione ---
            txtSpedizione.Tag = dr("Id_spe").ToString
            txtSpedizione.Text = dr("Id_spe").ToString
            Call getRecord("causali_spedizioni", "id_sys", txtSpedizione.Tag, "Descrizione", txtSpedizioneDescrizione.Text)

            '--- Vettore ---
            txtVettore.Tag = dr("Id_vet").ToString
            txtVettore.Text = dr("Id_vet").ToString
            Call getRecord("vettori", "id_sys", txtVettore.Tag, "Nome", txtVettoreDescrizione.Text)

            '--- Note ---
            txtNote.Text = dr("Note").ToString
        End If

        '--- Rilascio le risorse ---
        Call dr.Close()
        ' The reader is closed before CompilaGrid runs, since CompilaGrid opens its own
        ' connection.
        Call cm.Dispose()

        ' The lines are loaded after the header so txtId_sys already holds the reader's id.
        Call CompilaGrid()

        Call txtCliente.Focus()
        Exit Sub

' Restores the cursor, closes the reader only if it was opened and is still open, and shows the
' error description.
ErroreCompila:
        Me.Cursor = Cursors.Default
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        Call cm.Dispose()
        MsgBox(Err.Description, MsgBoxStyle.Critical)

    End Sub

    '------------------------------------------------------------------------------
    ' Compilazione della griglia delle bolle selezionate.
    '------------------------------------------------------------------------------
    Public Sub CompilaGrid()
        ' Loads a saved document's lines (bolle_item joined to accettazioni) for id_bol =
        ' txtId_sys, fills the display columns row by row, ticks every row, locks the Select
        ' column and sets bolBollaFatturata from the first line.
        Dim cn As New MySqlConnection
        Dim da As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim sql As String = String.Empty
        Dim strAnno As String = String.Empty
        Dim strNumero As String = String.Empty
        Dim strNCC As String = String.Empty
        Dim strID_par As String = String.Empty
        Dim lngID_Rif As Long = 0
        Dim lngID_Acc As Long = 0
        Dim lngRow As Long = 0

        Me.Cursor = Cursors.WaitCursor

        '--- CONNESSIONE ---
        cn.ConnectionString = m_ConnectionString
        cn.Open()

        '-------------------------------------------
        ' Query di compilazione
        '-------------------------------------------
        sql = " SELECT bolle_item.id_sys, " & _
                            "accettazioni.id_sys AS codice, " & _
                            "bolle_item.id_acc, " & _
                            "'' AS ricezione, " & _
                            "accettazioni.anno, " & _
                            "accettazioni.numero, " & _
                            "bolle_item.numero_cc, " & _
                            "'' AS partnumber, " & _
                            "'' AS ordine, " & _
                            "accettazioni.id_par, " & _
                            "accettazioni.id_rif, " & _
                            "accettazioni.id_ord, " & _
                            "accettazioni.quantita, " & _
                            "accettazioni.qnt_lavorata, " & _
                            "bolle_item.qnt_spedita, " & _
                            "'' AS qnt_spedire, " & _
                            "bolle_item.id_fat, " & _
                            "bolle_item.note, " & _
                            "'' AS codice_partnumber, " & _
                            "'' AS descrizione, " & _
                            "'' AS riparazione, " & _
                            "'' AS note_accettazione" & _
                  " FROM accettazioni, bolle_item " & _
                  " WHERE bolle_item.id_acc=accettazioni.id_sys" & _
                  " AND id_bol=@id_bol"


        '--- Popolo il dataset ---
        da = New MySqlDataAdapter(sql, cn)
        ' The document id is bound as the @id_bol parameter rather than concatenated into the
        ' text.
        da.SelectCommand.Parameters.AddWithValue("@id_bol", txtId_sys.Text)
        da.Fill(ds, "Table")

        '--- Assegnazione della ParentGridView ---
        devGrid.DataSource = Nothing
        ' Clearing DataSource before assigning the new table releases the previous binding first.
        devGrid.DataSource = ds.Tables("Table")

        '--- Rilascio ---
        Call da.Dispose()
        Call ds.Dispose()
        Call cn.Dispose()

        '----------------------------------------------------------------------------------
        'Checkbox di selezione riga
        '----------------------------------------------------------------------------------
        If devGridView.Columns("Select") Is Nothing Then
            riCheckEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
            riCheckEdit.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
            riCheckEdit.ValueChecked = True
            riCheckEdit.ValueUnchecked = False

            Dim newCol As DevExpress.XtraGrid.Columns.GridColumn = devGridView.Columns.AddVisible("Select", " ")
            ' As an unbound Boolean column its values come from CustomUnboundColumnData, which
            ' reads and writes riRowCache.
            newCol.UnboundType = DevExpress.Data.UnboundColumnType.Boolean
            newCol.ColumnEdit = riCheckEdit
            newCol.VisibleIndex = 0
        End If

        '----------------------------------------------------------------------------------
        'Proprietà griglia
        '----------------------------------------------------------------------------------
        devGridView.Columns("id_sys").Visible = False
        devGridView.Columns("id_acc").Visible = False
        devGridView.Columns("anno").Visible = False
        devGridView.Columns("numero").Visible = False
        devGridView.Columns("codice").Visible = False
        devGridView.Columns("numero_cc").Visible = False
        devGridView.Columns("id_par").Visible = False
        devGridView.Columns("id_rif").Visible = False
        devGridView.Columns("id_ord").Visible = False
        devGridView.Columns("id_fat").Visible = False
        devGridView.Columns("quantita").Visible = True
        devGridView.Columns("codice_partnumber").Visible = False
        devGridView.Columns("descrizione").Visible = False
        devGridView.Columns("riparazione").Visible = False
        devGridView.Columns("note_accettazione").Visible = False

        '--- Abilito o disabilito le colonne ---
        devGridView.Columns("ricezione").OptionsColumn.AllowEdit = False
        devGridView.Columns("codice").OptionsColumn.AllowEdit = False
        devGridView.Columns("partnumber").OptionsColumn.AllowEdit = False
        devGridView.Columns("ordine").OptionsColumn.AllowEdit = False
        devGridView.Columns("quantita").OptionsColumn.AllowEdit = False
        devGridView.Columns("qnt_lavorata").OptionsColumn.AllowEdit = False
        devGridView.Columns("qnt_spedita").OptionsColumn.AllowEdit = False
        ' Saved lines cannot be unticked here; together with ShowingEditor this leaves only the
        ' unlocked columns of ticked rows editable, such as note and qnt_spedire.
        devGridView.Columns("Select").OptionsColumn.AllowEdit = False

        ' Builds the display text for each line: anno 5, numero 12, numero_cc 3 give "5/12 -
        ' Cco:3". partnumber comes from GetPartNumber and ordine from getOrdine.
        For lngRow = 0 To devGridView.RowCount - 1
            strAnno = devGridView.GetDataRow(lngRow)("anno").ToString
            strNumero = devGridView.GetDataRow(lngRow)("numero").ToString
            strNCC = devGridView.GetDataRow(lngRow)("numero_cc").ToString
            strID_par = devGridView.GetDataRow(lngRow)("id_par").ToString
            lngID_Rif = devGridView.GetDataRow(lngRow)("id_rif")
            lngID_Acc = devGridView.GetDataRow(lngRow)("id_acc")

            devGridView.GetDataRow(lngRow)("ricezione") = strAnno & "/" & strNumero & " - Cco:" & strNCC
            devGridView.GetDataRow(lngRow)("partnumber") = GetPartNumber(strID_par)
            devGridView.GetDataRow(lngRow)("ordine") = getOrdine(lngID_Rif, lngID_Acc)
            '--- Set delle caselle ---
            devGridView.SetRowCellValue(lngRow, "Select", True)
        Next

        ' Only the first line's id_fat is checked; a value above 0 marks the whole document as
        ' invoiced.
        If devGridView.RowCount > 0 Then
            'Se almeno la prima riga è fatturata allora segnalo che la bolla è fatturata 
            If devGridView.GetDataRow(0)("id_fat") > 0 Then
                bolBollaFatturata = True
            End If
        End If


        '----------------------------------------------------------------------------------------------
        'Rinomino le intestazioni
        '----------------------------------------------------------------------------------------------
        devGridView.Columns("ricezione").Caption = "Ricezione Bolla Fatturata"
        devGridView.Columns("partnumber").Caption = "PartNumber"
        devGridView.Columns("ordine").Caption = "Rif. Ordine"
        devGridView.Columns("quantita").Caption = "Qnt. Ricevuta"
        devGridView.Columns("qnt_lavorata").Caption = "Qnt. Lavorata"
        devGridView.Columns("qnt_spedita").Caption = "Qnt. Spedita"
        devGridView.Columns("qnt_spedire").Caption = "Qnt. da Spedire"
        devGridView.Columns("note").Caption = "Note"

        '------------------------------------------------------------------
        'Estetica Griglia
        '------------------------------------------------------------------
        devGridView.Columns("Select").Width = 20
        devGridView.Columns("Select").OptionsColumn.FixedWidth = True

        devGridView.Columns("quantita").Width = 100
        devGridView.Columns("quantita").OptionsColumn.FixedWidth = True


        devGridView.Columns("qnt_lavorata").Width = 100
        devGridView.Columns("qnt_lavorata").OptionsColumn.FixedWidth = True

        devGridView.Columns("qnt_spedita").Width = 100
        devGridView.Columns("qnt_spedita").OptionsColumn.FixedWidth = True

        devGridView.Columns("qnt_spedire").Width = 100
        devGridView.Columns("qnt_spedire").OptionsColumn.FixedWidth = True

        devGridView.Columns("note").Width = 200
        devGridView.Columns("note").OptionsColumn.FixedWidth = True

        Me.Cursor = Cursors.Default

        ' The warning comes after the grid is shown and the cursor restored; the flag then blocks
        ' Salva and the right-click menu.
        If bolBollaFatturata = True Then
            MsgBox("Attenzione, la bolla selezionata risulta fatturata e non sarà possibile modificare il documento!", MsgBoxStyle.Exclamation)
        End If

    End Sub

    '----------------------------------------------------------------------------------
    'Utilizzata per la combo partnumber di tipo accettazione->spedizione->ordine
    '----------------------------------------------------------------------------------
    Public Sub CompilaGrid_fromCLiente(Optional ByVal bolPulisciForm As Boolean = True)
        Dim cn As New MySqlConnection
        Dim da As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim strSelectCommand As String = String.Empty
        Dim lngRow As Long = 0

        Me.Cursor = Cursors.WaitCursor

        If bolPulisciForm Then
            Call PulisciForm(True)
        End If

        '--- CONNESSIONE ---
        cn.ConnectionString = m_ConnectionString
        cn.Open()


        '--------------------------------------------------------------------------------------------
        'La query prende gli ordini aperti di produzione  per il cliente selezionato
        '-------------------------------------------------------------------------
        strSelectCommand = "SELECT accettazioni.id_sys, accettazioni.id_sys AS id_acc,  " & _
                            " CONCAT(accettazioni.anno, '/', accettazioni.numero) AS ricezione," & _
                            " partnumber.id_sys AS id_par," & _
                            " CONCAT(partnumber.codice, '-',  partnumber.descrizione) AS partnumber," & _
                            " accettazioni.id_rif, '' AS ordine, " & _
                            " accettazioni.quantita, accettazioni.qnt_lavorata, " & _
                            "(SELECT SUM(bolle_item.qnt_spedita) AS tot_qnt_spedire " & _
                            "  FROM bolle, bolle_item " & _
                            "  WHERE bolle.id_sys=bolle_item.id_bol " & _
                            "   AND bolle.id_for=0 " & _
                            "   AND bolle_item.id_acc=accettazioni.id_sys) AS qnt_spedita, '' AS qnt_spedire," & _
                            " accettazioni.riparazione, accettazioni.note_accettazione AS note" & _
                            " FROM partnumber, accettazioni" & _
                            " WHERE accettazioni.id_par=partnumber.id_sys" & _
                            " AND accettazioni.id_cli=" & Val(txtCliente.Tag) & " AND accettazioni.stato='F' AND accettazioni.flag='A'" & _
                            " AND accettazioni.qnt_lavorata>qnt_spedita"

        '--- Popolo il dataset ---
        da = New MySqlDataAdapter(strSelectCommand, cn)
        da.Fill(ds, "Table")

        '--- Assegnazione della ParentGridView ---
        devGrid.DataSource = Nothing
        ' In this table id_sys and id_acc both hold the accettazioni id and there is no id_fat
        ' column, so GrigliaDaBolla returns False.
        devGrid.DataSource = ds.Tables("Table")

        '--- Rilascio ---
        Call da.Dispose()
        Call ds.Dispose()
        Call cn.Dispose()

        '----------------------------------------------------------------------------------
        'Checkbox di selezione riga
        '----------------------------------------------------------------------------------
        If devGridView.Columns("Select") Is Nothing Then
            riCheckEdit = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
            riCheckEdit.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
            riCheckEdit.ValueChecked = True
            riCheckEdit.ValueUnchecked = False

            Dim newCol As DevExpress.XtraGrid.Columns.GridColumn = devGridView.Columns.AddVisible("Select", " ")
            newCol.UnboundType = DevExpress.Data.UnboundColumnType.Boolean
            newCol.ColumnEdit = riCheckEdit
            newCol.VisibleIndex = 0
        End If

        '----------------------------------------------------------------------------------
        'Proprietà griglia
        '----------------------------------------------------------------------------------
        devGridView.Columns("id_sys").Visible = False
        devGridView.Columns("id_acc").Visible = False
        devGridView.Columns("id_par").Visible = False
        devGridView.Columns("id_rif").Visible = False

        devGridView.Columns("quantita").Visible = True
        devGridView.Columns("quantita").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        devGridView.Columns("qnt_lavorata").Visible = True
        devGridView.Columns("qnt_lavorata").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        devGridView.Columns("qnt_spedita").Visible = True
        devGridView.Columns("qnt_spedita").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        devGridView.Columns("qnt_spedire").Visible = True
        devGridView.Columns("qnt_spedire").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        devGridView.Columns("riparazione").Visible = False
        devGridView.Columns("note").Visible = True

        'Rinomino le intestazioni
        devGridView.Columns("ricezione").Caption = "Ricezione"
        devGridView.Columns("partnumber").Caption = "PartNumber"
        devGridView.Columns("ordine").Caption = "Rif. Ordine"
        devGridView.Columns("quantita").Caption = "Qnt. Ricevuta"
        devGridView.Columns("qnt_lavorata").Caption = "Qnt. Lavorata"
        devGridView.Columns("qnt_spedita").Caption = "Qnt. Spedita"
        devGridView.Columns("qnt_spedire").Caption = "Qnt. da Spedire"

        devGridView.Columns("note").Caption = "Note"

        '--- Abilito o disabilito le colonne ---
        devGridView.Columns("ricezione").OptionsColumn.AllowEdit = False
        devGridView.Columns("partnumber").OptionsColumn.AllowEdit = False
        devGridView.Columns("ordine").OptionsColumn.AllowEdit = False
        devGridView.Columns("quantita").OptionsColumn.AllowEdit = False
        devGridView.Columns("qnt_lavorata").OptionsColumn.AllowEdit = False
        devGridView.Columns("qnt_spedita").OptionsColumn.AllowEdit = False
        ' Unlike the saved-lines grid, rows can be ticked here; a tick fills qnt_spedire through
        ' CellValueChanging.
        devGridView.Columns("Select").OptionsColumn.AllowEdit = True

        'Estetica Griglia
        devGridView.Columns("Select").Width = 20
        devGridView.Columns("Select").OptionsColumn.FixedWidth = True

        devGridView.Columns("quantita").Width = 100
        devGridView.Columns("quantita").OptionsColumn.FixedWidth = True

        devGridView.Columns("qnt_lavorata").Width = 100
        devGridView.Columns("qnt_lavorata").OptionsColumn.FixedWidth = True

        devGridView.Columns("qnt_spedita").Width = 100
        devGridView.Columns("qnt_spedita").OptionsColumn.FixedWidth = True

        devGridView.Columns("qnt_spedire").Width = 100
        devGridView.Columns("qnt_spedire").OptionsColumn.FixedWidth = True

        devGridView.Columns("note").Width = 200
        devGridView.Columns("note").OptionsColumn.FixedWidth = True


        For lngRow = 0 To devGridView.RowCount - 1
            ' Repair items get " * Riparazione*" appended to their ricezione text, and
            ' RowCellStyle shows that cell in red.
            If devGridView.GetDataRow(lngRow)("riparazione").ToString = "1" Then
                devGridView.GetDataRow(lngRow)("ricezione") += " * Riparazione*"
            End If

            '--- Inserisco l' ordine di lavorazione ---
            devGridView.GetDataRow(lngRow)("ordine") = getOrdine(devGridView.GetDataRow(lngRow)("id_rif"), devGridView.GetDataRow(lngRow)("id_acc"))
        Next

        '----------------------------------------------------------------------------------
        'Must be the last
        '----------------------------------------------------------------------------------
        Me.Cursor = Cursors.Default
        '----------------------------------------------------------------------------------


    End Sub

    '------------------------------------------------------------------------------
    ' Elimina.
    '------------------------------------------------------------------------------
    Private Sub btnElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' Needs an open document and the "D00" permission. With no lines the Bolle header is
        ' deleted; otherwise it is deactivated, its bolle_item rows are deleted, and the quantity
        ' of every listed item is updated.
        Dim intRow As Integer = 0

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare un documento per poterlo eliminare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        '--- Neghiamo l' eliminazione ad utenti non amministratori ---
        If GetAutorizzazioneUtente("D00") = False Then
            MsgBox("Attenzione, autorizzazioni insufficienti. Contattare l' amministratore di sistema.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        '--- Conferma ---
        If MsgBox("Attenzione, eliminare la spedizione selezionata con il codice=" & txtCodice.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            '--- Elimino solo la testata della spedizione se la griglia è vuota 
            If devGridView.RowCount < 1 Then
                ' recordDelete and recordDeactivate run on the shared connDB with False as their
                ' last argument.
                Call recordDelete(connDB, "Bolle", "id_sys", txtId_sys.Text, False)
            Else
                '--- Disattivo la testata della bolla ---
                Call recordDeactivate(connDB, "Bolle", "id_sys", txtId_sys.Text, False)
                '--- Elimino il legame tra bolla e accettazione ---
                Call recordDelete(connDB, "Bolle_Item", "id_bol", txtId_sys.Text, False)

                ' The quantities are updated only after the lines are deleted, so the removed
                ' lines are not counted; the id_acc values come from the grid, which is still
                ' filled.
                For intRow = 0 To devGridView.RowCount - 1
                    Call SpedizioneAggiornaQnt(devGridView.GetRowCellValue(intRow, "id_acc"))
                Next
            End If

            '--- Messagio e pulisco il form ---
            MsgBox("Spedizione Cliente eliminata con successo!", MsgBoxStyle.Information)
            Text = "Spedizione Cliente"
            ' The form is cleared, customer included, after the message.
            Call PulisciForm()

        End If
    End Sub

    Private Sub frmClientiSpedizioni_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        '-----------------------------------------------------------------------
        ' SE E' UN NUOVO ORDINE ED E' VUOTA ELIMINALO DALL ELENCO
        '-----------------------------------------------------------------------
        If devGridView.RowCount < 1 And txtId_sys.Text <> String.Empty Then
            If MsgBox("Attenzione, Lista Partnumber vuota: Associare almeno un Partnumber oppure eliminare l'Ordine corrente." & vbCrLf & vbCrLf & _
                        "Vuoi comunque Uscire e lasciare l'Ordine in questo stato inconsistente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub txtCliente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCliente.Leave
        ' Runs only when the user edited the field, so moving through it without typing does not
        ' reload the grid.
        If txtCliente.IsModified = False Then Exit Sub

        If txtCliente.Text <> String.Empty Then
            ' A numeric id that matches a customer fills the description, then the
            ' blocked-shipping flag is read into intStato.
            If IsNumeric(txtCliente.Text) Then
                'Cerchiamo una corrispondenza...
                If getRecord("Clienti", "id_sys", txtCliente.Text, "Ragione", txtClienteDescrizione.Text) = True Then

                    '--- Ricerco anche lo stato ---
                    Dim intStato As Long = 0
                    Call getRecord("Clienti", "id_sys", txtCliente.Text, "DisattivaSpedizione", intStato)

                    ' A blocked customer empties the code and Tag but leaves the previous
                    ' description and grid in place.
                    If intStato = 1 Then
                        MsgBox("Attenzione,spedizione bloccata per il cliente selezionato! " & vbCrLf & vbCrLf & _
                               " Selezionare un nuovo cliente.", MsgBoxStyle.Exclamation)
                        txtCliente.Tag = String.Empty
                        txtCliente.Text = String.Empty
                        Exit Sub
                    End If

                    '--- Visualizzo il Tag ---
                    txtCliente.Tag = txtCliente.Text
                    Call CompilaGrid_fromCLiente()
                    Exit Sub
                End If
            End If

            ' Reached for text that is not numeric or an id with no match; the search dialog is
            ' opened instead.
            Call btnClienteRicerca_Click(Nothing, Nothing)

        Else
            ' An emptied field clears code, Tag and description; the grid is not reloaded.
            txtCliente.Tag = String.Empty
            txtCliente.Text = String.Empty
            txtClienteDescrizione.Text = String.Empty
        End If

    End Sub

    Private Sub devGridListaSpedizioniView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles devGridView.CustomUnboundColumnData
        ' The grid asks for and stores the unbound Select value by row object in riRowCache, so
        ' ticks survive sorting and scrolling.
        If e.IsGetData Then e.Value = riRowCache.GetValue(e.Row)
        If e.IsSetData Then riRowCache.SetValue(e.Row, e.Value)
    End Sub

    Private Sub devGridListaSpedizioni_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles devGrid.MouseClick
        ' The right-click menu opens only with a customer set and a document that is not invoiced.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            If txtCliente.Text = String.Empty Then
                MsgBox("Attenzione, il campo 'Clienti' è vuoto", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            '--- Controllo se non è stata fatturata la bolla (neghiamo le modifiche) ---
            If bolBollaFatturata = True Then
                MsgBox("Attenzione, la bolla selezionata risulta fatturata e non è posssibile modificare il documento!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            popUpMenuSpedizioni.ShowPopup(Cursor.Position)

        End If
    End Sub

    Private Sub barPartnumberElenco_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPartnumberElenco.ItemClick
        ' The refilled rows start unticked, so the selection counter goes back to 0; False keeps
        ' the header fields.
        lblCount.Tag = 0
        lblCount.Text = String.Empty
        CompilaGrid_fromCLiente(False)
    End Sub

    ''' <summary>
    ''' Manual override: writes the typed quantity to accettazioni.Qnt_spedita of the first selected
    ''' row and, in a saved document's grid, to that row's bolle_item as well, then reloads the
    ''' lines.
    ''' </summary>
    Private Sub barQntSpedita_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barQntSpedita.ItemClick
        Dim strQntSpedita As String = String.Empty
        Dim lngID As Long = 0
        Dim sql As clsSqlDB

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare o salvare una Spedizione.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Uses the first selected row. The same value is written to the received item and, below,
        ' to the note line when the grid holds the note's lines.
        lngID = devGridView.GetRowCellValue(devGridView.GetSelectedRows(0), "id_acc")
        If lngID >= 0 Then
            ' An empty answer, which InputBox also returns on Cancel, changes nothing.
            strQntSpedita = InputBox("Inserire la Quantità Spedita da impostare", "Cambio Manuale Quantita Spedita - Fare Attenzione!!!", "")
            If strQntSpedita <> String.Empty Then

                sql = New clsSqlDB

                ' Runs on the shared connDB; the row's id_acc selects the accettazioni row.
                sql.MySqlConnection = connDB

                '---------------------------------------------------------------------
                'Aggiorno le Quantita Ricevute in accettazioni
                '---------------------------------------------------------------------
                sql.sqlTable = "accettazioni"
                sql.sqlSetField("Qnt_spedita", strQntSpedita, clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlSetWhere("Id_sys", lngID, clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlUpdate()
                '--- Controllo errori ---
                If sql.sqlErrorNumber <> 0 Then
                    MsgBox(sql.sqlErrorDescription, MsgBoxStyle.Critical)
                    Exit Sub
                End If

                '---------------------------------------------------------------------
                'Aggiorno le Quantita spedite vengono salvate in bolle_item 
                '---------------------------------------------------------------------
                lngID = devGridView.GetRowCellValue(devGridView.GetSelectedRows(0), "id_sys")
                ' In the customer grid id_sys is an accettazioni id, so the bolle_item update and
                ' the reload happen only when GrigliaDaBolla is True.
                If lngID >= 0 And GrigliaDaBolla() Then
                    sql.sqlTable = "bolle_item"
                    sql.sqlSetField("Qnt_spedita", strQntSpedita, clsSqlDB.sqlTipoDati.Numerico)
                    sql.sqlSetWhere("Id_sys", lngID, clsSqlDB.sqlTipoDati.Numerico)
                    sql.sqlUpdate()
                    '--- Controllo errori ---
                    If sql.sqlErrorNumber <> 0 Then
                        MsgBox(sql.sqlErrorDescription, MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    '--- Rilascio ---
                    sql = Nothing

                    ' CompilaGrid rebuilds the grid from the database, showing the new value and
                    ' re-ticking every line.
                    Call CompilaGrid()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False, with a message, when the cell editor holds an invalid value, the grid is
    ''' empty or no row counts as selected. For a new document a ticked row counts only with
    ''' qnt_spedire &gt; 0; for a saved one every ticked row counts.
    ''' </summary>
    Public Function ControllaDatiGrid() As Boolean
        Dim lngRow As Long = 0
        Dim lngRowSelect As Long = 0

        ' ValidateEditor runs ValidatingEditor on the open cell, so an out-of-range quantity stops
        ' the save here.
        If devGridView.ValidateEditor = False Then
            MsgBox("Attenzione, controllare quantità selezionate da spedire.", MsgBoxStyle.Exclamation)
            Return False
        End If

        If devGridView.RowCount = 0 Then
            MsgBox("Attenzione, non ci sono spedizioni selezionate.", MsgBoxStyle.Exclamation)
            Return False
        End If

        For lngRow = 0 To devGridView.RowCount - 1
            If devGridView.GetRowCellValue(lngRow, "Select") = True Then
                '--- Se Nuova bolla ---
                If txtId_sys.Text = String.Empty Then
                    If Val(devGridView.GetRowCellValue(lngRow, "qnt_spedire")) > 0 Then
                        lngRowSelect = lngRowSelect + 1
                    End If
                Else
                    lngRowSelect = lngRowSelect + 1
                End If


            End If
        Next

        If lngRowSelect = 0 Then
            MsgBox("Attenzione, non ci sono spedizioni selezionate.", MsgBoxStyle.Exclamation)
            Return False

        End If

        Return True
    End Function

    Public Function ControllaRifOrdineInvio() As Boolean
        Dim lngRow As Long = 0

        ' Applies only to customers for whom GetClienteOrdineObbligatorio returns True; then every
        ' ticked row must have a non-empty ordine.
        If GetClienteOrdineObbligatorio(txtCliente.Tag) = True Then

            For lngRow = 0 To devGridView.RowCount - 1
                If devGridView.GetRowCellValue(lngRow, "Select") = True Then
                    If devGridView.GetRowCellValue(lngRow, "ordine") = String.Empty Then
                        MsgBox("Attenzione ordine obbligatorio per questo cliente!", MsgBoxStyle.Critical)
                        Return False
                    End If
                End If
            Next

        End If

        Return True

    End Function

    ''' <summary>
    ''' Blocks a shipment that mixes different order references unless GetClienteRaggruppaOrdini
    ''' allows grouping for the customer.
    ''' </summary>
    Private Function ControllaClienteRaggruppaOrdini() As Boolean

        '--- La funzione serve per bloccare consegna di ordini diversi per lo stesso cliente ---
        If GetClienteRaggruppaOrdini(txtCliente.Tag) Then Return True

        Dim objOrdini As New Collection
        Dim intRow As Integer = 0

        For intRow = 0 To devGridView.RowCount - 1

            ' Only ticked rows with a quantity to ship are compared; rows that are merely ticked
            ' do not count.
            If devGridView.GetRowCellValue(intRow, "Select") And Val(devGridView.GetRowCellValue(intRow, "qnt_spedire")) > 0 Then

                ' EVITA ERRORE PER CHIAVE DUPLICATA QUANDO ESISTONO RIGHE DUPLICATE NELLA SPEDIZIONE
                On Error Resume Next
                objOrdini.Add(devGridView.GetRowCellValue(intRow, "ordine"), devGridView.GetRowCellValue(intRow, "ordine"))
            End If
        Next

        ' A count of 0 or 1 passes, so a shipment with a single order reference, or with nothing
        ' to ship, is allowed here.
        If objOrdini.Count > 1 Then
            MsgBox("Attenzione, non è possibile spedire per questo Cliente Ordini Diversi!", MsgBoxStyle.Exclamation)
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub txtSpedizione_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpedizione.Leave

        ' Acts only on edited text; a numeric id that matches a causali_spedizioni row fills the
        ' description and Tag, anything else opens the search dialog.
        If txtSpedizione.IsModified = False Then Exit Sub

        If txtSpedizione.Text <> String.Empty Then
            If IsNumeric(txtSpedizione.Text) Then
                'Cerchiamo una corrispondenza...
                If getRecord("causali_spedizioni", "id_sys", txtSpedizione.Text, "Descrizione", txtSpedizioneDescrizione.Text) = True Then

                    '--- Visualizzo il Tag ---
                    txtSpedizione.Tag = txtSpedizione.Text
                    ' Skips the search dialog; every path ends at ControllaVettore, which moves
                    ' focus to the carrier.
                    GoTo ControllaVettore
                End If
            End If

            Call btnSpedizioneRicerca_Click(Nothing, Nothing)

        Else
            ' Clearing the field empties Tag and description, so Salva's description check then
            ' refuses the save.
            txtSpedizione.Tag = String.Empty
            txtSpedizione.Text = String.Empty
            txtSpedizioneDescrizione.Text = String.Empty
        End If

ControllaVettore:

        Call txtVettore.Focus()
    End Sub

    Private Sub txtVettore_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVettore.Leave
        ' Same pattern as txtSpedizione_Leave, using vettori.Nome, and every path ends by focusing
        ' the notes.
        If txtVettore.IsModified = False Then Exit Sub

        If txtVettore.Text <> String.Empty Then
            If IsNumeric(txtVettore.Text) Then
                'Cerchiamo una corrispondenza...
                If getRecord("vettori", "id_sys", txtVettore.Text, "Nome", txtVettoreDescrizione.Text) = True Then

                    '--- Visualizzo il Tag ---
                    txtVettore.Tag = txtVettore.Text
                    GoTo ControllaNote
                End If
            End If

            Call btnVettoreRicerca_Click(Nothing, Nothing)

        Else
            ' An emptied carrier clears Tag and description; Salva then asks for it.
            txtVettore.Tag = String.Empty
            txtVettore.Text = String.Empty
            txtVettoreDescrizione.Text = String.Empty
        End If

ControllaNote:

        Call txtNote.Focus()
    End Sub

    '--------------------------------------------------------------------------------------------------------
    ' FORMATTAZIONE DELLE RIGHE
    '--------------------------------------------------------------------------------------------------------
    Private Sub devGridView_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles devGridView.CellValueChanging
        ' Only the column at visible index 0 reacts, and both loaders place Select there; e.Value
        ' is the new check state.
        If e.Column.VisibleIndex <> 0 Then Exit Sub

        If e.Value = True Then
            ' Ticking proposes the full remaining quantity: qnt_lavorata 10 and qnt_spedita 4 give
            ' 6. Unticking empties it, and the counter moves by one either way.
            devGridView.GetDataRow(e.RowHandle)("qnt_spedire") = Val(devGridView.GetDataRow(e.RowHandle)("qnt_lavorata").ToString) - Val(devGridView.GetDataRow(e.RowHandle)("qnt_spedita").ToString)
            lblCount.Tag = Val(lblCount.Tag) + 1
        Else
            devGridView.GetDataRow(e.RowHandle)("qnt_spedire") = String.Empty
            lblCount.Tag = Val(lblCount.Tag) - 1
        End If

        lblCount.Text = "Righe selezionate: " & Val(lblCount.Tag)

    End Sub

    Private Sub devGridView_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles devGridView.RowCellStyle

        ' Ticked rows get a light background on their editable cells (note, qnt_spedire) and on
        ' the checkbox.
        If e.Column.FieldName = "note" Or e.Column.FieldName = "qnt_spedire" Or e.Column.FieldName = "Select" Then
            If devGridView.GetRowCellValue(e.RowHandle, "Select") = True Then
                e.Appearance.BackColor = Color.WhiteSmoke
            End If
        End If

        If e.Column.FieldName = "ricezione" Then
            ' Repair items, the ones marked "1" in riparazione, show their ricezione text in red.
            If devGridView.GetDataRow(e.RowHandle)("riparazione").ToString = "1" Then
                e.Appearance.ForeColor = Color.Red
            End If
        End If

    End Sub

    '--------------------------------------------------------------------------------------------------------
    ' FORMATTAZIONE DELLE CELLE
    '--------------------------------------------------------------------------------------------------------
    Private Sub devGridView_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles devGridView.ShowingEditor
        ' Cells right of the checkbox open an editor only in ticked rows; the checkbox itself
        ' remains governed by its AllowEdit setting.
        If devGridView.FocusedColumn.VisibleIndex > 0 And devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "Select") = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub devGridView_ValidatingEditor(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles devGridView.ValidatingEditor
        Dim strFieldName As String = String.Empty
        Dim intRow As Integer = 0

        ' Validation uses the focused column and row, since the editor being validated belongs to
        ' the focused cell.
        strFieldName = devGridView.FocusedColumn.FieldName
        intRow = devGridView.FocusedRowHandle

        '----------------------------------------------------------------------------------------
        ' QUANTITA DA SPEDIRE
        ' SE E' INFERIORE AL LAVORATO MENO QUELLO EVASO
        '----------------------------------------------------------------------------------------
        If strFieldName = "qnt_spedire" Then
            ' "0" is turned into empty, so zero means nothing to ship and SalvaLegami skips the
            ' row.
            If e.Value.ToString = "0" Then e.Value = String.Empty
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

                ' The quantity may not exceed worked minus shipped: with qnt_lavorata 10 and
                ' qnt_spedita 4, 6 is accepted and 7 is rejected.
                If e.Value > (Val(devGridView.GetDataRow(intRow)("qnt_lavorata").ToString) - Val(devGridView.GetDataRow(intRow)("qnt_spedita").ToString)) Then
                    e.ErrorText = "Inserire troppe quantità da spedire!"
                    e.Valid = False
                End If

            End If
        End If

    End Sub

    Private Sub btnStampaDDT_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaDDT.ItemClick

        ' Printing needs a saved document; Salva also calls this handler with Nothing arguments
        ' after saving.
        If txtId_sys.Text = Nothing Then
            MsgBox("Attenzione, selezionare una spedizione per poter eseguire le stampe.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Prints the DDT for the document id with False as the second argument.
        ReportClientiDDT(txtId_sys.Text, False)
    End Sub

    Private Sub btnStampaCCO_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaCCO.ItemClick
        If txtId_sys.Text = Nothing Then
            MsgBox("Attenzione, selezionare una spedizione per poter eseguire le stampe.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The toolbar passes False here, while the Alt+F12 shortcut passes True.
        ReportClientiCCO(txtId_sys.Text, False)
    End Sub

    Private Sub btnStampaLavorazione_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaLavorazione.ItemClick
        If txtId_sys.Text = Nothing Then
            MsgBox("Attenzione, selezionare una spedizione per poter eseguire le stampe.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Prints the work report for the focused row's id_acc rather than for the whole document.
        ReportStampaLavorazione(devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "id_acc"), False, False)

    End Sub

    Private Sub txtAspetti_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAspetti.Enter
        ' Sends F4, the key that opens a dropdown editor's list, as soon as the field is entered.
        SendKeys.Send("{F4}")
    End Sub

    Private Sub cmbPorto_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPorto.Enter
        SendKeys.Send("{F4}")
    End Sub


    '-----------------------------------------------------
    ' SELEZIONA TUTTE LE RIGHE
    '-----------------------------------------------------
    Private Sub Seleziona(ByVal bolChech As Boolean)
        ' Ticks or unticks every row and keeps qnt_spedire and the counter consistent, filling the
        ' quantity the same way CellValueChanging does for a single tick.
        Dim lngRow As Long = 0

        lblCount.Tag = 0

        For lngRow = 0 To devGridView.RowCount - 1
            If bolChech = True Then
                devGridView.SetRowCellValue(lngRow, "Select", True)
                ' Each ticked row gets qnt_lavorata - qnt_spedita, for example 10 - 4 = 6, and the
                ' counter ends at the number of rows.
                devGridView.GetDataRow(lngRow)("qnt_spedire") = Val(devGridView.GetDataRow(lngRow)("qnt_lavorata").ToString) - Val(devGridView.GetDataRow(lngRow)("qnt_spedita").ToString)
                lblCount.Tag = Val(lblCount.Tag) + 1
            Else
                devGridView.SetRowCellValue(lngRow, "Select", False)
                devGridView.GetDataRow(lngRow)("qnt_spedire") = String.Empty
                ' Unticking resets the counter to 0 on every row, so it shows 0 at the end.
                lblCount.Tag = 0
            End If
        Next

        lblCount.Text = "Righe selezionate: " & Val(lblCount.Tag)

    End Sub

    Private Sub barSelezionaTutto_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barSelezionaTutto.ItemClick
        Call Seleziona(True)
    End Sub

    Private Sub barDeselezionaTutto_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barDeselezionaTutto.ItemClick
        Call Seleziona(False)
    End Sub

    Private Sub txtData_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtData.Validated
        ' The year follows a valid date, so a new document is numbered within the year of its
        ' date.
        If IsDate(txtData.Text) Then txtAnno.Text = Year(txtData.Text)
    End Sub

    '-----------------------------------------------------
    ' ELIMINA RIGA SINGOLA DELLA SPEDIZIONE
    '----------------------------------------------------
    Private Sub btnEliminaRiga_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEliminaRiga.ItemClick

        Dim lngRow As Long = 0

        ' A negative handle means no data row is focused, and then nothing happens.
        lngRow = devGridView.FocusedRowHandle
        If lngRow >= 0 Then

            ' Removing a line needs the same "D00" permission as deleting the whole document.
            If GetAutorizzazioneUtente("D00") = False Then
                MsgBox("Attenzione, autorizzazioni insufficienti. Contattare l' amministratore di sistema.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If MsgBox("Attenzione, vuoi eliminare la seguente riga selezionata?" & vbCrLf & vbCrLf & "Riga: " & devGridView.GetRowCellValue(lngRow, "ricezione"), MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                ' Only saved note lines with id_sys > 0 touch the database. The grid row is removed
                ' in every case.
                If Val(devGridView.GetRowCellValue(lngRow, "id_sys")) > 0 AndAlso GrigliaDaBolla() Then
                    '--- Elimino la riga solamente se ha l' id > 0 (E' stata salvata precedentemente)---
                    Call recordDelete(connDB, "Bolle_Item", "id_sys", devGridView.GetRowCellValue(lngRow, "id_sys"), False)

                    ' SpedizioneAggiornaQnt is called with the line's id_acc after its bolle_item
                    ' row is removed.
                    Call SpedizioneAggiornaQnt(devGridView.GetRowCellValue(lngRow, "id_acc"))

                End If

                ' Removes the row from the grid and its bound table; nothing else is written until
                ' the next save.
                devGridView.DeleteRow(lngRow)

            End If

        End If

    End Sub

End Class
