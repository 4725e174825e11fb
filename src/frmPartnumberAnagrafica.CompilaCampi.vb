' Loads one part-number record from MySQL into the form and shows the customers linked to it with
' their list prices. For the focused customer link, it also shows the linked normative rows, and
' it keeps foreign-key lookups and grid edits in step with the database. Compila reads the record
' over the shared connDB and then calls the two grid loaders, which each open their own connection
' from m_ConnectionString. Lookup text boxes keep the stored id in Tag and show it in Text only
' after getRecord resolves it; on Leave, a typed code is resolved the same way or the matching
' search is opened. The normative grid is keyed by the id_sys of the selected customer-link row,
' so it must be reloaded whenever that row or the customer grid changes, and deleting a customer
' link also removes the normative rows with that id_pac.
Imports MySql.Data.MySqlClient

Partial Public Class frmPartnumberAnagrafica
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads the Partnumber row whose Id_sys is in txtId_sys into every field, then refreshes both
    ''' grids even when no row was found, so the grids follow whatever id is in txtId_sys.
    ''' </summary>
    Public Sub Compila()
        Dim sqlCmd As New MySqlCommand
        Dim sqlRd As MySqlDataReader

        ' With Resume Next active a failing statement doesn't raise, and Err is checked only once,
        ' right after Read. A failed command or read shows the message and leaves, while later
        ' errors in the field mapping (for example CDate or CBool on a null column) just skip that
        ' assignment and carry on.
        On Error Resume Next
        sqlCmd.Connection = connDB
        ' Val turns the text into a number, so empty or non-numeric text gives 0 and "12abc" gives
        ' 12.
        sqlCmd.CommandText = "SELECT * FROM Partnumber  WHERE Id_sys=" & Val(txtId_sys.Text)
        sqlRd = sqlCmd.ExecuteReader()
        Dim bTrovato As Boolean = sqlRd.Read()
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            If sqlRd IsNot Nothing Then sqlRd.Close()
            sqlCmd.Dispose()
            Exit Sub
        End If
        If bTrovato Then


            ' Pulisci runs before the fields are filled; txtId_sys is written back from the row on
            ' the next line, so the id is kept whatever Pulisci does to it.
            Pulisci()

            txtId_sys.Text = sqlRd.Item("Id_sys").ToString
            ' txtCodice shows the numeric Id_sys, while the part number itself comes from the
            ' Codice column.
            txtCodice.Text = sqlRd.Item("Id_sys").ToString
            txtPartNumber.Text = sqlRd.Item("Codice").ToString
            txtRevisione.Text = sqlRd.Item("Revisione").ToString
            txtDescrizione.Text = sqlRd.Item("Descrizione").ToString
            txtDataCreazione.Text = FormatDateTime(CDate(sqlRd.Item("Data_Creazione")), DateFormat.ShortDate)

            ' Tag keeps the stored foreign key, and Text shows it only when getRecord finds that
            ' id in the lookup table, so an id that no longer resolves stays in Tag but is not
            ' shown. The same pattern repeats for each lookup below.
            txtCatPartNumber.Tag = sqlRd.Item("Id_Ctp").ToString()
            If getRecord("categorie_partnumber", "id_sys", txtCatPartNumber.Tag, "Descrizione", txtCatPartNumberDescrizione.Text) Then
                txtCatPartNumber.Text = sqlRd.Item("Id_Ctp").ToString()
            End If

            txtUmt.Tag = sqlRd.Item("Id_Umt").ToString()
            If getRecord("unita_misura", "id_sys", txtUmt.Tag, "Descrizione", txtUmtDescrizione.Text) Then
                txtUmt.Text = sqlRd.Item("Id_Umt").ToString()
            End If

            txtUmg.Tag = sqlRd.Item("Id_Umg").ToString()
            If getRecord("unita_misura", "id_sys", txtUmg.Tag, "Descrizione", txtUmgDescrizione.Text) Then
                txtUmg.Text = sqlRd.Item("Id_Umg").ToString()
            End If

            txtUdmDimensione_A.Text = sqlRd.Item("Dimensione_UmA").ToString
            txtUdmCodice_A.Tag = sqlRd.Item("Id_UmA").ToString()
            ' Unlike the other lookups, the three dimension unit boxes clear Text first, so an
            ' unresolved id leaves them empty rather than holding an earlier value.
            txtUdmCodice_A.Text = String.Empty
            If getRecord("unita_misura", "id_sys", txtUdmCodice_A.Tag, "Descrizione", txtUdmDescrizione_A.Text) Then
                txtUdmCodice_A.Text = sqlRd.Item("Id_UmA").ToString()
            End If

            txtUdmDimensione_B.Text = sqlRd.Item("Dimensione_UmB").ToString
            txtUdmCodice_B.Tag = sqlRd.Item("Id_UmB").ToString()
            txtUdmCodice_B.Text = String.Empty
            If getRecord("unita_misura", "id_sys", txtUdmCodice_B.Tag, "Descrizione", txtUdmDescrizione_B.Text) Then
                txtUdmCodice_B.Text = sqlRd.Item("Id_UmB").ToString()
            End If

            txtUdmDimensione_C.Text = sqlRd.Item("Dimensione_UmC").ToString
            txtUdmCodice_C.Tag = sqlRd.Item("Id_UmC").ToString()
            txtUdmCodice_C.Text = String.Empty
            If getRecord("unita_misura", "id_sys", txtUdmCodice_C.Tag, "Descrizione", txtUdmDescrizione_C.Text) Then
                txtUdmCodice_C.Text = sqlRd.Item("Id_UmC").ToString()
            End If

            txtFori.Text = sqlRd.Item("Protezione_Fori").ToString
            txtZone.Text = sqlRd.Item("Protezione_Zone").ToString
            ' The stored number is used directly as the zero-based item position, so the combo
            ' items must stay in the same order as the stored values; a stored 2 selects the third
            ' item.
            cmbDifficolta.SelectedIndex = CInt(sqlRd.Item("Protezione_Difficolta"))

            txtOma.Text = sqlRd.Item("Pallinatura_Euro").ToString
            txtNmc.Text = sqlRd.Item("Pallinatura_Euro_1").ToString
            ' Any nonzero stored value checks the box and 0 clears it.
            chekFuoriStandard.Checked = CBool(sqlRd.Item("Pallinatura_Fuori_Standard"))
            txtMinimoScorta.Text = sqlRd.Item("Minimo_scorta").ToString
            txtLeadTime.Text = sqlRd.Item("Lead_Time").ToString

            txtTipoParte.Tag = sqlRd.Item("Id_Tpa").ToString()
            If getRecord("tipo_parti", "id_sys", txtTipoParte.Tag, "Descrizione", txtTipoParteDescrizione.Text) Then
                txtTipoParte.Text = sqlRd.Item("Id_Tpa").ToString()
            End If

            txtProgramma.Tag = sqlRd.Item("Id_Pro").ToString()
            If getRecord("programmi", "id_sys", txtProgramma.Tag, "Descrizione", txtProgrammaDescrizione.Text) Then
                txtProgramma.Text = sqlRd.Item("Id_Pro").ToString()
            End If

            txtMateriale.Text = sqlRd.Item("Materiale").ToString
            txtSpecifica.Text = sqlRd.Item("Specifica").ToString
            txtDurezza.Text = sqlRd.Item("Durezza").ToString

            txtClientePrincipale.Tag = sqlRd.Item("Id_Clp").ToString()
            If getRecord("clienti_principali", "id_sys", txtClientePrincipale.Tag, "Descrizione", txtClientePrincipaleDerscrizione.Text) Then
                txtClientePrincipale.Text = sqlRd.Item("Id_Clp").ToString()
            End If


            txtTargetVelnetra.Text = sqlRd.Item("Target_Velnetra").ToString
            txtNote.Text = sqlRd.Item("Note").ToString
            chekCicloFuoriStandard.Checked = CBool(sqlRd.Item("Ciclo_Fuori_Standard"))

        End If

        ' These run outside the If, so they also run when no record matched; the customer grid
        ' then queries with whatever id text remains in txtId_sys.
        CompilaGridClientiListino()
        CompilaGridPartnumber()

        txtPartNumber.Focus()
        ' The reader is closed only here, after the grids have loaded; they use their own
        ' connections, so the reader still open on connDB doesn't block them.
        sqlRd.Close()
        sqlCmd.Dispose()

    End Sub


    ''' <summary>
    ''' Loads the customers linked to the current part number, with their list price, into the
    ''' customer grid and sets which columns show and which can be edited.
    ''' </summary>
    Public Sub CompilaGridClientiListino()
        Dim connGridClientiLilino As New MySqlConnection()
        Dim adpGridClientiLilino As New MySqlDataAdapter
        Dim datGridClientiLilino As New DataSet
        Dim sCmd As String = String.Empty

        Me.Cursor = Cursors.WaitCursor

        ' A separate connection is opened here rather than using connDB, and it is disposed once
        ' the data is filled.
        connGridClientiLilino.ConnectionString = m_ConnectionString
        connGridClientiLilino.Open()

        sCmd = "SELECT Partnumber_Clienti.id_sys, Partnumber_Clienti.id_cli ,Clienti.id_sys AS Codice, Clienti.Ragione, Partnumber_Clienti.Listino " & _
               "FROM Partnumber_Clienti, Clienti " & _
               "WHERE Partnumber_Clienti.id_cli = Clienti.id_sys " & _
               " AND Partnumber_Clienti.id_par = @id_par"

        adpGridClientiLilino = New MySqlDataAdapter(sCmd, connGridClientiLilino)
        ' The id is sent as a parameter, so the text in txtId_sys is passed as a value rather than
        ' spliced into the SQL.
        adpGridClientiLilino.SelectCommand.Parameters.AddWithValue("@id_par", txtId_sys.Text)
        adpGridClientiLilino.Fill(datGridClientiLilino, "Table")

        ' Binding comes before the column setup because the grid columns are created from this
        ' table; the grid keeps a reference to the filled table after the adapter, data set and
        ' connection are disposed.
        devGridClientiListino.DataSource = datGridClientiLilino.Tables("Table")

        adpGridClientiLilino.Dispose()
        datGridClientiLilino.Dispose()
        connGridClientiLilino.Dispose()

        ' Only Listino is left editable, and edits to it are saved row by row by
        ' devGridClientiListinoView_CellValueChanged.
        devGridClientiListinoView.Columns("id_sys").Visible = False
        devGridClientiListinoView.Columns("id_cli").Visible = False
        devGridClientiListinoView.Columns("Codice").OptionsColumn.AllowEdit = False
        devGridClientiListinoView.Columns("Ragione").OptionsColumn.AllowEdit = False
        devGridClientiListinoView.Columns("Listino").OptionsColumn.AllowEdit = True
        devGridClientiListinoView.Columns("Listino").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' C2 shows the price as currency with two decimals in the current culture, so 12.5 shows
        ' as 12.50 with the currency symbol.
        devGridClientiListinoView.Columns("Listino").DisplayFormat.FormatString = "C2"

        devGridClientiListinoView.BestFitColumns()

        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Loads the normative rows linked to one customer-link row, ordered by posizione, and derives
    ''' the Vernice and Lavorazione_Esterna display text. With nId left at 0, the id_sys of the
    ''' focused customer row is used.
    ''' </summary>
    Public Sub CompilaGridPartnumber(Optional ByVal nId As Long = 0)
        Dim connGridPartnumber As New MySqlConnection()
        Dim adpGridPartnumber As New MySqlDataAdapter
        Dim datGridPartnumber As New DataSet
        Dim sCmd As String = String.Empty
        Dim nVernice As String = String.Empty
        Dim nLavEst As String = String.Empty

        Me.Cursor = Cursors.WaitCursor

        If nId = 0 Then
            ' A missing cell value converts to 0 under implicit conversion, which leads to the
            ' early exit below.
            nId = devGridClientiListinoView.GetRowCellValue(devGridClientiListinoView.FocusedRowHandle, "id_sys")
        End If

        If nId = 0 Then
            ' With no link id the normative grid is emptied instead of showing rows from a
            ' previous customer.
            devGridNormative.DataSource = Nothing
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        connGridPartnumber.ConnectionString = m_ConnectionString
        connGridPartnumber.Open()

        ' id_pac holds the customer-link id, not the part number id. Codice is built as "(id)
        ' code", so id 7 and code ABC give (7) ABC, and Vernice starts as an empty placeholder
        ' filled in the loop below.
        sCmd = "SELECT Partnumber_Normative.id_sys, Normative.id_sys AS id_nor, " & _
               " CONCAT('(', Normative.id_sys, ') ', Normative.Codice) AS Codice, " & _
               " Partnumber_Normative.id_mag, " & _
               " Normative.Descrizione, '' AS Vernice, Normative.Lavorazione_Esterna " & _
               "FROM normative, partnumber_normative " & _
               " WHERE partnumber_normative.id_nor=normative.id_sys" & _
               " AND id_pac=" & nId & _
               " ORDER BY partnumber_normative.posizione"

        adpGridPartnumber = New MySqlDataAdapter(sCmd, connGridPartnumber)
        adpGridPartnumber.Fill(datGridPartnumber, "Table")

        devGridNormative.DataSource = datGridPartnumber.Tables("Table")

        adpGridPartnumber.Dispose()
        datGridPartnumber.Dispose()
        connGridPartnumber.Dispose()

        devGridNormativeView.Columns("id_sys").Visible = False
        devGridNormativeView.Columns("id_nor").Visible = False
        devGridNormativeView.Columns("id_mag").Visible = False
        devGridNormativeView.Columns("Lavorazione_Esterna").OptionsColumn.AllowEdit = False
        devGridNormativeView.Columns("Codice").OptionsColumn.AllowEdit = False
        devGridNormativeView.Columns("Descrizione").OptionsColumn.AllowEdit = False
        devGridNormativeView.Columns("Vernice").OptionsColumn.AllowEdit = False

        'popolamento colonna vernici
        For nCont As Integer = 0 To devGridNormativeView.RowCount - 1
            ' Each row's id_mag is turned into display text by GetMagazzinoTipo and stored in the
            ' Vernice column of the bound row.
            nVernice = devGridNormativeView.GetDataRow(nCont)("id_mag").ToString
            devGridNormativeView.GetDataRow(nCont)("Vernice") = GetMagazzinoTipo(nVernice)

            ' The stored flag is replaced in place with text, 0 becoming NO and any other value
            ' SI, so after the loop the column no longer holds the raw number.
            If devGridNormativeView.GetDataRow(nCont)("Lavorazione_Esterna") = 0 Then
                nLavEst = "NO"
            Else
                nLavEst = "SI"
            End If
            devGridNormativeView.GetDataRow(nCont)("Lavorazione_Esterna") = nLavEst

        Next

        devGridNormativeView.Columns("Lavorazione_Esterna").Caption = "Lavorazione Esterna"

        'allargamento grandezza campi
        devGridNormativeView.Columns("Codice").Width = 200
        ' FixedWidth keeps these widths from being changed by automatic column sizing.
        devGridNormativeView.Columns("Codice").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns("Lavorazione_Esterna").Width = 120
        devGridNormativeView.Columns("Lavorazione_Esterna").OptionsColumn.FixedWidth = True

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub btnElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick

        ' The part number is passed to recordDeactivate rather than recordDelete, and the form is
        ' reset only when that call reports success.
        If recordDeactivate(connDB, "Partnumber", "id_sys", txtId_sys.Text, True) Then
            Pulisci()
        End If

    End Sub

    ''' <summary>
    ''' When the field is emptied, both the stored id and the description are cleared so the record
    ''' no longer points at a category.
    ''' </summary>
    Private Sub txtCatPartNumber_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCatPartNumber.Leave
        If txtCatPartNumber.Text = String.Empty Then
            txtCatPartNumber.Tag = String.Empty
            txtCatPartNumberDescrizione.Text = String.Empty
            Exit Sub
        End If

        ' The typed text is checked as an id_sys in categorie_partnumber. On success it becomes
        ' the stored id in Tag; otherwise the category search opens through its button handler,
        ' called with Nothing arguments.
        If getRecord("categorie_partnumber", "id_sys", txtCatPartNumber.Text, "Descrizione", txtCatPartNumberDescrizione.Text) Then
            txtCatPartNumber.Tag = txtCatPartNumber.Text
        Else
            btnCatPartNumberRicerca_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The four unit fields (Umt, Umg and the three dimension units) all resolve against
    ''' unita_misura, but each keeps its own Tag and opens its own search.
    ''' </summary>
    Private Sub txtUmt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUmt.Leave
        If txtUmt.Text = String.Empty Then
            txtUmt.Tag = String.Empty
            txtUmtDescrizione.Text = String.Empty
            Exit Sub
        End If

        If getRecord("unita_misura", "id_sys", txtUmt.Text, "Descrizione", txtUmtDescrizione.Text) Then
            txtUmt.Tag = txtUmt.Text
        Else
            btnUmtRicerca_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtUdmCodice_A_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUdmCodice_A.Leave
        If txtUdmCodice_A.Text = String.Empty Then
            txtUdmCodice_A.Tag = String.Empty
            txtUdmDescrizione_A.Text = String.Empty
            Exit Sub
        End If

        If getRecord("unita_misura", "id_sys", txtUdmCodice_A.Text, "Descrizione", txtUdmDescrizione_A.Text) Then
            txtUdmCodice_A.Tag = txtUdmCodice_A.Text
        Else
            btnUdmRicerca_A_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtUdmCodice_B_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUdmCodice_B.Leave
        If txtUdmCodice_B.Text = String.Empty Then
            txtUdmCodice_B.Tag = String.Empty
            txtUdmDescrizione_B.Text = String.Empty
            Exit Sub
        End If

        If getRecord("unita_misura", "id_sys", txtUdmCodice_B.Text, "Descrizione", txtUdmDescrizione_B.Text) Then
            txtUdmCodice_B.Tag = txtUdmCodice_B.Text
        Else
            btnUdmRicerca_B_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtUdmCodice_C_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUdmCodice_C.Leave
        If txtUdmCodice_C.Text = String.Empty Then
            txtUdmCodice_C.Tag = String.Empty
            txtUdmDescrizione_C.Text = String.Empty
            Exit Sub
        End If

        If getRecord("unita_misura", "id_sys", txtUdmCodice_C.Text, "Descrizione", txtUdmDescrizione_C.Text) Then
            txtUdmCodice_C.Tag = txtUdmCodice_C.Text
        Else
            btnUdmRicerca_C_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtUmg_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUmg.Leave
        If txtUmg.Text = String.Empty Then
            txtUmg.Tag = String.Empty
            txtUmgDescrizione.Text = String.Empty
            Exit Sub
        End If

        If getRecord("unita_misura", "id_sys", txtUmg.Text, "Descrizione", txtUmgDescrizione.Text) Then
            txtUmg.Tag = txtUmg.Text
        Else
            btnUmgRicerca_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtTipoParte_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipoParte.Leave
        If txtTipoParte.Text = String.Empty Then
            txtTipoParte.Tag = String.Empty
            txtTipoParteDescrizione.Text = String.Empty
            Exit Sub
        End If

        If getRecord("tipo_parti", "id_sys", txtTipoParte.Text, "Descrizione", txtTipoParteDescrizione.Text) Then
            txtTipoParte.Tag = txtTipoParte.Text
        Else
            btnTipoParteRicerca_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtProgramma_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProgramma.Leave
        If txtProgramma.Text = String.Empty Then
            txtProgramma.Tag = String.Empty
            txtProgrammaDescrizione.Text = String.Empty
            Exit Sub
        End If

        If getRecord("programmi", "id_sys", txtProgramma.Text, "Descrizione", txtProgrammaDescrizione.Text) Then
            txtProgramma.Tag = txtProgramma.Text
        Else
            btnProgrammaRicerca_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtClientePrincipale_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClientePrincipale.Leave
        If txtClientePrincipale.Text = String.Empty Then
            txtClientePrincipale.Tag = String.Empty
            txtClientePrincipaleDerscrizione.Text = String.Empty
            Exit Sub
        End If

        If getRecord("clienti_principali", "id_sys", txtClientePrincipale.Text, "Descrizione", txtClientePrincipaleDerscrizione.Text) Then
            txtClientePrincipale.Tag = txtClientePrincipale.Text
        Else
            btnClientePrincipaleRicerca_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Each committed cell change is written straight to Partnumber_Clienti. Since only Listino is
    ''' editable, e.Value is the new list price, and id_sys identifies the link row.
    ''' </summary>
    Private Sub devGridClientiListinoView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles devGridClientiListinoView.CellValueChanged
        Dim sqlClientiListino As New clsSqlDB
        Dim nIdSys As Long = 0


        nIdSys = devGridClientiListinoView.GetRowCellValue(e.RowHandle, "id_sys")

        sqlClientiListino.MySqlConnection = connDB
        sqlClientiListino.sqlTable = "Partnumber_Clienti"
        sqlClientiListino.sqlSetField("Listino", e.Value, clsSqlDB.sqlTipoDati.Numerico)
        sqlClientiListino.sqlSetWhere("Id_sys", nIdSys, clsSqlDB.sqlTipoDati.Numerico)
        sqlClientiListino.sqlUpdate()

        ' On error the message is shown and the handler leaves, while the grid keeps the edited
        ' value.
        If sqlClientiListino.sqlErrorNumber <> 0 Then
            MsgBox(sqlClientiListino.sqlErrorDescription, MsgBoxStyle.Critical)
            Exit Sub
        End If

        sqlClientiListino = Nothing

    End Sub

    Private Sub devGridClientiListino_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles devGridClientiListino.MouseClick
        If e.Button = MouseButtons.Right Then
            ' Cursor.Position is in screen coordinates, so the menu opens where the mouse was
            ' clicked.
            popUpMenuClienti.ShowPopup(Cursor.Position)
        End If
    End Sub


    Private Sub devGridNormative_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles devGridNormative.MouseClick
        If e.Button = MouseButtons.Right Then
            popUpMenuNormative.ShowPopup(Cursor.Position)
        End If

    End Sub

    Private Sub barClientiAggiungi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barClientiAggiungi.ItemClick
        Dim nDato As System.Data.DataRow = Nothing
        Dim sqlAdd As clsSqlDB

        ' Links need the part number id_sys, so a part number not yet saved can't get customers.
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il Salvataggio del Nuovo Partnumber", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' m_TipoRicerca is set before showing the dialog; on OK the selected DataRow is read from
        ' m_DataRowSelect and its id_sys becomes id_cli.
        frmSceltaDati.m_TipoRicerca = "CLI"
        If frmSceltaDati.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            nDato = frmSceltaDati.m_DataRowSelect

            sqlAdd = New clsSqlDB
            sqlAdd.MySqlConnection = connDB
            sqlAdd.sqlTable = "Partnumber_Clienti"
            sqlAdd.sqlSetField("id_par", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sqlAdd.sqlSetField("id_cli", nDato("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
            ' New links start with a list price of 0, to be edited in the grid afterwards.
            sqlAdd.sqlSetField("Listino", "0", clsSqlDB.sqlTipoDati.Numerico)
            sqlAdd.sqlInsert()

            ' On insert failure the handler leaves before disposing the dialog and before
            ' refreshing either grid.
            If sqlAdd.sqlErrorNumber <> 0 Then
                MsgBox(sqlAdd.sqlErrorDescription, MsgBoxStyle.Critical)
                Exit Sub
            End If

            sqlAdd = Nothing

            CompilaGridClientiListino()
        End If

        frmSceltaDati.Dispose()

        ' The normative grid is reloaded for the focused customer row whether or not a link was
        ' added.
        CompilaGridPartnumber()

    End Sub

    Private Sub barClientiElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barClientiElimina.ItemClick
        Dim nIdSysCliente As Long = 0

        ' With Resume Next, a failure of GetSelectedRows(0) when no row is selected is skipped and
        ' nIdSysCliente stays 0, which leads to the warning below.
        On Error Resume Next

        nIdSysCliente = devGridClientiListinoView.GetRowCellValue(devGridClientiListinoView.GetSelectedRows(0), "id_sys")

        If nIdSysCliente = 0 Then
            MsgBox("Attenzione, Id della riga selexionata non presente in Tabella", MsgBoxStyle.Exclamation)
            Exit Sub
        Else

            If MsgBox("Attenzione, eliminare il Cliente selezionato ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The link row is deleted by its id_sys, and the customer grid reloads only when that
            ' delete reports success.
            If recordDelete(connDB, "Partnumber_Clienti", "id_sys", nIdSysCliente, False) Then
                CompilaGridClientiListino()
            End If
            ' Normative rows hang off the customer link, so every Partnumber_Normative row whose
            ' id_pac equals the same id is removed too. The customer grid has already reloaded, so
            ' the normative grid then follows the newly focused row.
            If recordDelete(connDB, "Partnumber_Normative", "id_pac", nIdSysCliente, False) Then
                CompilaGridPartnumber()
            End If


        End If


    End Sub

    Private Sub barAggiungiNormativa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAggiungiNormativa.ItemClick
        SelezionaRiga()
    End Sub

End Class
