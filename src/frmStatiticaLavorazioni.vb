' Shows accepted work orders (accettazioni with flag 'A') in a read-only grid, adds the standard
' group and standard of their closed processings, and lets the user narrow, print, export and fill
' in missing prices. CompilaGrid is the one loader: form load, refresh, the standard picker, the
' group picker and both price actions call it. It always reapplies the standard kept in
' nFilterNormativa, but a group filter applies only to the call that passes it. Prices are written
' straight to accettazioni.Listino through clsSqlDB. GridFormat must run after binding because it
' addresses columns by the query's aliases.
Imports MySql.Data.MySqlClient

Public Class frmStatiticaLavorazioni

    ' Variabili private
    '
    Private nFilterNormativa As Long = 0

    Private Sub frmStatiticaLavorazioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Caricamento dei dati
        '
        CompilaGrid()
    End Sub

    Private Sub btnAggiorna_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        ' Caricamento dei dati
        '
        CompilaGrid()
    End Sub

    Private Sub btnFiltri_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' Opens the DevExpress filter editor preset to the Data column; the filter acts on the
        ' view, not on the SQL query.
        Me.devGridView.ShowFilterEditor(Me.devGridView.Columns("Data"))
    End Sub

    ''' <summary>
    ''' Exports the grid to a PDF with a new GUID name in m_Local_Dir_Temp, so repeated prints never
    ''' overwrite each other, then opens it with the shell's default viewer; the path is built by
    ''' plain concatenation, so the folder value must end with a separator.
    ''' </summary>
    Private Sub btnStampa_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        ' Visualizzo l'anteprima di stampa
        Dim sFile As String = String.Empty

        ' Genero il file
        sFile = m_Local_Dir_Temp & Guid.NewGuid.ToString & ".pdf"

        ' Salvo i dati del Form
        Me.devGrid.ExportToPdf(sFile)

        ' Visualizzo il file in PDF
        Process.Start(sFile)
    End Sub

    ''' <summary>
    ''' Exports the grid to an .xls file picked by the user and opens it with the application
    ''' associated with that extension.
    ''' </summary>
    Private Sub btnEsporta_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim objSaveFileDialog As New SaveFileDialog
        Dim strFile As String = String.Empty

        objSaveFileDialog.Filter = "Export Excel|*.xls"
        If objSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strFile = objSaveFileDialog.FileName
            ' Guards against an empty file name before exporting.
            If strFile <> String.Empty Then
                Me.devGrid.ExportToXls(strFile)
                Process.Start(strFile)
            End If
        End If
    End Sub

    ''' <summary>
    ''' sIdGrupps is a comma-separated list of standard-group ids as built by SceltaGruppiNormative,
    ''' for example "4,9"; empty means no group filter.
    ''' </summary>
    Public Sub CompilaGrid(Optional sIdGrupps As String = "")
        Dim cnMySQLCorrente As New MySqlConnection
        Dim adpCorrente As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim sSQL As String = String.Empty
        Dim i As Integer = 0

        ' Varibili Private
        '
        Dim dtNorm As DataTable = mdlReport.getDataTable("", "SELECT accettazioni.id_sys, CONCAT(normative_gruppi.descrizione,' - ', normative_gruppi.sigla) AS GruppoNormativa, CONCAT(normative.codice,' - ', normative.descrizione) AS Normativa FROM normative " & _
                                                         " INNER Join lavorazioni on normative.id_sys = lavorazioni.id_nor INNER Join normative_gruppi on normative.id_ngr = normative_gruppi.id_sys LEFT OUTER JOIN accettazioni on lavorazioni.id_acc = accettazioni.id_sys " & _
                                                         " WHERE lavorazioni.stato='C' AND accettazioni.id_sys IS NOT NULL GROUP BY accettazioni.id_sys")

        ' Cursore di attessa
        '
        Me.Cursor = Cursors.WaitCursor

        ' Imposto la connessione al database
        '
        cnMySQLCorrente.ConnectionString = m_ConnectionString

        ' dtNorm, loaded before this connection opens, holds one row per accettazione that has at
        ' least one processing with stato 'C', carrying a group and a standard; with GROUP BY
        ' id_sys and non-aggregated columns, MySQL keeps one pair when several standards apply.
        ' The Finally below resets the cursor and disposes objects even when the query fails.
        Try
        ' Apro la connessione
        '
        cnMySQLCorrente.Open()

        ' Imposto la query
        '
        sSQL = "SELECT accettazioni.id_sys, accettazioni.id_par, partnumber.Codice AS Partnumber, partnumber.descrizione AS Descrizione, partnumber.Materiale, programmi.descrizione  AS Programma, " & _
               " accettazioni.sigle_nor_acc_residue AS SigleNormative, accettazioni.reparto AS Reparto, ' ' AS GruppoNormativa, ' ' AS Normativa, CONCAT(accettazioni.Anno, '/', accettazioni.Numero) AS Accettazione, accettazioni.data_ricezione AS Data, " & _
               " accettazioni.id_cli, clienti.ragione AS Cliente, accettazioni.Quantita, accettazioni.Listino AS Prezzo, (accettazioni.Quantita * accettazioni.Listino) AS Totale, " & _
               "accettazioni.Stato" & _
               " FROM accettazioni" & _
               " INNER JOIN clienti ON accettazioni.id_cli=clienti.id_sys" & _
               " INNER JOIN partnumber ON accettazioni.id_par=partnumber.id_sys" & _
               " LEFT OUTER JOIN programmi ON partnumber.id_pro=programmi.id_sys" & _
               " WHERE accettazioni.flag='A'"

        ' Ordinamento
        '
        sSQL = sSQL & " ORDER BY accettazioni.anno DESC, accettazioni.numero DESC"

        ' GruppoNormativa and Normativa come back as a single blank and are filled from dtNorm
        ' below; rows are ordered by year, then number, newest first.
        adpCorrente = New MySqlDataAdapter(sSQL, cnMySQLCorrente)
        adpCorrente.Fill(ds, "Table")

        ' Assegno la Datatable alla Grid
        '
        Dim dtTable As DataTable = ds.Tables("Table")
        ' nIndice follows the For Each position, so dtTable.Rows(nIndice) is the same row as
        ' idRow; the third row is written at index 2.
        Dim nIndice As Long = 0
        Dim idRow As DataRow
        For Each idRow In dtTable.Rows
            ' The filter reads "id_sys=" plus the row's id; accettazioni with no closed processing
            ' find no match and keep the blank.
            Dim nrowsSel() As DataRow = dtNorm.Select("id_sys=" & idRow("id_sys"))
            If nrowsSel.Length > 0 Then
                dtTable.Rows(nIndice)("GruppoNormativa") = nrowsSel(0)("GruppoNormativa")
                dtTable.Rows(nIndice)("Normativa") = nrowsSel(0)("Normativa")
            End If

            ' Incremento l'indice
            '
            nIndice += 1
        Next

        ' Caricamento della grid
        '
        Me.devGrid.DataSource = dtTable

        ' Filtro per Normativa
        '
        If nFilterNormativa > 0 Then
            ' Walks the loaded table backwards, so every row is tested, including rows hidden
            ' by the auto-filter. Rows are only marked deleted in memory, as the adapter
            ' is never asked to update.
            For i = dtTable.Rows.Count - 1 To 0 Step -1
                ' Calls mdlDatabase.getAccettazioneNormativa once per row and deletes the row when
                ' it returns False, so the time taken grows with the number of loaded rows; the
                ' RowState test skips rows that are already deleted.
                If dtTable.Rows(i).RowState <> DataRowState.Deleted AndAlso mdlDatabase.getAccettazioneNormativa(dtTable.Rows(i)("id_sys").ToString, nFilterNormativa) = False Then
                    dtTable.Rows(i).Delete()
                End If
            Next
        End If

        ' Filtro gruppi normativa
        '
        If sIdGrupps <> String.Empty Then
            ' Runs after the standard filter, so a row must pass both to stay; rows deleted above
            ' are skipped by the RowState test.
            For i = dtTable.Rows.Count - 1 To 0 Step -1
                If dtTable.Rows(i).RowState <> DataRowState.Deleted AndAlso mdlDatabase.getAccettazioneGruppiNormativa(dtTable.Rows(i)("id_sys").ToString, sIdGrupps) = False Then
                    dtTable.Rows(i).Delete()
                End If
            Next
        End If

        ' GridFormat
        '
        GridFormat()

        Finally
        ' Chiusura dei collegamenti al database
        '
        adpCorrente.Dispose()
        ds.Dispose()
        ' Disposing the connection also closes it; the grid goes on using dtTable.
        cnMySQLCorrente.Dispose()

        ' Cursore
        '
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Makes the view read-only with an auto-filter row, hides the id columns, fixes widths, and
    ''' sets footer summaries: a count on Partnumber and sums on Quantita, Prezzo and Totale. Group
    ''' summaries repeat those sums. Renaming an alias in CompilaGrid's query breaks these column
    ''' lookups.
    ''' </summary>
    Private Sub GridFormat()
        Me.devGridView.OptionsBehavior.Editable = False
        Me.devGridView.OptionsView.ShowAutoFilterRow = True
        Me.devGridView.OptionsView.ShowGroupPanel = False
        Me.devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        ' Focuses the auto-filter row so the user can type a filter at once.
        Me.devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle

        ' Compila le colonne
        '
        Me.devGridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.Yellow
        Me.devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        ' Opens the editor on the focused auto-filter cell, which accepts input even though data
        ' rows are not editable.
        Me.devGridView.ShowEditor()

        ' GridFormat
        '
        Me.devGridView.Columns("id_sys").Visible = False
        Me.devGridView.Columns("id_cli").Visible = False
        Me.devGridView.Columns("id_par").Visible = False
        Me.devGridView.Columns("Quantita").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Quantita").Width = 80
        Me.devGridView.Columns("Prezzo").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Prezzo").Width = 100
        Me.devGridView.Columns("Totale").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Totale").Width = 100
        Me.devGridView.Columns("Accettazione").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Accettazione").Width = 80
        Me.devGridView.Columns("Data").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Data").Width = 80
        Me.devGridView.Columns("Materiale").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Materiale").Width = 150
        Me.devGridView.Columns("Stato").MaxWidth = 60

        ' Each summary is cleared before it is added, so repeated reloads leave one summary per
        ' column.
        Me.devGridView.Columns("Partnumber").Summary.Clear()
        Me.devGridView.Columns("Partnumber").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N° Record {0:N0}")

        Me.devGridView.Columns("Quantita").Summary.Clear()
        Me.devGridView.Columns("Quantita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")

        Me.devGridView.Columns("Prezzo").Summary.Clear()
        Me.devGridView.Columns("Prezzo").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")

        Me.devGridView.Columns("Totale").Summary.Clear()
        Me.devGridView.Columns("Totale").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:C2}")

        ' Same for group summaries, which would otherwise pile up at each reload.
        Me.devGridView.GroupSummary.Clear()

        Me.devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() { _
       New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantita", Me.devGridView.Columns("Quantita"), "{0:N0}")})
        Me.devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() { _
      New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Prezzo", Me.devGridView.Columns("Prezzo"), "{0:C2}")})
        Me.devGridView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() { _
     New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Totale", Me.devGridView.Columns("Totale"), "{0:C2}")})
    End Sub

    ''' <summary>
    ''' frmSceltaDati in "INO" mode returns one row with codice and id_sys; choosing one sets the
    ''' title and the filter, while cancelling clears both, and the grid is reloaded either way.
    ''' </summary>
    Private Sub btnNormativa_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNormativa.ItemClick
        ' Seleziono una normativa
        '
        Dim frmRicevi As frmSceltaDati = New frmSceltaDati
        Dim dtrConversioni As DataRow = Nothing

        ' Imposto il filtro
        frmRicevi.m_TipoRicerca = "INO"

        ' Visualizzo la finestra
        If frmRicevi.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' id_sys arrives as text and is converted implicitly to Long when stored in
            ' nFilterNormativa.
            dtrConversioni = frmRicevi.m_DataRowSelect

            ' Carico i dati
            Me.lblTitle.Text = "Statistiche Lavorazioni: " & dtrConversioni("codice").ToString()

            ' Imposto il filtro
            nFilterNormativa = dtrConversioni("id_sys").ToString
        Else
            Me.lblTitle.Text = "Statistiche Lavorazioni"

            ' Elimino il filtro
            nFilterNormativa = 0
        End If

        ' Compilo la griglia
        '
        CompilaGrid()

        ' Libero la memoria dell'Object
        '
        frmRicevi.Dispose()
    End Sub

    ''' <summary>
    ''' For each grid row whose Prezzo is zero, asks mdlDatabase.getPrezzoPartnumberCliente for the
    ''' price of the row's part number and customer, writes a positive result to Listino, counts the
    ''' change, then reloads and reports the count.
    ''' </summary>
    Private Sub btnAggiornaPrezzi_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiornaPrezzi.ItemClick
        ' Aggiorno i prezzi se a zero
        '
        Dim nNumCamPrezzi As Integer = 0
        Dim nIndexGrid As Integer = 0
        Dim objPartner As clsSqlDB = Nothing
        Dim nPrezzo As Decimal = 0

        ' Se gli aggiornamenti erano zero domando se voglio aggiornarli
        '
        If MsgBox("Attenzione, questa operazione potrebbe impiegare anche qualche minuto." & vbCrLf & vbCrLf & "Continuare con gli aggiornamenti dei prezzi a zero?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            Me.Cursor = Cursors.WaitCursor

            ' Aggiornamento prezzi se a 0
            '
            For nIndexGrid = 0 To devGridView.RowCount - 1
                ' The test compares text, so it matches only a value whose text is exactly "0"; it
                ' walks view row handles, so rows hidden by the auto-filter or deleted by the
                ' filters are not visited.
                If ((devGridView.GetRowCellValue(nIndexGrid, "Prezzo")).ToString = "0") Then
                    ' Eseguo la lettura da partnumber cliente
                    '
                    nPrezzo = mdlDatabase.getPrezzoPartnumberCliente(CLng((devGridView.GetRowCellValue(nIndexGrid, "id_par")).ToString()), CLng((devGridView.GetRowCellValue(nIndexGrid, "id_cli")).ToString()), -1)
                    ' A result of zero or less leaves the row as it is and is not counted.
                    If nPrezzo > 0 Then
                        nNumCamPrezzi += 1

                        ' Modifico il prezzo sull'acccettazione
                        '
                        objPartner = New clsSqlDB()
                        objPartner.MySqlConnection = mdlDatabase.connDB
                        objPartner.sqlTable = "accettazioni"
                        objPartner.sqlSetField("Listino", nPrezzo, clsSqlDB.sqlTipoDati.Numerico)
                        objPartner.sqlSetWhere("Id_sys", (devGridView.GetRowCellValue(nIndexGrid, "id_sys")).ToString(), clsSqlDB.sqlTipoDati.Numerico)
                        objPartner.sqlUpdate()
                    End If
                End If
            Next

            ' Ricompilo la griglia
            '
            CompilaGrid()
            ' CompilaGrid has just reloaded without a group argument, so any group selection is
            ' gone after the bulk update; the standard filter remains.
            Me.Cursor = Cursors.Default

            ' Messaggio di notifica
            '
            MsgBox("Sono stati cambiati n. " & nNumCamPrezzi & " prezzi per i Partnumber.", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Clicking a Prezzo cell of a data row whose price is zero, negative or null asks for a new
    ''' price, saves it to Listino and writes it into the grid cell without reloading, so Totale
    ''' stays as it was until the next reload.
    ''' </summary>
    Private Sub devGrid_Click(sender As Object, e As EventArgs) Handles devGrid.Click
        ' Intercetto la selezione di una cella
        '
        Dim nSysAccettazione As Long = 0
        Dim nPrezzo As Decimal = 0
        Dim sNewPrezzo As String = String.Empty

        ' Se colonna = Prezzo, modifico il prezzo
        '
        If devGridView.FocusedColumn.FieldName.ToString().ToUpper() = "PREZZO" AndAlso devGridView.IsDataRow(devGridView.FocusedRowHandle) Then
            ' Cell values are converted implicitly from text, and a null Prezzo counts as zero.
            nSysAccettazione = (devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "id_sys").ToString())
            If Not IsDBNull(devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "Prezzo")) Then nPrezzo = (devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "Prezzo").ToString())
            ' Positive prices cannot be changed here; clicking them does nothing.
            If nPrezzo <= 0 Then
                ' Richiedo il prezzo
                '
                sNewPrezzo = InputBox("Inserire il prezzo:", "Richiesta Prezzo")

                ' Verifico che sia un numerico
                '
                If IsNumeric(sNewPrezzo) = True Then
                    ' Aggiorno il prezzo dell'accettazione
                    '
                    Dim objPartner As clsSqlDB = New clsSqlDB()

                    objPartner.MySqlConnection = mdlDatabase.connDB
                    objPartner.sqlTable = "accettazioni"
                    ' FormatNumber rounds to two decimals, so where the dot is the decimal
                    ' separator, 7.456 is stored as 7.46.
                    objPartner.sqlSetField("Listino", FormatNumber(sNewPrezzo, 2), clsSqlDB.sqlTipoDati.Numerico)
                    objPartner.sqlSetWhere("Id_sys", nSysAccettazione, clsSqlDB.sqlTipoDati.Numerico)
                    objPartner.sqlUpdate()

                    ' Aggiorno il prezzo nella griglia
                    '
                    devGridView.SetRowCellValue(devGridView.FocusedRowHandle, "Prezzo", FormatNumber(sNewPrezzo, 2))
                Else
                    ' Text that IsNumeric rejects, a cancelled prompt included, only shows a
                    ' warning and nothing is written.
                    MsgBox("Attenzione, prezzo non valido!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                End If
            End If
        End If
    End Sub

    Private Sub btnGruppiNormative_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnGruppiNormative.ItemClick
        SceltaGruppiNormative()
    End Sub

    ''' <summary>
    ''' frmSceltaDati in "GNO" mode with checkboxes returns the chosen rows, whose first column
    ''' holds the group id; the ids are joined with commas and passed to CompilaGrid. If nothing is
    ''' chosen or the dialog is cancelled, the grid is not reloaded.
    ''' </summary>
    Private Sub SceltaGruppiNormative()
        ' variabili private
        '
        Dim frmRicevi As frmSceltaDati = New frmSceltaDati
        Dim arrlstConversioni As ArrayList = New ArrayList
        Dim i As Integer = 0
        Dim drConversione As DataRow = Nothing
        Dim sIdGrupps As String = String.Empty

        ' Imposto il filtro
        frmRicevi.m_TipoRicerca = "GNO"

        ' Imposto la selezione Checkbox
        frmRicevi.m_SelectionModeCheckBox = True

        ' Visualizzo la finestra
        If frmRicevi.ShowDialog() = Windows.Forms.DialogResult.OK Then
            arrlstConversioni = frmRicevi.m_DataTableSelect

            ' Carico i dati
            For i = 0 To arrlstConversioni.Count - 1
                drConversione = arrlstConversioni.Item(i)
                ' Val turns the id text into a number, and non-numeric text gives 0; each id is
                ' followed by a comma, so ids 4 and 9 give "4,9,".
                sIdGrupps = sIdGrupps & Val(drConversione(0).ToString) & ","
            Next
        End If

        ' Libero la memoria dell'Object
        frmRicevi.Dispose()

        ' Compilo la griglia
        '
        If sIdGrupps <> String.Empty Then
            ' Drops the trailing comma, turning "4,9," into "4,9" before the reload.
            sIdGrupps = Mid(sIdGrupps, 1, Len(sIdGrupps) - 1)
            CompilaGrid(sIdGrupps)
        End If
    End Sub

End Class
