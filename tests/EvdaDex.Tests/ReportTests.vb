Imports System.Reflection
Imports System.Text

''' <summary>Each report routine, called as its caller calls it on rows the test typed in,
''' shows them in the viewer tab (frmReportViewer) or in its PDF; Alt+F12 opens the designer
''' on the document's layout; Gestione Stampe lists the layouts.</summary>
Public Class ReportTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for every Fact, so this constructor closes any open
    ''' tabs before each test and each test starts from an empty workspace.
    ''' </summary>
    Public Sub New()
        Ambiente.ChiudiSchede()
    End Sub

    ''' <summary>Inserts one row (campi as "col=@p0, ...") and returns its id.</summary>
    Private Shared Function Id(tabella As String, campi As String, ParamArray valori() As Object) As Integer
        ' Avvia runs here because most tests start by inserting rows, so the application is
        ' started before the first query.
        Ambiente.Avvia()
        ' The INSERT and SELECT LAST_INSERT_ID() run as one batch, and the scalar read back is the
        ' new row's id. For example, Id("clienti", "Ragione=@p0", "CLI x") runs "INSERT INTO
        ' clienti SET Ragione=@p0; SELECT LAST_INSERT_ID()", with @p0 written for the first value.
        ' Every call here numbers its placeholders in the order of valori.
        Return CInt(Ambiente.Valore("INSERT INTO " & tabella & " SET " & campi & "; SELECT LAST_INSERT_ID()", valori))
    End Function

    ''' <summary>The text the viewer tab shows; the tab is then closed.</summary>
    Private Shared Function Anteprima(nome As String) As String
        ' TryCast gives Nothing when the tab is missing or is not a viewer. The failure message
        ' then carries whatever UltimiMessaggi returns, so a report that failed shows its
        ' messages.
        Dim f = TryCast(Ambiente.Scheda(nome), frmReportViewer)
        Assert.True(f IsNot Nothing, "nessuna anteprima '" & nome & "' " & Ambiente.UltimiMessaggi())
        ' The tab is read and closed in one step. Tests open tabs of the same name twice ("Report
        ' Fornitori Ordine", "Report Gruppi Normativa"), and without the close the second lookup
        ' could find the first tab.
        Return Ambiente.Esegui(Function()
                                   Dim testo = f.txtDocumento.Text
                                   f.Close()
                                   Return testo
                               End Function)
    End Function

    ''' <summary>The text of a PDF written in m_Local_Dir_Temp (the file is then removed).</summary>
    Private Shared Function Pdf(nome As String) As String
        ' The name is appended directly to the folder value, so that value must already end with a
        ' directory separator.
        Dim file = Ambiente.Esegui(Function() m_Local_Dir_Temp) & nome & ".pdf"
        ' Code page 1252 maps each byte to one character, so PDF operators such as "(Fattura di
        ' Vendita) Tj" can be searched as plain text.
        Dim testo = Encoding.GetEncoding(1252).GetString(IO.File.ReadAllBytes(file))
        IO.File.Delete(file)
        ' The header and the trimmed trailer are both checked, so a truncated or non-PDF file
        ' fails here rather than in a later Contains.
        Assert.StartsWith("%PDF-", testo)
        Assert.EndsWith("%%EOF", testo.TrimEnd())
        Return testo
    End Function

    ''' <summary>A key pressed on a form, as its KeyDown handler gets it.</summary>
    Private Shared Sub Tasto(f As Form, k As Keys)
        ' OnKeyDown is protected on Control, so reflection calls it on the form. The form's own
        ' KeyDown handlers then run without a real keystroke. Keys.Alt Or Keys.F12 gives a KeyCode
        ' of F12 with the Alt modifier.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(k)})
    End Sub

    <Fact>
    Public Sub DocumentiClienti_OffertaOrdineDdtCcoNotaFattura()
        ' The suffix u goes into every code and name inserted below, so each asserted string can
        ' only come from rows this test wrote.
        Dim u = Ambiente.Unico("R")
        Dim cli = Id("clienti", "Ragione=@p0", "CLI " & u)
        Dim par = Id("partnumber", "Codice=@p0, Descrizione=@p1", "PN" & u, "PEZZO " & u)
        Dim ord = Id("ordini", "Numero=41, Data=CURDATE(), Id_cli=@p0, riferimento=@p1", cli, "ODA" & u)
        Dim orp = Id("ordini_partnumber", "id_ord=@p0, id_par=@p1, Item=@p2, Quantita=7", ord, par, "IT" & u)
        ' The accettazione's id_rif points at the order line, which later lets the DDT show the
        ' order's riferimento and item.
        Dim acc = Id("accettazioni", "Numero=5, id_cli=@p0, id_par=@p1, id_rif=@p2", cli, par, orp)
        Dim nor = Id("normative", "Codice=@p0, Revisione='B', Descrizione='VERNICIATURA', `Certificato_Conformità`=1", "NOR" & u)
        Id("lavorazioni", "id_acc=@p0, id_nor=@p1, posizione=1", acc, nor)
        Dim bol = Id("bolle", "Numero=77, Data=CURDATE(), Id_cli=@p0, Id_vet=@p1, Id_spe=@p2", cli, Id("vettori", "Nome='VET'"), Id("causali_spedizioni", "Descrizione='VENDITA'"))
        ' numero_cc and qnt_spedita on the DDT line feed the CCO and the invoice line that
        ' references this row through id_ddt.
        Dim bit = Id("bolle_item", "id_bol=@p0, id_acc=@p1, qnt_spedita=7, numero_cc=88", bol, acc)
        Dim off = Id("offerte", "Numero=3, Data=CURDATE(), Id_cli=@p0", cli)
        Id("offerte_partnumber", "id_off=@p0, id_par=@p1, Quantita=7", off, par)
        Id("offerte_partnumber", "id_off=@p0, id_par=0, codice_par_new=@p1, desc_par_new=@p2, Quantita=2", off, "NEW" & u, "LIBERO " & u)
        ' A random number between 100000 and 999999 makes a clash with an invoice from an earlier
        ' run unlikely. It also forms the tab name, e.g. "Report Fattura 2099-123456".
        Dim nFat = New Random().Next(100000, 999999)
        Dim fat = Id("fatture", "Anno=2099, Numero=@p0, Data=CURDATE(), id_cli=@p1", nFat, cli)
        Id("fatture_item", "id_fat=@p0, id_ddt=@p1, pn_codice=@p2, pn_descrizione=@p3, pn_qnt=7, prezzo=10", fat, bit, "PN" & u, "PEZZO " & u)
        Dim nc = Id("note_cd", "Tipo='C', Numero=9, Data='2024-06-01', id_cli=@p0", cli)
        Id("note_cd_item", "id_not=@p0, id_fat=@p1, id_par=@p2, quantita=2, prezzo=5", nc, fat, par)
        ' Viewer text joins fields with " | ", so for suffix u this expects "PN<u> | PEZZO <u> |
        ' 7": code, description and the quantity 7 from the order and DDT rows.
        Dim riga = "PN" & u & " | PEZZO " & u & " | 7"

        Ambiente.Esegui(Sub() ReportClientiOfferta(off, False))
        Dim offerta = Anteprima("Report Offerta")
        Assert.Contains(riga, offerta)
        Assert.Contains("NEW" & u & " | LIBERO " & u, offerta) ' a free line: its typed code and description
        Ambiente.Esegui(Sub() ReportClientiOrdini(ord, False))
        ' On the order report the ordini_partnumber Item comes before code, description and
        ' quantity.
        Assert.Contains("IT" & u & " | " & riga, Anteprima("Report Ordine"))
        Ambiente.Esegui(Sub() ReportClientiDDT(bol, False))
        ' The DDT line is followed by the customer order's riferimento and item, which are reached
        ' through the accettazione's id_rif.
        Assert.Contains(riga & " | ODA" & u & " | IT" & u, Anteprima("Report DDT"))
        Ambiente.Esegui(Sub() ReportClientiCCO(bol, False))
        Dim cco = Anteprima("Report CCO")
        Assert.Contains("CLI " & u & " | PN" & u, cco)
        ' The normative comes from the lavorazioni row and is shown as code, "(REV. B)", then its
        ' description.
        Assert.Contains("NOR" & u & " (REV. B) | VERNICIATURA", cco)

        ' a note row of the e-invoice window: its Pdf cell prints the note (tipo C: credit note)
        Ambiente.Esegui(Sub()
                            ' The timer is switched off before Show so it cannot tick while the
                            ' test drives the grid.
                            Dim f As New frmReportFatturePA
                            f.tTimer.Enabled = False
                            f.Show()
                            ' The typed year is the year of the note row's Data, so the reload can
                            ' include the note.
                            f.cmbAnno.Text = "2024"
                            f.btnFattureAcquisto.PerformClick()
                            ' The note is found by its id in the id_doc column. First throws if
                            ' the row did not load, which fails the test there.
                            Dim r = f.dgDati.Rows.Cast(Of DataGridViewRow).First(Function(x) Val(x.Cells("id_doc").Value & "") = nc).Index
                            ' OnCellDoubleClick is protected, so reflection raises a double click
                            ' on the Pdf cell of that row, as a user would.
                            GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.dgDati, {New DataGridViewCellEventArgs(f.dgDati.Columns("Pdf").Index, r)})
                            f.Close()
                        End Sub)
        ' The credit note line carries the note_cd_item quantity 2, the linked invoice's number
        ' and year, and the unit PZ.
        Assert.Contains("PN" & u & " | PEZZO " & u & " | " & nFat & " | 2099 | PZ | 2", Anteprima("Report Nota Credito"))

        ' the invoice from its form's Stampa; Alt+F12 there opens the designer on its layout
        Dim designer As String = Nothing
        ' The first delegate drives the form. The second receives the dialog that Alt+F12 opens,
        ' and its caption is kept so the layout file name can be checked afterwards.
        Ambiente.EseguiConDialogo(Sub()
                                      ' m_ID_Select is set before openFormDocument so the form
                                      ' opens on this invoice.
                                      Dim f As New frmClientiFatture With {.m_ID_Select = fat}
                                      Ambiente.MDI.openFormDocument(f, "Fatture di Vendita", nFat.ToString)
                                      f.btnStampa.PerformClick()
                                      Tasto(f, Keys.Alt Or Keys.F12)
                                      f.Close()
                                  End Sub, Sub(d)
                                               designer = d.Text
                                               d.Close()
                                           End Sub)
        ' The invoice line begins with the DDT number 77 and a dd/mm/yyyy date, reached through
        ' the fatture_item id_ddt link, followed by riga.
        Assert.Matches("77 del \d\d/\d\d/\d{4} \| " & riga & " \|", Anteprima("Report Fattura 2099-" & nFat))
        Assert.EndsWith("repClientiFattura.repx", designer)
        ' the export of the invoice list (frmAnaRicercaDati.ExportFatture) writes the PDF
        Ambiente.Esegui(Sub() ReportClientiFattura(fat, False, False, True, False))
        Dim testo = Pdf("Report Fattura 2099-" & nFat)
        Assert.Contains("(Fattura di Vendita) Tj", testo)
        Assert.Contains("PEZZO " & u, testo)
    End Sub

    ''' <summary>The text of the PDF files that the printer stand-in (tools/printer.sh, cups-pdf)
    ''' writes in ~/PDF after a time, waiting up to 60 s for one that holds the text.</summary>
    Private Shared Function Stampato(dopo As DateTime, testo As String) As String
        ' The folder is PDF under the user profile. If it does not exist, the loop below reads
        ' nothing and simply retries.
        Dim cartella = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim letti = ""
        ' 120 passes with a 500 ms pause give the wait of about 60 seconds.
        For i = 1 To 120
            ' Text is rebuilt on every pass from the files present now. Files last written before
            ' dopo are skipped, so older output cannot satisfy the search.
            letti = ""
            For Each file In If(IO.Directory.Exists(cartella), IO.Directory.GetFiles(cartella, "*.pdf"), {})
                If IO.File.GetLastWriteTime(file) < dopo Then Continue For
                ' pdftotext writes to standard output when given "-", and -layout keeps columns on
                ' one line. Standard output is read to the end before WaitForExit so a full pipe
                ' cannot block the child process.
                Using p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    letti &= p.StandardOutput.ReadToEnd
                    p.WaitForExit()
                End Using
            Next
            ' The loop stops once the wanted text appears. After a timeout the last pass's text is
            ' returned, so the failing assertion shows what was read.
            If letti.Contains(testo) Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Return letti
    End Function

    <Fact>
    Public Sub Stampa_ListaFattureEAnteprimaSullaStampante()
        Dim u = Ambiente.Unico("S")
        ' IFNULL makes the first number 1 when the year has no invoices; otherwise it is one past
        ' the highest, e.g. 4 gives 5.
        Dim nFat = CInt(Ambiente.Valore("SELECT IFNULL(MAX(Numero), 0) + 1 FROM fatture WHERE Anno=2097"))
        Dim fat = Id("fatture", "Anno=2097, Numero=@p0, Data=CURDATE(), id_cli=@p1", nFat, Id("clienti", "Ragione=@p0", "CLI " & u))
        Id("fatture_item", "id_fat=@p0, pn_codice=@p1, pn_descrizione=@p2, pn_qnt=3, prezzo=10", fat, "PN" & u, "LISTA " & u)
        ' The start time is moved two seconds back so a PDF written in the same second still
        ' passes the GetLastWriteTime check.
        Dim inizio = Now.AddSeconds(-2)

        ' Fatture di Vendita: the invoice's row focused, Stampa prints it on the default printer
        Ambiente.Esegui(Sub() Ambiente.MDI.btnFattureVendita.PerformClick())
        Dim lista = DirectCast(Ambiente.Scheda("Fatture di Vendita"), frmAnaRicercaDati)
        ' Messages already queued are drained here, so the later Assert.Equal("") sees only those
        ' raised by the print.
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            lista.btnAggiorna.PerformClick()
                            ' devGrid is found by name anywhere in the form. Each row handle from
                            ' 0 to RowCount-1 is checked, and the row whose id_sys equals the
                            ' invoice id gets the focus.
                            Dim v = DirectCast(DirectCast(lista.Controls.Find("devGrid", True)(0), DevExpress.XtraGrid.GridControl).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                            For h = 0 To v.RowCount - 1
                                If CLng(v.GetRowCellValue(h, "id_sys")) = fat Then v.FocusedRowHandle = h
                            Next
                            lista.btnStampa.PerformClick()
                        End Sub)
        Assert.Equal("", Ambiente.UltimiMessaggi())
        ' The wait is for the description LISTA, and the assertion then checks the part code in
        ' the same printed text.
        Assert.Contains("PN" & u, Stampato(inizio, "LISTA " & u))

        ' the same invoice from its viewer's Stampa
        Id("fatture_item", "id_fat=@p0, pn_codice=@p1, pn_descrizione=@p2, pn_qnt=1, prezzo=10", fat, "PN" & u, "ANTEPRIMA " & u)
        ' The start time is reset so the list print's PDF is not read again.
        inizio = Now.AddSeconds(-2)
        Ambiente.Esegui(Sub() ReportClientiFattura(fat))
        Dim r = DirectCast(Ambiente.Scheda("Report Fattura 2097-" & nFat), frmReportViewer)
        Ambiente.Esegui(Sub() r.btnStampa.PerformClick())
        Assert.Equal("", Ambiente.UltimiMessaggi())
        Assert.Contains("LISTA " & u, Stampato(inizio, "ANTEPRIMA " & u))
    End Sub

    <Fact>
    Public Sub DocumentiFornitori_DdtEOrdini()
        Dim u = Ambiente.Unico("F")
        Dim forn = Id("fornitori", "Ragione=@p0", "FOR " & u)
        Dim par = Id("partnumber", "Codice=@p0, Descrizione=@p1, Pallinatura_Euro=12.5", "PN" & u, "PEZZO " & u)
        Dim acc = Id("accettazioni", "Numero=6, id_par=@p0, riferimento_ciclo=@p1", par, "CICLO" & u)
        Dim bol = Id("bolle", "Numero=78, Data=CURDATE(), Id_for=@p0, Id_vet=@p1, Id_spe=@p2", forn, Id("vettori", "Nome='VET'"), Id("causali_spedizioni", "Descrizione='LAVORAZIONE'"))
        Id("bolle_item", "id_bol=@p0, id_acc=@p1, qnt_spedita=4", bol, acc)
        Dim ord = Id("ordini_fornitori", "Numero=12, Data=CURDATE(), Id_for=@p0", forn)
        Id("ordini_fornitori_materiali", "id_ord=@p0, id_mat=@p1, Quantita=3, Prezzo=2", ord, Id("materiali", "Codice=@p0, Descrizione=@p1", "MAT" & u, "PRIMER " & u))

        ' ReportFornitoriSpedizioni and ReportFornitoriOrdine both take the DDT id, while
        ' ReportFornitoriOrdine2 takes the supplier order id. The last two share the tab name
        ' "Report Fornitori Ordine".
        Ambiente.Esegui(Sub() mdlReport.ReportFornitoriSpedizioni(bol, False))
        Dim ddt = Anteprima("Report Fornitori Spedizioni")
        Assert.Contains("FOR " & u, ddt)
        ' The shipped quantity 4 and the accettazione's riferimento_ciclo follow code and
        ' description.
        Assert.Contains("PN" & u & " | PEZZO " & u & " | 4 | CICLO" & u, ddt)
        Ambiente.Esegui(Sub() mdlReport.ReportFornitoriOrdine(bol, False))
        Assert.Contains("PN" & u & " | PEZZO " & u & " | 4 | ", Anteprima("Report Fornitori Ordine"))
        Ambiente.Esegui(Sub() ReportFornitoriOrdine2(ord, False))
        ' This line comes from the ordini_fornitori_materiali row, so the material code and
        ' description show where a part would.
        Assert.Contains("MAT" & u & " | PRIMER " & u & " | ", Anteprima("Report Fornitori Ordine"))
    End Sub

    <Fact>
    Public Sub CicloDiLavorazione_MostraAccettazioneEControlli()
        Dim u = Ambiente.Unico("L")
        Dim cli = Id("clienti", "Ragione=@p0", "CLI " & u)
        Dim acc = Id("accettazioni", "Numero=8, id_cli=@p0, id_par=@p1, Quantita=10", cli, Id("partnumber", "Codice=@p0", "PN" & u))
        Dim nor = Id("normative", "Codice=@p0, Revisione='C'", "NOR" & u)
        Id("normative_controlli", "id_nor=@p0, id_con=@p1", nor, Id("controlli_normativa", "Descrizione=@p0, N_Valori=1, Desc_Val1='SPESSORE'", "CTRL " & u))
        ' The lavorazioni row links the accettazione to the normative, whose controls then appear
        ' on the cycle.
        Id("lavorazioni", "id_acc=@p0, id_nor=@p1, posizione=1, data=CURDATE(), qnt_inizio=10", acc, nor)

        Ambiente.Esegui(Sub() ReportStampaLavorazione(acc, False, False))
        Dim t = Anteprima("Stampa Lavorazione")
        Assert.Contains("CLI " & u & " | PN" & u, t)
        ' The row shows posizione 1, the normative with "rev.C", the control, and Desc_Val1
        ' followed by "=" with no value, since no measurement was stored.
        Assert.Contains("1 | NOR" & u & " rev.C | CTRL " & u & " | SPESSORE= | ", t)
    End Sub

    <Fact>
    Public Sub GruppiNormative_ControlliERevisioni()
        Dim u = Ambiente.Unico("G")
        Dim grp = Id("normative_gruppi", "Descrizione=@p0", "GRUPPO " & u)
        Dim con = Id("controlli_normativa", "Id_grn=@p0, Descrizione=@p1, Tipo_Controllo='VISIVO', Revisione=2", grp, "CTRL " & u)
        ' Id_nor takes the group id, which ties the revision row to this group.
        Id("normative_gruppi_revisione", "Id_nor=@p0, Revisione='R7', Note=@p1, data=CURDATE()", grp, "NOTA " & u)

        Ambiente.Esegui(Sub() ReportGruppiNormative(grp, False))
        ' "1.1" precedes the control's own id, its Tipo_Controllo, its description and revision 2.
        Assert.Contains("1.1 | " & con & " | VISIVO | CTRL " & u & " | 2", Anteprima("Report Gruppi Normativa"))
        Ambiente.Esegui(Sub() ReportGruppiNormativeRevisioni(grp, False))
        Assert.Contains(" | R7 | NOTA " & u & " | ", Anteprima("Report Gruppi Normativa"))
    End Sub

    <Fact>
    Public Sub StatisticaDelta_TitoloFiltriERighe()
        Dim u = Ambiente.Unico("D")
        ' the rows as frmStatisticaDelta.StampaStatistica hands them: a copy of its unnamed grid table
        Dim dt As New DataTable
        dt.Columns.Add("Check", GetType(Boolean))
        dt.Columns.Add("Codice", GetType(Integer))
        dt.Columns.Add("Cliente", GetType(String))
        dt.Columns.Add("Regresso", GetType(Decimal))
        dt.Columns.Add("Entrata", GetType(Decimal))
        ' The Check column is filled but left out of the expected line, which starts at Codice.
        ' Decimals 0 and 12 are printed without digits after the point.
        dt.Rows.Add(True, 5, "CLI " & u, 0D, 12D)

        ' A copy of the table is passed, as the summary line describes. The fourth argument
        ' "Pezzi" comes back as "Qnt. Pezzi" in Tipo_Quantita.
        Ambiente.Esegui(Sub() ReportStatDelta(dt.Copy, "Statistiche Delta - Pezzi", "Data Dal 01/01 Al 31/01", "Pezzi"))
        Dim t = Anteprima("Report Delta")
        Assert.Contains("Titolo = Statistiche Delta - Pezzi", t)
        Assert.Contains("Filtri = Data Dal 01/01 Al 31/01", t)
        Assert.Contains("Tipo_Quantita = Qnt. Pezzi", t)
        Assert.Contains("5 | CLI " & u & " | 0 | 12 | ", t)
    End Sub

    <Fact>
    Public Sub Tabelle_ComuniIvaCategorie_DalloStampaDellaLista()
        Dim u = Ambiente.Unico("T")
        Id("tab_comuni", "Comune=@p0, Provincia='ZZ', Cap='00999'", "COMUNE " & u)
        Id("codice_iva", "Codice=@p0, Descrizione=@p1, Aliquota=21", "I" & u, "IVA " & u)
        Dim cat = Id("categorie_partnumber", "Descrizione=@p0", "CAT " & u)

        ' Each case holds a key for the ribbon button, the list tab's name, the report tab's name
        ' and the text expected in the report.
        For Each caso In {({"Comuni", "Tabella Comuni", "Report Comuni", "COMUNE " & u & " | ZZ | 00999"}),
                          ({"Iva", "Tabella Iva", "Report Iva", "I" & u & " | IVA " & u & " | "}),
                          ({"Cat", "Tabella Categoria Partnumber", "Report Categoria Partnumber", cat & " | CAT " & u})}
            ' Only one of the three Ifs matches each key, so exactly one ribbon button is clicked
            ' per case.
            Ambiente.Esegui(Sub()
                                If caso(0) = "Comuni" Then Ambiente.MDI.btnTabComuni.PerformClick()
                                If caso(0) = "Iva" Then Ambiente.MDI.btnTabIva.PerformClick()
                                If caso(0) = "Cat" Then Ambiente.MDI.btnTabCatPartnumber.PerformClick()
                            End Sub)
            Dim lista = DirectCast(Ambiente.Scheda(caso(1)), frmAnaRicercaDati)
            Ambiente.Esegui(Sub() lista.btnStampa.PerformClick())
            Assert.Contains(caso(3), Anteprima(caso(2)))
        Next
    End Sub

    <Fact>
    Public Sub Magazzino_CaricoScaricoAllineamento_DalloStampaDelDocumento()
        Dim u = Ambiente.Unico("M")
        ' The unit of measure KG is joined into the expected riga between description and
        ' quantity.
        Dim mat = Id("materiali", "Codice=@p0, Descrizione=@p1, id_um=@p2", "MAT" & u, "DILUENTE " & u, Id("unita_misura", "Descrizione='KG'"))
        Dim dep = Id("materiali_depositi", "Descrizione=@p0", "DEP " & u)
        ' A load (Tipo C) has a supplier as id_des and an unload (Tipo S) has a customer. Unload
        ' quantities are stored negative.
        Dim car = Id("materiali_documenti", "Numero=1, Data=CURDATE(), riferimento_data=CURDATE(), Tipo='C', id_dep=@p0, id_des=@p1", dep, Id("fornitori", "Ragione=@p0", "FOR " & u))
        Id("materiali_documenti_item", "Id_rif=@p0, Tab_rif='CARMAG', tipo='C', id_mat=@p1, id_dep=@p2, quantita=5", car, mat, dep)
        Dim sca = Id("materiali_documenti", "Numero=2, Data=CURDATE(), riferimento_data=CURDATE(), Tipo='S', id_dep=@p0, id_des=@p1", dep, Id("clienti", "Ragione=@p0", "CLI " & u))
        Id("materiali_documenti_item", "Id_rif=@p0, Tab_rif='SCAMAG', tipo='S', id_mat=@p1, id_dep=@p2, quantita=-2", sca, mat, dep)
        Dim all = Id("materiali_documenti", "Numero=3, Data=CURDATE(), Tipo='A', id_dep=@p0", dep)
        Id("materiali_documenti_item", "Id_rif=@p0, Tab_rif='ALLMAG', tipo='C', id_mat=@p1, id_dep=@p2, quantita=3", all, mat, dep)
        Id("materiali_documenti_item", "Id_rif=@p0, Tab_rif='ALLMAG', tipo='S', id_mat=@p1, id_dep=@p2, quantita=-1", all, mat, dep)
        Dim riga = "MAT" & u & " | DILUENTE " & u & " | KG | "

        Dim designer As String = Nothing
        ' Only the load form gets Alt+F12, so the single dialog caught is the load layout's
        ' designer.
        Ambiente.EseguiConDialogo(Sub()
                                      Dim f As New frmMagazzinoCaricoScarico With {.m_TIPO = "C", .m_ID_Select = car}
                                      Ambiente.MDI.openFormDocument(f, "Carico Magazzino Materiali", car.ToString)
                                      f.btnStampa.PerformClick()
                                      Tasto(f, Keys.Alt Or Keys.F12)
                                      f.Close()
                                      Dim s As New frmMagazzinoCaricoScarico With {.m_TIPO = "S", .m_ID_Select = sca}
                                      Ambiente.MDI.openFormDocument(s, "Scarico Magazzino Materiali", sca.ToString)
                                      s.btnStampa.PerformClick()
                                      s.Close()
                                      Dim a As New frmMagazzinoAllineamento With {.m_ID_Select = all}
                                      Ambiente.MDI.openFormDocument(a, "Allineamento Magazzino Materiali", all.ToString)
                                      a.btnStampa.PerformClick()
                                      a.Close()
                                  End Sub, Sub(d)
                                               designer = d.Text
                                               d.Close()
                                           End Sub)
        Dim carico = Anteprima("Report Carico Magazzino")
        Assert.Contains("FOR " & u, carico)
        Assert.Contains(riga, carico)
        Assert.Contains("CLI " & u, Anteprima("Report Scarico Magazzino"))
        ' The report text is split on line feeds, and every line beginning with riga counts; the
        ' two alignment items should give 2.
        Assert.Equal(2, Anteprima("Report Allineamento Magazzino").Split(ChrW(10)).Count(Function(l) l.StartsWith(riga)))
        Assert.EndsWith("repCaricoMagazzino.repx", designer)
    End Sub

    <Fact>
    Public Sub TestVernice_AnteprimaEPdf()
        Dim u = Ambiente.Unico("V")
        Dim acc = Id("accettazioni", "Anno=2099, Numero=9, id_cli=@p0, id_par=@p1", Id("clienti", "Ragione=@p0", "CLI " & u), Id("partnumber", "Codice=@p0", "PN" & u))
        Dim tst = Id("test_report", "id_acc=@p0, tipo='ADESIONE', numero=4, partita=@p1, esito='OK'", acc, "LOTTO" & u)
        ' The expected line starts with the accettazione's Anno/Numero, then customer, part and
        ' partita.
        Dim riga = "2099/9 | CLI " & u & " | PN" & u & " | LOTTO" & u

        Ambiente.Esegui(Sub() ReportTestVernice(tst, False, False, False))
        Assert.Contains(riga, Anteprima("Report Test Vernice"))
        Ambiente.Esegui(Sub() ReportTestVernice(tst, False, False, True))
        Assert.Contains(riga, Pdf("Report Test Vernice"))
    End Sub

    <Fact>
    Public Sub LayoutMancante_IlReportFallisceComeLoadLayout()
        ' The folder path ends with a separator, like the folder value it replaces.
        Dim vuota = IO.Path.Combine(IO.Path.GetTempPath(), Ambiente.Unico("rep")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(vuota)
        Dim cartella = Ambiente.Esegui(Function() m_Local_Dir_Report)
        Try
            ' The report folder is pointed at an empty directory, so loading any layout finds no
            ' file.
            Ambiente.Esegui(Sub() m_Local_Dir_Report = vuota)
            ' The exception that Esegui passes back is checked through its InnerException, which
            ' must be FileNotFoundException.
            Dim ex = Assert.ThrowsAny(Of Exception)(Sub() Ambiente.Esegui(Sub() ReportTestVernice(0, False, False, False)))
            Assert.IsType(Of IO.FileNotFoundException)(ex.InnerException)
        Finally
            ' The Finally block puts the report folder back and resets the MDI cursor, so later
            ' tests find them as before.
            Ambiente.Esegui(Sub()
                                m_Local_Dir_Report = cartella
                                Ambiente.MDI.Cursor = Cursors.Default
                            End Sub)
            ' Directory.Delete without recursion only succeeds on an empty folder, which nothing
            ' here writes into.
            IO.Directory.Delete(vuota)
        End Try
    End Sub

    <Fact>
    Public Sub GestioneStampe_ElencaILayoutEApreQuelloScelto()
        Dim elenco As List(Of String) = Nothing
        Dim designer As String = Nothing
        ' The handler receives the Gestione Stampe dialog. It reads the list, then opens the
        ' chosen layout from inside that dialog.
        Ambiente.EseguiConDialogo(Sub() Ambiente.MDI.btnGestioneStampe.PerformClick(),
                                  Sub(f)
                                      Dim d = DirectCast(f, frmReportDesign)
                                      elenco = d.lstReport.Items.Cast(Of Object).Select(Function(x) x.ToString).ToList
                                      d.lstReport.SelectedItem = "repTabIva.repx"
                                      ' Ambiente.Dialogo is replaced before Modifica is clicked,
                                      ' so the nested dialog it opens is captured rather than
                                      ' handled by the outer delegate.
                                      Ambiente.Dialogo = Sub(x)
                                                             ' The caption and the text of the control named
                                                             ' txtText are stored together, so both assertions
                                                             ' below can search one string.
                                                             designer = x.Text & vbLf & x.Controls("txtText").Text
                                                             x.Close()
                                                         End Sub
                                      d.btnModifica.PerformClick()
                                      d.Close()
                                  End Sub)
        ' Each of these 23 layout files must appear in the dialog's list.
        For Each nome In {"repClientiCCO", "repClientiDDT", "repClientiListini", "repClientiNotaCredito", "repClientiOfferte",
                          "repClientiOrdine", "repFornitoriDDT", "repFornitoriOrdine", "repFornitoriOrdine2", "repFornitoriRicezione",
                          "repGruppiNormative", "repGruppiNormativeRevisioni", "repLavorazione", "repSegnalazioneAnomalia", "repStatDelta",
                          "repTabCategoriaPN", "repTabComuni", "repTabIva", "repClientiFattura", "repCaricoMagazzino",
                          "repScaricoMagazzino", "repAllineamentoMagazzino", "repTestVernice"}
            Assert.Contains(nome & ".repx", elenco)
        Next
        Assert.Contains("repTabIva.repx", designer)
        ' The opened layout's text must hold the report element with the title "Codici IVA".
        Assert.Contains("<report title=""Codici IVA"">", designer)
    End Sub

End Class
