' Loads accepted, worked parts together with the delivery notes they shipped on into a DevExpress
' grid, and shows for each row the lead-time gap RispettoLT. CompilaGrid runs the query, binds the
' result, fills RispettoLT on the bound rows and then calls GridFormat, which sets view options,
' column widths, footer summaries and a descending sort on RispettoLT. Loading the form and the
' Aggiorna button both run CompilaGrid. The print and export buttons write whatever the grid
' currently shows to a PDF or Excel file and open it.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports MySql.Data.MySqlClient

Public Class frmStatiticaLT
    Private Sub frmStatiticaLT_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        CompilaGrid()
    End Sub

    Private Sub btnAggiorna_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()
    End Sub

    Private Sub btnFiltri_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' -------------------------------------------------------------------------------------
        ' Visualizza filtri a cella
        ' -------------------------------------------------------------------------------------
        Dim m_Column As GridColumn = devGridView.Columns("Data")

        ' Opens the view's filter editor dialog, passing the column looked up above.
        devGridView.ShowFilterEditor(m_Column)
    End Sub

    Private Sub btnStampa_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim sFileTemp As String = String.Empty

        ' A new GUID names each PDF, so repeated prints never overwrite an open file; the folder
        ' path is concatenated as is, so it has to end with a separator.
        sFileTemp = m_Local_Dir_Temp & System.Guid.NewGuid.ToString & ".pdf"
        devGrid.ExportToPdf(sFileTemp)

        ' Opens the file with the shell's default handler for .pdf.
        Process.Start(sFileTemp)
    End Sub

    Private Sub btnEsporta_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim m_FileDialog As New SaveFileDialog
        Dim m_FileName As String = String.Empty

        m_FileDialog.Filter = "Export Excel|*.xls"
        ' Cancelling the dialog exports nothing.
        If m_FileDialog.ShowDialog() = DialogResult.OK Then
            m_FileName = m_FileDialog.FileName

            If m_FileName <> String.Empty Then
                devGrid.ExportToXls(m_FileName)

                Process.Start(m_FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Public, so other code can also force a reload.
    ''' </summary>
    Public Sub CompilaGrid()
        Dim m_Conn As New MySqlConnection
        Dim m_da As New MySqlDataAdapter
        Dim m_ds As New DataSet
        Dim m_sSQL As String = String.Empty
        Dim nDiffGiorni As Integer = 0

        ' Reset to Default both at the end and in the Catch, so a failing query does not leave the
        ' wait cursor on.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        m_Conn.ConnectionString = m_ConnectionString
        Try
        ' Implicit joins across six tables, kept to acceptances with qnt_lavorata above zero; an
        ' acceptance listed on several bolle_item rows appears once per row. RispettoLT comes back
        ' as 0 and is computed after the bind.
        m_Conn.Open()

        ' Intestazioni da colonne del DB
        m_sSQL = "SELECT " & _
                 "accettazioni.id_sys, " & _
                 "tipo_parti.descrizione AS TipoPN, " & _
                 "partnumber.codice AS Partnumber,   " & _
                 "clienti.ragione AS Cliente, " & _
                 "partnumber.id_clp AS ClienteP, " & _
                 "CONCAT(accettazioni.numero_ddt, '/', accettazioni.data_ddt) AS DDTCliente,  " & _
                 "bolle.numero AS DDTNumero, " & _
                 "bolle.Data AS DDTData, " & _
                 "accettazioni.data_ricezione AS DataAccettazione,   " & _
                 "'01/01/2015' AS DataLavorazione, " & _
                 "accettazioni.qnt_lavorata AS QntLavorata, " & _
                 "partnumber.lead_time AS LT, " & _
                 "0 AS RispettoLT  " & _
                 "FROM bolle, bolle_item, accettazioni, partnumber, tipo_parti, clienti " & _
                 "WHERE bolle_item.id_bol = bolle.id_sys AND bolle_item.id_acc=accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys AND partnumber.id_tpa=tipo_parti.id_sys AND accettazioni.id_cli=clienti.id_sys AND accettazioni.qnt_lavorata>'0'"

        Dim m_Cmd As New MySqlDataAdapter(m_sSQL, m_Conn)

        ' Fill leaves the connection open, because it was opened explicitly; it is closed by the
        ' Dispose in Finally.
        m_Cmd.Fill(m_ds, "Table")

        devGrid.DataSource = m_ds.Tables("Table")

        m_Cmd.Dispose()
        Catch
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Throw
        Finally
            m_ds.Dispose()
            m_Conn.Dispose()
        End Try

        ' Aggiornamento RispettoLT, row by row of the bound table: after Aggiorna the grid is still
        ' sorted on RispettoLT, so a row whose value is set would move among the handles left to visit.
        For Each oRow As DataRow In m_ds.Tables("Table").Rows
            ' Day difference from acceptance to delivery note date, minus the part's lead time: 10
            ' days between them with LT 7 gives 3, and shipping after 5 days gives -2. Dates are
            ' parsed from strings with the current culture, and a DBNull in any of the three
            ' columns makes the conversion throw.
            nDiffGiorni = DateDiff(DateInterval.Day, CDate(oRow("DataAccettazione").ToString), CDate(oRow("DDTData").ToString)) - CInt(oRow("LT").ToString)
            oRow("RispettoLT") = nDiffGiorni
        Next

        GridFormat()

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub GridFormat()
        ' -----------------------------------------------------------------------
        ' Formattazione Grid
        ' -----------------------------------------------------------------------
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        ' Focus goes to the auto-filter row, and ShowEditor then opens an editor in its focused
        ' cell so filtering can start at once.
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        devGridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.Yellow
        ' Only the focused row is highlighted, not the single cell.
        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False

        devGridView.ShowEditor()

        ' Formattiamo le colonne
        devGridView.Columns("id_sys").Visible = False
        ' FixedWidth keeps these widths when the view sizes the other columns.
        devGridView.Columns("ClienteP").OptionsColumn.FixedWidth = True
        devGridView.Columns("ClienteP").Width = 60
        devGridView.Columns("DDTCliente").OptionsColumn.FixedWidth = True
        devGridView.Columns("DDTCliente").Width = 120
        devGridView.Columns("QntLavorata").OptionsColumn.FixedWidth = True
        devGridView.Columns("QntLavorata").Width = 80
        devGridView.Columns("LT").OptionsColumn.FixedWidth = True
        devGridView.Columns("LT").Width = 60
        devGridView.Columns("DDTNumero").OptionsColumn.FixedWidth = True
        devGridView.Columns("DDTNumero").Width = 80
        devGridView.Columns("DDTData").OptionsColumn.FixedWidth = True
        devGridView.Columns("DDTData").Width = 80
        devGridView.Columns("RispettoLT").OptionsColumn.FixedWidth = True
        devGridView.Columns("RispettoLT").Width = 80
        ' -----------------------------------------------------------------------
        devGridView.Columns("DataAccettazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("DataAccettazione").Width = 110
        devGridView.Columns("DataLavorazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("DataLavorazione").Width = 110
        devGridView.Columns("Partnumber").OptionsColumn.FixedWidth = True
        devGridView.Columns("Partnumber").Width = 150

        With devGridView.Columns("TipoPN")
            .Summary.Clear()
            ' Counts the rows in the summary of this column; N0 formats the number without
            ' decimals.
            .Summary.Add(SummaryItemType.Count, "", "N° Record {0:N0}")
        End With

        With devGridView.Columns("QntLavorata")
            .Summary.Clear()
            .Summary.Add(SummaryItemType.Sum, "", "{0:N0}")
        End With

        With devGridView.Columns("LT")
            .Summary.Clear()
            ' Mean lead time, shown with two decimals.
            .Summary.Add(SummaryItemType.Average, "", "{0:N2}")
        End With

        With devGridView.Columns("RispettoLT")
            .Summary.Clear()
            ' Mean of the computed day differences.
            .Summary.Add(SummaryItemType.Average, "", "{0:N2}")
        End With

        ' Ordine di Deafult
        devGridView.Columns("RispettoLT").SortOrder = ColumnSortOrder.Descending
    End Sub
End Class
