' Shows the processing entries of one acceptance record (m_ID_ACC) in an upper grid and, for the
' chosen entry, its check rows in a lower grid, writing edits back to the database. Load only
' starts a timer, whose first tick calls CompilaNormative; that method fills the upper grid and
' then calls CompilaControlli for the focused entry. Double-clicking the upper grid reloads the
' lower grid for another entry. The reads open their own connections from m_ConnectionString,
' while each grid's ValidateRow handler saves the focused row through clsSqlDB on connDB. m_ID_ACC
' must be set before the form is shown, because the title, the entries query and printing all read
' it.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.Skins
Imports DevExpress.XtraBars
Imports DevExpress.LookAndFeel

Public Class frmODLModifica


    ''' <summary>
    ''' Key of the accettazioni row: it filters Lavorazioni by Id_acc, builds the title through
    ''' getODL and is passed to the report.
    ''' </summary>
    Public m_ID_ACC As Long = 0

    ''' <summary>
    ''' Load only enables the timer, so the queries run on its first tick, after Load has returned,
    ''' instead of inside Load itself.
    ''' </summary>
    Private Sub frmODLModifica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tTimer.Enabled = True
    End Sub
    ''' <summary>
    ''' Fills the upper grid with the entries of m_ID_ACC and then shows the checks of the focused
    ''' entry. The column setup looks columns up by the SELECT aliases (id_sys, Normativa, Data,
    ''' Ora, Stato), so renaming an alias breaks those lookups.
    ''' </summary>
    Private Sub CompilaNormative()

        Dim MySqlConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim ds As New DataSet
        Dim sSql As String = String.Empty
        Dim SQLAdapter As MySqlDataAdapter = Nothing

        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        Try
        ' getODL receives the Long as a String and returns an empty string on any failure, which
        ' leaves the title as just the fixed prefix.
        lbltitolo.Text = "Info Lavorazione " & getODL(m_ID_ACC)

        MySqlConnection.ConnectionString = m_ConnectionString
        MySqlConnection.Open()

        'recupero le info delle lavorazioni effettuate dell'odl selezionato
        sSql = "SELECT Lavorazioni.id_sys, UPPER(Normative.Descrizione) AS Normativa, CAST(Lavorazioni.Data AS CHAR(20)) AS Data, Lavorazioni.Ora, Lavorazioni.Stato FROM Normative " &
                             "INNER JOIN Lavorazioni ON Normative.id_sys = Lavorazioni.Id_nor  WHERE Lavorazioni.Id_acc = @id_acc"

        SQLAdapter = New MySqlDataAdapter(sSql, MySqlConnection)
        SQLAdapter.SelectCommand.Parameters.AddWithValue("@id_acc", m_ID_ACC)
        SQLAdapter.Fill(ds, "Table")
        devGridNormative.DataSource = ds.Tables("Table")
        devGridNormativeView.RowHeight = 25
        ' id_sys is hidden but still read by the double-click and ValidateRow handlers to find the
        ' row to load or update.
        devGridNormativeView.Columns("id_sys").Visible = False
        devGridNormativeView.Columns("Data").Width = 70
        devGridNormativeView.Columns("Data").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns("Ora").Width = 55
        devGridNormativeView.Columns("Ora").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns("Stato").Width = 40
        devGridNormativeView.Columns("Stato").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns("Stato").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

        ' Only Data and Ora can be edited, and these are the two values
        ' devGridNormativeView_ValidateRow writes back. Data holds the text produced by the CAST
        ' in the query.
        devGridNormativeView.Columns("Data").OptionsColumn.AllowEdit = True
        devGridNormativeView.Columns("Ora").OptionsColumn.AllowEdit = True
        devGridNormativeView.Columns("Normativa").OptionsColumn.AllowEdit = False
        devGridNormativeView.Columns("Stato").OptionsColumn.AllowEdit = False

        Finally
            ' The Finally block restores the cursor even if the query fails, but there is no
            ' Catch, so the exception reaches the caller and the checks below are not loaded.
            If SQLAdapter IsNot Nothing Then SQLAdapter.Dispose()
            ds.Dispose()
            MySqlConnection.Dispose()

            Me.Cursor = Cursors.Default
        End Try

        ' Loads the lower grid for whichever row has focus once binding is done. Nothing is loaded
        ' when no entries were found.
        If devGridNormativeView.RowCount > 0 Then
            Dim nId_lav As Long = 0
            Dim vLav As Object

            vLav = devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle, "id_sys")
            nId_lav = vLav.ToString
            If nId_lav > 0 Then
                CompilaControlli(nId_lav)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces the lower grid with the checks of one entry. The id is an Integer, so a Long passed
    ''' by a caller must fit in Integer range.
    ''' </summary>
    Private Sub CompilaControlli(ByVal id_lav As Integer)

        Dim MySqlConnection As New MySql.Data.MySqlClient.MySqlConnection
        Dim ds As New DataSet
        Dim sSql As String = String.Empty
        Dim SQLAdapter As MySqlDataAdapter = Nothing

        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()

        Try
        MySqlConnection.ConnectionString = m_ConnectionString
        MySqlConnection.Open()

        ' Joins each check row to its definition through id_con. The desc_val labels come from the
        ' definition, and valore1 to valore4, data and ora come from the check row.
        sSql = "SELECT lavorazione_controlli. id_sys, lavorazione_controlli.id_lav, controlli_normativa.Descrizione, " &
                           " controlli_normativa.n_valori,controlli_normativa.tipo_val1, " &
                           " controlli_normativa.desc_val1, lavorazione_controlli.valore1, " &
                           " controlli_normativa.desc_val2, lavorazione_controlli.valore2, " &
                           " controlli_normativa.desc_val3, lavorazione_controlli.valore3, " &
                           " controlli_normativa.desc_val4, lavorazione_controlli.valore4, " &
                           " lavorazione_controlli.data, lavorazione_controlli.ora FROM " &
                           " controlli_normativa, lavorazione_controlli " &
                           " WHERE " &
                           " lavorazione_controlli.id_con=controlli_normativa.id_sys AND lavorazione_controlli.id_lav=@id_lav"


        SQLAdapter = New MySqlDataAdapter(sSql, MySqlConnection)
        SQLAdapter.SelectCommand.Parameters.AddWithValue("@id_lav", id_lav)
        SQLAdapter.Fill(ds, "Table")

        ' Assigning a new table discards any rows previously shown for another entry.
        devGridControlli.DataSource = ds.Tables("Table")

        devGridControlliView.RowHeight = 25
        devGridControlliView.Columns("id_sys").Visible = False
        devGridControlliView.Columns("id_lav").Visible = False
        devGridControlliView.Columns("n_valori").Visible = False
        devGridControlliView.Columns("tipo_val1").Visible = False
        devGridControlliView.Columns("Descrizione").Width = 250
        devGridControlliView.Columns("data").OptionsColumn.FixedWidth = True
        devGridControlliView.Columns("data").Width = 80
        devGridControlliView.Columns("ora").OptionsColumn.FixedWidth = True
        devGridControlliView.Columns("ora").Width = 50

        ' Labels are read-only. valore1 to valore4 keep the grid's default editability, and data
        ' and ora are made editable; all of these are what devGridControlliView_ValidateRow saves.
        devGridControlliView.Columns("Descrizione").OptionsColumn.AllowEdit = False
        devGridControlliView.Columns("desc_val1").OptionsColumn.AllowEdit = False
        devGridControlliView.Columns("desc_val2").OptionsColumn.AllowEdit = False
        devGridControlliView.Columns("desc_val3").OptionsColumn.AllowEdit = False
        devGridControlliView.Columns("desc_val4").OptionsColumn.AllowEdit = False
        devGridControlliView.Columns("data").OptionsColumn.AllowEdit = True
        devGridControlliView.Columns("ora").OptionsColumn.AllowEdit = True


        Finally
            If SQLAdapter IsNot Nothing Then SQLAdapter.Dispose()
            ds.Dispose()
            MySqlConnection.Dispose()

            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Returns the order number as anno, a slash and numero padded to five digits. For example,
    ''' numero 42 becomes anno followed by "/00042".
    ''' </summary>
    Public Function getODL(ByVal idAccettazione As String) As String


        Dim C_conn As New MySql.Data.MySqlClient.MySqlConnection
        Dim SQL_C_comm As New MySqlCommand
        Dim SQL_C_rs As MySqlDataReader

        Dim sODL As String = String.Empty


        ' With Resume Next, a failed open, query or read skips ahead, so sODL stays empty and the
        ' function returns "" instead of raising an error.
        On Error Resume Next

        C_conn.ConnectionString = m_ConnectionString
        C_conn.Open()

        SQL_C_comm.Connection = C_conn

        SQL_C_comm.CommandText = "SELECT anno, numero FROM accettazioni " &
                                 " WHERE id_sys=@id_sys"
        SQL_C_comm.Parameters.AddWithValue("@id_sys", idAccettazione)
        SQL_C_rs = SQL_C_comm.ExecuteReader

        If SQL_C_rs.Read Then
            'ODL
            sODL = SQL_C_rs("anno") & "/" & Format(CInt(SQL_C_rs("numero")), "00000")

        End If

        C_conn.Close()
        C_conn.Dispose()
        SQL_C_comm.Dispose()

        getODL = sODL

    End Function
    ''' <summary>
    ''' Disables the timer before loading so the load runs only once per Load, even when the queries
    ''' are slow.
    ''' </summary>
    Private Sub tTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tTimer.Tick
        Me.tTimer.Enabled = False
        CompilaNormative()
    End Sub

    ''' <summary>
    ''' Reloads the checks for the focused entry. GetRowCellValue returns Nothing when no row has
    ''' focus, and the handler exits in that case.
    ''' </summary>
    Private Sub devGridNormative_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles devGridNormative.DoubleClick

        Dim nRiga As Integer = 0
        Dim nId_lav As Integer = 0
        Dim vLav As Object

        nRiga = devGridNormativeView.FocusedRowHandle
        vLav = devGridNormativeView.GetRowCellValue(nRiga, "id_sys")
        If vLav Is Nothing Then Exit Sub
        nId_lav = vLav.ToString

        If nId_lav > 0 Then
            CompilaControlli(nId_lav)
        End If

    End Sub

    ''' <summary>
    ''' Shades rows whose tipo_val1 is -1. ShowingEditor blocks editing on the same rows, so the
    ''' shading marks checks that cannot be changed. The comparison is done on a late-bound Object.
    ''' </summary>
    Private Sub devGridControlliView_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles devGridControlliView.RowStyle

        If devGridControlliView.GetRowCellValue(e.RowHandle, "tipo_val1") = -1 Then
            e.Appearance.BackColor = Color.WhiteSmoke
        End If


    End Sub

    ''' <summary>
    ''' Cancels the editor for the focused row, which is the row the user is trying to edit, when
    ''' its tipo_val1 is -1.
    ''' </summary>
    Private Sub devGridControlliView_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles devGridControlliView.ShowingEditor

        If devGridControlliView.GetRowCellValue(devGridControlliView.FocusedRowHandle, "tipo_val1") = -1 Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Runs when the user leaves an edited check row and saves every editable field of the focused
    ''' row, whatever changed. e.Valid is never set, so the row is always accepted, and a save
    ''' failure only shows a message box.
    ''' </summary>
    Private Sub devGridControlliView_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles devGridControlliView.ValidateRow

        Dim nID_SYS As Long = 0
        Dim sValore1 As String = ""
        Dim sValore2 As String = ""
        Dim sValore3 As String = ""
        Dim sValore4 As String = ""
        Dim sData As String = ""
        Dim sOra As String = ""

        Dim vId As Object
        Dim vValore1 As Object
        Dim vValore2 As Object
        Dim vValore3 As Object
        Dim vValore4 As Object
        Dim vData As Object
        Dim vOra As Object

        vId = devGridControlliView.GetRowCellValue(devGridControlliView.FocusedRowHandle, "id_sys")
        vValore1 = devGridControlliView.GetRowCellValue(devGridControlliView.FocusedRowHandle, "valore1")
        vValore2 = devGridControlliView.GetRowCellValue(devGridControlliView.FocusedRowHandle, "valore2")
        vValore3 = devGridControlliView.GetRowCellValue(devGridControlliView.FocusedRowHandle, "valore3")
        vValore4 = devGridControlliView.GetRowCellValue(devGridControlliView.FocusedRowHandle, "valore4")
        vData = devGridControlliView.GetRowCellValue(devGridControlliView.FocusedRowHandle, "data")
        vOra = devGridControlliView.GetRowCellValue(devGridControlliView.FocusedRowHandle, "ora")


        ' A DBNull cell gives an empty string through ToString, so an empty cell is written to the
        ' database as empty text.
        nID_SYS = vId.ToString
        sValore1 = vValore1.ToString
        sValore2 = vValore2.ToString
        sValore3 = vValore3.ToString
        sValore4 = vValore4.ToString
        sData = vData.ToString
        sOra = vOra.ToString

        ' Passes the id_sys of the lavorazione_controlli row, which the update uses as its key.
        AggiornaLavorazioniControlli(nID_SYS, sValore1, sValore2, sValore3, sValore4, sData, sOra)

    End Sub
    ''' <summary>
    ''' Updates date and time of one Lavorazioni row through clsSqlDB on the shared connDB. The date
    ''' is typed DataOra and the time is plain text. Resume Next swallows exceptions thrown along
    ''' the way, so only an error reported in sqlErrorNumber reaches the user.
    ''' </summary>
    Private Sub AggiornaLavorazioniDataOra(ByVal id_lav As Long, ByVal sData As String, ByVal sOra As String)

        Dim gDB As New clsSqlDB

        On Error Resume Next

        gDB.MySqlConnection = connDB

        gDB.sqlTable = "lavorazioni"

        gDB.sqlSetField("data", sData, clsSqlDB.sqlTipoDati.DataOra)
        gDB.sqlSetField("ora", sOra, clsSqlDB.sqlTipoDati.Testo)

        gDB.sqlSetWhere("Id_sys", id_lav, clsSqlDB.sqlTipoDati.Numerico)

        gDB.sqlUpdate()

        If gDB.sqlErrorNumber <> 0 Then
            MsgBox(gDB.sqlErrorDescription, MsgBoxStyle.Critical)
        Else
            gDB = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Writes the four values, the date and the time back to one lavorazione_controlli row, keyed
    ''' by its id_sys. The values are sent as text, and errors are handled the same way as in
    ''' AggiornaLavorazioniDataOra.
    ''' </summary>
    Private Sub AggiornaLavorazioniControlli(ByVal id_con As Long, ByVal sValore1 As String, ByVal sValore2 As String, ByVal sValore3 As String, ByVal sValore4 As String, ByVal sData As String, ByVal sOra As String)

        Dim gDB As New clsSqlDB

        On Error Resume Next

        gDB.MySqlConnection = connDB

        gDB.sqlTable = "lavorazione_controlli"

        gDB.sqlSetField("valore1", sValore1, clsSqlDB.sqlTipoDati.Testo)
        gDB.sqlSetField("valore2", sValore2, clsSqlDB.sqlTipoDati.Testo)
        gDB.sqlSetField("valore3", sValore3, clsSqlDB.sqlTipoDati.Testo)
        gDB.sqlSetField("valore4", sValore4, clsSqlDB.sqlTipoDati.Testo)
        gDB.sqlSetField("data", sData, clsSqlDB.sqlTipoDati.DataOra)
        gDB.sqlSetField("ora", sOra, clsSqlDB.sqlTipoDati.Testo)

        gDB.sqlSetWhere("Id_sys", id_con, clsSqlDB.sqlTipoDati.Numerico)

        gDB.sqlUpdate()

        If gDB.sqlErrorNumber <> 0 Then
            MsgBox(gDB.sqlErrorDescription, MsgBoxStyle.Critical)
        Else
            gDB = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Saves the edited Data and Ora of the focused entry when the user leaves the row. The
    ''' Normativa and Stato columns are read-only, so they are never sent.
    ''' </summary>
    Private Sub devGridNormativeView_ValidateRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles devGridNormativeView.ValidateRow

        Dim vId As Object
        Dim nID_SYS As Long = 0
        Dim vData As Object
        Dim vOra As Object
        Dim sData As String = String.Empty
        Dim sOra As String = String.Empty

        vId = devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle, "id_sys")
        nID_SYS = vId.ToString

        vData = devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle, "Data")
        sData = vData.ToString

        vOra = devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle, "Ora")
        sOra = vOra.ToString

        AggiornaLavorazioniDataOra(nID_SYS, sData, sOra)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then passes the form's acceptance id, not a grid row, to
    ''' ReportStampaLavorazione with both flags set to False.
    ''' </summary>
    Private Sub btnStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        If MsgBox("Vuoi stampare la lavorazione selezionata?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        ReportStampaLavorazione(m_ID_ACC, False, False)
    End Sub

    ''' <summary>
    ''' Rebuilds both grids from the database. The lower grid follows whichever entry has focus
    ''' after the reload.
    ''' </summary>
    Private Sub btnAggiorna_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggiorna.ItemClick
        CompilaNormative()
    End Sub
End Class
