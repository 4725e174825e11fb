''' <summary>
''' Vernici sottoscorta: le righe dell'elenco Magazzino Vernici (frmAnaRicercaDati "MAG") con
''' SottoScorta "SI", con le accettazioni attive per vernice, stampabili, esportabili e inviabili
''' per e-mail come l'elenco stesso.
''' </summary>
Public Class frmStatisticaVerniciSottoscorta

    ''' <summary>
    ''' CompilaGrid fills this from the search form on each refresh. The e-mail report sends it
    ''' together with the grid's table.
    ''' </summary>
    Friend oTableAccettazioniAttive As DataTable

    Private Sub frmStatisticaVerniciSottoscorta_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CompilaGrid()
    End Sub

    Private Sub btnAggiorna_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaGrid()
    End Sub

    Private Sub btnStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        ' A new GUID for each print gives every PDF its own name in the temp folder, so earlier
        ' prints are not overwritten.
        Dim pdFile As String = m_Local_Dir_Temp & System.Guid.NewGuid.ToString & ".pdf"
        Me.devGrid.ExportToPdf(pdFile)
        Process.Start(pdFile)
    End Sub

    Private Sub btnEsporta_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim SaveDialog = New SaveFileDialog()
        SaveDialog.Filter = "Export Excel|*.xls"
        If SaveDialog.ShowDialog() = DialogResult.OK AndAlso SaveDialog.FileName <> String.Empty Then
            Me.devGrid.ExportToXls(SaveDialog.FileName)
            Process.Start(SaveDialog.FileName)
        End If
    End Sub

    Private Sub btnInvioReport_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnInvioReport.ItemClick
        ' The file is built from the grid's current table and the acceptances of the last refresh.
        ' The confirmation appears only when EmailSend returns True.
        frmMDI.CreateFileToSendEmail(devGrid.DataSource, oTableAccettazioniAttive)
        If EmailSend() = True Then MsgBox("Report inviato con successo!", MsgBoxStyle.Exclamation)
    End Sub

    Public Sub CompilaGrid()
        Dim oRicerca As New frmAnaRicercaDati

        Me.Cursor = Cursors.WaitCursor

        ' L'elenco "MAG" calcola kit, scaduti, sottoscorta e accettazioni attive di ogni vernice.
        oRicerca.m_TipoRicerca = "MAG"
        ' The search form is filled without being shown. Its grid is found by control name,
        ' searching child controls too.
        oRicerca.m_LoadAll = True
        oRicerca.CompilaGrid()
        oTableAccettazioniAttive = oRicerca.oTableAccettazioniAttive

        Dim oGridRicerca As DevExpress.XtraGrid.GridControl = oRicerca.Controls.Find("devGrid", True)(0)
        ' The table is copied, so removing rows does not touch the search form's data, which is
        ' disposed right after.
        Dim oTable As DataTable = CType(oGridRicerca.DataSource, DataTable).Copy
        ' Select returns an array, so deleting rows inside the loop does not disturb the loop.
        ' AcceptChanges then drops the deleted rows for good, so the grid never shows them.
        For Each oRow As DataRow In oTable.Select("SottoScorta<>'SI'")
            oRow.Delete()
        Next
        oTable.AcceptChanges()
        oRicerca.Dispose()

        ' Columns are cleared before rebinding so the view builds them again from the new table.
        ' The hidden id columns named below must exist in that table.
        devGridView.Columns.Clear()
        devGrid.DataSource = oTable

        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowGroupPanel = False
        For Each sColonna As String In {"Id_sys", "id_base", "id_catalyst", "id_thinner1", "id_thinner2"}
            devGridView.Columns(sColonna).Visible = False
        Next

        Me.Cursor = Cursors.Default
    End Sub

End Class
