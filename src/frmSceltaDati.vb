' Shows a lookup list from MySQL in a DevExpress grid and returns the row or rows the user picks.
' Before showing the form, the caller sets the public fields: m_TipoRicerca picks the query,
' m_FilterSearch and m_FilterSearchPlus supply numeric ids, and the others control focus, grouping
' and checkbox selection. On Load the form is placed against frmMdi, CompilaGrid runs the SQL from
' getSQL and binds the result, GridFormat configures the view, and optional grouping is applied
' last. Confirming by button, double-click or Enter stores the focused row and, in checkbox mode,
' the checked rows, then sets DialogResult to OK.
Option Explicit On

Imports System.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient

Public Class frmSceltaDati
    ''' <summary>
    ''' Query code matched upper-cased by getSQL and CompilaGrid, so "cli" and "CLI" select the same
    ''' list; an unmatched code leaves the SQL empty.
    ''' </summary>
    Public m_TipoRicerca As String = String.Empty
    ''' <summary>
    ''' Filled by btnSeleziona_Click with the focused row, or row handle 0 as fallback; stays
    ''' Nothing if the user cancels.
    ''' </summary>
    Public m_DataRowSelect As DataRow = Nothing
    ''' <summary>
    ''' In checkbox mode each confirmation appends the checked DataRow objects here; it holds rows,
    ''' not a DataTable.
    ''' </summary>
    Public m_DataTableSelect As ArrayList = New ArrayList
    ''' <summary>
    ''' Grid column name to focus on open; it must match a column of the chosen query's result.
    ''' </summary>
    Public m_FilterColumnName As String = String.Empty
    ''' <summary>
    ''' Passed through Val into the SQL, so it becomes a number: "42" gives 42, while "" or text
    ''' without leading digits gives 0.
    ''' </summary>
    Public m_FilterSearch As String = String.Empty
    ''' <summary>
    ''' Second numeric id, also passed through Val, used by PNL, RFO and PAR_LIS together with
    ''' m_FilterSearch.
    ''' </summary>
    Public m_FilterSearchPlus As String = String.Empty
    ''' <summary>
    ''' When set, Load groups on this column in descending order and expands all groups.
    ''' </summary>
    Public m_GroupColumnName As String = String.Empty
    ''' <summary>
    ''' Set by getSQL and reused for each title refresh with the row count; CCA_MAG, CSC_MAG, SDE
    ''' and COL do not set it, so those titles show only the count, e.g. " (5)".
    ''' </summary>
    Dim m_FormTitle As String = String.Empty
    ''' <summary>
    ''' True switches the grid to checkbox multi-select and makes confirmation collect every checked
    ''' row.
    ''' </summary>
    Public m_SelectionModeCheckBox As Boolean = False

    Private Sub frmSceltaDati_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub


    Private Sub frmSceltaDati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Same height that getSQL sets for this code; compared here without upper-casing, unlike
        ' getSQL.
        If m_TipoRicerca = "DDT_FAT" Then
            Me.Height = 450
        End If

        ' Docks the form along the bottom of frmMdi, 10 px in from each side: with frmMdi Top 0,
        ' Height 800 and form Height 450, Top = 0 + 800 - 450 - 10 = 340.
        Me.Left = frmMdi.Left + 10
        Me.Top = frmMdi.Top + frmMdi.Height - Me.Height - 10
        Me.Width = frmMdi.Width - 20

        ' CompilaGrid must run first so the columns exist before GridFormat and the grouping below
        ' look them up by index or name.
        CompilaGrid()
        GridFormat()

        If m_GroupColumnName <> String.Empty Then
            DevGridView.Columns(m_GroupColumnName).Group()
            DevGridView.Columns(m_GroupColumnName).SortOrder = DevExpress.Data.ColumnSortOrder.Descending
            DevGridView.ExpandAllGroups()
        End If

    End Sub

    Private Sub GridFormat()

        'FORMATTAZIONE GENERALE
        DevGridView.OptionsBehavior.Editable = False
        ' Focusing the auto-filter row and calling ShowEditor at the end lets the user type a
        ' filter as soon as the form opens.
        DevGridView.OptionsView.ShowAutoFilterRow = True

        'FORMATTAZIONE CELLE (LARGHEZZA, TITOLO ECC.)
        DevGridView.FocusedRowHandle = GridControl.AutoFilterRowHandle

        'ID_SYS
        If InStr(DevGridView.Columns(0).Name.ToUpper, "ID_SYS") Then
            DevGridView.Columns(0).Caption = "ID"
            DevGridView.Columns(0).OptionsColumn.FixedWidth = True
        End If

        'NASCONDO EVENTUALE CAMPO ID_ORIG
        If DevGridView.Columns.Count > 3 Then
            If InStr(DevGridView.Columns(3).Name.ToUpper, "ID_ORIG") Then DevGridView.Columns(3).Visible = False
        End If

        'FOCUS
        If m_FilterColumnName.ToString = String.Empty Then
            DevGridView.FocusedColumn = DevGridView.Columns(0)
        Else
            DevGridView.FocusedColumn = DevGridView.Columns(CStr(m_FilterColumnName))
        End If

        If m_SelectionModeCheckBox Then
            DevGridView.OptionsSelection.MultiSelect = True
            ' CheckBoxRowSelect adds a checkbox column; with the group-row option, a whole group
            ' can be checked at once.
            DevGridView.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
            DevGridView.OptionsSelection.ShowCheckBoxSelectorInGroupRow = DefaultBoolean.True
        End If

        ' Clears any column filter before opening the editor on the auto-filter row.
        DevGridView.ClearColumnsFilter()
        DevGridView.ShowEditor()

    End Sub

    ''' <summary>
    ''' Opens a connection with the shared connection string, fills a DataSet table named "Table"
    ''' from getSQL, binds it to DevGrid and writes the title with the row count. There is no Catch,
    ''' so query errors reach the caller, but the Finally still disposes the objects and restores
    ''' both cursors.
    ''' </summary>
    Sub CompilaGrid()

        Dim DbConn As New MySqlConnection
        Dim DbAdap As New MySqlDataAdapter
        Dim DbData As New DataSet
        Dim DbSql As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        ' The MDI parent also shows the wait cursor while the query runs.
        frmMdi.Cursor = Cursors.WaitCursor

        Try
        DbConn.ConnectionString = m_ConnectionString
        DbConn.Open()

        DbSql = GetSQL()

        ' Replaces the adapter created at declaration; Finally disposes the one in use here.
        DbAdap = New MySqlDataAdapter(DbSql, DbConn)
        DbAdap.Fill(DbData, "Table")

        'MODIFICHE
        If m_TipoRicerca.ToUpper = "DDT_FAT" Then
            With DbData.Tables("Table")
                Dim nCount As Long = 0
                ' nCount runs in step with the For Each, so .Rows(nCount) is the same row as
                ' dbRow.
                For Each dbRow As DataRow In .Rows
                    Dim idOrd As Long = CLng(.Rows(CInt(nCount)).Item("id_rif"))
                    Dim idAcc As Long = CLng(.Rows(CInt(nCount)).Item("id_acc"))
                    .Rows(CInt(nCount)).Item("RifOrdine") = getOrdine(idOrd, idAcc)
                    nCount += 1
                Next
            End With
            DevGrid.DataSource = DbData.Tables("Table")
        Else
            DevGrid.DataSource = DbData.Tables("Table")
        End If

        ' DataRowCount counts the data rows now in the view, e.g. "Ricerca Dati Clienti (37)".
        Me.Text = m_FormTitle & " (" & DevGridView.DataRowCount.ToString & ")"
        Finally
            DbAdap.Dispose()
            DbData.Dispose()
            DbConn.Dispose()
            Me.Cursor = Cursors.Default
            frmMdi.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Maps the search code to one SELECT and sets the window title. Codes that take a client or
    ''' supplier id splice Val of m_FilterSearch, and where needed m_FilterSearchPlus, into the
    ''' WHERE clause. Most queries drop rows whose Flag is 'D' and return the id column first, which
    ''' GridFormat relies on.
    ''' </summary>
    Private Function getSQL() As String

        ' An unmatched code returns this empty string and leaves m_FormTitle unchanged.
        getSQL = String.Empty

        Dim sqlFilter As String = String.Empty

        Select Case m_TipoRicerca.ToUpper
            Case "CLI"
                getSQL = "SELECT id_sys, Ragione, Località AS Localita, Cap, Provincia, CFiscale,PIva, DisattivaSpedizione FROM Clienti WHERE Flag<>'D' ORDER BY Ragione"
                m_FormTitle = "Ricerca Dati Clienti"
            Case "FOR"
                getSQL = "SELECT id_sys, Ragione, Località AS Localita, Cap, Provincia, CFiscale, PIva FROM Fornitori WHERE Flag<>'D' ORDER BY Ragione"
                m_FormTitle = "Ricerca Dati Fornitori"
            Case "COM"
                getSQL = "SELECT Comune, Provincia, Cap, Istat FROM Tab_Comuni ORDER BY Comune"
                m_FormTitle = "Ricerca Dati Comuni"
            Case "IVA"
                getSQL = "SELECT Id_sys, Codice, Descrizione, Aliquota, Bolli, Imponibile FROM codice_iva WHERE Flag<>'D' ORDER BY Codice"
                m_FormTitle = "Ricerca Codici Iva"
            Case "TPA"
                getSQL = "SELECT Id_sys, Descrizione, Rate, Spese_Incasso, Spese_Trasporto FROM tipo_pagamento WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Ricerca Tipo Pagamenti"
            Case "DFA"
                getSQL = "SELECT Id_sys, Descrizione  FROM diciture WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Ricerca Diciture Fatture"
            Case "CPN"
                getSQL = "SELECT Id_sys, Descrizione FROM categorie_partnumber WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Ricerca Categoria Part Number"
            Case "CLP"
                getSQL = "SELECT Id_sys, Descrizione FROM clienti_principali WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Ricerca Clienti Principali"
            Case "UDM"
                getSQL = "SELECT Id_sys, Descrizione FROM unita_misura WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Ricerca Unità di Misura"
            Case "TPT"
                getSQL = "SELECT Id_sys, Descrizione FROM tipo_parti WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Ricerca Tipo Parti"
            Case "PRG"
                getSQL = "SELECT Id_sys, Descrizione FROM programmi WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Ricerca Programmi"
            Case "GNO"
                getSQL = "SELECT Id_sys, Descrizione, Sigla, Revisione FROM Normative_Gruppi WHERE Flag<>'D' ORDER BY  Descrizione"
                m_FormTitle = "Ricerca Normative Gruppi"
            Case "CNO"
                getSQL = "SELECT Id_sys, id_grn, Descrizione, Tipo_Controllo FROM Controlli_Normativa WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Ricerca Controlli Normative"
            Case "NOR"
                getSQL = "SELECT Id_sys, Codice, Revisione, Limitazione, Descrizione FROM Normative WHERE Flag<>'D' ORDER BY Codice, Revisione"
                m_FormTitle = "Tabella Normative"
            Case "ACC"
                ' Acceptances of one client (m_FilterSearch) with id_rif and riparazione both '0',
                ' newest year and number first; ACC2 is the same without the client filter and
                ' without Listino and Quantita.
                getSQL = "SELECT accettazioni.id_sys, accettazioni.Anno, accettazioni.Numero, accettazioni.data_ricezione AS DataRicezione, clienti.Ragione AS Cliente, accettazioni.Id_Par, partnumber.Codice, partnumber.Descrizione, accettazioni.Numero_ddt AS NumeroDDT,  accettazioni.riferimento_ciclo AS Ciclo, accettazioni.Listino, accettazioni.Quantita FROM Accettazioni INNER JOIN Partnumber ON Accettazioni.id_par=partnumber.id_sys INNER JOIN Clienti ON accettazioni.id_cli=clienti.id_sys WHERE accettazioni.Flag<>'D' AND accettazioni. id_cli=" & Val(m_FilterSearch) & " AND Partnumber.Flag<>'D' AND accettazioni.id_rif='0' AND accettazioni.riparazione='0' ORDER BY accettazioni.anno DESC, accettazioni.numero DESC"
                m_FormTitle = "Tabella Accettazioni associata al Cliente corrente"
            Case "ACC2"
                getSQL = "SELECT accettazioni.id_sys, accettazioni.Anno, accettazioni.Numero, accettazioni.data_ricezione AS DataRicezione, clienti.Ragione AS Cliente, accettazioni.Id_Par, partnumber.Codice, partnumber.Descrizione, accettazioni.Numero_ddt AS NumeroDDT,  accettazioni.riferimento_ciclo AS Ciclo FROM Accettazioni INNER JOIN Partnumber ON Accettazioni.id_par=partnumber.id_sys INNER JOIN Clienti ON accettazioni.id_cli=clienti.id_sys WHERE accettazioni.Flag<>'D' AND Partnumber.Flag<>'D' AND accettazioni.id_rif='0' AND accettazioni.riparazione='0' ORDER BY accettazioni.anno DESC, accettazioni.numero DESC"
                m_FormTitle = "Tabella Accettazioni"
            Case "PNU"
                getSQL = "SELECT Id_sys,  Codice, Revisione, Descrizione, Lead_Time, Note FROM Partnumber WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Tabella Part Number"
            Case "PNL"
                ' Price-list rows for one client and one part number, only for part numbers whose
                ' flag is 'A'.
                getSQL = "SELECT partnumber_clienti.id_sys, partnumber.codice, partnumber.revisione,  partnumber.descrizione, partnumber.lead_time, partnumber_clienti.data_listino, partnumber_clienti.listino FROM partnumber, partnumber_clienti  WHERE partnumber.id_sys=partnumber_clienti.id_par  AND partnumber_clienti.id_cli=" & Val(m_FilterSearch) & " AND partnumber_clienti.id_par=" & Val(m_FilterSearchPlus) & " AND partnumber.flag='A' ORDER BY partnumber.descrizione"
                m_FormTitle = "Tabella Part Number Listino"
            Case "COF"
                getSQL = "SELECT Id_sys, Descrizione FROM condizioni_offerta WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Tabella Condizioni Offerta"
            Case "PNO"
                getSQL = "SELECT partnumber.id_sys, partnumber.codice, partnumber.revisione, partnumber.descrizione, partnumber.lead_time,  partnumber_clienti.id_cli, clienti.Ragione  FROM partnumber, partnumber_clienti, clienti WHERE partnumber.id_sys=partnumber_clienti.id_par AND partnumber_clienti.id_cli=clienti.id_sys AND partnumber.Flag<>'D' ORDER BY partnumber.codice"
                m_FormTitle = "Tabella Part Number"
            Case "DOF"
                getSQL = "SELECT Id_sys, Descrizione FROM diciture_offerte WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Tabella Diciture Offerte"
            Case "SPE"
                getSQL = "SELECT Id_sys, Descrizione FROM causali_spedizioni WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Tabella Spedizioni"
            Case "VET"
                getSQL = "SELECT Id_sys, Nome, Indirizzo, località AS Città, Cap, Provincia, Telefono, Fax, Email FROM vettori WHERE Flag<>'D' ORDER BY Nome"
                m_FormTitle = "Tabella Vettori"
            Case "RFO"
                ' Open order lines for one client and part number: ordered 10 and received 4
                ' leaves 6, so the row is kept; fully received lines (10 and 10) are dropped.
                getSQL = "SELECT ordini_partnumber.id_sys, ordini.anno,ordini.numero,ordini.data,  partnumber.id_sys AS id_par, partnumber.codice AS partnumber, ordini_partnumber.quantita, ordini_partnumber.quantita_ric,  ordini_partnumber.prezzo, ordini.riferimento, ordini.data_riferimento, ordini_partnumber.posizione FROM ordini, ordini_partnumber, partnumber  WHERE ordini.id_sys=ordini_partnumber.id_ord AND partnumber.id_sys=ordini_partnumber.id_par AND ordini_partnumber.id_par=" & Val(m_FilterSearchPlus) & " AND ordini.flag<>'D'  AND ordini.id_cli=" & Val(m_FilterSearch) & " AND (quantita-quantita_ric)<>0 ORDER BY ordini.anno DESC, ordini.numero DESC"
                m_FormTitle = "Tabella Ordini Clienti"
            Case "INO"
                getSQL = "SELECT normative.id_sys, normative.codice, normative.revisione,  normative.limitazione, normative.descrizione, normative.sigla, clienti.Ragione as cliente,  normative_gruppi.descrizione as gruppo, normative.lavorazione_esterna,normative.flag FROM (normative LEFT JOIN clienti ON normative.id_cli = clienti.id_sys)  LEFT JOIN normative_gruppi ON normative.id_ngr = normative_gruppi.id_sys  WHERE normative.flag<>'D' ORDER BY normative.codice, normative.descrizione"
                m_FormTitle = "Tabella Normative"
            Case "MAG"
                getSQL = "SELECT Id_sys, Prodotto, Specifica, Descrizione, color, id_base, id_catalyst, id_thinner1, id_thinner2  FROM magazzino_tipo WHERE Flag<>'D' ORDER BY Prodotto, Descrizione"
                m_FormTitle = "Tabella Magazzino"
            Case "DDT_FAT"
                ' Non-consignment DDT lines of a client not yet invoiced (id_fat = 0). Anno joins
                ' the year and month number with a slash, and RifOrdine is an empty placeholder
                ' filled in CompilaGrid.
                getSQL = "SELECT bolle_item.id_sys, CONCAT(bolle.anno,'/', CAST(month(bolle.data) as CHAR)) AS Anno, '' AS RifOrdine, bolle.data, bolle.Numero,  bolle_item.Numero_CC, partnumber.Codice, partnumber.Descrizione, bolle_item.Qnt_Spedita, accettazioni.id_rif, bolle_item.id_acc FROM accettazioni, partnumber, bolle, bolle_item WHERE bolle.id_sys=bolle_item.id_bol AND bolle_item.id_acc=accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys AND bolle.id_cli=" & Val(m_FilterSearch) & " AND bolle.conto_visione=0 AND bolle_item.id_fat=0 ORDER BY bolle.anno DESC, bolle.numero DESC"
                Me.Height = 450
                m_FormTitle = "DDT da Fatturare"
            Case "PAR_FAT"
                getSQL = "SELECT fatture_item.id_sys, fatture_item.id_fat, fatture.anno ,fatture.numero, fatture.data, partnumber.id_sys as id_par,  partnumber.codice, partnumber.descrizione, bolle_item.qnt_spedita, fatture_item.prezzo FROM accettazioni, partnumber, bolle_item, fatture_item, fatture WHERE fatture.id_sys=fatture_item.id_fat AND bolle_item.id_sys=fatture_item.id_ddt AND accettazioni.id_sys=bolle_item.id_acc AND partnumber.id_sys=accettazioni.id_par AND fatture.id_cli=" & Val(m_FilterSearch) & " ORDER BY fatture.anno DESC, fatture.numero DESC"
                m_FormTitle = "Partnumber Fatturati"
            Case "PAR_SPE"
                ' The inner query sums quantities already shipped to suppliers per processing
                ' line; the outer filter keeps rows still to ship, e.g. accepted 10, shipped 6
                ' kept; 10 and 10 dropped; nothing shipped gives a null SUM and is kept.
                getSQL = "SELECT * FROM (SELECT lavorazioni.id_sys, CONCAT(accettazioni.anno, '/', accettazioni.numero) AS Ricezione, CONCAT(partnumber.codice, ' ', partnumber.descrizione) AS Partnumber,  accettazioni.riferimento_ciclo AS RiferimentoCliente, accettazioni.Quantita AS QuantitaAccettata,   (SELECT SUM(bolle_item.qnt_spedita) FROM bolle, bolle_item WHERE bolle_item.id_bol=bolle.id_sys AND bolle.id_for>0 AND bolle_item.id_lav=lavorazioni.id_sys) AS QuantitaSpedita  FROM(lavorazioni, accettazioni, partnumber, Normative) WHERE lavorazioni.id_acc = accettazioni.id_sys And accettazioni.id_par = partnumber.id_sys AND lavorazioni.id_nor=normative.id_sys  AND normative.lavorazione_esterna='1' AND normative.id_for=" & Val(m_FilterSearch) & " AND accettazioni.iniziato='S' AND accettazioni.stato='L' AND lavorazioni.stato='C' GROUP BY lavorazioni.id_acc, lavorazioni.stato ORDER BY id_acc, posizione ) AS Dati WHERE QuantitaAccettata > QuantitaSpedita OR QuantitaSpedita is null"
                m_FormTitle = "Partnumber Da Spedire"
            Case "PAR_RIC"
                ' Items sent to supplier m_FilterSearch that are not fully returned: shipped 8,
                ' received 5 gives 3 > 0 and the row stays.
                getSQL = "SELECT DISTINCT bolle_item.id_sys,  CONCAT(accettazioni.anno, '/', accettazioni.numero) AS Accettazione, bolle.numero AS 'N° Bolla',  partnumber.Codice, partnumber.descrizione AS Partnumber, accettazioni.riferimento_ciclo AS 'Riferimento Cliente',  accettazioni.quantita AS 'Qnt. accettata',  bolle_item.qnt_spedita AS 'Qnt. spedita', bolle_item.qnt_ricevuta AS 'Qnt. ricevuta' FROM bolle, bolle_item, accettazioni, partnumber, lavorazioni WHERE bolle.id_sys = bolle_item.id_bol AND accettazioni.id_sys=bolle_item.id_acc AND partnumber.id_sys=accettazioni.id_par AND lavorazioni.id_acc=bolle_item.id_acc AND lavorazioni.stato='C' AND accettazioni.stato<>'F' AND partnumber.id_sys=accettazioni.id_par AND bolle.id_for=" & Val(m_FilterSearch) & " AND (bolle_item.qnt_spedita-bolle_item.qnt_ricevuta)>0"
                m_FormTitle = "Partnumber Da Ricevere"
            Case "PAR_LIS"
                getSQL = "SELECT partnumber.id_sys, partnumber.Codice, partnumber.Descrizione, partnumber.Revisione,  partnumber.Note, partnumber_clienti.data_listino, partnumber_clienti.Listino FROM partnumber, partnumber_clienti WHERE partnumber_clienti.id_par = partnumber.id_sys AND partnumber_clienti.id_cli=" & Val(m_FilterSearch) & " AND partnumber_clienti.id_par=" & Val(m_FilterSearchPlus) & " ORDER BY partnumber_clienti.listino"
                m_FormTitle = "Listino Partnumber Cliente"
            Case "CMA"
                getSQL = "SELECT Id_sys, Descrizione FROM materiali_categorie WHERE Flag<>'D' ORDER BY Descrizione"
                m_FormTitle = "Tabella Categorie Materiali"
            Case "MAT"
                getSQL = "SELECT id_sys, Codice, Descrizione, PrezzoA, PrezzoV, Note FROM Materiali WHERE Materiali.Flag='A' ORDER BY Codice"
                m_FormTitle = "Tabella Materiali"
            ' Load and shipment reasons share one table and differ only by Tipo 'C' or 'S'.
            Case "CCA_MAG"
                getSQL = "SELECT id_sys, Descrizione FROM materiali_documenti_causali WHERE Flag='A' AND Tipo='C' ORDER BY Descrizione"
            Case "CSC_MAG"
                getSQL = "SELECT id_sys, Descrizione FROM materiali_documenti_causali WHERE Flag='A' AND Tipo='S' ORDER BY Descrizione"
            Case "SDE"
                getSQL = "SELECT Data_Dal, Data_Al, Operatore FROM statistica_convalida ORDER BY Data_Dal DESC, Data_Al DESC"
            Case "COL"
                getSQL = "SELECT utenti.id_sys, utenti.Nome, utenti.Matricola  FROM utenti WHERE utenti.Profilo='C'  AND utenti.Flag='A' ORDER BY utenti.Nome"
        End Select

        ' Provisional title; CompilaGrid replaces it with the title plus row count once the grid
        ' is bound.
        Me.Text = m_FormTitle

    End Function

    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        ' Setting DialogResult on a modal form closes it with Cancel, so m_DataRowSelect is left
        ' unassigned.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub devGrid_DoubleClick(sender As Object, e As System.EventArgs)
        btnSeleziona_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Double-clicking a row confirms it the same way as the Select button.
    ''' </summary>
    Private Sub devGridView_DoubleClick(sender As Object, e As System.EventArgs) Handles DevGridView.DoubleClick
        btnSeleziona_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Reads the focused row; when focus is on the auto-filter row, GetDataRow returns Nothing and
    ''' row handle 0 is used instead. With no rows at all, a warning appears and the form stays
    ''' open.
    ''' </summary>
    Private Sub btnSeleziona_Click(sender As System.Object, e As System.EventArgs) Handles btnSeleziona.Click

        'NESSUN VALORE
        m_DataRowSelect = DevGridView.GetDataRow(DevGridView.FocusedRowHandle)
        If m_DataRowSelect Is Nothing AndAlso DevGridView.RowCount > 0 Then
            m_DataRowSelect = DevGridView.GetDataRow(0)
        End If

        If (m_DataRowSelect Is Nothing) Then
            MsgBox("Attenzione, nessuna riga selezionata!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Checked handles below zero belong to group rows and have no DataRow, so only data rows
        ' are collected.
        If m_SelectionModeCheckBox Then
            Dim nCountRows As Integer = 0
            For nCountRows = 0 To DevGridView.SelectedRowsCount - 1
                If DevGridView.GetSelectedRows(nCountRows) >= 0 Then
                    m_DataTableSelect.Add(DevGridView.GetDataRow(DevGridView.GetSelectedRows(nCountRows)))
                End If
            Next
        End If

        ' DialogResult OK closes the modal form; the caller reads m_DataRowSelect and
        ' m_DataTableSelect afterwards.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub devGridView_ColumnFilterChanged(sender As Object, e As System.EventArgs) Handles DevGridView.ColumnFilterChanged
        ' DataRowCount reflects the new filter, so the title count follows what the user typed.
        Me.Text = m_FormTitle & " (" & DevGridView.DataRowCount.ToString & ")"
        ' Outside checkbox mode, selects the first row that matches the new filter, and the title
        ' count is updated to match.
        If DevGridView.RowCount > 0 AndAlso Not m_SelectionModeCheckBox Then
            DevGridView.SelectRow(0)
        End If

    End Sub

    Private Sub devGrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DevGrid.KeyDown
        ' Focus is a method call, and the non-short-circuit And evaluates it on every key, moving
        ' focus to the grid; only Enter then confirms the selection.
        If DevGrid.Focus And e.KeyCode = Keys.Enter Then
            btnSeleziona_Click(Nothing, Nothing)
        End If
    End Sub
End Class
