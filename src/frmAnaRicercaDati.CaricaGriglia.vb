' Loads the results of a search into a DevExpress grid from MySQL, then formats it. It also
' exports the grid's below-stock rows to a CSV file. CompilaGrid builds the query through getSQL
' and optionally caps it at 1000 rows. For the MAG, ACC and SCT search types it fills extra
' columns, either from lookup tables or from price arithmetic, before binding. It then calls
' GridFormat and applies per-type column settings. CreateFileToSendEmail reads cell values back
' from devGridView, so it relies on CompilaGrid having bound a MAG result set with those column
' names.
Imports System.IO
Imports DevExpress.XtraGrid.Columns
Imports MySql.Data.MySqlClient

Partial Public Class frmAnaRicercaDati
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Data loading and binding happen inside the Try. Grid formatting runs only after the Finally,
    ''' so an exception rethrown from the Catch skips all column setup and the record count label.
    ''' </summary>
    Public Sub CompilaGrid()

        Dim cn As New MySqlConnection
        Dim da As New MySqlDataAdapter
        Dim ds As New DataSet
        Dim sSql As String = String.Empty

        ' The wait cursor is reset both in the Catch and at the end of the method, so it is
        ' cleared on failure as well as on success.
        Me.Cursor = Cursors.WaitCursor

        'connessione al Db
        cn.ConnectionString = m_ConnectionString
        Try
        cn.Open()

        'query per lavorazioni con accettazioni attive
        sSql = getSQL()

        If m_TipoRicerca.ToUpper = "MAG" Then

            ' For MAG, this counts the accettazioni with stato 'L' and flag 'A' for each id_mag.
            ' These counts are merged into the main rows later by matching id_mag to id_sys.
            oTableAccettazioniAttive = getDataTable("", "SELECT lavorazioni.id_mag, COUNT(accettazioni.id_sys) AS nCount " & _
                                                       "FROM lavorazioni, magazzino_tipo, accettazioni  " & _
                                                       "WHERE lavorazioni.id_mag = magazzino_tipo.id_sys AND lavorazioni.id_acc = accettazioni.id_sys  " & _
                                                       "AND accettazioni.stato='L' AND accettazioni.flag='A'  GROUP BY lavorazioni.id_mag ")

        End If

        If m_TipoRicerca.ToUpper = "ACC" Then

            ' For ACC, this takes the accettazioni that have a lavorazione with stato 'C', along
            ' with their group and normativa descriptions. GROUP BY keeps one row per
            ' accettazione, so later lookups take element 0.
            oTableNormativeGruppi = getDataTable("", "SELECT accettazioni.id_sys, CONCAT(normative_gruppi.descrizione,' - ', normative_gruppi.sigla) AS GruppoNormativa, CONCAT(normative.codice,' - ', normative.descrizione) AS Normativa " & _
                                                   "FROM normative  " & _
                                                   "INNER Join lavorazioni on normative.id_sys = lavorazioni.id_nor " & _
                                                   "INNER Join normative_gruppi on normative.id_ngr = normative_gruppi.id_sys " & _
                                                   "LEFT OUTER JOIN accettazioni on lavorazioni.id_acc = accettazioni.id_sys  " & _
                                                   "WHERE lavorazioni.stato='C' AND accettazioni.id_sys IS NOT NULL GROUP BY accettazioni.id_sys")

        End If

        ' Forcing btnTutti on and disabling it ensures the 1000-row cap below is never applied
        ' when m_LoadAll is set.
        If m_LoadAll = True Then
            btnTutti.Checked = True
            btnTutti.Enabled = False
        End If

        'gestione limit
        If btnTutti.Checked = False Then
            ' The LIMIT is appended to the end of the getSQL text, so that query must accept a
            ' trailing clause.
            sSql = sSql + " LIMIT 1000"
        End If

        'command SQL
        da = New MySqlDataAdapter(sSql, cn)
        ' The result is stored under the name "Table", which every branch below uses to retrieve
        ' it.
        da.Fill(ds, "Table")

        If m_TipoRicerca.ToUpper = "MAG" Then

            Dim oTable As DataTable = ds.Tables("Table")
            Dim oRow As DataRow
            Dim oFilterRows() As DataRow
            Dim i As Long = 0

            For Each oRow In oTable.Rows
                ' The filter expression is built by concatenating id_sys, so it relies on a
                ' numeric id. Rows with no match keep whatever nAccettazioniAttive value the main
                ' query returned. The counter i indexes the same row as oRow.
                oFilterRows = oTableAccettazioniAttive.Select("id_mag=" & oRow.Item("id_sys"))
                If oFilterRows.Length > 0 Then oTable.Rows(i)("nAccettazioniAttive") = CInt(oFilterRows(0).Item("nCount"))
                i += 1
            Next

            devGrid.DataSource = oTable

        ElseIf m_TipoRicerca.ToUpper = "ACC" Then

            Dim oTable As DataTable = ds.Tables("Table")
            Dim oRow As DataRow
            Dim oFilterRows() As DataRow
            Dim i As Long = 0

            For Each oRow In oTable.Rows
                ' Same merge as MAG, keyed on id_sys. The main query must already contain the
                ' GruppoNormativa and Normativa columns for these assignments to work.
                oFilterRows = oTableNormativeGruppi.Select("id_sys=" & oRow.Item("id_sys"))
                If oFilterRows.Length > 0 Then
                    oTable.Rows(i)("GruppoNormativa") = oFilterRows(0).Item("GruppoNormativa")
                    oTable.Rows(i)("Normativa") = oFilterRows(0).Item("Normativa")
                End If
                i += 1
            Next

            devGrid.DataSource = oTable

        ElseIf m_TipoRicerca.ToUpper = "SCT" Then

            'SpeseExtra
            Dim oTable As DataTable = ds.Tables("Table")
            Dim oRow As DataRow
            Dim i As Long = 0
            Dim dblPrezzo As Decimal = 0

            For Each oRow In oTable.Rows
                ' For id_for 39, a zero pallinatura_euro_1 means pallinatura_euro less 10% is
                ' used; for example, 20 becomes 20 - 2 = 18. Otherwise pallinatura_euro_1 is used.
                ' Every other supplier uses pallinatura_euro.
                If oRow.Item("id_for") = 39 Then
                    If oRow.Item("pallinatura_euro_1") = 0 Then
                        dblPrezzo = oRow.Item("pallinatura_euro") - ((oRow.Item("pallinatura_euro") * 10) / 100)
                        oTable.Rows(i)("PrezzoFornitore") = FormatNumber(dblPrezzo, 3)
                    Else
                        dblPrezzo = FormatNumber(oRow.Item("pallinatura_euro_1"), 3)
                        oTable.Rows(i)("PrezzoFornitore") = FormatNumber(dblPrezzo, 3)
                    End If
                Else
                    dblPrezzo = FormatNumber(oRow.Item("pallinatura_euro"), 3)
                    oTable.Rows(i)("PrezzoFornitore") = FormatNumber(dblPrezzo, 3)
                End If

                ' Totale is the price times the shipped quantity; for example, 18 × 5 gives 90.
                oTable.Rows(i)("Totale") = dblPrezzo * CDec(oTable.Rows(i)("qnt_spedita").ToString)
                i += 1
            Next

            devGrid.DataSource = oTable

        Else
            ' Every other search type is bound exactly as the query returned it.
            devGrid.DataSource = ds.Tables("Table")
        End If

        Catch
            ' The cursor is reset before rethrowing so the form is not left showing the wait
            ' cursor.
            Me.Cursor = Cursors.Default
            Throw
        Finally
            da.Dispose()
            ds.Dispose()

            cn.Dispose()
        End Try

        'formattazione griglia
        Call GridFormat()

        ' Only the first column is checked. It gets the caption "ID" when its name contains
        ' ID_SYS.
        If InStr(devGridView.Columns(0).Name.ToUpper, "ID_SYS") <> 0 Then
            devGridView.Columns(0).Caption = "ID"
        End If

        If m_GroupColumnName <> String.Empty Then
            ' The grouping column is sorted in descending order and all its groups are expanded,
            ' so rows are visible without clicking.
            devGridView.Columns(m_GroupColumnName).Group()
            devGridView.Columns(m_GroupColumnName).SortOrder = DevExpress.Data.ColumnSortOrder.Descending

            devGridView.ExpandAllGroups()
        End If

        If m_OrderColumnName <> String.Empty Then devGridView.Columns(m_OrderColumnName).SortOrder = DevExpress.Data.ColumnSortOrder.Descending
        If m_BestFitColumns Then devGridView.BestFitColumns()

        'carattrerizzazione grigla per tipo di ricerca
        Select Case m_TipoRicerca.ToUpper
            Case "GOC"
                devGridView.Columns("Id_cli").Visible = False
                devGridView.Columns("Id_Pag").Visible = False
            Case "GOF"
                devGridView.Columns("Id_for").Visible = False
                devGridView.Columns("Id_Pag").Visible = False
            Case "SAC"
                devGridView.Columns("Stato").Width = 30
                devGridView.Columns("Quantita").Width = 30
            Case "DFT"
                btnNuovo.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                btnModifica.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            Case "LDI"
                devGridView.Columns("id_sys").Visible = False
                devGridView.Columns("id_lav").Visible = False
                btnIniziaLavorazione.Caption = "Crea Ciclo di Lavoro"
            Case "SCT"
                devGridView.Columns("pallinatura_euro").Visible = False
                devGridView.Columns("pallinatura_euro_1").Visible = False
                devGridView.Columns("id_for").Visible = False
        End Select

        ' The string comparison with "1000" means the "Primi 1000" label appears only when the cap
        ' is active and exactly 1000 rows came back. Smaller results show the real count.
        If btnTutti.Checked = False And devGridView.DataRowCount.ToString = "1000" Then
            lblRecordCount.Text = "Primi 1000 Record"
        Else
            lblRecordCount.Text = "N° Record: " & devGridView.DataRowCount.ToString
        End If

        If m_TipoRicerca.ToUpper = "MAG" Then
            btnInvioReport.Enabled = True
            ' The report button is enabled only for MAG, since the CSV export reads
            ' nAccettazioniAttive and the other MAG columns. Filtering on display text lets the
            ' numeric counts be filtered like text.
            devGridView.Columns("nAccettazioniAttive").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            devGridView.Columns("nAccettazioniAttive").FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Sub CreateFileToSendEmail()

        Try

            ' m_Local_Dir_Download is concatenated with the file name directly, so it must end
            ' with a path separator. Any earlier export is deleted first.
            If File.Exists(m_Local_Dir_Download & "ReportVerniciSottoscorta.csv") Then File.Delete(m_Local_Dir_Download & "ReportVerniciSottoscorta.csv")

            Using oFile As StreamWriter = File.CreateText(m_Local_Dir_Download & "ReportVerniciSottoscorta.csv")
            Dim riga As String = ""

            ' The header has ten fields, each followed by a semicolon, including the last. Data
            ' lines use the same layout.
            riga = "Prodotto;" &
                   "Specifica;" &
                   "Descrizione;" &
                   "Color;" &
                   "PuntoRiordino;" &
                   "KitTot;" &
                   "KitScad;" &
                   "KitNonScaduti;" &
                   "Sottoscorta;" &
                   "AccettazioniAttive;"

            oFile.WriteLine(riga)

            For i = 0 To devGridView.RowCount - 1

                Dim rigaCsv As String = ""

                ' Only rows whose SottoScorta cell reads exactly "SI" are exported.
                If devGridView.GetRowCellValue(i, "SottoScorta").ToString = "SI" Then

                    Dim Prodotto As String = devGridView.GetRowCellValue(i, "Prodotto").ToString
                    Dim Specifica As String = devGridView.GetRowCellValue(i, "Specifica").ToString
                    Dim Descrizione As String = devGridView.GetRowCellValue(i, "Descrizione").ToString
                    Dim Color As String = devGridView.GetRowCellValue(i, "color").ToString
                    Dim PuntoRiordino As String = devGridView.GetRowCellValue(i, "PuntoRiordino").ToString
                    Dim KitTot As String = devGridView.GetRowCellValue(i, "KitTot").ToString
                    ' The header name KitScad maps to the grid column KitScaduto, and Color is
                    ' read from the lowercase column "color".
                    Dim KitScaduti As String = devGridView.GetRowCellValue(i, "KitScaduto").ToString
                    Dim KitNonScaduti As String = devGridView.GetRowCellValue(i, "KitNonScaduti").ToString
                    Dim SottoScorta As String = devGridView.GetRowCellValue(i, "SottoScorta").ToString
                    Dim nAccettazioniAttive As String = devGridView.GetRowCellValue(i, "nAccettazioniAttive").ToString

                    rigaCsv = Prodotto & ";" &
                                           Specifica & ";" &
                                           Descrizione & ";" &
                                           Color & ";" &
                                           PuntoRiordino & ";" &
                                           KitTot & ";" &
                                           KitScaduti & ";" &
                                           KitNonScaduti & ";" &
                                           SottoScorta & ";" &
                                           nAccettazioniAttive & ";"

                    ' Trim strips only the outer whitespace of the assembled line, not spaces
                    ' inside individual fields.
                    oFile.WriteLine(rigaCsv.Trim)

                End If

            Next

            oFile.Flush()
            oFile.Close()
            End Using

        Catch ex As Exception

            ' Errors are only shown to the user and not rethrown, so callers cannot tell whether
            ' the file was written.
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub GridFormat()

        ' The grid is read-only. Selection and filtering happen through the auto-filter row set up
        ' next.
        devGridView.OptionsBehavior.Editable = False

        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowAutoFilterRow = True
        ' Focusing the auto-filter row, together with ShowEditor at the end, lets the user start
        ' typing a filter immediately. The filter goes in m_FilterColumnName, or in the first
        ' column when that name is empty.
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle

        If m_FilterColumnName.ToString = String.Empty Then
            devGridView.FocusedColumn = devGridView.Columns(0)
        Else
            devGridView.FocusedColumn = devGridView.Columns(m_FilterColumnName.ToString)
        End If

        If m_SelectionModeCheckBox Then
            devGridView.OptionsSelection.MultiSelect = True
            ' Checkbox selection also shows a checkbox on group rows, so a whole group can be
            ' selected at once.
            devGridView.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect
            devGridView.OptionsSelection.ShowCheckBoxSelectorInGroupRow = DevExpress.Utils.DefaultBoolean.True
        End If

        ' This test does not use ToUpper, unlike the other checks on m_TipoRicerca, so FTV matches
        ' only in upper case. It enables plain multi-select without checkboxes.
        If m_TipoRicerca = "FTV" Then
            devGridView.OptionsSelection.MultiSelect = True
        End If

        devGridView.ShowEditor()

        'campo ID va fissato (size 1 col)
        devGridView.Columns(0).OptionsColumn.FixedWidth = True

    End Sub

End Class
