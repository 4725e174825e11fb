' Data-entry form for one row of the magazzino_provenienza table: it loads a record by id, lets
' the user edit supplier, receipt and lot/expiry fields, saves through clsSqlDB and prints barcode
' labels on the serial port spCOM. A caller can set m_ID_Select (plus m_IDMAG, m_Descrizione,
' m_Specifica) before showing the form, and Activated then calls Compila to fill the controls.
' Salva validates, inserts or updates, rebuilds the barcode from the saved id, optionally calls
' StampaBarcode, then closes the form. The supplier field is resolved either by typed id or
' through the frmSceltaDati chooser.
Imports MySql.Data.MySqlClient

Public Class frmTabMagazzinoProvenienza
    ''' <summary>
    ''' Id of the record to load on the next activation; zero means nothing to load, and it is reset
    ''' to zero once loaded.
    ''' </summary>
    Public m_ID_Select As Long = 0
    ''' <summary>
    ''' Written to the id_mag column on every save; this form never sets it.
    ''' </summary>
    Public m_IDMAG As Long
    ''' <summary>
    ''' m_Descrizione and m_Specifica are printed as text lines on the label; they are never saved
    ''' to the table.
    ''' </summary>
    Public m_Descrizione As String = String.Empty
    Public m_Specifica As String = String.Empty
    ''' <summary>
    ''' Loads the requested record only once, so later activations (returning from a dialog, for
    ''' example) do not reload it over unsaved edits.
    ''' </summary>
    Private Sub frmTabMagazzinoProvenienza_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            '-- Visualizzo la finestra
            Compila()
            m_ID_Select = 0
        End If
        txtBarcode.Select()
    End Sub

    ''' <summary>
    ''' F2 saves from anywhere on the form, the same as the Save button.
    ''' </summary>
    Private Sub frmTabMagazzinoProvenienza_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Then Salva()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control like Tab, and is marked handled so it does not reach
    ''' the focused control.
    ''' </summary>
    Private Sub frmTabMagazzinoProvenienza_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub btnNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        Pulisci()
    End Sub

    ''' <summary>
    ''' Resets every field to empty for a new record; because txtId_sys ends up empty, the next
    ''' Salva inserts instead of updating.
    ''' </summary>
    Private Sub Pulisci()
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtBarcode.Text = String.Empty

        txtFornitore.Text = String.Empty
        txtFornitoreDescrizione.Text = String.Empty
        cmbProdInCL.Text = String.Empty
        dtDataRicezione.Text = String.Empty
        txtNrm.Text = String.Empty
        txtDDT.Text = String.Empty
        txtNKit.Text = String.Empty

        txtProgramma.Text = String.Empty
        txtLottoBase.Text = String.Empty
        dtScadenzaBase.Text = String.Empty
        dtScadenzaBaseNew.Text = String.Empty
        txtLottoCatalyst.Text = String.Empty
        dtScadenzaCatalyst.Text = String.Empty
        dtScadenzaCatalystNew.Text = String.Empty
        txtLottoComp.Text = String.Empty
        dtScadenzaComp.Text = String.Empty
        dtScadenzaCompNew.Text = String.Empty

        txtBarcode.Focus()
    End Sub

    Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub

    ''' <summary>
    ''' Builds the full column list on clsSqlDB, then inserts when there is no id or updates the row
    ''' with that Id_sys; on success the form closes, on a database error it stays open with the
    ''' data kept.
    ''' </summary>
    Private Sub Salva()
        Dim Sql As New clsSqlDB

        '-- Verifiche preliminari
        If txtFornitore.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Fornitore' è vuoto.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MsgBoxStyle), Nothing)
            Exit Sub
        End If

        '-- Imposto parametri di connessione 
        Sql.MySqlConnection = mdlDatabase.connDB
        Sql.sqlTable = "magazzino_provenienza"
        Sql.sqlSetField("id_mag", m_IDMAG, clsSqlDB.sqlTipoDati.Numerico)
        ' The combo's position, not its text, is stored; Compila restores it the same way, so the
        ' item order must not change.
        Sql.sqlSetField("pcl", cmbProdInCL.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        Sql.sqlSetField("id_for", txtFornitore.Text, clsSqlDB.sqlTipoDati.Numerico)
        Sql.sqlSetField("nrm", txtNrm.Text, clsSqlDB.sqlTipoDati.Testo)
        Sql.sqlSetField("data", dtDataRicezione.Text, clsSqlDB.sqlTipoDati.Testo)
        Sql.sqlSetField("ddt", txtDDT.Text, clsSqlDB.sqlTipoDati.Testo)
        Sql.sqlSetField("Kit", txtNKit.Text, clsSqlDB.sqlTipoDati.Numerico)
        Sql.sqlSetField("programma", txtProgramma.Text, clsSqlDB.sqlTipoDati.Testo)
        Sql.sqlSetField("lotto_base", txtLottoBase.Text, clsSqlDB.sqlTipoDati.Testo)
        Sql.sqlSetField("scadenza_base", dtScadenzaBase.Text, clsSqlDB.sqlTipoDati.Testo)
        ' For the three "new" expiry dates, the literal string "NULL" with the DataOra type is
        ' passed instead of an empty text; the original expiry fields are always sent as text.
        If dtScadenzaBaseNew.Text <> String.Empty Then
            Sql.sqlSetField("scadenza_base_new", dtScadenzaBaseNew.Text, clsSqlDB.sqlTipoDati.DataOra)
        Else
            Sql.sqlSetField("scadenza_base_new", "NULL", clsSqlDB.sqlTipoDati.DataOra)
        End If
        Sql.sqlSetField("lotto_cat", txtLottoCatalyst.Text, clsSqlDB.sqlTipoDati.Testo)
        Sql.sqlSetField("scadenza_cat", dtScadenzaCatalyst.Text, clsSqlDB.sqlTipoDati.Testo)
        If dtScadenzaCatalystNew.Text <> String.Empty Then
            Sql.sqlSetField("scadenza_cat_new", dtScadenzaCatalystNew.Text, clsSqlDB.sqlTipoDati.DataOra)
        Else
            Sql.sqlSetField("scadenza_cat_new", "NULL", clsSqlDB.sqlTipoDati.DataOra)
        End If
        Sql.sqlSetField("lotto_comp", txtLottoComp.Text, clsSqlDB.sqlTipoDati.Testo)
        Sql.sqlSetField("scadenza_comp", dtScadenzaComp.Text, clsSqlDB.sqlTipoDati.Testo)
        If dtScadenzaCompNew.Text <> String.Empty Then
            Sql.sqlSetField("scadenza_comp_new", dtScadenzaCompNew.Text, clsSqlDB.sqlTipoDati.DataOra)
        Else
            Sql.sqlSetField("scadenza_comp_new", "NULL", clsSqlDB.sqlTipoDati.DataOra)
        End If
        ' Every save writes flag "A".
        Sql.sqlSetField("flag", "A", clsSqlDB.sqlTipoDati.Testo)

        '-- Inserimento o Modifica
        If txtId_sys.Text = Nothing Then
            Sql.sqlInsert()
        Else
            ' Id_sys is taken from the form, so whatever record Compila loaded is the one
            ' overwritten.
            Sql.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            Sql.sqlUpdate()
        End If

        '-- Controllo errori
        If Sql.sqlErrorNumber <> 0 Then
            ' Exits before the id and barcode are rewritten, so the form still reflects what the
            ' user typed.
            MsgBox(Sql.sqlErrorDescription, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), Nothing)
            Exit Sub
        End If

        '-- Compilazione campi con dati memorizzati
        txtId_sys.Text = Sql.sqlID
        ' The code and barcode come from the id in sqlID; for example id 42 gives barcode
        ' "VER000042".
        txtCodice.Text = CStr(Sql.sqlID)
        txtBarcode.Text = "VER" & Format(CInt(txtCodice.Text), "000000")

        '-- Salvataggio avvenuto con successo
        If MsgBox("Salvataggio effettuato con successo. Stampare il barcode?", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, MsgBoxStyle), Nothing) = MsgBoxResult.Yes Then StampaBarcode(CInt(Val(txtNKit.Text)))

        '-- Chisura Form
        Sql = Nothing
        ' Closing happens after any printing, which reads txtBarcode and txtNKit while the form is
        ' still open.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends one label job per copy to spCOM, opening and closing the port each time; runtime
    ''' errors do not stop the loop and are reported only once at the end through Err.
    ''' </summary>
    Private Sub StampaBarcode(ByVal nVolte As Integer)
        Dim stBarcode As String = String.Empty
        Dim nCopy As Long = 0
        On Error Resume Next

        '-- Controllo sulla presenza del Barcode
        If txtBarcode.Text = String.Empty Then
            MsgBox("Attenzione, barcode non valido.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MsgBoxStyle), Nothing)
            Exit Sub
        End If

        '-- Stampa barcode
        If nVolte = 0 Then nVolte = 2 Else nVolte = nVolte * 2
        ' The number of labels is twice the kit count, with two as the minimum when the count is
        ' zero: 3 kits give 6 labels, and a non-numeric count (Val gives 0) gives 2.
        For nCopy = 1 To nVolte
            stBarcode = txtBarcode.Text
            ' The port is opened and closed inside the loop; if Open fails, the writes also fail
            ' and the error shows only after all iterations.
            spCOM.Open()
            spCOM.Write(Chr(10))
            spCOM.Write("N" & vbLf)
            spCOM.Write("FK" & Chr(34) & "MX52DR5S" & Chr(34) & vbLf)
            spCOM.Write("FS" & Chr(34) & "MX52DR5S" & Chr(34) & vbLf)
            spCOM.Write("Q240,24+0" & vbLf)
            spCOM.Write("R0,0" & vbLf)
            spCOM.Write("S3" & vbLf)
            spCOM.Write("D8" & vbLf)
            spCOM.Write("ZT" & vbLf)
            spCOM.Write("OD" & vbLf)
            spCOM.Write("LO599,8,182,1" & vbLf)
            spCOM.Write("LO599,26,182,1" & vbLf)
            spCOM.Write("LO599,9,3,17" & vbLf)
            spCOM.Write("LO778,9,3,17" & vbLf)
            spCOM.Write("A601,10,0,2,1,1,N," & Chr(34) & "BelraLio S.R.L." & Chr(34) & vbLf)
            spCOM.Write("A536,35,0,2,1,1,N," & Chr(34) & "Verniciatura" & Chr(34) & vbLf)
            ' The text lines and the barcode data are placed between double quotes (Chr(34)), so a
            ' quote inside m_Descrizione or m_Specifica would end the field early.
            spCOM.Write("A536,55,0,2,1,1,N," & Chr(34) & m_Descrizione & Chr(34) & vbLf)
            spCOM.Write("A536,73,0,2,1,1,N," & Chr(34) & m_Specifica & Chr(34) & vbLf)
            spCOM.Write("A530,96,0,1,1,1,N," & Chr(34) & Chr(34) & vbLf)
            spCOM.Write("B532,116,0,3,2,4,79,B," & Chr(34) & stBarcode & Chr(34) & vbLf)
            spCOM.Write("FE" & vbLf)
            spCOM.Write("FR" & Chr(34) & "MX52DR5S" & Chr(34) & vbLf)
            spCOM.Write("?" & vbLf)
            spCOM.Write("P1,1" & vbLf)
            spCOM.Close()
            ' The half-second pause between copies gives the printer time before the port is
            ' reopened.
            System.Threading.Thread.Sleep(500)
        Next
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Err keeps only the latest error, so with several failures just one message is shown.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Errore Stampa Barcode")
    End Sub

    ''' <summary>
    ''' Reads the row whose Id_sys equals Val of txtId_sys and copies each column into its control;
    ''' when no row matches, the form is left as it was.
    ''' </summary>
    Public Sub Compila()
        Dim sqlComm As New MySqlCommand
        Dim MyReader As MySqlDataReader

        ' With Resume Next, a failing column conversion in the fill-in section skips only that
        ' field and the rest keep loading; ExecuteReader errors are caught explicitly below.
        On Error Resume Next

        '-- Preparo il modulo
        sqlComm.Connection = mdlDatabase.connDB
        sqlComm.CommandText = "SELECT * FROM magazzino_provenienza WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
        MyReader = sqlComm.ExecuteReader()
        If Err.Number <> 0 Then
            MsgBox(Err.Description, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), Nothing)
            sqlComm.Dispose()
            Exit Sub
        End If
        ' The form is cleared only when a row exists, so fields left over from a previous record
        ' cannot mix with the new one.
        If MyReader.Read = True Then
            '-- Compilo il form
            btnNuovo_ItemClick(Nothing, Nothing)
            txtId_sys.Text = MyReader("Id_sys").ToString
            txtCodice.Text = MyReader("Id_sys").ToString
            txtBarcode.Text = "VER" & Format(CInt(txtCodice.Text), "000000")

            ' Supplier id goes into both Tag and Text, and the name is fetched from Fornitori by
            ' id into the description box; an id of zero leaves the supplier fields empty.
            If MyReader("id_for") > 0 Then
                txtFornitore.Tag = MyReader("id_for").ToString
                txtFornitore.Text = MyReader("id_for").ToString
                mdlDatabase.getRecord("Fornitori", "id_sys", txtFornitore.Tag, "Ragione", txtFornitoreDescrizione.Text)
            End If

            cmbProdInCL.SelectedIndex = MyReader("pcl")
            dtDataRicezione.Text = MyReader("data")
            txtNrm.Text = MyReader("nrm")
            txtDDT.Text = MyReader("ddt")
            txtNKit.Text = MyReader("kit")

            txtProgramma.Text = MyReader("programma")
            txtLottoBase.Text = MyReader("lotto_base")
            dtScadenzaBase.Text = MyReader("scadenza_base")
            dtScadenzaBaseNew.Text = MyReader("scadenza_base_new")
            txtLottoCatalyst.Text = MyReader("lotto_cat")
            dtScadenzaCatalyst.Text = MyReader("scadenza_cat")
            dtScadenzaCatalystNew.Text = MyReader("scadenza_cat_new")
            txtLottoComp.Text = MyReader("lotto_comp")
            dtScadenzaComp.Text = MyReader("scadenza_comp")
            dtScadenzaCompNew.Text = MyReader("scadenza_comp_new")

            ' Only a parseable date earlier than today turns red; later dates keep the color they
            ' already had.
            If IsDate(dtScadenzaBaseNew.Text) Then
                If CDate(dtScadenzaBaseNew.Text) < Today Then dtScadenzaBaseNew.ForeColor = Color.Red
            End If

            If IsDate(dtScadenzaCatalystNew.Text) Then
                If CDate(dtScadenzaCatalystNew.Text) < Today Then dtScadenzaCatalystNew.ForeColor = Color.Red
            End If

            If IsDate(dtScadenzaCompNew.Text) Then
                If CDate(dtScadenzaCompNew.Text) < Today Then dtScadenzaCompNew.ForeColor = Color.Red
            End If

        End If
        txtBarcode.Focus()

        '-- Chiudo la connessione con il database
        MyReader.Close()
        sqlComm.Dispose()
    End Sub

    Private Sub btnElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' Only when recordDeactivate reports success is the form cleared for a new record;
        ' otherwise the record stays on screen.
        If mdlDatabase.recordDeactivate(mdlDatabase.connDB, "magazzino_provenienza", "id_sys", txtId_sys.Text, True) = True Then btnNuovo_ItemClick(Nothing, Nothing)
    End Sub

    Private Sub btnFornitoreRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFornitoreRicerca.Click
        SceltaFornitore()
    End Sub

    ''' <summary>
    ''' Opens the supplier chooser in "FOR" mode filtered on Ragione; any result other than OK
    ''' clears the supplier, so cancelling also removes a previous choice.
    ''' </summary>
    Private Sub SceltaFornitore()
        Dim drSceltaRecord As DataRow = Nothing

        '-- Scelta del record
        frmSceltaDati.m_TipoRicerca = "FOR"
        frmSceltaDati.m_FilterColumnName = "Ragione"
        If frmSceltaDati.ShowDialog = Windows.Forms.DialogResult.OK Then
            drSceltaRecord = frmSceltaDati.m_DataRowSelect
            ' Tag stores the confirmed supplier id, set together with Text.
            txtFornitore.Tag = drSceltaRecord("Id_sys").ToString
            txtFornitore.Text = drSceltaRecord("Id_sys").ToString
            txtFornitoreDescrizione.Text = drSceltaRecord("Ragione").ToString
        Else
            ' Cancel also clears Tag, so no earlier supplier id is kept.
            txtFornitore.Tag = String.Empty
            txtFornitore.Text = String.Empty
            txtFornitoreDescrizione.Text = String.Empty
        End If

        '-- Rilascio risorse
        frmSceltaDati.Dispose()
    End Sub

    ''' <summary>
    ''' Runs only after the user edited the field: a numeric id found in Fornitori is accepted and
    ''' stored in Tag, while anything else non-empty opens the chooser.
    ''' </summary>
    Private Sub txtFornitore_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFornitore.Leave
        If txtFornitore.IsModified = True Then
            If txtFornitore.Text <> String.Empty Then
                If IsNumeric(txtFornitore.Text) = True Then
                    If mdlDatabase.getRecord("Fornitori", "id_sys", txtFornitore.Text, "Ragione", txtFornitoreDescrizione.Text) = True Then
                        txtFornitore.Tag = txtFornitore.Text
                        Exit Sub
                    End If
                End If
                ' Reached both for non-numeric text and for an id that getRecord did not find.
                SceltaFornitore()
            Else
                ' Emptying the field clears the id, Tag and name together.
                txtFornitore.Tag = String.Empty
                txtFornitore.Text = String.Empty
                txtFornitoreDescrizione.Text = String.Empty
            End If
        End If
    End Sub

    Private Sub btnStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        ' Reprints with the current kit count, using the same doubling rule as the print after
        ' saving.
        StampaBarcode(CInt(Val(txtNKit.Text)))
    End Sub
    ''' <summary>
    ''' Recolors on every change: a past date turns red, any other valid date gets the normal dark
    ''' text color, and text that is not a date leaves the color unchanged.
    ''' </summary>
    Private Sub dtScadenzaBaseNew_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtScadenzaBaseNew.EditValueChanged
        If IsDate(dtScadenzaBaseNew.Text) Then
            If CDate(dtScadenzaBaseNew.Text) < Today Then
                dtScadenzaBaseNew.ForeColor = Color.Red
            Else
                dtScadenzaBaseNew.ForeColor = Color.FromArgb(32, 31, 53)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same coloring rule as for the base expiry date, applied to the catalyst expiry.
    ''' </summary>
    Private Sub dtScadenzaCatalystNew_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtScadenzaCatalystNew.EditValueChanged
        If IsDate(dtScadenzaCatalystNew.Text) Then
            If CDate(dtScadenzaCatalystNew.Text) < Today Then
                dtScadenzaCatalystNew.ForeColor = Color.Red
            Else
                dtScadenzaCatalystNew.ForeColor = Color.FromArgb(32, 31, 53)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same coloring rule, applied to the comp expiry date.
    ''' </summary>
    Private Sub dtScadenzaCompNew_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtScadenzaCompNew.EditValueChanged
        If IsDate(dtScadenzaCompNew.Text) Then
            If CDate(dtScadenzaCompNew.Text) < Today Then
                dtScadenzaCompNew.ForeColor = Color.Red
            Else
                dtScadenzaCompNew.ForeColor = Color.FromArgb(32, 31, 53)
            End If
        End If
    End Sub
End Class
