''' <summary>
''' Edits one test_report row, using a database connection and login data it does not define: it
''' shows header data from the acceptance, part number, program and client tables, and saves the
''' editable fields back to the test_report table. The caller sets m_ID_Tipo and either m_ID_ACC
''' (new report) or m_ID_Select (existing report) before showing the form; activation loads the data
''' once. Salva inserts or updates depending on m_ID_Select and then stores the resulting id.
''' Printing and deleting both work from m_ID_Select.
''' </summary>
Public Class frmTestReportDati

    ''' <summary>
    ''' Id of the test_report row being edited; 0 means not yet saved, so Salva inserts instead of
    ''' updating and the print button does nothing.
    ''' </summary>
    Public m_ID_Select As Long = 0
    ''' <summary>
    ''' Written to the "tipo" column on save and appended to the title bar when not empty.
    ''' </summary>
    Public m_ID_Tipo As String = ""
    ''' <summary>
    ''' Acceptance id that the report belongs to; saved as id_acc, and CompilaReport replaces it
    ''' with the value stored in the report row.
    ''' </summary>
    Public m_ID_ACC As Long = 0
    ''' <summary>
    ''' Set on the first activation so the database loads in the Activated handler run only once.
    ''' </summary>
    Private m_Caricato As Boolean = False

