' Handles the toolbar, button and field events of the client acceptance form: duplicating,
' clearing, printing, editing the work cycle, and choosing or saving a part number price. Most
' actions first check txtId_sys, which is empty when no stored acceptance is loaded. Prices go two
' ways. Double-clicking the price field fills it from the partnumber_clienti rows of the current
' client and part number. F12 lets the user pick a price and writes it straight to the
' accettazioni row. Helper routines compute a delivery date that skips Sundays and build the
' normative summary strings from the grid.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.ComponentModel

Partial Public Class frmClientiAccettazioni
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Duplicating clears the stored id, numbering, quantities, part number, order and technical
    ''' details. Fields not reset here, such as the client and the date, carry over into the copy.
    ''' </summary>
    Private Sub btnDuplica_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuplica.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attezione, per duplicare un'accettazione eseguire una selezione.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Vuoi, duplicare l'accettazione selezionata?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        Else
            Text = "Accettazione Cliente"
            '<----- Testata ------>
            txtId_sys.Text = String.Empty
            txtCodice.Text = String.Empty
            txtNumero.Text = String.Empty
            txtQntDDT.Text = String.Empty
            txtQntRicevuta.Text = String.Empty
            txtRifCicloCliente.Text = String.Empty
            txtStato.Text = String.Empty
            '<- --- Dettagli ------>
            txtLavorazione.Text = String.Empty
            txtPartNumber.Text = String.Empty
            ' The part number and order Tags are reset to 0 here, while btnRemoveRifOrdine_Click
            ' sets the order Tag to an empty string.
            txtPartNumber.Tag = 0
            txtPartnumberDescrizione.Text = String.Empty
            cmbGestioneVernice.Text = String.Empty
            txtListino.Text = String.Empty
            txtQntLavorazione.Text = String.Empty
            txtDataConsegna.Text = String.Empty

            txtOrdine.Text = String.Empty
            txtOrdine.Tag = 0
            txtOrdineDescrizione.Text = String.Empty
            txtDataRiferimento.Text = String.Empty
            txtNumeroOrdine.Text = String.Empty
            txtAnnoOrdine.Text = String.Empty
            txtQntOrdine.Text = String.Empty
            txtQntGiaRicevuta.Text = String.Empty
            txtLinea.Text = String.Empty
            '<- --- Schede Tecniche Avanzate ------>
            txtRifCicloCliente.Text = String.Empty
            txtMateriale.Text = String.Empty
            txtDurezza.Text = String.Empty
            cmbRepartoLavorazione.Text = String.Empty
            cmbInfoRitardiLavorazione.EditValue = 0
            lblNotePN.Text = String.Empty
            lblNotePN.ToolTip = String.Empty
            lblNotePN.Visible = False
            ' The normative data structure is rebuilt as the last reset step, before the user is
            ' told the copy is ready.
            CreaStrutturaDatatableNormative()

            MsgBox("Accettazione duplicata con successo, continuare e salvare la nuova Accettazione.", MsgBoxStyle.Information)
            ' Focus goes to the DDT quantity so that leaving it runs txtQntDDT_Validating, which
            ' fills the emptied received and processing quantities.
            txtQntDDT.Focus()
        End If
    End Sub

    Private Sub btnPulisci_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPulisci.ItemClick
        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        Else
            Me.Text = "Accettazione Cliente"
            ' PulisciForm runs before ValoriDefault so the defaults are not wiped by the clearing.
            PulisciForm()
            ValoriDefault()
        End If

    End Sub

    Private Sub cmbRepartoLavorazione_Enter(sender As Object, e As EventArgs) Handles cmbRepartoLavorazione.Enter
        ' Sends F4 on entry so the dropdown list opens as soon as the combo gets focus.
        SendKeys.Send("{F4}")
    End Sub

    Private Sub cmbInfoRitardiLavorazione_Enter(sender As Object, e As EventArgs) Handles cmbInfoRitardiLavorazione.Enter
        SendKeys.Send("{F4}")
    End Sub

    ''' <summary>
    ''' Copies the DDT quantity only into quantities that are still zero. Example: DDT 50 with
    ''' received empty gives received 50, but a received value of 30 is kept. Val reads non-numeric
    ''' text as 0, so such text is overwritten too.
    ''' </summary>
    Private Sub txtQntDDT_Validating(sender As Object, e As CancelEventArgs) Handles txtQntDDT.Validating
        If IsNumeric(txtQntDDT.Text) Then
            If Val(txtQntRicevuta.Text) = 0 Then
                txtQntRicevuta.Text = txtQntDDT.Text
            End If
            If Val(txtQntLavorazione.Text) = 0 Then
                txtQntLavorazione.Text = txtQntDDT.Text
            End If
        End If
    End Sub

    Private Sub btnPartnumberNew_Click(sender As Object, e As EventArgs) Handles btnPartnumberNew.Click
        txtPartNumber.Focus()
        Dim frmGestionePartNumber As New frmPartnumberAnagrafica
        frmMDI.openFormDocument(frmGestionePartNumber, "Gestione Partnumber", "")
    End Sub

    Private Sub btnPortaSopra_Click(sender As Object, e As EventArgs) Handles btnPortaSopra.Click
        gridPortaSopra()
    End Sub

    Private Sub btnPortaSotto_Click(sender As Object, e As EventArgs) Handles btnPortaSotto.Click
        gridPortaSotto()
    End Sub

    Private Sub barPortaSopra_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPortaSopra.ItemClick
        gridPortaSopra()
    End Sub

    Private Sub barPortaSotto_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPortaSotto.ItemClick
        gridPortaSotto()
    End Sub

    ''' <summary>
    ''' Printing needs a saved acceptance, because the stored id drives the reports.
    ''' </summary>
    Private Sub btnStampaBarcode_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaBarcode.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare o salvare l'accettazione.", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            StampaBarcode()
        End If

    End Sub
    Private Sub btnStampaODL_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaODL.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare o salvare l'accettazione.", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            ReportStampaLavorazione(CLng(Val(txtId_sys.Text)), False, False)
        End If
    End Sub

    Private Sub btnStampaODLRidotto_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaODLRidotto.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attenzione, selezionare o salvare l'accettazione.", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
            ' Same report as the full work order, with the second argument True for the reduced
            ' layout.
            ReportStampaLavorazione(CLng(Val(txtId_sys.Text)), True, False)
        End If
    End Sub

    Private Sub txtData_Validated(sender As Object, e As System.EventArgs) Handles txtData.Validated
        If IsDate(txtData.Text) Then
            ' Keeps the year field in step with the acceptance date whenever the date text parses.
            txtAnno.Text = Year(txtData.Text)
        End If
    End Sub

    Private Sub btnRemoveRifOrdine_Click(sender As Object, e As EventArgs) Handles btnRemoveRifOrdine.Click
        If txtOrdine.Text <> String.Empty Then
            txtOrdine.Text = String.Empty
            txtOrdine.Tag = String.Empty
            txtOrdineDescrizione.Text = String.Empty
            MsgBox("Attenzione, confermare l'operazione con il salvatggio del documento.", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Adds the part number's lead time one day at a time, stepping past any Sunday (DayOfWeek 0),
    ''' then moves back one day. Saturdays count as working days. Example: Monday with lead time 3
    ''' steps through Tuesday, Wednesday and Thursday, and returns Wednesday. With a lead time of 0
    ''' the result is the day before the acceptance date.
    ''' </summary>
    Private Function getDataFineLavorazione(ByVal id_par As Long, ByVal sDataAccettazioni As Date) As DateTime
        Dim nLeadTime As Long = 0, nIndex As Long
        Dim sDataConsegna As Date
        sDataConsegna = sDataAccettazioni
        nLeadTime = getPartNumberLeadTime(CStr(id_par))
        If nLeadTime > 0 Then

            For nIndex = 1 To nLeadTime
                sDataConsegna = sDataConsegna.AddDays(1)
                While sDataConsegna.DayOfWeek = 0
                    sDataConsegna = sDataConsegna.AddDays(1)
                End While
            Next
        End If
        sDataConsegna = sDataConsegna.AddDays(-1)
        Return sDataConsegna
    End Function

    Private Sub txtListino_DoubleClick(sender As Object, e As EventArgs) Handles txtListino.DoubleClick

        Dim sqlCmd As New MySqlCommand
        Dim datareader As MySqlDataReader

        ' The price can only be refreshed this way when the status is "F".
        If txtStato.Text = "F" Then
            sqlCmd = New MySqlCommand
            sqlCmd.Connection = connDB
            ' The aggregate has no GROUP BY, so it returns one row: the match count for this
            ' client and part number, plus the columns of one matching row.
            sqlCmd.CommandText = "SELECT COUNT(partnumber_clienti.id_sys) AS nCount, partnumber_clienti.* FROM partnumber_clienti " _
                                & " WHERE id_cli=" & Val(txtCliente.Text) & " AND id_par=" & Val(txtPartNumber.Text)

            datareader = sqlCmd.ExecuteReader

            If datareader.Read Then
                ' The price is changed only when m_ID_Select is 0. Otherwise the code goes
                ' straight to the confirmation message.
                If m_ID_Select = 0 Then
                    ' With more than one price list the user must choose one. The fields are
                    ' cleared first so a stale value is not read as a choice. The chosen id comes
                    ' back in txtId_mag and its price in txtMagazzino.
                    If (CLng(datareader("nCount")) > 1) Then
                        txtId_mag.Text = vbNullString
                        txtMagazzino.Text = vbNullString
                        SceltaPartNumberListino(txtId_mag, CLng(Val(txtCliente.Text)), CLng(Val(txtPartNumber.Text)), txtMagazzino)
                        Dim nGroupTypeCommessa As Long = CLng(Val(txtId_mag.Text))
                        If IsNumeric(txtMagazzino.Text) Then
                            txtListino.Text = FormatNumber(txtMagazzino.Text, 2)
                        End If
                        ' An id of 0 means nothing was chosen, so the routine stops after closing
                        ' the reader.
                        If Val(nGroupTypeCommessa) = 0 Then
                            MsgBox("Attenzione, selezionare un listino.", MsgBoxStyle.Exclamation)
                            datareader.Close()
                            sqlCmd.Dispose()
                            Exit Sub
                        End If
                    Else
                        ' With zero or one match the listino column of the returned row is used.
                        ' With no match it is null, its text is empty and not numeric, and the
                        ' price stays unchanged.
                        If IsNumeric(datareader("listino").ToString) Then
                            txtListino.Text = FormatNumber(datareader("listino").ToString, 2)
                        End If
                    End If
                End If
                ' This message appears whenever a row was read, even when the price did not
                ' change.
                MsgBox("Prezzo partnumber aggiornato a " & txtListino.Text, MsgBoxStyle.Information)
            End If
            sqlCmd.Dispose()
            datareader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Needs a saved acceptance plus client and part number Tags. It opens the PAR_LIS selection
    ''' filtered by both. On OK it shows the chosen Listino with two decimals and writes that text
    ''' to the listino column of the accettazioni row matching txtId_sys.
    ''' </summary>
    Public Sub AssociaListinoPartNumber()
        Dim drSelectRow As DataRow = Nothing
        Dim sqlDB As clsSqlDB
        If txtId_sys.Text <> String.Empty Then
            If txtCliente.Tag <> String.Empty Then
                If txtPartNumber.Tag <> String.Empty Then
                    Dim frmSface As New frmSceltaDati
                    frmSface.m_TipoRicerca = "PAR_LIS"
                    frmSface.m_FilterSearch = CStr(txtCliente.Tag)
                    frmSface.m_FilterSearchPlus = CStr(txtPartNumber.Tag)
                    frmSface.m_FilterColumnName = "Codice"

                    If frmSface.ShowDialog = Windows.Forms.DialogResult.OK Then
                        drSelectRow = frmSface.m_DataRowSelect
                        sqlDB = New clsSqlDB
                        Me.txtListino.Text = FormatNumber(drSelectRow("Listino"), 2)


                        sqlDB.MySqlConnection = connDB
                        sqlDB.sqlTable = "accettazioni"
                        sqlDB.sqlSetField("listino", txtListino.Text, clsSqlDB.sqlTipoDati.Numerico)
                        sqlDB.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                        sqlDB.sqlUpdate()
                        ' A nonzero sqlErrorNumber means the update failed. Its description is
                        ' shown and the routine returns.
                        If sqlDB.sqlErrorNumber <> 0 Then
                            MsgBox(sqlDB.sqlErrorDescription, MsgBoxStyle.Critical)
                            Exit Sub
                        Else
                            MsgBox("Prezzo accettazione cambiato con successo.", MsgBoxStyle.Information)
                        End If
                        sqlDB = Nothing
                    End If
                    frmSface.Dispose()
                End If
            End If

        End If
    End Sub

    Private Sub txtListino_KeyDown(sender As Object, e As KeyEventArgs) Handles txtListino.KeyDown
        ' F12 is the keyboard route to choosing and saving a price list.
        If e.KeyCode = Keys.F12 Then
            AssociaListinoPartNumber()
        End If
    End Sub

    Private Sub BarButtonItem7_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnEditCiclo.ItemClick
        Dim frmCic As New frmODLModifica
        Dim sID As String = txtId_sys.Text
        ' The cycle label is shown in the prompt as number/year.
        Dim sCiclo As String = txtNumero.Text & "/" & txtAnno.Text
        If sID <> vbNullString Then
            ' Any answer other than No opens the work order editor for the stored acceptance id.
            If MsgBox("Vuoi visualizzare o modificare la seguente lavorazione " & sCiclo & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
                frmCic.m_ID_ACC = CLng(sID)
                frmMDI.openFormDocument(frmCic, "Scheda Lavorazione", CStr(frmCic.m_ID_ACC))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds two dash-separated lists of SIGLA values: every non-empty sigla goes into the
    ''' accepted list, and only those whose STATO is not "F" go into the open list. Example: rows A
    ''' (open), B ("F") and a blank one give "A-B-" and "A-". The trailing dash is kept.
    ''' </summary>
    Private Sub CompilaNormative()
        Dim sNormativeAcc As String = String.Empty
        Dim sNormativeApe As String = String.Empty
        For i As Integer = 0 To devGridNormativeView.RowCount - 1
            ' Grid rows that have no underlying DataRow are skipped.
            If Not IsNothing(devGridNormativeView.GetDataRow(i)) Then
                Dim row As DataRow = devGridNormativeView.GetDataRow(i)
                Dim sSigla As String = row("SIGLA").ToString
                Dim sStato As String = row("STATO").ToString
                If sSigla = "" Then
                ElseIf sStato <> "F" Then
                    sNormativeAcc = sNormativeAcc & row("SIGLA").ToString & "-"
                    sNormativeApe = sNormativeApe & row("SIGLA").ToString & "-"
                Else
                    sNormativeAcc = sNormativeAcc & row("SIGLA").ToString & "-"
                End If
            End If
        Next
        txtNormativeAcc.Text = sNormativeAcc
        txtNormativeAperte.Text = sNormativeApe
    End Sub

End Class
