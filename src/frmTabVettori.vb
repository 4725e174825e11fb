''' <summary>
''' Edits one row of the vettori table of carriers: the caller sets m_ID_Select before showing the
''' form, and Activated loads that row through Compila. Compila, Salva and Elimina all identify the
''' current record by the text of txtId_sys. An empty txtId_sys makes Salva insert a new row, while
''' a filled one makes it update the row with that Id_sys. Nuovo clears every field, including the
''' id, which switches the next save to an insert. Elimina passes the id to recordDeactivate and
''' clears the form only when that call returns True.
''' </summary>
Public Class frmTabVettori
    ''' <summary>
    ''' Id of the record to load the next time the form is activated; any value of zero or less
    ''' means nothing is loaded.
    ''' </summary>
    Public m_ID_Select As Long = 0
    '********************************************************************************
    ' Evento -> Form Activate
    '********************************************************************************
    Private Sub frmTabVettori_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Compila()
            ' Reset after loading, so that switching back to the form later does not reload the
            ' row and overwrite unsaved edits.
            m_ID_Select = 0
        End If
        txtNome.Select()
    End Sub
    '********************************************************************************
    ' Evento -> Click pulsante "Ricerca Comune"
    '********************************************************************************
    Private Sub btnRicercaComune_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRicercaCitta.Click
        Dim drComune As DataRow = Nothing
        ' Sets the search type on the shared chooser form before showing it, because the chooser
        ' reads this field to decide what to list.
        frmSceltaDati.m_TipoRicerca = "COM"
        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen row must expose the columns cap, comune and provincia, which fill the
            ' three address fields.
            drComune = frmSceltaDati.m_DataRowSelect
            txtCap.Text = drComune("cap").ToString
            txtCitta.Text = drComune("comune").ToString
            txtProvincia.Text = drComune("provincia").ToString
        End If
        ' Disposing the default instance means the next use of frmSceltaDati creates a fresh form
        ' with no leftover selection.
        frmSceltaDati.Dispose()
    End Sub
    '********************************************************************************
    ' Pulsante -> Nuovo
    '********************************************************************************
    Private Sub btnNuovo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        ' Clearing the id is what makes the next Salva insert a new row instead of updating one.
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtNome.Text = String.Empty
        txtIndirizzo.Text = String.Empty
        txtCap.Text = String.Empty
        txtCitta.Text = String.Empty
        txtProvincia.Text = String.Empty
        txtTelefono.Text = String.Empty
        txtFax.Text = String.Empty
        txtEmail.Text = String.Empty
        txtWWW.Text = String.Empty
        txtNome.Focus()
    End Sub
    '********************************************************************************
    ' Pulsante -> Salva
    '********************************************************************************
    Private Sub btnSalva_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub
    '********************************************************************************
    ' Salva Dati
    '********************************************************************************
    Private Sub Salva()
        '--- Dichiarazione Classe clsSqlDB ------------------------------------------------------------------------------------------
        Dim sqlTemp As New clsSqlDB
        '----------------------------------------------------------------------------------------------------------------------------
        On Error Resume Next
        sqlTemp.MySqlConnection = connDB
        sqlTemp.sqlTable = "vettori"
        '-- Dati Anagrafici -----------------------------------------------------------------------------------------------------------------------------------------
        sqlTemp.sqlSetField("Nome", txtNome.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlTemp.sqlSetField("Indirizzo", txtIndirizzo.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlTemp.sqlSetField("Cap", txtCap.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlTemp.sqlSetField("località", txtCitta.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlTemp.sqlSetField("Provincia", txtProvincia.Text, clsSqlDB.sqlTipoDati.Testo)
        '-- Dati Contatto -----------------------------------------------------------------------------------------------------------------------------------------
        sqlTemp.sqlSetField("Telefono", txtTelefono.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlTemp.sqlSetField("Fax", txtFax.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlTemp.sqlSetField("Email", txtEmail.Text, clsSqlDB.sqlTipoDati.Testo)
        sqlTemp.sqlSetField("SitoWeb", txtWWW.Text, clsSqlDB.sqlTipoDati.Testo)
        '-- Classe Sql -------------------------------------------------------------------------------------------------------------------------------------------
        If txtId_sys.Text = Nothing Then
            sqlTemp.sqlInsert()
        Else
            sqlTemp.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sqlTemp.sqlUpdate()
        End If
        ' Because On Error Resume Next is active, failures surface only through sqlErrorNumber; on
        ' an error the form stays open with the typed data.
        If sqlTemp.sqlErrorNumber <> 0 Then
            MsgBox(sqlTemp.sqlErrorDescription, MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The id reported by the SQL helper is written back into the form before it closes.
        txtId_sys.Text = sqlTemp.sqlID
        MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information)
        sqlTemp = Nothing
        Me.Close()
    End Sub
    '********************************************************************************
    ' Compila
    '********************************************************************************
    Public Sub Compila()
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim rd As MySql.Data.MySqlClient.MySqlDataReader = Nothing
        On Error GoTo ErrCompila
        '--- Dati Anagrafici -------------------------------------------------------------------------------------------------
        cmd.Connection = connDB
        ' Val turns the text into a number, so "12" queries Id_sys '12', and an empty or
        ' non-numeric text such as "abc" queries '0'.
        cmd.CommandText = "SELECT * FROM vettori " & _
                          " WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
        rd = cmd.ExecuteReader()
        ' When no row matches, the fields keep whatever values they already held.
        If rd.Read = True Then
            btnNuovo_ItemClick(Nothing, Nothing)
            txtId_sys.Text = rd("Id_sys").ToString
            ' The code box shows the same Id_sys value, since no separate code column is read.
            txtCodice.Text = rd("Id_sys").ToString
            txtNome.Text = rd("Nome").ToString
            txtIndirizzo.Text = rd("Indirizzo").ToString
            txtCap.Text = rd("Cap").ToString
            txtCitta.Text = rd("località").ToString
            txtProvincia.Text = rd("Provincia").ToString
            txtTelefono.Text = rd("Telefono").ToString
            txtFax.Text = rd("Fax").ToString
            txtEmail.Text = rd("Email").ToString
            txtWWW.Text = rd("SitoWeb").ToString
        End If
        txtNome.Focus()
        ' The reader is closed before returning, because a MySQL connection allows only one open
        ' reader and connDB is shared.
        rd.Close()
        cmd.Dispose()
        Exit Sub
ErrCompila:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        ' The reader is closed only if ExecuteReader got far enough to create it.
        If rd IsNot Nothing Then rd.Close()
        cmd.Dispose()
    End Sub
    '********************************************************************************
    ' Pulsante -> Elimina
    '********************************************************************************
    Private Sub btnElimina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' The fields are cleared only when recordDeactivate reports success; otherwise the record
        ' stays on screen.
        If recordDeactivate(connDB, "vettori", "id_sys", txtId_sys.Text, True) Then
            btnNuovo_ItemClick(Nothing, Nothing)
        End If
    End Sub
End Class
