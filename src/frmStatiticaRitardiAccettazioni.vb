' Shows in a DevExpress grid the acceptances that are started, have stato 'L' and flag 'A', with
' part number, customer, quantity and days to the delivery date. CompilaGrid runs the query on
' load and on every refresh, binds the result and then calls GridFormat, which finds columns by
' the aliases the query assigns, so the two must be changed together. The print and export buttons
' write whatever the grid currently shows to a PDF in the temp folder or to a chosen Excel file,
' then open it. The connection string and temp folder come from the shared m_ConnectionString and
' m_Local_Dir_Temp.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils

Public Class frmStatiticaRitardiAccettazioni

    Private Sub frmStatiticaRitardiAccettazioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' *********************************************************************************
        ' lancio form
        ' *********************************************************************************
        Me.CompilaGrid()

    End Sub

    Private Sub btnAggiorna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        ' *********************************************************************************
        ' aggiornamento delle informazioni visualizzate
        ' *********************************************************************************
        Me.CompilaGrid()
    End Sub

    Private Sub btnFiltri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' *********************************************************************************
        ' filtro sul grid
        ' *********************************************************************************

        Me.devGridView.ShowFilterEditor(Me.devGridView.Columns("Data"))

    End Sub

    Private Sub btnStampa_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        ' ************************************************************************************************
        ' Stampa in PDF il contenuto della griglia
        ' ************************************************************************************************
        Dim nomeFile As String = String.Empty

        ' A new GUID name per print means an earlier PDF that is still open in a viewer is never
        ' overwritten; the folder is joined by plain concatenation, so m_Local_Dir_Temp must end
        ' with a path separator.
        nomeFile = m_Local_Dir_Temp & System.Guid.NewGuid.ToString & ".pdf"
        devGrid.ExportToPdf(nomeFile)
        ' Process.Start on a file path opens it with whatever program the system associates with
        ' the extension.
        Process.Start(nomeFile)

    End Sub

    Private Sub btnEsporta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        ' ************************************************************************************************
        ' Esporta in Excel il contenuto della griglia
        ' ************************************************************************************************
        Dim Dialog As New SaveFileDialog
        Dim Doc_Path As String = String.Empty

        ' The filter offers only .xls, which matches the legacy format ExportToXls writes.
        Dialog.Filter = "Export Excel|*.xls"

        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Doc_Path = Dialog.FileName
            ' Nothing is exported if the dialog somehow returns OK without a file name.
            If Doc_Path <> String.Empty Then
                devGrid.ExportToXls(Doc_Path)
                Process.Start(Doc_Path)
            End If
        End If

    End Sub

    Public Sub CompilaGrid()
        ' ************************************************************************************************
        ' Compila grid con le informazioni delle accettazioni
        ' ************************************************************************************************
        Dim Conn As New MySqlConnection
        Dim Adp As New MySqlDataAdapter
        Dim Docmt_Ordst_DS As DataSet = New DataSet
        Dim strSQL As String = String.Empty

        ' The wait cursor is put back in the Finally block, so a failed query does not leave it
        ' stuck.
        Me.Cursor = Cursors.WaitCursor

        ' Apro connessione
        Conn.ConnectionString = m_ConnectionString
        ' There is no Catch, so connection or query errors go on to the load handler or the
        ' refresh button that called this.
        Try
        Conn.Open()

        ' The WHERE clause joins the three tables, so an acceptance whose part number or customer
        ' row is missing is left out. DATEDIFF gives delivery date minus today in days: delivery
        ' on the 10th viewed on the 13th gives -3, and a future delivery gives a positive number.
        ' The rows with the latest delivery come first.
        strSQL = "SELECT accettazioni.id_sys, partnumber.codice AS Partnumber, partnumber.descrizione AS Descrizione, " & _
                 " CONCAT(accettazioni.anno, '/', accettazioni.numero)  AS Accettazione, accettazioni.data_ricezione AS DataRicezione, " & _
                 " accettazioni.id_cli AS CodiceCliente, clienti.ragione AS Cliente, partnumber.Id_Clp AS ClientePrincipale, " & _
                 " accettazioni.Quantita, accettazioni.data_consegna AS DataConsegna, DATEDIFF(accettazioni.data_consegna, NOW()) AS GiorniRitardo " & _
                 " FROM accettazioni, partnumber, clienti WHERE partnumber.id_sys=accettazioni.id_par AND clienti.id_sys=accettazioni.id_cli " & _
                 "AND accettazioni.iniziato='S' AND accettazioni.stato='L' AND accettazioni.flag='A' " & _
                 "ORDER BY accettazioni.data_consegna DESC"

        Adp = New MySqlDataAdapter(strSQL, Conn)
        ' The table is named "Table" so the next line can fetch it by that name.
        Adp.Fill(Docmt_Ordst_DS, "Table")

        devGrid.DataSource = Docmt_Ordst_DS.Tables("Table")

        Adp.Dispose()
        Docmt_Ordst_DS.Dispose()
        Conn.Dispose()

        ' Formatting has to follow binding, because the grid builds its columns from the bound
        ' table and the lookups below would find nothing before that.
        GridFormat()

        Finally
            Conn.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub GridFormat()
        ' ************************************************************************************************
        ' Formattazione della griglia
        ' ************************************************************************************************

        ' Off importazione righe
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        ' Abilita il filtro
        devGridView.OptionsView.ShowFilterPanelMode = ShowFilterPanelMode.Default

        devGridView.FocusedRowHandle = -999997
        devGridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.Yellow

        ' Disabilita l'evidenziazione della singola cella se selezionata
        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False

        ' Apri immediatamente l'editor 
        devGridView.ShowEditor()

        ' Alcune colonne non devono essere visibili
        devGridView.Columns("id_sys").Visible = False

        ' Fixed widths keep these short date and number columns at their size, while the text
        ' columns share the remaining width.
        devGridView.Columns("DataRicezione").OptionsColumn.FixedWidth = True
        devGridView.Columns("DataRicezione").Width = 120
        devGridView.Columns("CodiceCliente").OptionsColumn.FixedWidth = True
        devGridView.Columns("CodiceCliente").Width = 100
        devGridView.Columns("ClientePrincipale").OptionsColumn.FixedWidth = True
        devGridView.Columns("ClientePrincipale").Width = 100
        devGridView.Columns("Quantita").OptionsColumn.FixedWidth = True
        devGridView.Columns("Quantita").Width = 100
        devGridView.Columns("DataConsegna").OptionsColumn.FixedWidth = True
        devGridView.Columns("DataConsegna").Width = 120
        devGridView.Columns("GiorniRitardo").OptionsColumn.FixedWidth = True
        devGridView.Columns("GiorniRitardo").Width = 100

        ' Summaries are cleared before being added, because GridFormat runs on every refresh and
        ' would otherwise stack duplicate footer items.
        devGridView.Columns("Partnumber").Summary.Clear()
        devGridView.Columns("Partnumber").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N° Record {0:N0}")
        devGridView.Columns("Quantita").Summary.Clear()
        devGridView.Columns("Quantita").Summary.Add(DevExpress.Data.SummaryItemType.Sum, "", "Totali {0:N0}")

        ' Group summaries show a row count and a quantity total for each group when rows are
        ' grouped; they are cleared first for the same refresh reason.
        devGridView.GroupSummary.Clear()
        devGridView.GroupSummary.AddRange(New GridGroupSummaryItem() {New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Count, "Partnumber", devGridView.Columns.Item("Partnumber"), "{0:N0}")})
        devGridView.GroupSummary.AddRange(New GridGroupSummaryItem() {New GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quantita", devGridView.Columns.Item("Quantita"), "{0:N0}")})

    End Sub

End Class