#Region "Event"

    ''' <summary>
    ''' Alt+F12 prints and F2 saves; unlike the print button, Alt+F12 does not check that
    ''' m_ID_Select is above 0 and passes True as its second argument.
    ''' </summary>
    Private Sub frmTestReportDati_KeyDown(ByVal sender As Object, _
                        ByVal e As KeyEventArgs) Handles Me.KeyDown

        'Print
        If e.Alt And e.KeyCode = Keys.F12 Then
            ReportTestVernice(Val(m_ID_Select), True, False, False)
        End If

        'Salva
        If e.KeyCode = Keys.F2 Then
            Call Salva()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every activation, but the fields are loaded from the database only the first time
    ''' the form is activated. The acceptance is loaded first, so when both ids are set, the report's own
    ''' values win.
    ''' </summary>
    Private Sub frmTestReportDati_Activated(ByVal sender As Object, _
                        ByVal e As EventArgs) Handles MyBase.Activated

        ' Runs on every activation, before the load guard, so a later change to m_ID_Tipo still
        ' reaches the title.
        If Not m_ID_Tipo = String.Empty Then
            lblTitle.Text = "Test Report " & m_ID_Tipo
        End If

        ' The flag is set before loading, so a load that fails is not tried again on the next
        ' activation.
        If m_Caricato Then Exit Sub
        m_Caricato = True

        If m_ID_ACC > 0 Then
            CompilaAccettazione()
        End If

        If m_ID_Select > 0 Then
            CompilaReport()
        End If
    End Sub

#End Region

#Region "Menu"
    Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Call Salva()
    End Sub
    ''' <summary>
    ''' Collects every field on a clsSqlDB object, then inserts when m_ID_Select is 0 or updates the
    ''' row whose Id_sys equals it; on success it keeps the returned id and offers to print.
    ''' </summary>
    Private Sub Salva()

        Dim objBizProv As New clsSqlDB

        ' Runtime errors in the statements below are skipped, so the result is judged only by
        ' sqlErrorNumber after the insert or update.
        On Error Resume Next
        ' An empty number is filled from the report date before saving, so the number is set from
        ' the date the user has entered.
        If txtNumero.Text = String.Empty Then
            txtNumero.Text = getNumeroTestReport(txtData.Text)
        End If

        objBizProv.MySqlConnection = connDB
        objBizProv.sqlTable = "test_report"
        objBizProv.sqlSetField("id_acc", m_ID_ACC, clsSqlDB.sqlTipoDati.Numerico)
        objBizProv.sqlSetField("tipo", m_ID_Tipo, clsSqlDB.sqlTipoDati.Testo)
        objBizProv.sqlSetField("data", txtData.Text, clsSqlDB.sqlTipoDati.DataOra)
        objBizProv.sqlSetField("numero", txtNumero.Text, clsSqlDB.sqlTipoDati.Numerico)
        objBizProv.sqlSetField("partita", txtPartita.Text, clsSqlDB.sqlTipoDati.Testo)
        objBizProv.sqlSetField("fase", txtFase.Text, clsSqlDB.sqlTipoDati.Testo)
        objBizProv.sqlSetField("sn", txtSN.Text, clsSqlDB.sqlTipoDati.Testo)
        objBizProv.sqlSetField("prodotto", txtProdotto.Text, clsSqlDB.sqlTipoDati.Testo)
        objBizProv.sqlSetField("aspetto", txtAspetto.Text, clsSqlDB.sqlTipoDati.Testo)
        objBizProv.sqlSetField("spessore_richiesto", txtSpessoreRichiesto.Text, clsSqlDB.sqlTipoDati.Testo)
        objBizProv.sqlSetField("spessore_rilevato", txtSpessoreRilevato.Text, clsSqlDB.sqlTipoDati.Testo)
        objBizProv.sqlSetField("controllo_adesione", txtControlloAdesione.Text, clsSqlDB.sqlTipoDati.Testo)
        objBizProv.sqlSetField("esito", cmbEsito.Text, clsSqlDB.sqlTipoDati.Testo)
        ' The Tag holds the user id: the logged-in user for a new report, or the stored id_usr
        ' when an existing report was loaded.
        objBizProv.sqlSetField("id_usr", txtOperatore.Tag, clsSqlDB.sqlTipoDati.Numerico)
        objBizProv.sqlSetField("operatore", txtOperatore.Text, clsSqlDB.sqlTipoDati.Testo)

        If m_ID_Select = 0 Then
            objBizProv.sqlInsert()
        Else
            objBizProv.sqlSetWhere("Id_sys", m_ID_Select, clsSqlDB.sqlTipoDati.Numerico)
            objBizProv.sqlUpdate()
        End If

        If objBizProv.sqlErrorNumber <> 0 Then
            MsgBox(objBizProv.sqlErrorDescription, MsgBoxStyle.Critical)
        Else
            ' Keeping the id makes the next save an update of this row and lets the print call
            ' below find it.
            m_ID_Select = objBizProv.sqlID

            If MsgBox("Salvataggio effettuato con successo." & vbCrLf & vbCrLf & "Vuoi stampare il report?", _
                    MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                ' Reuses the print button handler, which prints only when m_ID_Select is above 0.
                btnStampa_ItemClick(Nothing, Nothing)
            End If

            objBizProv = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Reads the acceptance with its part number, program and client through inner joins on their
    ''' ids; if no row matches, the fields keep their current values. The Accettazione field is
    ''' built as number, slash, receipt date, e.g. "15/" followed by the date.
    ''' </summary>
    Public Sub CompilaAccettazione()

        Dim mySqlCmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim mySqlRead As MySql.Data.MySqlClient.MySqlDataReader

        On Error Resume Next
        mySqlCmd.Connection = connDB
        mySqlCmd.CommandText = "SELECT CONCAT(accettazioni.numero, '/', accettazioni.data_ricezione) AS Accettazione, partnumber.codice, " & _
                                "partnumber.descrizione, programmi.descrizione as Programma, partnumber.specifica,  clienti.ragione as Cliente, accettazioni.riferimento_ciclo, accettazioni.materiale, accettazioni.quantita " & _
                                "FROM accettazioni, partnumber, programmi, clienti " & _
                                "WHERE accettazioni.id_par = partnumber.id_sys AND accettazioni.id_cli=clienti.id_sys AND partnumber.id_pro=programmi.id_sys AND accettazioni.id_sys='" & m_ID_ACC & "'"

        ' If the query fails, the message is shown and the method returns before any field is
        ' touched.
        mySqlRead = mySqlCmd.ExecuteReader
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            mySqlCmd.Dispose()
            Exit Sub
        End If

        If mySqlRead.Read Then

            ' A new report is dated today and assigned to the logged-in operator below.
            txtData.Text = Today

            txtAccettazione.Text = mySqlRead.Item("Accettazione").ToString
            txtCliente.Text = mySqlRead.Item("Cliente").ToString
            txtPartNumber.Text = mySqlRead.Item("codice").ToString
            txtPartnumberDescrizione.Text = mySqlRead.Item("descrizione").ToString
            txtProgramma.Text = mySqlRead.Item("Programma").ToString
            txtSpecifica.Text = mySqlRead.Item("specifica").ToString
            txtODL.Text = mySqlRead.Item("riferimento_ciclo").ToString
            txtMateriale.Text = mySqlRead.Item("materiale").ToString
            txtQnt.Text = mySqlRead.Item("quantita").ToString

            txtOperatore.Tag = m_Login_Id
            txtOperatore.Text = m_Login_Name

        End If

        ' Shows any error raised while the fields were being filled, which the Resume Next mode
        ' would otherwise hide.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Critical)

        txtPartita.Focus()

        mySqlRead.Close()
        mySqlCmd.Dispose()

    End Sub

    ''' <summary>
    ''' Same join as CompilaAccettazione plus the test_report row itself; because the joins are
    ''' inner, a report whose acceptance, part number, program or client row is missing returns
    ''' nothing and the form stays empty.
    ''' </summary>
    Public Sub CompilaReport()

        Dim mySqlCmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim mySqlRead As MySql.Data.MySqlClient.MySqlDataReader

        On Error Resume Next
        mySqlCmd.Connection = connDB
        mySqlCmd.CommandText = "SELECT test_report.*, CONCAT(accettazioni.numero, '/', accettazioni.data_ricezione) AS Accettazione, " & _
                                "partnumber.codice, partnumber.descrizione, programmi.descrizione as Programma, partnumber.specifica, " & _
                                "clienti.ragione as Cliente, accettazioni.riferimento_ciclo, accettazioni.materiale, accettazioni.quantita " & _
                                "FROM test_report, accettazioni, partnumber, programmi, clienti " & _
                                "WHERE accettazioni.id_par = partnumber.id_sys AND accettazioni.id_cli=clienti.id_sys AND partnumber.id_pro=programmi.id_sys AND " & _
                                "test_report.id_acc=accettazioni.id_sys AND test_report.id_sys='" & m_ID_Select & "'"

        mySqlRead = mySqlCmd.ExecuteReader
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            mySqlCmd.Dispose()
            Exit Sub
        End If

        If mySqlRead.Read Then

            ' Taking the acceptance id from the row keeps the link when the report is saved again.
            m_ID_ACC = mySqlRead.Item("id_acc").ToString

            ' The stored date is reduced to its short date form so the time part is not shown.
            txtData.Text = FormatDateTime(mySqlRead.Item("data").ToString, DateFormat.ShortDate)
            txtNumero.Text = mySqlRead.Item("numero").ToString
            txtAccettazione.Text = mySqlRead.Item("Accettazione").ToString
            txtCliente.Text = mySqlRead.Item("Cliente").ToString
            txtPartNumber.Text = mySqlRead.Item("codice").ToString
            txtPartnumberDescrizione.Text = mySqlRead.Item("descrizione").ToString
            txtProgramma.Text = mySqlRead.Item("Programma").ToString
            txtSpecifica.Text = mySqlRead.Item("specifica").ToString
            txtODL.Text = mySqlRead.Item("riferimento_ciclo").ToString
            txtMateriale.Text = mySqlRead.Item("materiale").ToString
            txtPartita.Text = mySqlRead.Item("partita").ToString
            txtFase.Text = mySqlRead.Item("fase").ToString
            txtSN.Text = mySqlRead.Item("sn").ToString
            txtQnt.Text = mySqlRead.Item("quantita").ToString
            txtProdotto.Text = mySqlRead.Item("prodotto").ToString
            txtSpessoreRichiesto.Text = mySqlRead.Item("spessore_richiesto").ToString
            txtSpessoreRilevato.Text = mySqlRead.Item("spessore_rilevato").ToString
            txtAspetto.Text = mySqlRead.Item("aspetto").ToString
            txtControlloAdesione.Text = mySqlRead.Item("controllo_adesione").ToString
            cmbEsito.Text = mySqlRead.Item("esito").ToString
            txtOperatore.Tag = mySqlRead.Item("id_usr").ToString
            txtOperatore.Text = mySqlRead.Item("operatore").ToString

        End If

        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Critical)

        txtPartita.Focus()

        mySqlRead.Close()
        mySqlCmd.Dispose()

    End Sub

    ''' <summary>
    ''' The form closes only when recordDelete reports that the row was deleted.
    ''' </summary>
    Private Sub btnElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        If recordDelete(connDB, "test_report", "id_sys", m_ID_Select, True) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Printing needs a saved report; a new, unsaved form ignores the button.
    ''' </summary>
    Private Sub btnStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampa.ItemClick
        If m_ID_Select > 0 Then
            ReportTestVernice(m_ID_Select, False, False, False)
        End If
    End Sub
#End Region

End Class
