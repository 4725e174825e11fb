' Handles the invoice form's IVA and wording lookups and its grid of invoice lines drawn from
' delivery notes (DDT). The IVA and wording code boxes look up a typed numeric id in the database,
' and open the frmSceltaDati picker when the id is non-numeric or not found; cancelling the picker
' clears the fields. Lines enter the grid either as blank manual rows or from delivery-note lines
' ticked in the picker, which must match the invoice's month and year and are then loaded by one
' joined query that also works out the price. Changes to line cells or to the collection and
' transport expenses call CalcolaTotali, and deleting a line removes it from fatture_item before
' it leaves the grid. Lines linked to a delivery note (id_ddt other than "0") allow editing of
' notes and price only.
Imports MySql.Data.MySqlClient

Partial Public Class frmClientiFatture
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs on leaving the IVA code box; the IsModified guard means an untouched box neither looks
    ''' anything up nor moves focus to the wording box. On a hit in codice_iva the row fills
    ''' description, rate and stamp amount (GetBolliIva on the stored id); a non-numeric or unknown
    ''' code opens the picker instead, so the box keeps either a picked code or nothing.
    ''' </summary>
    Private Sub txtIva_Leave(sender As System.Object, e As System.EventArgs) Handles txtIva.Leave
        Dim RegSelect As DataRow = Nothing

        'Controllo se il testo cambiato e altrimenti non eseguo nulla
        If txtIva.IsModified = False Then Exit Sub
        If txtIva.Text <> String.Empty Then
            'La ricerca partirà se soltanto i caratteri inseriti saranno numerici
            If IsNumeric(txtIva.Text) Then
                If getRecordRow("codice_iva", "id_sys", txtIva.Text, RegSelect) = True Then
                    txtIva.Tag = RegSelect.Item("id_sys")
                    txtIvaDescrizione.Text = RegSelect.Item("descrizione")
                    txtIvaAliquota.Text = RegSelect.Item("aliquota")
                    txtBolli.Text = GetBolliIva(txtIva.Tag)
                Else
                    SceltaIva()
                End If
            Else
                SceltaIva()
            End If
        Else
            ' Clearing the Tag as well matters because SelezionaDDT reads the IVA id from Tag, and
            ' Val of an empty Tag gives 0.
            txtIva.Tag = String.Empty
            txtIva.Text = String.Empty
            txtIvaDescrizione.Text = String.Empty
            txtIvaAliquota.Text = String.Empty
            txtBolli.Text = "0,00" ' Ste righe di codice devono stare ed eseguire STESSE OPERAZIONI delle altre
        End If

        txtDicitura.Focus()
    End Sub

    ''' <summary>
    ''' Drives the default frmSceltaDati instance in "IVA" mode and copies Id_sys, Descrizione and
    ''' aliquota of the returned row; Tag and Text both receive the id, so later code can read
    ''' either. Cancelling wipes any IVA already shown rather than keeping it.
    ''' </summary>
    Private Sub SceltaIva()
        Dim RegSelect As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "IVA"
        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then

            RegSelect = frmSceltaDati.m_DataRowSelect
            txtIva.Tag = RegSelect.Item("Id_sys").ToString
            txtIva.Text = (RegSelect.Item("Id_sys").ToString())
            txtIvaDescrizione.Text = (RegSelect.Item("Descrizione").ToString())
            txtIvaAliquota.Text = (RegSelect.Item("aliquota").ToString())
            txtBolli.Text = GetBolliIva(RegSelect.Item("Id_sys").ToString())
        Else
            txtIva.Tag = String.Empty
            txtIva.Text = String.Empty
            txtIvaDescrizione.Text = String.Empty
            txtIvaAliquota.Text = String.Empty
            txtBolli.Text = "0,00" ' Ste righe di codice devono stare ed eseguire STESSE OPERAZIONI delle altre
        End If

        ' Disposing the default instance makes the next reference to frmSceltaDati create a fresh
        ' form, so settings such as m_TipoRicerca start over for each search.
        frmSceltaDati.Dispose()

    End Sub

    ''' <summary>
    ''' The search button opens the picker even when a valid code is already typed, then moves focus
    ''' on to the collection expenses box.
    ''' </summary>
    Private Sub btnDicituraRicerca_Click(sender As System.Object, e As System.EventArgs) Handles btnDicituraRicerca.Click
        SceltaDicitura()
        txtSpeseIncasso.Focus()
    End Sub

    ''' <summary>
    ''' Same flow as txtIva_Leave against the diciture table: getRecord is given
    ''' txtDicituraDescrizione.Text to receive the Descrizione column, and on success the typed code
    ''' itself becomes the Tag. A failed or non-numeric code falls through to the picker; an emptied
    ''' box clears code, Tag and description.
    ''' </summary>
    Private Sub txtDicitura_Leave(sender As System.Object, e As System.EventArgs) Handles txtDicitura.Leave
        'Controllo se il testo cambiato e altrimenti non eseguo nulla
        If txtDicitura.IsModified = False Then Exit Sub
        If txtDicitura.Text <> String.Empty Then
            'La ricerca partirà se soltanto i caratteri inseriti saranno numerici
            If IsNumeric(txtDicitura.Text) Then
                If getRecord("diciture", "id_sys", txtDicitura.Text, "Descrizione", txtDicituraDescrizione.Text) = True Then
                    txtDicitura.Tag = txtDicitura.Text
                Else
                    SceltaDicitura()
                End If
            Else
                SceltaDicitura()
            End If
        Else
            txtDicitura.Tag = String.Empty
            txtDicitura.Text = String.Empty
            txtDicituraDescrizione.Text = String.Empty
        End If

        txtSpeseIncasso.Focus()
    End Sub

    ''' <summary>
    ''' Picker in "DFA" mode; OK copies id and description, cancel clears them, mirroring SceltaIva
    ''' without the rate and stamp fields.
    ''' </summary>
    Private Sub SceltaDicitura()
        Dim RegSelect As DataRow = Nothing

        frmSceltaDati.m_TipoRicerca = "DFA"
        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then

            RegSelect = frmSceltaDati.m_DataRowSelect
            txtDicitura.Tag = RegSelect.Item("Id_sys").ToString
            txtDicitura.Text = (RegSelect.Item("Id_sys").ToString())
            txtDicituraDescrizione.Text = (RegSelect.Item("Descrizione").ToString())
        Else
            txtDicitura.Tag = String.Empty
            txtDicitura.Text = String.Empty
            txtDicituraDescrizione.Text = String.Empty
        End If

        frmSceltaDati.Dispose()
    End Sub

    ''' <summary>
    ''' For a synchronised invoice (BoolSincronizzata) the warning appears on any mouse button and
    ''' the handler returns before the context menu opens, so the add and delete commands of
    ''' popMenuDDT can't be reached from a click on the grid.
    ''' </summary>
    Private Sub devGridListaDDT_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles devGridListaDDT.MouseClick
        If BoolSincronizzata = True Then
            MsgBox("Attenzione, Fattura già sincronizzata col sistema SDI. Impossibile modificarla!", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            popMenuDDT.ShowPopup(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Adds a blank manual line; a client must be chosen first, which is checked through the client
    ''' description box being non-empty.
    ''' </summary>
    Private Sub barAggiungiRiga_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAggiungiRiga.ItemClick
        Dim nRowHandle As Integer

        If txtClienteDescrizione.Text = String.Empty Then
            MsgBox("Attenzione, selezionare prima un Cliente.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        devGridListaDDTView.AddNewRow()
        ' GetRowHandle(DataRowCount) is taken as the handle of the row just added; the
        ' IsNewItemRow check skips filling if that handle is not the new row.
        nRowHandle = devGridListaDDTView.GetRowHandle(devGridListaDDTView.DataRowCount)
        If devGridListaDDTView.IsNewItemRow(nRowHandle) = True Then
            ' id_sys "0" marks a line not yet saved and id_ddt "0" marks it as manual, which is
            ' what lets ShowingEditor open every column for it; date and DDT number get "*" since
            ' no delivery note is linked.
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("id_sys"), "0")
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("id_ddt"), "0")
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("Data"), "*")
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("DDT"), "*")
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("id_par"), "0")
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("CodicePN"), "")
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("DescrizionePN"), "")
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("Quantità"), 0)
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("Prezzo"), 0)
            ' IVA defaults come from the header boxes; Val yields 0 for empty text, so a line
            ' added before choosing an IVA code gets id_iva 0 and rate 0.
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("id_iva"), Val(txtIva.Text))
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("Iva"), Val(txtIvaAliquota.Text))
            devGridListaDDTView.SetRowCellValue(nRowHandle, devGridListaDDTView.Columns("Note"), "")
            ' UpdateCurrentRow commits the new row into the data source so it becomes a regular
            ' row with a non-negative handle.
            devGridListaDDTView.UpdateCurrentRow()
            devGridListaDDTView.RefreshData()
        End If
    End Sub

    Private Sub barAggiungiDDT_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barAggiungiDDT.ItemClick
        AddDDTClienti()
    End Sub

    ''' <summary>
    ''' Totals are recalculated after the picker closes whether or not any line was added.
    ''' </summary>
    Private Sub AddDDTClienti()

        If txtClienteDescrizione.Text = String.Empty Then
            MsgBox("Attenzione, selezionare prima un Cliente.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        SceltaDDT()
        CalcolaTotali()
    End Sub

    ''' <summary>
    ''' Acts only when the focused handle is non-negative, so the new-item row and group rows are
    ''' ignored.
    ''' </summary>
    Private Sub barElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barElimina.ItemClick
        Dim nRowHandle As Integer

        nRowHandle = devGridListaDDTView.FocusedRowHandle

        If nRowHandle >= 0 Then
            '--- Autorizzazione utente ---
            If GetAutorizzazioneUtente("D00") = False Then Exit Sub
            '--- Fine Verifica ---
            If MsgBox("Attenzione, vuoi eliminare la riga selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            ' The fatture_item delete runs first and a failure stops everything, leaving the grid
            ' row and its delivery-note link as they were; only after success is updateDDTFattura
            ' called with "0" and the row's id_ddt, the grid row removed and totals recomputed.
            If deleteRowItem(devGridListaDDTView.GetRowCellValue(nRowHandle, "id_sys").ToString()) = False Then Exit Sub
            updateDDTFattura("0", (devGridListaDDTView.GetRowCellValue(nRowHandle, "id_ddt")))
            devGridListaDDTView.DeleteRow(nRowHandle)
            CalcolaTotali()
        End If
    End Sub

    ''' <summary>
    ''' Uses its own frmSceltaDati instance in multi-select "DDT_FAT" mode, filtered on the client
    ''' id held in txtCliente.Tag and grouped by Anno, so the picker returns a list of DataRows
    ''' rather than a single row.
    ''' </summary>
    Private Sub SceltaDDT()
        Dim frmDati As New frmSceltaDati
        Dim aRegSelect As New ArrayList    'Creo array di datarow
        Dim RegSelect As DataRow = Nothing

        frmDati.m_TipoRicerca = "DDT_FAT"
        frmDati.m_FilterSearch = txtCliente.Tag 'Filtro per inserire soltanto van di questo cliente
        frmDati.m_SelectionModeCheckBox = True
        frmDati.m_GroupColumnName = "Anno"
        If frmDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            aRegSelect = frmDati.m_DataTableSelect

            For nLoop1 As Integer = 0 To aRegSelect.Count - 1
                RegSelect = aRegSelect.Item(nLoop1) 'Accedo al datarow usando l'indice e non il ciclo

                ' Column 3 of each picked row, read as a date, must fall in the invoice's own year
                ' and month: an invoice of 15/03 with a note of 28/02 in the same year passes the
                ' year test but fails the month test. One mismatch aborts the whole selection
                ' before SelezionaDDT, so nothing is added.
                If Year(CDate(txtData.DateTime.ToString()).ToShortDateString) = Year(CDate(RegSelect(3).ToString()).ToShortDateString) Then
                    If Month(CDate(txtData.DateTime.ToString()).ToShortDateString) <> Month(CDate(RegSelect(3).ToString()).ToShortDateString) Then
                        MsgBox("Attenzione, controllare data fattura o data DDT e riprovare", vbCritical)
                        Exit Sub
                    End If
                Else
                    MsgBox("Attenzione, controllare data fattura o data DDT e riprovare", vbCritical)
                    Exit Sub
                End If
            Next

            SelezionaDDT(aRegSelect)
        End If
        frmDati.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the chosen delivery-note lines into the grid with a single query on the shared connDB
    ''' connection; any runtime error jumps to ErrSelezionaDDT.
    ''' </summary>
    Private Sub SelezionaDDT(ByVal drSelectMulti As ArrayList)
        Dim Reg As DataRow = Nothing
        Dim lLoop As Integer = 0
        Dim SQLcommand As New MySqlCommand
        Dim myReader As MySqlDataReader
        'Prezzo
        Dim rPrezzo As Decimal = 0
        Dim rPrezzoTarget As Decimal = 0

        On Error GoTo ErrSelezionaDDT

        ' Returning on an empty list before the filter is built means the closing parenthesis
        ' appended below always has its opening one.
        If drSelectMulti.Count = 0 Then Exit Sub

        SQLcommand.Connection = connDB
        ' The joins tie each bolle_item to its bolle header, its accettazioni record and that
        ' record's partnumber; the id filter is appended after them.
        SQLcommand.CommandText = "SELECT bolle_item.id_sys, CONCAT(bolle.anno,'/', CAST(month(bolle.data) as CHAR)) AS anno, bolle.data, bolle.numero,  bolle_item.numero_cc, bolle.data, partnumber.codice, partnumber.descrizione, " _
            & "bolle_item.qnt_spedita, accettazioni.id_par,  accettazioni.id_rif, accettazioni.id_par, bolle_item.id_acc, partnumber.target_alenia, accettazioni.listino " _
            & "FROM accettazioni, partnumber, bolle, bolle_item " _
            & "WHERE bolle.id_sys=bolle_item.id_bol " _
            & "AND bolle_item.id_acc=accettazioni.id_sys " _
            & "AND accettazioni.id_par=partnumber.id_sys"

        For lLoop = 0 To drSelectMulti.Count - 1
            Reg = Nothing
            Reg = drSelectMulti.Item(lLoop)

            ' The first id opens the parenthesised group and later ones add OR terms: ids 5 and 9
            ' give AND (bolle_item.id_sys='5' OR bolle_item.id_sys='9'). The parentheses keep the
            ' ORs from bypassing the join conditions, since AND binds tighter than OR; Val turns
            ' each id into a number before it enters the SQL text.
            If lLoop = 0 Then
                SQLcommand.CommandText = SQLcommand.CommandText & " AND (bolle_item.id_sys='" & Val(Reg(0).ToString) & "'"
            Else
                SQLcommand.CommandText = SQLcommand.CommandText & " OR bolle_item.id_sys='" & Val(Reg(0).ToString) & "'"
            End If
        Next
        SQLcommand.CommandText = SQLcommand.CommandText & ")"

        myReader = SQLcommand.ExecuteReader
        'Carico tabella
        Do While myReader.Read

            devGridListaDDTView.AddNewRow()
            Dim RowHandle As Integer = devGridListaDDTView.GetRowHandle(devGridListaDDTView.DataRowCount)
            If devGridListaDDTView.IsNewItemRow(RowHandle) = True Then
                ' id_sys stays empty because the line isn't in fatture_item yet, while id_ddt
                ' receives the bolle_item id, a non-zero value that limits editing to notes and
                ' price in ShowingEditor.
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("id_sys"), Nothing)
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("id_ddt"), myReader.Item("Id_sys"))
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("Data"), FormatDateTime(myReader.Item("data"), DateFormat.ShortDate))
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("DDT"), myReader.Item("numero"))
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("id_par"), myReader.Item("id_par"))
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("CodicePN"), myReader.Item("codice"))
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("DescrizionePN"), myReader.Item("descrizione"))
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("Quantità"), myReader.Item("qnt_spedita"))

                'Prezzo
                rPrezzo = 0
                ' Price order: the linked order line's price from getPrezzoOrdineItem when id_rif
                ' is positive, then the accettazioni listino if that gave zero or less, then, for
                ' clients 11, 37 and 42, the part number's target price when positive. E.g. id_rif
                ' 0, listino 12.50, target 10.00: client 37 gets 10.00, any other client 12.50.
                If myReader.Item("id_rif") > 0 Then
                    'Porzione di codice dedicata al recupero del prezzo della riga ODP/OCL se presente un ODP non si associa prezzo alla schedula
                    rPrezzo = getPrezzoOrdineItem(myReader.Item("id_rif"))
                End If
                If rPrezzo <= 0 Then
                    'Porzione di codice dedicata al recupero del prezzo della riga ODS se presente un ODP non si associa prezzo alla schedula
                    rPrezzo = myReader.Item("listino")
                End If
                'Clienti con prezzo target dedicato: 11, 37, 42
                If Val(txtCliente.Text) = 11 Or Val(txtCliente.Text) = 37 Or Val(txtCliente.Text) = 42 Then
                    rPrezzoTarget = myReader.Item("target_alenia")
                    If rPrezzoTarget > 0 Then
                        rPrezzo = rPrezzoTarget
                    End If
                End If
                ' FormatNumber rounds to two decimals and the Prezzo cell receives a string
                ' formatted in the current culture.
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("Prezzo"), FormatNumber(rPrezzo, 2))

                ' The IVA id here comes from txtIva.Tag while barAggiungiRiga reads txtIva.Text;
                ' both hold the same id once a code has been resolved.
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("id_iva"), Val(txtIva.Tag))
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("Iva"), Val(txtIvaAliquota.Text))
                devGridListaDDTView.SetRowCellValue(RowHandle, devGridListaDDTView.Columns("Note"), "")
                devGridListaDDTView.UpdateCurrentRow()
                devGridListaDDTView.RefreshData()
            End If
        Loop
        ' The reader is closed before leaving because a MySQL connection allows only one open
        ' reader at a time, and connDB is shared.
        myReader.Close()
        SQLcommand.Dispose()
        Exit Sub

