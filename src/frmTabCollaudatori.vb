Imports MySql.Data.MySqlClient
''' <summary>
''' Edit form for one collaudatore stored in the Utenti table, together with the list of normative
''' that user is authorised for, kept in autorizzazioni_collaudatori.
''' </summary>
Public Class frmTabCollaudatori
    ''' <summary>
    ''' Id_sys of the user to open. Any value above zero makes Load fill the form from the database;
    ''' zero leaves the form blank for a new entry.
    ''' </summary>
    Public m_ID_Select As Long = 0
    Private Sub frmTabCollaudatori_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Compila reads its key from txtId_sys, so the id must be placed in the text box before
        ' the call.
        If m_ID_Select > 0 Then
            Me.txtId_sys.Text = m_ID_Select
            Compila()
        End If

        txtNome.Focus()

    End Sub
    
    ''' <summary>
    ''' Clears every field and re-enables txtUser, which Compila disables for the ADMIN account. The
    ''' authorisation grid is not cleared. Compila and btnElimina also call this handler with
    ''' Nothing arguments to reset the form.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        txtId_sys.Text = String.Empty
        txtNome.Text = String.Empty
        txtMatricola.Text = String.Empty
        txtTimbro.Text = String.Empty
        txtUser.Text = String.Empty
        txtUser.Enabled = True
        txtPassword.Text = String.Empty
        txtBadge.Text = String.Empty

        txtNome.Focus()
    End Sub
    Private Sub btnSalva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub
    ''' <summary>
    ''' Saves the form into Utenti and closes it. Nome, Matricola, Timbro and Badge are checked in
    ''' that order, and only the first empty one is reported. User and Password may be saved empty.
    ''' </summary>
    Private Sub Salva()
        Dim sqlDb As New clsSqlDB()
        Dim sqlErrore As String = String.Empty

        ' With Resume Next, a failing clsSqlDB call does not stop the method. The outcome is
        ' judged only through sqlErrorNumber further down.
        On Error Resume Next

        If txtNome.Text = String.Empty Then
            MsgBox("Attenzione, controllare il campo Nome.", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf txtMatricola.Text = String.Empty Then
            MsgBox("Attenzione, controllare il campo Matricola.", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf txtTimbro.Text = String.Empty Then
            MsgBox("Attenzione, controllare il campo Timbro.", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf txtBadge.Text = String.Empty Then
            MsgBox("Attenzione, controllare il campo Badge.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        sqlDb.MySqlConnection = connDB
        sqlDb.sqlTable = "Utenti"
        sqlDb.sqlSetField("Nome", txtNome.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("Matricola", txtMatricola.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("User", txtUser.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("Password", txtPassword.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("Badge", txtBadge.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("Timbro", txtTimbro.Text, clsSqlDB.sqlTipoDati.Testo)
        ' Profilo is always written as C and Flag as A, whatever the record held before.
        sqlDb.sqlSetField("Profilo", "C", clsSqlDB.sqlTipoDati.Testo)
        sqlDb.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)
        ' An empty id means the record has not been saved yet, so it is inserted. Otherwise the
        ' existing row is updated by Id_sys.
        If txtId_sys.Text = String.Empty Then
            sqlDb.sqlInsert()
        Else
            sqlDb.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sqlDb.sqlUpdate()
        End If
        If sqlDb.sqlErrorNumber <> 0 Then
            MsgBox(sqlDb.sqlErrorDescription, MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The id reported by clsSqlDB is written back before the form closes.
        Me.txtId_sys.Text = sqlDb.sqlID
        MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information)
        sqlDb = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the form from the Utenti row whose Id_sys equals Val(txtId_sys.Text), then reloads the
    ''' grid. Val turns non-numeric text into 0, so a text such as "abc" queries Id_sys '0'.
    ''' </summary>
    Public Sub Compila()
        Dim cmd As New MySqlCommand()

        On Error Resume Next

        cmd.Connection = connDB
        cmd.CommandText = "SELECT * FROM Utenti  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"

        Dim dr As MySqlDataReader
        dr = cmd.ExecuteReader()
        ' Resume Next is on, so a failed query is detected here through Err. Without this check,
        ' dr would be read while it is Nothing.
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            cmd.Dispose()
            Exit Sub
        End If
        If dr.Read() Then
            ' Clears the form first, so fields the row does not fill do not keep values from the
            ' previously shown user. This also re-enables txtUser.
            btnNuovo_ItemClick(Nothing, Nothing)

            txtId_sys.Text = dr("Id_sys").ToString()
            txtNome.Text = dr("Nome").ToString()
            txtMatricola.Text = dr("Matricola").ToString()
            txtTimbro.Text = dr("Timbro").ToString()
            txtUser.Text = dr("User").ToString()
            txtPassword.Text = dr("Password").ToString()
            txtBadge.Text = dr("badge").ToString()
        End If
        txtUser.Focus()

        ' The comparison is made in upper case, so "admin" and "Admin" also lock the user name. If
        ' no row was found, the test runs on whatever txtUser already held.
        If txtUser.Text.ToUpper = "ADMIN" Then
            txtUser.Enabled = False
        Else
            txtUser.Enabled = True
        End If
        dr.Close()
        cmd.Dispose()

        GridFormat()
        CompilaGridAutorizzazioni()
    End Sub
    ''' <summary>
    ''' Binds the grid to the normative authorised for the current user, joined through id_nor and
    ''' ordered by Codice. It opens its own connection from m_ConnectionString instead of connDB.
    ''' The Finally block disposes the objects and restores the cursor even when the query throws,
    ''' but the exception itself still reaches the caller.
    ''' </summary>
    Private Sub CompilaGridAutorizzazioni()
        Dim cn As New MySqlConnection
        Dim da As New MySqlDataAdapter
        Dim ds As New DataSet()
        Dim strSQL As String = String.Empty

        Me.Cursor = Cursors.WaitCursor

        Try
        cn.ConnectionString = m_ConnectionString
        cn.Open()

        strSQL = " SELECT autorizzazioni_collaudatori.id_sys, autorizzazioni_collaudatori.id_nor, normative.Codice, normative.Descrizione FROM autorizzazioni_collaudatori, normative " & _
                    " WHERE autorizzazioni_collaudatori.id_nor=normative.id_sys AND autorizzazioni_collaudatori.id_usr=" & Val(txtId_sys.Text) & _
                    " ORDER BY  normative.Codice"

        da = New MySqlDataAdapter(strSQL, cn)
        da.Fill(ds, "Table")

        Me.devGrid.DataSource = ds.Tables("Table")
        ' The id columns stay in the data source but are hidden. gridAddNormativa reads id_nor
        ' from them and gridDeleteNormativa reads id_sys.
        Me.devGridView.Columns("id_sys").Visible = False
        Me.devGridView.Columns("id_nor").Visible = False

        Me.devGridView.Columns("Codice").Width = 120
        Me.devGridView.Columns("Codice").OptionsColumn.FixedWidth = True
        Finally
            da.Dispose()
            ds.Dispose()
            cn.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' The admin account is refused by name, with the same upper-case comparison that Compila
        ' uses.
        If txtUser.Text.ToUpper = "ADMIN" Then
            MsgBox("Attenzione, non è possibile elimanre l'utente Admin.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The form is reset only when recordDeactivate returns True.
        Dim resp As Boolean = recordDeactivate(connDB, "Utenti", "id_sys", txtId_sys.Text, True)
        If resp = True Then
            btnNuovo_ItemClick(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Makes the grid read-only, with an auto-filter row and multi-row selection. Focus is set on
    ''' the filter row before ShowEditor, so the editor opens there.
    ''' </summary>
    Private Sub GridFormat()
        Me.devGridView.OptionsBehavior.Editable = False
        Me.devGridView.OptionsView.ShowAutoFilterRow = True
        Me.devGridView.OptionsView.ShowGroupPanel = False
        Me.devGridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.devGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        Me.devGridView.Appearance.GroupFooter.BackColor = Color.Yellow
        Me.devGridView.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.devGridView.ShowEditor()
        Me.devGridView.OptionsSelection.MultiSelect = True
        Me.devGridView.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.RowSelect
        Me.devGridView.OptionsSelection.ShowCheckBoxSelectorInGroupRow = DevExpress.Utils.DefaultBoolean.True
    End Sub
    Private Sub btnSceltaTimbro_Click(sender As System.Object, e As System.EventArgs) Handles btnSceltaTimbro.Click

        Dim ofd As New OpenFileDialog
        On Error Resume Next

        ' Only the chosen file's path is stored in txtTimbro. Salva writes that path text into
        ' Timbro.
        ofd.Filter = "Image|*.bmp;*.jpg;*.jpeg;*.gif;*.png"
        If ofd.ShowDialog(Me) = DialogResult.OK Then
            Me.txtTimbro.Text = ofd.FileName
        End If

    End Sub
    Private Sub lblTitle_Click(sender As System.Object, e As System.EventArgs) Handles lblTitle.Click

    End Sub
    Private Sub devGrid_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles devGrid.MouseClick

        ' Only a right click opens the popup, shown at the current screen position of the cursor.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            popMenuCollaudatori.ShowPopup(Cursor.Position)
        End If

    End Sub
    ''' <summary>
    ''' Adds one normativa picked in frmSceltaDati to the current user, then reloads the grid from
    ''' the database.
    ''' </summary>
    Private Sub gridAddNormativa()

        Dim frm As New frmSceltaDati()
        Dim r As DataRow = Nothing
        Dim sqlDb As clsSqlDB

        ' The new row needs id_usr, so the user must already have an Id_sys from a save.
        If Me.txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il salvataggio del collaudatore.", MsgBoxStyle.Exclamation)
            frm.Dispose()
            Exit Sub
        End If

        frm.m_TipoRicerca = "NOR"
        If frm.ShowDialog() = DialogResult.OK Then
            r = frm.m_DataRowSelect

            Dim i As Integer
            ' Duplicates are found by comparing, as strings, each grid row's id_nor with the
            ' id_sys of the chosen row. For example, a chosen id_sys of 7 is rejected if any
            ' listed row has id_nor 7.
            For i = 0 To Me.devGridView.RowCount - 1
                If Me.devGridView.GetDataRow(i)("id_nor").ToString = r("id_sys").ToString Then
                    MsgBox("Attenzione, Normativa già inserita nella lista.", MsgBoxStyle.Exclamation)
                    Me.devGridView.Focus()
                    frm.Dispose()
                    Exit Sub
                End If
            Next

            sqlDb = New clsSqlDB
            sqlDb.MySqlConnection = connDB
            sqlDb.sqlTable = "autorizzazioni_collaudatori"
            sqlDb.sqlSetField("id_nor", r("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
            sqlDb.sqlSetField("id_usr", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sqlDb.sqlInsert()
            If sqlDb.sqlErrorNumber <> 0 Then
                MsgBox(sqlDb.sqlErrorDescription, MsgBoxStyle.Critical)
                frm.Dispose()
                Exit Sub
            End If
            sqlDb = Nothing

            CompilaGridAutorizzazioni()
        End If

        frm.Dispose()

    End Sub
    ''' <summary>
    ''' Deletes the authorisation in the first selected grid row after a Yes/No confirmation.
    ''' </summary>
    Private Sub gridDeleteNormativa()
        Dim idRec As Long

        On Error Resume Next

        If Me.txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, effettuare prima il salvataggio del collaudatore.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        ' Only the first selected row is used even when several are selected. If none is selected,
        ' indexing the empty array fails, Resume Next skips the assignment, and idRec stays 0,
        ' which triggers the message below.
        idRec = Me.devGridView.GetRowCellValue(devGridView.GetSelectedRows(0), "id_sys")
        If idRec = 0 Then
            MsgBox("Attenzione, Id della riga selezionata non è presente nella lista.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, eliminare l'autorizzazione selezionata per questo collaudatore?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If


        ' The grid is reloaded only when recordDelete returns True.
        If recordDelete(connDB, "autorizzazioni_collaudatori", "id_sys", CStr(idRec), False) Then
            CompilaGridAutorizzazioni()
        End If
    End Sub
    Private Sub btnAddNormativa_Click(sender As System.Object, e As System.EventArgs) Handles btnAddNormativa.Click
        gridAddNormativa()
    End Sub
    Private Sub btnDeleteNormativa_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteNormativa.Click
        gridDeleteNormativa()
    End Sub
End Class
