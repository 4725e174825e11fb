' Shows processing steps joined with their acceptance, customer, part number, operator and
' standard in a read-only grid, filtered by a date range and an optional customer. Loading, the
' refresh button, picking a customer and, in some cases, validating the end date all go through
' btnFiltra_Click. That method copies the customer id from txtClientePrincipale.Tag into
' mClientePrincipale before getDataTableGrid builds the query and GridFormat relabels the columns.
' Export writes the grid to an Excel file and opens it. The print buttons work on dtTableGrid,
' whose first column StampaStatistica reads as a per-row selection flag when it drops unselected
' rows from a copy.
Imports System.Data.OleDb
Imports System.Data
Imports System.Math
Imports Newtonsoft.Json

Public Class frmStatisticaLavorazioni2021

    ''' <summary>
    ''' Source for the print paths: StampaStatistica copies it and btnStampaAll sets its first
    ''' column on every row.
    ''' </summary>
    Private dtTableGrid As New DataTable
    ''' <summary>
    ''' Customer id used as the SQL filter. It is copied from the customer box's Tag on each filter
    ''' run, and an empty value means all customers.
    ''' </summary>
    Private mClientePrincipale As String = String.Empty
    Private mTipo As Integer = 0
    Private mRitardi As String = String.Empty
    Private mEscludiZero As Integer = 1

