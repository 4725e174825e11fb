' Handles the standards ("normative") attached to a partnumber for each customer price-list row:
' adding, deleting, reordering, copying them between customers, and linking a material to each
' one. Each change is written to the Partnumber_Normative table through a clsSqlDB object on
' connDB. Most changes then reload the grids through CompilaGridPartnumber. Reordering swaps
' values inside the grid's DataRows and then rewrites every row's posizione from its grid index,
' so the grid order is what gets saved. Copy and paste share m_sysID and m_cliente, so copy must
' run before paste. Validating the partnumber code loads an existing record or reports a code
' already used in an offer.
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmPartnumberAnagrafica
    Inherits DevExpress.XtraEditors.XtraForm

#Region "NOLMATIVE"

    ''' <summary>
    ''' Adds the standard chosen in the picker to the selected customer row, placing it after the
    ''' rows currently shown. The grid is reloaded even when the picker is cancelled.
    ''' </summary>
    Private Sub SelezionaRiga()
        Dim oFrm As frmSceltaDati = New frmSceltaDati
        Dim row As DataRow = Nothing
        Dim oSQL As New clsSqlDB

        Dim lId_pac As Int64 = 0
        Dim lSpecifica As String = String.Empty

        'Seleziona Riga da Inserire nel Db
        On Error Resume Next
        ' With On Error Resume Next, an empty selection makes GetSelectedRows(0) throw and the
        ' assignment is skipped. Row then stays Nothing, and lId_pac stays 0, which triggers the
        ' warning below.
        row = devGridNormativeView.GetDataRow(devGridNormativeView.GetSelectedRows(0))
        lId_pac = devGridClientiListinoView.GetRowCellValue(devGridClientiListinoView.GetSelectedRows(0), "id_sys")
        If lId_pac = 0 Then
            MsgBox("Attenzione, selezionare un Cliente.", MsgBoxStyle.Exclamation)
            oFrm.Dispose()
            Exit Sub
        End If
        If row Is Nothing Then
            If devGridNormativeView.RowCount > 0 Then
                row = devGridNormativeView.GetDataRow(0)
            End If
        End If

        '-- cerco il record
        oFrm.m_TipoRicerca = "NOR"
        oFrm.m_FilterColumnName = "Codice"

        ' The picker returns the chosen standard in m_DataRowSelect, replacing the grid row read
        ' above.
        If oFrm.ShowDialog() = DialogResult.OK Then
            'Estrae i valori
            row = oFrm.m_DataRowSelect

            'Inserisce nel DB
            oSQL.MySqlConnection = connDB
            oSQL.sqlTable = "Partnumber_Normative"
            oSQL.sqlSetField("id_pac", lId_pac, clsSqlDB.sqlTipoDati.Numerico)
            oSQL.sqlSetField("id_nor", row("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
            ' Posizione is the current row count, so the new row goes after the existing ones:
            ' with rows at 0, 1 and 2, it gets 3.
            oSQL.sqlSetField("posizione", devGridNormativeView.RowCount, clsSqlDB.sqlTipoDati.Numerico)
            oSQL.sqlInsert()
            If oSQL.sqlErrorNumber <> 0 Then
                MsgBox(oSQL.sqlErrorDescription, MsgBoxStyle.Critical)
                oFrm.Dispose()
                Exit Sub
            End If
            oSQL = Nothing
        End If
        oFrm.Dispose()
        'Aggiorna la griglia
        CompilaGridPartnumber(0)
    End Sub

    ''' <summary>
    ''' Deletes the focused standard by its id_sys after confirmation and reloads the grid only when
    ''' recordDelete reports True.
    ''' </summary>
    Private Sub barEliminaNormative_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barEliminaNormative.ItemClick
        Dim recid As Int64 = 0

        On Error Resume Next

        'Controllo se il nuemro di riga id_sys è presente in tabella
        recid = devGridNormativeView.GetRowCellValue(devGridNormativeView.FocusedRowHandle, "id_sys")
        ' A focused row without a saved id_sys, or a failed read skipped by Resume Next, leaves
        ' recid at 0.
        If recid = 0 Then
            MsgBox("Attenzione, Id della riga selexionata non presente in Tabella", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Attenzione, eliminare la Normativa selezionata ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        'Elimina il record
        If recordDelete(connDB, "Partnumber_Normative", "id_sys", recid, False) = True Then
            CompilaGridPartnumber(0)
        End If

    End Sub

    Private Sub barPortaSopraNormative_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPortaSopraNormative.ItemClick
        NormativaPortaSopra()
    End Sub

    ''' <summary>
    ''' Moves the focused standard one place up by swapping all column values with the row above.
    ''' Handle 0, the top row, and negative handles do nothing.
    ''' </summary>
    Private Sub NormativaPortaSopra()
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim temp As Object
        Dim row As DataRow
        Dim rowUp As DataRow

        x = devGridNormativeView.FocusedRowHandle
        If x > 0 Then
            'Prende i valori
            row = devGridNormativeView.GetDataRow(x)
            rowUp = devGridNormativeView.GetDataRow(x - 1)

            'Scambia i valori
            For y = 0 To devGridNormativeView.Columns.Count - 1
                ' Fields are swapped by ordinal for the first Columns.Count fields, id_sys
                ' included, so each record's data moves to the other grid index.
                temp = rowUp(y)
                rowUp(y) = row(y)
                row(y) = temp
            Next

            'Imposta come selezionato il l'ultima riga
            devGridNormativeView.FocusedRowHandle = x - 1

            'Aggiorna le normative
            AggiornaPosizioneNormative()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of NormativaPortaSopra, swapping the focused row with the one below it and moving the
    ''' focus down.
    ''' </summary>
    Private Sub NormativaPortaSotto()
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim ultRow As Integer = 0
        Dim temp As Object
        Dim row As DataRow
        Dim rowDw As DataRow

        ultRow = devGridNormativeView.RowCount
        x = devGridNormativeView.FocusedRowHandle
        If ultRow = 1 Then Exit Sub

        ' Only a real data row that is not the last one can move down. A single row returns
        ' earlier.
        If x >= 0 And x <> ultRow - 1 Then
            'Riga seleionata
            row = devGridNormativeView.GetDataRow(x)
            rowDw = devGridNormativeView.GetDataRow(x + 1)

            For y = 0 To devGridNormativeView.Columns.Count - 1
                temp = rowDw(y)
                rowDw(y) = row(y)
                row(y) = temp
            Next

            devGridNormativeView.FocusedRowHandle = x + 1

            'Aggiorna le normative
            AggiornaPosizioneNormative()
        End If
    End Sub

    Private Sub barPortaSottoNormative_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barPortaSottoNormative.ItemClick
        NormativaPortaSotto()
    End Sub

    ''' <summary>
    ''' Remembers the selected customer row's id_sys and Ragione as the source for a later paste.
    ''' Both are cleared first, so selecting a row without id_cli also forgets any earlier copy.
    ''' </summary>
    Private Sub barCopiaNormative_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barCopiaNormative.ItemClick
        Dim row As Integer = 0
        Dim sql As String = String.Empty
        Dim Codice As String = String.Empty
        Dim Id_Cli As String = String.Empty

        m_sysID = 0
        m_cliente = String.Empty

        row = devGridClientiListinoView.GetSelectedRows(0)
        sql = devGridClientiListinoView.GetDataRow(row)("id_sys").ToString
        Id_Cli = devGridClientiListinoView.GetDataRow(row)("id_cli").ToString
        Codice = devGridClientiListinoView.GetDataRow(row)("Ragione").ToString
        If Id_Cli <> "" Then
            MsgBox("Hai copiato in memoria le normative del Cliente " & Codice, MsgBoxStyle.Information)
            m_sysID = sql
            m_cliente = Codice
        End If

    End Sub

    ''' <summary>
    ''' Replaces every standard of the selected customer row with those of the copied source row,
    ''' after confirmation.
    ''' </summary>
    Private Sub barIncollaNormative_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles barIncollaNormative.ItemClick
        Dim row, i As Integer
        Dim sqlId_pac, Id_Cli, Ragione As String
        Dim oSQL As New clsSqlDB

        row = devGridClientiListinoView.GetSelectedRows(0)
        sqlId_pac = devGridClientiListinoView.GetDataRow(row)("id_sys").ToString
        Id_Cli = devGridClientiListinoView.GetDataRow(row)("id_cli").ToString
        Ragione = devGridClientiListinoView.GetDataRow(row)("Ragione").ToString

        ' Needs a target row with id_cli and a prior copy, which leaves m_sysID and m_cliente set.
        If Id_Cli <> "" And m_sysID <> 0 And m_cliente <> "" Then

            If MsgBox("Vuoi copiare le normative dal Cliente " & m_cliente & " al Cliente " & Ragione, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            ' Source and target are the same row, so there is nothing to copy.
            If sqlId_pac = m_sysID.ToString Then Exit Sub

            ' The target's existing rows are deleted before any insert. If an insert then fails,
            ' the loop exits, keeping only the rows inserted so far.
            Call recordDelete(mdlDatabase.connDB, "Partnumber_Normative", "id_pac", sqlId_pac, False)
            ' The grid is filled for the source id, and the loop below reads id_nor and id_mag
            ' from its rows to build the copies.
            CompilaGridPartnumber(m_sysID)

            For i = 0 To devGridNormativeView.RowCount - 1
                'Crea oggetto sql
                oSQL = New clsSqlDB

                oSQL.MySqlConnection = connDB
                oSQL.sqlTable = "Partnumber_Normative"
                oSQL.sqlSetField("id_pac", sqlId_pac, clsSqlDB.sqlTipoDati.Numerico)
                oSQL.sqlSetField("id_nor", devGridNormativeView.GetDataRow(i)("id_nor").ToString, clsSqlDB.sqlTipoDati.Numerico)
                ' Positions are renumbered 0 to n-1 from grid order, not copied from the source
                ' rows.
                oSQL.sqlSetField("posizione", i, clsSqlDB.sqlTipoDati.Numerico)
                oSQL.sqlSetField("id_mag", devGridNormativeView.GetDataRow(i)("id_mag").ToString, clsSqlDB.sqlTipoDati.Numerico)
                oSQL.sqlInsert()
                If oSQL.sqlErrorNumber <> 0 Then
                    MsgBox(oSQL.sqlErrorDescription, MsgBoxStyle.Critical)
                    Exit Sub
                End If
                oSQL = Nothing
            Next
            MsgBox("Operazione eseguita con successo!", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Writes each grid row's index as posizione to the record with the same id_sys. An error is
    ''' shown and the loop goes on with the next row.
    ''' </summary>
    Private Sub AggiornaPosizioneNormative()
        Dim oSQL As New clsSqlDB
        Dim i As Integer = 0

        On Error Resume Next

        For i = 0 To devGridNormativeView.RowCount - 1
            'Crea oggetto sql
            oSQL = New clsSqlDB

            oSQL.MySqlConnection = connDB
            oSQL.sqlTable = "Partnumber_Normative"
            oSQL.sqlSetField("posizione", i, clsSqlDB.sqlTipoDati.Numerico)
            oSQL.sqlSetWhere("Id_sys", devGridNormativeView.GetDataRow(i)("id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
            oSQL.sqlUpdate()

            If oSQL.sqlErrorNumber <> 0 Then
                MsgBox(oSQL.sqlErrorDescription, MsgBoxStyle.Critical)
            End If
            oSQL = Nothing
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Changing the focused customer row reloads the partnumber grids.
    ''' </summary>
    Private Sub devGridClientiListinoView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles devGridClientiListinoView.FocusedRowChanged
        CompilaGridPartnumber(0)
    End Sub

    ''' <summary>
    ''' Prepares a duplicate by clearing both grids and the id and code fields. The other fields
    ''' stay filled, and saving them creates the new partnumber; nothing is written here.
    ''' </summary>
    Private Sub btnDuplica_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDuplica.ItemClick
        If txtId_sys.Text = String.Empty Then
            MsgBox("Attezione, per duplicare un Partnumber eseguire una selezione.", MsgBoxStyle.Exclamation)
        Else
            If MsgBox("Vuoi, duplicare il Partnumber selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub
            devGridClientiListino.DataSource = Nothing
            devGridNormative.DataSource = Nothing
            txtId_sys.Text = String.Empty
            txtCodice.Text = String.Empty
            MsgBox("Partnumber duplicato con successo, continuare e salvare il nuovo Partnumber.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnPortaSopra_Click(sender As System.Object, e As System.EventArgs) Handles btnPortaSopra.Click
        NormativaPortaSopra()
    End Sub

    Private Sub btnPortaSotto_Click(sender As System.Object, e As System.EventArgs) Handles btnPortaSotto.Click
        NormativaPortaSotto()
    End Sub

    Private Sub btnAssociaMateriale_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAssociaMateriale.ItemClick
        AssociaMateriale()
    End Sub

    ''' <summary>
    ''' Links a warehouse material, picked with search type "MAG", to the focused standard. It
    ''' updates the grid cells and the id_mag column of the matching record.
    ''' </summary>
    Private Sub AssociaMateriale()
        Dim oSQL As New clsSqlDB
        Dim recId As Int64 = 0
        Dim id_mag As Int64 = 0
        Dim specifica As String = String.Empty
        Dim vernic As String = String.Empty
        Dim oFrm As frmSceltaDati
        Dim row As DataRow


        ' prendo l'indice della riga selzionata
        recId = devGridNormativeView.FocusedRowHandle
        ' Negative handles are not data rows, so nothing is linked without a focused data row.
        If recId >= 0 Then
            'Associa Propietà aggiuntive
            oFrm = New frmSceltaDati
            oFrm.m_TipoRicerca = "MAG"
            If oFrm.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' prendo la riga del record selezionato
                row = oFrm.m_DataRowSelect
                id_mag = row("id_sys").ToString
                specifica = row("Specifica").ToString
                vernic = row("color").ToString


                devGridNormativeView.SetRowCellValue(recId, "id_mag", id_mag)
                ' The shown paint text joins Specifica and color: "X" and "Y" give "X - Y".
                devGridNormativeView.SetRowCellValue(recId, "Vernice", specifica & " - " & vernic)

                'Aggiorna propietà aggiuntive
                oSQL.MySqlConnection = connDB
                oSQL.sqlTable = "partnumber_normative"
                oSQL.sqlSetField("id_mag", id_mag, clsSqlDB.sqlTipoDati.Numerico)
                oSQL.sqlSetWhere("id_sys", devGridNormativeView.GetRowCellValue(recId, "id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
                oSQL.sqlUpdate()
                If oSQL.sqlErrorNumber <> 0 Then
                    MsgBox(oSQL.sqlErrorDescription, MsgBoxStyle.Critical)
                    ' When the update fails, the grid is reloaded to drop the values already set
                    ' in its cells.
                    CompilaGridPartnumber(0)
                End If

            End If
            oSQL = Nothing
            oFrm.Dispose()
        End If
    End Sub

    Private Sub btnEliminaMateriale_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEliminaMateriale.ItemClick
        EliminaMateriale()
    End Sub

    ''' <summary>
    ''' Removes the material link by setting id_mag to 0 and the paint text to empty, in the grid
    ''' and in the focused record.
    ''' </summary>
    Private Sub EliminaMateriale()
        Dim recId As Int64 = 0
        Dim oSQL As New clsSqlDB

        ' prendo l'indice della riga selzionata
        recId = devGridNormativeView.FocusedRowHandle
        If recId >= 0 Then
            devGridNormativeView.SetRowCellValue(recId, "id_mag", 0)
            devGridNormativeView.SetRowCellValue(recId, "Vernice", String.Empty)

            oSQL.MySqlConnection = connDB
            oSQL.sqlTable = "partnumber_normative"
            oSQL.sqlSetField("id_mag", 0, clsSqlDB.sqlTipoDati.Numerico)
            oSQL.sqlSetWhere("id_sys", devGridNormativeView.GetRowCellValue(recId, "id_sys").ToString, clsSqlDB.sqlTipoDati.Numerico)
            oSQL.sqlUpdate()
            If oSQL.sqlErrorNumber <> 0 Then
                MsgBox(oSQL.sqlErrorDescription, MsgBoxStyle.Critical)
                CompilaGridPartnumber(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the processing report for the loaded partnumber and the focused customer's id_cli.
    ''' </summary>
    Private Sub btnStampaCiclo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaCiclo.ItemClick
        Dim lCliente As String = String.Empty

        ' For a String, comparing with Nothing is also True for an empty text, so an empty id
        ' stops here.
        If txtId_sys.Text = Nothing Then
            MsgBox("Attenzione, selezionare un Partnumber per poter eseguire le stampe.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        lCliente = Convert.ToString(devGridClientiListinoView.GetRowCellValue(devGridClientiListinoView.FocusedRowHandle, "id_cli"))
        ' Convert.ToString turns a missing cell into an empty string, and Val then returns 0 for
        ' it, as it does for any non-numeric text.
        ReportStampaLavorazionePN(Val(txtId_sys.Text), Val(lCliente), False)
    End Sub

    ''' <summary>
    ''' Runs only after the user edits the code. The check never cancels validation, so focus can
    ''' always leave the field.
    ''' </summary>
    Private Sub txtPartNumber_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtPartNumber.Validating
        Dim recId As Int64 = 0
        Dim Partnumber As mdlDatabase.strPartnumberNew

        If txtPartNumber.IsModified = True Then
            ' Fills recId with the id_sys of the partnumber whose codice matches, leaving it at 0
            ' when none is found.
            getRecord("partnumber", "codice", txtPartNumber.Text, "id_sys", recId)
            If recId <> 0 Then
                txtId_sys.Text = recId
                'Compila le griglie
                Compila()
                txtRevisione.Focus()
            Else
                ' For a new code, reports the offer that already contains it, if any, with the
                ' price formatted to 2 decimals.
                Partnumber = getPartnumberNew(txtPartNumber.Text)
                If Partnumber.sCodicePN <> String.Empty Then
                    MsgBox("Attenzione, il seguente codice è stato gia inserito in un'offerta." & vbCrLf & vbCrLf & " - Offerta: " & Partnumber.sOfferta & vbCrLf & vbCrLf & " - Codice: " _
                    & Partnumber.sCodicePN & vbCrLf & vbCrLf & " - Descrizione: " & Partnumber.sDescrizionePN & vbCrLf & vbCrLf & " - Prezzo: " & FormatNumber(Partnumber.nPrezzo, 2), MsgBoxStyle.Information)
                End If
            End If
        End If
    End Sub

End Class
