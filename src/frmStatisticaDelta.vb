''' <summary>
''' Builds a per-customer quantity statistic over a date range and shows it in an editable grid that
''' can be exported or printed. Every refresh goes through btnFiltra_Click, which copies the form's
''' filters into the m-prefixed fields. getDataTableGrid then runs one grouped query per measure
''' into the dtTable fields and binds an empty dtTableGrid. CompilaGrid reads the active customers
''' and fills one row for each from those tables, so it must follow getDataTableGrid for the same
''' filters. Printing copies dtTableGrid and keeps only the rows whose first column is ticked.
''' </summary>
Public Class frmStatisticaDelta
    'Datatables
    Dim dtTableGrid As New DataTable
    ''' <summary>
    ''' Each of these tables holds id_cli and one summed quantity. getDataTableGrid rebuilds them on
    ''' every refresh, and only CompilaGrid reads them.
    ''' </summary>
    Dim dtTableRegresso As New DataTable
    Dim dtTableEntrata As New DataTable
    Dim dtTableLavorazione As New DataTable
    Dim dtTableUscita As New DataTable
    Dim dtTableContoTerzi As New DataTable
    Dim dtTableRitardo As New DataTable
    Dim dtTableAnticipo As New DataTable

    ''' <summary>
    ''' These fields hold the filter snapshot taken by btnFiltra_Click. The starting dates are
    ''' replaced there before any query runs, because Load always refreshes once. The string literal
    ''' is converted to Date with the current culture.
    ''' </summary>
    Dim mData1 As Date = "01/10/2014"
    Dim mData2 As Date = "08/10/2014"
    Dim mClientePrincipale As String = String.Empty
    ''' <summary>
    ''' When mTipo is 0 the last column comes from the Ritardo table, and any other value takes it
    ''' from the Anticipo table. When mEscludiZero is 1, customers whose quantity columns are all
    ''' zero are dropped.
    ''' </summary>
    Dim mTipo As Integer = 0
    ''' <summary>
    ''' mRitardi holds the chosen delay cause. If Val of it is zero or less, which includes an empty
    ''' value, every query leaves the cause filter off.
    ''' </summary>
    Dim mRitardi As String = String.Empty
    Dim mEscludiZero As Integer = 1

    Private Sub frmStatisticaDelta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The default range runs from today to seven days later, the same gap that
        ' txtDataDal_Validated keeps.
        Me.txtDataDal.Text = Today
        Me.txtDataAl.Text = DateAdd("d", 7, Today)

        cmbTipo.SelectedIndex = 0
        ' Index 1 is the excluding setting, so all-zero customers are hidden by default.
        cmbEscludiZero.SelectedIndex = 1

        ' The combo is filled before the first refresh, which reads its EditValue into mRitardi.
        CompilaCombo(cmbInfoRitardiLavorazione, "causali_ritardo", "id_sys", "descrizione", "WHERE flag='A'", True, "")

        ' The refresh is called directly because the combo handlers act only when their control
        ' has focus, and the assignments above don't give it.
        btnFiltra_Click(Nothing, Nothing)

    End Sub

    Private Sub frmStatisticaDelta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves to the next control as Tab would, and marking the key handled stops it from
        ' reaching the control.
        If e.KeyChar = ChrW(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Creates a fresh, empty dtTableGrid and rebuilds each per-customer measure table from the
    ''' current filter fields. The grid is bound while still empty, and CompilaGrid adds its rows
    ''' afterward.
    ''' </summary>
    Private Sub getDataTableGrid()
        Dim sWhere As String = String.Empty

        dtTableGrid = New DataTable
        dtTableGrid.Columns.Add("Check", Type.GetType("System.Boolean"))
        dtTableGrid.Columns.Add("Codice", Type.GetType("System.Int32"))
        dtTableGrid.Columns.Add("Cliente", Type.GetType("System.String"))
        dtTableGrid.Columns.Add("Regresso", Type.GetType("System.Decimal"))
        dtTableGrid.Columns.Add("Entrata", Type.GetType("System.Decimal"))
        dtTableGrid.Columns.Add("Lavorazione", Type.GetType("System.Decimal"))
        dtTableGrid.Columns.Add("Uscita", Type.GetType("System.Decimal"))
        dtTableGrid.Columns.Add("Residuo", Type.GetType("System.Decimal"))
        dtTableGrid.Columns.Add("ContoTerzi", Type.GetType("System.Decimal"))
        dtTableGrid.Columns.Add("RitardoAnticipo", Type.GetType("System.Decimal"))

        ' A Nothing tag becomes empty here. VB compares a Nothing string as empty, so the later <>
        ' Nothing and <> String.Empty tests give the same answer.
        If mClientePrincipale = Nothing Then mClientePrincipale = String.Empty

        'Tabella temporanea per regresso -----------------------------------------------------------------------------
        sWhere = "SELECT accettazioni.id_cli, SUM(accettazioni.quantita) AS Regresso  " & _
                "FROM accettazioni, partnumber " & _
                "WHERE  accettazioni.id_par=partnumber.id_sys " & _
                "AND accettazioni.data_ricezione <'" & Format(mData1, "yyyy-MM-dd") & "' " & _
                "AND accettazioni.flag='A' AND accettazioni.stato='L'"
        ' Regresso sums the quantity received before mData1 that is still in state L, and unlike
        ' the range measures it takes no delay-cause filter. Val turns the tag into a number, so a
        ' tag of "12" adds id_clp='12'.
        If mClientePrincipale <> Nothing Then
            sWhere = sWhere & " AND partnumber.id_clp='" & Val(mClientePrincipale) & "'"
        End If
        sWhere = sWhere & "GROUP BY accettazioni.id_cli"
        ' Each query is handed to getDataTable and its result replaces the previous table.
        ' CompilaGrid later reads each sum by the alias given after AS.
        dtTableRegresso = getDataTable("Regresso", sWhere)

        'Tabella temporanea per entrata ------------------------------------------------------------------------------
        sWhere = "SELECT accettazioni.id_cli, SUM(accettazioni.quantita) AS Entrata " & _
                "FROM accettazioni, partnumber  " & _
                "WHERE accettazioni.id_par=partnumber.id_sys " & _
                "AND  accettazioni.data_ricezione Between '" & Format(mData1, "yyyy-MM-dd") & _
                "' AND '" & Format(mData2, "yyyy-MM-dd") & "' AND accettazioni.flag='A'"
        ' Entrata counts active receptions in the range whatever their state, and Between includes
        ' both end dates.
        If mClientePrincipale <> String.Empty Then
            sWhere = sWhere & " AND partnumber.id_clp='" & Val(mClientePrincipale) & "'"
        End If
        If Val(mRitardi) > 0 Then
            sWhere = sWhere & " AND accettazioni.id_ritardo='" & Val(mRitardi) & "'"
        End If
        sWhere = sWhere & "GROUP BY accettazioni.id_cli"
        dtTableEntrata = getDataTable("Entrata", sWhere)

        'Tabella temporanea per lavorazione--------------------------------------------------------------------------
        sWhere = "SELECT accettazioni.id_cli, SUM(accettazioni.quantita) AS Lavorazione " & _
                  "From accettazioni, partnumber  " & _
                  "WHERE accettazioni.id_par=partnumber.id_sys " & _
                  "AND  accettazioni.data_ricezione Between '" & Format(mData1, "yyyy-MM-dd") & _
                  "' AND '" & Format(mData2, "yyyy-MM-dd") & "' AND accettazioni.flag='A' AND accettazioni.stato='L'"
        ' Lavorazione uses the same range as Entrata but counts only receptions still in state L.
        If mClientePrincipale <> String.Empty Then
            sWhere = sWhere & " AND partnumber.id_clp='" & Val(mClientePrincipale) & "'"
        End If
        If Val(mRitardi) > 0 Then
            sWhere = sWhere & " AND accettazioni.id_ritardo='" & Val(mRitardi) & "'"
        End If
        sWhere = sWhere & "GROUP BY accettazioni.id_cli"
        dtTableLavorazione = getDataTable("Lavorazione", sWhere)

        'Tabella temporanea per Uscite -------------------------------------------------------------------------------
        sWhere = "SELECT bolle.id_cli, Sum(bolle_item.qnt_spedita) AS Uscita " & _
                "FROM ((bolle_item " & _
                "INNER JOIN bolle ON bolle_item.id_bol = bolle.id_sys) " & _
                "INNER JOIN accettazioni ON bolle_item.id_acc = accettazioni.id_sys) " & _
                " INNER JOIN partnumber ON accettazioni.id_par = partnumber.id_sys " & _
                " WHERE  bolle.data Between '" & Format(mData1, "yyyy-MM-dd") & _
                "' AND '" & Format(mData2, "yyyy-MM-dd") & "' AND bolle.flag='A' "
        ' Uscita sums the shipped quantity on delivery notes dated in the range, joined back to
        ' the reception to reach partnumber and the delay cause. It is grouped by the note's
        ' customer, not the reception's.
        If mClientePrincipale <> String.Empty Then
            sWhere = sWhere & " AND partnumber.id_clp='" & Val(mClientePrincipale) & "'"
        End If
        If Val(mRitardi) > 0 Then
            sWhere = sWhere & " AND accettazioni.id_ritardo='" & Val(mRitardi) & "'"
        End If
        sWhere = sWhere & "GROUP BY bolle.id_cli"
        dtTableUscita = getDataTable("Uscita", sWhere)

        'Tabella temporanea per conto terzi --------------------------------------------------------------------------
        sWhere = "SELECT accettazioni.id_cli, SUM(bolle_item.qnt_spedita) AS ContoTerzi " & _
                "FROM accettazioni, partnumber, bolle, bolle_item " & _
                " WHERE partnumber.id_sys=accettazioni.id_par AND bolle.id_sys=bolle_item.id_bol" & _
                " AND accettazioni.id_sys=bolle_item.id_acc AND data Between '" & Format(mData1, "yyyy-MM-dd") & _
                "' AND '" & Format(mData2, "yyyy-MM-dd") & "' AND bolle.id_for>0"
        ' ContoTerzi sums shipped quantity only from notes whose id_for is above zero, and it is
        ' grouped by the reception's customer.
        If mClientePrincipale <> String.Empty Then
            sWhere = sWhere & " AND partnumber.id_clp='" & Val(mClientePrincipale) & "'"
        End If
        If Val(mRitardi) > 0 Then
            sWhere = sWhere & " AND accettazioni.id_ritardo='" & Val(mRitardi) & "'"
        End If
        sWhere = sWhere & " GROUP BY accettazioni.id_cli"
        dtTableContoTerzi = getDataTable("ContoTerzi", sWhere)

        'Tabella temporanea per ritardo ------------------------------------------------------------------------------
        sWhere = "SELECT accettazioni.id_cli, SUM(accettazioni.quantita) AS Ritardo " & _
                "FROM accettazioni, partnumber " & _
                "WHERE partnumber.id_sys=accettazioni.id_par" & _
                " AND accettazioni.data_consegna < '" & Format(mData2, "yyyy-MM-dd") & "' AND accettazioni.stato='L' AND accettazioni.flag='A'"

        ' Ritardo has no lower bound. Every active reception in state L whose delivery date falls
        ' before mData2 counts, whatever its reception date.
        If mClientePrincipale <> Nothing Then
            sWhere = sWhere & " AND partnumber.id_clp='" & Val(mClientePrincipale) & "'"
        End If
        If Val(mRitardi) > 0 Then
            sWhere = sWhere & " AND accettazioni.id_ritardo='" & Val(mRitardi) & "'"
        End If
        sWhere = sWhere & " GROUP BY accettazioni.id_cli"

        dtTableRitardo = getDataTable("Ritardo", sWhere)

        'Tabella temporanea per anticipo -----------------------------------------------------------------------------
        sWhere = "SELECT accettazioni.id_cli, sum(accettazioni.quantita) AS Anticipo " & _
                "FROM accettazioni, partnumber" & _
                " WHERE partnumber.id_sys=accettazioni.id_par" & _
                " AND accettazioni.data_ricezione Between '" & Format(mData1, "yyyy-MM-dd") & "' AND '" & Format(mData2, "yyyy-MM-dd") & "'" & _
                " AND accettazioni.data_fine_lavorazione<accettazioni.data_consegna AND accettazioni.stato='F'"

        ' Anticipo covers receptions in the range whose processing end date is before the delivery
        ' date, with state F. The delay-cause filter and the flag test are not applied to it.
        If mClientePrincipale <> Nothing Then
            sWhere = sWhere & " AND partnumber.id_clp='" & Val(mClientePrincipale) & "'"
        End If
        sWhere = sWhere & " GROUP BY accettazioni.id_cli"
        dtTableAnticipo = getDataTable("Anticipo", sWhere)

        ' The table is bound before CompilaGrid fills it, so the rows added there reach the grid
        ' through the binding.
        devGrid.DataSource = dtTableGrid

    End Sub

    Private Sub btnAggiorna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        btnFiltra_Click(Nothing, Nothing)
    End Sub

    Private Sub btnFiltri_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' Opens the grid's filter editor with the Cliente column preselected.
        devGridView.ShowFilterEditor(devGridView.Columns("Cliente"))
    End Sub

    ''' <summary>
    ''' Prints only the ticked rows of the current grid. The title carries the filter dates and,
    ''' when a main customer is set, that customer's name.
    ''' </summary>
    Private Sub StampaStatistica()
        Dim sTitolo As String = String.Empty
        Dim dtTableStampa As DataTable
        Dim i As Integer = 0

        sTitolo = "Data Dal " & mData1 & " Al " & mData2
        If mClientePrincipale <> String.Empty Then
            sTitolo = sTitolo & " - " & txtClientePrincipale.Text
        End If

        ' Commits a tick still being edited in the grid into dtTableGrid, so that the copy below
        ' includes the user's last click.
        devGridView.CloseEditor()
        devGridView.UpdateCurrentRow()

        ' Works on a copy, so deleting unticked rows leaves the grid and its ticks untouched.
        dtTableStampa = dtTableGrid.Copy

        ' Walks backward so that removing a row never shifts a row not yet visited. The Boolean is
        ' compared with the cell's text, so rows whose tick reads False are dropped.
        For i = dtTableStampa.Rows.Count - 1 To 0 Step -1
            If dtTableStampa.Rows(i).Item(0).ToString = False Then
                dtTableStampa.Rows(i).Delete()
            End If
        Next

        ' If nothing is ticked, the method ends here with a warning and no report.
        If dtTableStampa.Rows.Count = 0 Then
            MsgBox("Attenzione, non ci sono dati da stampare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Call ReportStatDelta(dtTableStampa, "Statistiche Delta - " & cmbTipo.Text, sTitolo, cmbTipo.Text)
        dtTableStampa.Dispose()

    End Sub

    Private Sub btnEsporta_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim SaveFileDlg As New SaveFileDialog
        Dim sNomeFileCompleto As String = String.Empty

        ' After export, the file is opened at once with whatever program the system links to .xls
        ' files.
        SaveFileDlg.Filter = "Export Excel|*.xls"
        If SaveFileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sNomeFileCompleto = SaveFileDlg.FileName
            If sNomeFileCompleto <> String.Empty Then
                devGrid.ExportToXls(sNomeFileCompleto)
                Process.Start(sNomeFileCompleto)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Central refresh used by Load and by every filter control. It checks the dates, snapshots the
    ''' filters into the fields, then rebuilds the tables and the grid in that order.
    ''' </summary>
    Private Sub btnFiltra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltra.Click
        ' Both boxes must hold a date. They are parsed with the current culture, the same culture
        ' Load uses to write them.
        If Not IsDate(txtDataDal.Text) Or Not IsDate(txtDataAl.Text) Then
            MsgBox("Attenzione, controllare le date Dal e Al.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        mData1 = CDate(txtDataDal.Text)
        mData2 = CDate(txtDataAl.Text)
        ' The tag holds the id set by btnClientePrincipaleRicerca, or is empty when no customer is
        ' chosen.
        mClientePrincipale = Me.txtClientePrincipale.Tag
        mTipo = cmbTipo.SelectedIndex
        mRitardi = cmbInfoRitardiLavorazione.EditValue
        mEscludiZero = cmbEscludiZero.SelectedIndex
        Call getDataTableGrid()
        Call CompilaGrid()
    End Sub
    ''' <summary>
    ''' Reads every active customer in name order and adds one grid row for each, filling the
    ''' measures from the tables that getDataTableGrid built.
    ''' </summary>
    Sub CompilaGrid()
        Dim mySqlConn As New MySql.Data.MySqlClient.MySqlConnection
        Dim mySqlCmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim myReader As MySql.Data.MySqlClient.MySqlDataReader = Nothing
        Dim mySql As String = String.Empty
        Dim dblRegresso As Decimal = 0
        Dim DrSelect() As DataRow

        Me.Cursor = Cursors.WaitCursor

        mySqlConn.ConnectionString = m_ConnectionString
        ' The Finally block releases the reader, command and connection and restores the cursor
        ' even when a query fails. The error itself still reaches the caller.
        Try
        mySqlConn.Open()

        mySql = "SELECT *" & _
                " FROM clienti " & _
                " WHERE flag='A' " & _
                " ORDER BY ragione"

        mySqlCmd.Connection = mySqlConn
        mySqlCmd.CommandText = mySql

        myReader = mySqlCmd.ExecuteReader

        Do While myReader.Read
            Dim rNewRow As DataRow = dtTableGrid.Rows.Add
            ' Every row starts at zero, so a customer absent from a table shows 0 rather than an
            ' empty cell. These column names differ only in case from the declared ones, and
            ' DataTable column lookup ignores case.
            rNewRow.Item("CHECK") = 0
            rNewRow.Item("CODICE") = myReader("id_sys")
            rNewRow.Item("CLIENTE") = myReader("ragione")
            rNewRow.Item("REGRESSO") = 0
            rNewRow.Item("ENTRATA") = 0
            rNewRow.Item("LAVORAZIONE") = 0
            rNewRow.Item("USCITA") = 0
            rNewRow.Item("RESIDUO") = 0
            rNewRow.Item("CONTOTERZI") = 0
            rNewRow.Item("RITARDOANTICIPO") = 0

            'Entrata
            DrSelect = dtTableEntrata.Select("id_cli='" & myReader("id_sys") & "'")
            ' Only the first match is used, and since each table is grouped by id_cli it holds one
            ' row per customer.
            If DrSelect.Length > 0 Then
                rNewRow.Item("Entrata") = DrSelect(0).Item("Entrata").ToString
            End If
            'Lavorazione
            DrSelect = dtTableLavorazione.Select("id_cli='" & myReader("id_sys") & "'")
            If DrSelect.Length > 0 Then
                rNewRow.Item("Lavorazione") = DrSelect(0).Item("Lavorazione").ToString
            End If
            'Uscita
            DrSelect = dtTableUscita.Select("id_cli='" & myReader("id_sys") & "'")
            If DrSelect.Length > 0 Then
                rNewRow.Item("Uscita") = DrSelect(0).Item("Uscita").ToString
            End If
            'ContoTerzi
            DrSelect = dtTableContoTerzi.Select("id_cli='" & myReader("id_sys") & "'")
            If DrSelect.Length > 0 Then
                rNewRow.Item("ContoTerzi") = DrSelect(0).Item("ContoTerzi").ToString
            End If
            'Regresso
            DrSelect = dtTableRegresso.Select("id_cli='" & myReader("id_sys") & "'")
            If DrSelect.Length > 0 Then
                ' Regresso combines the earlier backlog with this period's flow as base + Uscita +
                ' Lavorazione - Entrata. With base 10, Uscita 5, Lavorazione 3 and Entrata 8 it
                ' gives 10.
                dblRegresso = Val(DrSelect(0).Item("Regresso").ToString) + Val(rNewRow.Item("Uscita")) + Val(rNewRow.Item("Lavorazione")) - Val(rNewRow.Item("Entrata"))
            Else
                ' Without a base row the same sum starts from zero. With Uscita 2, Lavorazione 0
                ' and Entrata 5 it gives -3, which the next line clamps to 0.
                dblRegresso = Val(rNewRow.Item("Uscita")) + Val(rNewRow.Item("Lavorazione")) - Val(rNewRow.Item("Entrata"))
            End If
            If dblRegresso < 0 Then dblRegresso = 0
            ' Residuo is then computed as Regresso + Entrata - Uscita. The first example gives 10
            ' + 8 - 5 = 13, and the second gives 0 + 5 - 2 = 3.
            rNewRow.Item("Regresso") = dblRegresso
            'Residuo
            rNewRow.Item("Residuo") = dblRegresso + Val(rNewRow.Item("Entrata")) - Val(rNewRow.Item("Uscita"))
            'Ritardo
            If mTipo = 0 Then
                ' When mTipo is 0 the column takes the Ritardo sum, and the else branch puts the
                ' Anticipo sum into the same column.
                DrSelect = dtTableRitardo.Select("id_cli='" & myReader("id_sys") & "'")
                If DrSelect.Length > 0 Then
                    rNewRow.Item("RitardoAnticipo") = DrSelect(0).Item("Ritardo").ToString
                End If
            Else
                DrSelect = dtTableAnticipo.Select("id_cli='" & myReader("id_sys") & "'")
                If DrSelect.Length > 0 Then
                    rNewRow.Item("RitardoAnticipo") = DrSelect(0).Item("Anticipo").ToString
                End If
            End If

            ' The zero test skips RitardoAnticipo, so a customer with only delayed or early
            ' quantity is still removed. Calling Delete on a row added in this pass removes it
            ' from the table outright.
            If mEscludiZero = 1 Then
                If rNewRow.Item("Regresso") = 0 And rNewRow.Item("Entrata") = 0 And rNewRow.Item("Lavorazione") = 0 And _
                   rNewRow.Item("Uscita") = 0 And rNewRow.Item("Residuo") = 0 And rNewRow.Item("ContoTerzi") = 0 Then
                    rNewRow.Delete()
                End If
            End If

        Loop

        ' Formatting runs after the loop, once all rows exist for the summaries to total.
        Call GridFormat()

        Finally
        mySqlCmd.Dispose()
        If myReader IsNot Nothing Then myReader.Close()
        mySqlConn.Close()

        Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Makes the tick column the only editable one and fixes the column widths. It adds a count on
    ''' Codice and sums on every quantity column, and captions the last column from cmbTipo, which
    ''' btnFiltra_Click also read into mTipo.
    ''' </summary>
    Private Sub GridFormat()

        devGridView.OptionsBehavior.Editable = True
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        ' Focus starts on the auto-filter row.
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle

        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        devGridView.ShowEditor()

        devGridView.Columns("Check").OptionsColumn.FixedWidth = True
        devGridView.Columns("Check").Width = 40
        devGridView.Columns("Check").Caption = " "
        devGridView.Columns("Codice").OptionsColumn.FixedWidth = True
        devGridView.Columns("Codice").Width = 85
        devGridView.Columns("Codice").OptionsColumn.AllowEdit = False
        devGridView.Columns("Cliente").OptionsColumn.AllowEdit = False
        devGridView.Columns("Regresso").OptionsColumn.FixedWidth = True
        devGridView.Columns("Regresso").Width = 85
        devGridView.Columns("Regresso").OptionsColumn.AllowEdit = False
        devGridView.Columns("Entrata").OptionsColumn.FixedWidth = True
        devGridView.Columns("Entrata").Width = 85
        devGridView.Columns("Entrata").OptionsColumn.AllowEdit = False
        devGridView.Columns("Lavorazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("Lavorazione").Width = 85
        devGridView.Columns("Lavorazione").OptionsColumn.AllowEdit = False
        devGridView.Columns("Uscita").OptionsColumn.FixedWidth = True
        devGridView.Columns("Uscita").Width = 85
        devGridView.Columns("Uscita").OptionsColumn.AllowEdit = False
        devGridView.Columns("Residuo").OptionsColumn.FixedWidth = True
        devGridView.Columns("Residuo").Width = 85
        devGridView.Columns("Residuo").OptionsColumn.AllowEdit = False
        devGridView.Columns("ContoTerzi").OptionsColumn.FixedWidth = True
        devGridView.Columns("ContoTerzi").Width = 85
        devGridView.Columns("ContoTerzi").OptionsColumn.AllowEdit = False
        devGridView.Columns("RitardoAnticipo").OptionsColumn.FixedWidth = True
        devGridView.Columns("RitardoAnticipo").Width = 85
        devGridView.Columns("RitardoAnticipo").OptionsColumn.AllowEdit = False

        devGridView.Columns("Codice").Summary.Clear()
        devGridView.Columns("Codice").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N° Record {0:N0}")
        devGridView.Columns("Codice").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near

        devGridView.Columns("Regresso").Summary.Clear()
        devGridView.Columns("Regresso").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")

        devGridView.Columns("Entrata").Summary.Clear()
        devGridView.Columns("Entrata").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")

        devGridView.Columns("Lavorazione").Summary.Clear()
        devGridView.Columns("Lavorazione").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")

        devGridView.Columns("Uscita").Summary.Clear()
        devGridView.Columns("Uscita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")
        devGridView.Columns("Residuo").Summary.Clear()
        devGridView.Columns("Residuo").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")

        devGridView.Columns("ContoTerzi").Summary.Clear()
        devGridView.Columns("ContoTerzi").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")

        devGridView.Columns("RitardoAnticipo").Summary.Clear()
        devGridView.Columns("RitardoAnticipo").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "{0:N0}")

        If cmbTipo.SelectedIndex = 0 Then
            devGridView.Columns("RitardoAnticipo").Caption = "Qnt. in ritardo"
        Else
            devGridView.Columns("RitardoAnticipo").Caption = "Qnt. in anticipo"
        End If


    End Sub

    Private Sub txtDataDal_Validated(sender As Object, e As EventArgs) Handles txtDataDal.Validated
        ' Keeps the range at seven days whenever the start date is valid. This handler changes the
        ' end date but does not refresh.
        If IsDate(txtDataDal.Text) Then Me.txtDataAl.Text = DateAdd("d", 7, txtDataDal.Text)
    End Sub

    Private Sub btnClientePrincipaleRicerca_Click(sender As Object, e As EventArgs) Handles btnClientePrincipaleRicerca.Click
        Dim frmSelect As New frmSceltaDati
        Dim DrSelect As DataRow = Nothing

        ' Opens the selection dialog in CLP search mode, filtered on Descrizione. On OK the name
        ' goes into the text box and the id into the Tag that btnFiltra_Click reads. On cancel
        ' both are cleared, which drops the customer filter.
        frmSelect.m_TipoRicerca = "CLP"
        frmSelect.m_FilterColumnName = "Descrizione"
        If frmSelect.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DrSelect = frmSelect.m_DataRowSelect
            txtClientePrincipale.Text = DrSelect("Descrizione").ToString
            txtClientePrincipale.Tag = DrSelect("Id_sys").ToString
        Else
            txtClientePrincipale.Text = String.Empty
            txtClientePrincipale.Tag = String.Empty
        End If
        frmSelect.Dispose()

        ' Moves focus on, then refreshes with the new customer filter.
        System.Windows.Forms.SendKeys.Send("{TAB}")
        btnFiltra_Click(Nothing, Nothing)

    End Sub

    Private Sub cmbTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipo.SelectedIndexChanged
        ' Refreshing only while the combo is focused keeps changes made in code, such as those in
        ' Load, from running extra queries.
        If Me.cmbTipo.Focused Then
            btnFiltra_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cmbEscludiZero_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEscludiZero.SelectedIndexChanged
        If Me.cmbEscludiZero.Focused Then
            btnFiltra_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cmbInfoRitardiLavorazione_EditValueChanged(sender As Object, e As EventArgs) Handles cmbInfoRitardiLavorazione.EditValueChanged
        If Me.cmbInfoRitardiLavorazione.Focused Then
            btnFiltra_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtDataAl_Validated(sender As Object, e As EventArgs) Handles txtDataAl.Validated
        ' Refreshes only when the user leaves the end-date box, not when the text is changed in
        ' code.
        If Me.txtDataAl.Focused Then
            btnFiltra_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnArchivioStatistiche_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnArchivioStatistiche.ItemClick

        Dim frmSelect As New frmSceltaDati
        Dim dr As DataRow = Nothing

        frmSelect.m_TipoRicerca = "SDE"
        If frmSelect.ShowDialog() = Windows.Forms.DialogResult.OK Then
            dr = frmSelect.m_DataRowSelect
        End If
        frmSelect.Dispose()

    End Sub

    Private Sub btnStampaConvalida_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaConvalida.ItemClick
        Dim frmConvalida As New frmStatisticaDeltaConvalida
        Dim Risposta As DialogResult

        ' Passes the current dates to the confirmation form. The result is read before Dispose,
        ' and printing happens only on OK.
        With frmConvalida
            .txtDataDal.Text = Me.txtDataDal.Text
            .txtDataAl.Text = Me.txtDataAl.Text
            .ShowDialog()
            Risposta = .DialogResult
            .Dispose()
        End With

        If Risposta = Windows.Forms.DialogResult.OK Then
            Call StampaStatistica()
        End If

    End Sub
    Private Sub btnStampaAll_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaAll.ItemClick
        Dim i As Integer = 0

        ' Ticks every row in dtTableGrid itself, so the ticks stay set in the grid after printing.
        For i = dtTableGrid.Rows.Count - 1 To 0 Step -1
            dtTableGrid.Rows(i).Item(0) = True
        Next

        Call StampaStatistica()
    End Sub
    Private Sub btnStampaSelect_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaSelect.ItemClick
        ' Prints only the rows the user ticked by hand.
        Call StampaStatistica()
    End Sub
End Class
