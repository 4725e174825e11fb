' Edits one warehouse document, either a receipt ("C") or an issue of materials, as a header row
' in materiali_documenti plus one movement row per material in materiali_documenti_item, shown in
' a DevExpress grid bound to a DataTable. On load the form clears itself, then fills the header
' and rows from an existing document when m_ID_Select is positive, and from a supplier order when
' m_ID_Ordine_Fornitore is positive. Salva writes the header first and puts its id in txtId_sys,
' then SalvaLegami writes each grid row through SalvaMovimentiArticoli, which recomputes the
' material's stock by summing all its movement quantities. m_TIPO chooses the supplier or customer
' tables, the price column, the tab_rif tag (CARMAG or SCAMAG) and the report, so callers set the
' public fields before the form loads.
Imports DevExpress.XtraGrid.Views.Base

Public Class frmMagazzinoCaricoScarico
    ''' <summary>
    ''' Document type. Branches test for "C" as a receipt and treat other values as an issue, while
    ''' SalvaLegami tests for "S"; it is also saved as the header's Tipo, which CompilaCarico and
    ''' CompilaScarico filter on ('C' and 'S').
    ''' </summary>
    Public m_TIPO As String = ""
    ''' <summary>
    ''' Id of the document to open on load; 0 leaves the form empty for a new document.
    ''' </summary>
    Public m_ID_Select As Long = 0
    ''' <summary>
    ''' When positive, Load prefills the form from this supplier order, after any document load.
    ''' </summary>
    Public m_ID_Ordine_Fornitore As Long = 0
    ''' <summary>
    ''' Alt+F12 calls the report with the first flag True, while the print button and the post-save
    ''' prompt pass False; F2 saves like the Save button.
    ''' </summary>
    Private Sub frmMagazzinoCaricoScarico_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.Alt = True And e.KeyCode = Keys.F12 Then
            If m_TIPO = "C" Then
                ' Val of an empty id gives 0, so on an unsaved document the report is asked for id
                ' 0.
                ReportCaricoMagazzino(Val(txtId_sys.Text), True, False, False)
            Else
                ReportScaricoMagazzino(Val(txtId_sys.Text), True, False, False)
            End If

        End If

        If e.KeyCode = Keys.F2 Then Salva()

    End Sub

    ''' <summary>
    ''' Enter is turned into Tab so it moves focus to the next field; setting Handled keeps the
    ''' Enter character from reaching the control.
    ''' </summary>
    Private Sub frmMagazzinoCaricoScarico_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub frmMagazzinoCaricoScarico_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Must run first: it creates the grid's DataTable, and every fill method below sets cells
        ' by column name, which only exists once the DataSource is bound.
        PulisciForm()
        ' Only depots with flag 'A' are offered.
        CompilaCombo(cmbDepositi, "materiali_depositi", "id_sys", "descrizione", "WHERE flag='A'", False, "")

        ' After PulisciForm the id box is empty, so any positive id differs from it. With
        ' m_ID_Select = 15, "15" <> "" and the document is loaded.
        If m_ID_Select.ToString <> txtId_sys.Text And m_ID_Select > 0 Then
            ' The id goes into the text box first because CompilaCarico and CompilaScarico read it
            ' from there.
            txtId_sys.Text = m_ID_Select
            If m_TIPO = "C" Then
                CompilaCarico()
            Else
                CompilaScarico()
            End If
        End If

        ' Order rows get no id_sys, so Salva inserts them as new movements in the new document.
        If m_ID_Ordine_Fornitore > 0 Then CompilaDatiOrdineFornitore(m_ID_Ordine_Fornitore)
    End Sub

    ''' <summary>
    ''' Builds a new empty DataTable on every call, so the grid loses its rows. The column names,
    ''' including the accented "Disponibilità" and "Quantità", must match the strings used by the
    ''' fill, save and total methods. id_sys holds the movement row id (empty for unsaved rows) and
    ''' id_mat the material id. Both are hidden, and the looked-up columns are read-only.
    ''' </summary>
    Private Sub CreaStrutturaDatatableListaMateriali()
        Dim dtMateriali As DataTable = New DataTable

        dtMateriali.Columns.Add("id_sys", Type.GetType("System.Int32"))
        dtMateriali.Columns.Add("id_mat", Type.GetType("System.Int32"))
        dtMateriali.Columns.Add("Codice", Type.GetType("System.String"))
        dtMateriali.Columns.Add("Descrizione", Type.GetType("System.String"))
        dtMateriali.Columns.Add("Annotazioni", Type.GetType("System.String"))
        dtMateriali.Columns.Add("UM", Type.GetType("System.String"))
        dtMateriali.Columns.Add("PrezzoA", Type.GetType("System.Decimal"))
        dtMateriali.Columns.Add("PrezzoV", Type.GetType("System.Decimal"))
        dtMateriali.Columns.Add("Disponibilità", Type.GetType("System.Decimal"))
        dtMateriali.Columns.Add("Quantità", Type.GetType("System.Decimal"))

        devGridMateriali.DataSource = dtMateriali

        devGridMaterialiView.Columns("id_sys").Visible = False
        devGridMaterialiView.Columns("id_mat").Visible = False
        devGridMaterialiView.Columns("Codice").OptionsColumn.AllowEdit = False
        devGridMaterialiView.Columns("Descrizione").OptionsColumn.AllowEdit = False
        devGridMaterialiView.Columns("UM").OptionsColumn.AllowEdit = False
        devGridMaterialiView.Columns("Disponibilità").OptionsColumn.AllowEdit = False
    End Sub

    Private Sub btnNuovo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        ' Answering No keeps everything as it is.
        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        PulisciForm()
    End Sub

    ''' <summary>
    ''' Resets the header to a new, unsaved document. Clearing txtId_sys makes the next Salva insert
    ''' instead of update, and clearing the Tags drops the ids that Salva writes.
    ''' </summary>
    Private Sub PulisciForm()
        txtId_sys.Text = String.Empty
        txtAnno.Text = String.Empty
        txtData.Text = String.Empty
        txtNumero.Text = String.Empty
        txtCausale.Tag = String.Empty
        txtCausale.Text = String.Empty
        txtCausaleDescrizione.Text = String.Empty
        cmbDepositi.ItemIndex = 0
        txtDestinatario.Tag = String.Empty
        txtDestinatario.Text = String.Empty
        txtDestinatarioDescrizione.Text = String.Empty
        txtNote.Text = String.Empty
        txtRiferimentoData.Text = String.Empty
        txtRiferimentoDocumento.Text = String.Empty
        ' Totals use a comma decimal text until CalcolaTotali rewrites them in the current
        ' culture's format.
        txtTotaleQnt.Text = "0,00"
        txtTotaleImporto.Text = "0,00"

        ' Year and date default to today; txtData_Validated keeps the year following later date
        ' edits.
        txtAnno.Text = Today.Year
        txtData.Text = Today

        ' Replaces the grid's data, so no rows from an earlier document survive.
        CreaStrutturaDatatableListaMateriali()
        txtCausale.Focus()
    End Sub

    Private Sub btnSalva_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub

    ''' <summary>
    ''' Saves the whole document: it checks the required fields, numbers new documents, inserts or
    ''' updates the header, writes the rows through SalvaLegami and offers to print. Any runtime
    ''' error after On Error jumps to err_init, which restores the cursor and shows the message.
    ''' </summary>
    Private Sub Salva()
        Dim objSqlDB As New clsSqlDB
        Dim objSqlDBItem As New clsSqlDB
        Dim sSQL_Item As String = String.Empty
        Dim sSQL_Header As String = String.Empty

        On Error GoTo err_init

        ' Commits a cell still being edited, so a quantity typed without leaving the cell is
        ' counted in the checks and in the rows written.
        devGridMaterialiView.CloseEditor()
        devGridMaterialiView.UpdateCurrentRow()

        ' Checks the visible text, but the header stores txtCausale.Tag, which only the lookup and
        ' the picker set.
        If txtCausale.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Causale' è vuoto.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If txtDestinatario.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Destinatario' è vuoto.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' A depot value of 0 is refused; CompilaDatiOrdineFornitore sets 0 to force a choice.
        If cmbDepositi.EditValue = 0 Then
            MsgBox("Attenzione, il campo 'Deposito' è vuoto.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If devGridMaterialiView.RowCount = 0 Then
            MsgBox("Attenzione, non ci sono Materali selezionati.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' Only a document without a number gets one from getProgressivoTabella, given the year,
        ' table and column. A re-saved document keeps its number.
        If txtNumero.Text = vbNullString Then txtNumero.Text = getProgressivoTabella(txtAnno.Text, "materiali_documenti", "numero")

        objSqlDB.MySqlConnection = connDB
        objSqlDB.sqlTable = "materiali_documenti"

        ' Each field is passed with a type tag (Numerico, DataOra, Testo) that clsSqlDB uses when
        ' building the statement.
        objSqlDB.sqlSetField("Anno", txtAnno.Text, clsSqlDB.sqlTipoDati.Numerico)
        objSqlDB.sqlSetField("Numero", txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
        objSqlDB.sqlSetField("Data", txtData.Text, clsSqlDB.sqlTipoDati.DataOra)
        objSqlDB.sqlSetField("id_cau", txtCausale.Tag, clsSqlDB.sqlTipoDati.Numerico)
        objSqlDB.sqlSetField("id_dep", cmbDepositi.EditValue, clsSqlDB.sqlTipoDati.Numerico)
        objSqlDB.sqlSetField("id_des", txtDestinatario.Tag, clsSqlDB.sqlTipoDati.Numerico)
        objSqlDB.sqlSetField("riferimento_data", txtRiferimentoData.Text, clsSqlDB.sqlTipoDati.DataOra)
        objSqlDB.sqlSetField("riferimento", txtRiferimentoDocumento.Text, clsSqlDB.sqlTipoDati.Testo)
        objSqlDB.sqlSetField("Note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
        objSqlDB.sqlSetField("Tipo", m_TIPO, clsSqlDB.sqlTipoDati.Testo)
        objSqlDB.sqlSetField("id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)
        objSqlDB.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)

        ' An empty id means a new header is inserted; otherwise the header with that Id_sys is
        ' updated.
        If txtId_sys.Text = vbNullString Then
            objSqlDB.sqlInsert()
        Else
            objSqlDB.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            objSqlDB.sqlUpdate()
        End If

        ' When the header write fails, no movement row is written.
        If objSqlDB.sqlErrorNumber <> 0 Then
            Cursor = Cursors.Default
            MsgBox(objSqlDB.sqlErrorDescription, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        Else
            ' SalvaLegami reads the header id from txtId_sys for each row's Id_rif, so it must
            ' hold sqlID before the rows are saved.
            txtId_sys.Text = objSqlDB.sqlID
            objSqlDB = Nothing

            ' A False result stops before the success prompt, leaving the rows written so far in
            ' the database.
            If SalvaLegami() = False Then
                Cursor = Cursors.Default
                Exit Sub
            End If

            ' The prompt shows the number and date just saved; Yes prints the report for the
            ' document type.
            If MsgBox("Salvataggio effettuato con successo. " & vbNewLine & vbNewLine & "Stampare il Documento N° " & txtNumero.Text & " del " & txtData.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If m_TIPO = "C" Then
                    ReportCaricoMagazzino(Val(txtId_sys.Text), False, False, False)
                Else
                    ReportScaricoMagazzino(Val(txtId_sys.Text), False, False, False)
                End If
            End If

            Cursor = Cursors.Default
        End If
        Exit Sub
err_init:
        Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Writes every grid row as a movement of the document in txtId_sys and returns True only when
    ''' all rows are written; each Exit Function path returns the default False. Each row sends its
    ''' id_sys as id_grid, so a saved row is updated and a new one inserted. The returned id goes
    ''' back into the row, so saving twice updates instead of duplicating: a new row with empty
    ''' id_sys becomes 0, is inserted as, say, 42, gets 42 in its cell, and the next save updates
    ''' row 42.
    ''' </summary>
    Private Function SalvaLegami() As Boolean
        Dim nRows As Integer = 0
        Dim objSqlDBItem As New clsSqlDB
        Dim sSQL_ItemID As String = String.Empty

        On Error GoTo err_init

        devGridMaterialiView.CloseEditor()
        devGridMaterialiView.UpdateCurrentRow()

        For nRows = 0 To devGridMaterialiView.RowCount - 1
            objSqlDBItem = New clsSqlDB

            ' An empty id_sys cell gives Val 0, so the row is inserted.
            sSQL_ItemID = Val(devGridMaterialiView.GetRowCellValue(nRows, "id_sys").ToString)

            ' An issue is written with the selling price PrezzoV and tag SCAMAG; a receipt with
            ' the purchase price PrezzoA and tag CARMAG. The reload queries select rows by the
            ' same tags.
            If m_TIPO = "S" Then
                sSQL_ItemID = SalvaMovimentiArticoli("S", cmbDepositi.EditValue, txtData.Text, Val(txtId_sys.Text), "SCAMAG", Val(devGridMaterialiView.GetRowCellValue(nRows, "id_mat").ToString), devGridMaterialiView.GetRowCellValue(nRows, "Annotazioni").ToString, txtDestinatarioDescrizione.Text, CDec(devGridMaterialiView.GetRowCellValue(nRows, "PrezzoV").ToString), CDec(devGridMaterialiView.GetRowCellValue(nRows, "Quantità").ToString), sSQL_ItemID)
            Else
                sSQL_ItemID = SalvaMovimentiArticoli("C", cmbDepositi.EditValue, txtData.Text, Val(txtId_sys.Text), "CARMAG", Val(devGridMaterialiView.GetRowCellValue(nRows, "id_mat").ToString), devGridMaterialiView.GetRowCellValue(nRows, "Annotazioni").ToString, txtDestinatarioDescrizione.Text, CDec(devGridMaterialiView.GetRowCellValue(nRows, "PrezzoA").ToString), CDec(devGridMaterialiView.GetRowCellValue(nRows, "Quantità").ToString), sSQL_ItemID)
            End If

            ' A failed write of a material row returns 0 after showing its error; the row keeps its
            ' id and the save stops.
            If Val(sSQL_ItemID) = 0 And Val(devGridMaterialiView.GetRowCellValue(nRows, "id_mat").ToString) <> 0 Then Exit Function

            ' Storing the new movement id in the row is what makes the next save update it.
            devGridMaterialiView.SetRowCellValue(nRows, "id_sys", sSQL_ItemID)
            devGridMaterialiView.UpdateCurrentRow()
            devGridMaterialiView.RefreshData()

            If objSqlDBItem.sqlErrorNumber <> 0 Then
                MsgBox(objSqlDBItem.sqlErrorDescription, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                Exit Function
            End If

        Next
        Return True
err_init:
        ' Rows before this one stay saved, the rest are not, and Salva reports no success.
        MsgBox("Attenzione, salvataggio interrotto alla riga " & nRows + 1 & ": " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
    End Function

    ''' <summary>
    ''' Writes one movement row for a material and returns its id, or 0 when nothing was written or
    ''' the write reported an error. Rows with id_mat 0 are skipped. The quantity's sign is set from
    ''' the type, and id_grid 0 inserts while any other value updates the row with that id_sys. The
    ''' material's stock is then recomputed.
    ''' </summary>
    Public Function SalvaMovimentiArticoli(sTipo As String, id_dep As Long, sData As Date, id_rif As Long, tab_rif As String, id_mat As Long, sNote As String, sDestinatario As String, nPrezzo As Decimal, nQuantita As Decimal, Optional id_grid As Long = 0) As Long
        Dim objSqlSynk As New clsSqlDB
        Dim id_Row As Long = 0

        ' SalvaLegami treats a 0 result as a failure only when id_mat is not 0, so rows without a
        ' material are passed over rather than stopping the save.
        If id_mat = 0 Then
            SalvaMovimentiArticoli = 0
            Exit Function
        End If

        ' Issues are stored negative and receipts positive, whatever sign was typed, so a plain
        ' sum of quantities gives stock: an issue of 5 becomes -5, a receipt of -3 becomes 3, and
        ' 0 stays 0.
        If sTipo = "S" Then If nQuantita > 0 Then nQuantita = nQuantita * -1
        If sTipo = "C" Then If nQuantita < 0 Then nQuantita = nQuantita * -1

        objSqlSynk = New clsSqlDB
        objSqlSynk.MySqlConnection = connDB
        objSqlSynk.sqlTable = "materiali_documenti_item"
        objSqlSynk.sqlSetField("id_dep", id_dep, clsSqlDB.sqlTipoDati.Numerico)
        objSqlSynk.sqlSetField("data", sData, clsSqlDB.sqlTipoDati.DataOra)
        objSqlSynk.sqlSetField("Id_rif", id_rif, clsSqlDB.sqlTipoDati.Numerico)
        objSqlSynk.sqlSetField("id_mat", id_mat, clsSqlDB.sqlTipoDati.Numerico)
        objSqlSynk.sqlSetField("Note", sNote, clsSqlDB.sqlTipoDati.Testo)
        objSqlSynk.sqlSetField("Destinatario", sDestinatario, clsSqlDB.sqlTipoDati.Testo)
        objSqlSynk.sqlSetField("prezzo", nPrezzo, clsSqlDB.sqlTipoDati.Numerico)
        objSqlSynk.sqlSetField("tipo", sTipo, clsSqlDB.sqlTipoDati.Testo)
        objSqlSynk.sqlSetField("tab_rif", tab_rif, clsSqlDB.sqlTipoDati.Testo)
        objSqlSynk.sqlSetField("quantita", nQuantita, clsSqlDB.sqlTipoDati.Numerico)
        objSqlSynk.sqlSetField("id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)

        If id_grid = 0 Then
            objSqlSynk.sqlInsert()
        Else
            objSqlSynk.sqlSetWhere("id_sys", id_grid, clsSqlDB.sqlTipoDati.Testo)
            objSqlSynk.sqlUpdate()
        End If

        ' The id is read before the error check; on an error the function returns 0 instead.
        id_Row = objSqlSynk.sqlID

        ' Stock is recomputed even when the write reported an error.
        AggiornaQntMateriale(id_mat)

        If objSqlSynk.sqlErrorNumber <> 0 Then
            MsgBox(objSqlSynk.sqlErrorDescription, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            SalvaMovimentiArticoli = 0
        Else
            SalvaMovimentiArticoli = id_Row
        End If

    End Function

    ''' <summary>
    ''' Sets a material's stock to the sum of all its movement quantities and returns it. For rows
    ''' +10, -4 and +2 the sum is 8, and materiali.quantita becomes 8. A material with no movements
    ''' gives a NULL sum, which is stored as 0.
    ''' </summary>
    Public Function AggiornaQntMateriale(id_mat As Integer) As Decimal
        Dim objCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim objDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim nQnt As Decimal = Nothing

        objCommand.Connection = connDB
        ' The sum has no depot or document filter, so it is the total over every depot.
        objCommand.CommandText = "SELECT sum(quantita) as nCount FROM materiali_documenti_item WHERE id_mat='" & id_mat & "'"
        objDataReader = objCommand.ExecuteReader()

        ' An aggregate query returns one row even with no matching movements, so Read has a row to
        ' give.
        objDataReader.Read()
        If objDataReader("nCount") Is DBNull.Value Then
            nQnt = 0
        Else
            nQnt = objDataReader("nCount")
        End If
        ' The reader is closed before the UPDATE because it runs on the shared connDB, which
        ' allows one open reader at a time.
        objDataReader.Close()
        objCommand.Dispose()

        objCommand.ExecuteNonQuery()

        objCommand.Connection = connDB
        ' The decimal is turned into text in the current culture, which may use a comma, while the
        ' SQL literal needs a dot: 12,5 is written as '12.5'.
        objCommand.CommandText = "UPDATE materiali SET quantita='" & Replace(nQnt, ",", ".") & "' WHERE id_sys='" & id_mat & "'"
        objCommand.ExecuteNonQuery()

        AggiornaQntMateriale = nQnt
    End Function

    ''' <summary>
    ''' Loads a receipt header (Tipo 'C') and its supplier name from the id in txtId_sys, then its
    ''' rows. The join with fornitori means a header whose id_des has no supplier row returns
    ''' nothing, and the fields keep their values. It opens and disposes its own connection from
    ''' m_ConnectionString.
    ''' </summary>
    Public Sub CompilaCarico()
        Dim objConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim objCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim objDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim sSQL As String = String.Empty

        objConnection.ConnectionString = m_ConnectionString
        objConnection.Open()

        objCommand.Connection = objConnection
        objCommand.CommandText = "SELECT materiali_documenti.id_sys, materiali_documenti.anno, materiali_documenti.data, materiali_documenti.numero, materiali_documenti.id_cau, materiali_documenti.id_dep, materiali_documenti.id_des, materiali_documenti.Note, fornitori.Ragione, materiali_documenti.riferimento, materiali_documenti.riferimento_data FROM materiali_documenti, fornitori  WHERE materiali_documenti.id_des=fornitori.id_sys AND materiali_documenti.id_sys='" & Val(txtId_sys.Text) & "' AND materiali_documenti.Tipo='C'"
        objDataReader = objCommand.ExecuteReader()

        If objDataReader.Read() Then
            txtId_sys.Text = objDataReader("id_sys")

            txtAnno.Text = objDataReader("anno")
            ' The stored date is shown in the short date format of the current culture.
            txtData.Text = FormatDateTime(objDataReader("data"), DateFormat.ShortDate)
            txtNumero.Text = objDataReader("numero")
            ' The Tag holds the id that Salva writes, and the Text shows the same id.
            txtCausale.Tag = objDataReader("id_cau")
            txtCausale.Text = objDataReader("id_cau")
            ' The causal's Descrizione is looked up by id for the description box.
            getRecord("materiali_documenti_causali", "id_sys", txtCausale.Tag, "Descrizione", txtCausaleDescrizione.Text)
            ' The depot must be set before the rows load, because each row's availability is read
            ' for this depot.
            cmbDepositi.EditValue = objDataReader("id_dep").ToString
            txtDestinatario.Tag = objDataReader("id_des")
            txtDestinatario.Text = objDataReader("id_des")
            txtDestinatarioDescrizione.Text = objDataReader("Ragione")
            ' A document saved with no reference date has NULL there and keeps the field empty.
            If Not IsDBNull(objDataReader("riferimento_data")) Then txtRiferimentoData.Text = FormatDateTime(CDate(objDataReader("riferimento_data").ToString), DateFormat.GeneralDate)
            txtRiferimentoDocumento.Text = objDataReader("riferimento")
            txtNote.Text = objDataReader("Note")

        End If
        objDataReader.Close()
        objCommand.Dispose()
        objConnection.Dispose()

        ' Rows are added to the grid that PulisciForm emptied during Load.
        CompilaLegamiCarico()
        txtAnno.Focus()
    End Sub

    ''' <summary>
    ''' Adds one grid row per CARMAG movement of the current document. PrezzoA comes from the
    ''' movement's saved price and PrezzoV from the material master, then the totals are recomputed.
    ''' </summary>
    Public Sub CompilaLegamiCarico()
        Dim objConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim objCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim objDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim nRowIndex As Integer = 0
        Dim sDescrizione As String = String.Empty
        Dim dDisponibilita As Decimal = Nothing

        objConnection.ConnectionString = m_ConnectionString
        objConnection.Open()

        objCommand.Connection = objConnection
        objCommand.CommandText = "SELECT materiali_documenti_item.id_sys, materiali_documenti_item.id_mat, materiali.Codice,  materiali.Descrizione, materiali.id_um, materiali_documenti_item.quantita,  materiali_documenti_item.prezzo As PrezzoA, materiali.PrezzoV, materiali_documenti_item.Note FROM materiali_documenti_item, materiali WHERE materiali_documenti_item.id_mat=materiali.id_sys AND materiali_documenti_item.Id_rif='" & Val(txtId_sys.Text) & "' AND materiali_documenti_item.Tab_rif='CARMAG'"
        objDataReader = objCommand.ExecuteReader()

        While objDataReader.Read
            devGridMaterialiView.AddNewRow()
            ' The new row's handle is taken at position DataRowCount, the place AddNewRow has just
            ' filled.
            nRowIndex = devGridMaterialiView.GetRowHandle(devGridMaterialiView.DataRowCount)

            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("id_sys"), objDataReader("Id_sys"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("id_mat"), objDataReader("id_mat"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Codice"), objDataReader("Codice"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Descrizione"), objDataReader("Descrizione"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Annotazioni"), objDataReader("Note"))

            ' The unit is stored as an id, so its Descrizione is looked up for each row.
            getRecord("unita_misura", "id_sys", objDataReader("id_um"), "Descrizione", sDescrizione)
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("UM"), sDescrizione)
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("PrezzoA"), objDataReader("PrezzoA"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("PrezzoV"), objDataReader("PrezzoV"))

            dDisponibilita = getDisponibilitaMaterialeDeposito(objDataReader("id_mat"), cmbDepositi.EditValue)
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Disponibilità"), dDisponibilita)
            ' The quantity is shown as stored, so a receipt row is positive.
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Quantità"), objDataReader("quantita"))

            devGridMaterialiView.UpdateCurrentRow()
            devGridMaterialiView.RefreshData()
        End While
        objDataReader.Close()
        objCommand.Dispose()
        objConnection.Dispose()

        CalcolaTotali()
    End Sub

    ''' <summary>
    ''' Same as CompilaCarico for an issue: Tipo 'S', with the recipient's name taken from clienti
    ''' instead of fornitori.
    ''' </summary>
    Public Sub CompilaScarico()
        Dim objConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim objCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim objDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim sSQL As String = String.Empty

        objConnection.ConnectionString = m_ConnectionString
        objConnection.Open()

        objCommand.Connection = objConnection
        objCommand.CommandText = "SELECT materiali_documenti.id_sys, materiali_documenti.anno, materiali_documenti.data, materiali_documenti.numero, materiali_documenti.id_cau, materiali_documenti.id_dep, materiali_documenti.id_des, materiali_documenti.Note, clienti.Ragione, materiali_documenti.riferimento, materiali_documenti.riferimento_data FROM materiali_documenti, clienti  WHERE materiali_documenti.id_des=clienti.id_sys AND materiali_documenti.id_sys='" & Val(txtId_sys.Text) & "' AND materiali_documenti.Tipo='S'"
        objDataReader = objCommand.ExecuteReader()

        If objDataReader.Read() Then
            txtId_sys.Text = objDataReader("id_sys")

            txtAnno.Text = objDataReader("anno")
            txtData.Text = FormatDateTime(objDataReader("data"), DateFormat.ShortDate)
            txtNumero.Text = objDataReader("numero")
            txtCausale.Tag = objDataReader("id_cau")
            txtCausale.Text = objDataReader("id_cau")
            getRecord("materiali_documenti_causali", "id_sys", txtCausale.Tag, "Descrizione", txtCausaleDescrizione.Text)
            cmbDepositi.EditValue = objDataReader("id_dep").ToString
            txtDestinatario.Tag = objDataReader("id_des")
            txtDestinatario.Text = objDataReader("id_des")
            txtDestinatarioDescrizione.Text = objDataReader("Ragione")
            ' A document saved with no reference date has NULL there and keeps the field empty.
            If Not IsDBNull(objDataReader("riferimento_data")) Then txtRiferimentoData.Text = FormatDateTime(CDate(objDataReader("riferimento_data").ToString), DateFormat.GeneralDate)
            txtRiferimentoDocumento.Text = objDataReader("riferimento")
            txtNote.Text = objDataReader("Note")

        End If
        objDataReader.Close()
        objCommand.Dispose()
        objConnection.Dispose()

        CompilaLegamiScarico()
        txtAnno.Focus()
    End Sub

    ''' <summary>
    ''' Same as CompilaLegamiCarico for SCAMAG rows: PrezzoV comes from the movement's saved price
    ''' and PrezzoA from the material master.
    ''' </summary>
    Public Sub CompilaLegamiScarico()
        Dim objConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim objCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim objDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim nRowIndex As Integer = 0
        Dim sDescrizione As String = String.Empty
        Dim dDisponibilita As Decimal = Nothing

        objConnection.ConnectionString = m_ConnectionString
        objConnection.Open()

        objCommand.Connection = objConnection
        objCommand.CommandText = "SELECT materiali_documenti_item.id_sys, materiali_documenti_item.id_mat, materiali.Codice,  materiali.Descrizione, materiali.id_um, materiali_documenti_item.quantita,  materiali_documenti_item.prezzo As PrezzoV, materiali.PrezzoA, materiali_documenti_item.Note FROM materiali_documenti_item, materiali WHERE materiali_documenti_item.id_mat=materiali.id_sys AND materiali_documenti_item.Id_rif='" & Val(txtId_sys.Text) & "' AND materiali_documenti_item.Tab_rif='SCAMAG'"
        objDataReader = objCommand.ExecuteReader()

        While objDataReader.Read
            devGridMaterialiView.AddNewRow()
            nRowIndex = devGridMaterialiView.GetRowHandle(devGridMaterialiView.DataRowCount)

            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("id_sys"), objDataReader("Id_sys"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("id_mat"), objDataReader("id_mat"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Codice"), objDataReader("Codice"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Descrizione"), objDataReader("Descrizione"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Annotazioni"), objDataReader("Note"))

            getRecord("unita_misura", "id_sys", objDataReader("id_um"), "Descrizione", sDescrizione)
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("UM"), sDescrizione)
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("PrezzoA"), objDataReader("PrezzoA"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("PrezzoV"), objDataReader("PrezzoV"))

            dDisponibilita = getDisponibilitaMaterialeDeposito(objDataReader("id_mat"), cmbDepositi.EditValue)
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Disponibilità"), dDisponibilita)
            ' Issue quantities are stored negative and appear negative here; CalcolaTotali uses
            ' their absolute value.
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Quantità"), objDataReader("quantita"))

            devGridMaterialiView.UpdateCurrentRow()
            devGridMaterialiView.RefreshData()
        End While
        objDataReader.Close()
        objCommand.Dispose()
        objConnection.Dispose()

        CalcolaTotali()
    End Sub

    ''' <summary>
    ''' Totals use absolute quantities, so issues count as positive, and the amount uses PrezzoA for
    ''' a receipt and PrezzoV otherwise. An issue with quantities -5 and -3 at PrezzoV 2.00 and 1.50
    ''' gives 8 as total quantity and 5×2.00 + 3×1.50 = 14.50 as amount.
    ''' </summary>
    Public Sub CalcolaTotali()
        Dim nRowIndex As Integer = 0
        Dim nTotQnt As Decimal = 0
        Dim nTotImporto As Decimal = 0

        On Error GoTo err_init

        For nRowIndex = 0 To devGridMaterialiView.RowCount - 1
            nTotQnt = nTotQnt + CDec(Math.Abs(devGridMaterialiView.GetRowCellValue(nRowIndex, "Quantità")))
            If m_TIPO = "C" Then
                nTotImporto = nTotImporto + (CDec(Math.Abs(devGridMaterialiView.GetRowCellValue(nRowIndex, "Quantità"))) * CDec(devGridMaterialiView.GetRowCellValue(nRowIndex, "PrezzoA")))
            Else
                nTotImporto = nTotImporto + (CDec(Math.Abs(devGridMaterialiView.GetRowCellValue(nRowIndex, "Quantità"))) * CDec(devGridMaterialiView.GetRowCellValue(nRowIndex, "PrezzoV")))
            End If

        Next

        ' Both totals are formatted in the current culture with two decimals.
        txtTotaleQnt.Text = FormatNumber(nTotQnt, 2)
        txtTotaleImporto.Text = FormatCurrency(nTotImporto, 2)

        Exit Sub
' Any error, such as an empty cell in a row, ends here with no message and leaves the previous
' totals shown.
err_init:

    End Sub

    ''' <summary>
    ''' Prefills a new receipt from a supplier order. The header gets today's year and date, the
    ''' order's supplier as recipient, and the order's date and number as reference. The grid gets
    ''' one row per ordered material with the order price as PrezzoA and empty id_sys and
    ''' Annotazioni, so Salva inserts them all.
    ''' </summary>
    Public Sub CompilaDatiOrdineFornitore(id_ord As Long)
        Dim objConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim objCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim objDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim nRowIndex As Integer = 0
        Dim nDispo As Decimal = Nothing
        Dim sDescrizione As String = String.Empty

        objConnection.ConnectionString = m_ConnectionString
        objConnection.Open()

        objCommand.Connection = objConnection
        objCommand.CommandText = "SELECT ordini_fornitori.*, fornitori.Ragione FROM ordini_fornitori, fornitori WHERE fornitori.Id_sys=ordini_fornitori.id_for AND ordini_fornitori.Id_sys='" & id_ord & "'"
        objDataReader = objCommand.ExecuteReader()

        If objDataReader.Read() Then
            txtAnno.Text = Today.Year
            txtData.Text = Today.Date
            ' Depot 0 makes Salva refuse the document until a depot is chosen; the availability
            ' below is read with this 0 depot.
            cmbDepositi.EditValue = 0
            txtDestinatario.Tag = objDataReader("id_for")
            txtDestinatario.Text = objDataReader("id_for")
            txtDestinatarioDescrizione.Text = objDataReader("Ragione")
            txtRiferimentoData.Text = FormatDateTime(CDate(objDataReader("data").ToString), DateFormat.GeneralDate)
            ' The reference text starts with a fixed label followed by the order number.
            txtRiferimentoDocumento.Text = "Ordine Fornitore n° " & objDataReader("numero")

        End If
        objDataReader.Close()
        objCommand.Dispose()

        ' A second command on the same connection, used after the first reader is closed.
        objCommand = New MySql.Data.MySqlClient.MySqlCommand
        objCommand.Connection = objConnection
        ' id_ord is a Long, so only a number can reach the query.
        objCommand.CommandText = "SELECT ordini_fornitori_materiali.id_mat,  Materiali.Codice, Materiali.Descrizione, Materiali.id_um, ordini_fornitori_materiali.quantita,  ordini_fornitori_materiali.Prezzo AS PrezzoA, Materiali.PrezzoV FROM Materiali, ordini_fornitori_materiali  WHERE ordini_fornitori_materiali.id_mat=Materiali.id_sys AND ordini_fornitori_materiali.id_ord=" & id_ord
        objDataReader = objCommand.ExecuteReader()

        While objDataReader.Read
            devGridMaterialiView.AddNewRow()
            nRowIndex = devGridMaterialiView.GetRowHandle(devGridMaterialiView.DataRowCount)

            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("id_mat"), objDataReader("id_mat"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Codice"), objDataReader("Codice"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Descrizione"), objDataReader("Descrizione"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Annotazioni"), "")

            getRecord("unita_misura", "id_sys", objDataReader("id_um"), "Descrizione", sDescrizione)
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("UM"), sDescrizione)
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("PrezzoA"), objDataReader("PrezzoA"))
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("PrezzoV"), objDataReader("PrezzoV"))

            nDispo = getDisponibilitaMaterialeDeposito(objDataReader("id_mat"), cmbDepositi.EditValue)
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Disponibilità"), nDispo)
            devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Quantità"), objDataReader("quantita"))

            devGridMaterialiView.UpdateCurrentRow()
            devGridMaterialiView.RefreshData()
        End While
        objDataReader.Close()
        objCommand.Dispose()
        objConnection.Dispose()

        CalcolaTotali()
        txtAnno.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the whole document after a D00 permission check and confirmation: the header goes
    ''' through recordDeactivate, its movement rows are deleted by type and tag, the stock of each
    ''' material in the grid is recomputed, and the form is cleared.
    ''' </summary>
    Private Sub btnElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        Dim objCommand As New MySql.Data.MySqlClient.MySqlCommand
        If Not GetAutorizzazioneUtente("D00") Then Exit Sub
        If MsgBox("Attenzione, eliminare il documento selezionata con il codice=" & txtId_sys.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' The header row is handed to recordDeactivate rather than removed by a DELETE.
        recordDeactivate(connDB, "materiali_documenti", "id_sys", txtId_sys.Text, False)

        objCommand.Connection = connDB
        If m_TIPO = "C" Then
            objCommand.CommandText = "DELETE FROM materiali_documenti_item WHERE materiali_documenti_item.Id_rif=@id_rif AND materiali_documenti_item.tipo='C' AND materiali_documenti_item.tab_rif='CARMAG'"
        Else
            objCommand.CommandText = "DELETE FROM materiali_documenti_item WHERE materiali_documenti_item.Id_rif=@id_rif AND materiali_documenti_item.tipo='S' AND materiali_documenti_item.tab_rif='SCAMAG'"
        End If
        ' The document id is bound as a parameter.
        objCommand.Parameters.AddWithValue("@id_rif", txtId_sys.Text)

        objCommand.ExecuteNonQuery()
        objCommand.Dispose()
        objCommand = Nothing

        ' The stock of each material of the deleted rows is recomputed without them.
        For iRow As Integer = 0 To devGridMaterialiView.RowCount - 1
            AggiornaQntMateriale(CInt(Val(devGridMaterialiView.GetRowCellValue(iRow, "id_mat").ToString)))
        Next

        ' The form is cleared only after the recompute loop, which takes the material ids from the
        ' grid.
        PulisciForm()
    End Sub

    ''' <summary>
    ''' Prints only a saved document, using the report for its type.
    ''' </summary>
    Private Sub btnStampa_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare un documento per poterlo eliminare!.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If m_TIPO = "C" Then
            ReportCaricoMagazzino(Val(txtId_sys.Text), False, False, False)
        Else
            ReportScaricoMagazzino(Val(txtId_sys.Text), False, False, False)
        End If
    End Sub

    ''' <summary>
    ''' A receipt picks its recipient from suppliers and an issue from customers.
    ''' </summary>
    Private Sub btnClienteRicerca_Click(sender As Object, e As EventArgs) Handles btnDestinatarioRicerca.Click
        If m_TIPO = "C" Then
            SceltaFornitore()
        Else
            SceltaCliente()
        End If
        txtNote.Focus()
    End Sub

    ''' <summary>
    ''' Runs only when the user edited the code. A numeric code found in Fornitori (receipt) or
    ''' Clienti (issue) is accepted and copied to the Tag. Any other text opens the picker, and an
    ''' empty box clears the code, Tag and name. Only these paths change the Tag that Salva saves.
    ''' </summary>
    Private Sub txtDestinatario_Leave(sender As Object, e As EventArgs) Handles txtDestinatario.Leave
        If txtDestinatario.IsModified = False Then Exit Sub
        If txtDestinatario.Text <> String.Empty Then
            If m_TIPO = "C" Then
                If IsNumeric(txtDestinatario.Text) Then
                    If getRecord("Fornitori", "id_sys", txtDestinatario.Text, "Ragione", txtDestinatarioDescrizione.Text) = True Then
                        txtDestinatario.Tag = txtDestinatario.Text
                        txtNote.Focus()
                        Exit Sub
                    End If
                End If
                SceltaFornitore()
            Else
                If IsNumeric(txtDestinatario.Text) Then
                    If getRecord("Clienti", "id_sys", txtDestinatario.Text, "Ragione", txtDestinatarioDescrizione.Text) = True Then
                        txtDestinatario.Tag = txtDestinatario.Text
                        txtNote.Focus()
                        Exit Sub
                    End If
                End If
                SceltaCliente()
            End If
        Else
            txtDestinatario.Tag = String.Empty
            txtDestinatario.Text = String.Empty
            txtDestinatarioDescrizione.Text = String.Empty
        End If

        txtNote.Focus()
    End Sub

    ''' <summary>
    ''' Uses the default instance of frmSceltaDati with search type "CLI". Cancelling clears the
    ''' recipient, even one chosen before. Disposing the default instance lets the next use start
    ''' from a new form.
    ''' </summary>
    Private Sub SceltaCliente()
        Dim drSelect As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "CLI"
        frmSceltaDati.m_FilterColumnName = "Ragione"

        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            drSelect = frmSceltaDati.m_DataRowSelect
            txtDestinatario.Tag = drSelect.Item("Id_sys").ToString
            txtDestinatario.Text = drSelect.Item("Id_sys").ToString
            txtDestinatarioDescrizione.Text = drSelect.Item("Ragione").ToString
        Else
            txtDestinatario.Tag = String.Empty
            txtDestinatario.Text = String.Empty
            txtDestinatarioDescrizione.Text = String.Empty
        End If

        frmSceltaDati.Dispose()
    End Sub

    ''' <summary>
    ''' Same as SceltaCliente, with search type "FOR" for suppliers.
    ''' </summary>
    Private Sub SceltaFornitore()
        Dim drSelect As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "FOR"
        frmSceltaDati.m_FilterColumnName = "Ragione"

        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            drSelect = frmSceltaDati.m_DataRowSelect
            txtDestinatario.Tag = drSelect.Item("Id_sys").ToString
            txtDestinatario.Text = drSelect.Item("Id_sys").ToString
            txtDestinatarioDescrizione.Text = drSelect.Item("Ragione").ToString
        Else
            txtDestinatario.Tag = String.Empty
            txtDestinatario.Text = String.Empty
            txtDestinatarioDescrizione.Text = String.Empty
        End If

        frmSceltaDati.Dispose()
    End Sub

    Private Sub devGridListaDDT_MouseClick(sender As Object, e As MouseEventArgs) Handles devGridMateriali.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The row menu opens at the mouse position on a right-click in the grid.
            popMenu.ShowPopup(Windows.Forms.Cursor.Position)
        End If
    End Sub

    Private Sub barAggiungiRiga_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAggiungiRiga.ItemClick
        ' A recipient is needed first, because SelezionaMateriali looks up that supplier's or
        ' customer's own price by the code in txtDestinatario.
        If txtDestinatarioDescrizione.Text = String.Empty Then
            MsgBox("Attenzione, selezionare prima un Destinatario.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        SceltaMateriali()
        CalcolaTotali()
    End Sub

    ''' <summary>
    ''' Uses a new picker instance with checkbox multi-selection; its selection is a list of
    ''' DataRows.
    ''' </summary>
    Private Sub SceltaMateriali()
        Dim objSelezione As New frmSceltaDati
        Dim drSelectMulti As ArrayList = New ArrayList

        objSelezione.m_TipoRicerca = "MAT"
        objSelezione.m_SelectionModeCheckBox = True

        If objSelezione.ShowDialog = Windows.Forms.DialogResult.OK Then
            drSelectMulti = objSelezione.m_DataTableSelect
            SelezionaMateriali(drSelectMulti)
        End If

        objSelezione.Dispose()
    End Sub

    ''' <summary>
    ''' Adds one grid row per selected active material, built from a single query over the selected
    ''' ids: ids 4, 7 and 9 give "AND (Materiali.id_sys='4' OR Materiali.id_sys='7' OR
    ''' Materiali.id_sys='9')". Each row starts with empty id_sys, quantity 1 and the current
    ''' depot's availability. Its prices come from the master, replaced by the recipient's own price
    ''' when that is greater than 0.
    ''' </summary>
    Private Sub SelezionaMateriali(drSelectMulti As ArrayList)
        Dim objCommand As New MySql.Data.MySqlClient.MySqlCommand
        Dim objDataReader As MySql.Data.MySqlClient.MySqlDataReader
        Dim drSelect As DataRow = Nothing
        Dim nRowIndex As Integer = 0
        Dim nPrezzoA As Decimal = Nothing
        Dim nPrezzoV As Decimal = Nothing
        Dim nPrezzoPNF As Decimal = Nothing
        Dim nPrezzoPNC As Decimal = Nothing
        Dim nDispo As Decimal = Nothing

        On Error GoTo err_init

        ' An empty selection leaves before the query, whose closing parenthesis needs at least one
        ' opening clause.
        If drSelectMulti.Count = 0 Then Exit Sub

        objCommand.Connection = connDB
        objCommand.CommandText = "SELECT Materiali.*, unita_misura.Descrizione AS UM FROM Materiali LEFT JOIN unita_misura ON materiali.id_um=unita_misura.id_sys WHERE Materiali.Flag='A'"

        For nRowIndex = 0 To drSelectMulti.Count - 1
            drSelect = drSelectMulti.Item(nRowIndex)

            If nRowIndex = 0 Then
                ' The first column of each selected row is taken as the material id, and Val makes
                ' it a number.
                objCommand.CommandText = objCommand.CommandText & " AND (Materiali.id_sys='" & Val(drSelect.Item(0).ToString) & "'"
            Else
                objCommand.CommandText = objCommand.CommandText & " OR Materiali.id_sys='" & Val(drSelect.Item(0).ToString) & "'"
            End If
        Next

        objCommand.CommandText = objCommand.CommandText & ")"

        objDataReader = objCommand.ExecuteReader()

        While objDataReader.Read
            devGridMaterialiView.AddNewRow()
            nRowIndex = devGridMaterialiView.GetRowHandle(devGridMaterialiView.DataRowCount)

            ' Cells are filled only when the handle is the new-item row that AddNewRow opened.
            If devGridMaterialiView.IsNewItemRow(nRowIndex) Then
                devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("id_sys"), vbNullString)
                devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("id_mat"), objDataReader("Id_sys"))
                devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Codice"), objDataReader("codice"))
                devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Descrizione"), objDataReader("descrizione"))
                devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Annotazioni"), "")
                devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("UM"), objDataReader("UM"))

                nPrezzoA = Nothing
                nPrezzoA = objDataReader("PrezzoA")

                nPrezzoV = Nothing
                nPrezzoV = objDataReader("PrezzoV")

                If m_TIPO = "C" Then
                    ' For a receipt, a supplier price replaces PrezzoA: master 10 with supplier
                    ' price 8 gives 8, and supplier price 0 keeps 10. For an issue, the customer
                    ' price replaces PrezzoV the same way.
                    nPrezzoPNF = getPrezzoMaterialeFornitore(Val(objDataReader("Id_sys").ToString), Val(txtDestinatario.Text))
                    If nPrezzoPNF > 0 Then nPrezzoA = nPrezzoPNF
                Else
                    nPrezzoPNC = getPrezzoMaterialeCliente(Val(objDataReader("Id_sys").ToString), Val(txtDestinatario.Text))
                    If nPrezzoPNC > 0 Then nPrezzoV = nPrezzoPNC
                End If

                devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("PrezzoA"), nPrezzoA)
                devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("PrezzoV"), nPrezzoV)

                nDispo = getDisponibilitaMaterialeDeposito(objDataReader("Id_sys"), cmbDepositi.EditValue)
                devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Disponibilità"), nDispo)

                ' The text "1" is converted by the Decimal column of the DataTable.
                devGridMaterialiView.SetRowCellValue(nRowIndex, devGridMaterialiView.Columns("Quantità"), "1")
                devGridMaterialiView.UpdateCurrentRow()
                devGridMaterialiView.RefreshData()
            End If
        End While
        objDataReader.Close()
        objCommand.Dispose()

        Exit Sub
err_init:
        ' The reader runs on the shared connection, which allows only one open reader.
        If objDataReader IsNot Nothing Then objDataReader.Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Removes the focused row at once, without waiting for Salva, after a D00 permission check and
    ''' confirmation. Its movement is deleted, the material's stock recomputed, then the grid row
    ''' removed and the totals refreshed. A negative handle (no focus or the new-item row) is
    ''' ignored.
    ''' </summary>
    Private Sub barElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barElimina.ItemClick
        Dim nRow As Integer = devGridMaterialiView.FocusedRowHandle

        If nRow < 0 Then Exit Sub
        If Not GetAutorizzazioneUtente("D00") Then Exit Sub

        If MsgBox("Attenzione, vuoi eliminare la riga selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' An unsaved row has an empty id_sys, which becomes 0 in the DELETE, and no movement
        ' matches it.
        deleteRowItem(devGridMaterialiView.GetRowCellValue(nRow, "id_sys").ToString)
        ' The recompute follows the delete so the sum no longer includes this movement.
        AggiornaQntMateriale(devGridMaterialiView.GetRowCellValue(nRow, "id_mat").ToString)

        devGridMaterialiView.DeleteRow(nRow)

        CalcolaTotali()
    End Sub

    Private Sub devGridListaDDTView_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles devGridMaterialiView.CellValueChanged
        ' Totals are recomputed for edits on data rows; the new-item row has a negative handle and
        ' is skipped.
        If e.RowHandle >= 0 Then CalcolaTotali()
    End Sub

    ''' <summary>
    ''' Deletes one movement row by id on its own connection. An execution error is shown and
    ''' returns False; success returns True.
    ''' </summary>
    Public Function deleteRowItem(sIdRow As String) As Boolean
        Dim objConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim objCommand As New MySql.Data.MySqlClient.MySqlCommand

        objConnection.ConnectionString = m_ConnectionString
        objConnection.Open()

        objCommand.Connection = objConnection
        ' Val makes the id numeric before it is joined into the statement.
        objCommand.CommandText = "DELETE  FROM materiali_documenti_item WHERE id_sys=" & Val(sIdRow)

        Try
            objCommand.ExecuteNonQuery()
        Catch
            MsgBox(Err.Description)
            Return False
        End Try

        objCommand.Dispose()
        objConnection.Dispose()
        Return True

    End Function

    Private Sub txtData_Validated(sender As Object, e As EventArgs) Handles txtData.Validated
        ' Keeps the year in step with an edited date; text that is not a date leaves the year
        ' unchanged.
        If IsDate(txtData.Text) Then txtAnno.Text = Year(txtData.Text)
    End Sub

    Private Sub btnCausaleRicerca_Click(sender As Object, e As EventArgs) Handles btnCausaleRicerca.Click
        SceltaCausale()
        cmbDepositi.Focus()
    End Sub

    ''' <summary>
    ''' Picks a causal from the receipt list ("CCA_MAG") or the issue list ("CSC_MAG") through the
    ''' default instance. Cancelling clears the causal code, Tag and description.
    ''' </summary>
    Private Sub SceltaCausale()
        Dim drSelect As DataRow = Nothing

        If m_TIPO = "C" Then
            frmSceltaDati.m_TipoRicerca = "CCA_MAG"
        Else
            frmSceltaDati.m_TipoRicerca = "CSC_MAG"
        End If
        frmSceltaDati.m_FilterColumnName = "Descrizione"

        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            drSelect = frmSceltaDati.m_DataRowSelect
            txtCausale.Tag = drSelect.Item("Id_sys").ToString
            txtCausale.Text = drSelect.Item("Id_sys").ToString
            txtCausaleDescrizione.Text = drSelect.Item("Descrizione").ToString
        Else
            txtCausale.Tag = String.Empty
            txtCausale.Text = String.Empty
            txtCausaleDescrizione.Text = String.Empty
        End If

        frmSceltaDati.Dispose()
    End Sub

    ''' <summary>
    ''' Runs only when the user edited the code. An existing numeric causal is accepted and copied
    ''' to the Tag, any other text opens the picker, and an empty box clears the causal. Focus then
    ''' moves to the depot.
    ''' </summary>
    Private Sub txtCausale_Leave(sender As Object, e As EventArgs) Handles txtCausale.Leave
        If txtCausale.IsModified = False Then Exit Sub
        If txtCausale.Text <> String.Empty Then
            If IsNumeric(txtCausale.Text) Then
                If getRecord("materiali_documenti_causali", "id_sys", txtCausale.Text, "Descrizione", txtCausaleDescrizione.Text) = True Then
                    txtCausale.Tag = txtCausale.Text
                    cmbDepositi.Focus()
                    Exit Sub
                End If
            End If
            SceltaCausale()
        Else
            txtCausale.Tag = String.Empty
            txtCausale.Text = String.Empty
            txtCausaleDescrizione.Text = String.Empty
        End If

        cmbDepositi.Focus()
    End Sub

End Class
