' Handles the supplier record form: Compila reads one row from the fornitori table into the
' controls, Salva validates the controls and writes them back through clsSqlDB, and the delete
' button passes the record to recordDeactivate. All of them share txtId_sys as the current record
' id. When it is empty, Salva inserts a new row; otherwise it updates the row with that id. A
' caller opens a record by setting m_ID_Select before the form activates.
Imports MySql.Data.MySqlClient

Public Class frmFornitoriAnagrafica
    ''' <summary>
    ''' Id to load on the next activation; zero means nothing to load.
    ''' </summary>
    Public m_ID_Select As Long = 0

    Private Sub frmFornitoriAnagrafica_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Picks the first nation as the default whenever the combo is blank, for example after
        ' PulisciForm has cleared it.
        If cmbNazione.Text = String.Empty Then cmbNazione.SelectedIndex = 0

        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Compila()
            ' Reset after loading so later activations, such as returning from the city dialog, do
            ' not reload the row and overwrite edits in progress.
            m_ID_Select = 0
        End If

        txtRagioneSociale.Select()
    End Sub

    Private Sub btnRicercaComune_Click(sender As Object, e As System.EventArgs) Handles btnRicercaCitta.Click
        Dim row As System.Data.DataRow = Nothing

        ' "COM" sets the search mode; the selected row must supply the cap, comune and provincia
        ' columns read below.
        frmSceltaDati.m_TipoRicerca = "COM"
        If frmSceltaDati.ShowDialog() = Windows.Forms.DialogResult.OK Then
            row = frmSceltaDati.m_DataRowSelect
            txtCap.Text = row("cap").ToString
            txtCitta.Text = row("comune").ToString
            txtProvincia.Text = row("provincia").ToString
        End If
        frmSceltaDati.Dispose()
        txtRagioneSociale.Select()
    End Sub

    Private Sub btnNuovo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        ' Answering No leaves every field untouched.
        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        Me.Text = "Anagrafica Fornitore"
        PulisciForm()
    End Sub
    Private Sub PulisciForm()
        ' An empty id makes the next Salva insert a new row instead of updating the old one.
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtRagioneSociale.Text = String.Empty
        txtCodiceFiscale.Text = String.Empty
        txtPartitaIva.Text = String.Empty
        txtIndirizzo.Text = String.Empty
        txtCap.Text = String.Empty
        txtCitta.Text = String.Empty
        txtProvincia.Text = String.Empty
        cmbNazione.Text = String.Empty
        txtTelefono.Text = String.Empty
        txtFax.Text = String.Empty
        txtEmail.Text = String.Empty
        txtWWW.Text = String.Empty
        txtNote.Text = String.Empty

        txtRagioneSociale.Focus()
    End Sub
    Private Sub btnSalva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub
    Private Sub Salva()
        Dim sql As New clsSqlDB
        On Error Resume Next


        ' Ragione sociale is required, and at least one of Partita IVA or Codice Fiscale must be
        ' filled. For example, an empty PIva with a filled CF passes.
        If Trim(txtRagioneSociale.Text) = String.Empty Then
            MsgBox("Attenzione, il campo 'Ragione Sociale' non è presente.", MsgBoxStyle.Exclamation)
            txtRagioneSociale.Focus()
            Exit Sub
        End If
        If Trim(txtPartitaIva.Text) = String.Empty And Trim(txtCodiceFiscale.Text) = String.Empty Then
            MsgBox("Attenzione, inserire la Partita IVA o il Codice Fiscale.", MsgBoxStyle.Exclamation)
            txtPartitaIva.Focus()
            Exit Sub
        End If

        sql.MySqlConnection = connDB
        sql.sqlTable = "Fornitori"

        sql.sqlSetField("Ragione", txtRagioneSociale.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("CFiscale", txtCodiceFiscale.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("PIva", txtPartitaIva.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Indirizzo", txtIndirizzo.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Cap", txtCap.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Località", txtCitta.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Provincia", txtProvincia.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Nazione", cmbNazione.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Telefono", txtTelefono.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Fax", txtFax.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Email", txtEmail.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("SitoWeb", txtWWW.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("Note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
        ' Every save records the logged-in user id and sets Flag to "A", on both insert and
        ' update.
        sql.sqlSetField("id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)

        ' An empty id takes the insert path. Otherwise the update is limited to the row whose
        ' Id_sys equals the text box.
        If txtId_sys.Text = Nothing Then
            sql.sqlInsert()
        Else
            sql.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlUpdate()
        End If


        ' Under On Error Resume Next a failing call does not stop the method, so success is judged
        ' only from sqlErrorNumber.
        If sql.sqlErrorNumber <> 0 Then
            MsgBox(sql.sqlErrorDescription, MsgBoxStyle.Critical)
        Else
            ' Whatever sqlID returns becomes the current id. If it is non-empty, the next save
            ' takes the update path.
            txtId_sys.Text = sql.sqlID

            If MsgBox("Salvataggio effettuato con successo." + vbNewLine + vbNewLine + "Vuoi rimanere su questa registrazione?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                PulisciForm()
            End If

            sql = Nothing
        End If
    End Sub

    Public Sub Compila()
        Dim myCmd As New MySqlCommand
        On Error GoTo ErroreCompila

        myCmd.Connection = connDB
        ' Località is aliased as Localita so the reader can fetch it by that name. Val turns
        ' non-numeric text into 0.
        myCmd.CommandText = "SELECT *, Località AS Localita FROM fornitori " &
                            " WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
        Dim myReader As MySqlDataReader = Nothing

        myReader = myCmd.ExecuteReader()
        If myReader.Read Then
            ' Runs only when a row is found; if none matches, the form keeps its current contents.
            PulisciForm()
            txtId_sys.Text = myReader.Item("Id_sys").ToString
            ' The code field shows the same Id_sys value as the id field.
            txtCodice.Text = myReader.Item("Id_sys").ToString
            txtRagioneSociale.Text = myReader.Item("Ragione").ToString
            txtCodiceFiscale.Text = myReader.Item("CFiscale").ToString
            txtPartitaIva.Text = myReader.Item("PIva").ToString
            txtIndirizzo.Text = myReader.Item("Indirizzo").ToString
            txtCap.Text = myReader.Item("Cap").ToString
            txtCitta.Text = myReader.Item("Localita").ToString
            txtProvincia.Text = myReader.Item("Provincia").ToString
            cmbNazione.Text = myReader.Item("Nazione").ToString
            txtTelefono.Text = myReader.Item("Telefono").ToString
            txtFax.Text = myReader.Item("Fax").ToString
            txtEmail.Text = myReader.Item("Email").ToString
            txtWWW.Text = myReader.Item("SitoWeb").ToString
            txtNote.Text = myReader.Item("Note").ToString
        End If
        txtRagioneSociale.Focus()

        myReader.Close()
        myCmd.Dispose()
        Exit Sub

ErroreCompila:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        ' Cleanup continues past further errors, and the reader is closed only if ExecuteReader
        ' had returned one.
        On Error Resume Next
        If myReader IsNot Nothing Then myReader.Close()
        myCmd.Dispose()
    End Sub

    Private Sub btnElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' The form is cleared only when recordDeactivate reports True; otherwise the record stays
        ' on screen.
        If recordDeactivate(connDB, "Fornitori", "id_sys", txtId_sys.Text, True) = True Then
            PulisciForm()
        End If
    End Sub

End Class
