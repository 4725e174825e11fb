' Saves and reloads an invoice on this form: Salva checks the header fields, the grid lines
' (ControllaValoriGrid) and the e-invoicing data (checkSDIFattura), assigns a number if needed,
' then inserts or updates the Fatture row. After a successful header save it writes each grid line
' through SalvaLegami, copies the customer's tax and delivery data back with AggiornaCliente, and
' calls CreaFattura. Compila does the reverse, reading one Fatture row into the controls and then
' filling the customer and DDT parts. txtId_sys is the shared key: empty means a new invoice, and
' it must hold the header id before SalvaLegami runs, because every line is stored with it as
' id_fat.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid

Partial Public Class frmClientiFatture
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub Salva()
        Dim cn As New clsSqlDB
        Dim db As New clsSqlDB
        Dim strNumeroFattura As String = String.Empty
        Dim strCodiceCliente As String = String.Empty
        Dim objFatturaPA As New clsFatturaPA

        ' Commits any cell still being edited in the grid, so the row count and cell values
        ' checked below are the ones the user typed.
        Me.devGridListaDDTView.CloseEditor()
        Me.devGridListaDDTView.UpdateCurrentRow()

        If Me.txtCliente.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Cliente' è vuoto.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.txtPagamento.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Pagamento' è vuoto.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.txtIva.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Iva' è vuoto.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Me.devGridListaDDTView.RowCount = 0 Then
            MsgBox("Attenzione, non ci sono DDT selezionati.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The date check applies only to new invoices (empty id); an existing invoice is saved
        ' with whatever date it has.
        If Me.txtId_sys.Text = String.Empty And getDataFatturaOK(Me.txtData.Text) = False Then
            MsgBox("Attenzione, controllare la data della Fattura!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If ControllaValoriGrid() = False Then Exit Sub
        If checkSDIFattura() = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim dtCliente As DataTable = getDataTable("Clienti", "SELECT *, Clienti.località AS Citta FROM Clienti WHERE id_sys='" & Val(Me.txtCliente.Tag) & "'")
        If dtCliente.Rows.Count > 0 Then
            ' Customers with TipoFattura = 1 take their number from the split-payment sequence;
            ' all others take it from the ordinary yearly sequence of the fatture table.
            If Val(dtCliente.Rows(0)("TipoFattura")) = 1 Then
                ' In VB a string compared with Nothing is also equal when it is "", so a number is
                ' drawn only when the field is blank; re-saving keeps the existing number.
                If Me.txtNumero.Text = Nothing Then
                    Me.txtNumero.Text = getProgressivoTabellaSplitPayment(Me.txtAnno.Text, "fatture", "1", "numero")
                End If
            Else
                If Me.txtNumero.Text = Nothing Then
                    Me.txtNumero.Text = getProgressivoTabella(Me.txtAnno.Text, "fatture", "numero")
                End If
            End If
        End If

        cn.MySqlConnection = connDB
        cn.sqlTable = "Fatture"

        cn.sqlSetField("Anno", Me.txtAnno.Text, clsSqlDB.sqlTipoDati.Numerico)
        cn.sqlSetField("Numero", Me.txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
        cn.sqlSetField("Data", Me.txtData.Text, clsSqlDB.sqlTipoDati.DataOra)

        cn.sqlSetField("id_cli", Me.txtCliente.Tag, clsSqlDB.sqlTipoDati.Numerico)
        cn.sqlSetField("id_pag", Me.txtPagamento.Tag, clsSqlDB.sqlTipoDati.Numerico)
        cn.sqlSetField("id_iva", Me.txtIva.Tag, clsSqlDB.sqlTipoDati.Numerico)
        cn.sqlSetField("id_dic", Me.txtDicitura.Tag, clsSqlDB.sqlTipoDati.Numerico)

        cn.sqlSetField("spese_incasso", Me.txtSpeseIncasso.Text, clsSqlDB.sqlTipoDati.Numerico)
        cn.sqlSetField("spese_trasporto", Me.txtSpeseTrasporto.Text, clsSqlDB.sqlTipoDati.Numerico)
        cn.sqlSetField("spese_imposta", 0, clsSqlDB.sqlTipoDati.Numerico)
        cn.sqlSetField("bolli", Me.txtBolli.Text, clsSqlDB.sqlTipoDati.Numerico)

        cn.sqlSetField("imponibile", Me.txtTotaleImponibile.Text, clsSqlDB.sqlTipoDati.Numerico)
        cn.sqlSetField("imposta", Me.txtTotaleImposta.Text, clsSqlDB.sqlTipoDati.Numerico)

        cn.sqlSetField("Cig", Me.txtCig.Text, clsSqlDB.sqlTipoDati.Testo)
        cn.sqlSetField("Cup", Me.txtCup.Text, clsSqlDB.sqlTipoDati.Testo)
        cn.sqlSetField("Note", Me.txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
        ' The combo's position is stored, not its text; Compila restores it by SelectedIndex from
        ' the same column.
        cn.sqlSetField("Invio", Me.cmbSincronizzazioneSdi.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        cn.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)
        cn.sqlSetField("valuta", Me.cmbValuta.EditValue, clsSqlDB.sqlTipoDati.Testo)
        ' Dots are turned into commas before CDec, e.g. "1.0850" is converted as "1,0850".
        cn.sqlSetField("tasso_cambio", CDec(Me.txtTassoCambio.Text.Replace(".", ",")), clsSqlDB.sqlTipoDati.Numerico)

        If Val(dtCliente.Rows(0)("TipoFattura")) = 1 Then
            cn.sqlSetField("split_payment", 1, clsSqlDB.sqlTipoDati.Numerico)
        Else
            cn.sqlSetField("split_payment", 0, clsSqlDB.sqlTipoDati.Numerico)
        End If

        ' No id means a new invoice, so the row is inserted; otherwise the row with that id is
        ' updated.
        If Me.txtId_sys.Text = Nothing Then
            cn.sqlInsert()
        Else
            cn.sqlSetWhere("Id_sys", Me.txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            cn.sqlUpdate()
        End If

        If cn.sqlErrorNumber <> 0 Then
            MsgBox(cn.sqlErrorDescription, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
        Else

            ' The id returned by sqlID becomes the form's key, so a later Salva on the same form
            ' takes the update branch.
            Me.txtId_sys.Text = cn.sqlID
            Me.txtCodice.Text = cn.sqlID

            cn = Nothing

            ' If a line fails, the header row stays saved, but the customer update, CreaFattura
            ' and the print prompt are skipped.
            If SalvaLegami() = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            AggiornaCliente()

            objFatturaPA.CreaFattura(Me.txtId_sys.Text, Me.txtCup.Text, Me.txtCig.Text, True, False, False)

            If MsgBox("Fattura " & Me.txtNumero.Text & " del " & Me.txtData.Text & " salvata con successo." & vbCrLf & vbCrLf & "Vuoi stampare la fattura?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnStampa_ItemClick(Nothing, Nothing)
            End If

            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Writes the recipient code, PEC, tax code, VAT number and country code shown on the form back
    ''' to the customer row identified by txtCliente.Tag.
    ''' </summary>
    Private Sub AggiornaCliente()
        Dim db As New clsSqlDB


        db.MySqlConnection = connDB
        db.sqlTable = "Clienti"

        db.sqlSetField("CodiceDestinatario", Me.txtCodiceDestinatario.Text, clsSqlDB.sqlTipoDati.Testo)
        db.sqlSetField("Pec", Me.txtPec.Text, clsSqlDB.sqlTipoDati.Testo)
        db.sqlSetField("cFiscale", Me.txtCodiceFiscale.Text, clsSqlDB.sqlTipoDati.Testo)
        db.sqlSetField("piva", Me.txtPartitaIva.Text.ToString, clsSqlDB.sqlTipoDati.Testo)
        db.sqlSetField("CodiceNazione", Me.txtCodiceNazione.Text.ToString, clsSqlDB.sqlTipoDati.Testo)

        db.sqlSetWhere("id_sys", Me.txtCliente.Tag, clsSqlDB.sqlTipoDati.Numerico)
        db.sqlUpdate()

    End Sub

    ''' <summary>
    ''' Returns False at the first failed check after showing its message; only when every check
    ''' passes does it return True.
    ''' </summary>
    Private Function checkSDIFattura() As Boolean

        Dim boolSDIOK As Boolean = True
        Dim objFael As New clsFatturaPA
        ' Fails only when neither identifier has the right length: an 11-character VAT number with
        ' an empty tax code passes, as does a 16-character tax code with no VAT number.
        If (Me.txtPartitaIva.Text = String.Empty Or Me.txtPartitaIva.Text.Length <> 11) And (Me.txtCodiceFiscale.Text = String.Empty Or Me.txtCodiceFiscale.Text.Length <> 16) Then
            MsgBox("Attenzione, inserire un Codice Fiscale o una Partita Iva validi!.", MsgBoxStyle.Exclamation)
            checkSDIFattura = False
            Exit Function
        End If
        ' The recipient code must be exactly 6 or 7 characters; an empty code fails.
        If Me.txtCodiceDestinatario.Text.Length <> 7 And Me.txtCodiceDestinatario.Text.Length <> 6 Then
            MsgBox("Attenzione, formato codice destinatario non valido!.", MsgBoxStyle.Exclamation)
            checkSDIFattura = False
            Exit Function
        End If
        ' PEC is optional: its format is checked only when something has been typed.
        If Me.txtPec.Text <> String.Empty Then
            If IsValidEmailFormat(Me.txtPec.Text) = False Then
                MsgBox("Attenzione, formato Pec non valido!.", MsgBoxStyle.Exclamation)
                checkSDIFattura = False
                Exit Function
            End If
        End If
        ' CIG (10 characters) and CUP (15 characters) are required only while their fields are
        ' enabled.
        If Me.txtCig.Enabled = True Then
            If Me.txtCig.Text.Length <> 10 Then
                MsgBox("Attenzione, inserire un CIG valido per Fattura PA!.", MsgBoxStyle.Exclamation)
                checkSDIFattura = False
                Exit Function
            End If
        End If
        If Me.txtCup.Enabled = True Then
            If Me.txtCup.Text.Length <> 15 Then
                MsgBox("Attenzione, inserire un CUP valido per Fattura PA!.", MsgBoxStyle.Exclamation)
                checkSDIFattura = False
                Exit Function
            End If
        End If
        If objFael.ControllaAnagraficaCliente(Me.txtCliente.Tag.ToString()) = False Then
            MsgBox("Attenzione, dati anagrafici del cliente mancanti!", MsgBoxStyle.OkOnly)
            checkSDIFattura = False
            Exit Function
        End If

        checkSDIFattura = boolSDIOK

    End Function
    ''' <summary>
    ''' Scans the grid for the first line with a zero price or zero quantity; if one is found it
    ''' warns, moves focus to that line and returns False.
    ''' </summary>
    Private Function ControllaValoriGrid() As Boolean


        Dim boolRitornoOK As Boolean = True
        Dim ARowSelected As Long = 0


        ' A runtime error here, such as a cell CDec cannot convert, is not raised; execution
        ' carries on with the next statement.
        On Error Resume Next

        With devGridListaDDTView
            For i = 0 To .RowCount - 1
                ' Stops at the first bad line. With prices 5, 0, 3 the loop stops at i = 1 and
                ' that row gets focus.
                If CDec(.GetRowCellValue(i, "Prezzo")) = 0 Or CDec(.GetRowCellValue(i, "Quantità")) = 0 Then
                    boolRitornoOK = False
                    ARowSelected = i
                    Exit For
                End If
            Next
        End With


        If boolRitornoOK = False Then
            MsgBox("Attenzione, controllare i prezzi e le quantità  delle righe selezionate!", MsgBoxStyle.Exclamation)
            devGridListaDDTView.Focus()
            devGridListaDDTView.FocusedRowHandle = ARowSelected
        End If

        Return boolRitornoOK

    End Function
    ''' <summary>
    ''' Saves each grid row as a fatture_item line of the invoice in txtId_sys, then links its DDT
    ''' to the invoice. It returns False on the first database error or unexpected exception, and
    ''' True after all rows.
    ''' </summary>
    Private Function SalvaLegami() As Boolean

        Dim i As Integer = 0
        Dim db As New clsSqlDB
        Dim strIdSysFatturaItem As String = String.Empty

        ' A failing call stops the lines with its message and returns False (ErrLegami).
        On Error GoTo ErrLegami

        ' Pending grid edits are committed first so every row is read with its final values.
        Me.devGridListaDDTView.CloseEditor()
        Me.devGridListaDDTView.UpdateCurrentRow()

        For i = 0 To Me.devGridListaDDTView.RowCount - 1
            ' A fresh instance per row, so each insert or update starts with only this row's
            ' fields set.
            db = New clsSqlDB
            ' Val gives 0 for a line not yet stored, which sends it to the insert branch below;
            ' any other value updates that fatture_item row.
            strIdSysFatturaItem = Val(devGridListaDDTView().GetRowCellValue(i, "id_sys").ToString)


            db.MySqlConnection = connDB
            db.sqlTable = "fatture_item"

            db.sqlSetField("id_fat", Me.txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            db.sqlSetField("id_ddt", devGridListaDDTView().GetRowCellValue(i, "id_ddt").ToString, clsSqlDB.sqlTipoDati.Testo)
            db.sqlSetField("prezzo", devGridListaDDTView().GetRowCellValue(i, "Prezzo").ToString, clsSqlDB.sqlTipoDati.Numerico)
            db.sqlSetField("id_iva", devGridListaDDTView().GetRowCellValue(i, "id_iva").ToString, clsSqlDB.sqlTipoDati.Numerico)
            db.sqlSetField("pn_codice", devGridListaDDTView().GetRowCellValue(i, "CodicePN").ToString, clsSqlDB.sqlTipoDati.Testo)
            db.sqlSetField("pn_descrizione", devGridListaDDTView().GetRowCellValue(i, "DescrizionePN").ToString, clsSqlDB.sqlTipoDati.Testo)
            db.sqlSetField("pn_qnt", devGridListaDDTView().GetRowCellValue(i, "Quantità").ToString, clsSqlDB.sqlTipoDati.Numerico)
            db.sqlSetField("note", devGridListaDDTView().GetRowCellValue(i, "Note").ToString, clsSqlDB.sqlTipoDati.Testo)

            If strIdSysFatturaItem = 0 Then
                db.sqlInsert()
            Else
                db.sqlSetWhere("id_sys", strIdSysFatturaItem, clsSqlDB.sqlTipoDati.Numerico)
                db.sqlUpdate()
            End If

            ' The value from sqlID is written into the row's id_sys, so on the next save a
            ' non-zero id takes the update branch.
            devGridListaDDTView().SetRowCellValue(i, "id_sys", db.sqlID)
            devGridListaDDTView().UpdateCurrentRow()
            devGridListaDDTView().RefreshData()


            If db.sqlErrorNumber <> 0 Then
                MsgBox(db.sqlErrorDescription, MsgBoxStyle.Critical)
                Return False
            End If

            'Aggiorno la fattura della bolla
            updateDDTFattura(Me.txtId_sys.Text, devGridListaDDTView().GetRowCellValue(i, "id_ddt"))

        Next

        Return True

ErrLegami:
        ' A null cell that cannot be converted is left out of its line, as before.
        If TypeOf Err.GetException() Is InvalidCastException Then Resume Next
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Return False
    End Function

    ''' <summary>
    ''' Loads the invoice whose id is in txtId_sys into the form, then fills the customer and DDT
    ''' sections.
    ''' </summary>
    Public Sub Compila()

        Dim cn As New MySqlConnection
        Dim cmd As New MySqlCommand
        Dim rd As MySqlDataReader = Nothing

        Dim strSql As String = String.Empty


        ' Opens a connection of its own from m_ConnectionString; it is closed in the Finally
        ' block.
        cn.ConnectionString = m_ConnectionString
        Try
        cn.Open()

        cmd.Connection = cn
        ' Val turns an empty or non-numeric id into 0.
        cmd.CommandText = "SELECT * FROM Fatture " _
                          & " WHERE Id_sys='" & Val(Me.txtId_sys.Text) & "'"

        rd = cmd.ExecuteReader

        ' If no row matches, the controls are not cleared and keep their values, but
        ' CompilaCliente and CompilaDDT below still run.
        If rd.Read Then
            PulisciForm()
            Me.txtId_sys.Text = rd("Id_sys").ToString
            Me.txtCodice.Text = rd("Id_sys").ToString
            Me.txtAnno.Text = rd("Anno").ToString
            Me.txtNumero.Text = rd("Numero").ToString
            Me.txtData.Text = FormatDateTime(CDate(rd("Data").ToString), DateFormat.ShortDate)

            Me.txtCliente.Tag = rd("id_cli").ToString
            Me.txtCliente.Text = rd("id_cli").ToString
            getRecord("Clienti", "id_sys", Me.txtCliente.Tag, "Ragione", Me.txtClienteDescrizione.Text)
            Me.txtPagamento.Tag = rd("id_pag").ToString
            Me.txtPagamento.Text = rd("id_pag").ToString
            getRecord("tipo_pagamento", "id_sys", Me.txtPagamento.Tag, "Descrizione", Me.txtPagamentoDescrizione.Text)
            Me.txtIva.Tag = rd("id_iva").ToString
            Me.txtIva.Text = rd("id_iva").ToString
            getIva(rd("id_iva").ToString, Me.txtIvaDescrizione.Text, Me.txtIvaAliquota.Text)

            Me.txtDicitura.Tag = rd("id_dic").ToString
            Me.txtDicitura.Text = rd("id_dic").ToString
            getRecord("diciture", "id_sys", Me.txtDicitura.Tag, "Descrizione", Me.txtDicituraDescrizione.Text)

            Me.txtSpeseIncasso.Text = FormatNumber(CDec(rd("spese_incasso").ToString), 2)
            Me.txtSpeseTrasporto.Text = FormatNumber(CDec(rd("spese_trasporto").ToString), 2)
            Me.txtBolli.Text = FormatNumber(CDec(rd("bolli").ToString), 2)

            Me.txtTotaleImponibile.Text = FormatCurrency(CDec(rd("imponibile").ToString), 2)
            Me.txtTotaleImposta.Text = FormatCurrency(CDec(rd("imposta").ToString), 2)
            ' Total is taxable amount + tax + stamp duty, e.g. 100 + 22 + 2 = 124; collection and
            ' transport charges are not added here.
            Me.txtTotale.Text = FormatCurrency(CDec(Me.txtTotaleImponibile.Text) + CDec(Me.txtTotaleImposta.Text) + CDec(Me.txtBolli.Text), 2)

            Me.txtCig.Text = rd("Cig").ToString
            Me.txtCup.Text = rd("Cup").ToString
            Me.txtNote.Text = rd("Note").ToString

            Me.cmbSincronizzazioneSdi.SelectedIndex = Val(rd("Invio").ToString())


            ' The flag is only ever set here, never cleared, when the row has an sdi_uuid.
            If rd("sdi_uuid").ToString() <> String.Empty Then
                BoolSincronizzata = True
            End If

            Me.cmbValuta.EditValue = rd("valuta").ToString()

            ' Index 0 is handled as the default currency: the rate is forced to 0 and locked. Any
            ' other currency loads its stored rate and unlocks the field.
            If Me.cmbValuta.SelectedIndex > 0 Then
                Me.txtTassoCambio.Text = CDec(rd("tasso_cambio").ToString())
                Me.txtTassoCambio.Enabled = True
            Else
                Me.cmbValuta.SelectedIndex = 0
                Me.txtTassoCambio.Text = 0
                Me.txtTassoCambio.Enabled = False
            End If

        End If

        Finally
            ' Reader, command and connection are released even if a read or conversion throws;
            ' with no Catch, that exception reaches the caller and the calls below do not run.
            If rd IsNot Nothing Then rd.Close()
            cmd.Dispose()
            cn.Dispose()
        End Try


        CompilaCliente(Me.txtCliente.Tag)
        CompilaDDT()

        Me.txtAnno.Focus()

    End Sub


End Class