ErrSelezionaDDT:
        MsgBox(Err.Description)
        ' On error the row being filled is cancelled, while rows committed by earlier loop passes
        ' stay in the grid; myReader is still Nothing if the failure came before ExecuteReader.
        devGridListaDDTView.CancelUpdateCurrentRow()
        If myReader IsNot Nothing Then myReader.Close()
        SQLcommand.Dispose()

    End Sub

    ''' <summary>
    ''' Rows linked to a delivery-note line (id_ddt not "0") may edit only notes and price; manual
    ''' rows keep every column editable. The focused row is checked, being the row whose editor is
    ''' about to open.
    ''' </summary>
    Private Sub devGridListaDDTView_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles devGridListaDDTView.ShowingEditor

        Dim nRowHandle As Integer

        nRowHandle = devGridListaDDTView.FocusedRowHandle
        If devGridListaDDTView.GetRowCellValue(nRowHandle, devGridListaDDTView.Columns("id_ddt")).ToString() <> "0" Then
            If devGridListaDDTView.FocusedColumn.Name = "colNote" Or devGridListaDDTView.FocusedColumn.Name = "colPrezzo" Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub devGridListaDDTView_CellValueChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles devGridListaDDTView.CellValueChanged
        'Verifico che la cella non sia una featherRow
        If e.RowHandle >= 0 Then
            ' Only changes on data rows with non-negative handles recompute the totals; the
            ' new-item row's negative handle is skipped.
            CalcolaTotali()
        End If
    End Sub

    ''' <summary>
    ''' The expense boxes recompute totals only when actually edited, so merely passing through them
    ''' triggers no recalculation.
    ''' </summary>
    Private Sub txtSpeseIncasso_Validated(sender As System.Object, e As System.EventArgs) Handles txtSpeseIncasso.Validated
        If txtSpeseIncasso.IsModified = True Then
            CalcolaTotali()
        End If
    End Sub

    Private Sub txtSpeseTrasporto_Validated(sender As System.Object, e As System.EventArgs) Handles txtSpeseTrasporto.Validated
        If txtSpeseTrasporto.IsModified = True Then
            CalcolaTotali()
        End If
    End Sub


    'Funzione: delete Item
    Public Function deleteRowItem(ByVal sIdRow As String) As Boolean
        ' Opens a dedicated connection from m_ConnectionString instead of the shared connDB and
        ' disposes it on both paths. Val makes the id numeric; True is returned even when no row
        ' matched, since the affected count isn't checked, and False only when the command throws,
        ' after the error is shown.
        Dim conDB As New MySqlConnection
        Dim sqlCMD As New MySqlCommand

        conDB.ConnectionString = m_ConnectionString
        conDB.Open()
        sqlCMD.Connection = conDB
        sqlCMD.CommandText = "DELETE  FROM fatture_item WHERE id_sys=" & Val(sIdRow)
        Try
            sqlCMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(Err.Description)
            sqlCMD.Dispose()
            conDB.Dispose()
            Return False
        End Try

        'Se non avvengo problemi ricaricheremo la lista in vista
        sqlCMD.Dispose()
        conDB.Dispose()

        Return True
    End Function

    ''' <summary>
    ''' Hit-tests the double-click and acts by column: Iva opens the IVA picker, CodicePN opens the
    ''' part number record, Prezzo offers the part number's sale price list. These edits go through
    ''' SetRowCellValue, so ShowingEditor doesn't restrict them and an IVA change also applies to
    ''' delivery-note rows.
    ''' </summary>
    Private Sub devGridListaDDTView_DoubleClick(sender As System.Object, e As System.EventArgs) Handles devGridListaDDTView.DoubleClick
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        ' Use the GridControl.PointToClient method to convert screen coordinates to client coordinates.
        Dim pt As Point = View.GridControl.PointToClient(Control.MousePosition)

        ' Call the CalcHitInfo method to get information about the location currently under the mouse pointer. 
        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = View.CalcHitInfo(pt)

        ' Use the GridHitInfo.InRowCell property to find out if the pointer is currently over a data cell. 
        If info.InRow OrElse info.InRowCell Then
            Dim nRowHandle As Integer = info.RowHandle

            If IsNothing(info.Column) = False Then
                If info.Column.FieldName = "Iva" Then
                    'Editor dell'iva associato
                    Dim RegSelect As DataRow = Nothing

                    frmSceltaDati.m_TipoRicerca = "IVA"
                    If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
                        RegSelect = frmSceltaDati.m_DataRowSelect
                        devGridListaDDTView.SetRowCellValue(nRowHandle, "id_iva", RegSelect.Item("Id_sys").ToString)
                        devGridListaDDTView.SetRowCellValue(nRowHandle, "Iva", RegSelect.Item("aliquota").ToString)
                    Else
                        ' A cancelled pick resets the row's IVA id and rate to 0 rather than
                        ' leaving the old values.
                        devGridListaDDTView.SetRowCellValue(nRowHandle, "id_iva", 0)
                        devGridListaDDTView.SetRowCellValue(nRowHandle, "Iva", 0)
                    End If

                    frmSceltaDati.Dispose()
                End If

                'Editor del partnumber associato
                If info.Column.FieldName = "CodicePN" Then
                    Dim lParnumber As Long = 0
                    lParnumber = devGridListaDDTView.GetRowCellValue(nRowHandle, "id_par")

                    ' Manual rows carry id_par 0 and have no part number to open; Exit Sub leaves
                    ' the whole handler, which also skips the Prezzo branch, itself requiring a
                    ' non-zero id_par.
                    If lParnumber = 0 Then Exit Sub

                    Dim framParnumber As frmPartnumberAnagrafica = frmPartnumberAnagrafica
                    framParnumber.m_ID_Select = lParnumber
                    frmMDI.openFormDocument(framParnumber, "Gestione Part Number", "")

                End If


                If info.Column.FieldName = "Prezzo" Then
                    'Eseguo lo script per leggere il prezzo di VENDITA che esiste nel partnumber
                    Dim idPartNumber As Long = 0

                    idPartNumber = devGridListaDDTView.GetRowCellValue(nRowHandle, "id_par")

                    If idPartNumber <> 0 Then
                        ' The two TextEdits are never placed on the form; they are holders passed
                        ' to SceltaPartNumberListino, and txtPrezzo is read afterwards for the
                        ' chosen price before both are disposed.
                        Dim txtPartNumberID As New DevExpress.XtraEditors.TextEdit
                        Dim txtPrezzo As New DevExpress.XtraEditors.TextEdit
                        SceltaPartNumberListino(txtPartNumberID, txtCliente.Text, idPartNumber, txtPrezzo)

                        'effettuo le verifiche e mostro il risultato
                        If IsNumeric(txtPrezzo.Text) Then
                            If txtPrezzo.Text > 0 Then
                                devGridListaDDTView.SetRowCellValue(nRowHandle, "Prezzo", FormatNumber(txtPrezzo.Text, 2))
                            End If
                        End If

                        txtPartNumberID.Dispose()
                        txtPrezzo.Dispose()
                    End If
                End If

            End If
        End If

    End Sub

End Class
