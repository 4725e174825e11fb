' Records a stock-alignment document for one depot: a header row in materiali_documenti with Tipo
' 'A' and one movement per material in materiali_documenti_item, each tagged 'ALLMAG' and linked
' to the header through Id_rif. The grid shows each material's current availability in the chosen
' depot next to an editable counted quantity. On save, Salva writes the header first so its id
' exists, then SalvaLegami turns each count-minus-availability difference into a load ('C') or
' unload ('S') movement. After every movement write or delete, AggiornaQntMateriale recomputes the
' material's total in materiali. Compila and CompilaLegami rebuild the form from a stored
' document.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Public Class frmMagazzinoAllineamento

    ''' <summary>
    ''' Document id to open; the caller sets it before the form loads, and any value above zero
    ''' makes Load fill the form from that document.
    ''' </summary>
    Public m_ID_Select As Long = 0

    ''' <summary>
    ''' Alt+F12 prints the document shown through ReportAllineamentoMagazzino with its second flag
    ''' set to True, where the print button passes False; F2 saves.
    ''' </summary>
    Private Sub frmMagazzinoAllineamento_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Alt And e.KeyCode = Keys.F12 Then
            Call ReportAllineamentoMagazzino(Val(txtId_sys.Text), True, False, False)
        End If
        If e.KeyCode = Keys.F2 Then Call Salva()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so the user moves through the fields with Enter, and marks the key
    ''' handled so no control gets the raw Enter.
    ''' </summary>
    Private Sub frmMagazzinoAllineamento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing first also binds an empty material table, so Compila can add rows to it straight
    ''' away.
    ''' </summary>
    Private Sub frmMagazzinoAllineamento_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call PulisciForm()
        Call CompilaCombo(cmbDepositi, "materiali_depositi", "id_sys", "descrizione", "WHERE flag='A'", False, "")
        ' Loads only for a positive id that is not already in txtId_sys; the default of 0 leaves a
        ' blank form for a new document.
        If Not m_ID_Select.ToString = txtId_sys.Text And m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Call Compila()
        End If
    End Sub

    ''' <summary>
    ''' Builds a new empty DataTable and binds it to the grid, which drops every row shown before.
    ''' id_sys holds the materiali_documenti_item id of a saved movement and id_mat the material id;
    ''' both are hidden.
    ''' </summary>
    Private Sub CreaStrutturaDatatableListaMateriali()
        Dim dt As New DataTable

        'ID
        dt.Columns.Add("id_sys", System.Type.GetType("System.Int32"))
        dt.Columns.Add("id_mat", System.Type.GetType("System.Int32"))

        'Struttura grid
        dt.Columns.Add("Codice", System.Type.GetType("System.String"))
        dt.Columns.Add("Descrizione", System.Type.GetType("System.String"))
        dt.Columns.Add("Annotazioni", System.Type.GetType("System.String"))
        dt.Columns.Add("UM", System.Type.GetType("System.String"))
        dt.Columns.Add("PrezzoA", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("PrezzoV", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("Disponibilità", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("Quantità", System.Type.GetType("System.Decimal"))

        Me.devGridMateriali.DataSource = dt

        Me.devGridMaterialiView.Columns("id_sys").Visible = False
        Me.devGridMaterialiView.Columns("id_mat").Visible = False

        ' Codice, Descrizione, UM and Disponibilità are read-only, so the user can edit only
        ' Annotazioni, the two prices and the counted Quantità.
        Me.devGridMaterialiView.Columns("Codice").OptionsColumn.AllowEdit = False
        Me.devGridMaterialiView.Columns("Descrizione").OptionsColumn.AllowEdit = False
        Me.devGridMaterialiView.Columns("UM").OptionsColumn.AllowEdit = False
        Me.devGridMaterialiView.Columns("Disponibilità").OptionsColumn.AllowEdit = False
    End Sub

    ''' <summary>
    ''' Only a No answer keeps the current data; Yes clears the form.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", MsgBoxStyle.Question + vbYesNo) <> MsgBoxResult.No Then
            Call PulisciForm()
        End If
    End Sub

    ''' <summary>
    ''' An empty txtId_sys is what makes the next Salva insert a new header instead of updating one.
    ''' </summary>
    Private Sub PulisciForm()
        txtId_sys.Text = String.Empty
        txtAnno.Text = String.Empty
        txtData.Text = String.Empty
        txtNumero.Text = String.Empty
        cmbDepositi.ItemIndex = 0
        txtNote.Text = String.Empty
        ' Year and date start from today; txtData_Validated later keeps the year in step with an
        ' edited date.
        txtAnno.Text = Today.Year()
        txtData.Text = Today()

        Call CreaStrutturaDatatableListaMateriali()

        txtNote.Focus()
    End Sub

    Private Sub btnSalva_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Call Salva()
    End Sub

    Private Sub Salva()
        Dim sqlRegistry As New clsSqlDB
        Dim rs As New clsSqlDB
        Dim sSQL As String = String.Empty
        Dim sIF As String = String.Empty

        'End Edit
        On Error GoTo ErrSalva
        ' Commits the cell being edited, so a quantity still in the editor reaches the DataTable
        ' before the rows are read.
        Me.devGridMaterialiView.CloseEditor()
        Me.devGridMaterialiView.UpdateCurrentRow()

        ' A depot is required because every movement is written against cmbDepositi and
        ' availability was computed for it.
        If Me.cmbDepositi.EditValue = 0 Then
            MsgBox("Attenzione, il campo 'Deposito' è vuoto.", vbExclamation)
            Exit Sub
        End If
        If Me.devGridMaterialiView.RowCount = 0 Then
            MsgBox("Attenzione, non ci sono Materali selezionati.", vbExclamation)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' A new document gets the next number for its year from getProgressivoTabella; an existing
        ' number is kept.
        If txtNumero.Text = Nothing Then txtNumero.Text = getProgressivoTabella(Me.txtAnno.Text, "materiali_documenti", "numero")

        sqlRegistry.MySqlConnection = connDB
        sqlRegistry.sqlTable = "materiali_documenti"
        sqlRegistry.sqlSetField("Anno", txtAnno.Text, clsSqlDB.sqlTipoDati.Numerico)
        sqlRegistry.sqlSetField("Numero", txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
        sqlRegistry.sqlSetField("Data", txtData.Text, clsSqlDB.sqlTipoDati.DataOra)
        sqlRegistry.sqlSetField("id_cau", 0, clsSqlDB.sqlTipoDati.Numerico)
        sqlRegistry.sqlSetField("id_dep", cmbDepositi.EditValue, clsSqlDB.sqlTipoDati.Numerico)
        sqlRegistry.sqlSetField("id_des", 0, clsSqlDB.sqlTipoDati.Numerico)
        sqlRegistry.sqlSetField("riferimento_data", "", clsSqlDB.sqlTipoDati.DataOra)
        sqlRegistry.sqlSetField("riferimento", "", clsSqlDB.sqlTipoDati.Testo)
        sqlRegistry.sqlSetField("Note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
        ' Tipo 'A' is the value Compila filters on, so only documents saved here can be reopened
        ' by this form.
        sqlRegistry.sqlSetField("Tipo", "A", clsSqlDB.sqlTipoDati.Testo)
        sqlRegistry.sqlSetField("id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)
        sqlRegistry.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)

        'Salva
        If txtId_sys.Text = Nothing Then
            ' No id yet, so a new header is inserted; otherwise the existing one is updated by id.
            sqlRegistry.sqlInsert()
        Else
            sqlRegistry.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sqlRegistry.sqlUpdate()
        End If

        If sqlRegistry.sqlErrorNumber <> 0 Then
            MsgBox(sqlRegistry.sqlErrorDescription, vbCritical)
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' The header id must be in txtId_sys before SalvaLegami runs, because every movement
            ' stores it as Id_rif.
            txtId_sys.Text = sqlRegistry.sqlID
        End If

        sqlRegistry = Nothing

        ' Runtime errors inside SalvaLegami, which has no handler of its own, come back to the
        ' ErrSalva handler of this method.
        Call SalvaLegami()

        If MsgBox("Salvataggio effettuato con successo. " & vbCrLf & vbCrLf & "Stampare il Documento N° " & txtNumero.Text & " del " & txtData.Text & "?", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then
            Call ReportAllineamentoMagazzino(Val(txtId_sys.Text), False, False, False)
        End If

        Me.Cursor = Cursors.Default
        Exit Sub
' Reached only through On Error; restores the cursor and shows the error text.
ErrSalva:
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, vbCritical)
    End Sub

    ''' <summary>
    ''' For each grid row it writes one movement holding the difference between the counted Quantità
    ''' and Disponibilità, passing the row's id_sys so a movement saved before is updated instead of
    ''' duplicated, then stores the returned id back in the row.
    ''' </summary>
    Private Sub SalvaLegami()
        Dim iRow As Integer = 0
        Dim rs As New clsSqlDB
        Dim id As String = String.Empty
        Dim nCount As String = String.Empty
        Dim id_disp As Long = 0

        'End Edit
        On Error GoTo 0
        Me.devGridMaterialiView.CloseEditor()
        Me.devGridMaterialiView.UpdateCurrentRow()

        iRow = 0
        ' Rows are handled in grid order; a failed row stops the loop, leaving the rows before it
        ' saved.
        For iRow = 0 To Me.devGridMaterialiView.RowCount - 1
            rs = New clsSqlDB
            id = Val(Me.devGridMaterialiView.GetRowCellValue(iRow, "id_sys").ToString)
            ' Disponibilità is read into a Long, so the difference below is taken from a whole
            ' number.
            id_disp = Me.devGridMaterialiView.GetRowCellValue(iRow, "Disponibilità").ToString
            ' Example: Quantità 12 and Disponibilità 10 give 2, a load; Quantità 7 gives -3, an
            ' unload.
            nCount = Me.devGridMaterialiView.GetRowCellValue(iRow, "Quantità").ToString - id_disp

            ' A positive difference is recorded as a load ('C') valued at the purchase price
            ' PrezzoA.
            If nCount > 0 Then
                id = SalvaMovimentiArticoli("C", CLng(cmbDepositi.EditValue), CDate(txtData.Text), txtId_sys.Text, "ALLMAG", CLng(Me.devGridMaterialiView.GetRowCellValue(iRow, "id_mat").ToString), Me.devGridMaterialiView.GetRowCellValue(iRow, "Annotazioni").ToString, 0, CType(Me.devGridMaterialiView.GetRowCellValue(iRow, "PrezzoA").ToString, Decimal), nCount, id)
            Else
                ' Zero or negative differences go out as an unload ('S') valued at PrezzoV; a zero
                ' difference still writes a movement with quantity 0.
                id = SalvaMovimentiArticoli("S", CLng(cmbDepositi.EditValue), CDate(txtData.Text), txtId_sys.Text, "ALLMAG", CLng(Me.devGridMaterialiView.GetRowCellValue(iRow, "id_mat").ToString), Me.devGridMaterialiView.GetRowCellValue(iRow, "Annotazioni").ToString, 0, CType(Me.devGridMaterialiView.GetRowCellValue(iRow, "PrezzoV").ToString, Decimal), nCount, id)
            End If
            ' SalvaMovimentiArticoli returns 0 when the material id is 0 or the write failed,
            ' which ends the loop.
            If Val(id) = 0 Then Exit For

            ' Keeping the returned id in the row makes the next save update this movement rather
            ' than insert another.
            Call Me.devGridMaterialiView.SetRowCellValue(iRow, "id_sys", id)
            Call Me.devGridMaterialiView.UpdateCurrentRow()
            Call Me.devGridMaterialiView.RefreshData()

            If rs.sqlErrorNumber <> 0 Then
                MsgBox(rs.sqlErrorDescription, vbCritical)
                Exit For
            End If
        Next iRow
    End Sub

    ''' <summary>
    ''' Writes one materiali_documenti_item row: an insert when id_grid is 0, otherwise an update of
    ''' that id. The quantity's sign is forced from sTipo, 'S' negative and 'C' positive, so summing
    ''' quantita gives net stock. Returns the id reported by clsSqlDB, or 0 on error.
    ''' </summary>
    Public Function SalvaMovimentiArticoli(sTipo As String, id_dep As Long, sData As Date, id_rif As Long, tab_rif As String, id_mat As Long, sNote As String, sDestinatario As String, nPrezzo As Decimal, nQuantita As Decimal, Optional id_grid As Long = 0) As Long
        Dim sqlSpese As New clsSqlDB
        Dim id_record As Long = 0

        ' A movement without a material is skipped and reported as 0, which callers treat as
        ' failure.
        If id_mat = 0 Then Return 0

        ' Example: 'S' with 5 becomes -5 and 'C' with -5 becomes 5; other sTipo values keep their
        ' sign.
        If sTipo = "S" And nQuantita > 0 Then
            nQuantita = nQuantita * (-1)
        End If
        If sTipo = "C" And nQuantita < 0 Then
            nQuantita = nQuantita * (-1)
        End If

        'Salva
        sqlSpese = New clsSqlDB
        sqlSpese.MySqlConnection = connDB
        sqlSpese.sqlTable = "materiali_documenti_item"
        sqlSpese.sqlSetField("id_dep", id_dep, clsSqlDB.sqlTipoDati.Numerico)
        sqlSpese.sqlSetField("data", sData, clsSqlDB.sqlTipoDati.DataOra)
        sqlSpese.sqlSetField("Id_rif", id_rif, clsSqlDB.sqlTipoDati.Numerico)
        sqlSpese.sqlSetField("id_mat", id_mat, clsSqlDB.sqlTipoDati.Numerico)
        sqlSpese.sqlSetField("Note", sNote, clsSqlDB.sqlTipoDati.Testo)
        sqlSpese.sqlSetField("Destinatario", sDestinatario, clsSqlDB.sqlTipoDati.Testo)
        sqlSpese.sqlSetField("prezzo", nPrezzo, clsSqlDB.sqlTipoDati.Numerico)
        sqlSpese.sqlSetField("tipo", sTipo, clsSqlDB.sqlTipoDati.Testo)
        sqlSpese.sqlSetField("tab_rif", tab_rif, clsSqlDB.sqlTipoDati.Testo)
        sqlSpese.sqlSetField("quantita", nQuantita, clsSqlDB.sqlTipoDati.Numerico)
        sqlSpese.sqlSetField("id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)

        ' For a Long, comparing with Nothing is the same as comparing with 0.
        If id_grid = Nothing Then
            sqlSpese.sqlInsert()
        Else
            sqlSpese.sqlSetWhere("id_sys", id_grid, clsSqlDB.sqlTipoDati.Testo)
            sqlSpese.sqlUpdate()
        End If
        ' The id is read before the error check, and the material total is refreshed even when the
        ' write reported an error.
        id_record = sqlSpese.sqlID

        Call AggiornaQntMateriale(id_mat)

        If sqlSpese.sqlErrorNumber <> 0 Then
            MsgBox(sqlSpese.sqlErrorDescription, vbCritical)
            Return 0
        Else
            Return id_record
        End If
    End Function

    ''' <summary>
    ''' Sums every movement's quantita for the material, across all depots and documents, writes the
    ''' total into materiali.quantita and returns it. Any change to materiali_documenti_item should
    ''' be followed by this call.
    ''' </summary>
    Public Function AggiornaQntMateriale(id_mat As Integer) As Decimal
        Dim rsm_cmd As New MySqlCommand
        Dim rsm_dr As MySqlDataReader
        Dim nCount As Decimal = 0

        rsm_cmd.Connection = connDB
        ' Uses the shared connDB, so it must be open; the material id is concatenated into the
        ' text as a quoted value.
        rsm_cmd.CommandText = "SELECT sum(quantita) as nCount FROM materiali_documenti_item WHERE id_mat='" & id_mat & "'"
        rsm_dr = rsm_cmd.ExecuteReader()
        ' With no movements SUM returns NULL, which is turned into 0 below.
        rsm_dr.Read()

        'Controlla il valore
        If rsm_dr("nCount") Is System.DBNull.Value Then
            nCount = 0
        Else
            nCount = CDec(rsm_dr("nCount"))
        End If
        rsm_dr.Close()

        rsm_cmd.ExecuteNonQuery()
        rsm_cmd.Connection = connDB
        ' The decimal comma is swapped for a dot so an Italian-formatted total like 12,5 goes into
        ' the SQL as 12.5.
        rsm_cmd.CommandText = "UPDATE materiali SET quantita='" & Replace(nCount, ",", ".") & "' WHERE id_sys='" & id_mat & "'"
        rsm_cmd.ExecuteNonQuery()
        rsm_cmd.Dispose()

        Return nCount

    End Function

    ''' <summary>
    ''' Fills the header from the document whose id is in txtId_sys, using a connection of its own,
    ''' then loads the material rows. A missing id or a non-'A' document leaves the header fields as
    ''' they are.
    ''' </summary>
    Public Sub Compila()
        Dim rs1 As New MySqlConnection
        Dim rs1_cmd As New MySqlCommand
        Dim rs1_dr As MySqlDataReader
        Dim sRitorno As String = String.Empty
        Dim id_ruolo As Long = 0

        rs1.ConnectionString = m_ConnectionString
        rs1.Open()

        rs1_cmd.Connection = rs1
        rs1_cmd.CommandText = "SELECT materiali_documenti.id_sys, materiali_documenti.anno, materiali_documenti.data, materiali_documenti.numero, materiali_documenti.id_cau, materiali_documenti.id_dep, materiali_documenti.id_des, materiali_documenti.Note, materiali_documenti.riferimento, materiali_documenti.riferimento_data FROM materiali_documenti  WHERE materiali_documenti.id_sys='" & Val(txtId_sys.Text) & "' AND materiali_documenti.Tipo='A'"
        rs1_dr = rs1_cmd.ExecuteReader()
        If rs1_dr.Read Then
            'Testata
            txtId_sys.Text = rs1_dr("id_sys")
            txtAnno.Text = rs1_dr("anno")
            txtData.Text = rs1_dr("data")
            txtNumero.Text = rs1_dr("numero")
            cmbDepositi.EditValue = rs1_dr("id_dep").ToString
            txtNote.Text = rs1_dr("Note")
        End If
        rs1_dr.Close()
        rs1_cmd.Dispose()
        ' The header must be loaded first, because CompilaLegami reads the depot from cmbDepositi.
        rs1.Dispose()

        'Compila Legami
        Call CompilaLegami()

        txtAnno.Focus()
    End Sub

    ''' <summary>
    ''' Adds one grid row per 'ALLMAG' movement of the current document, joined to materiali for
    ''' code, description and sale price. Rows are appended to whatever the grid already holds, so
    ''' it should be empty beforehand.
    ''' </summary>
    Public Sub CompilaLegami()
        Dim rs1 As New MySqlConnection
        Dim rs1_cmd As New MySqlCommand
        Dim rs1_dr As MySqlDataReader
        Dim iRow As Integer = 0
        Dim sRitorno As String = String.Empty
        Dim nDisponibilita As Decimal = 0

        rs1.ConnectionString = m_ConnectionString
        rs1.Open()

        rs1_cmd.Connection = rs1
        ' The stored movement price comes back as PrezzoA, while PrezzoV is the current material
        ' price.
        rs1_cmd.CommandText = "SELECT materiali_documenti_item.id_sys, materiali_documenti_item.id_mat, materiali.Codice, " & _
                                " materiali.Descrizione, materiali.id_um, materiali_documenti_item.quantita, " & _
                                " materiali_documenti_item.prezzo As PrezzoA, materiali.PrezzoV, materiali_documenti_item.Note " & _
                                "FROM materiali_documenti_item, materiali WHERE materiali_documenti_item.id_mat=materiali.id_sys AND materiali_documenti_item.Id_rif='" & Val(txtId_sys.Text) & "' AND materiali_documenti_item.Tab_rif='ALLMAG'"
        rs1_dr = rs1_cmd.ExecuteReader()
        Do While rs1_dr.Read
            ' GetRowHandle on DataRowCount addresses the row AddNewRow has just created.
            Call devGridMaterialiView.AddNewRow()
            iRow = Me.devGridMaterialiView.GetRowHandle(Me.devGridMaterialiView.DataRowCount)

            Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("id_sys"), rs1_dr("Id_sys"))
            Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("id_mat"), rs1_dr("id_mat"))
            Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("Codice"), rs1_dr("Codice"))
            Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("Descrizione"), rs1_dr("Descrizione"))
            Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("Annotazioni"), rs1_dr("Note"))
            Call getRecord("unita_misura", "id_sys", rs1_dr("id_um"), "Descrizione", sRitorno)
            Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("UM"), sRitorno)
            Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("PrezzoA"), rs1_dr("PrezzoA"))
            Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("PrezzoV"), rs1_dr("PrezzoV"))

            ' Availability is recomputed from current stock for the depot already in cmbDepositi,
            ' so Compila must set the depot before calling this. Disponibilità leaves out the
            ' stored movement and Quantità gets the resulting count.
            nDisponibilita = getDisponibilitaMaterialeDeposito(rs1_dr("id_mat"), cmbDepositi.EditValue)

            ' Example: if availability is 12 and this document stored +2, the row shows
            ' Disponibilità 10 and Quantità 12, so saving unchanged gives a difference of 2 and
            ' updates the same movement by its id_sys.
            Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("Disponibilità"), nDisponibilita - CDec(rs1_dr("quantita")))
            Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("Quantità"), nDisponibilita)

            Call Me.devGridMaterialiView.UpdateCurrentRow()
            Call Me.devGridMaterialiView.RefreshData()

        Loop
        rs1_dr.Close()
        rs1_cmd.Dispose()
        rs1.Dispose()

    End Sub

    ''' <summary>
    ''' Needs permission 'D00' and a confirmation. It passes the header to recordDeactivate, deletes
    ''' its 'ALLMAG' movements and recomputes the totals, then clears the form.
    ''' </summary>
    Private Sub btnElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        Dim rs As New MySqlCommand

        If Not GetAutorizzazioneUtente("D00") Then
            Exit Sub
        End If

        If MsgBox("Attenzione, eliminare il documento selezionata con il codice=" & Me.txtId_sys.Text & "?", vbQuestion + vbYesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The item delete uses a parameter for the id, unlike the concatenated queries elsewhere
        ' in this form.
        Call recordDeactivate(connDB, "materiali_documenti", "id_sys", Me.txtId_sys.Text, False)

        rs.Connection = connDB
        rs.CommandText = "DELETE FROM materiali_documenti_item WHERE materiali_documenti_item.Id_rif=@id_rif AND materiali_documenti_item.Tab_rif='ALLMAG'"
        rs.Parameters.AddWithValue("@id_rif", Me.txtId_sys.Text)
        rs.ExecuteNonQuery()
        rs.Dispose()
        rs = Nothing

        ' Totals are recomputed only after the delete, so the sums no longer include the removed
        ' movements; the materials come from the grid rows still on screen.
        For iRow As Integer = 0 To Me.devGridMaterialiView.RowCount - 1
            Call AggiornaQntMateriale(CInt(Val(Me.devGridMaterialiView.GetRowCellValue(iRow, "id_mat").ToString)))
        Next

        Call PulisciForm()

    End Sub

    Private Sub btnStampa_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick

        ' Printing needs a saved document id.
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare un documento per poterlo eliminare!.", vbExclamation)
            Exit Sub
        End If

        Call ReportAllineamentoMagazzino(Val(txtId_sys.Text), False, False, False)
    End Sub

    ''' <summary>
    ''' Right-clicking the materials grid opens the popup menu holding the add-row and delete-row
    ''' commands.
    ''' </summary>
    Private Sub devGridListaDDT_MouseClick(sender As Object, e As MouseEventArgs) Handles devGridMateriali.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Call popMenu.ShowPopup(System.Windows.Forms.Cursor.Position)
        End If
    End Sub

    Private Sub barAggiungiRiga_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAggiungiRiga.ItemClick
        Call SceltaMateriali()
    End Sub

    ''' <summary>
    ''' Opens frmSceltaDati as a multi-select material list with checkboxes; only an OK answer
    ''' passes the chosen rows on, and the picker is disposed either way.
    ''' </summary>
    Private Sub SceltaMateriali()
        Dim frmChiamata As New frmSceltaDati
        Dim drSelectMulti As New ArrayList

        frmChiamata.m_TipoRicerca = "MAT"
        frmChiamata.m_SelectionModeCheckBox = True

        If frmChiamata.ShowDialog() = Windows.Forms.DialogResult.OK Then
            drSelectMulti = frmChiamata.m_DataTableSelect
            Call SelezionaMateriali(drSelectMulti)
        End If
        frmChiamata.Dispose()

    End Sub

    ''' <summary>
    ''' Adds one grid row per selected active material, with its unit, prices and current
    ''' availability in the depot chosen.
    ''' </summary>
    Private Sub SelezionaMateriali(drSelectMulti As ArrayList)
        Dim rs As New MySqlCommand
        Dim rsRead As MySqlDataReader
        Dim dr As DataRow = Nothing
        Dim iIndex As Integer = 0
        Dim iRow As Integer = 0
        Dim nPrezzoA As Decimal = 0
        Dim nPrezzoV As Decimal = 0
        Dim nDisponibilita As Decimal = 0

        ' Any failing statement is skipped and the method goes on, so a field that cannot be read
        ' leaves its cell at the value set before.
        On Error Resume Next

        ' The empty check also guards the query text, whose closing parenthesis assumes an opening
        ' one added with the first id.
        If drSelectMulti.Count = 0 Then
            Exit Sub
        End If

        rs.Connection = connDB
        rs.CommandText = "SELECT Materiali.*, unita_misura.Descrizione AS UM FROM Materiali LEFT JOIN unita_misura ON materiali.id_um=unita_misura.id_sys WHERE Materiali.Flag='A'"

        ' The first column of each selected DataRow is taken as the material id; Val turns it into
        ' a number before it is quoted. Example: ids 4 and 9 give AND (Materiali.id_sys='4' OR
        ' Materiali.id_sys='9').
        For iIndex = 0 To drSelectMulti.Count - 1
            dr = drSelectMulti(iIndex)
            If iIndex = 0 Then
                rs.CommandText = rs.CommandText & " AND (Materiali.id_sys='" & Val(dr(0).ToString) & "'"
            Else
                rs.CommandText = rs.CommandText & " OR Materiali.id_sys='" & Val(dr(0).ToString) & "'"
            End If
        Next
        rs.CommandText = rs.CommandText & ")"

        rsRead = rs.ExecuteReader()

        ' Rows come in the order the database returns them, not the order they were picked.
        Do While rsRead.Read
            Call devGridMaterialiView.AddNewRow()
            iRow = Me.devGridMaterialiView.GetRowHandle(Me.devGridMaterialiView.DataRowCount)

            If devGridMaterialiView.IsNewItemRow(iRow) Then
                ' An empty id_sys marks the row as unsaved, so SalvaLegami inserts its movement.
                Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("id_sys"), Nothing)

                Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("id_mat"), rsRead("Id_sys"))
                Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("Codice"), rsRead("codice"))
                Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("Descrizione"), rsRead("descrizione"))
                Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("Annotazioni"), "")

                Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("UM"), rsRead("UM"))

                ' Resetting to 0 before reading means a price that cannot be converted, such as
                ' NULL, stays 0 under Resume Next.
                nPrezzoA = 0
                nPrezzoA = rsRead("PrezzoA")
                nPrezzoV = 0
                nPrezzoV = rsRead("PrezzoV")

                Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("PrezzoA"), nPrezzoA)
                Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("PrezzoV"), nPrezzoV)

                ' Quantità starts equal to Disponibilità, so a row left untouched saves a
                ' zero-quantity movement.
                nDisponibilita = getDisponibilitaMaterialeDeposito(rsRead("Id_sys"), cmbDepositi.EditValue)

                Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("Disponibilità"), nDisponibilita)
                Call Me.devGridMaterialiView.SetRowCellValue(iRow, Me.devGridMaterialiView.Columns("Quantità"), nDisponibilita)

                Call Me.devGridMaterialiView.UpdateCurrentRow()
                Call Me.devGridMaterialiView.RefreshData()
            End If

        Loop
        rsRead.Close()
        rs.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes the focused line's movement from the database at once, without waiting for a save,
    ''' then refreshes the material total and removes the grid row.
    ''' </summary>
    Private Sub barElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barElimina.ItemClick
        Dim rigaSelezionata As Integer

        rigaSelezionata = Me.devGridMaterialiView.FocusedRowHandle
        ' A negative handle means no data row is focused.
        If rigaSelezionata < 0 Then
            Exit Sub
        End If

        If Not GetAutorizzazioneUtente("D00") Then Exit Sub

        If MsgBox("Attenzione, vuoi eliminare la riga selezionata?", vbQuestion + vbYesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' An unsaved row has an empty id_sys, which Val turns into 0 in the delete.
        Call deleteRowItem(Me.devGridMaterialiView.GetRowCellValue(rigaSelezionata, "id_sys").ToString)
        Call AggiornaQntMateriale(CInt(Me.devGridMaterialiView.GetRowCellValue(rigaSelezionata, "id_mat").ToString))

        Call Me.devGridMaterialiView.DeleteRow(rigaSelezionata)

    End Sub

    ''' <summary>
    ''' Deletes one movement by id on a connection of its own; returns False after showing the error
    ''' text, True otherwise.
    ''' </summary>
    Public Function deleteRowItem(sIdRow As String) As Boolean
        Dim rs1 As New MySqlConnection
        Dim rs1_cmd As New MySqlCommand

        rs1.ConnectionString = m_ConnectionString
        rs1.Open()

        rs1_cmd.Connection = rs1
        rs1_cmd.CommandText = "DELETE  FROM materiali_documenti_item WHERE id_sys=" & Val(sIdRow)

        ' Both the command and the connection are disposed on either path.
        Try
            rs1_cmd.ExecuteNonQuery()
        Catch
            MsgBox(Err.Description)
            rs1_cmd.Dispose()
            rs1.Dispose()
            Return False
        End Try
        rs1_cmd.Dispose()
        rs1.Dispose()
        rs1 = Nothing

        Return True

    End Function


    ''' <summary>
    ''' Only a valid date updates the year, which also decides the year used for a new document
    ''' number.
    ''' </summary>
    Private Sub txtData_Validated(sender As Object, e As EventArgs) Handles txtData.Validated
        If IsDate(txtData.Text) Then txtAnno.Text = Year(txtData.Text)
    End Sub

    ''' <summary>
    ''' Once rows exist the depot is locked, because each row's availability was computed for the
    ''' depot selected when it was added.
    ''' </summary>
    Private Sub cmbDepositi_CloseUp(sender As Object, e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles cmbDepositi.CloseUp
        If devGridMaterialiView.RowCount > 0 Then
            MsgBox("Attenzione, impossibile cambiare il deposito!", vbExclamation)
            e.AcceptValue = False
        End If
    End Sub

End Class
