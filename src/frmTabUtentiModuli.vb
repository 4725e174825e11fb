' Lets an administrator choose which program modules each user may open, and stores the choice in
' the utenti_moduli table. The user combo is filled from the utenti table, while the grid holds a
' fixed in-memory list of module codes grouped by area, each with a Check column. Choosing a user
' loads that user's stored codes and ticks the matching rows. Saving deletes all of that user's
' rows and inserts one row for each ticked module. User id 1 gets every row ticked and cannot be
' saved from here. The grid can also be exported to PDF or XLS.
Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars

Public Class frmTabUtentiModuli

    ''' <summary>
    ''' The combo is filled first and the grid is built next, with every row unchecked. Checks
    ''' appear only when the selected user changes or Aggiorna is clicked.
    ''' </summary>
    Private Sub frmTabUtentiModuli_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call mdlDatabase.CompilaCombo(Me.cmbUtenti, "utenti", "id_sys", "nome", "WHERE flag='A'", True, "")
        Call Me.CompilaGrid()
    End Sub

    Private Sub btnAggiorna_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        ' CompilaGrid replaces the data source with a fresh table where every row is unchecked. It
        ' must run before CompilaAutorizzazioni, or the reloaded checks would be thrown away.
        Call Me.CompilaGrid()
        Call Me.CompilaAutorizzazioni()
    End Sub

    Private Sub btnFiltri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnViewFiltro.ItemClick
        devGridView.ShowFilterEditor(devGridView.Columns("Data"))
    End Sub

    Private Sub btnStampa_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Dim c_pdf As String = String.Empty
        ' A new GUID gives each print its own file name, so a PDF still open from an earlier click
        ' is never overwritten. The temp directory is joined by plain concatenation, so it must
        ' already end with a path separator.
        c_pdf = mdlGenerale.m_Local_Dir_Temp & System.Guid.NewGuid().ToString() & ".pdf"
        Me.devGrid.ExportToPdf(c_pdf)
        ' Opens the exported file with whatever program the system associates with its extension.
        Process.Start(c_pdf)
    End Sub

    Private Sub btnEsporta_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEsporta.ItemClick
        Dim apriSalva As New SaveFileDialog
        Dim nFile As String = String.Empty
        apriSalva.Filter = "Export Excel|*.xls"
        If apriSalva.ShowDialog = Windows.Forms.DialogResult.OK Then
            nFile = apriSalva.FileName
            If nFile <> String.Empty Then
                Me.devGrid.ExportToXls(nFile)
                Process.Start(nFile)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The hidden ID column holds the code written to utenti_moduli.modulo and matched when
    ''' loading. Changing a code here orphans permissions already stored under the old code. The
    ''' numeric prefix in Gruppo makes the ascending group sort follow the intended order.
    ''' </summary>
    Public Sub CompilaGrid()
        Dim tab As DataTable = New DataTable()
        tab.Columns.Add("ID")
        tab.Columns.Add("Check", GetType(System.Boolean))
        tab.Columns.Add("Gruppo")
        tab.Columns.Add("Modulo")

        tab.Rows.Add("D00", False, "01 - COMADI", "Eliminazione Record")
        tab.Rows.Add("M01", False, "02 - TABELLE", "Utenti")
        tab.Rows.Add("M02", False, "02 - TABELLE", "Collaudatori")
        tab.Rows.Add("M03", False, "02 - TABELLE", "Comuni")
        tab.Rows.Add("M04", False, "02 - TABELLE", "Iva")
        tab.Rows.Add("M05", False, "02 - TABELLE", "Pagamenti")
        tab.Rows.Add("M06", False, "02 - TABELLE", "Causali Spedizioni")
        tab.Rows.Add("M07", False, "02 - TABELLE", "Condizioni di Offerta")
        tab.Rows.Add("M08", False, "02 - TABELLE", "Clienti Principali")
        tab.Rows.Add("M09", False, "02 - TABELLE", "Diciture Offerte")
        tab.Rows.Add("M10", False, "02 - TABELLE", "Diciture Fatture")
        tab.Rows.Add("M11", False, "02 - TABELLE", "Programmi")
        tab.Rows.Add("M12", False, "02 - TABELLE", "Tipo Reso")
        tab.Rows.Add("M13", False, "02 - TABELLE", "Tipo Parti")
        tab.Rows.Add("M14", False, "02 - TABELLE", "Unità Misura")
        tab.Rows.Add("M15", False, "02 - TABELLE", "Causali Ritardi Lavorazioni")
        tab.Rows.Add("M16", False, "02 - TABELLE", "Vettori")
        tab.Rows.Add("M17", False, "02 - TABELLE", "Categoria Partnumber")
        tab.Rows.Add("M18", False, "02 - TABELLE", "Categoria Materiali")
        tab.Rows.Add("M19", False, "02 - TABELLE", "Causali Carico Magazzino")
        tab.Rows.Add("M20", False, "02 - TABELLE", "Causali Scarico Magazzino")
        tab.Rows.Add("M21", False, "02 - TABELLE", "Depositi Magazzino")
        tab.Rows.Add("M22", False, "02 - TABELLE", "Reparti Lavorazione")

        tab.Rows.Add("M24", False, "03 - CLIENTI", "Anagrafica")
        tab.Rows.Add("M25", False, "03 - CLIENTI", "Offerte")
        tab.Rows.Add("M26", False, "03 - CLIENTI", "Ordine")
        tab.Rows.Add("M27", False, "03 - CLIENTI", "Accettazioni")
        tab.Rows.Add("M28", False, "03 - CLIENTI", "Lavorazioni")
        tab.Rows.Add("M29", False, "03 - CLIENTI", "Test Report")
        tab.Rows.Add("M30", False, "03 - CLIENTI", "Lavorazioni Divise")
        tab.Rows.Add("M31", False, "03 - CLIENTI", "Spedizioni")
        tab.Rows.Add("M32", False, "03 - CLIENTI", "Spedizioni CCO")
        tab.Rows.Add("M33", False, "03 - CLIENTI", "DDT da Fatturare")
        tab.Rows.Add("M34", False, "03 - CLIENTI", "Fatture")
        tab.Rows.Add("M35", False, "03 - CLIENTI", "Note Credito")
        tab.Rows.Add("M36", False, "03 - CLIENTI", "Note Debito")
        tab.Rows.Add("M37", False, "03 - CLIENTI", "Scadenziario")
        ' Grouping and sorting use Gruppo, not ID, so this code still shows under CLIENTI even
        ' though its number is out of sequence.
        tab.Rows.Add("M73", False, "03 - CLIENTI", "Fattura Elettronica")

        tab.Rows.Add("M38", False, "04 - FORNITORI", "Anagrafica")
        tab.Rows.Add("M39", False, "04 - FORNITORI", "Ordini")
        tab.Rows.Add("M40", False, "04 - FORNITORI", "Spedizioni Conto Terzi")
        tab.Rows.Add("M41", False, "04 - FORNITORI", "Ricezioni Conto Terzi")

        tab.Rows.Add("M42", False, "05 - MAGAZZINO", "Tabella Vernici")
        tab.Rows.Add("M43", False, "05 - MAGAZZINO", "Gruppi Normative")
        tab.Rows.Add("M44", False, "05 - MAGAZZINO", "Normative")
        tab.Rows.Add("M45", False, "05 - MAGAZZINO", "Categorie Partnumber")
        tab.Rows.Add("M46", False, "05 - MAGAZZINO", "Partnumber")
        tab.Rows.Add("M47", False, "05 - MAGAZZINO", "Materiali")
        tab.Rows.Add("M48", False, "05 - MAGAZZINO", "Carico")
        tab.Rows.Add("M49", False, "05 - MAGAZZINO", "Scarico")
        tab.Rows.Add("M50", False, "05 - MAGAZZINO", "Allineamento")
        tab.Rows.Add("M51", False, "05 - MAGAZZINO", "Movimenti")
        tab.Rows.Add("M52", False, "05 - MAGAZZINO", "Inventario")
        tab.Rows.Add("M53", False, "05 - MAGAZZINO", "Strumenti")

        tab.Rows.Add("M54", False, "06 - STATISTICHE", "Accettazioni")
        tab.Rows.Add("M55", False, "06 - STATISTICHE", "Vernice")
        tab.Rows.Add("M56", False, "06 - STATISTICHE", "Lavorazioni")
        tab.Rows.Add("M57", False, "06 - STATISTICHE", "Lavorazioni Group")
        tab.Rows.Add("M58", False, "06 - STATISTICHE", "Lavorazioni Esterne")
        tab.Rows.Add("M59", False, "06 - STATISTICHE", "Spedizioni")
        tab.Rows.Add("M60", False, "06 - STATISTICHE", "Fatturazione")
        tab.Rows.Add("M61", False, "06 - STATISTICHE", "Delta")
        tab.Rows.Add("M62", False, "06 - STATISTICHE", "Lead Time")
        tab.Rows.Add("M63", False, "06 - STATISTICHE", "Ritardi Belralio")
        tab.Rows.Add("M64", False, "06 - STATISTICHE", "Ritardi Accetazioni")
        tab.Rows.Add("M65", False, "06 - STATISTICHE", "Durometro")
        tab.Rows.Add("M66", False, "06 - STATISTICHE", "Non Conformità")
        tab.Rows.Add("M67", False, "06 - STATISTICHE", "Offerte")
        tab.Rows.Add("M68", False, "06 - STATISTICHE", "Partnumber")

        tab.Rows.Add("M69", False, "07 - OPZIONI", "Autorizzazioni Utenti")
        tab.Rows.Add("M70", False, "07 - OPZIONI", "Gestione Stampe")
        tab.Rows.Add("M71", False, "07 - OPZIONI", "Aggiornamento")
        tab.Rows.Add("M72", False, "07 - OPZIONI", "Impostazione Server")

        ' The grid builds its columns from the new table, so GridFormat can only address columns
        ' by name after this assignment.
        Me.devGrid.DataSource = tab
        Call Me.GridFormat()

    End Sub

    Private Sub DefaultAutorizzazioni()
        ' Works on the underlying DataTable, so every row is cleared whatever the view is
        ' currently showing.
        For Each row As DataRow In CType(Me.devGrid.DataSource, DataTable).Rows
            row("Check") = False
        Next
    End Sub

    Private Sub CheckAllAutorizzazioni()
        Dim r As Integer = 0
        ' Walks view row handles from 0 to RowCount - 1 and sets values through the view rather
        ' than on the DataTable rows directly.
        For r = 0 To devGridView.RowCount - 1
            devGridView.SetRowCellValue(r, "Check", True)
        Next
        ' Disabling save keeps the all-checked admin set from being written to utenti_moduli.
        Me.btnSalva.Enabled = False
    End Sub

    Private Sub CompilaAutorizzazioni()
        Dim cmd As MySqlCommand = New MySqlCommand()
        Dim dtr As MySqlDataReader
        Dim id As Integer = 0

        ' Val turns an empty or missing selection into 0. With 0, nothing is cleared or queried,
        ' so the grid keeps whatever checks it already had. A value of "7" gives 7.
        id = Val(Me.cmbUtenti.EditValue)

        'UTENTE ADMIN TUTTE LE AUTORIZZAZIONI
        If id = 1 Then

            ' Id 1 always receives every module without reading the database.
            Call CheckAllAutorizzazioni()

        Else

            ' Re-enabled here because selecting user 1 earlier would have left save disabled.
            Me.btnSalva.Enabled = True

            If id >= 1 Then

                ' Clearing first stops checks from the previously selected user carrying over.
                ' Only codes found in the database are then set to True.
                Call DefaultAutorizzazioni()

                cmd.Connection = connDB
                cmd.CommandText = "SELECT * FROM utenti_moduli  WHERE id_usr=@id_usr"
                cmd.Parameters.AddWithValue("@id_usr", id)
                ' Runs on the shared connDB connection, which must already be open. The Finally
                ' block closes the reader even if the matching loop throws, so the connection is
                ' free for the next command.
                dtr = cmd.ExecuteReader
                Try

                While dtr.Read

                    For Each row As DataRow In CType(Me.devGrid.DataSource, DataTable).Rows

                        ' Each stored record is compared against the grid's IDs and the search
                        ' stops at the first match. A stored "M05" ticks Pagamenti. A stored code
                        ' with no grid row is ignored.
                        If dtr("Modulo").ToString = row("ID").ToString Then
                            row("Check") = True
                            Exit For
                        End If

                    Next
                End While

                Finally
                dtr.Close()
                End Try
                cmd.Dispose()

            End If
        End If
    End Sub

    Private Sub GridFormat()

        devGridView.OptionsBehavior.Editable = True
        devGridView.OptionsView.ShowAutoFilterRow = True
        devGridView.OptionsView.ShowGroupPanel = False
        devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        ' Focus goes to the auto-filter row and the editor opens, so typing lands in the filter
        ' cell.
        devGridView.FocusedRowHandle = GridControl.AutoFilterRowHandle
        devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        devGridView.ShowEditor()
        ' ID is only hidden. It stays in the DataTable, where save reads it.
        devGridView.Columns("ID").Visible = False

        devGridView.Columns("Check").OptionsColumn.FixedWidth = True
        devGridView.Columns("Check").Width = 50
        ' Only the Check column stays editable, so ticking a box is the only change a user can
        ' make in the grid.
        devGridView.Columns("ID").OptionsColumn.AllowEdit = False
        devGridView.Columns("Gruppo").OptionsColumn.AllowEdit = False
        devGridView.Columns("Modulo").OptionsColumn.AllowEdit = False

        'gruppo_moduli
        devGridView.Columns("Gruppo").Group()
        ' Sorting ascending on the numbered Gruppo text puts "01 - COMADI" first. Expanding all
        ' groups keeps every module visible without extra clicks.
        devGridView.Columns("Gruppo").SortOrder = DevExpress.Data.ColumnSortOrder.Ascending
        devGridView.ExpandAllGroups()

    End Sub

    Private Sub cmbUtenti_EditValueChanged(sender As Object, e As EventArgs) Handles cmbUtenti.EditValueChanged
        ' Every change of selection reloads the checks from the database and discards unsaved
        ' ticks.
        Call Me.CompilaAutorizzazioni()
    End Sub

    Private Sub btnSalva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Dim cmd As MySqlCommand = New MySqlCommand()
        Dim id As Integer = 0
        Dim r As Integer = 0

        id = Val(Me.cmbUtenti.EditValue)

        If id >= 1 Then

            ' Commits an in-progress cell edit, such as the last box ticked, into the DataTable
            ' before the loop below reads it.
            If devGridView.IsEditing Then devGridView.CloseEditor()
            If devGridView.FocusedRowModified Then devGridView.UpdateCurrentRow()

            'ELIMINO TUTTE LE AUTORIZZAZIONI
            cmd.Connection = connDB
            ' Delete-then-insert replaces the user's whole set, so unticked modules disappear from
            ' the table. Any error from the delete is caught and ignored, and the inserts still
            ' run.
            cmd.CommandText = "DELETE FROM utenti_moduli WHERE id_usr=@id_usr"
            cmd.Parameters.AddWithValue("@id_usr", id)
            Try
                cmd.ExecuteNonQuery()
            Catch

            End Try
            cmd.Dispose()

            'ATTRIBUISCO LE AUTORIZZAZIONI CHE HANNO "CHECK
            Dim tab As DataTable = CType(Me.devGrid.DataSource, DataTable)
            For Each row As DataRow In tab.Rows
                ' The Check column is typed Boolean, so each value compares directly against True.
                ' For example, ticking Utenti and Iva for user 7 inserts (7, "M01") and (7,
                ' "M04").
                If row("Check") = True Then

                    cmd = New MySqlCommand()
                    cmd.Connection = connDB
                    cmd.CommandText = "INSERT INTO utenti_moduli (id_usr, modulo) VALUES  (@id_usr, @modulo)"
                    cmd.Parameters.AddWithValue("@id_usr", id)
                    cmd.Parameters.AddWithValue("@modulo", row("ID"))
                    cmd.ExecuteNonQuery()

                End If
            Next

            ' The message is shown once, after every insert has run.
            MsgBox("Autorizzazioni utenti salvati con successo!", MsgBoxStyle.Exclamation)
        End If
    End Sub

End Class
