''' <summary>
''' Lists production control records whose scrap quantity is above zero, each joined to its
''' processing, standard, acceptance and customer, with the newest first. Loading the form and the
''' refresh button both call CompilaGrid, which fills devGrid from MySQL and then calls GridFormat
''' to set up the view. The print and export buttons write the grid's current contents to a PDF or
''' an .xls file and open it. Double-clicking a row passes its values to frmSegnalazioneAnomalia,
''' and the grid is reloaded only if that dialog returns OK.
''' </summary>
Public Class frmStatiticaNonConformita

    Private Sub frmStatiticaNonConformita_Load(sender As Object, e As EventArgs) Handles Me.Load
        CompilaGrid()
    End Sub

    Private Sub btnAggiorna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()
    End Sub

    Private Sub btnFiltri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFiltri.ItemClick
        ' The filter editor opens with the Cliente column already chosen as the first condition's
        ' field.
        devGridView.ShowFilterEditor(devGridView.Columns("Cliente"))
    End Sub

    Private Sub btnStampa_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick

        Dim sFilePath As String = String.Empty

        ' A new GUID for each print gives a unique file name, so earlier PDFs are never
        ' overwritten. The path is joined by plain concatenation, so m_Local_Dir_Temp must end
        ' with a path separator.
        sFilePath = m_Local_Dir_Temp + System.Guid.NewGuid().ToString() + ".pdf"

        devGrid.ExportToPdf(sFilePath)
        System.Diagnostics.Process.Start(sFilePath)

    End Sub

    Private Sub btnEsporta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick

        Dim _File As New SaveFileDialog
        Dim _Path As String = String.Empty

        _File.Filter = "Export Excel|*.xls"
        If _File.ShowDialog = Windows.Forms.DialogResult.OK Then
            _Path = _File.FileName
            If _Path <> String.Empty Then
                devGrid.ExportToXls(_Path)
                ' Opens the exported file with whatever program Windows associates with .xls.
                System.Diagnostics.Process.Start(_Path)
            End If
        End If

    End Sub

    ''' <summary>
    ''' There is no Catch, so a connection or query error reaches the caller. The Finally block
    ''' still disposes the ADO objects and restores the cursor. GridFormat is skipped on error
    ''' because the exception leaves the method before that call.
    ''' </summary>
    Sub CompilaGrid()

        Dim m_Connection As New MySql.Data.MySqlClient.MySqlConnection
        Dim m_DataAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter
        Dim m_datSet As New DataSet
        Dim SQL As String = String.Empty

        Cursor = Cursors.WaitCursor

        m_Connection.ConnectionString = m_ConnectionString
        Try
        m_Connection.Open()

        ' These are implicit inner joins, so a control record is dropped if any of its processing,
        ' standard, acceptance or customer rows is missing. The aliases set the column names that
        ' GridFormat and the double-click handler look up.
        SQL = "SELECT lavorazione_controlli.id_sys, " + _
                    "lavorazione_controlli.id_lav, " + _
                    "lavorazioni.id_acc, " + _
                    "lavorazione_controlli.Data AS DataScarto, " + _
                    " lavorazione_controlli.Qnt_Scarto AS QuantitaScarto, " + _
                    "accettazioni.Data_ricezione AS DataAccettazione, " + _
                    "accettazioni.Numero AS NumeroAccettazione, " + _
                    "   Normative.Descrizione AS Normativa, " + _
                    " clienti.ragione AS Cliente, " + _
                    "accettazioni.Riparazione " + _
                    "FROM lavorazione_controlli, " + _
                    "lavorazioni, " + _
                    "normative, " + _
                    "accettazioni, " + _
                    "clienti " + _
                    "WHERE lavorazione_controlli.id_lav=lavorazioni.id_sys AND " + _
                    "lavorazioni.id_nor=normative.id_sys AND " + _
                    "lavorazioni.id_acc=accettazioni.id_sys AND " + _
                    "accettazioni.id_cli=clienti.id_sys AND " + _
                    "lavorazione_controlli.qnt_scarto>0 " + _
                    "ORDER BY lavorazione_controlli.data DESC"

        m_DataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(SQL, m_Connection)

        m_DataAdapter.Fill(m_datSet, "Table")
        devGrid.DataSource = m_datSet.Tables("Table")

        Finally
            m_DataAdapter.Dispose()
            m_datSet.Dispose()
            m_Connection.Dispose()
            Cursor = Cursors.Default
        End Try

        GridFormat()

        Cursor = Cursors.Default

    End Sub

    Private Sub GridFormat()

        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        ' Setting the focused row to InvalidRowHandle leaves no row focused after each load, so a
        ' double-click does nothing until a row has been selected.
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.InvalidRowHandle
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        devGridView.ShowEditor()

        devGridView.Columns("id_sys").Visible = False
        devGridView.Columns("id_lav").Visible = False
        devGridView.Columns("id_acc").Visible = False

        devGridView.Columns("DataScarto").OptionsColumn.FixedWidth = True
        devGridView.Columns("DataScarto").Width = 100

        devGridView.Columns("QuantitaScarto").OptionsColumn.FixedWidth = True
        devGridView.Columns("QuantitaScarto").Width = 100

        devGridView.Columns("DataAccettazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("DataAccettazione").Width = 120

        devGridView.Columns("NumeroAccettazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("NumeroAccettazione").Width = 130

        devGridView.Columns("Riparazione").OptionsColumn.FixedWidth = True
        devGridView.Columns("Riparazione").Width = 100

        ' Clearing first stops summaries from piling up, because GridFormat runs again on every
        ' refresh.
        devGridView.Columns("DataScarto").Summary.Clear()
        ' The footer counts the rows under the current filter, so 1234 rows display as "N° Record
        ' 1,234", with the separator depending on the current culture.
        devGridView.Columns("DataScarto").Summary.Add(DevExpress.Data.SummaryItemType.Count, "", "N° Record {0:N0}")

    End Sub

    Private Sub devGrid_DoubleClick(sender As Object, e As EventArgs) Handles devGrid.DoubleClick

        Dim i As Long = 0
        Dim app As DialogResult

        i = devGridView.FocusedRowHandle

        ' Negative handles, such as no focused row, the auto-filter row or group rows, are
        ' skipped.
        If i >= 0 Then

            ' id_lav receives the row's lavorazione_controlli.id_sys value. All three properties
            ' are set before ShowDialog, so the dialog has them when it opens.
            frmSegnalazioneAnomalia.id_lav = CLng(devGridView.GetRowCellValue(CInt(i), "id_sys"))
            frmSegnalazioneAnomalia.id_acc = CLng(devGridView.GetRowCellValue(CInt(i), "id_acc"))
            frmSegnalazioneAnomalia.qnt_scarto = CLng(devGridView.GetRowCellValue(CInt(i), "QuantitaScarto"))

            app = frmSegnalazioneAnomalia.ShowDialog
            ' Disposing the default form instance means the next double-click gets a freshly
            ' created instance.
            frmSegnalazioneAnomalia.Dispose()

            If app = Windows.Forms.DialogResult.OK Then
                CompilaGrid()
            End If
        End If

    End Sub

End Class