#Region "Controlli Form"

    Private Sub frmStatisticaLavorazioni2021_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The range defaults to the whole current year, written in the current culture, and the
        ' grid loads immediately.
        txtDataDal.Text = DateSerial(Today.Year, 1, 1)
        txtDataAl.Text = DateSerial(Today.Year, 12, 31)
        btnFiltra_Click(Nothing, Nothing)
    End Sub

    Private Sub frmStatisticaLavorazioni2021_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter acts like Tab: SendKeys moves focus to the next control, and Handled stops the
        ' Enter character from reaching the focused control.
        If e.KeyChar = Chr(Keys.Enter) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Caricamento Dati Grid"

    Private Sub getDataTableGrid()
        Dim sSQL As String = String.Empty
        Dim dtTable As New DataTable
        ' Both ends must parse as dates in the current culture; otherwise the user is warned and
        ' the grid keeps its previous data.
        If Not IsDate(txtDataDal.Text) Or Not IsDate(txtDataAl.Text) Then
            MsgBox("Attenzione, controllare le date Dal e Al.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        ' Acceptances in state 'D' are always excluded. Steps without a matching standard or
        ' acceptance drop out through the INNER JOINs, while missing customer, part number, group
        ' or operator rows leave NULL columns. The quantity worked arrives as text because of the
        ' CAST, and the step date and time are joined into one text column.
        sSQL = "SELECT CONCAT(accettazioni.anno,'/',accettazioni.numero) AS NumAccettazione, accettazioni.id_cli, clienti.ragione, partnumber.codice AS CodicePN, partnumber.descrizione, lavorazioni.stato,  CAST(lavorazioni.qnt_lavorata As Char) As qnt_lavorata, lavorazioni.qnt_scarto, CONCAT(lavorazioni.data,' ',lavorazioni.ora) AS data_avamzamento, lavorazioni.id_col, utenti.nome AS Operatore,  lavorazioni.id_nor, normative.codice, CONCAT(normative.codice,' - ', normative.descrizione, ' (rev. ', normative.revisione,')') AS Normativa, normative.sigla, normative_gruppi.id_sys AS IdGruppo, normative_gruppi.descrizione AS DescGruppo, normative_gruppi.sigla AS SiglaGruppo  FROM lavorazioni INNER Join normative On lavorazioni.id_nor=normative.id_sys  LEFT Join normative_gruppi ON normative.id_ngr=normative_gruppi.id_sys  INNER Join accettazioni ON lavorazioni.id_acc=accettazioni.id_sys  LEFT Join clienti ON accettazioni.id_cli=clienti.id_sys  LEFT Join partnumber ON accettazioni.id_par=partnumber.id_sys  LEFT Join utenti ON lavorazioni.id_col=utenti.id_sys  WHERE accettazioni.stato <> 'D' "
        If mClientePrincipale <> "" Then
            ' The id is embedded as a quoted literal with backslashes and single quotes doubled,
            ' so a value a'b becomes 'a''b'.
            sSQL &= " AND accettazioni.id_cli ='" & mClientePrincipale.Replace("\", "\\").Replace("'", "''") & "'"
        End If
        ' A step matches if its date falls in the range, inclusive at both ends. Dates are sent as
        ' yyyy-MM-dd. CDate reads the text using the current culture; both fields were checked
        ' above to be dates.
        sSQL &= " AND ((lavorazioni.data >= '" & CDate(txtDataDal.Text).ToString("yyyy-MM-dd") & "' AND lavorazioni.data <= '" & CDate(txtDataAl.Text).ToString("yyyy-MM-dd") & "')"
        ' Steps with no date are still shown when their acceptance year is at least the start
        ' year. For example, Dal 01/01/2021 keeps undated steps of acceptances from 2021 onwards,
        ' whatever the end date.
        sSQL &= " OR (lavorazioni.data IS NULL"
        sSQL &= " AND accettazioni.anno >= " & Year(CDate(txtDataDal.Text)) & ")) "
        ' Newest acceptances come first by id, and within one acceptance the steps follow their
        ' position order.
        sSQL &= " ORDER BY accettazioni.id_sys DESC, lavorazioni.posizione "

        ' getDataTable runs the query and the grid is bound to the result. GridFormat must come
        ' after the binding, since it looks up columns by these aliases.
        dtTable = getDataTable("Lavorazioni 2021", sSQL)
        devGrid.DataSource = dtTable

        GridFormat()
        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Menu a Ribbon"

    Private Sub btnAggiorna_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        btnFiltra_Click(Nothing, Nothing)
    End Sub

    Private Sub btnFiltri_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        ' Opens the grid's filter editor so the user can build a condition.
        devGridView.ShowFilterEditor(devGridView.Columns("Cliente"))
    End Sub

#End Region

#Region "Stampa Scheda Statistica"

    Private Sub StampaStatistica()
        Dim mFiltroRicerca As String = String.Empty
        Dim dtPrint As DataTable
        Dim RowNum As Integer = 0

        ' Text describing the active filter, built from the date boxes and, when a customer is
        ' set, the customer name.
        mFiltroRicerca = "Data Dal " & txtDataDal.Text & " Al " & txtDataAl.Text
        If mClientePrincipale <> String.Empty Then mFiltroRicerca &= " - " & txtClientePrincipale.Text

        'Imposto il riferimento per il databinding sul nuovo datatable
        devGridView.CloseEditor()
        devGridView.UpdateCurrentRow()
        dtPrint = dtTableGrid.Copy

        'Elimino le righe non selezionate.
        For RowNum = dtPrint.Rows.Count - 1 To 0 Step -1
            If CBool(dtPrint.Rows(RowNum)(0).ToString) = False Then
                dtPrint.Rows(RowNum).Delete()
            End If
        Next

        ' With nothing left, the user is warned and the method stops.
        If dtPrint.Rows.Count = 0 Then
            MsgBox("Attenzione, non ci sono dati da stampare!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        dtPrint.Dispose()

    End Sub

    Private Sub btnEsporta_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim File_Out As New SaveFileDialog
        Dim FIleName As String = String.Empty
        File_Out.Filter = "Export Excel|*.xls"
        If File_Out.ShowDialog() = DialogResult.OK Then
            FIleName = File_Out.FileName
            If FIleName <> String.Empty Then
                ' Exports the grid's contents, then opens the file with the program the system
                ' associates with it.
                devGrid.ExportToXls(FIleName)
                Process.Start(FIleName)
            End If
        End If
    End Sub

#End Region

#Region "Controlli Filtro"

    Private Sub btnFiltra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltra.Click
        'Passo il cliente associato
        mClientePrincipale = txtClientePrincipale.Tag
        getDataTableGrid()
    End Sub

#End Region

#Region "Formattazione Grid"

    Private Sub GridFormat()
        'Formattazione visuale della griglia
        devGridView.OptionsBehavior.Editable = False
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False

        'Formattazione campi 
        devGridView.Columns("NumAccettazione").Caption = "N° Accettazione"
        devGridView.Columns("id_cli").Caption = "ID Cliente"
        devGridView.Columns("ragione").Caption = "Cliente"
        devGridView.Columns("CodicePN").Caption = "Codice PN"
        devGridView.Columns("descrizione").Caption = "Descrizione PN"
        devGridView.Columns("stato").Caption = "Stato"
        devGridView.Columns("qnt_lavorata").Caption = "Q.ta lavorata"
        devGridView.Columns("qnt_scarto").Caption = "Q.ta scartata"
        devGridView.Columns("data_avamzamento").Caption = "Data Avanz."
        devGridView.Columns("id_col").Caption = "ID Operatore"
        devGridView.Columns("Operatore").Caption = "Operatore"
        devGridView.Columns("id_nor").Caption = "ID Norm."
        devGridView.Columns("codice").Caption = "Codice Norm."
        devGridView.Columns("Normativa").Caption = "Desc. Norm."
        devGridView.Columns("sigla").Caption = "Sigla Norm."
        devGridView.Columns("IdGruppo").Caption = "ID Gruppo"
        devGridView.Columns("DescGruppo").Caption = "Desc. Gruppo"
        devGridView.Columns("SiglaGruppo").Caption = "Sigla Gruppo"

        'Formattazione larghezza colonne 
        devGridView.Columns("NumAccettazione").Width = 40
        devGridView.Columns("id_cli").Width = 30
        devGridView.Columns("stato").Width = 30
        devGridView.Columns("qnt_lavorata").Width = 30
        devGridView.Columns("qnt_scarto").Width = 30
        devGridView.Columns("id_col").Width = 30
        devGridView.Columns("id_nor").Width = 30
        devGridView.Columns("sigla").Width = 30
        devGridView.Columns("IdGruppo").Width = 30
        devGridView.Columns("SiglaGruppo").Width = 30

    End Sub

#End Region

#Region "Controlli Campi Filtro"

    Private Sub btnClientePrincipaleRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClientePrincipaleRicerca.Click
        Dim frmSel As New frmSceltaDati
        Dim dRow As DataRow = Nothing

        'Scelta Cliente Principale
        frmSel.m_TipoRicerca = "CLI"
        frmSel.m_FilterColumnName = "Ragione"

        If frmSel.ShowDialog = Windows.Forms.DialogResult.OK Then
            dRow = frmSel.m_DataRowSelect
            txtClientePrincipale.Text = dRow.Item("Ragione").ToString
            txtClientePrincipale.Tag = dRow.Item("Id_sys").ToString
        Else
            ' Cancelling clears the customer, so the next run loads all customers.
            txtClientePrincipale.Text = String.Empty
            txtClientePrincipale.Tag = String.Empty
        End If

        frmSel.Dispose()

        'Richiamo la procedura di aggiorna
        System.Windows.Forms.SendKeys.Send("{TAB}")
        btnFiltra_Click(Nothing, Nothing)
    End Sub

    Private Sub txtDataAl_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataAl.Validated
        ' Reloads only when the end date box still reports focus at validation.
        If txtDataAl.Focused Then btnFiltra_Click(Nothing, Nothing)

    End Sub

#End Region

#Region "Archivio Statistica"

    Private Sub btnArchivioStatistiche_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        'Archivio Schede di statistica deltas
        Dim dRow As DataRow = Nothing
        Dim frmSel As New frmSceltaDati
        ' Opens the picker in SDE mode; the chosen row is read only when the user confirms.
        frmSel.m_TipoRicerca = "SDE"

        If frmSel.ShowDialog = Windows.Forms.DialogResult.OK Then
            dRow = frmSel.m_DataRowSelect
        End If

        frmSel.Dispose()

    End Sub

#End Region

#Region "Controlli Stampa"

    Private Sub btnStampaConvalida_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim dlgResult As DialogResult
        Dim frmDataConvalida As New frmStatisticaDeltaConvalida

        'Mostro il dialog per i bottoni
        With frmDataConvalida
            ' The dialog starts from the current date range.
            .txtDataDal.Text = txtDataDal.Text
            .txtDataAl.Text = txtDataAl.Text

            .ShowDialog()
            ' The result is read before Dispose, and printing runs only on OK.
            dlgResult = .DialogResult
            .Dispose()
        End With

        If dlgResult = Windows.Forms.DialogResult.OK Then StampaStatistica()
    End Sub

    Private Sub btnStampaAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaAll.ItemClick
        Dim RowNum As Integer = 0

        For RowNum = dtTableGrid.Rows.Count - 1 To 0 Step -1
            ' Marks every row as selected so StampaStatistica keeps them all.
            dtTableGrid.Rows(RowNum)(0) = True
        Next

        StampaStatistica()
    End Sub

    Private Sub btnStampaSelect_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Prints only the rows already flagged in the first column.
        StampaStatistica()
    End Sub

#End Region

#Region "Griglia"

    Private Sub devGridView_CustomColumnDisplayText(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles devGridView.CustomColumnDisplayText

        '   Se la data è 0.0.00 fa vedere la stringa vuota  
        If e.Column.FieldName = "data_avamzamento" Then
            ' A zero MySQL date arrives as this literal text, because the column is built by
            ' CONCAT and is not a date. An undated step (NULL) arrives as DBNull, compared by its
            ' empty text.
            If e.Value.ToString = "0000-00-00 00:00:00" Then
                ' Only the shown text is blanked; the row value stays as received.
                e.DisplayText = ""
            End If
        End If

    End Sub

#End Region


End Class
