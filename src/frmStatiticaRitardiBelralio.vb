' Builds a weekly delay report for one year from the MySQL acceptance data. A run starts from the
' toolbar or filter button and picks one of two loaders by the work-type combo:
' CompilaGridStatoTerminato uses each record's completion date, and CompilaGridStatoAttivo takes
' records with stato 'L' and treats today as their end. Either loader fills a working table and
' hands it to getSettimana, which walks the year week by week, measures each record's delay with
' getGiorniLeadTime, and appends one row per week to the shared dtGrid. The search buttons store
' the selected ids in each text box's Tag, and the query builders read those Tags.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils

Public Class frmStatiticaRitardiBelralio
    ''' <summary>
    ''' Shared result table bound to devGrid; it is rebuilt on Load, each loader clears its rows
    ''' before a run, and getSettimana appends the weekly rows to it.
    ''' </summary>
    Dim dtGrid As New DataTable

    Private Sub frmStatiticaRitardiBelralio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The year defaults to the current one; both loaders refuse to run unless this text is
        ' exactly four characters long.
        Me.txtAnno.Text = Today.Year
        Me.cmbTipoReport.SelectedIndex = 0
        Me.cmbTipoRepilogo.SelectedIndex = 0
        Me.cmbTipoLavorazioni.SelectedIndex = 0

        ' Column order must match the Rows.Add call in getSettimana, and the names Anno, Date and
        ' Settimana are the ones GridFormat addresses.
        dtGrid = New DataTable("dtGrid")
        dtGrid.Columns.Add("Anno", GetType(Integer))
        dtGrid.Columns.Add("Date", GetType(String))
        dtGrid.Columns.Add("Settimana", GetType(Integer))
        dtGrid.Columns.Add("Range1", GetType(Decimal))
        dtGrid.Columns.Add("Range2", GetType(Decimal))
        dtGrid.Columns.Add("Range3", GetType(Decimal))
        dtGrid.Columns.Add("Range4", GetType(Decimal))

        Me.devGrid.DataSource = dtGrid

        ' GridFormat looks up columns by name, so it must run after binding has created them.
        Me.GridFormat()
    End Sub
    ''' <summary>
    ''' Index 0 loads completed work and index 1 loads records in state 'L'; any other index does
    ''' nothing. btnFiltra_Click uses the same dispatch.
    ''' </summary>
    Private Sub btnAggiorna_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        If Me.cmbTipoLavorazioni.SelectedIndex = 0 Then
            Me.CompilaGridStatoTerminato()
        End If

        If Me.cmbTipoLavorazioni.SelectedIndex = 1 Then
            Me.CompilaGridStatoAttivo()
        End If
    End Sub
    ''' <summary>
    ''' Turns the comma-separated ids in txtTipoPN.Tag into one OR group; a Tag of "3, 7" gives "
    ''' AND ((id_tpa='3') OR (id_tpa='7'))". The leading space left by Split is dropped when the
    ''' piece is converted to Long.
    ''' </summary>
    Private Function getFiltroTipoParti()
        Dim strCondizione As String = String.Empty
        Dim arrTipoPN() As String
        Dim lngTipoPN As Long = 0
        Dim nCont As Long = 0

        ' *** RICERCA PER TIPOPN ' 
        arrTipoPN = Split(Me.txtTipoPN.Tag, ",")

        For nCont = 0 To arrTipoPN.Length - 1
            lngTipoPN = arrTipoPN(nCont)
            If nCont = 0 Then
                ' The first id opens the outer parenthesis, and the group is closed after the
                ' loop.
                strCondizione = " AND ((id_tpa='" & lngTipoPN & "')"
            Else
                strCondizione = strCondizione & " OR (id_tpa='" & lngTipoPN & "')"
            End If
        Next

        If strCondizione <> String.Empty Then
            strCondizione = strCondizione & ")"
        End If
        ' ************  *** '

        Return strCondizione
    End Function
    Private Sub CompilaGridStatoTerminato()
        Dim cntMysql As New MySqlConnection
        Dim cmdMysql As New MySqlCommand
        Dim drMysql As MySqlDataReader = Nothing
        Dim dtDati As New DataTable
        Dim sSQLSelect As String = String.Empty
        Dim nDataFine As DateTime

        ' Only the length is checked; the text is later read with Val, so non-digits still pass
        ' and become 0 or a partial number.
        If Me.txtAnno.Text.Length <> 4 Then
            MsgBox("Attenzione, l'anno deve essere un valore numerico di quattro cifre.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Clearing first makes each run replace the previous weeks instead of adding to them.
        Me.dtGrid.Rows.Clear()

        ' Working table read by getSettimana: DataA is the reception date, DataU the end date, LT
        ' the lead time and Qnt the processed quantity.
        dtDati.Columns.Add("DataA", Type.GetType("System.DateTime"))
        dtDati.Columns.Add("DataU", Type.GetType("System.DateTime"))
        dtDati.Columns.Add("LT", Type.GetType("System.Int32"))
        dtDati.Columns.Add("Qnt", Type.GetType("System.Int32"))

        cntMysql.ConnectionString = m_ConnectionString
        ' The Finally block closes the reader, disposes the connection and restores the cursor
        ' even when the query or the week loop throws.
        Try
        cntMysql.Open()

        cmdMysql.Connection = cntMysql

        ' *** RICERCA PER ANNO ' 
        sSQLSelect = "SELECT accettazioni.id_sys, accettazioni.data_ricezione, bolle.data, " & _
                     " accettazioni.qnt_lavorata, partnumber.lead_time, accettazioni.data_fine_lavorazione " & _
                     "FROM bolle, bolle_item, accettazioni, partnumber, tipo_parti, clienti WHERE " & _
                     "bolle_item.id_bol = bolle.id_sys AND bolle_item.id_acc=accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys AND partnumber.id_tpa=tipo_parti.id_sys AND accettazioni.id_cli=clienti.id_sys" & _
                     " AND year(accettazioni.data_ricezione)='" & Val(txtAnno.Text) & "'"
        ' ************* *** '

        ' *** RICERCA PER CLIENTE PRINCIPALE
        If Me.txtClientePrincipale.Text <> String.Empty Then
            ' The Tag holds the id chosen in the search dialog; the filter is applied only while
            ' the text box shows a selection.
            sSQLSelect &= " AND partnumber.id_clp=" & Val(txtClientePrincipale.Tag)
        End If
        ' ************* *** '

        ' *** RICERCA PER CLIENTE
        If Me.txtCliente.Text <> String.Empty Then
            sSQLSelect &= " AND accettazioni.id_cli=" & Val(txtCliente.Tag)
        End If
        ' ************* *** '

        ' *** RICERCA PER TIPO PARTNUMBER
        If Me.txtTipoPN.Text <> Nothing Then
            ' The condition tests the visible text, but the filter itself is built from the Tag.
            sSQLSelect += getFiltroTipoParti()
        End If
        ' ************* *** '

        sSQLSelect &= " ORDER BY accettazioni.data_ricezione"

        cmdMysql.CommandText = sSQLSelect
        ' Because of the join with bolle_item, an acceptance linked to several bolle_item rows is
        ' returned once for each of them, and each copy is counted.
        drMysql = cmdMysql.ExecuteReader

        While drMysql.Read()
            Dim sDataFine As String = String.Empty
            ' A NULL completion date becomes an empty string through ToString. Failed or empty
            ' reads fall back to the reception date below, so the record spans a single day.
            Try
                sDataFine = drMysql.Item("data_fine_lavorazione").ToString
            Catch ex As Exception
                sDataFine = String.Empty
            End Try

            If IsDate(sDataFine) Then
                nDataFine = CDate(sDataFine)
            Else
                nDataFine = drMysql.Item("data_ricezione")
            End If

            ' Passing the dates through the short-date format drops the time of day, so the week
            ' comparisons in getSettimana work on whole days.
            dtDati.Rows.Add(FormatDateTime(drMysql.Item("data_ricezione"), DateFormat.ShortDate), FormatDateTime(nDataFine, DateFormat.ShortDate), drMysql.Item("lead_time"), drMysql.Item("qnt_lavorata"))
        End While

        ' Fills dtGrid with one row per week of the requested year.
        Me.getSettimana(Val(txtAnno.Text), dtDati)

        Me.devGrid.DataSource = Me.dtGrid
        Me.devGrid.Refresh()

        Me.GridFormat()

        Finally
        cmdMysql.Dispose()
        If drMysql IsNot Nothing Then drMysql.Close()
        cntMysql.Dispose()

        Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as CompilaGridStatoTerminato, but it reads only acceptances whose stato is 'L',
    ''' without the bolle join, and uses today as every record's end date.
    ''' </summary>
    Private Sub CompilaGridStatoAttivo()
        Dim cntMysql As New MySqlConnection
        Dim cmdMysql As New MySqlCommand
        Dim drMysql As MySqlDataReader = Nothing
        Dim sSQLSelect As String
        Dim nOggi As DateTime
        Dim dtDati As New DataTable

        If Len(Me.txtAnno.Text) <> 4 Then
            MsgBox("Attenzione, l'anno deve essere un valore numerico di quattro cifre.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Me.dtGrid.Rows.Clear()

        dtDati.Columns.Add("DataA", Type.GetType("System.DateTime"))
        dtDati.Columns.Add("DataU", Type.GetType("System.DateTime"))
        dtDati.Columns.Add("LT", Type.GetType("System.Int32"))
        dtDati.Columns.Add("Qnt", Type.GetType("System.Int32"))

        cntMysql.ConnectionString = m_ConnectionString
        Try
        cntMysql.Open()
        cmdMysql.Connection = cntMysql

        ' *** RICERCA PER ANNO ' 
        sSQLSelect = "SELECT accettazioni.id_sys, accettazioni.data_ricezione,  " & _
                     "accettazioni.qnt_lavorata, partnumber.lead_time FROM  " & _
                     "accettazioni, partnumber, tipo_parti, clienti WHERE accettazioni.stato='L' " & _
                     " AND accettazioni.id_par=partnumber.id_sys AND partnumber.id_tpa=tipo_parti.id_sys AND accettazioni.id_cli=clienti.id_sys" & _
                     " AND year(accettazioni.data_ricezione)='" & Val(txtAnno.Text) & "'"
        ' ************* *** '

        ' *** RICERCA PER CLIENTE PRINCIPALE
        If Me.txtClientePrincipale.Text <> String.Empty Then
            sSQLSelect &= " AND partnumber.id_clp=" & Val(txtClientePrincipale.Tag)
        End If
        ' ************* *** '

        ' *** RICERCA PER CLIENTE
        If Me.txtCliente.Text <> String.Empty Then
            sSQLSelect &= " AND accettazioni.id_cli=" & Val(txtCliente.Tag)
        End If
        ' ************* *** '

        ' *** RICERCA PER TIPO PARTNUMBER
        If Me.txtTipoPN.Text <> Nothing Then
            sSQLSelect += getFiltroTipoParti()
        End If
        ' ************* *** '

        sSQLSelect &= " ORDER BY accettazioni.data_ricezione"

        cmdMysql.CommandText = sSQLSelect
        drMysql = cmdMysql.ExecuteReader

        While drMysql.Read()
            ' Using today as the end date means a record's delay is measured up to the end of each
            ' week it overlaps, or up to today.
            nOggi = Today
            dtDati.Rows.Add(drMysql.Item("data_ricezione"), nOggi, drMysql.Item("lead_time"), drMysql.Item("qnt_lavorata"))
        End While

        Me.getSettimana(Val(txtAnno.Text), dtDati)

        Me.devGrid.DataSource = Me.dtGrid
        Me.devGrid.Refresh()

        Me.GridFormat()

        Finally
        cmdMysql.Dispose()
        If drMysql IsNot Nothing Then drMysql.Close()
        cntMysql.Dispose()

        Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Counts the days from nData1 to nData2 inclusive whose Monday-based weekday is 1 to 5, then
    ''' subtracts the lead time. A positive result is a delay in working days. Example: Monday to
    ''' the following Monday counts six working days; with a lead time of 3 the result is 3.
    ''' </summary>
    Private Function getGiorniLeadTime(ByVal nData1 As DateTime, ByVal nData2 As DateTime, ByVal nLeadTime As Long) As Integer
        Dim lnRet As Integer = 0

        Do
            ' *** SE NON SIAMO IN SABATO LO CONSIDERIAMO
            If Weekday(nData1, FirstDayOfWeek.Monday) < 6 Then
                lnRet += 1
            End If

            ' The check comes after counting, so nData2 itself is included. If nData1 already lies
            ' after nData2, only nData1 is counted.
            If nData1 >= nData2 Then
                Exit Do
            End If

            nData1 = DateAdd("d", 1, nData1)

        Loop

        ' With zero lead time the result is just the working-day count, which is at least 1 when
        ' the start falls on a weekday.
        Return lnRet - nLeadTime
    End Function
    ''' <summary>
    ''' Splits the year into Monday-to-Sunday weeks, with a shorter first week, and for each week
    ''' sorts the matching records into four delay bands. It writes one dtGrid row per week,
    ''' including weeks with no records.
    ''' </summary>
    Private Sub getSettimana(ByVal nAnno As Integer, ByVal dtTable As DataTable)
        Dim nGiorniSet As Integer
        Dim nWeekDay As Integer
        Dim nDateFinale As DateTime
        Dim lnSettimana As Long = 0
        Dim nGiorniRitardo As Integer = 0
        Dim lnRange1 As Long = 0
        Dim lnRange2 As Long = 0
        Dim lnRange3 As Long = 0
        Dim lnRange4 As Long = 0
        Dim nCont As Integer = 0

        ' The last week to report is the one containing today for the current year, otherwise the
        ' week containing 31 December of the chosen year.
        If Val(Me.txtAnno.Text) = Year(Today) Then
            nDateFinale = Today
        Else
            nDateFinale = "31/12/" & Val(txtAnno.Text)
        End If

        ' The string is converted to a Date by the usual VB conversion; the literal is written day
        ' first.
        Dim nData1 As DateTime = "01/01/" & nAnno

        nWeekDay = Weekday(nData1, FirstDayOfWeek.Monday)
        ' The first week runs from 1 January to the first Sunday. If 1 January is a Wednesday
        ' (weekday 3), four days are added and the week ends on Sunday the 5th. If it is a Sunday,
        ' the first week is one day long.
        nGiorniSet = 7 - nWeekDay

        Dim nData2 As DateTime = DateAdd(DateInterval.Day, nGiorniSet, nData1)

        Dim nDataOra1 As DateTime = nData1
        Dim nDataOra2 As DateTime = nData2

        ' Each pass emits one week. The loop stops once the next week starts after the end date,
        ' so the last week can reach into the following year.
        Do
            lnRange1 = 0
            lnRange2 = 0
            lnRange3 = 0
            lnRange4 = 0
            nGiorniRitardo = 0

            lnSettimana += 1

            ' *** ORDINIAMO IL DATATABLE PER LA DATA IN ARRIVO ' 
            Dim rowsFound() As DataRow

            ' Report type 0 takes records whose end date falls inside the week. Any other type
            ' takes every record that arrived by the week's end and had not ended before its
            ' start, so an open record appears in every week it spans.
            If cmbTipoReport.SelectedIndex = 0 Then
                rowsFound = dtTable.Select("DataU<='" & Format(nDataOra2, "dd/MM/yyyy") & "' AND DataU>='" & Format(nDataOra1, "dd/MM/yyyy") & "'")
            Else
                rowsFound = dtTable.Select("DataA<='" & Format(nDataOra2, "dd/MM/yyyy") & "' AND DataU>='" & Format(nDataOra1, "dd/MM/yyyy") & "'")
            End If
            ' ************* *** '

            For nCont = 0 To rowsFound.Count - 1
                ' For a record still running past the week's end, the delay is measured only up to
                ' the last day of the week.
                If CDate(rowsFound(nCont).Item("DataU")) > nDataOra2 Then
                    nGiorniRitardo = getGiorniLeadTime(rowsFound(nCont).Item("DataA"), nDataOra2, rowsFound(nCont).Item("LT"))
                Else
                    nGiorniRitardo = getGiorniLeadTime(rowsFound(nCont).Item("DataA"), CDate(rowsFound(nCont).Item("DataU")), rowsFound(nCont).Item("LT"))
                End If

                ' Summary type 0 counts records in each band; any other type adds up their
                ' quantities.
                If cmbTipoRepilogo.SelectedIndex = 0 Then
                    ' Bands: Range1 is on time (zero or negative), Range2 is exactly one day late,
                    ' Range3 is two or three days, and Range4 is more than three. A delay of 2
                    ' goes to Range3.
                    If nGiorniRitardo <= 0 Then
                        lnRange1 += 1
                    End If

                    If nGiorniRitardo > 0 And nGiorniRitardo <= 1 Then
                        lnRange2 += 1
                    End If

                    If nGiorniRitardo > 1 And nGiorniRitardo <= 3 Then
                        lnRange3 += 1
                    End If

                    If nGiorniRitardo > 3 Then
                        lnRange4 += 1
                    End If
                Else
                    If nGiorniRitardo <= 0 Then
                        lnRange1 += rowsFound(nCont).Item("Qnt")
                    End If

                    If nGiorniRitardo > 0 And nGiorniRitardo <= 1 Then
                        lnRange2 += rowsFound(nCont).Item("Qnt")
                    End If

                    If nGiorniRitardo > 1 And nGiorniRitardo <= 3 Then
                        lnRange3 += rowsFound(nCont).Item("Qnt")
                    End If

                    If nGiorniRitardo > 3 Then
                        lnRange4 += rowsFound(nCont).Item("Qnt")
                    End If
                End If
            Next

            ' The Date column is text made from the two week bounds; Anno is the year of the
            ' week's start, so a week crossing New Year keeps the earlier year.
            dtGrid.Rows.Add(nDataOra1.Year, nDataOra1 & " - " & nDataOra2, lnSettimana, lnRange1, lnRange2, lnRange3, lnRange4)

            ' The next week starts the day after the current one ends and covers seven days.
            nDataOra1 = DateAdd(DateInterval.Day, 1, nDataOra2)
            nDataOra2 = DateAdd(DateInterval.Day, 6, nDataOra1)
        Loop While nDataOra1 <= nDateFinale
    End Sub
    Private Sub btnFiltri_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' *** VISUALIZZA IL FILTRO E LO NASCONDE 
        Me.devGridView.ShowFilterEditor(Me.devGridView.Columns("Anno"))
        ' ************ *** '
    End Sub
    Private Sub btnStampa_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim sPath As String = String.Empty

        ' A new GUID name gives every print its own PDF in the temporary folder; the file is then
        ' opened with the system's default handler.
        sPath = m_Local_Dir_Temp & System.Guid.NewGuid().ToString() & ".pdf"
        Me.devGrid.ExportToPdf(sPath)

        Process.Start(sPath)
    End Sub
    Private Sub btnEsporta_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim sFile As New SaveFileDialog
        Dim strDefaultFileName As String = String.Empty

        sFile.Filter = "Export Excel|*.xls"

        ' The export runs only when the dialog is confirmed with a non-empty name, and the file is
        ' then opened with its default handler.
        If sFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            strDefaultFileName = sFile.FileName
            If strDefaultFileName <> String.Empty Then
                Me.devGrid.ExportToXls(strDefaultFileName)
                Process.Start(strDefaultFileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Makes the grid read-only and shows the auto-filter row instead of the group and filter
    ''' panels. It also puts focus on the filter row and adds a count of weeks under the Settimana
    ''' column. Each loader calls it again after a run.
    ''' </summary>
    Private Sub GridFormat()
        Me.devGridView.OptionsBehavior.Editable = False
        Me.devGridView.OptionsView.ShowAutoFilterRow = True
        Me.devGridView.OptionsView.ShowGroupPanel = False
        Me.devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never


        ' *** NASCONDE I RECORD SELEZIONATI, E MOSTRA IL FILTRO 
        Me.devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        Me.devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        ' ******* ***** ****** '

        Me.devGridView.OptionsSelection.EnableAppearanceFocusedCell = False

        Me.devGridView.ShowEditor()

        ' *** ANNO 
        Me.devGridView.Columns("Anno").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Anno").Width = 140
        Me.devGridView.Columns("Anno").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        ' ******* *** '

        ' *** DATE 
        Me.devGridView.Columns("Date").OptionsColumn.FixedWidth = True
        Me.devGridView.Columns("Date").Width = 140
        Me.devGridView.Columns("Date").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        ' ******* *** '

        ' *** GROUP FOOTER 
        Me.devGridView.Columns("Settimana").Summary.Clear()
        ' The summary is cleared first so that repeated calls do not stack duplicate counts.
        Me.devGridView.Columns("Settimana").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N° Settimane {0:N0}")
        ' ******* ***** '
    End Sub
    ''' <summary>
    ''' Same dispatch as the toolbar refresh button.
    ''' </summary>
    Private Sub btnFiltra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltra.Click
        If Me.cmbTipoLavorazioni.SelectedIndex = 0 Then
            Me.CompilaGridStatoTerminato()
        End If

        If Me.cmbTipoLavorazioni.SelectedIndex = 1 Then
            Me.CompilaGridStatoAttivo()
        End If
    End Sub
    ''' <summary>
    ''' Opens the selection dialog for main customers. On OK the text shows the description and the
    ''' Tag keeps the id used by the query; on cancel both are cleared, which removes the filter.
    ''' </summary>
    Private Sub btnClientePrincipaleRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClientePrincipaleRicerca.Click
        Dim frmSelect As New frmSceltaDati
        Dim drSelect As DataRow = Nothing

        frmSelect.m_TipoRicerca = "CLP"
        frmSelect.m_FilterColumnName = "Descrizione"

        If frmSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' *** VISUALIZZA IN EDITBOX RISULTATO RICERCA 
            drSelect = frmSelect.m_DataRowSelect
            Me.txtClientePrincipale.Text = drSelect.Item("Descrizione").ToString
            Me.txtClientePrincipale.Tag = drSelect.Item("Id_sys").ToString
            ' ************** *** '
        Else
            Me.txtClientePrincipale.Text = String.Empty
            Me.txtClientePrincipale.Tag = String.Empty
        End If

        frmSelect.Dispose()

        ' Sends a Tab key to move focus on from the button.
        Windows.Forms.SendKeys.Send("{TAB}")
    End Sub
    ''' <summary>
    ''' Same pattern for a single customer, shown by its Ragione field. Cancel clears both Text and
    ''' Tag.
    ''' </summary>
    Private Sub btnClienteRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClienteRicerca.Click
        Dim frmSelect As New frmSceltaDati
        Dim drSelect As DataRow = Nothing

        frmSelect.m_TipoRicerca = "CLI"
        frmSelect.m_FilterColumnName = "Ragione"

        If frmSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' *** VISUALIZZA IN EDITBOX RISULTATO RICERCA 
            drSelect = frmSelect.m_DataRowSelect
            Me.txtCliente.Text = drSelect.Item("Ragione").ToString
            Me.txtCliente.Tag = drSelect.Item("Id_sys").ToString
            ' ************** *** '
        Else
            Me.txtCliente.Text = String.Empty
            Me.txtCliente.Tag = String.Empty
        End If

        frmSelect.Dispose()
    End Sub
    ''' <summary>
    ''' Opens the selection dialog in checkbox mode for part types. The Tag becomes "id1, id2, ..."
    ''' for getFiltroTipoParti, and the text shows the matching descriptions in the same order.
    ''' </summary>
    Private Sub btnTipoPNRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTipoPNRicerca.Click
        Dim frmSelect As New frmSceltaDati
        Dim Risultati As New ArrayList
        Dim Dati As DataRow = Nothing

        frmSelect.m_TipoRicerca = "TPT"
        frmSelect.m_SelectionModeCheckBox = True

        If frmSelect.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Each element of the returned list is read as a DataRow whose first field is the id
            ' and whose second is the description.
            Risultati = frmSelect.m_DataTableSelect
            Me.txtTipoPN.Text = String.Empty
            ' Both fields are reset before the loop because it appends to them.
            Me.txtTipoPN.Tag = String.Empty

            For i As Integer = 0 To Risultati.Count - 1
                Dati = Risultati(i)
                Me.txtTipoPN.Tag += Dati.Item(0).ToString
                Me.txtTipoPN.Text &= Dati.Item(1).ToString
                ' The separator goes between items only, so no trailing comma reaches Split in
                ' getFiltroTipoParti.
                If i <> Risultati.Count - 1 Then
                    Me.txtTipoPN.Text &= ", "
                    Me.txtTipoPN.Tag += ", "
                End If
            Next
        Else
            Me.txtTipoPN.Text = String.Empty
            Me.txtTipoPN.Tag = String.Empty
        End If

        frmSelect.Dispose()
    End Sub
End Class
