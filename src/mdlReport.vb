' Builds DevExpress XtraReports and shows them in the MDI window. Most public routines follow one
' path: they return if frmMDI.getFormExist finds a tab with the report's title, load a .repx
' layout from m_Local_Dir_Report and fill the shared parameters with ReportSetParamater. They then
' run MySQL queries into DataTables named as the layout binds them, set the DataSet holding them
' as DataSource, and open the designer or a frmReportViewer tab. The older routines read on the
' shared connection connDB, and the cycle builders open their own connections. The later routines
' pass the id through getDataTableId and leave display, printing and PDF export to ReportMostra.
Imports DevExpress.XtraBars
Imports DevExpress.XtraReports.UI
Imports MySql.Data.MySqlClient

''' <summary>
''' A module, so every member is shared and called without an instance; the routines rely on the
''' globals connDB, m_ConnectionString, m_Login_Name, m_Local_Dir_Report, m_Local_Dir_Temp and the
''' form frmMDI.
''' </summary>
Module mdlReport

    ''' <summary>
    ''' Fills the three parameters every layout loaded here is given: company name, company address
    ''' and the printing user. It runs after LoadLayout because the parameters belong to the loaded
    ''' layout, which must define them under exactly the names Azienda, Azienda_Indirizzo and Utente
    ''' for these lookups to find them.
    ''' </summary>
    Private Sub ReportSetParamater(ByRef oReport As XtraReport)

        oReport.RequestParameters = False 'disabilito il messaggio di lettura parametri
        oReport.Parameters.Item("Azienda").Value = "Belralio S.r.l."
        oReport.Parameters.Item("Azienda_Indirizzo").Value = "Via Esempio 1 -  00000 Città (XX)"
        ' The user line reads "Stampato da " followed by the login name, e.g. "Stampato da admin"
        ' for the login admin.
        oReport.Parameters.Item("Utente").Value = "Stampato da " & m_Login_Name

    End Sub

    ''' <summary>
    ''' Runs sSQL on the shared connection connDB and returns its rows in a new table named
    ''' sNameTable; that name is what a DataSet, and so a report layout, sees. The adapter opens
    ''' connDB for the fill if it is closed and leaves it as it found it. Errors are not caught
    ''' here: in a caller running under On Error Resume Next a failed call skips the assignment, so
    ''' the caller's variable keeps whatever table it held before.
    ''' </summary>
    Public Function getDataTable(ByVal sNameTable As String, ByVal sSQL As String) As DataTable

        Dim adapter As New MySqlDataAdapter
        Dim sqlComm As MySqlCommand
        Dim oTable As New DataTable(sNameTable)

        sqlComm = New MySqlCommand(sSQL, connDB)

        adapter.SelectCommand = sqlComm
        adapter.Fill(oTable)

        adapter.Dispose()
        sqlComm.Dispose()

        Return oTable
    End Function

    ''' <summary>
    ''' Collapses a one-column result into a table with exactly one row: each value of sFieldName is
    ''' upper-cased and followed by a line break, and the pieces are joined in query order. For
    ''' values "a" and "b" the single cell holds "A" CRLF "B" CRLF; with no rows it holds an empty
    ''' string, so the report prints all values as one text block.
    ''' </summary>
    Private Function getDataTableRowUnic(ByVal sNameTable As String, ByVal sSQL As String, ByVal sFieldName As String) As DataTable

        Dim oTable As New DataTable(sNameTable)
        Dim mycommand As New MySqlCommand
        Dim myReader As MySqlDataReader
        Dim sValue As String = String.Empty

        ' From here any failing step is skipped and execution goes on, so the method still returns
        ' the table with whatever it held at that point.
        On Error Resume Next

        oTable.Columns.Add(sFieldName)

        mycommand.Connection = connDB
        mycommand.CommandText = sSQL

        ' ExecuteReader needs connDB already open; the open reader keeps the connection busy until
        ' it is closed below, so no other command can run on connDB in between.
        myReader = mycommand.ExecuteReader()


        While myReader.Read


            sValue = sValue & myReader(sFieldName).ToString.ToUpper & vbCrLf

        End While

        ' Added once after the loop, whatever the number of rows read.
        oTable.Rows.Add(sValue)

        ' Closing the reader frees connDB for the caller's next query.
        myReader.Close()
        mycommand.Dispose()

        Return oTable

    End Function

    ''' <summary>
    ''' Lists the active part-number categories (Flag='A') into the table categorie_partnumber of
    ''' DataSet dsCategoriaPN.
    ''' </summary>
    Public Sub ReportTabCategoriaPartnumber()

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim mycommand As MySqlCommand
        Dim adapter As MySqlDataAdapter
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Categoria Partnumber"

        adapter = New MySqlDataAdapter
        dataSet = New DataSet("dsCategoriaPN")
        oTable = New DataTable("categorie_partnumber")

        ' Errors are ignored from here on: a missing layout file or a failed query leaves that
        ' step undone and the viewer still opens with whatever was filled.
        On Error Resume Next

        ' The form title is the key frmMDI uses for open documents: if a tab with this title is
        ' already open, the call returns without building anything.
        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        ' The file name is appended directly, so m_Local_Dir_Report has to end with a path
        ' separator.
        oReport.LoadLayout(m_Local_Dir_Report & "repTabCategoriaPN.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        mycommand = New MySqlCommand("SELECT Id_sys, Descrizione FROM categorie_partnumber WHERE Flag='A'", connDB)

        adapter.SelectCommand = mycommand
        adapter.Fill(oTable)

        adapter.Dispose()
        mycommand.Dispose()

        ' The DataSet holds a single table; its name categorie_partnumber is what the layout binds
        ' to.
        dataSet.Tables.Add(oTable)

        oReport.DataSource = dataSet

        ' The viewer receives the report through mReport before openFormDocument shows it under
        ' the title sNomeForm.
        oFrm.mReport = oReport
        frmMDI.openFormDocument(oFrm, sNomeForm, "")

    End Sub

    ''' <summary>
    ''' Shows a table the caller has already built, with no query of its own. The title, the filter
    ''' text and the quantity type reach the layout as parameters, and the table becomes the only
    ''' member of DataSet dsReport. There is no error handler, so an exception goes back to the
    ''' caller.
    ''' </summary>
    Public Sub ReportStatDelta(ByRef dtTable As DataTable, Optional sTitolo As String = "", Optional sFilter As String = "", Optional sTipoQnt As String = "")

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim dataSet As DataSet
        Dim sNomeForm As String = "Report Delta"

        dataSet = New DataSet("dsReport")

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        ' The wait cursor is set on the MDI window and put back after the viewer opens.
        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repStatDelta.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        oReport.Parameters("Titolo").Value = sTitolo
        oReport.Parameters("Filtri").Value = sFilter
        ' The quantity label gets a prefix: sTipoQnt "Spedita" becomes "Qnt. Spedita", and the
        ' default empty string gives "Qnt. ".
        oReport.Parameters("Tipo_Quantita").Value = "Qnt. " & sTipoQnt

        ' A DataTable can belong to one DataSet only, so a dtTable that already sits in another
        ' DataSet makes this Add throw.
        dataSet.Tables.Add(dtTable)
        dtTable.Dispose()

        oReport.DataSource = dataSet

        oFrm.mReport = oReport
        frmMDI.openFormDocument(oFrm, sNomeForm, "")

        frmMDI.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prints the whole Tab_Comuni table, every column, sorted by Comune.
    ''' </summary>
    Public Sub ReportTabComuni()

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim mycommand As MySqlCommand
        Dim adapter As MySqlDataAdapter
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Comuni"

        adapter = New MySqlDataAdapter
        dataSet = New DataSet("dsComuni")
        oTable = New DataTable("Tab_Comuni")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        oReport.LoadLayout(m_Local_Dir_Report & "repTabComuni.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        mycommand = New MySqlCommand("SELECT * FROM Tab_Comuni ORDER BY Comune", connDB)

        adapter.SelectCommand = mycommand
        adapter.Fill(oTable)

        adapter.Dispose()
        mycommand.Dispose()

        dataSet.Tables.Add(oTable)

        oReport.DataSource = dataSet

        oFrm.mReport = oReport
        frmMDI.openFormDocument(oFrm, sNomeForm, "")

    End Sub

    ''' <summary>
    ''' Prints every column of the codice_iva rows with Flag='A'.
    ''' </summary>
    Public Sub ReportTabIva()

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim mycommand As MySqlCommand
        Dim adapter As MySqlDataAdapter
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Iva"

        adapter = New MySqlDataAdapter
        dataSet = New DataSet("dsIva")
        oTable = New DataTable("codice_iva")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        oReport.LoadLayout(m_Local_Dir_Report & "repTabIva.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        mycommand = New MySqlCommand("SELECT * FROM codice_iva WHERE Flag='A'", connDB)

        adapter.SelectCommand = mycommand
        adapter.Fill(oTable)

        adapter.Dispose()
        mycommand.Dispose()

        dataSet.Tables.Add(oTable)

        oReport.DataSource = dataSet

        oFrm.mReport = oReport
        frmMDI.openFormDocument(oFrm, sNomeForm, "")

    End Sub

    ''' <summary>
    ''' Builds an offer printout from four tables in DataSet dsReport: Offerte_Partnumber with the
    ''' offer lines, Offerte with the header, Clienti with the customer and Offerte_Condizioni with
    ''' the offer's conditions merged into one text. Every query filters on id_offerta, joined into
    ''' the SQL text as a number. With bolDesign the filled report opens in the designer instead of
    ''' a viewer tab.
    ''' </summary>
    Public Sub ReportClientiOfferta(ByVal id_offerta As Integer, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Offerta"

        dataSet = New DataSet("dsReport")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        'Offerte_Partnumber
        'Offerte
        'Clienti


        oReport.LoadLayout(m_Local_Dir_Report & "repClientiOfferte.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        sSQL = "set @row_num = 0; SELECT *, @row_num := @row_num + 1 as RigaIndex FROM Offerte_partnumber LEFT JOIN partnumber ON Offerte_partnumber.id_par=partnumber.id_sys " & _
        "WHERE Offerte_partnumber.id_off=" & id_offerta

        ' This is the query that runs. It returns every column of both joined tables plus
        ' RigaIndex, an empty text column on each line; a column name present in both tables comes
        ' back once per table, the adapter adding a numeric suffix to the repeat. The LEFT JOIN
        ' keeps an offer line whose part number is gone, with the part-number columns null.
        sSQL = " SELECT *, ''  AS RigaIndex FROM Offerte_partnumber LEFT JOIN partnumber ON Offerte_partnumber.id_par=partnumber.id_sys " & _
        "WHERE Offerte_partnumber.id_off=" & id_offerta

        ' The empty table created first is what oTable still holds if getDataTable fails under On
        ' Error Resume Next; it is then added to the DataSet in place of the named table.
        oTable = New DataTable
        oTable = getDataTable("Offerte_Partnumber", sSQL)
        dataSet.Tables.Add(oTable)

        ' Disposing a DataTable does not clear its rows, so the DataSet keeps the data while
        ' oTable is reused for the next query.
        oTable.Dispose()

        ' Header row of the offer; the LEFT JOIN keeps the offer when its payment type is missing,
        ' with Pagamento null.
        sSQL = "SELECT Offerte.*, tipo_pagamento.Descrizione AS Pagamento FROM Offerte LEFT JOIN tipo_pagamento ON Offerte.id_pag=tipo_pagamento.id_sys WHERE Offerte.id_sys=" & id_offerta

        oTable = New DataTable
        oTable = getDataTable("Offerte", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        ' Customer of the offer; località is repeated under the plain name localita for the
        ' layout.
        sSQL = "SELECT Clienti.*, clienti.località AS localita FROM Offerte, Clienti WHERE Offerte.id_cli=Clienti.id_sys AND Offerte.id_sys=" & id_offerta

        oTable = New DataTable
        oTable = getDataTable("Clienti", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        'Dati Condizioni Offerta
        sSQL = "SELECT Condizioni_Offerta.Descrizione FROM Offerte_Condizioni, Condizioni_Offerta " & _
               "WHERE Offerte_Condizioni.id_con=Condizioni_Offerta.id_sys AND Offerte_Condizioni.id_off=" & id_offerta & " ORDER By Offerte_Condizioni.Posizione"

        oTable = New DataTable
        ' The conditions, in Posizione order, become a single row with one upper-cased condition
        ' per line; an offer without conditions still gets one row, with an empty text.
        oTable = getDataTableRowUnic("Offerte_Condizioni", sSQL, "Descrizione")
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        oReport.DataSource = dataSet

        ' The designer opens on the filled DataSet, so the layout can be edited against this
        ' offer's data; oFrm is then never shown.
        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Builds an order printout the same way as the offer, from Ordine_Partnumber (order lines with
    ''' part code and description), Ordine (header with payment description) and Clienti, all
    ''' filtered on id_ordine.
    ''' </summary>
    Public Sub ReportClientiOrdini(ByVal id_ordine As Integer, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Ordine"

        dataSet = New DataSet("dsReport")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repClientiOrdine.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        sSQL = " SELECT partnumber.codice, partnumber.descrizione, ordini_partnumber.Item, ordini_partnumber.quantita, ordini_partnumber.prezzo, " & _
               "ordini_partnumber.stato " & _
               "FROM ordini_partnumber LEFT JOIN partnumber ON ordini_partnumber.id_par=partnumber.id_sys " & _
               "WHERE ordini_partnumber.id_ord=" & id_ordine

        oTable = New DataTable
        oTable = getDataTable("Ordine_Partnumber", sSQL)

        ' An order without lines gets one row with every column null, so Ordine_Partnumber is
        ' never empty when bound.
        If oTable.Rows.Count = 0 Then oTable.Rows.Add()

        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        ' The header's LEFT JOIN keeps the order when its payment type is missing.
        sSQL = "SELECT Ordini.*, tipo_pagamento.Descrizione AS Pagamento FROM Ordini LEFT JOIN tipo_pagamento ON Ordini.id_pag=tipo_pagamento.id_sys WHERE Ordini.id_sys=" & id_ordine

        oTable = New DataTable
        oTable = getDataTable("Ordine", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        sSQL = "SELECT Clienti.*, clienti.località AS localita FROM Ordini, Clienti WHERE Ordini.id_cli=Clienti.id_sys AND Ordini.id_sys=" & id_ordine

        oTable = New DataTable
        oTable = getDataTable("Clienti", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Prints a credit or debit note from the note_cd tables. sTipo "NC" gives the title Report
    ''' Nota Credito and any other value Report Nota Debito; both use the same layout, so the title
    ''' only names the tab and decides which open tab blocks the call. There is no On Error Resume
    ''' Next here, so a failure leaves the method with an exception.
    ''' </summary>
    Public Sub ReportClientiNotaCredito(ByVal id_nc As Integer, ByVal sTipo As String, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Nota Credito"

        dataSet = New DataSet("dsReport")

        If sTipo = "NC" Then
            sNomeForm = "Report Nota Credito"
        Else
            sNomeForm = "Report Nota Debito"
        End If

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repClientiNotaCredito.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        ' One row per note line. The description comes from the part number when the line refers
        ' to an invoice (id_fat > 0) and from the line itself otherwise; UM is always 'PZ' and
        ' aliquota is joined through the note header, so all lines share it. The column order
        ' codice, descrizione, anno, numero, UM, quantita, prezzo, aliquota matters: the extra
        ' note row below is filled by position.
        sSQL = "SELECT partnumber.codice, IF(note_cd_item.id_fat > 0, partnumber.descrizione , note_cd_item.descrizione) AS descrizione, fatture.anno, fatture.numero, " & _
                "'PZ' AS UM, note_cd_item.quantita, note_cd_item.prezzo, codice_iva.aliquota " & _
                "FROM note_cd " & _
                "INNER JOIN note_cd_item ON note_cd.id_sys=note_cd_item.id_not " & _
                "LEFT OUTER JOIN fatture ON note_cd_item.id_fat=fatture.id_sys " & _
                "LEFT OUTER JOIN partnumber ON note_cd_item.id_par=partnumber.id_sys " & _
                "LEFT OUTER JOIN codice_iva ON note_cd.id_iva = codice_iva.Id_sys " & _
                "WHERE note_cd.id_sys=" & id_nc

        oTable = New DataTable
        oTable = getDataTable("NoteCredito_Partnumber", sSQL)
        dataSet.Tables.Add(oTable)
        oTable.Dispose()

        sSQL = "SELECT note_cd.*, tipo_pagamento.Descrizione AS Pagamento, codice_iva.Aliquota, diciture.descrizione AS Dicitura " & _
           "FROM note_cd " & _
           "LEFT OUTER JOIN tipo_pagamento  ON note_cd.id_pag=tipo_pagamento.id_sys " & _
           "LEFT OUTER JOIN codice_iva ON note_cd.id_iva = codice_iva.Id_sys " & _
           "LEFT OUTER JOIN diciture ON note_cd.id_dic = diciture.Id_sys " & _
           "WHERE note_cd.id_sys=" & id_nc


        ' Header of the note with payment description, aliquota and dicitura text; the LEFT OUTER
        ' JOINs keep the note when any of these is missing.
        oTable = New DataTable
        oTable = getDataTable("NoteCredito", sSQL)
        dataSet.Tables.Add(oTable)

        Dim sNote_Local As String
        Dim dblNote_Qnt As String
        Dim dblNote_Prezzo As String
        Dim dblAliquot_Local As String
        Dim dataRow As DataRow

        ' The note must exist: with no header row, Rows(0) throws here. The four header values are
        ' read as text for the extra line below.
        sNote_Local = oTable.Rows(0).Item("note").ToString()
        dblNote_Qnt = oTable.Rows(0).Item("note_qnt").ToString()
        dblNote_Prezzo = oTable.Rows(0).Item("note_prezzo").ToString()
        dblAliquot_Local = oTable.Rows(0).Item("aliquota").ToString()


        ' A non-empty header note is appended as one more line: for note "Trasporto", note_qnt 1
        ' and note_prezzo 25 the lines table gains "-", "Trasporto", "", "", "", 1, 25 and the
        ' header aliquota. Tables(0) is NoteCredito_Partnumber only because it was added first, so
        ' reordering the Add calls changes which table gets the row.
        If sNote_Local <> String.Empty Then

            dataRow = dataSet.Tables(0).NewRow()

            dataRow(0) = "-"
            dataRow(1) = sNote_Local
            dataRow(2) = ""
            dataRow(3) = ""
            dataRow(4) = ""
            dataRow(5) = dblNote_Qnt
            dataRow(6) = dblNote_Prezzo
            dataRow(7) = dblAliquot_Local

            dataSet.Tables(0).Rows.Add(dataRow)

        End If

        oTable.Dispose()


        sSQL = "SELECT Clienti.*, clienti.località AS localita FROM note_cd, Clienti WHERE note_cd.id_cli=Clienti.id_sys AND note_cd.id_sys=" & id_nc

        oTable = New DataTable
        oTable = getDataTable("Clienti", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Builds the printout of one bolle row (id_ddt) from three tables: Bolle_Partnumber with the
    ''' shipped lines, Bolle with the header and Clienti with the customer.
    ''' </summary>
    Public Sub ReportClientiDDT(ByVal id_ddt As Integer, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report DDT"

        dataSet = New DataSet("dsReport")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        'Bolle_Partnumber
        'Bolle
        'Clienti

        oReport.LoadLayout(m_Local_Dir_Report & "repClientiDDT.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        ' Lines go from bolle_item through the acceptance to the part number; both are INNER
        ' JOINs, so a line whose acceptance or part number is missing is left out. The order
        ' reference comes through LEFT JOINs and is null when the acceptance has no order line,
        ' and data_ddt is already dd/mm/yyyy text from MySQL.
        sSQL = " SELECT partnumber.codice, partnumber.descrizione, bolle_item.qnt_spedita, accettazioni.riferimento_ciclo, " & _
                " Ordini.riferimento AS riferimento_ordine, ordini_partnumber.Item, accettazioni.numero_ddt, DATE_FORMAT(accettazioni.data_ddt,'%d/%m/%Y') AS data_ddt " & _
               "FROM bolle_item " & _
               "INNER JOIN accettazioni ON bolle_item.id_acc=accettazioni.id_sys " & _
               "INNER JOIN partnumber ON accettazioni.id_par=partnumber.id_sys " & _
               "LEFT JOIN ordini_partnumber ON accettazioni.id_rif=ordini_partnumber.id_sys " & _
               "LEFT JOIN ordini ON ordini_partnumber.id_ord=ordini.id_sys " & _
               "WHERE bolle_item.id_bol = " & id_ddt

        oTable = New DataTable
        oTable = getDataTable("Bolle_Partnumber", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        ' Both joins are INNER: a bolle row without a matching Vettori or causali_spedizioni row
        ' yields no header row at all.
        sSQL = "SELECT Bolle.*, Vettori.Nome AS Vettore, causali_spedizioni.Descrizione AS Causale " & _
               "FROM Bolle INNER JOIN Vettori ON Bolle.id_vet = Vettori.id_sys INNER JOIN causali_spedizioni ON Bolle.id_spe = causali_spedizioni.id_sys " & _
               "WHERE Bolle.id_sys=" & id_ddt

        oTable = New DataTable
        oTable = getDataTable("Bolle", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        sSQL = "SELECT Clienti.*, clienti.località AS localita FROM Bolle, Clienti WHERE Bolle.id_cli=Clienti.id_sys AND Bolle.id_sys=" & id_ddt

        oTable = New DataTable
        oTable = getDataTable("Clienti", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Builds a certificate printout for the lines of one bolle row (id_ddt). The master table
    ''' Certificati holds one row per shipped line with acceptance, part, order and customer data;
    ''' CertificatiNormative holds the flagged operations of those acceptances, and the relation
    ''' CertLav links them on id_acc so the layout can print each line's operations under it.
    ''' </summary>
    Public Sub ReportClientiCCO(ByVal id_ddt As Integer, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report CCO"

        dataSet = New DataSet("dsReport")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        ' Carica Certificati

        oReport.LoadLayout(m_Local_Dir_Report & "repClientiCCO.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        ' One row per bolle_item line of this bolle, in line order, with the customer data
        ' flattened into each row and località again as localita. The INNER JOINs drop a line
        ' whose bolle, customer, acceptance or part number is missing.
        sSQL = "SELECT bolle_item.id_acc, bolle_item.id_bol, bolle.data, bolle_item.numero_cc, accettazioni.anno, " & _
               "accettazioni.numero, accettazioni.riferimento_ciclo, accettazioni.tipo_stampa_cco, ordini.riferimento AS riferimento_ordine, " & _
               " partnumber.codice, partnumber.revisione, partnumber.descrizione, bolle_item.qnt_spedita, " & _
               " clienti.ragione, clienti.indirizzo, clienti.cap, clienti.località AS localita, clienti.provincia, " & _
               " clienti.nazione, clienti.piva, clienti.cfiscale, bolle_item.note " & _
               "FROM bolle_item " & _
                " INNER JOIN bolle ON bolle_item.id_bol=bolle.id_sys" & _
                " INNER JOIN Clienti ON bolle.id_cli=Clienti.id_sys" & _
               " INNER JOIN accettazioni ON bolle_item.id_acc=accettazioni.id_sys" & _
               " INNER JOIN partnumber ON accettazioni.id_par=partnumber.id_sys" & _
                " LEFT JOIN ordini_partnumber ON accettazioni.id_rif=ordini_partnumber.id_sys" & _
                " LEFT JOIN ordini ON ordini_partnumber.id_ord=ordini.id_sys" & _
                " WHERE bolle_item.id_bol = " & id_ddt & " ORDER BY bolle_item.id_sys"

        oTable = New DataTable
        oTable = getDataTable("Certificati", sSQL)
        dataSet.Tables.Add(oTable)

        ' The acceptance ids of the certificate rows are joined into a comma list for the IN
        ' clause below, e.g. "7,9,9"; repeats are kept. With no rows the list is "0", which
        ' keeps the IN clause valid SQL.
        Dim nID As Integer = 0
        Dim sListID_ACC As String = String.Empty

        For nID = 0 To oTable.Rows.Count - 1

            sListID_ACC = sListID_ACC & oTable.Rows(nID).Item("id_acc").ToString

            If nID < oTable.Rows.Count - 1 Then sListID_ACC = sListID_ACC & ","

        Next

        If sListID_ACC = String.Empty Then sListID_ACC = "0"

        oTable.Dispose()

        'Carica Lavorazioni con flag certificato
        sSQL = "SELECT lavorazioni.id_acc, CONCAT(normative.codice , ' (REV. ' , normative.revisione , ')' ) AS Codice, normative.revisione, normative.descrizione, " & _
            " magazzino_tipo.color, magazzino_tipo.specifica, accettazioni_dati_cco.* " & _
            " FROM lavorazioni INNER JOIN normative ON lavorazioni.id_nor = normative.id_sys" & _
            " LEFT JOIN magazzino_tipo ON lavorazioni.id_mag= magazzino_tipo.id_sys" & _
            " LEFT JOIN accettazioni_dati_cco ON lavorazioni.id_acc= accettazioni_dati_cco.id_acc " & _
            "WHERE normative.certificato_conformità=1 AND lavorazioni.id_acc IN (" & sListID_ACC & ") ORDER BY lavorazioni.id_acc, lavorazioni.posizione"

        oTable = New DataTable
        ' Only operations whose normativa has certificato_conformità = 1 are loaded, sorted by
        ' acceptance and then position. Codice reads like "X-100 (REV. 3)", and MySQL CONCAT
        ' returns null when revisione is null. The columns of accettazioni_dati_cco come along
        ' with each operation, null when the acceptance has none.
        oTable = getDataTable("CertificatiNormative", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        ' Certificati is the parent and CertificatiNormative the child on id_acc. Passing False
        ' creates no constraints, so a repeated id_acc in Certificati, as in the list "7,9,9", is
        ' allowed and both rows with id 9 show the same operations.
        dataSet.Relations.Add("CertLav", dataSet.Tables("Certificati").Columns("id_acc"), dataSet.Tables("CertificatiNormative").Columns("id_acc"), False)


        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub


    ''' <summary>
    ''' Prints a supplier shipment from one bolle row: Bolle_item with the shipped lines, Bolle with
    ''' header, carrier and reason, and Fornitori with the supplier reached through Bolle.id_for.
    ''' The comma joins in the lines query drop a line whose acceptance or part number is missing.
    ''' </summary>
    Public Sub ReportFornitoriSpedizioni(ByVal id_ddt As Integer, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Fornitori Spedizioni"

        dataSet = New DataSet("dsReport")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repFornitoriDDT.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        sSQL = "SELECT partnumber.codice, partnumber.descrizione, " & _
                " bolle_item.qnt_spedita, accettazioni.riferimento_ciclo FROM  " & _
                "accettazioni, bolle_item, partnumber  WHERE bolle_item.id_acc=accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys" & _
                " AND bolle_item.id_bol=" & id_ddt

        oTable = New DataTable
        oTable = getDataTable("Bolle_item", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        sSQL = "SELECT Bolle.*, Vettori.Nome AS Vettore, causali_spedizioni.Descrizione AS Causale " & _
               "FROM Bolle INNER JOIN Vettori ON Bolle.id_vet = Vettori.id_sys INNER JOIN causali_spedizioni ON Bolle.id_spe = causali_spedizioni.id_sys " & _
               "WHERE Bolle.id_sys=" & id_ddt

        oTable = New DataTable
        oTable = getDataTable("Bolle", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        sSQL = "SELECT Fornitori.*, Fornitori.località AS localita FROM Bolle, Fornitori WHERE Bolle.id_for=Fornitori.id_sys AND Bolle.id_sys=" & id_ddt & ""

        oTable = New DataTable
        oTable = getDataTable("Fornitori", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Prints a supplier order from one bolle row (id_ddt), with a price per line worked out here
    ''' and totals written into the header. The lines are read first, their prices set and summed in
    ''' a loop, and only then is the header read and given the totals, so the two tables must be
    ''' built in this order.
    ''' </summary>
    Public Sub ReportFornitoriOrdine(ByVal id_ddt As Integer, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Fornitori Ordine"
        Dim dblTotImponibile As Decimal = 0
        Dim i As Long = 0

        dataSet = New DataSet("dsReport")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repFornitoriOrdine.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        ' PrezzoFornitore starts as a copy of pallinatura_euro and is overwritten in the loop;
        ' bolle.id_for is repeated on each line so the loop can test the supplier per row.
        sSQL = "SELECT partnumber.codice, partnumber.descrizione, " & _
                " bolle_item.qnt_spedita, bolle_item.prezzo, accettazioni.riferimento_ciclo, " & _
                " partnumber.pallinatura_euro, partnumber.pallinatura_euro_1, partnumber.pallinatura_euro AS PrezzoFornitore, bolle.id_for " & _
                " FROM  " & _
                "accettazioni, bolle_item, bolle, partnumber " & _
                " WHERE bolle_item.id_acc=accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys AND " & _
                " bolle_item.id_bol=bolle.id_sys AND bolle_item.id_bol=" & id_ddt

        oTable = New DataTable
        oTable = getDataTable("Bolle_item", sSQL)


        i = 0
        For i = 0 To oTable.Rows.Count - 1

            ' Supplier id 39 takes pallinatura_euro_1 when it is not 0 and otherwise
            ' pallinatura_euro less 10 percent, so 50 becomes 50 − 5 = 45; every other supplier
            ' takes pallinatura_euro. FormatNumber rounds to two decimals and returns text; the 10
            ' percent branch is not rounded.
            If oTable.Rows(i).Item("id_for") = 39 Then

                If oTable.Rows(i).Item("pallinatura_euro_1") = 0 Then

                    oTable.Rows(i).Item("PrezzoFornitore") = oTable.Rows(i).Item("pallinatura_euro") - ((oTable.Rows(i).Item("pallinatura_euro") * 10) / 100)

                Else

                    oTable.Rows(i).Item("PrezzoFornitore") = FormatNumber(oTable.Rows(i).Item("pallinatura_euro_1"), 2)

                End If

            Else

                oTable.Rows(i).Item("PrezzoFornitore") = FormatNumber(oTable.Rows(i).Item("pallinatura_euro"), 2)

            End If

            ' Running taxable sum of price times shipped quantity: a price of 45 with qnt_spedita
            ' 10 adds 450.
            dblTotImponibile += (oTable.Rows(i).Item("PrezzoFornitore") * oTable.Rows(i).Item("qnt_spedita"))

        Next

        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        ' Imponibile, Iva and Totale come back as empty text columns so the totals can be written
        ' into them below.
        sSQL = "SELECT Bolle.*, Vettori.Nome AS Vettore, causali_spedizioni.Descrizione AS Causale, " & _
        "'' AS Imponibile, '' AS Iva, " & _
        " '' AS Totale " & _
               "FROM Bolle INNER JOIN Vettori ON Bolle.id_vet = Vettori.id_sys INNER JOIN causali_spedizioni ON Bolle.id_spe = causali_spedizioni.id_sys " & _
               "WHERE Bolle.id_sys=" & id_ddt

        oTable = New DataTable
        oTable = getDataTable("Bolle", sSQL)


        ' Totals go into the header's single row, if there is one: Iva is 22 percent of the sum
        ' and Totale the sum plus Iva, so a sum of 450 gives Imponibile 450.00, Iva 99.00 and
        ' Totale 549.00, all text with two decimals.
        If oTable.Rows.Count > 0 Then

            oTable.Rows(0).Item("Imponibile") = FormatNumber(dblTotImponibile, 2)
            oTable.Rows(0).Item("Iva") = FormatNumber(((dblTotImponibile * 22) / 100), 2)
            oTable.Rows(0).Item("Totale") = FormatNumber(dblTotImponibile + ((dblTotImponibile * 22) / 100), 2)

        End If

        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        sSQL = "SELECT Fornitori.*, Fornitori.località AS localita FROM Bolle, Fornitori WHERE Bolle.id_for=Fornitori.id_sys AND Bolle.id_sys=" & id_ddt & ""

        oTable = New DataTable
        oTable = getDataTable("Fornitori", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Prints a supplier order from ordini_fornitori and its material lines, with the same totals
    ''' as ReportFornitoriOrdine. It shares that method's form title, so while either report tab is
    ''' open the other call returns without doing anything.
    ''' </summary>
    Public Sub ReportFornitoriOrdine2(ByVal id_ord As Integer, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Fornitori Ordine"
        Dim dblTotImponibile As Decimal = 0
        Dim i As Long = 0

        dataSet = New DataSet("dsReport")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repFornitoriOrdine2.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        'Dati Articoli
        sSQL = "SELECT materiali.codice, IF(ordini_fornitori_materiali.id_mat > 0, materiali.descrizione, ordini_fornitori_materiali.note) AS descrizione, " & _
               " ordini_fornitori_materiali.quantita, ordini_fornitori_materiali.prezzo " & _
               " FROM ordini_fornitori_materiali LEFT OUTER Join  Materiali On ordini_fornitori_materiali.id_mat = Materiali.id_sys " & _
               " WHERE ordini_fornitori_materiali.id_ord = " & Val(id_ord)

        ' A line with a material (id_mat > 0) takes the material's description and a free line its
        ' note; the LEFT OUTER JOIN keeps free lines, whose codice is null.
        oTable = New DataTable
        oTable = getDataTable("Ordine_Item", sSQL)


        i = 0
        For i = 0 To oTable.Rows.Count - 1

            ' Taxable sum over all lines: lines of 10 × 3 and 5 × 2 give 40.
            dblTotImponibile += (oTable.Rows(i).Item("prezzo") * oTable.Rows(i).Item("quantita"))

        Next

        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        ' Unlike the bolle header queries, these joins are LEFT, so the order appears even without
        ' carrier, reason or payment type; Imponibile, Iva and Totale are empty text columns
        ' filled below.
        sSQL = "SELECT ordini_fornitori.*, Vettori.Nome AS Vettore, causali_spedizioni.Descrizione AS Causale, " & _
             " tipo_pagamento.Descrizione AS Pagamento, '' AS Imponibile, '' AS Iva, " & _
             " '' AS Totale FROM ordini_fornitori LEFT JOIN Vettori ON ordini_fornitori.id_vet = Vettori.id_sys" & _
             " LEFT JOIN causali_spedizioni ON ordini_fornitori.id_spe = causali_spedizioni.id_sys" & _
             " LEFT JOIN tipo_pagamento ON ordini_fornitori.id_pag = tipo_pagamento.id_sys " & _
               "WHERE ordini_fornitori.id_sys=" & id_ord

        oTable = New DataTable
        oTable = getDataTable("Ordine", sSQL)


        ' With a sum of 40 the header gets Imponibile 40.00, Iva 8.80 and Totale 48.80; an order
        ' id with no header row gets no totals.
        If oTable.Rows.Count > 0 Then

            oTable.Rows(0).Item("Imponibile") = FormatNumber(dblTotImponibile, 2)
            oTable.Rows(0).Item("Iva") = FormatNumber(((dblTotImponibile * 22) / 100), 2)
            oTable.Rows(0).Item("Totale") = FormatNumber(dblTotImponibile + ((dblTotImponibile * 22) / 100), 2)

        End If

        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        sSQL = "SELECT Fornitori.*, Fornitori.località AS localita FROM ordini_fornitori, Fornitori WHERE ordini_fornitori.id_for=Fornitori.id_sys AND ordini_fornitori.id_sys=" & id_ord & ""

        oTable = New DataTable
        oTable = getDataTable("Fornitori", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Prints a supplier receipt from one bolle row (id_ric) with the same three queries and table
    ''' names as ReportFornitoriSpedizioni; only the layout and the form title differ.
    ''' </summary>
    Public Sub ReportFornitoriRicezione(ByVal id_ric As Integer, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Fornitori Ricezione"

        dataSet = New DataSet("dsReport")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repFornitoriRicezione.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        sSQL = "SELECT partnumber.codice, partnumber.descrizione, " & _
                " bolle_item.qnt_spedita, accettazioni.riferimento_ciclo FROM  " & _
                "accettazioni, bolle_item, partnumber  WHERE bolle_item.id_acc=accettazioni.id_sys AND accettazioni.id_par=partnumber.id_sys" & _
                " AND bolle_item.id_bol=" & id_ric

        oTable = New DataTable
        oTable = getDataTable("Bolle_item", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        sSQL = "SELECT Bolle.*, Vettori.Nome AS Vettore, causali_spedizioni.Descrizione AS Causale " & _
               "FROM Bolle INNER JOIN Vettori ON Bolle.id_vet = Vettori.id_sys INNER JOIN causali_spedizioni ON Bolle.id_spe = causali_spedizioni.id_sys " & _
               "WHERE Bolle.id_sys=" & id_ric

        oTable = New DataTable
        oTable = getDataTable("Bolle", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        sSQL = "SELECT Fornitori.*, Fornitori.località AS localita FROM Bolle, Fornitori WHERE Bolle.id_for=Fornitori.id_sys AND Bolle.id_sys=" & id_ric & ""

        oTable = New DataTable
        oTable = getDataTable("Fornitori", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Prints the work sheet of one acceptance: the Accettazioni header, the Bolle shipments of its
    ''' lines and LavorazioniControlli with the operations and controls from
    ''' getDataTableLavorazioni. bolStampaRidotta picks a separate title, so a full and a reduced
    ''' sheet can be open at once, and is passed on to leave out the unflagged controls. There is no
    ''' error handler here.
    ''' </summary>
    Public Sub ReportStampaLavorazione(ByVal id_acc As Long, Optional ByVal bolStampaRidotta As Boolean = False, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim oTable As DataTable
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim sNomeForm As String = String.Empty

        If bolStampaRidotta = False Then
            sNomeForm = "Stampa Lavorazione"
        Else
            sNomeForm = "Stampa Lavorazione Ridotta"
        End If

        dataSet = New DataSet("dsReport")

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repLavorazione.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        ' The order data comes through the acceptance's Id_rif to an order line and its order;
        ' without that link oda, data_oda and q_oda are null.
        sSQL = "SELECT Partnumber.Codice, Partnumber.Descrizione, Accettazioni.riferimento_ciclo, Accettazioni.Materiale, Accettazioni.Specifica_materiale, " & _
                "Accettazioni.Numero, Accettazioni.Data_ricezione, Accettazioni.Numero_ddt, Accettazioni.Quantita, Clienti.Ragione AS Cliente, Programmi.Descrizione AS Programma, " & _
                " ordini.data AS data_oda, ordini.riferimento AS oda, ordini_partnumber.quantita AS q_oda" & _
                " FROM Accettazioni INNER JOIN Partnumber ON Accettazioni.Id_par = Partnumber.id_sys LEFT OUTER JOIN Programmi ON Partnumber.Id_Pro = Programmi.id_sys" & _
                " LEFT OUTER JOIN Clienti ON Accettazioni.Id_cli = Clienti.id_sys " & _
                " LEFT OUTER JOIN Ordini_Partnumber ON Accettazioni.Id_rif = Ordini_Partnumber.id_sys LEFT OUTER JOIN Ordini ON Ordini_Partnumber.id_ord = Ordini.id_sys" & _
                " WHERE(Accettazioni.Id_sys = " & id_acc & ")"
        oTable = New DataTable
        oTable = getDataTable("Accettazioni", sSQL)

        Dim oTableRif As DataTable

        If oTable.Rows.Count > 0 Then

            ' When the order reference is empty the link is searched the other way, for an order
            ' line whose id_acc is this acceptance; the first match fills the three order fields
            ' of the header row, and with no match they stay empty.
            If oTable.Rows(0).Item("oda").ToString() = String.Empty Then

                sSQL = "SELECT ordini.data AS data_oda, ordini.riferimento AS oda, ordini_partnumber.quantita AS q_oda " & _
                        "FROM ordini, ordini_partnumber " & _
                        " WHERE ordini_partnumber.id_ord=ordini.id_sys " & _
                        " AND ordini_partnumber.id_acc=" & id_acc

                oTableRif = New DataTable
                oTableRif = getDataTable("Riferimenti", sSQL)

                If oTableRif.Rows.Count > 0 Then

                    oTable.Rows(0).Item("data_oda") = oTableRif.Rows(0).Item("data_oda").ToString()
                    oTable.Rows(0).Item("oda") = oTableRif.Rows(0).Item("oda").ToString()
                    oTable.Rows(0).Item("q_oda") = oTableRif.Rows(0).Item("q_oda").ToString()

                End If

            End If

        End If

        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        ' Every shipment of this acceptance's lines, highest numero_cc first.
        sSQL = "SELECT bolle.numero, bolle.data, bolle_item.numero_cc, bolle_item.qnt_spedita " & _
               " FROM bolle, bolle_item " & _
               " WHERE bolle.id_sys=bolle_item.id_bol " & _
               " AND bolle_item.id_acc=" & id_acc & " ORDER BY bolle_item.numero_cc DESC"

        oTable = New DataTable
        oTable = getDataTable("Bolle", sSQL)
        dataSet.Tables.Add(oTable)

        oTable.Dispose()

        ' The built table is added as returned; it always has at least one row.
        dataSet.Tables.Add(getDataTableLavorazioni(id_acc, bolStampaRidotta))

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Prints a blank work sheet for a part number and customer with no acceptance, on the same
    ''' layout and under the same title as the full sheet of ReportStampaLavorazione, so either one
    ''' blocks the other. The header table is again named Accettazioni but holds only part code,
    ''' description, customer and program.
    ''' </summary>
    Public Sub ReportStampaLavorazionePN(ByVal id_par As Long, ByVal id_cli As Long, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim oTable As DataTable
        Dim sSQL As String = String.Empty
        Dim dataSet As DataSet
        Dim sNomeForm As String = "Stampa Lavorazione"

        dataSet = New DataSet("dsReport")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repLavorazione.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        ' The condition on partnumber_clienti.Id_cli in WHERE drops rows where the LEFT JOIN found
        ' nothing, so the header is empty unless the part is linked to this customer.
        sSQL = "SELECT Partnumber.Codice, Partnumber.Descrizione, " & _
                " Clienti.Ragione AS Cliente, Programmi.Descrizione AS Programma " & _
                " FROM Partnumber LEFT OUTER JOIN Programmi ON Partnumber.Id_Pro = Programmi.id_sys" & _
                " LEFT OUTER JOIN partnumber_clienti ON Partnumber.Id_sys = partnumber_clienti.id_par" & _
                " LEFT OUTER JOIN Clienti ON partnumber_clienti.Id_cli = Clienti.id_sys " & _
                " WHERE Partnumber.Id_sys = " & id_par & " AND partnumber_clienti.Id_cli = " & id_cli
        oTable = New DataTable
        oTable = getDataTable("Accettazioni", sSQL)

        dataSet.Tables.Add(oTable)
        oTable.Dispose()

        ' The operations come from the part's normative for this customer, with today's date and
        ' no recorded values.
        dataSet.Tables.Add(getDataTableLavorazioniPN(id_par, id_cli))

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

            frmMDI.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Builds LavorazioniControlli, one text row per control of each operation of the acceptance.
    ''' The operations are read twice on a first connection: once to collect their ids, then to
    ''' build rows. In between, the recorded controls of all those operations are filled into
    ''' oTable3 over a second connection. An operation with no recorded control falls back to its
    ''' normativa's template controls, fetched over a third. Separate connections are needed because
    ''' an open MySqlDataReader keeps its connection busy.
    ''' </summary>
    Private Function getDataTableLavorazioni(ByVal id_acc As Long, Optional ByVal bolStampaRidotta As Boolean = False) As DataTable

        Dim mycommand As New MySqlConnection
        Dim mycommand1 As New MySqlCommand
        Dim myReader1 As MySqlDataReader

        Dim mycommand2 As New MySqlConnection
        Dim mycommand3 As New MySqlCommand
        Dim adapter3 As New MySqlDataAdapter
        Dim oTable3 As New DataTable

        Dim mycommand4 As New MySqlConnection
        Dim mycommand5 As New MySqlCommand
        Dim adapter5 As New MySqlDataAdapter
        Dim oTable5 As New DataTable

        Dim oTable As DataTable
        Dim nIndex As Integer = 0
        Dim nIndexControlli As Integer = 0
        Dim sID_Lav As String = String.Empty


        oTable = New DataTable("LavorazioniControlli")

        'Creo la tabella temporanea in memoria
        oTable.Columns.Add("NumeroOperazione")
        oTable.Columns.Add("Specifica")
        oTable.Columns.Add("Descrizione")
        oTable.Columns.Add("Esito")
        oTable.Columns.Add("Data")
        oTable.Columns.Add("QntAvanzata")
        oTable.Columns.Add("QntScartata")
        oTable.Columns.Add("Timbro")


        ' Finally closes the reader and disposes commands, adapters and connections whether or not
        ' a step throws; with no Catch, an exception still goes back to the caller.
        Try
        mycommand.ConnectionString = m_ConnectionString
        mycommand.Open()

        mycommand2.ConnectionString = m_ConnectionString
        mycommand2.Open()

        mycommand4.ConnectionString = m_ConnectionString
        mycommand4.Open()

        mycommand1.Connection = mycommand

        mycommand1.CommandText = "SELECT lavorazioni.id_sys, lavorazioni.id_nor, normative.codice, normative.revisione, " & _
        " DATE_FORMAT(lavorazioni.data, '%d/%m/%Y') AS data, " & _
        " lavorazioni.qnt_inizio, lavorazioni.qnt_scarto, utenti.timbro" &
         " FROM lavorazioni " &
         " INNER JOIN normative ON lavorazioni.id_nor=normative.id_sys" &
         " LEFT JOIN utenti ON lavorazioni.id_col=utenti.id_sys" &
         " WHERE lavorazioni.id_acc=" & id_acc &
         " ORDER BY posizione"
        myReader1 = mycommand1.ExecuteReader()

        While myReader1.Read()

            ' Ids collect as "12,15," and the trailing comma is cut off below, giving "12,15";
            ' with no operation the list becomes "0" so the IN clause stays valid SQL.
            sID_Lav += myReader1("id_sys") & ","

        End While

        If Len(sID_Lav) > 0 Then
            sID_Lav = Mid(sID_Lav, 1, Len(sID_Lav) - 1)
        Else
            sID_Lav = "0"
        End If

        mycommand3 = New MySqlCommand
        mycommand3.Connection = mycommand2

        ' All recorded controls of the listed operations, with up to four described values each
        ' and the reduced-print flag.
        mycommand3.CommandText = "SELECT lavorazione_controlli.id_lav, controlli_normativa.descrizione, " & _
         " controlli_normativa.n_valori,controlli_normativa.tipo_val1, " & _
        " controlli_normativa.desc_val1, lavorazione_controlli.valore1, " & _
        " controlli_normativa.desc_val2, lavorazione_controlli.valore2, " & _
        " controlli_normativa.desc_val3, lavorazione_controlli.valore3, " & _
        " controlli_normativa.desc_val4, lavorazione_controlli.valore4, " & _
        " lavorazione_controlli.data, lavorazione_controlli.ora, " & _
        " controlli_normativa.stampa_ciclo_ridotto" &
         " FROM " & _
         " controlli_normativa, lavorazione_controlli " &
         " WHERE " &
         " lavorazione_controlli.id_con=controlli_normativa.id_sys" &
         " AND lavorazione_controlli.id_lav IN (" & sID_Lav & ")"

        'Inizializzo il DataAdapter
        adapter3 = New MySqlDataAdapter(mycommand3)
        adapter3.Fill(oTable3)


        ' Cicilo le normative  del ciclo
        myReader1.Close()
        ' A data reader only moves forward, so the operation query runs again to walk the
        ' operations a second time.
        myReader1 = mycommand1.ExecuteReader()

        Dim dataRowLav() As DataRow


        While myReader1.Read()

            ' nIndex numbers the operations from 1 in posizione order; for the operation with
            ' id_sys 12 the recorded controls are then picked from oTable3 with the filter
            ' "id_lav=12".
            nIndex += 1

            'Cerco le lavorazioni
            dataRowLav = oTable3.Select("id_lav=" & myReader1("id_sys"))



            ' No recorded control: the template controls of the operation's normativa are used
            ' instead, so a sheet for work not yet done still lists them.
            If dataRowLav.Length = 0 Then

                'Carico i controlli da oTable 2 Normative

                mycommand5 = New MySqlCommand()
                mycommand5.Connection = mycommand4

                ' The template rows get empty valore1 to valore4 and Data columns, so the loop
                ' below reads the same column names as for recorded controls.
                mycommand5.CommandText = "SELECT *, '' AS valore1, '' AS valore2, '' AS valore3, '' AS valore4, '' AS Data FROM " & _
                            " normative_controlli, controlli_normativa" & _
                            " WHERE normative_controlli.id_con = controlli_normativa.id_sys" & _
                            " AND id_nor=" & myReader1("id_nor")

                'Inizializzo il DataAdapter
                adapter5 = New MySqlDataAdapter(mycommand5)
                oTable5 = New DataTable()
                adapter5.Fill(oTable5)

                ' When the operation's id_nor is positive this filter keeps every fetched row,
                ' since all of them carry it; it turns the table into the same DataRow array the
                ' recorded case uses.
                dataRowLav = oTable5.Select("id_nor>0")

            End If

            For Each dataRow As DataRow In dataRowLav

                Dim values As String = String.Empty


                'Verifico se il controllo ha dei valori in ingresso 
                'e li concatenon in values
                If dataRow("n_valori") = 0 Then values = String.Empty

                ' values lists as many "description=value" pairs as n_valori says, at most four,
                ' separated by three spaces: n_valori 2 with desc_val1 "Spessore", valore1 "30",
                ' desc_val2 "Esito", valore2 "OK" gives "Spessore=30   Esito=OK". A first value
                ' with tipo_val1 4 is passed through GetDatiBarcodeVernice before being written.
                If dataRow("n_valori") > 0 Then

                    If dataRow("tipo_val1") = 4 Then

                        values += dataRow("desc_val1") & "=" & GetDatiBarcodeVernice(dataRow("valore1"))


                    Else

                        values += dataRow("desc_val1") & "=" & dataRow("valore1").ToString()


                    End If
                End If

                If dataRow("n_valori") > 1 Then values += "   " & dataRow("desc_val2").ToString() & "=" & dataRow("valore2").ToString()
                If dataRow("n_valori") > 2 Then values += "   " & dataRow("desc_val3").ToString() & "=" & dataRow("valore3").ToString()
                If dataRow("n_valori") > 3 Then values += "   " & dataRow("desc_val4").ToString() & "=" & dataRow("valore4").ToString()

                Dim sDate As String = String.Empty
                sDate = dataRow("data").ToString()

                ' A control without its own date takes the operation date, which the query already
                ' formats as dd/mm/yyyy (empty for an operation not done yet). Any text that parses as a date is then reprinted in the
                ' short date format of the current culture.
                If sDate = String.Empty Then sDate = myReader1("data").ToString
                If IsDate(sDate) = True Then sDate = FormatDateTime(sDate, vbShortDate)

                ' The first control of an operation carries the operation number and the normativa
                ' as "code rev.revision", e.g. "3" and "N-12 rev.B"; later controls are numbered
                ' "3.1", "3.2" with a blank specification. Every row repeats the operation's
                ' quantities and stamp.
                If nIndexControlli = 0 Then

                    oTable.Rows.Add(nIndex,
                                myReader1("codice") & " rev." & myReader1("revisione"),
                                dataRow("descrizione"),
                                values,
                                sDate,
                                myReader1("qnt_inizio"),
                                myReader1("qnt_scarto"),
                                myReader1("timbro"))

                Else

                    If Not bolStampaRidotta Then

                        oTable.Rows.Add(nIndex & "." & nIndexControlli,
                                    " ",
                                    dataRow("descrizione"),
                                    values,
                                    sDate,
                                    myReader1("qnt_inizio"),
                                    myReader1("qnt_scarto"),
                                    myReader1("timbro"))

                    Else

                        ' In the reduced sheet a later control is kept only when
                        ' stampa_ciclo_ridotto reads "1"; the first control of each operation is
                        ' always kept.
                        If dataRow("stampa_ciclo_ridotto").ToString() = "1" Then

                            oTable.Rows.Add(nIndex & "." & nIndexControlli,
                                            " ",
                                            dataRow("descrizione"),
                                            values,
                                            sDate,
                                            myReader1("qnt_inizio"),
                                            myReader1("qnt_scarto"),
                                            myReader1("timbro"))
                        End If

                    End If
                End If

                ' The counter also grows for controls the reduced sheet skips, so numbering keeps
                ' its gaps: if 3.1 is skipped, the next printed row is still 3.2.
                nIndexControlli += 1
            Next

            ' Control numbering restarts for each operation.
            nIndexControlli = 0

            adapter3.Dispose()
            mycommand3.Dispose()

        End While

        Finally
        If myReader1 IsNot Nothing Then myReader1.Close()

        mycommand1.Dispose()
        mycommand.Dispose()

        adapter3.Dispose()
        mycommand3.Dispose()
        mycommand2.Dispose()

        adapter5.Dispose()
        mycommand5.Dispose()
        mycommand4.Dispose()
        End Try

        ' An acceptance with no operations still yields one empty row for the layout.
        If oTable.Rows.Count = 0 Then oTable.Rows.Add()

        Return oTable

    End Function

    ''' <summary>
    ''' Builds the same LavorazioniControlli table for a part number and customer, from the
    ''' normative linked to that pair in partnumber_normative order. Each normativa gives one row
    ''' numbered 1, 2, … with today's date, QntAvanzata 1 and zeros, followed by one row per
    ''' template control numbered from .0: a normativa with two controls gives "2", "2.0" and "2.1".
    ''' </summary>
    Private Function getDataTableLavorazioniPN(ByVal id_par As Long, ByVal id_cli As Long) As DataTable

        Dim mycommand As New MySqlConnection
        Dim mycommand1 As New MySqlCommand
        Dim myReader1 As MySqlDataReader

        Dim mycommand2 As New MySqlConnection
        Dim mycommand3 As New MySqlCommand
        Dim adapter3 As New MySqlDataAdapter
        Dim oTable3 As New DataTable

        Dim mycommand4 As New MySqlConnection
        Dim mycommand5 As New MySqlCommand
        Dim adapter5 As New MySqlDataAdapter
        Dim oTable5 As New DataTable

        Dim oTable As DataTable
        Dim nIndex As Integer = 0


        oTable = New DataTable("LavorazioniControlli")

        'Creo la tabella temporanea in memoria
        Dim stmp As String = String.Empty
        oTable.Columns.Add("NumeroOperazione")
        oTable.Columns.Add("Specifica")
        oTable.Columns.Add("Descrizione")
        oTable.Columns.Add("Esito")
        oTable.Columns.Add("Data")
        oTable.Columns.Add("QntAvanzata")
        oTable.Columns.Add("QntScartata")
        oTable.Columns.Add("Timbro")


        mycommand.ConnectionString = m_ConnectionString
        mycommand.Open()

        mycommand2.ConnectionString = m_ConnectionString
        mycommand2.Open()

        mycommand4.ConnectionString = m_ConnectionString
        mycommand4.Open()

        mycommand1.Connection = mycommand

        mycommand1.CommandText = "SELECT normative.* " & _
                "FROM partnumber, partnumber_clienti, partnumber_normative, normative " & _
                " WHERE partnumber_clienti.id_par=partnumber.id_sys" & _
                " AND partnumber_normative.id_pac=partnumber_clienti.id_sys" & _
                " AND partnumber_normative.id_nor=normative.id_sys" & _
                 " AND partnumber.id_sys=" & id_par & " AND partnumber_clienti.id_cli=" & id_cli & " ORDER BY partnumber_normative.posizione"
        ' The reader on the first connection walks the normative while each template query runs on
        ' the third connection, since an open reader keeps its own connection busy.
        myReader1 = mycommand1.ExecuteReader()

        Dim nIndex_Controlli As Integer = 0

        While myReader1.Read()

            nIndex += 1

            oTable.Rows.Add(nIndex, myReader1("codice") & " rev." & myReader1("revisione"), myReader1("descrizione"), "", FormatDateTime(Today, vbShortDate), 1, 0, 0)

            'Carico i controlli da oTable 2 Normative

            mycommand5 = New MySqlCommand()
            mycommand5.Connection = mycommand4

            ' Template controls carry empty values, so a control with two values prints as
            ' "Spessore=   Esito=".
            mycommand5.CommandText = "SELECT *, '' AS valore1, '' AS valore2, '' AS valore3, '' AS valore4 FROM " & _
                        " normative_controlli, controlli_normativa" & _
                        " WHERE normative_controlli.id_con = controlli_normativa.id_sys" & _
                        " AND id_nor=" & myReader1("id_sys")

            'Inizializzo il DataAdapter
            adapter5 = New MySqlDataAdapter(mycommand5)
            oTable5 = New DataTable()
            adapter5.Fill(oTable5)

            For Each dataRow As DataRow In oTable5.Rows

                Dim values As String = String.Empty

                'Verifico se il controllo ha dei valori in ingresso 
                'e li concatenon in values
                If dataRow("n_valori") = 0 Then values = String.Empty

                If dataRow("n_valori") > 0 Then

                    If dataRow("tipo_val1") = 4 Then

                        values += dataRow("desc_val1") & "=" & GetDatiBarcodeVernice(dataRow("valore1"))


                    Else

                        values += dataRow("desc_val1") & "=" & dataRow("valore1").ToString()


                    End If
                End If

                If dataRow("n_valori") > 1 Then values += "   " & dataRow("desc_val2").ToString() & "=" & dataRow("valore2").ToString()
                If dataRow("n_valori") > 2 Then values += "   " & dataRow("desc_val3").ToString() & "=" & dataRow("valore3").ToString()
                If dataRow("n_valori") > 3 Then values += "   " & dataRow("desc_val4").ToString() & "=" & dataRow("valore4").ToString()


                ' Controls repeat today's date and the quantities 1, 0, 0 of their normativa row.
                oTable.Rows.Add(nIndex & "." & nIndex_Controlli, " ", dataRow("descrizione"), values, FormatDateTime(Today, vbShortDate), 1, 0, 0)
                nIndex_Controlli += 1

            Next

            nIndex_Controlli = 0

            adapter3.Dispose()
            mycommand3.Dispose()

        End While

        myReader1.Close()

        mycommand1.Dispose()
        mycommand.Dispose()

        adapter3.Dispose()
        mycommand3.Dispose()
        mycommand2.Dispose()

        adapter5.Dispose()
        mycommand5.Dispose()
        mycommand4.Dispose()

        ' With no linked normativa the table still gets one empty row.
        If oTable.Rows.Count = 0 Then oTable.Rows.Add()

        Return oTable

    End Function


    ''' <summary>
    ''' Lists the active controls (Flag='A') of one group id_grn, ordered by posizione and then id.
    ''' Codice is the control's id_sys, and Numero is set here from the row's place in the result.
    ''' </summary>
    Public Sub ReportGruppiNormative(ByVal nIdGruppo As Long, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim mycommand As MySqlCommand
        Dim adapter As MySqlDataAdapter
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Gruppi Normativa"
        Dim i As Integer = 0

        adapter = New MySqlDataAdapter
        dataSet = New DataSet("dsGruppiNormativa")
        oTable = New DataTable("GruppiNormativa")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        oReport.LoadLayout(m_Local_Dir_Report & "repGruppiNormative.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        mycommand = New MySqlCommand("SELECT id_sys, '' AS Numero, id_sys AS Codice, Tipo_Controllo AS Tipo, Descrizione, Revisione FROM Controlli_Normativa " & _
                                     "WHERE id_grn=" & Val(nIdGruppo) & " AND Flag='A' ORDER BY posizione, id_sys", connDB)

        adapter.SelectCommand = mycommand
        adapter.Fill(oTable)


        ' Rows are numbered "1.1", "1.2", … in result order, so the third row gets "1.3".
        For i = 0 To oTable.Rows.Count - 1

            oTable.Rows.Item(i).Item("Numero") = "1." & CStr(i + 1)

        Next

        adapter.Dispose()
        mycommand.Dispose()

        dataSet.Tables.Add(oTable)

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

        End If

    End Sub

    ''' <summary>
    ''' Lists the revisions of one group, newest date first, matching the group id against
    ''' normative_gruppi_revisione.id_nor. It uses the same form title as ReportGruppiNormative, so
    ''' while one is open the other returns at once.
    ''' </summary>
    Public Sub ReportGruppiNormativeRevisioni(ByVal nIdGruppo As Long, Optional ByVal bolDesign As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim mycommand As MySqlCommand
        Dim adapter As MySqlDataAdapter
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Gruppi Normativa"

        adapter = New MySqlDataAdapter
        dataSet = New DataSet("dsGruppiNormativa")
        oTable = New DataTable("GruppiNormativa")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        oReport.LoadLayout(m_Local_Dir_Report & "repGruppiNormativeRevisioni.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        mycommand = New MySqlCommand("SELECT Data, Revisione, Note, " & _
                                     "id_usr AS CodUtente " & _
                                     " FROM normative_gruppi_revisione WHERE id_nor=" & Val(nIdGruppo) & " ORDER BY data DESC", connDB)

        adapter.SelectCommand = mycommand
        adapter.Fill(oTable)

        adapter.Dispose()
        mycommand.Dispose()

        dataSet.Tables.Add(oTable)

        oReport.DataSource = dataSet

        If bolDesign Then

            oReport.ShowDesignerDialog()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

        End If

    End Sub

    ''' <summary>
    ''' Exports the result of any query to a PDF file and opens it, with no report layout: a hidden
    ''' grid bound to the rows does the formatting. No parameters, open-tab check or wait cursor are
    ''' involved.
    ''' </summary>
    Public Sub ReportSQL(ByRef sSQL As String)

        ' We need a grid control for the printing service to work.
        ' Create one and add an invisible GridView (which isn't added to GridControl.Views collection).
        Dim gridControl As New DevExpress.XtraGrid.GridControl()
        Dim gridView As New DevExpress.XtraGrid.Views.Grid.GridView()
        Dim sPath As String = String.Empty

        gridControl.Name = "gridStatusControl"
        gridControl.MainView = gridView
        gridView.Name = "gridStatusGridView"
        gridView.GridControl = gridControl
        gridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {gridView})

        gridControl.DataSource = getDataTable("Data", sSQL)

        ' The grid sits on no form, so it gets its own BindingContext, and ForceInitialize binds
        ' the data and builds the columns before the export reads them.
        gridControl.BindingContext = New BindingContext()
        gridControl.ForceInitialize()

        ' A new GUID names each file, so every call writes a separate PDF in m_Local_Dir_Temp,
        ' which must end with a path separator.
        sPath = m_Local_Dir_Temp & Guid.NewGuid.ToString & ".pdf"
        gridControl.ExportToPdf(sPath)
        Process.Start(sPath)

        gridControl.Dispose()
        gridView.Dispose()


    End Sub


    ''' <summary>
    ''' Prints the Segnalazione Anomalia report for one lavorazione_controlli row, whose id_sys is
    ''' id_lav. The comma joins are inner, so the row is found only when its operation, normativa,
    ''' acceptance, customer, part number and program all exist; otherwise the table is empty and no
    ''' progressive number is set.
    ''' </summary>
    Public Sub ReportSegnalazioneAnomalia(ByVal id_lav As Long, Optional ByVal bolDesigner As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim mycommand As MySqlCommand
        Dim adapter As MySqlDataAdapter
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Segnalazione Anomalia"
        Dim sSQL As String = String.Empty

        adapter = New MySqlDataAdapter
        dataSet = New DataSet("dsDati")
        oTable = New DataTable("dtTable")

        On Error Resume Next

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        oReport.LoadLayout(m_Local_Dir_Report & "repSegnalazioneAnomalia.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        sSQL = "SELECT lavorazione_controlli.id_sys, lavorazione_controlli.Data, " & _
                " normative.descrizione, lavorazione_controlli.qnt_scarto, accettazioni.quantita, " & _
                " accettazioni.id_par, accettazioni.numero, accettazioni.data_ricezione, clienti.ragione AS Cliente, " & _
                " Programmi.Descrizione AS Programma, Partnumber.Codice AS CodicePN, Partnumber.Descrizione AS DescrizionePN, lavorazioni.id_col, lavorazione_controlli.serial_number, " & _
                " lavorazione_controlli.Note, lavorazione_controlli.Causa, lavorazione_controlli.Correzione, lavorazione_controlli.Azione, " & _
                " '' AS Progressivo" & _
                " FROM lavorazione_controlli, lavorazioni, normative, accettazioni, clienti, Partnumber, Programmi" & _
                " WHERE lavorazione_controlli.id_lav=lavorazioni.id_sys AND lavorazioni.id_nor=normative.id_sys AND lavorazioni.id_acc=accettazioni.id_sys" & _
                " AND accettazioni.id_cli=clienti.id_sys AND Accettazioni.id_par = Partnumber.id_sys  AND Partnumber.id_pro=Programmi.id_sys AND lavorazione_controlli.id_sys=" & id_lav

        mycommand = New MySqlCommand(sSQL, connDB)

        adapter.SelectCommand = mycommand
        adapter.Fill(oTable)

        adapter.Dispose()
        mycommand.Dispose()

        ' The empty Progressivo column receives the value getProgressivoByID returns for the key
        ' "SEG-ANO" and this id.
        If oTable.Rows.Count > 0 Then oTable.Rows(0).Item("Progressivo") = getProgressivoByID("SEG-ANO", id_lav)

        dataSet.Tables.Add(oTable)

        oReport.DataSource = dataSet

        If bolDesigner Then

            oReport.ShowDesigner()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

        End If

    End Sub

    ''' <summary>
    ''' Lists each customer's part numbers with their price list data, one customer when id_cli is
    ''' above 0 and all customers otherwise, sorted by customer and part code. The Normative column
    ''' of each row is filled here with the descriptions of the normative linked to that
    ''' part-customer pair.
    ''' </summary>
    Public Sub ReportClientiListini(Optional ByVal id_cli As Integer = 0, Optional ByVal bolDesigner As Boolean = False)

        Dim oFrm As New frmReportViewer
        Dim oReport As New XtraReport
        Dim mycommand As MySqlCommand
        Dim adapter As MySqlDataAdapter
        Dim dataSet As DataSet
        Dim oTable As DataTable
        Dim sNomeForm As String = "Report Listini Clienti"
        Dim sSQL As String = String.Empty

        adapter = New MySqlDataAdapter
        dataSet = New DataSet("dsDati")
        oTable = New DataTable("Clienti")

        On Error Resume Next

        Dim oTableNormative As DataTable

        ' The whole part-customer to normativa link table is loaded once as a lookup keyed by
        ' partnumber_clienti.id_sys; it never goes into the DataSet, so its empty table name does
        ' not matter.
        oTableNormative = getDataTable("", "SELECT partnumber_clienti.id_sys, Normative.codice, Normative.descrizione " & _
                                       " FROM partnumber_normative " & _
                                       " INNER JOIN partnumber_clienti " & _
                                       " ON partnumber_normative.id_pac=partnumber_clienti.id_sys " & _
                                       " INNER JOIN Normative " & _
                                       " ON Partnumber_Normative.id_nor=Normative.id_sys ")

        If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub

        oReport.LoadLayout(m_Local_Dir_Report & "repClientiListini.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        ' Normative starts as a single space, so a row with no linked normativa keeps a blank
        ' cell.
        sSQL = "SELECT Partnumber_Clienti.id_sys, Clienti.Ragione AS Cliente, Partnumber.Codice AS CodicePN, " & _
                " Partnumber.Descrizione AS Partnumber, Partnumber_Clienti.Listino, Partnumber_Clienti.data_listino, " & _
                "' ' AS Normative" & _
                " FROM Partnumber_Clienti, Clienti, Partnumber" & _
                " WHERE Partnumber_Clienti.id_par = Partnumber.id_sys " & _
                " AND Partnumber_Clienti.id_cli=Clienti.id_sys"

        ' id_cli 5 adds AND Partnumber_Clienti.id_cli='5'; MySQL compares the quoted text with the
        ' numeric column.
        If id_cli > 0 Then sSQL = sSQL & " AND Partnumber_Clienti.id_cli='" & id_cli & "'"
        sSQL = sSQL & " ORDER BY Clienti.Ragione, Partnumber.Codice"

        mycommand = New MySqlCommand(sSQL, connDB)

        adapter.SelectCommand = mycommand
        adapter.Fill(oTable)

        adapter.Dispose()
        mycommand.Dispose()

        For Each dataRowP As DataRow In oTable.Rows

            Dim sListinoProgrammi As String = String.Empty
            ' For the row with id_sys 15 the lookup is filtered with "id_sys=15".
            Dim oTableN As DataTable = getDataTableFilter(oTableNormative, "id_sys=" & dataRowP("id_sys"))


            For Each dataRowN As DataRow In oTableN.Rows

                ' Descriptions are joined with "; " and a line break each, e.g. "Norm A; " CRLF
                ' "Norm B; " CRLF.
                sListinoProgrammi += dataRowN("descrizione") & "; " & vbCrLf

            Next

            If sListinoProgrammi <> String.Empty Then

                dataRowP.BeginEdit()
                dataRowP("Normative") = sListinoProgrammi.ToString()
                dataRowP.EndEdit()

            End If

        Next


        dataSet.Tables.Add(oTable)

        oReport.DataSource = dataSet


        If bolDesigner Then

            oReport.ShowDesigner()

        Else

            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")

        End If

    End Sub

    ''' <summary>
    ''' Returns a new table with the schema of oTable and copies of the rows matching sFilter, a
    ''' DataTable.Select expression; oTable itself is left unchanged. An empty filter matches every
    ''' row, and a filter that matches nothing gives an empty table with the same columns.
    ''' </summary>
    Public Function getDataTableFilter(ByRef oTable As DataTable, ByVal sFilter As String) As DataTable

        Dim newTable As DataTable
        Dim mRow As DataRow()

        mRow = oTable.Select(sFilter)

        ' Clone copies the columns and constraints but no rows; ImportRow then copies each match
        ' with its values and row state.
        newTable = oTable.Clone()

        For Each dataRow As DataRow In mRow
            newTable.ImportRow(dataRow)
        Next

        Return newTable

    End Function

    ''' <summary>
    ''' Like getDataTable, with the document id passed as the parameter @id of the query.
    ''' </summary>
    Private Function getDataTableId(ByVal sNameTable As String, ByVal sSQL As String, ByVal id As Long) As DataTable

        Dim adapter As New MySqlDataAdapter
        Dim sqlComm As New MySqlCommand(sSQL, connDB)
        Dim oTable As New DataTable(sNameTable)

        ' Every @id in the query text takes this one value, so a query can use it several times;
        ' it travels as a parameter value, not as text joined into the SQL.
        sqlComm.Parameters.AddWithValue("@id", id)
        adapter.SelectCommand = sqlComm
        adapter.Fill(oTable)

        adapter.Dispose()
        sqlComm.Dispose()

        Return oTable
    End Function

    ''' <summary>
    ''' Shows a prepared report: designer (bolDesign), straight print (bolStampa), PDF written in
    ''' m_Local_Dir_Temp (bolEsporta), the same PDF opened (bolPdf), otherwise a viewer tab.
    ''' </summary>
    Private Sub ReportMostra(ByRef oReport As XtraReport, ByVal sNomeForm As String, ByVal bolDesign As Boolean, ByVal bolStampa As Boolean, ByVal bolEsporta As Boolean, Optional ByVal bolPdf As Boolean = False)

        ' The PDF is named after the form title, e.g. "Report Test Vernice.pdf", so exporting the
        ' same title again overwrites the earlier file.
        Dim sFilePdf As String = m_Local_Dir_Temp & sNomeForm & ".pdf"

        ' The flags are checked in the fixed order designer, print, PDF, viewer, and the first
        ' true one wins; only the viewer branch checks for an open tab, so printing and export run
        ' even while the same report is shown.
        If bolDesign Then
            oReport.ShowDesignerDialog()
        ElseIf bolStampa Then
            oReport.Print()
        ElseIf bolEsporta Or bolPdf Then
            oReport.ExportToPdf(sFilePdf)
            If bolPdf Then Process.Start(sFilePdf)
        Else
            If frmMDI.getFormExist(sNomeForm) = True Then Exit Sub
            Dim oFrm As New frmReportViewer
            oFrm.mReport = oReport
            frmMDI.openFormDocument(oFrm, sNomeForm, "")
        End If

    End Sub

    Public Sub ReportClientiFattura(ByVal id_fat As Integer, Optional ByVal bolDesign As Boolean = False, Optional ByVal bolStampa As Boolean = False, Optional ByVal bolEsporta As Boolean = False, Optional ByVal bolPdf As Boolean = False)

        Dim oReport As New XtraReport
        Dim dataSet As New DataSet("dsReport")
        Dim oTable As DataTable
        Dim sSQL As String = String.Empty
        Dim sNomeForm As String = "Report Fattura"

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repClientiFattura.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        ' Header with payment description, the codice_iva rate (Aliquota) and description (Iva)
        ' and the dicitura; the LEFT OUTER JOINs keep the invoice when any of these is missing.
        sSQL = "SELECT fatture.*, tipo_pagamento.Descrizione AS Pagamento, codice_iva.Aliquota, codice_iva.Descrizione AS Iva, diciture.descrizione AS Dicitura " & _
               "FROM fatture " & _
               "LEFT OUTER JOIN tipo_pagamento ON fatture.id_pag=tipo_pagamento.id_sys " & _
               "LEFT OUTER JOIN codice_iva ON fatture.id_iva=codice_iva.id_sys " & _
               "LEFT OUTER JOIN diciture ON fatture.id_dic=diciture.id_sys " & _
               "WHERE fatture.id_sys=@id"
        oTable = getDataTableId("Fatture", sSQL, id_fat)
        ' The header sets the title: Anno 24 and Numero 118 give "Report Fattura 24-118", which
        ' also names the exported PDF.
        dataSet.Tables.Add(oTable)
        ' Alt+F12 on an empty form passes id 0: no row, and the designer opens on the bare name.
        If oTable.Rows.Count > 0 Then sNomeForm = "Report Fattura " & oTable.Rows(0)("Anno").ToString & "-" & oTable.Rows(0)("Numero").ToString

        ' Each row carries its own VAT rate; id_ddt is the bolle_item line, and the DDT reference
        ' is empty for free rows.
        sSQL = "SELECT fatture_item.pn_codice, fatture_item.pn_descrizione, fatture_item.pn_qnt, fatture_item.prezzo, " & _
               "fatture_item.pn_qnt * fatture_item.prezzo AS importo, codice_iva.aliquota, fatture_item.note, " & _
               "IFNULL(CONCAT(bolle.numero, ' del ', DATE_FORMAT(bolle.data,'%d/%m/%Y')), '') AS ddt " & _
               "FROM fatture_item " & _
               "LEFT OUTER JOIN codice_iva ON fatture_item.id_iva=codice_iva.id_sys " & _
               "LEFT OUTER JOIN bolle_item ON fatture_item.id_ddt=bolle_item.id_sys " & _
               "LEFT OUTER JOIN bolle ON bolle_item.id_bol=bolle.id_sys " & _
               "WHERE fatture_item.id_fat=@id ORDER BY fatture_item.id_sys"
        ' importo is worked out by MySQL per row: pn_qnt 3 and prezzo 12.50 give 37.50, and a null
        ' in either gives null.
        oTable = getDataTableId("Fatture_Item", sSQL, id_fat)
        dataSet.Tables.Add(oTable)

        ' The customer is reached through fatture.id_cli.
        sSQL = "SELECT Clienti.*, clienti.località AS localita FROM fatture, Clienti WHERE fatture.id_cli=Clienti.id_sys AND fatture.id_sys=@id"
        oTable = getDataTableId("Clienti", sSQL, id_fat)
        dataSet.Tables.Add(oTable)

        oReport.DataSource = dataSet

        ReportMostra(oReport, sNomeForm, bolDesign, bolStampa, bolEsporta, bolPdf)

        frmMDI.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' A stock document (materiali_documenti) of type C, S or A with its movements; the recipient
    ''' is a supplier for a load and a customer for an unload.
    ''' </summary>
    Private Sub ReportDocumentoMagazzino(ByVal id_doc As Long, ByVal sTipo As String, ByVal sLayout As String, ByVal sNomeForm As String, ByVal bolDesign As Boolean, ByVal bolStampa As Boolean, ByVal bolEsporta As Boolean)

        Dim oReport As New XtraReport
        Dim dataSet As New DataSet("dsReport")
        Dim sSQL As String = String.Empty
        ' sDestinatario is SQL text joined into the header query: "''" gives an empty Destinatario
        ' for type A, while C and S replace it with a subquery on fornitori or clienti by id_des.
        ' sTabRif is the tag that picks the item rows, ALLMAG unless the type is C or S.
        Dim sDestinatario As String = "''"
        Dim sTabRif As String = "ALLMAG"

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & sLayout)

        'Set Parametri Report
        ReportSetParamater(oReport)

        If sTipo = "C" Then sDestinatario = "(SELECT Ragione FROM fornitori WHERE fornitori.id_sys=materiali_documenti.id_des)"
        If sTipo = "S" Then sDestinatario = "(SELECT Ragione FROM clienti WHERE clienti.id_sys=materiali_documenti.id_des)"
        ' The movements are tagged as the forms save them (an alignment writes C and S rows).
        If sTipo = "C" Then sTabRif = "CARMAG"
        If sTipo = "S" Then sTabRif = "SCAMAG"

        sSQL = "SELECT materiali_documenti.*, " & sDestinatario & " AS Destinatario, " & _
               "materiali_documenti_causali.Descrizione AS Causale, materiali_depositi.Descrizione AS Deposito " & _
               "FROM materiali_documenti " & _
               "LEFT OUTER JOIN materiali_documenti_causali ON materiali_documenti.id_cau=materiali_documenti_causali.id_sys " & _
               "LEFT OUTER JOIN materiali_depositi ON materiali_documenti.id_dep=materiali_depositi.id_sys " & _
               "WHERE materiali_documenti.id_sys=@id"
        dataSet.Tables.Add(getDataTableId("Documento", sSQL, id_doc))

        ' Items must point at an existing material, since the join to materiali is INNER, while
        ' the unit of measure is optional. Lines are matched on Id_rif and Tab_rif together, so
        ' rows of another document type with the same id are not picked up.
        sSQL = "SELECT materiali.Codice, materiali.Descrizione, unita_misura.Descrizione AS UM, materiali_documenti_item.quantita, " & _
               "materiali_documenti_item.prezzo, materiali_documenti_item.Note " & _
               "FROM materiali_documenti_item " & _
               "INNER JOIN materiali ON materiali_documenti_item.id_mat=materiali.id_sys " & _
               "LEFT OUTER JOIN unita_misura ON materiali.id_um=unita_misura.id_sys " & _
               "WHERE materiali_documenti_item.Id_rif=@id AND materiali_documenti_item.Tab_rif=@tab ORDER BY materiali_documenti_item.id_sys"
        Dim oItems As New DataTable("Documento_Item")
        ' This query needs two parameters, @id and @tab, so it builds its own command instead of
        ' calling getDataTableId.
        Dim sqlComm As New MySqlCommand(sSQL, connDB)
        sqlComm.Parameters.AddWithValue("@id", id_doc)
        sqlComm.Parameters.AddWithValue("@tab", sTabRif)
        Dim adapter As New MySqlDataAdapter(sqlComm)
        adapter.Fill(oItems)
        dataSet.Tables.Add(oItems)

        oReport.DataSource = dataSet

        ReportMostra(oReport, sNomeForm, bolDesign, bolStampa, bolEsporta)

        frmMDI.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Type C: the recipient comes from fornitori and the items are those tagged CARMAG.
    ''' </summary>
    Public Sub ReportCaricoMagazzino(ByVal id_doc As Long, Optional ByVal bolDesign As Boolean = False, Optional ByVal bolStampa As Boolean = False, Optional ByVal bolEsporta As Boolean = False)
        ReportDocumentoMagazzino(id_doc, "C", "repCaricoMagazzino.repx", "Report Carico Magazzino", bolDesign, bolStampa, bolEsporta)
    End Sub

    ''' <summary>
    ''' Type S: the recipient comes from clienti and the items are those tagged SCAMAG.
    ''' </summary>
    Public Sub ReportScaricoMagazzino(ByVal id_doc As Long, Optional ByVal bolDesign As Boolean = False, Optional ByVal bolStampa As Boolean = False, Optional ByVal bolEsporta As Boolean = False)
        ReportDocumentoMagazzino(id_doc, "S", "repScaricoMagazzino.repx", "Report Scarico Magazzino", bolDesign, bolStampa, bolEsporta)
    End Sub

    ''' <summary>
    ''' Type A: no recipient, and the items are those tagged ALLMAG.
    ''' </summary>
    Public Sub ReportAllineamentoMagazzino(ByVal id_doc As Long, Optional ByVal bolDesign As Boolean = False, Optional ByVal bolStampa As Boolean = False, Optional ByVal bolEsporta As Boolean = False)
        ReportDocumentoMagazzino(id_doc, "A", "repAllineamentoMagazzino.repx", "Report Allineamento Magazzino", bolDesign, bolStampa, bolEsporta)
    End Sub

    ''' <summary>
    ''' The paint test report (test_report) with the acceptance and part number it belongs to.
    ''' </summary>
    Public Sub ReportTestVernice(ByVal id_test As Long, Optional ByVal bolDesign As Boolean = False, Optional ByVal bolStampa As Boolean = False, Optional ByVal bolEsporta As Boolean = False)

        Dim oReport As New XtraReport
        Dim dataSet As New DataSet("dsReport")
        Dim sSQL As String = String.Empty

        frmMDI.Cursor = Cursors.WaitCursor

        oReport.LoadLayout(m_Local_Dir_Report & "repTestVernice.repx")

        'Set Parametri Report
        ReportSetParamater(oReport)

        ' Accettazione reads like "24/118" from Anno and Numero; with no linked acceptance the
        ' LEFT JOINs leave it, the part number and the customer null.
        sSQL = "SELECT test_report.*, CONCAT(accettazioni.Anno, '/', accettazioni.Numero) AS Accettazione, " & _
               "partnumber.Codice AS Partnumber, partnumber.Descrizione AS DescrizionePN, clienti.Ragione AS Cliente " & _
               "FROM test_report " & _
               "LEFT OUTER JOIN accettazioni ON test_report.id_acc=accettazioni.id_sys " & _
               "LEFT OUTER JOIN partnumber ON accettazioni.id_par=partnumber.id_sys " & _
               "LEFT OUTER JOIN clienti ON accettazioni.id_cli=clienti.id_sys " & _
               "WHERE test_report.id_sys=@id"
        dataSet.Tables.Add(getDataTableId("Test_Report", sSQL, id_test))

        oReport.DataSource = dataSet

        ' The fixed title means every exported test PDF goes to the same file name, and an open
        ' viewer of any test blocks showing another in the viewer.
        ReportMostra(oReport, "Report Test Vernice", bolDesign, bolStampa, bolEsporta)

        frmMDI.Cursor = Cursors.Default

    End Sub

End Module
