' Edits one row of Normative_Gruppi and the ordered list of active controls that belong to it. The
' txtId_sys text box is the shared state: when it is empty the group is unsaved, Salva inserts
' instead of updating, and most grid actions refuse to run. Compila fills the fields and then
' calls CompilaGridListaControlli, which reloads the grid from Controlli_Normativa. Moving rows up
' or down changes only the in-memory table. The order is stored by Salva as Posizione, or copied
' into Normative_Controlli by AggiornaNormative. Control dialogs are opened modally and the grid
' is reloaded afterwards.
Imports MySql.Data.MySqlClient

Public Class frmTabGruppiNormative
    ''' <summary>
    ''' A caller sets this to a group id before showing the form. Activated loads that group once
    ''' and then sets it back to 0.
    ''' </summary>
    Public m_ID_Select As Long = 0

    Private Sub frmTabGruppiNormative_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus. The reset below stops a later
        ' activation from reloading the record over unsaved edits.
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select

            Compila()

            m_ID_Select = 0
        End If

        txtDescrizione.Focus()
    End Sub

    Private Sub btnNuovo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        ' Clearing txtId_sys is what makes the next Salva insert a new group. Compila also calls
        ' this to clear the fields before it fills them.
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtDescrizione.Text = String.Empty
        txtRevisione.Text = String.Empty
        txtSigla.Text = String.Empty
        txtNoteRevisione.Text = String.Empty

        ' With no data source the grid has zero rows, so the RowCount loops in Salva and
        ' AggiornaNormative do nothing until the grid is reloaded.
        devGridListaControlli.DataSource = Nothing

        txtDescrizione.Focus()
    End Sub

    Private Sub btnSalva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        ' Focus moves off the current editor first, so the values read by Salva are the ones the
        ' user finished typing.
        txtCodice.Focus()
        Salva()
    End Sub
    Private Sub Salva()
        Dim dbSql As New clsSqlDB
        Dim dbSqlControlli As New clsSqlDB

        ' verifica campo nome
        On Error Resume Next

        ' The order is: check Descrizione and Revisione, log a revision change, write the control
        ' positions, insert or update the group, then read the resulting id back. Each check that
        ' fails shows a message and leaves nothing written.
        If Trim(txtDescrizione.Text) = vbNullString Then
            MsgBox("Attenzione, il campo 'Descrizione' non è presente.", vbExclamation)
            txtDescrizione.Focus()
            Exit Sub
        End If

        ' verifica revisione
        If Trim(txtRevisione.Text) = vbNullString Then
            MsgBox("Attenzione, il campo 'Revisione' non è presente.", vbExclamation)
            txtRevisione.Focus()
            Exit Sub
        End If

        ' Aggiornamento cronistoria
        If ControllaRevisione() = True Then
            ' ControllaRevisione is True only for a saved group whose stored revision differs from
            ' the typed one. For example, stored "2" and typed "3" requires notes and logs a
            ' history row for Id_nor equal to the group id. New groups never log history.
            If Trim(txtNoteRevisione.Text) = vbNullString Then
                MsgBox("Attenzione, è stata cambiata la Revisione inserire le Note.", vbExclamation)
                txtNoteRevisione.Focus()
                Exit Sub
            Else
                MsgBox("Attenzione, la revisione è stata cambiata verrà inserita nella Storia di questo Gruppo Normativa.", vbInformation)

                dbSql.MySqlConnection = connDB
                dbSql.sqlTable = "Normative_Gruppi_revisione"
                dbSql.sqlSetField("Id_nor", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                dbSql.sqlSetField("Revisione", txtRevisione.Text, clsSqlDB.sqlTipoDati.Testo)
                dbSql.sqlSetField("Note", txtNoteRevisione.Text, clsSqlDB.sqlTipoDati.Testo)
                ' Today has no time part, so the stored value always has a midnight time.
                dbSql.sqlSetField("data", Today.ToString, clsSqlDB.sqlTipoDati.DataOra)
                dbSql.sqlSetField("Id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)
                dbSql.sqlInsert()
                dbSql = Nothing
            End If
        End If

        ' Aggiornamento Tabella Normative_Gruppi
        dbSql = New clsSqlDB
        dbSql.MySqlConnection = connDB
        dbSql.sqlTable = "Normative_Gruppi"
        dbSql.sqlSetField("Revisione", txtRevisione.Text, clsSqlDB.sqlTipoDati.Testo)
        dbSql.sqlSetField("Descrizione", txtDescrizione.Text, clsSqlDB.sqlTipoDati.Testo)
        dbSql.sqlSetField("Sigla", txtSigla.Text, clsSqlDB.sqlTipoDati.Testo)
        dbSql.sqlSetField("Note_Revisione", txtNoteRevisione.Text, clsSqlDB.sqlTipoDati.Testo)

        ' Positions are written only for a saved group. Posizione is the grid row index, so after
        ' moving the third of three rows up, the rows get 0, 1, 2 in their new display order.
        If txtId_sys.Text <> vbNullString Then
            For i As Integer = 0 To devGridListaControlliView.RowCount - 1
                dbSqlControlli = New clsSqlDB
                dbSqlControlli.MySqlConnection = connDB
                dbSqlControlli.sqlTable = "Controlli_Normativa"
                dbSqlControlli.sqlSetField("Posizione", i, clsSqlDB.sqlTipoDati.Numerico)
                ' The id is read from the data row. PortaSopra and PortaSotto swap every column,
                ' including id_sys, so each id travels with its row and gets its new index.
                dbSqlControlli.sqlSetWhere("Id_sys", devGridListaControlliView.GetDataRow(i).Item("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
                dbSqlControlli.sqlUpdate()

            Next
            dbSqlControlli = Nothing
        End If

        ' An empty id means the group was never saved: insert. Otherwise the same field set is
        ' applied as an update on Id_sys.
        If txtId_sys.Text = vbNullString Then
            dbSql.sqlInsert()
        Else
            dbSql.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            dbSql.sqlUpdate()
        End If

        ' Only the group statement's result is examined. On error the message is shown and the
        ' fields keep what the user typed.
        If dbSql.sqlErrorNumber <> 0 Then
            MsgBox(dbSql.sqlErrorDescription, vbCritical)
            Exit Sub
        End If

        ' Both boxes show dbSql.sqlID, the same way Compila shows Id_sys as the code.
        txtId_sys.Text = dbSql.sqlID
        txtCodice.Text = dbSql.sqlID

        ' Answering No clears the form for a new entry. Yes keeps the saved group loaded.
        If MsgBox("Salvataggio effettuato con successo." & vbNewLine & vbNewLine & "Vuoi rimanere su questa registrazione?", vbQuestion + vbYesNo) = vbNo Then
            btnNuovo_ItemClick(Nothing, Nothing)
        End If
        dbSql = Nothing

    End Sub

    ''' <summary>
    ''' Returns True when the stored group with this Id_sys has a revision other than the one
    ''' typed in txtRevisione, i.e. the revision was changed. Returns False for an unsaved group.
    ''' </summary>
    Private Function ControllaRevisione() As Boolean
        Dim Trovato As Boolean
        Dim cmd As New MySqlCommand
        Dim rd1 As MySqlDataReader

        If Val(txtId_sys.Text) = 0 Then
            ControllaRevisione = False
            Exit Function
        End If

        On Error Resume Next

        cmd.Connection = connDB
        ' The query looks for a row with this id that has the same revision. A hit means the
        ' revision is unchanged, so the result is the opposite of Trovato.
        cmd.CommandText = "SELECT * FROM Normative_Gruppi WHERE Id_sys=" & Val(txtId_sys.Text) & " AND revisione=@revisione"
        cmd.Parameters.AddWithValue("@revisione", txtRevisione.Text)
        rd1 = cmd.ExecuteReader()

        If rd1.Read() Then
            Trovato = True
        Else
            Trovato = False
        End If
        ' The reader runs on the shared connDB. It is closed here because MySQL Connector/NET
        ' allows only one open reader per connection.
        rd1.Close()

        cmd.Dispose()

        ControllaRevisione = Not Trovato
    End Function

    Public Sub Compila()
        Dim cmd As New MySqlCommand
        Dim cmdRd As MySqlDataReader

        On Error Resume Next

        cmd.Connection = connDB
        cmd.CommandText = "SELECT * FROM Normative_Gruppi  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
        cmdRd = cmd.ExecuteReader()

        If cmdRd.Read() Then
            ' The fields, including txtId_sys, are cleared only after a row is found, then
            ' refilled from it. If no row is found, the typed values stay.
            btnNuovo_ItemClick(Nothing, Nothing)

            txtId_sys.Text = cmdRd("Id_sys").ToString
            txtCodice.Text = cmdRd("Id_sys").ToString
            txtDescrizione.Text = cmdRd("Descrizione").ToString
            txtRevisione.Text = cmdRd("Revisione").ToString
            txtSigla.Text = cmdRd("Sigla").ToString
            txtNoteRevisione.Text = cmdRd("Note_Revisione").ToString

        End If

        ' The grid is reloaded even when no row was found, using whatever id is left in txtId_sys.
        CompilaGridListaControlli()

        txtDescrizione.Focus()

        ' The reader on connDB is still open during the grid reload. That works because
        ' CompilaGridListaControlli opens its own connection from m_ConnectionString.
        cmdRd.Close()
        cmd.Dispose()
    End Sub

    Public Sub CompilaGridListaControlli()
        Dim conn As New MySqlConnection
        Dim adapter As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim sql As String = String.Empty
        Dim tipo As String = String.Empty
        Dim descrizione As String = String.Empty
        Dim revisione As String = String.Empty

        Me.Cursor = Cursors.WaitCursor

        conn.ConnectionString = m_ConnectionString
        conn.Open()

        ' Only controls with Flag 'A' are loaded, sorted by posizione and then id_sys. id_sys is
        ' selected twice: once as a hidden key used by Salva and the dialogs, and once as the
        ' visible Codice.
        sql = "SELECT id_sys, id_sys AS Codice, Tipo_Controllo AS Tipo, Descrizione, Revisione FROM Controlli_Normativa WHERE id_grn=" & Val(txtId_sys.Text) & " AND Flag='A' ORDER BY posizione, id_sys"

        adapter = New MySqlDataAdapter(sql, conn)
        adapter.Fill(ds, "Table")
        devGridListaControlli.DataSource = ds.Tables("Table")
        adapter.Dispose()

        ds.Dispose()
        conn.Dispose()

        ' The hidden id and the read-only columns keep the key and the text fields from being
        ' edited in the grid.
        devGridListaControlliView.Columns("id_sys").Visible = False
        devGridListaControlliView.Columns("Codice").OptionsColumn.AllowEdit = False
        devGridListaControlliView.Columns("Tipo").OptionsColumn.AllowEdit = False
        devGridListaControlliView.Columns("Descrizione").OptionsColumn.AllowEdit = False

        ' Revisione is hidden because the loop below appends it to Descrizione.
        devGridListaControlliView.Columns("Revisione").Visible = False

        ' The loop rewrites the display values in the bound table. A Tipo of "D" becomes
        ' "Descrizione" and any other value becomes "Test". "Pressione" with revision 2 becomes
        ' "Pressione (rev.2)". Salva writes back only Posizione, so these text changes never reach
        ' the database.
        For i As Integer = 0 To devGridListaControlliView.RowCount - 1
            descrizione = devGridListaControlliView.GetDataRow(i).Item("Descrizione").ToString
            revisione = devGridListaControlliView.GetDataRow(i).Item("Revisione").ToString

            If devGridListaControlliView.GetDataRow(i).Item("Tipo").ToString = "D" Then
                tipo = "Descrizione"
            Else
                tipo = "Test"
            End If

            devGridListaControlliView.GetDataRow(i).Item("Tipo") = tipo
            devGridListaControlliView.GetDataRow(i).Item("Descrizione") = descrizione & " (rev." & revisione & ")"
        Next

        devGridListaControlliView.BestFitColumns()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        If MsgBox("Attenzione, eliminando il gruppo verranno eliminati anche i controlli associati. Continuare l'operazione?", vbQuestion + vbYesNo) = vbNo Then Exit Sub

        ' Controlli_Normativa rows are deactivated only if deactivating the group returns True.
        If recordDeactivate(connDB, "Normative_Gruppi", "id_sys", txtId_sys.Text, True) = False Then Exit Sub
        recordDeactivate(connDB, "Controlli_Normativa", "Id_grn", txtId_sys.Text, True)

        btnNuovo_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub devGridListaControlli_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles devGridListaControlli.MouseClick
        ' A right click opens the controls popup menu at the screen cursor position.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            popupMenuControlli.ShowPopup(System.Windows.Forms.Cursor.Position)
        End If
    End Sub

    Private Sub devGridListaControlliView_DoubleClick(sender As Object, e As System.EventArgs) Handles devGridListaControlliView.DoubleClick
        SelezionaRiga()
    End Sub

    Private Sub barControlliVisualizza_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barControlliVisualizza.ItemClick
        SelezionaRiga()
    End Sub

    Private Sub SelezionaRiga()
        Dim row As System.Data.DataRow = Nothing

        On Error Resume Next

        ' With no selection, GetSelectedRows returns an empty array. The index error is skipped,
        ' so row stays Nothing and the first row is used instead.
        row = devGridListaControlliView.GetDataRow(devGridListaControlliView.GetSelectedRows(0))

        If row Is Nothing Then
            If devGridListaControlliView.RowCount > 0 Then
                row = devGridListaControlliView.GetDataRow(0)
            End If
        End If

        If row Is Nothing Then
            MsgBox("Attenzione, nessuna riga selezionata!", vbExclamation)
            Exit Sub
        End If

        With frmTabControlliNormative
            ' m_Pos is the focused handle plus one, so the top row passes 1. barControlliAggiungi
            ' passes RowCount instead.
            .m_ID_Select = row("id_sys").ToString
            .m_ID_Grn = txtId_sys.Text
            .m_ID_Nor = 0
            .m_Pos = devGridListaControlliView.FocusedRowHandle + 1
            .lblTitle.Text = "Gruppo: " & txtCodice.Text & " (" & txtDescrizione.Text & ")"

            ' The dialog is modal. After it is disposed, the grid is reloaded from the database,
            ' which discards any up/down moves that were not saved.
            .ShowDialog()
            .Dispose()
        End With

        CompilaGridListaControlli()
    End Sub

    Private Sub barControlliAggiungi_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barControlliAggiungi.ItemClick
        ' A new control needs the group id in m_ID_Grn, so the group must be saved first.
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio della Nuovo Gruppo", vbExclamation)
            Exit Sub
        End If

        With frmTabControlliNormative
            .m_ID_Select = 0
            .m_ID_Grn = txtId_sys.Text
            ' With three rows, m_Pos is 3. After the dialog the grid is reloaded, which drops any
            ' unsaved reordering.
            .m_Pos = devGridListaControlliView.RowCount
            .lblTitle.Text = "Crazione Controllo nel Gruppo: " & txtCodice.Text & " (" & txtDescrizione.Text & ")"

            .ShowDialog()
            .Dispose()
        End With

        CompilaGridListaControlli()
    End Sub

    Private Sub barControlliPortaSopra_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barControlliPortaSopra.ItemClick
        Dim riga As Integer = 0
        Dim tmp As Object
        Dim row1 As System.Data.DataRow
        Dim row0 As System.Data.DataRow

        ' The focused row swaps every value with the row above, and focus follows it. For example,
        ' at row 2, rows 1 and 2 swap and focus moves to 1. Row 0 or no focus (a negative handle)
        ' does nothing. The change stays in memory until Salva or AggiornaNormative.
        riga = devGridListaControlliView.FocusedRowHandle
        If riga > 0 Then
            row1 = devGridListaControlliView.GetDataRow(riga)
            row0 = devGridListaControlliView.GetDataRow(riga - 1)

            ' DataRow items are indexed by the view's column count, so this relies on the view
            ' having one column per table column in the same order.
            For i As Integer = 0 To devGridListaControlliView.Columns.Count - 1

                tmp = row0.Item(i)
                row0.Item(i) = row1.Item(i)
                row1.Item(i) = tmp
            Next
            devGridListaControlliView.FocusedRowHandle = riga - 1
        End If
    End Sub

    Private Sub barControlliPortaSotto_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barControlliPortaSotto.ItemClick
        Dim riga As Integer = 0
        Dim rowCount As Integer = 0
        Dim tmp As Object
        Dim row1 As System.Data.DataRow
        Dim row0 As System.Data.DataRow

        rowCount = devGridListaControlliView.RowCount
        riga = devGridListaControlliView.FocusedRowHandle
        ' Nothing happens with a single row, with no focused row, or when the last row is focused.
        ' For example, with 4 rows and row 1 focused, rows 1 and 2 swap and focus moves to 2.
        If rowCount = 1 Then Exit Sub
        If riga < 0 Then Exit Sub
        If riga = rowCount - 1 Then Exit Sub

        row0 = devGridListaControlliView.GetDataRow(riga)
        row1 = devGridListaControlliView.GetDataRow(riga + 1)

        For i As Integer = 0 To devGridListaControlliView.Columns.Count - 1

            tmp = row1.Item(i)
            row1.Item(i) = row0.Item(i)
            row0.Item(i) = tmp
        Next
        devGridListaControlliView.FocusedRowHandle = riga + 1
    End Sub

    Private Sub barControllElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barControllElimina.ItemClick
        Dim id_del As Long = 0
        Dim codice As String = String.Empty

        On Error Resume Next

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio del Nuovo Gruppo Normative", vbExclamation)
            Exit Sub
        End If

        ' With no selection, the read is skipped under On Error Resume Next. id_del then stays 0
        ' and the message below is shown.
        id_del = devGridListaControlliView.GetRowCellValue(devGridListaControlliView.GetSelectedRows(0), "id_sys")
        codice = devGridListaControlliView.GetRowCellValue(devGridListaControlliView.GetSelectedRows(0), "Codice")
        If id_del = 0 Then
            MsgBox("Attenzione, il controllo selezionato non è presente in Tabella", vbExclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, eliminare il controllo " & codice & " dalla lista associata al Gruppo di Normative corrente ?", vbYesNo + vbQuestion) = vbNo Then Exit Sub
        If MsgBox("Confermando l'eliminazione, il controllo " & codice & " verrà eliminato anche in tutte le Normative appartenenti al gruppo " & txtCodice.Text & ". Procedere comunque all'eliminazione ?", vbYesNo + vbQuestion) = vbNo Then Exit Sub

        ' The Normative_Controlli links for this control are removed, and the grid reloaded, only
        ' if deleting the Controlli_Normativa row returns True.
        If recordDelete(connDB, "Controlli_Normativa", "id_sys", id_del, False) Then
            recordDeleteTemp("Normative_Controlli", "id_con", id_del, False)
            CompilaGridListaControlli()
        End If

    End Sub

    Private Sub barControlliEliminaNormative_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barControlliEliminaNormative.ItemClick
        Dim id_del As Long = 0
        Dim codice As String = String.Empty

        On Error Resume Next

        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio del controllo selezionato al Gruppo Normative", vbExclamation)
            Exit Sub
        End If

        id_del = devGridListaControlliView.GetRowCellValue(devGridListaControlliView.GetSelectedRows(0), "id_sys")
        If id_del = 0 Then
            MsgBox("Attenzione, Id della riga selezionata non presente in Tabella", vbExclamation)
            Exit Sub
        End If

        codice = devGridListaControlliView.GetRowCellValue(devGridListaControlliView.GetSelectedRows(0), "Codice")

        If MsgBox("Attenzione, eliminare il controllo " & codice & " da tutte le Normative ?", vbYesNo + vbQuestion) = vbNo Then Exit Sub

        ' Only the links in Normative_Controlli are removed. The control stays in the group, so
        ' the grid is not reloaded.
        recordDelete(connDB, "Normative_Controlli", "id_con", id_del, False)
    End Sub

    Private Sub AggiornaNormative()
        Dim conn As New MySqlConnection
        Dim sqlCon As New clsSqlDB
        Dim cmd2 As MySqlCommand = New MySqlCommand
        Dim cmd2Rd As MySqlDataReader
        Dim normativa As String
        Dim bolErrore As Boolean = False

        If txtId_sys.Text = vbNullString Then
            MsgBox("Attenzione, selezionare un gruppo valido.", vbExclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, aggiornare i controlli delle normative di questo gruppo selezionato?", vbYesNo + vbQuestion) = vbNo Then Exit Sub

        On Error Resume Next

        ' The reader stays open on connDB for the whole loop. The writes go through this separate
        ' connection so they can run while the reader is open.
        conn.ConnectionString = m_ConnectionString
        conn.Open()

        'Carico le normative nel grnID
        cmd2.Connection = connDB
        ' Normatives whose flag_modifica is '1' are left out and keep their own control lists.
        cmd2.CommandText = "SELECT * FROM Normative WHERE id_ngr=@id_ngr AND flag='A'  AND flag_modifica<>'1'"
        cmd2.Parameters.AddWithValue("@id_ngr", txtId_sys.Text)

        cmd2Rd = cmd2.ExecuteReader()

        'Carico tutti i controlli nella normativa
        While cmd2Rd.Read
            ' For each normative, its Sigla is updated, its links are deleted, and one link is
            ' inserted per grid row with posizione equal to the row index. Two normatives and
            ' three rows give 2 updates, 2 deletes and 6 inserts. The order shown in the grid is
            ' copied even if it was never saved with Salva.
            normativa = cmd2Rd("Id_sys").ToString

            ' Tabella Normative
            sqlCon = New clsSqlDB
            sqlCon.MySqlConnection = conn
            sqlCon.sqlTable = "Normative"
            sqlCon.sqlSetField("Sigla", txtSigla.Text, clsSqlDB.sqlTipoDati.Testo)
            sqlCon.sqlSetWhere("id_sys", normativa, clsSqlDB.sqlTipoDati.Numerico)
            ' A failure sets bolErrore, and the loop goes on with the remaining normatives.
            If Not sqlCon.sqlUpdate() Then bolErrore = True
            sqlCon = Nothing

            ' Tabella Normative_controlli
            If Not recordDelete(conn, "Normative_Controlli", "id_nor", normativa, False) Then bolErrore = True

            For i As Integer = 0 To devGridListaControlliView.RowCount - 1
                sqlCon = New clsSqlDB
                sqlCon.MySqlConnection = conn
                sqlCon.sqlTable = "Normative_Controlli"

                sqlCon.sqlSetField("id_nor", normativa, clsSqlDB.sqlTipoDati.Numerico)
                sqlCon.sqlSetField("id_con", devGridListaControlliView.GetDataRow(i).Item("id_sys").ToString, clsSqlDB.sqlTipoDati.Testo)
                sqlCon.sqlSetField("posizione", i, clsSqlDB.sqlTipoDati.Numerico)
                If Not sqlCon.sqlInsert() Then bolErrore = True
                sqlCon = Nothing
            Next
        End While
        cmd2Rd.Close()
        cmd2.Dispose()

        conn.Close()
        conn.Dispose()

        ' A failed update, delete or insert has shown its own error and is reported here too.
        If bolErrore Then
            MsgBox("Attenzione, aggiornamento dei controlli normative non riuscito.", vbCritical)
        Else
            MsgBox("Attenzione, controlli normative aggiornate correttamente.", vbExclamation)
        End If
    End Sub

    Private Sub btnPortaSopra_Click(sender As System.Object, e As System.EventArgs) Handles btnPortaSopra.Click
        ' The bar handlers do not read their arguments, so passing Nothing is enough.
        barControlliPortaSopra_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub btnPortaSotto_Click(sender As System.Object, e As System.EventArgs) Handles btnPortaSotto.Click
        barControlliPortaSotto_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub btnAggiornaNormative_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiornaNormative.ItemClick
        AggiornaNormative()
    End Sub

    Private Sub btnStampa_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaScheda.ItemClick
        ' Both reports need a group id, so an unsaved group is refused.
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare o salvare un Gruppo Normativa.", vbExclamation)
            Exit Sub
        End If

        ReportGruppiNormative(txtId_sys.Text, False)
    End Sub

    Private Sub btnStampaRevisioni_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaRevisioni.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare o salvare un Gruppo Normativa.", vbExclamation)
            Exit Sub
        End If

        ReportGruppiNormativeRevisioni(txtId_sys.Text, False)
    End Sub

End Class
