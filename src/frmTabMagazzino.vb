' Edits one product type in the magazzino_tipo table and lists the active supply lots recorded for
' it in magazzino_provenienza, with totals of kits and of expired kits. On Load the fields are
' reset to blank defaults. If a caller has set m_ID_Select, Activated loads that record through
' Compila, which then calls CompilaGridProvenienza to fill the grid and the kit counters.
' txtId_sys is the shared key throughout: when it is blank, Salva inserts a new row; otherwise
' Salva updates that row. The same value filters the grid query and is passed to the lot dialog,
' so lots can only be added once the record has been saved.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Color
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Public Class frmTabMagazzino
    ''' <summary>
    ''' Record id that a caller sets before showing the form; Activated loads it once and then
    ''' resets it to 0.
    ''' </summary>
    Public m_ID_Select As Long = 0

    ''' <summary>
    ''' F2 runs the same save as the toolbar button.
    ''' </summary>
    Private Sub frmTabMagazzino_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                Salva()
        End Select
    End Sub

    Private Sub frmTabMagazzino_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then ' Per eseguire il tab al posto del Invio
            SendKeys.Send("{TAB}")
            ' Marking the key as handled stops the focused control from also processing the Enter
            ' character.
            e.Handled = True
        End If
    End Sub

    Private Sub frmTabMagazzino_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' The form always starts in new-record state; Activated runs after Load, so any record
        ' requested by the caller is loaded over these defaults.
        btnNuovo_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub frmTabMagazzino_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Activated fires every time the form regains focus, including after the lot dialogs
        ' close; resetting m_ID_Select to 0 limits the reload to the first activation, so later
        ' ones do not overwrite the user's edits.
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Compila()
            m_ID_Select = 0
        End If

        txtProdotto.Select()
    End Sub

    ''' <summary>
    ''' Resets every field to its default. Compila calls this before filling, so any field the query
    ''' does not set keeps its default value.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtProdotto.Text = String.Empty
        txtSpecificaMateriale.Text = String.Empty
        txtDescrizione.Text = String.Empty
        txtColore.Text = String.Empty
        txtId_Base.Text = String.Empty
        txtId_Catalyst.Text = String.Empty
        txtId_Thinner1.Text = String.Empty
        txtId_Thinner2.Text = String.Empty
        rbContoLavoro.Checked = True
        rbAcquistato.Checked = False
        txtKitTotali.Text = "0"
        txtKitScaduti.Text = "0"
        txtKitNonScaduti.Text = "0"
        txtKitLtMesi.Text = "0"
        ' Decimal defaults use a comma, the same separator that Salva normalises to.
        txtConsMensile.Text = "0,00"
        txtPuntoRiordino.Text = "0"
        txtLitriKit.Text = "0,00"
        txtProdotto.Focus()
    End Sub

    Private Sub btnSalva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub

    ''' <summary>
    ''' With On Error Resume Next, a runtime error on any line skips to the next line, so the
    ''' outcome is judged only by sqlErrorNumber at the end.
    ''' </summary>
    Private Sub Salva()
        Dim sqlDb As New clsSqlDB


        On Error Resume Next

        sqlDb.MySqlConnection = connDB
        sqlDb.sqlTable = "magazzino_tipo"

        sqlDb.sqlSetField("Prodotto", txtProdotto.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("Specifica", txtSpecificaMateriale.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("Descrizione", txtDescrizione.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("Color", txtColore.Text, clsSqlDB.sqlTipoDati.Testo)

        sqlDb.sqlSetField("id_base", txtId_Base.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("id_catalyst", txtId_Catalyst.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("id_thinner1", txtId_Thinner1.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("id_thinner2", txtId_Thinner2.Text, clsSqlDB.sqlTipoDati.Testo)
        ' Compila and the grid query only read rows whose flag is 'A', so each saved row is
        ' written with that value.
        sqlDb.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)
        ' 'C' stands for Conto Lavoro and 'A' for Acquistato; Compila and the grid's Tipo column
        ' map these codes back.
        If rbContoLavoro.Checked = True Then
            sqlDb.sqlSetField("Tipo", "C", clsSqlDB.sqlTipoDati.Testo)
        Else
            sqlDb.sqlSetField("Tipo", "A", clsSqlDB.sqlTipoDati.Testo)
        End If
        sqlDb.sqlSetField("LTMesi", txtKitLtMesi.Text, clsSqlDB.sqlTipoDati.Numerico)
        ' Points become commas, so a typed "12.5" is sent as "12,5", matching the format of the
        ' defaults.
        sqlDb.sqlSetField("ConsumoMensile", txtConsMensile.Text.Replace(".", ","), clsSqlDB.sqlTipoDati.Numerico)
        sqlDb.sqlSetField("PuntoRiordino", txtPuntoRiordino.Text, clsSqlDB.sqlTipoDati.Numerico)
        sqlDb.sqlSetField("LitriKit", txtLitriKit.Text.Replace(".", ","), clsSqlDB.sqlTipoDati.Numerico)


        ' In VB a string compared with Nothing is equal when it is empty, so a blank id means a
        ' new record: creation and modification dates are both set to today, while an existing
        ' record only gets a new modification date.
        If txtId_sys.Text = Nothing Then
            sqlDb.sqlSetField("DataCreazione", Today(), clsSqlDB.sqlTipoDati.DataOra)
            sqlDb.sqlSetField("DataUltimaModifica", Today(), clsSqlDB.sqlTipoDati.DataOra)
        Else
            sqlDb.sqlSetField("DataUltimaModifica", Today(), clsSqlDB.sqlTipoDati.DataOra)
        End If


        ' The same blank-id test chooses between an insert and an update limited to the row with
        ' this Id_sys.
        If txtId_sys.Text = Nothing Then
            sqlDb.sqlInsert()
        Else
            sqlDb.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sqlDb.sqlUpdate()
        End If

        ' On failure the form stays open with the user's data so it can be corrected. On success
        ' the id fields are refreshed and the form closes.
        If sqlDb.sqlErrorNumber <> 0 Then
            MsgBox(sqlDb.sqlErrorDescription, MsgBoxStyle.Critical)
        Else
            txtId_sys.Text = sqlDb.sqlID
            txtCodice.Text = sqlDb.sqlID
            MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information)
            sqlDb = Nothing
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Loads the active record whose id is in txtId_sys. Val reads the leading number, so "12a"
    ''' looks up 12 and non-numeric text looks up 0. If no row matches, the fields keep their
    ''' current values. The grid is refreshed afterwards in every case.
    ''' </summary>
    Public Sub Compila()
        Dim Cmd As New MySqlCommand
        Dim dbRead As MySqlDataReader = Nothing

        Try

        Cmd.Connection = connDB
        Cmd.CommandText = "SELECT * FROM magazzino_tipo  WHERE Id_sys='" & Val(txtId_sys.Text) & "' AND flag='A' "
        dbRead = Cmd.ExecuteReader()

        If dbRead.Read Then
            ' Clears the form first so values from a previously shown record cannot remain.
            btnNuovo_ItemClick(Nothing, Nothing)
            txtId_sys.Text = dbRead("Id_sys").ToString
            txtCodice.Text = dbRead("Id_sys").ToString
            txtProdotto.Text = dbRead("Prodotto").ToString
            txtSpecificaMateriale.Text = dbRead("Specifica").ToString
            txtDescrizione.Text = dbRead("Descrizione").ToString
            txtColore.Text = dbRead("Color").ToString
            txtId_Base.Text = dbRead("id_base").ToString
            txtId_Catalyst.Text = dbRead("id_Catalyst").ToString
            txtId_Thinner1.Text = dbRead("id_thinner1").ToString
            txtId_Thinner2.Text = dbRead("id_thinner2").ToString
            ' A Tipo that is neither 'C' nor 'A' leaves the radio buttons at the default just set
            ' by the reset.
            If dbRead("Tipo").ToString = "C" Then
                rbContoLavoro.Checked = True
            End If
            If dbRead("Tipo").ToString = "A" Then
                rbAcquistato.Checked = True
            End If
            txtKitLtMesi.Text = dbRead("LTMesi").ToString
            txtConsMensile.Text = dbRead("ConsumoMensile").ToString
            txtPuntoRiordino.Text = dbRead("PuntoRiordino").ToString
            txtLitriKit.Text = dbRead("LitriKit").ToString
        End If

        Catch ex As Exception
            ' After a read error the form is cleared, so it never shows a partly filled record.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            btnNuovo_ItemClick(Nothing, Nothing)
        Finally
            ' The reader is closed even after an error; while a reader is open, MySqlConnection
            ' cannot run other commands on connDB.
            If dbRead IsNot Nothing Then dbRead.Close()
            Cmd.Dispose()
        End Try

        txtProdotto.Focus()

        'CARICA GRID PROVENIENZA
        CompilaGridProvenienza()

    End Sub

    ''' <summary>
    ''' Runs the lot query on its own connection built from m_ConnectionString, binds the result to
    ''' the grid, locks every visible column against editing, and recomputes the three kit counters.
    ''' There is no Catch, so errors propagate to the caller after the Finally block has restored
    ''' the cursor.
    ''' </summary>
    Public Sub CompilaGridProvenienza()
        Dim connMagazzino As New MySqlConnection
        Dim daFilteredMAG As New MySqlDataAdapter
        Dim dsProvenienza As New DataSet
        Dim sSQLMAG As String = String.Empty
        Dim nKitTotali As Long = 0
        Dim nKitScaduti As Long = 0
        Dim objTable As DataTable

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
        connMagazzino.ConnectionString = m_ConnectionString
        connMagazzino.Open()

        ' The inner join drops lots with no matching supplier, and the left join keeps lots with
        ' no type row. Barcode is a blank placeholder column whose text is built in
        ' CustomColumnDisplayText. Rows are sorted with the latest expiry dates first.
        sSQLMAG = "SELECT magazzino_provenienza.id_sys, ' 'AS Barcode, magazzino_tipo.Tipo, fornitori.ragione as Fornitore, magazzino_provenienza.Nrm, " & _
                  "magazzino_provenienza.DDT, magazzino_provenienza.Kit, magazzino_provenienza.Programma, " & _
                  " magazzino_provenienza.scadenza_base_new AS ScadenzaBase, magazzino_provenienza.scadenza_cat_new AS ScadenzaCatalyst, magazzino_provenienza.scadenza_comp_new AS ScadenzaIIIComp " & _
                  " FROM magazzino_provenienza INNER JOIN Fornitori ON magazzino_provenienza.id_for=fornitori.id_sys " & _
                  "LEFT OUTER JOIN magazzino_tipo ON magazzino_provenienza.id_mag=magazzino_tipo.id_sys  " & _
                  "WHERE magazzino_provenienza.id_mag = @id_mag AND magazzino_provenienza.flag='A' " & _
                  "ORDER BY magazzino_provenienza.scadenza_base_new DESC, magazzino_provenienza.scadenza_cat_new DESC, magazzino_provenienza.scadenza_comp_new DESC"
        daFilteredMAG = New MySqlDataAdapter(sSQLMAG, connMagazzino)
        daFilteredMAG.SelectCommand.Parameters.AddWithValue("@id_mag", Me.txtId_sys.Text)
        daFilteredMAG.Fill(dsProvenienza, "Table")

        objTable = dsProvenienza.Tables("Table")

        ' The column lookups below depend on the grid having created columns from the bound table.
        Me.devGrid.DataSource = dsProvenienza.Tables("Table")
        ' id_sys is hidden but can still be read through GetRowCellValue and
        ' GetRowCellDisplayText, which the view handler and the Barcode text rely on.
        Me.devGridView.Columns("id_sys").Visible = False
        Me.devGridView.Columns("Barcode").OptionsColumn.AllowEdit = False
        Me.devGridView.Columns("Tipo").OptionsColumn.AllowEdit = False
        Me.devGridView.Columns("Fornitore").OptionsColumn.AllowEdit = False
        Me.devGridView.Columns("Nrm").OptionsColumn.AllowEdit = False
        Me.devGridView.Columns("DDT").OptionsColumn.AllowEdit = False
        Me.devGridView.Columns("Kit").OptionsColumn.AllowEdit = False
        Me.devGridView.Columns("Programma").OptionsColumn.AllowEdit = False
        Me.devGridView.Columns("ScadenzaBase").OptionsColumn.AllowEdit = False
        Me.devGridView.Columns("ScadenzaCatalyst").OptionsColumn.AllowEdit = False
        Me.devGridView.Columns("ScadenzaIIIComp").OptionsColumn.AllowEdit = False

        'CALCOLO KIT SCADUTI
        For Each objRow As DataRow In objTable.Rows
            ' A row counts as expired if any of its valid dates is before today. The If/ElseIf
            ' chain stops at the first date that is expired, so each row's kits are added once at
            ' most. For example, with Kit 3, ScadenzaBase next week and ScadenzaCatalyst
            ' yesterday, 3 is added once. Dates that cannot be parsed are skipped.
            If IsDate(objRow("ScadenzaBase").ToString) = True Then
                If CDate(objRow("ScadenzaBase").ToString) < Today Then
                    nKitScaduti = nKitScaduti + Val(objRow("Kit").ToString)
                ElseIf IsDate(objRow("ScadenzaCatalyst").ToString) = True Then
                    If CDate(objRow("ScadenzaCatalyst").ToString) < Today Then
                        nKitScaduti = nKitScaduti + Val(objRow("Kit").ToString)
                    ElseIf IsDate(objRow("ScadenzaIIIComp").ToString) = True Then
                        If CDate(objRow("ScadenzaIIIComp").ToString) < Today Then
                            nKitScaduti = nKitScaduti + Val(objRow("Kit").ToString)
                        End If
                    End If
                ElseIf IsDate(objRow("ScadenzaIIIComp").ToString) = True Then
                    If CDate(objRow("ScadenzaIIIComp").ToString) < Today Then
                        nKitScaduti = nKitScaduti + Val(objRow("Kit").ToString)
                    End If
                End If
            ElseIf IsDate(objRow("ScadenzaCatalyst").ToString) = True Then
                If CDate(objRow("ScadenzaCatalyst").ToString) < Today Then
                    nKitScaduti = nKitScaduti + Val(objRow("Kit").ToString)
                ElseIf IsDate(objRow("ScadenzaIIIComp").ToString) = True Then
                    If CDate(objRow("ScadenzaIIIComp").ToString) < Today Then
                        nKitScaduti = nKitScaduti + Val(objRow("Kit").ToString)
                    End If
                End If
            ElseIf IsDate(objRow("ScadenzaIIIComp").ToString) = True Then
                If CDate(objRow("ScadenzaIIIComp").ToString) < Today Then
                    nKitScaduti = nKitScaduti + Val(objRow("Kit").ToString)
                End If
            End If
            ' Every row counts toward the total whether or not it has expired; Val turns a
            ' non-numeric Kit into 0.
            nKitTotali = nKitTotali + Val(objRow("Kit").ToString)
        Next
        txtKitTotali.Text = nKitTotali
        txtKitScaduti.Text = nKitScaduti
        ' Not-expired is the difference, so 10 total and 3 expired gives 7.
        txtKitNonScaduti.Text = nKitTotali - nKitScaduti

        Finally
        daFilteredMAG.Dispose()
        dsProvenienza.Dispose()
        connMagazzino.Dispose()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The form is cleared only when recordDeactivate returns True.
    ''' </summary>
    Private Sub btnElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        If recordDeactivate(connDB, "magazzino_tipo", "id_sys", txtId_sys.Text, True) = True Then
            btnNuovo_ItemClick(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The lot dialog needs the saved id of this record, so a blank id stops here. After the modal
    ''' dialog closes, the grid and counters are reloaded to reflect any changes.
    ''' </summary>
    Private Sub barInserisciProvenienza_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barInserisciProvenienza.ItemClick
        Dim frmDett As New frmTabMagazzinoProvenienza

        If txtId_sys.Text <> String.Empty Then
            frmDett.m_IDMAG = txtId_sys.Text
        Else
            MsgBox("Salvare prima di poter inserirela provenienza o scadenza!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        frmDett.m_Descrizione = txtDescrizione.Text
        frmDett.m_Specifica = txtSpecificaMateriale.Text
        frmDett.ShowDialog()
        frmDett.Dispose()

        CompilaGridProvenienza()
    End Sub

    Private Sub barVisualizzaProvenienza_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barVisualizzaProvenienza.ItemClick
        Dim sID_Select As String
        ' FocusedRowHandle is negative when no data row is focused, for example when the grid is
        ' empty.
        Dim nRigaSelezionata As Integer = devGridView.FocusedRowHandle


        If nRigaSelezionata < 0 Then
            Exit Sub
        End If

        sID_Select = devGridView.GetRowCellValue(nRigaSelezionata, "id_sys").ToString

        Dim frmDett As New frmTabMagazzinoProvenienza
        frmDett.m_ID_Select = sID_Select
        frmDett.m_IDMAG = txtId_sys.Text
        frmDett.m_Descrizione = txtDescrizione.Text
        frmDett.m_Specifica = txtSpecificaMateriale.Text
        frmDett.ShowDialog()
        frmDett.Dispose()

        ' Reloads the grid after the dialog closes so that edits made there are shown and counted.
        CompilaGridProvenienza()

    End Sub

    Private Sub devGrid_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles devGrid.MouseClick
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The popup opens at the mouse's screen position, which gives access to the lot
            ' actions.
            Me.popMenuGrid.ShowPopup(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Raised for each cell, so the whole row turns red when any of its dates is before today, the
    ''' same rule used to count expired kits. The dates are parsed from their display text.
    ''' </summary>
    Private Sub devGridView_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles devGridView.RowCellStyle
        If IsDate(Me.devGridView.GetRowCellDisplayText(e.RowHandle, "ScadenzaBase").ToString) = True Then
            If CDate(Me.devGridView.GetRowCellDisplayText(e.RowHandle, "ScadenzaBase").ToString) < Today Then
                e.Appearance.ForeColor = Color.Red
            End If
        End If

        If IsDate(Me.devGridView.GetRowCellDisplayText(e.RowHandle, "ScadenzaCatalyst").ToString) = True Then
            If CDate(Me.devGridView.GetRowCellDisplayText(e.RowHandle, "ScadenzaCatalyst").ToString) < Today Then
                e.Appearance.ForeColor = Color.Red
            End If
        End If

        If IsDate(Me.devGridView.GetRowCellDisplayText(e.RowHandle, "ScadenzaIIIComp").ToString) = True Then
            If CDate(Me.devGridView.GetRowCellDisplayText(e.RowHandle, "ScadenzaIIIComp").ToString) < Today Then
                e.Appearance.ForeColor = Color.Red
            End If
        End If
    End Sub

    Private Sub devGridView_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles devGridView.CustomColumnDisplayText
        If e.Column.FieldName = "Barcode" Then
            ' Builds the label from the row id padded to six digits, so id 42 shows as
            ' "VER000042".
            e.DisplayText = "VER" & Format(CInt(Me.devGridView.GetRowCellDisplayText(e.RowHandle, "id_sys").ToString), "000000")
        End If

        ' A null Tipo, which the left join returns when a lot has no type row, is shown as Conto
        ' Lavoro; codes other than 'C' and 'A' are shown unchanged.
        If e.Column.FieldName = "Tipo" Then
            If Not IsDBNull(e.Value) Then
                If e.Value = "C" Then
                    e.DisplayText = "Conto Lavoro"
                ElseIf e.Value = "A" Then
                    e.DisplayText = "Acquistato"
                End If
            Else : e.DisplayText = "Conto Lavoro"
            End If
        End If
    End Sub
End Class
