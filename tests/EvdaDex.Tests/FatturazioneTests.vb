Imports System.IO
Imports System.Net
Imports System.Xml.Linq
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>Customer DDT and CCO, DDT not invoiced, sales invoices, credit/debit notes,
''' the e-invoice window (against stubs/InvoiceGateway on 127.0.0.1:8755, started by tools/test.sh).</summary>
Public Class FatturazioneTests

    Public Sub New()
        Ambiente.ChiudiSchede()
    End Sub

    Private Const Gateway As String = "http://127.0.0.1:8755"

    ''' <summary>A customer with complete e-invoice data, its VAT (22%) and payment, and two finished
    ''' acceptances of 10 pieces (the rows the DDT form reads).</summary>
    Private Function NuovoCliente(Optional tipoFattura As Integer = 0) As Long
        ' Every helper below expects the environment to be running, so it is started before the
        ' first insert.
        Ambiente.Avvia()
        ' The unique name becomes the company name and also prefixes the VAT, payment and part
        ' codes, so later checks can find this customer's rows by it.
        Dim sNome = Ambiente.Unico("CLI")
        ' Valore binds @p0, @p1 and so on from the trailing arguments in order, and returns the
        ' SELECT's single value, here the new key.
        Dim idIva = Ambiente.Valore("INSERT INTO codice_iva (Codice, Descrizione, Aliquota) VALUES ('22', @p0, 22); SELECT LAST_INSERT_ID()", "IVA " & sNome)
        Dim idPag = Ambiente.Valore("INSERT INTO tipo_pagamento (Descrizione, Rate) VALUES (@p0, 1); SELECT LAST_INSERT_ID()", "BONIFICO " & sNome)
        ' TipoFattura takes the optional argument: the split-payment test passes 1, all the others
        ' 0. The address fields are all filled in because CreaFattura returns an empty string when
        ' Cap is empty, as the last check of the split-payment test shows.
        Dim idCli = CLng(Ambiente.Valore("INSERT INTO clienti (Ragione, PIva, Indirizzo, Cap, `località`, Provincia, CodiceDestinatario, Id_Iva, Id_Pag, TipoFattura) " &
                                         "VALUES (@p0, '01234567897', 'VIA ROMA 1', '20100', 'MILANO', 'MI', 'ABC1234', @p1, @p2, @p3); SELECT LAST_INSERT_ID()", sNome, idIva, idPag, tipoFattura))
        For i = 1 To 2
            Dim idPar = Ambiente.Valore("INSERT INTO partnumber (Codice, Descrizione) VALUES (@p0, 'FLANGIA'); SELECT LAST_INSERT_ID()", sNome & "-P" & i)
            ' Each acceptance has 10 pieces ordered and 10 worked, a price of 12.5, state 'F' and
            ' number 90001 or 90002 in the current year. At 12.5 a piece, shipping 6 and 10 gives
            ' the invoice's 75 and 125.
            Ambiente.Valore("INSERT INTO accettazioni (Anno, Numero, id_cli, id_par, quantita, qnt_lavorata, listino, stato) VALUES (YEAR(NOW()), 90000 + @p0, @p1, @p2, 10, 10, 12.5, 'F')", i, idCli, idPar)
        Next
        Return idCli
    End Function

    ''' <summary>The grid of a form (its first GridControl).</summary>
    Private Function Griglia(c As Control) As GridView
        ' The search is depth-first in control order: each child is searched fully before its next
        ' sibling, and the first GridControl found wins.
        For Each x As Control In c.Controls
            Dim g = If(TypeOf x Is GridControl, DirectCast(x, GridControl).MainView, Griglia(x))
            If g IsNot Nothing Then Return g
        Next
        ' Nothing means this subtree holds no grid, and the caller's loop moves on to the next
        ' sibling.
        Return Nothing
    End Function

    ''' <summary>Answers a frmSceltaDati dialog: the rows whose column equals the value (all rows when
    ''' value is Nothing) are selected and Seleziona is clicked; poi answers the next dialog.</summary>
    Private Function Scegli(colonna As String, valore As Object, Optional poi As Action(Of Form) = Nothing) As Action(Of Form)
        Return Sub(f)
                   ' This is set before Seleziona is clicked, because the click can open the next
                   ' dialog. In the invoice test, picking the customer opens the DDT-line pick,
                   ' which must find poi already in place. A Nothing poi ends the chain.
                   Ambiente.Dialogo = poi
                   Dim g = Griglia(f)
                   For h = 0 To g.RowCount - 1
                       ' The values are compared as text, so a Long id matches whatever numeric
                       ' type the cell holds. Column names follow each dialog's grid ("id_sys" or
                       ' "Id_sys").
                       If valore Is Nothing OrElse g.GetRowCellValue(h, colonna).ToString = valore.ToString Then
                           ' Each match is both focused and selected. With several matches, the
                           ' last one stays focused.
                           g.FocusedRowHandle = h
                           g.SelectRow(h)
                       End If
                   Next
                   DirectCast(f, frmSceltaDati).btnSeleziona.PerformClick()
               End Sub
    End Function

    ''' <summary>Customer DDT as the user does it: Spedizioni Clienti, Nuovo, customer, Seleziona tutto, 6 of the
    ''' first acceptance, Colli/Aspetto/Porto/Spedizione/Vettore, Salva. Returns the DDT form.</summary>
    Private Function Spedisci(idCli As Long) As frmClientiSpedizioni
        ' Each call adds a new shipping reason and carrier, and their keys are then picked in the
        ' dialogs below.
        Dim idSpe = Ambiente.Valore("INSERT INTO causali_spedizioni (Descrizione) VALUES ('VENDITA'); SELECT LAST_INSERT_ID()")
        Dim idVet = Ambiente.Valore("INSERT INTO vettori (Nome) VALUES ('MITTENTE'); SELECT LAST_INSERT_ID()")
        Ambiente.Esegui(Sub() Ambiente.MDI.btnSpedizioni.PerformClick())
        Dim lista = DirectCast(Ambiente.Scheda("Spedizioni Clienti"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() lista.btnNuovo.PerformClick())
        ' the tab just opened (earlier tests leave theirs open under the same name)
        Dim f = Ambiente.Esegui(Function() Enumerable.Range(0, Ambiente.MDI.TabbedView.Documents.Count).Select(Function(i) Ambiente.MDI.TabbedView.Documents(i).Form).OfType(Of frmClientiSpedizioni).Last)
        ' EseguiConDialogo performs the click and answers the modal dialog it opens with the
        ' Scegli handler.
        Ambiente.EseguiConDialogo(Sub() f.btnClienteRicerca.PerformClick(), Scegli("id_sys", idCli))
        Ambiente.EseguiConDialogo(Sub() f.btnSpedizioneRicerca.PerformClick(), Scegli("Id_sys", idSpe))
        Ambiente.EseguiConDialogo(Sub() f.btnVettoreRicerca.PerformClick(), Scegli("Id_sys", idVet))
        Ambiente.Esegui(Sub()
                            ' Seleziona tutto puts both acceptances on the DDT. Row 0 is then cut
                            ' to 6, so the first acceptance ships 6 and the second all 10, which
                            ' is the "6,10" checked after saving.
                            f.barSelezionaTutto.PerformClick()
                            Griglia(f).SetRowCellValue(0, "qnt_spedire", 6)
                            f.txtColli.Text = "2"
                            f.txtAspetti.Text = "Scatolo"
                            f.cmbPorto.Text = "Franco"
                            ' Any question asked during Salva is answered No. The answer goes back
                            ' to Yes afterwards, so later prompts in the test get Yes.
                            Ambiente.Risposta = DialogResult.No
                            f.btnSalva.PerformClick()
                            Ambiente.Risposta = DialogResult.Yes
                        End Sub)
        Return f
    End Function

    <Fact>
    Public Sub DDT_AggiornaLaQuantitaSpeditaDelleAccettazioniEStampaDDTeCCO()
        Dim idCli = NuovoCliente()
        ' Its result is thrown away here. The assertion after Spedisci looks at what the next call
        ' returns.
        Ambiente.UltimiMessaggi()
        Dim f = Spedisci(idCli)
        Assert.Contains("salvata con successo", Ambiente.UltimiMessaggi())
        ' The saved DDT's key is read from the form's id box.
        Dim idBol = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        ' There is one bolle_item per shipped acceptance.
        Assert.Equal(2L, Ambiente.Valore("SELECT COUNT(*) FROM bolle_item WHERE id_bol=@p0", idBol))
        ' Ordered by key, the first acceptance has shipped 6 and the second 10.
        Assert.Equal("6,10", Ambiente.Valore("SELECT GROUP_CONCAT(qnt_spedita ORDER BY id_sys) FROM accettazioni WHERE id_cli=@p0", idCli))

        Ambiente.Esegui(Sub()
                            ' Each print button opens a report tab. Each tab is checked for the
                            ' part description and then closed.
                            f.btnStampaDDT.PerformClick()
                            f.btnStampaCCO.PerformClick()
                        End Sub)
        For Each sTab In {"Report DDT", "Report CCO"}
            Dim r = DirectCast(Ambiente.Scheda(sTab), frmReportViewer)
            Assert.Contains("FLANGIA", Ambiente.Esegui(Function() r.txtDocumento.Text))
            Ambiente.Esegui(Sub() r.Close())
        Next
    End Sub

    <Fact>
    Public Sub DDTDaFatturare_ElencaLeRigheSpediteNonFatturate()
        Dim idCli = NuovoCliente()
        ' The returned form is not needed; only the DDT rows it saved are.
        Spedisci(idCli)
        Ambiente.Esegui(Sub() Ambiente.MDI.btnDDTdaFatturare.PerformClick())
        ' the tab may be open already (the ribbon walk): Aggiorna reloads it
        Dim lista = DirectCast(Ambiente.Scheda("DDT da Fatturare"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() lista.btnAggiorna.PerformClick())
        Dim g = Griglia(lista)
        ' Only rows whose Codice is this customer's key are kept, because rows from other
        ' customers stay in the list.
        Dim righe = Ambiente.Esegui(Function() Enumerable.Range(0, g.RowCount).Where(Function(h) CLng(g.GetRowCellValue(h, "Codice")) = idCli).Select(Function(h) g.GetRowCellValue(h, "Quantita").ToString).ToList)
        ' One row per shipped line, in the order 6 then 10.
        Assert.Equal({"6", "10"}, righe)
    End Sub

    ''' <summary>The FatturaPA file that CreaFattura wrote for a document number (suffix C, D or SP).</summary>
    Private Function FileXml(numero As Object, Optional suffisso As String = "") As XDocument
        ' Backslashes become '/' so that Path.Combine builds a path on a platform whose separator
        ' is '/'.
        Dim sCartella = Ambiente.Esegui(Function() m_Local_Dir_Fatture_Pa).Replace("\", "/")
        ' For example, number 7 with suffix "C" gives "IT00000000000_0007C.xml". CInt accepts
        ' whatever numeric type Valore returned.
        Return XDocument.Load(Path.Combine(sCartella, "IT00000000000_" & CInt(numero).ToString("0000") & suffisso & ".xml"))
    End Function

    Private Function Voce(x As XDocument, nome As String) As String
        ' This matches every element with that name anywhere in the file and joins their values
        ' with "|" in document order. It gives an empty string when none exists.
        Return String.Join("|", x.Descendants(nome).Select(Function(e) e.Value))
    End Function

    <Fact>
    Public Sub FatturaDaDDTERigaLibera_ScriveRigheEFatturaPA()
        Dim idCli = NuovoCliente()
        Spedisci(idCli)
        Ambiente.Esegui(Sub() Ambiente.MDI.btnFattureVendita.PerformClick())
        Dim lista = DirectCast(Ambiente.Scheda("Fatture di Vendita"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() lista.btnNuovo.PerformClick())
        Dim f = DirectCast(Ambiente.Scheda("Fattura di Vendita"), frmClientiFatture)
        ' the customer, then (AddDDTClienti) all its DDT lines
        Ambiente.EseguiConDialogo(Sub() f.btnClienteRicerca.PerformClick(), Scegli("id_sys", idCli, Scegli("id_sys", Nothing)))
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            ' The added row lands at handle 2, after the two DDT lines.
                            f.barAggiungiRiga.PerformClick()
                            Dim g = Griglia(f)
                            g.SetRowCellValue(2, "CodicePN", "TRASP")
                            g.SetRowCellValue(2, "DescrizionePN", "TRASFERTA")
                            g.SetRowCellValue(2, "Quantità", 1)
                            g.SetRowCellValue(2, "Prezzo", 50)
                            Ambiente.Risposta = DialogResult.No
                            f.btnSalva.PerformClick()
                            Ambiente.Risposta = DialogResult.Yes
                        End Sub)
        Assert.Contains("salvata con successo", Ambiente.UltimiMessaggi())
        Dim idFat = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        ' 6×12.5=75 plus 10×12.5=125 plus 1×50 gives 250 taxable, and 22% of that is 55. The
        ' database keeps three decimals.
        Assert.Equal("250.000|55.000", Ambiente.Valore("SELECT CONCAT(imponibile, '|', imposta) FROM fatture WHERE id_sys=@p0", idFat))
        Assert.Equal(3L, Ambiente.Valore("SELECT COUNT(*) FROM fatture_item WHERE id_fat=@p0", idFat))
        ' Both DDT lines of this customer now point to the invoice through id_fat.
        Assert.Equal(2L, Ambiente.Valore("SELECT COUNT(*) FROM bolle_item JOIN bolle ON bolle.id_sys=id_bol WHERE id_cli=@p0 AND id_fat=@p1", idCli, idFat))

        ' Saving also wrote the XML file, which is read back by the invoice number with no suffix.
        Dim x = FileXml(Ambiente.Valore("SELECT Numero FROM fatture WHERE id_sys=@p0", idFat))
        ' the FatturaPA 1.2 shape: root, version, header and body parts in the schema's order
        Assert.Equal("{http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2}FatturaElettronica FPR12", x.Root.Name.ToString & " " & x.Root.@versione)
        ' Root.Elements are the header and body, and their Elements are the six parts, in this
        ' order.
        Assert.Equal("DatiTrasmissione CedentePrestatore CessionarioCommittente DatiGenerali DatiBeniServizi DatiPagamento",
                     String.Join(" ", x.Root.Elements.Elements.Select(Function(e) e.Name.LocalName)))
        ' TD24 is the FatturaPA type code for a deferred invoice.
        Assert.Equal("TD24", Voce(x, "TipoDocumento"))
        Assert.Equal(Ambiente.Valore("SELECT Ragione FROM clienti WHERE id_sys=@p0", idCli), x.Descendants("CessionarioCommittente").Descendants("Denominazione").Single.Value)
        ' In the XML the amounts have two decimals and the lines follow the grid's order.
        Assert.Equal("6.00|10.00|1.00", Voce(x, "Quantita"))
        Assert.Equal("75.00|125.00|50.00", Voce(x, "PrezzoTotale"))
        Assert.Equal("250.00|55.00", Voce(x, "ImponibileImporto") & "|" & Voce(x, "Imposta"))
        ' 250 taxable plus 55 VAT gives 305.
        Assert.Equal("305.00", Voce(x, "ImportoTotaleDocumento"))

        ' reopened from the list, the lines keep their VAT rate: a changed price is taxed at 22%
        Ambiente.Esegui(Sub()
                            f.Close()
                            lista.btnAggiorna.PerformClick()
                            Dim v = Griglia(lista)
                            For h = 0 To v.RowCount - 1
                                ' When several rows matched, the last one would stay focused;
                                ' Modifica then opens the focused invoice in a new tab.
                                If CLng(v.GetRowCellValue(h, "id_sys")) = idFat Then v.FocusedRowHandle = h
                            Next
                            lista.btnModifica.PerformClick()
                        End Sub)
        ' The newest invoice form is the one Modifica just opened.
        f = Ambiente.Esegui(Function() Ambiente.MDI.TabbedView.Documents.Select(Function(d) d.Form).OfType(Of frmClientiFatture).Last)
        Ambiente.Esegui(Sub()
                            ' Raising the free line to 60 gives 75+125+60=260 taxable, 57.2 VAT
                            ' and 317.20 total. The file is rewritten on this save, as its total
                            ' shows.
                            Griglia(f).SetRowCellValue(2, "Prezzo", 60)
                            Ambiente.Risposta = DialogResult.No
                            f.btnSalva.PerformClick()
                            Ambiente.Risposta = DialogResult.Yes
                        End Sub)
        Assert.Equal("260.000|57.200", Ambiente.Valore("SELECT CONCAT(imponibile, '|', imposta) FROM fatture WHERE id_sys=@p0", idFat))
        Assert.Equal("317.20", Voce(FileXml(Ambiente.Valore("SELECT Numero FROM fatture WHERE id_sys=@p0", idFat)), "ImportoTotaleDocumento"))
    End Sub

    <Fact>
    Public Sub NotaCreditoConRigaDescrittiva_ScriveRigheEFatturaPA()
        Dim idCli = NuovoCliente()
        Ambiente.Esegui(Sub() Ambiente.MDI.btnNoteCredito.PerformClick())
        Dim lista = DirectCast(Ambiente.Scheda("Note Credito"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() lista.btnNuovo.PerformClick())
        Dim f = DirectCast(Ambiente.Scheda("Nota Credito"), frmClientiNoteCredito)
        Ambiente.EseguiConDialogo(Sub() f.btnClienteRicerca.PerformClick(), Scegli("id_sys", idCli))
        ' The descriptive row comes from its own dialog, whose note becomes the line's
        ' description.
        Ambiente.EseguiConDialogo(Sub() f.barRigaDescrittiva.PerformClick(),
                                  Sub(d)
                                      Dim r = DirectCast(d, frmClientiNoteCreditoAddRow)
                                      r.txtNote.Text = "RESO MERCE"
                                      r.btnAggiungiRiga.PerformClick()
                                  End Sub)
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            ' The descriptive line is row 0. A price of 100 gives 100 taxable and
                            ' 22 VAT.
                            Griglia(f).SetRowCellValue(0, "Prezzo", 100)
                            Ambiente.Risposta = DialogResult.No
                            f.btnSalva.PerformClick()
                            Ambiente.Risposta = DialogResult.Yes
                        End Sub)
        Assert.Contains("Nota Credito", Ambiente.UltimiMessaggi())
        Dim idNota = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        ' Tipo 'C' marks a credit note, and the amounts again have three decimals.
        Assert.Equal("C|100.000|22.000", Ambiente.Valore("SELECT CONCAT(Tipo, '|', imponibile, '|', imposta) FROM note_cd WHERE id_sys=@p0", idNota))
        Assert.Equal("RESO MERCE", Ambiente.Valore("SELECT GROUP_CONCAT(descrizione) FROM note_cd_item WHERE id_not=@p0", idNota))

        Dim numero = Ambiente.Valore("SELECT Numero FROM note_cd WHERE id_sys=@p0", idNota)
        ' The credit note's file carries suffix C, and its XML number ends in "/C". TD04 is the
        ' FatturaPA code for a credit note.
        Dim x = FileXml(numero, "C")
        Assert.Equal("TD04|" & numero & "/C", Voce(x, "TipoDocumento") & "|" & Voce(x, "Numero"))
        Assert.Contains("RESO MERCE", Voce(x, "Descrizione"))
        ' 100 taxable plus 22 VAT gives 122.
        Assert.Equal("100.00|22.00|122.00", Voce(x, "ImponibileImporto") & "|" & Voce(x, "Imposta") & "|" & Voce(x, "ImportoTotaleDocumento"))
    End Sub

    ''' <summary>An invoice and a credit note of 100 + 22% for the customer, dated today, not yet sent.</summary>
    Private Function NuoviDocumenti(idCli As Long) As Long()
        ' This is the shared tail of both INSERT…SELECT statements. Date, customer key, payment
        ' and VAT come from the customer's row (@p0), with fixed amounts of 100 and 22.
        Dim sDati = "CURDATE(), id_sys, Id_Pag, Id_Iva, 100, 22 FROM clienti WHERE id_sys=@p0"
        ' The number is the year's highest plus one, or 1 when the current year has no invoice
        ' yet.
        Dim idFat = CLng(Ambiente.Valore("INSERT INTO fatture (Anno, Numero, Data, id_cli, id_pag, id_iva, imponibile, imposta) SELECT YEAR(NOW()), (SELECT IFNULL(MAX(Numero), 0) + 1 FROM fatture WHERE Anno=YEAR(NOW())), " & sDati & "; SELECT LAST_INSERT_ID()", idCli))
        ' One line at 100 with the invoice's VAT code. @p0 serves both as the value inserted and
        ' in the WHERE clause.
        Ambiente.Valore("INSERT INTO fatture_item (id_fat, prezzo, id_iva, pn_codice, pn_descrizione, pn_qnt) SELECT @p0, 100, id_iva, 'SRV', 'SERVIZIO', 1 FROM fatture WHERE id_sys=@p0", idFat)
        ' Note numbering counts only type 'C' notes of the current year.
        Dim idNota = CLng(Ambiente.Valore("INSERT INTO note_cd (Tipo, Anno, Numero, Data, id_cli, id_pag, id_iva, imponibile, imposta) SELECT 'C', YEAR(NOW()), (SELECT IFNULL(MAX(Numero), 0) + 1 FROM note_cd WHERE Anno=YEAR(NOW()) AND Tipo='C'), " & sDati & "; SELECT LAST_INSERT_ID()", idCli))
        Ambiente.Valore("INSERT INTO note_cd_item (id_not, quantita, prezzo, descrizione) VALUES (@p0, 1, 100, 'ABBUONO')", idNota)
        ' Index 0 is the invoice, index 1 the credit note.
        Return {idFat, idNota}
    End Function

    ''' <summary>Opens Fatturazione Elettronica from the ribbon (a modal window, left open) and waits for
    ''' its start-up (licence, states, list).</summary>
    Private Function ApriFatturaElettronica() As frmReportFatturePA
        Dim w As frmReportFatturePA = Nothing
        ' the .config the tests run with holds the service's own address (the start command rewrites it)
        Ambiente.Esegui(Sub() EvdaDex.My.MySettings.Default.Item("SdiWebService") = Gateway)
        ' The handler only keeps the window and does not close it, so the tests can drive it
        ' afterwards.
        Ambiente.Dialogo = Sub(f) w = DirectCast(f, frmReportFatturePA)
        ' BeginInvoke queues the click, so the modal window's ShowDialog runs later on the form's
        ' message loop instead of blocking inside Esegui while the test polls.
        Ambiente.Esegui(Sub() Ambiente.MDI.BeginInvoke(New MethodInvoker(AddressOf Ambiente.MDI.btnFatturaElettronica.PerformClick)))
        Dim limite = Now.AddSeconds(30)
        ' The loop polls every 100 ms until the window exists and its licence label is no longer
        ' empty, or until 30 seconds pass. w is then returned as it stands, which is Nothing if
        ' the window never appeared.
        Do Until (w IsNot Nothing AndAlso Ambiente.Esegui(Function() w.lblLicenza.Text) <> "") OrElse Now > limite
            Threading.Thread.Sleep(100)
        Loop
        Return w
    End Function

    ''' <summary>Calls a routine of the program's form that no enabled control reaches (what the licence gates).</summary>
    Private Function Invoca(o As Object, nome As String, ParamArray args() As Object) As Object
        ' The method is looked up by name among non-public instance methods and called with args
        ' as its parameters. Its return value comes back, which is Nothing for a Sub.
        Return o.GetType.GetMethod(nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(o, args)
    End Function

    ''' <summary>A double-click on a cell of the list (column -1 is the row header): the CellDoubleClick
    ''' handler as .NET raises it (Mono's DataGridView raises CellDoubleClick for data cells only).</summary>
    Private Sub DoppioClic(w As frmReportFatturePA, colonna As Integer, riga As Integer)
        ' Column -1 (the row header) is what sends a document in the tests below.
        Invoca(w, "dgDati_CellDoubleClick", w.dgDati, New DataGridViewCellEventArgs(colonna, riga))
    End Sub

    Private Function Riga(w As frmReportFatturePA, id As Long) As Integer
        ' Returns the first row whose id_doc matches the id as text, or -1 when the document is
        ' not listed.
        Return Ambiente.Esegui(Function() Enumerable.Range(0, w.dgDati.Rows.Count).Where(Function(i) w.dgDati("id_doc", i).Value.ToString = id.ToString).DefaultIfEmpty(-1).First)
    End Function

    ''' <summary>Double-clicks the Stato cell of the document and returns what frmSdiStato shows.</summary>
    Private Function StatoSdi(w As frmReportFatturePA, id As Long) As String
        Dim r = Riga(w, id)
        Dim s = ""
        ' The double-click opens frmSdiStato modally. The handler copies its label and log, joined
        ' by a line feed, then closes it so the call returns.
        Ambiente.EseguiConDialogo(Sub() DoppioClic(w, w.dgDati.Columns("Stato").Index, r),
                                  Sub(d)
                                      s = DirectCast(d, frmSdiStato).lblText.Text & vbLf & DirectCast(d, frmSdiStato).txtLog.Text
                                      d.Close()
                                  End Sub)
        Return s
    End Function

    ''' <summary>The state filter, as the user picks it once Fatture Vendita has enabled it.</summary>
    Private Sub Filtro(w As frmReportFatturePA, indice As Integer)
        Ambiente.Esegui(Sub()
                            ' The combo is focused before its index changes, as it would be when
                            ' picked by hand.
                            w.cmbStato.Focus()
                            w.cmbStato.SelectedIndex = indice
                        End Sub)
    End Sub

    <Fact>
    Public Sub FatturaElettronica_LicenzaRifiutataInvioDallIntestazioneEStato()
        ' Only the invoice is used; the credit note is created but ignored.
        Dim idFat = NuoviDocumenti(NuovoCliente())(0)
        Dim w = ApriFatturaElettronica()
        Try
            Assert.Equal("LICENZA NON ATTIVA", Ambiente.Esegui(Function() w.lblLicenza.Text))
            ' With the licence refused, all three controls must be disabled.
            Assert.False(Ambiente.Esegui(Function() w.btnSincronizza.Enabled OrElse w.btnFattureAcquisto.Enabled OrElse w.cmbStato.Enabled))
            Ambiente.UltimiMessaggi()
            Dim r = Riga(w, idFat)
            Assert.True(r >= 0, "fattura non elencata")
            ' Double-clicking the row header still sends the invoice while the licence is off.
            Ambiente.Esegui(Sub() DoppioClic(w, -1, r))
            Assert.Contains("completata con successo", Ambiente.UltimiMessaggi())
            ' CStr turns a missing row into Nothing, so the NotNull check requires both state 'FC'
            ' and a stored uuid.
            Dim sUuid = CStr(Ambiente.Valore("SELECT sdi_uuid FROM fatture WHERE id_sys=@p0 AND sdi_stato='FC'", idFat))
            Assert.NotNull(sUuid)

            ' Fatture Vendita reloads the list. With filter 5 the sent invoice is then listed as
            ' CONSEGNATA.
            Ambiente.Esegui(Sub() w.btnFattureVendita.PerformClick())
            Filtro(w, 5)
            r = Riga(w, idFat)
            Assert.Equal("CONSEGNATA", Ambiente.Esegui(Function() w.dgDati("Stato", r).Value))
            ' The expected text is the label, a line feed, then the log holding the uuid followed
            ' by CRLF.
            Assert.Equal("Fattura consegnata al sistema SDI!" & vbLf & sUuid & vbCrLf, StatoSdi(w, idFat))
        Finally
            Ambiente.Esegui(Sub() w.Close())
        End Try
    End Sub

    ''' <summary>What the licence gates, begun behind it: the notes list and Sincronizza (bulk send) on the
    ''' open window; the states (getStato) and the notification shown by frmSdiStato.</summary>
    <Fact>
    Public Sub DietroLaLicenza_NoteSincronizzaStatiENotifica()
        Dim doc = NuoviDocumenti(NuovoCliente())
        Dim w = ApriFatturaElettronica()
        Try
            Ambiente.Esegui(Sub()
                                w.btnFattureVendita.PerformClick()
                                ' The disabled button's handler is called directly, with a Nothing
                                ' sender. It lists the notes, so doc(1) must appear.
                                Invoca(w, "btnFattureAcquisto_Click", Nothing, EventArgs.Empty)
                            End Sub)
            Assert.True(Riga(w, doc(1)) >= 0, "nota non elencata")
            ' Bulk send: the note ends with state 'FC' and a uuid.
            Ambiente.Esegui(Sub() Invoca(w, "btnSincronizza_Click", Nothing, EventArgs.Empty))
            Assert.Equal("FC", Ambiente.Valore("SELECT sdi_stato FROM note_cd WHERE id_sys=@p0 AND sdi_uuid IS NOT NULL", doc(1)))
            Filtro(w, 5)
            Assert.StartsWith("Fattura consegnata al sistema SDI!", StatoSdi(w, doc(1)))
            Ambiente.Esegui(Sub() w.btnFattureVendita.PerformClick())
            Dim r = Riga(w, doc(0))
            ' The invoice is sent through the row header so that it has a uuid for the checks
            ' after the window closes.
            Ambiente.Esegui(Sub() DoppioClic(w, -1, r))
        Finally
            Ambiente.Esegui(Sub() w.Close())
        End Try

        ' the SDI delivers the invoice (RC); a window whose start-up (licence) has not run asks the
        ' states and the notification
        Dim sUuid = CStr(Ambiente.Valore("SELECT sdi_uuid FROM fatture WHERE id_sys=@p0", doc(0)))
        Using c As New WebClient
            ' The stub's admin path sets state RC for this uuid. The JSON is built by hand around
            ' the uuid.
            c.UploadString(Gateway & "/admin/setStato", "{""uuid"":""" & sUuid & """,""Stato"":""RC""}")
        End Using
        Dim sNotifica = Ambiente.Esegui(Function()
                                            Using b As New frmReportFatturePA
                                                ' sdiGetStati brings the stub's states into the
                                                ' database: RC on the stub becomes 'FA' on the
                                                ' invoice, as checked below.
                                                Invoca(b, "sdiGetStati")
                                                ' The notification text for the uuid is kept for
                                                ' frmSdiStato.
                                                Return CStr(Invoca(b, "sdiGetNotifiche", sUuid))
                                            End Using
                                        End Function)
        Assert.Equal("FA", Ambiente.Valore("SELECT sdi_stato FROM fatture WHERE id_sys=@p0", doc(0)))

        Dim s = ""
        Ambiente.EseguiConDialogo(Sub()
                                      ' as the Stato cell's double-click fills it
                                      Dim st = EvdaDex.My.MyProject.Forms.frmSdiStato
                                      st.m_SdiUUID = sUuid
                                      st.m_SdiNotifica = sNotifica
                                      st.m_FatturaID = doc(0)
                                      ' "FV" is the type set for a sales invoice.
                                      st.m_tipo = "FV"
                                      st.ShowDialog()
                                      st.Dispose()
                                  End Sub,
                                  Sub(d)
                                      s = DirectCast(d, frmSdiStato).lblText.Text & vbLf & DirectCast(d, frmSdiStato).txtLog.Text
                                      d.Close()
                                  End Sub)
        ' The expected text is the delivery label, the uuid, then the notification XML starting
        ' with IdentificativoSdI and ending with MessageId.
        Assert.StartsWith("Fattura consegnata al sistema cliente!" & vbLf & sUuid & vbCrLf & "<IdentificativoSdI>", s)
        Assert.EndsWith("</MessageId>", s)
    End Sub

    <Fact>
    Public Sub FatturaPA_SplitPaymentValutaRiepilogoIvaETipiDocumento()
        ' TipoFattura 1 gives the file suffix SP, the split-payment causale and EsigibilitaIVA S.
        Dim idCli = NuovoCliente(tipoFattura:=1)
        Dim idFat = NuoviDocumenti(idCli)(0)
        ' A second batch is created and only its note is kept; its invoice stays unused.
        Dim idDeb = NuoviDocumenti(idCli)(1)
        ' The note becomes a debit note ('D') with a stamp of 2 and a collection charge of 3.
        Ambiente.Valore("UPDATE note_cd SET Tipo='D', bolli=2, spese_incasso=3 WHERE id_sys=@p0", idDeb)
        ' rows at 22%, 0% ART15 and 0% ART8; invoiced in USD at 1.1
        Ambiente.Valore("UPDATE fatture SET imponibile=180, valuta='USD', tasso_cambio=1.1 WHERE id_sys=@p0", idFat)
        For Each art In {"ART15", "ART8"}
            Dim idIva = Ambiente.Valore("INSERT INTO codice_iva (Codice, Descrizione, Aliquota) VALUES (@p0, 'ESENTE', 0); SELECT LAST_INSERT_ID()", art)
            ' 50 goes on ART15 and 30 on ART8, each with quantity 1. With the 100 line that makes
            ' the 180 taxable.
            Ambiente.Valore("INSERT INTO fatture_item (id_fat, prezzo, id_iva, pn_codice, pn_descrizione, pn_qnt) VALUES (@p0, @p1, @p2, @p3, 'ESENTE', 1)", idFat, If(art = "ART15", 50, 30), idIva, art)
        Next
        ' Both XML strings come back. The invoice's written file is read below, while the debit
        ' note's string is parsed directly.
        Dim xml = Ambiente.Esegui(Function() {New clsFatturaPA().CreaFattura(idFat), New clsFatturaPA().CreaFattura(idDeb, bolNotaCredito:=True)})

        Dim x = FileXml(Ambiente.Valore("SELECT Numero FROM fatture WHERE id_sys=@p0", idFat), "SP")
        Assert.Equal("TD24", Voce(x, "TipoDocumento"))
        Assert.EndsWith("/SP", Voce(x, "Numero"))
        Assert.Contains("split payment", Voce(x, "Causale"))
        Assert.Equal("USD|USD|USD", Voce(x, "CodiceTipo"))
        ' Each line's amount times 1.1: 100→110, 50→55, 30→33.
        Assert.Equal("110.00|55.00|33.00", Voce(x, "CodiceValore"))
        ' The 22% summary has no Natura, so ?. yields Nothing, which joins as empty and leaves a
        ' double space.
        Dim riepilogo = x.Descendants("DatiRiepilogo").Select(Function(e) e.Element("AliquotaIVA").Value & " " & e.Element("Natura")?.Value & " " & e.Element("ImponibileImporto").Value & " " & e.Element("Imposta").Value & " " & e.Element("EsigibilitaIVA").Value)
        ' There is one summary per rate and nature: ART15 gives N1, ART8 gives N3.5, and every
        ' summary is S.
        Assert.Equal({"22.00  100.00 22.00 S", "0.00 N1 50.00 0.00 S", "0.00 N3.5 30.00 0.00 S"}, riepilogo)

        Dim d = XDocument.Parse(xml(1))
        Assert.Equal("TD05", Voce(d, "TipoDocumento"))
        Assert.EndsWith("/D", Voce(d, "Numero"))
        ' the collection charge and the stamp: lines of their own, numbered on, added to the total
        Assert.Equal("1|2|3", Voce(d, "NumeroLinea"))
        ' 100 + 22 + 3 + 2 = 127.
        Assert.Equal("127.00", Voce(d, "ImportoTotaleDocumento"))

        ' a customer without a complete address gets no XML
        Ambiente.Valore("UPDATE clienti SET Cap='' WHERE id_sys=@p0", idCli)
        Assert.Equal("", Ambiente.Esegui(Function() New clsFatturaPA().CreaFattura(idFat)))
    End Sub

    <Fact>
    Public Sub CodiceFiscale_CarattereECifraDiControllo()
        Ambiente.Avvia()
        ' The pairs differ only in their last character. The 15-character input is expected to
        ' fail.
        Dim esiti = Ambiente.Esegui(Function() {"RSSMRA85T10A562S", "RSSMRA85T10A562T", "01234567897", "01234567890", "RSSMRA85T10A562", ""}.Select(Function(c) CheckCodiceFiscale(c)).ToArray)
        Assert.Equal({True, False, True, False, False, True}, esiti)
    End Sub

End Class
