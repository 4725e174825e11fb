' Edits one row of the codice_iva table. Setting m_ID_Select before the form activates makes
' Compila read that row by Id_sys and fill the text boxes. Salva writes the boxes back, inserting
' when Id_sys is empty and updating by Id_sys otherwise, then closes the form on success. Clearing
' the boxes through btnNuovo returns the form to insert mode.
Imports MySql.Data.MySqlClient

Public Class frmTabIva

    ''' <summary>
    ''' Id of the row to load on the next activation, where zero means none; it is reset after
    ''' loading so that a later activation does not reload the row over unsaved edits.
    ''' </summary>
    Public m_ID_Select As Long = 0

    Private Sub frmTabIva_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If m_ID_Select > 0 Then
            Me.txtId_sys.Text = m_ID_Select
            Call Compila()
            m_ID_Select = 0
        End If
        Me.txtDescrizione.Focus()
    End Sub

    Private Sub btnNuovo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty

        txtDescrizione.Text = String.Empty
        txtAliquota.Text = String.Empty
        txtBolli.Text = String.Empty
        txtImponibile.Text = String.Empty

        txtDescrizione.Focus()
    End Sub

    Private Sub btnSalva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Call Salva()
    End Sub

    Private Sub Salva()
        Dim oDB As New clsSqlDB

        On Error GoTo ErrSalva
        ' An empty code gets the next "IVA" progressive before the fields are set, so both inserts
        ' and updates send a code.
        If Me.txtCodice.Text = String.Empty Then txtCodice.Text = setProgressivo(connDB, "IVA")

        With oDB
            .MySqlConnection = connDB
            .sqlTable = "codice_iva"
            .sqlSetField("Codice", txtCodice.Text, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("Descrizione", txtDescrizione.Text, clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("Aliquota", txtAliquota.Text, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Bolli", txtBolli.Text, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Imponibile", txtImponibile.Text, clsSqlDB.sqlTipoDati.Numerico)

            ' An empty Id_sys means the record has never been saved, so it is inserted; otherwise
            ' the row with that Id_sys is updated.
            If txtId_sys.Text = vbNullString Then
                .sqlInsert()
            Else
                .sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                .sqlUpdate()
            End If

            If .sqlErrorNumber = 0 Then
                txtId_sys.Text = .sqlID
                MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information)
                oDB = Nothing
                Me.Close()
            Else
                MsgBox(.sqlErrorDescription, MsgBoxStyle.Critical)
            End If
        End With
        Exit Sub
' Runtime errors only show the message, and the form stays open with its values.
ErrSalva:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    Public Sub Compila()
        Dim comm As New MySql.Data.MySqlClient.MySqlCommand
        Dim rdr As MySqlDataReader

        On Error GoTo ErrCompila
        'Popolo i controlli della maschera

        With comm
            .Connection = connDB
            .CommandText = "SELECT * FROM codice_iva  WHERE Id_sys=@Id_sys"
            ' Val turns empty or non-numeric text into 0, so such text queries Id_sys 0.
            .Parameters.AddWithValue("@Id_sys", Val(txtId_sys.Text))
            rdr = .ExecuteReader

            If rdr.Read = True Then
                ' When no row matches, the boxes keep their current values.
                Call btnNuovo_ItemClick(Nothing, Nothing)
                txtId_sys.Text = rdr("Id_sys").ToString
                txtCodice.Text = rdr("Codice").ToString
                txtDescrizione.Text = rdr("Descrizione").ToString
                txtAliquota.Text = rdr("Aliquota").ToString
                txtBolli.Text = rdr("Bolli").ToString
                txtImponibile.Text = rdr("Imponibile").ToString
            End If

            rdr.Close()
            .Dispose()
        End With
        Exit Sub
ErrCompila:
        ' rdr is Nothing if ExecuteReader itself failed; an open reader is closed so the shared
        ' connection can run later commands.
        If rdr IsNot Nothing AndAlso Not rdr.IsClosed Then rdr.Close()
        comm.Dispose()
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    Private Sub btnStampa_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        Call ReportTabIva()
    End Sub

    Private Sub btnElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' The boxes are cleared only when recordDeactivate returns True, so a failed deactivation
        ' leaves the record on screen.
        If recordDeactivate(connDB, "codice_iva", "id_sys", Me.txtId_sys.Text, True) Then
            Call btnNuovo_ItemClick(Nothing, Nothing)
        End If
    End Sub

End Class
