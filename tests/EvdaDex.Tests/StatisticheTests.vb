Imports System.ComponentModel
Imports System.Reflection
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' The Statistiche ribbon. Each statistic is opened from its button on documents of this
''' class's own customer; the figures are checked by hand against those documents.
''' The acceptance, process, DDT, invoice and offer forms are tested elsewhere, so the documents are
''' inserted by SQL (Documenti) with the columns those forms write; they are dated March 2025 (hardness
''' readings 2024).
''' </summary>
Public Class StatisticheTests

    Public Sub New()
        Ambiente.ChiudiSchede()
    End Sub

    Private Class Documenti
        Public Cliente, Clp, Pn, Nor, NorVernice, Fornitore, Pag, Iva, A1, A2, L1, Lc As Long
        Public NumA1, NumA2, NumFat As Integer
        Public Ragione, CodPn, DescClp, CodNor, Scala, DescFor As String
    End Class

    Private Shared ReadOnly m_Doc As New Lazy(Of Documenti)(AddressOf Inserisci)

    ''' <summary>A1: 10 pieces of the PN (LT 3) received Mon 3/3/2025, due 5/3, in work (L), finished
    ''' Fri 7/3, price 12.50, paint managed; 6 shipped on DDT B1 (10/3), invoiced (FAT 12/3, bolli 2).
    ''' A2: 4 pieces received Tue 4/3, due 3/3, finished 4/3 (F), price 0; sent to the supplier for
    ''' the external standard on DDT B2 (6/3), its second step not done yet. Credit note 10 + 2.20,
    ''' debit note 5 + 1.10. Offer: 2 + 3 pieces at 10. Check with 3 scrapped pieces on A1's process.
    ''' Customer price of the PN: 9.75.</summary>
    Private Shared Function Inserisci() As Documenti
        Ambiente.Avvia()
        Dim d As New Documenti
        Dim r As New Random
        d.Ragione = Ambiente.Unico("STAT CLIENTE ")
        d.CodPn = Ambiente.Unico("PN")
        d.DescClp = Ambiente.Unico("CLP ")
        d.CodNor = Ambiente.Unico("NOR")
        d.Scala = Ambiente.Unico("HR")
        d.DescFor = Ambiente.Unico("FORNITORE ")
        d.NumA1 = r.Next(100000, 999999) : d.NumA2 = d.NumA1 + 1 : d.NumFat = r.Next(100000, 999999)
        d.Cliente = Ambiente.Inserisci("INSERT INTO clienti (Ragione, Nazione) VALUES (@p0, 'Italia')", d.Ragione)
        d.Clp = Ambiente.Inserisci("INSERT INTO clienti_principali (Descrizione) VALUES (@p0)", d.DescClp)
        Dim prg = Ambiente.Inserisci("INSERT INTO programmi (Descrizione) VALUES (@p0)", Ambiente.Unico("PRG "))
        Dim tpt = Ambiente.Inserisci("INSERT INTO tipo_parti (Descrizione) VALUES (@p0)", Ambiente.Unico("TPT "))
        d.Pn = Ambiente.Inserisci("INSERT INTO partnumber (Codice, Descrizione, Lead_Time, Id_Tpa, Id_Pro, Id_Clp, Materiale) VALUES (@p0, 'Flangia', 3, @p1, @p2, @p3, 'AL')", d.CodPn, tpt, prg, d.Clp)
        Dim grp As Long
        Do ' not one of the paint groups frmStatiticaVernici selects
            grp = Ambiente.Inserisci("INSERT INTO normative_gruppi (Descrizione, Sigla) VALUES (@p0, 'GS')", Ambiente.Unico("GRUPPO "))
        Loop While {24, 25, 30, 98, 128}.Contains(grp)
        d.Fornitore = Ambiente.Inserisci("INSERT INTO fornitori (Ragione) VALUES (@p0)", d.DescFor)
        d.Nor = Ambiente.Inserisci("INSERT INTO normative (Codice, Descrizione, Revisione, Sigla, Id_Ngr, Lavorazione_Esterna, Id_For) VALUES (@p0, 'Anodizzazione', 'A', 'AN', @p1, 1, @p2)", d.CodNor, grp, d.Fornitore)
        ' group 24 is one of the paint groups frmStatiticaVernici selects
        d.NorVernice = Ambiente.Inserisci("INSERT INTO normative (Codice, Descrizione, Id_Ngr) VALUES (@p0, 'Verniciatura', 24)", Ambiente.Unico("VER"))
        Dim spe = Ambiente.Inserisci("INSERT INTO causali_spedizioni (Descrizione) VALUES ('Reso lavorato')")
        ' ids 1-29 have payment codes of their own in the export: this one takes the area code
        d.Pag = CLng(Ambiente.Valore("INSERT INTO tipo_pagamento (id_sys, Descrizione) SELECT GREATEST(IFNULL(MAX(id_sys), 0) + 1, 100), @p0 FROM tipo_pagamento; " &
                                     "SELECT id_sys FROM tipo_pagamento WHERE Descrizione=@p0", Ambiente.Unico("RIBA ")))
        d.Iva = Ambiente.Inserisci("INSERT INTO codice_iva (Codice, Descrizione, Aliquota) VALUES ('22', 'Iva 22%', 22)")
        d.A1 = Ambiente.Inserisci("INSERT INTO accettazioni (Anno, Numero, data_ricezione, id_cli, id_par, quantita, listino, data_consegna, iniziato, stato, qnt_lavorata, gestione_vernice, data_fine_lavorazione, numero_ddt, data_ddt) " &
                  "VALUES (2025, @p0, '2025-03-03', @p1, @p2, 10, 12.5, '2025-03-05', 'S', 'L', 10, 1, '2025-03-07', 'C1', '2025-03-01')", d.NumA1, d.Cliente, d.Pn)
        d.A2 = Ambiente.Inserisci("INSERT INTO accettazioni (Anno, Numero, data_ricezione, id_cli, id_par, quantita, listino, data_consegna, iniziato, stato, qnt_lavorata, data_fine_lavorazione) " &
                  "VALUES (2025, @p0, '2025-03-04', @p1, @p2, 4, 0, '2025-03-03', 'S', 'F', 4, '2025-03-04')", d.NumA2, d.Cliente, d.Pn)
        d.L1 = Ambiente.Inserisci("INSERT INTO lavorazioni (id_acc, posizione, id_nor, data, ora, qnt_lavorata, id_col, stato) VALUES (@p0, 1, @p1, '2025-03-04', '10:00', 10, 1, 'C')", d.A1, d.Nor)
        Ambiente.Inserisci("INSERT INTO lavorazioni (id_acc, posizione, id_nor, data, ora, qnt_lavorata, id_col, stato) VALUES (@p0, 2, @p1, '2025-03-05', '11:00', 10, 1, 'C')", d.A1, d.NorVernice)
        Dim l3 = Ambiente.Inserisci("INSERT INTO lavorazioni (id_acc, posizione, id_nor, data, ora, qnt_lavorata, id_col, stato) VALUES (@p0, 1, @p1, '2025-03-05', '09:00', 4, 1, 'C')", d.A2, d.Nor)
        Ambiente.Inserisci("INSERT INTO lavorazioni (id_acc, posizione, id_nor, stato) VALUES (@p0, 2, @p1, '')", d.A2, d.Nor)
        d.Lc = Ambiente.Inserisci("INSERT INTO lavorazione_controlli (id_lav, qnt_scarto, data) VALUES (@p0, 3, '2025-03-05')", d.L1)
        Dim fat = Ambiente.Inserisci("INSERT INTO fatture (Anno, Numero, Data, id_cli, id_pag, id_iva, imponibile, imposta, bolli) VALUES (@p0, @p1, '2025-03-12', @p2, @p3, @p4, 75, 16.5, 2)", Today.Year, d.NumFat, d.Cliente, d.Pag, d.Iva)
        Dim b1 = Ambiente.Inserisci("INSERT INTO bolle (Anno, Numero, Data, Id_cli, Id_for, Id_spe) VALUES (2025, @p0, '2025-03-10', @p1, 0, @p2)", d.NumA1, d.Cliente, spe)
        Dim bi1 = Ambiente.Inserisci("INSERT INTO bolle_item (id_bol, id_acc, qnt_spedita, id_fat) VALUES (@p0, @p1, 6, @p2)", b1, d.A1, fat)
        Ambiente.Inserisci("INSERT INTO fatture_item (id_fat, id_ddt, prezzo) VALUES (@p0, @p1, 12.5)", fat, bi1)
        Dim b2 = Ambiente.Inserisci("INSERT INTO bolle (Anno, Numero, Data, Id_cli, Id_for, Id_spe) VALUES (2025, @p0, '2025-03-06', 0, @p1, @p2)", d.NumA2, d.Fornitore, spe)
        Ambiente.Inserisci("INSERT INTO bolle_item (id_bol, id_acc, id_lav, qnt_spedita) VALUES (@p0, @p1, @p2, 4)", b2, d.A2, l3)
        Ambiente.Inserisci("INSERT INTO note_cd (Tipo, Anno, Numero, Data, id_cli, id_pag, id_iva, imponibile, imposta) VALUES ('C', 2025, @p0, '2025-03-13', @p1, @p2, @p3, 10, 2.2)", d.NumFat, d.Cliente, d.Pag, d.Iva)
        Ambiente.Inserisci("INSERT INTO note_cd (Tipo, Anno, Numero, Data, id_cli, id_pag, id_iva, imponibile, imposta) VALUES ('D', 2025, @p0, '2025-03-14', @p1, @p2, @p3, 5, 1.1)", d.NumFat, d.Cliente, d.Pag, d.Iva)
        Dim pc = Ambiente.Inserisci("INSERT INTO partnumber_clienti (id_par, id_cli, listino) VALUES (@p0, @p1, 9.75)", d.Pn, d.Cliente)
        Ambiente.Inserisci("INSERT INTO partnumber_normative (id_pac, id_nor, posizione) VALUES (@p0, @p1, 1)", pc, d.Nor)
        Dim off = Ambiente.Inserisci("INSERT INTO offerte (Anno, Numero, Data, Id_cli, id_pag) VALUES (2025, @p0, '2025-03-02', @p1, @p2)", d.NumA1, d.Cliente, d.Pag)
        Ambiente.Inserisci("INSERT INTO offerte_partnumber (id_off, codice_par_new, Quantita, Prezzo) VALUES (@p0, @p1, 2, 10), (@p0, @p1, 3, 10)", off, d.CodPn)
        Ambiente.Inserisci("INSERT INTO registrazioni_durometro (Scala, Tolleranza, Lettura1, Lettura2, Lettura3, Media, Data, id_col) VALUES (@p0, '2', 60, 62, 64, 62, '2024-06-03', 1)", d.Scala)
        Return d
    End Function

    ''' <summary>The read-only grids show rows computed from the
    ''' documents; Filtri, Aggiorna, Stampa (PDF) and Esporta (.xls) of each form.</summary>
    <Fact>
    Public Sub StatisticheDiSolaLettura_MostranoIDocumenti_FiltranoAggiornanoStampanoEsportano()
        Dim d = m_Doc.Value
        Dim acc1 = "2025/" & d.NumA1
        Dim stampe As New List(Of Tuple(Of String, DevExpress.XtraBars.BarItem, DevExpress.XtraBars.BarItem))

        ' acceptances: the filter editor keeps the PN's two acceptances
        Dim fa = Apri(Of frmStatiticaAccettazioni)(Function() Ambiente.MDI.btnStatAccettazioni)
        Dim r = Riga(Vista(fa), "Accettazione", acc1)
        Assert.Equal({"10", d.CodPn, d.DescClp, "L"}, {r("Quantita").ToString, r("Partnumber"), r("ClientePricipale"), r("Stato")})
        Filtra(fa.btnViewFiltro, "[Partnumber] = '" & d.CodPn & "'")
        Assert.Equal(2, Ambiente.Esegui(Function() Vista(fa).DataRowCount))
        Assert.Equal(3, Xls(Sub() fa.btnEsporta.PerformClick()).Trim.Split(ChrW(10)).Length)
        stampe.Add(Tuple.Create(acc1, CType(fa.btnStampa, DevExpress.XtraBars.BarItem), CType(Nothing, DevExpress.XtraBars.BarItem)))

        ' paint: A1 through its paint standard (group 24)
        Dim fv = Apri(Of frmStatiticaVernici)(Function() Ambiente.MDI.btnStatVernice)
        r = Riga(Vista(fv), "Accettazione", acc1)
        Assert.Equal({"Verniciatura", "10"}, {r("Normativa"), r("Quantita").ToString})
        stampe.Add(Tuple.Create(acc1, CType(fv.btnStampa, DevExpress.XtraBars.BarItem), CType(fv.btnEsporta, DevExpress.XtraBars.BarItem)))

        ' external work: A2's step sent to the supplier on B2 (6/3/2025)
        Dim fe = Apri(Of frmStatiticaLavorazioniEsterne)(Function() Ambiente.MDI.btnStatLavorazioniEsterne)
        r = Riga(Vista(fe), "Fornitore", d.DescFor)
        Assert.Equal({"2025-" & d.NumA2, d.CodPn, "4", "Anodizzazione", "C"}, {r("Accettazione"), r("PN"), r("Quantita").ToString, r("Normativa"), r("Stato")})
        Assert.Equal(#3/6/2025#, CDate(r("DataSpedizione")))
        stampe.Add(Tuple.Create(d.DescFor, CType(fe.btnStampa, DevExpress.XtraBars.BarItem), CType(fe.btnEsporta, DevExpress.XtraBars.BarItem)))

        ' shipments: B1 only (B2 goes to a supplier); Importo 6 x 12.50; then the item detail
        Dim fs = Apri(Of frmStatiticaSpedizioni)(Function() Ambiente.MDI.btnStatSpedizioni)
        r = Riga(Vista(fs), "NumeroBolla", d.NumA1)
        Assert.Equal({75D, 3D}, {CDec(r("Importo")), CDec(r("Mese"))})
        Assert.Equal({acc1, "Si", "No"}, {r("Accettazione"), r("Fatturata"), r("ContoVisione")})
        Assert.Empty(Righe(Vista(fs), "NumeroBolla", d.NumA2))
        Ambiente.Esegui(Sub() fs.btnDettaglio.PerformClick())
        r = Riga(Vista(fs), "NumeroDDT", d.NumA1)
        Assert.Equal({6D, 12.5D, 75D}, {CDec(r("Quantita")), CDec(r("Prezzo")), CDec(r("Totale"))})
        stampe.Add(Tuple.Create(d.CodPn, CType(fs.btnStampa, DevExpress.XtraBars.BarItem), CType(fs.btnEsporta, DevExpress.XtraBars.BarItem)))

        ' lead time: DDT date - acceptance date - LT 3: A1 10/3 - 3/3 = 7 -> 4; A2 6/3 - 4/3 = 2 -> -1
        Dim fl = Apri(Of frmStatiticaLT)(Function() Ambiente.MDI.btnStatLT)
        For i = 1 To 2
            Assert.Equal(4, CInt(Riga(Vista(fl), "DDTNumero", d.NumA1)("RispettoLT")))
            Assert.Equal(-1, CInt(Riga(Vista(fl), "DDTNumero", d.NumA2)("RispettoLT")))
            Ambiente.Esegui(Sub() fl.btnAggiorna.PerformClick())
        Next
        stampe.Add(Tuple.Create(d.CodPn, CType(fl.btnStampa, DevExpress.XtraBars.BarItem), CType(fl.btnEsporta, DevExpress.XtraBars.BarItem)))

        ' late acceptances: A1 (started, in work) was due 5/3/2025: days from today; A2 is finished
        Dim fr = Apri(Of frmStatiticaRitardiAccettazioni)(Function() Ambiente.MDI.btnStatRitardiAccettazioni)
        Assert.Equal(DateDiff(DateInterval.Day, Today, #3/5/2025#), CLng(Riga(Vista(fr), "Accettazione", acc1)("GiorniRitardo")))
        Assert.Empty(Righe(Vista(fr), "Accettazione", "2025/" & d.NumA2))
        stampe.Add(Tuple.Create(acc1, CType(fr.btnStampa, DevExpress.XtraBars.BarItem), CType(fr.btnEsporta, DevExpress.XtraBars.BarItem)))

        ' hardness log: a second reading shows after Aggiorna
        Dim fd = Apri(Of frmStatiticaTestDurometro)(Function() Ambiente.MDI.btnStatTestDurometro)
        r = Riga(Vista(fd), "Scala", d.Scala)
        Assert.Equal({62D, 60D}, {CDec(r("Media")), CDec(r("Lettura1"))})
        Assert.Equal(Ambiente.Valore("SELECT nome FROM utenti WHERE id_sys=1"), r("Collaudatore"))
        Ambiente.Inserisci("INSERT INTO registrazioni_durometro (Scala, Media, Data, id_col) VALUES (@p0, 58, '2024-06-04', 1)", d.Scala)
        ' and so does one of today
        Ambiente.Inserisci("INSERT INTO registrazioni_durometro (Scala, Media, Data, id_col) VALUES (@p0, 61, CURDATE(), 1)", d.Scala)
        Ambiente.Esegui(Sub() fd.btnAggiorna.PerformClick())
        Assert.Equal(3, Righe(Vista(fd), "Scala", d.Scala).Count)
        stampe.Add(Tuple.Create(d.Scala, CType(fd.btnStampa, DevExpress.XtraBars.BarItem), CType(fd.btnEsporta, DevExpress.XtraBars.BarItem)))

        ' offers: two lines of the same code and price make one row, 2 x 10 + 3 x 10
        Dim fo = Apri(Of frmStatiticaOfferte)(Function() Ambiente.MDI.btnStatOfferte)
        r = Riga(Vista(fo), "Cliente", d.Ragione)
        Assert.Equal({50D, 10D}, {CDec(r("Totale")), CDec(r("Prezzo"))})
        Assert.Equal(d.CodPn & "  Flangia", r("Partnumber"))
        stampe.Add(Tuple.Create(d.Ragione, CType(fo.btnStampa, DevExpress.XtraBars.BarItem), CType(fo.btnEsporta, DevExpress.XtraBars.BarItem)))

        ' part numbers: PN x customer x standard
        Dim fp = Apri(Of frmStatiticaPartnumber)(Function() Ambiente.MDI.btnStatPartnumber)
        r = Riga(Vista(fp), "CodicePN", d.CodPn)
        Assert.Equal({d.Ragione, d.CodNor, "No", "GS"}, {r("Cliente"), r("CodiceNormativa"), r("CertificatoConformita"), r("SiglaGruppo")})
        stampe.Add(Tuple.Create(d.CodPn, CType(fp.btnStampa, DevExpress.XtraBars.BarItem), CType(fp.btnEsporta, DevExpress.XtraBars.BarItem)))

        For Each s In stampe
            Assert.Contains(s.Item1, Pdf(Sub() s.Item2.PerformClick()))
            Dim tipi As New List(Of ClosedXML.Excel.XLDataType)
            If s.Item3 IsNot Nothing Then Assert.Contains(s.Item1, Xls(Sub() s.Item3.PerformClick(), tipi))
            If s.Item3 Is fs.btnEsporta Then ' the shipments' workbook: Quantita/Totale as numbers, DataDDT as a date
                Assert.Contains(ClosedXML.Excel.XLDataType.Number, tipi)
                Assert.Contains(ClosedXML.Excel.XLDataType.DateTime, tipi)
            End If
        Next
    End Sub

    ''' <summary>Processes with price and total; a click on a zero price asks for it and writes
    ''' the acceptance's Listino; the Normativa filter keeps the acceptances that have that standard.</summary>
    <Fact>
    Public Sub Lavorazioni_PrezzoAZeroChiestoAlClic_FiltroPerNormativa()
        Dim d = m_Doc.Value
        Dim f = Apri(Of frmStatiticaLavorazioni)(Function() Ambiente.MDI.btnStatLavorazioni)
        Dim r = Riga(Vista(f), "Accettazione", "2025/" & d.NumA1)
        Assert.Equal({10D, 12.5D, 125D}, {CDec(r("Quantita")), CDec(r("Prezzo")), CDec(r("Totale"))})
        Assert.Equal(d.CodNor & " - Anodizzazione", r("Normativa"))

        ' the price cell of an acceptance is clicked; the InputBox gets 7,50
        Dim clicPrezzo = Sub(acc As Long) Ambiente.EseguiConDialogo(
            Sub()
                Dim v = Vista(f)
                v.FocusedRowHandle = Enumerable.Range(0, v.DataRowCount).First(Function(h) CLng(v.GetRowCellValue(h, "id_sys")) = acc)
                v.FocusedColumn = v.Columns("Prezzo")
                Clic(Griglia(f))
            End Sub,
            Sub(x)
                Controlli(x).OfType(Of TextBox).First.Text = "7,50"
                DirectCast(x.AcceptButton, Button).PerformClick()
            End Sub)
        clicPrezzo(d.A2)
        Assert.Equal(7.5D, CDec(Ambiente.Valore("SELECT listino FROM accettazioni WHERE id_sys=@p0", d.A2)))
        ' a price already set is not asked for
        clicPrezzo(d.A1)
        Assert.Equal(12.5D, CDec(Ambiente.Valore("SELECT listino FROM accettazioni WHERE id_sys=@p0", d.A1)))

        Ambiente.EseguiConDialogo(Sub() f.btnNormativa.PerformClick(), Scegli(d.Nor))
        Dim ids = Ambiente.Esegui(Function() Enumerable.Range(0, Vista(f).DataRowCount).Select(Function(h) CLng(Vista(f).GetRowCellValue(h, "id_sys"))).ToList)
        Assert.Equal({d.A1, d.A2}, ids.OrderBy(Function(x) x))
        Assert.Contains("2025/" & d.NumA2, Pdf(Sub() f.btnStampa.PerformClick()))
    End Sub

    ''' <summary>Fatturato (invoice, credit note negated, debit note), Programma, Clienti
    ''' Principale and Controllo Prezzi (the customer's list price beside the invoiced one).</summary>
    <Fact>
    Public Sub Fatturazione_QuattroRiepiloghi()
        Dim d = m_Doc.Value
        Dim f = Apri(Of frmStatiticaFatturazione)(Function() Ambiente.MDI.btnStatFatturazione)
        Dim tipi = Righe(Vista(f), "Cliente", d.Ragione).ToDictionary(Function(x) x("Tipo").ToString)
        Assert.Equal({75D, 91.5D}, {CDec(tipi("FAT")("Imponibile")), CDec(tipi("FAT")("Totale"))})
        Assert.Equal({-10D, -12.2D}, {CDec(tipi("NTC")("Imponibile")), CDec(tipi("NTC")("Totale"))})
        Assert.Equal({5D, 6.1D}, {CDec(tipi("NTD")("Imponibile")), CDec(tipi("NTD")("Totale"))})

        Ambiente.Esegui(Sub() f.cmbTipoRiepilogo.EditValue = "Programma")
        Dim r = Riga(Vista(f), "Cliente", d.Ragione)
        Assert.Equal({6D, 12.5D, 75D}, {CDec(r("Quantita")), CDec(r("Prezzo")), CDec(r("Importo"))})
        Ambiente.Esegui(Sub() f.cmbTipoRiepilogo.EditValue = "Clienti Principale")
        Assert.Equal(75D, CDec(Riga(Vista(f), "ClientePrincipale", d.DescClp)("Importo")))
        Ambiente.Esegui(Sub() f.cmbTipoRiepilogo.EditValue = "Controllo Prezzi")
        r = Riga(Vista(f), "Codice", d.CodPn)
        Assert.Equal({12.5D, 9.75D}, {CDec(r("Prezzo")), CDec(r("Listino"))})
        Assert.Contains(d.CodPn, Pdf(Sub() f.btnStampa.PerformClick()))
        Assert.Contains(d.CodPn, Xls(Sub() f.btnEsporta.PerformClick()))
    End Sub

    ''' <summary>The period's quantities per customer (main customer filter), Ritardi/Anticipi,
    ''' print of the ticked or of all rows (repStatDelta), "Stampa e convalida" (statistica_convalida).</summary>
    <Fact>
    Public Sub Delta_QuantitaDelPeriodo_StampaEConvalida()
        Dim d = m_Doc.Value
        Dim f = Apri(Of frmStatisticaDelta)(Function() Ambiente.MDI.btnStatDelta)
        ' as typed: the start date, then the end date (leaving the start date sets the end a week later)
        Ambiente.EseguiConDialogo(Sub() f.btnClientePrincipaleRicerca.PerformClick(), Scegli(d.Clp))
        Ambiente.Esegui(Sub()
                            f.txtDataDal.Text = "01/03/2025"
                            f.ActiveControl = f.txtDataAl
                            f.txtDataAl.Text = "31/03/2025"
                            f.btnFiltra.PerformClick()
                        End Sub)
        ' in: 10 + 4; in work: A1 10; out: 6 (B1); to the supplier: 4 (B2); Regresso 0 + 6 + 10 - 14 = 2,
        ' Residuo 2 + 14 - 6 = 10; late: A1 (due 5/3, in work) 10
        Dim r = Riga(Vista(f), "Codice", d.Cliente)
        Assert.Equal({2D, 14D, 10D, 6D, 10D, 4D, 10D}, {"Regresso", "Entrata", "Lavorazione", "Uscita", "Residuo", "ContoTerzi", "RitardoAnticipo"}.Select(Function(c) CDec(r(c))))
        Assert.Equal(1, Ambiente.Esegui(Function() Vista(f).DataRowCount))
        ' early: none, A2 finished (4/3) after its due date (3/3)
        Ambiente.Esegui(Sub()
                            f.cmbTipo.SelectedIndex = 1
                            f.btnFiltra.PerformClick()
                        End Sub)
        Assert.Equal(0D, CDec(Riga(Vista(f), "Codice", d.Cliente)("RitardoAnticipo")))

        Dim stampa = Function(azione As Action, dialogo As Action(Of Form)) As String
                         Ambiente.EseguiConDialogo(azione, dialogo)
                         Return Ambiente.Esegui(Function()
                                                    Dim v = Ambiente.MDI.MdiChildren.OfType(Of frmReportViewer).FirstOrDefault
                                                    If v Is Nothing Then Return ""
                                                    v.Close()
                                                    Return String.Join(vbLf, v.mReport.GetLines())
                                                End Function)
                     End Function
        Ambiente.UltimiMessaggi()
        Assert.Equal("", stampa(Sub() f.btnStampaSelect.PerformClick(), Nothing))
        Assert.Contains("non ci sono dati da stampare", Ambiente.UltimiMessaggi())
        Ambiente.Esegui(Sub()
                            f.ActiveControl = Griglia(f)
                            Vista(f).SetRowCellValue(0, "Check", True)
                        End Sub)
        Dim testo = stampa(Sub() f.btnStampaSelect.PerformClick(), Nothing)
        Assert.Contains("Titolo = Statistiche Delta - Anticipi", testo)
        Assert.Contains(d.Cliente & " | " & d.Ragione & " | 2 | 14 | 10 | 6 | 10 | 4 | 0", testo)

        Dim ultimo = CLng(Ambiente.Valore("SELECT IFNULL(MAX(id_sys), 0) FROM statistica_convalida"))
        testo = stampa(Sub() f.btnStampaConvalida.PerformClick(), Sub(x) DirectCast(x, frmStatisticaDeltaConvalida).btnConvalida.PerformClick())
        Assert.Contains("covalidata con successo", Ambiente.UltimiMessaggi())
        Assert.Contains(d.Ragione, testo)
        Assert.Equal(1L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM statistica_convalida WHERE id_sys>@p0 AND Data_Dal='2025-03-01' AND Data_Al='2025-03-31' AND Operatore=@p1",
                                              ultimo, Ambiente.Esegui(Function() m_Login_Name))))
        Assert.Contains(d.Ragione, stampa(Sub() f.btnStampaAll.PerformClick(), Nothing))
        Assert.Contains(d.Ragione, Xls(Sub() f.btnEsporta.PerformClick()))
        ' a start date cleared and left is refused by Filtra with a message
        Ambiente.Esegui(Sub()
                            f.ActiveControl = f.txtDataDal
                            f.txtDataDal.Text = ""
                            f.ActiveControl = f.txtDataAl
                            f.btnFiltra.PerformClick()
                        End Sub)
        Assert.Contains("controllare le date", Ambiente.UltimiMessaggi())
    End Sub

    ''' <summary>Delays by week and Dettaglio Avanzamento, filtered by year or dates and customer. frmStatiticaRitardiBelralio
    ''' counts per week the lines by lateness: working days from acceptance to end minus LT, bands
    ''' up to 0 / 1 / 2-3 / more. frmStatisticaLavorazioni2021 lists the process steps of the period.</summary>
    <Fact>
    Public Sub RitardiPerSettimana_EDettaglioAvanzamento_PerAnnoDateECliente()
        Dim d = m_Doc.Value
        Dim f = Apri(Of frmStatiticaRitardiBelralio)(Function() Ambiente.MDI.btnStatRitardiMS)
        Ambiente.Esegui(Sub() f.txtAnno.Text = "2025")
        Ambiente.EseguiConDialogo(Sub() f.btnClienteRicerca.PerformClick(), Scegli(d.Cliente))
        Dim settimane = Function(quantita As Integer, tipoReport As Integer, attive As Integer)
                            Return Ambiente.Esegui(Function()
                                                       f.cmbTipoRepilogo.SelectedIndex = quantita
                                                       f.cmbTipoReport.SelectedIndex = tipoReport
                                                       f.cmbTipoLavorazioni.SelectedIndex = attive
                                                       f.btnFiltra.PerformClick()
                                                       Dim v = Vista(f)
                                                       Return Enumerable.Range(0, v.DataRowCount).Select(Function(h) v.GetDataRow(h)).
                                                           Where(Function(x) CDec(x("Range1")) + CDec(x("Range2")) + CDec(x("Range3")) + CDec(x("Range4")) <> 0).
                                                           ToDictionary(Function(x) CInt(x("Settimana")), Function(x) String.Join(" ", {x("Range1"), x("Range2"), x("Range3"), x("Range4")}))
                                                   End Function)
                        End Function
        ' week 10 is Mon 3 - Sun 9 March 2025 (week 1: Wed 1 - Sun 5 January). Finished lines: A1
        ' Mon 3 - Fri 7 is 5 days - LT 3 = 2; A2 Tue 4 - Tue 4 is 1 - 3 = -2
        Assert.Equal(New Dictionary(Of Integer, String) From {{10, "1 0 1 0"}}, settimane(0, 0, 0))
        Assert.Equal(New Dictionary(Of Integer, String) From {{10, "4 0 10 0"}}, settimane(1, 0, 0))
        Assert.Equal("03/03/2025 - 09/03/2025", Riga(Vista(f), "Settimana", 10)("Date"))
        ' lines in work (A1, still open today) over the weeks they were open: week 10 to Sunday 9 is
        ' 5 - 3 = 2, week 11 to Sunday 16 is 10 - 3 = 7, and so on to the year's last week
        Dim aperte = settimane(0, 1, 1)
        Assert.Equal({"0 0 1 0", "0 0 0 1"}, {aperte(10), aperte(11)})
        Assert.Equal(Enumerable.Range(10, aperte.Count), aperte.Keys)
        Assert.Contains("03/03/2025 - 09/03/2025", Pdf(Sub() f.btnStampa.PerformClick()))

        ' Dettaglio Avanzamento: A1's two steps and A2's one in March 2025; A2's step not done yet (no date) shows in
        ' any period from its acceptance's year on
        Dim f2 = Apri(Of frmStatisticaLavorazioni2021)(Function() Ambiente.MDI.btnLavorazioni2021)
        Ambiente.Esegui(Sub()
                            f2.txtDataDal.Text = "01/03/2025"
                            f2.txtDataAl.Text = "31/03/2025"
                        End Sub)
        Ambiente.EseguiConDialogo(Sub() f2.btnClientePrincipaleRicerca.PerformClick(), Scegli(d.Cliente))
        Assert.Equal(4, Ambiente.Esegui(Function() Vista(f2).DataRowCount))
        Dim r = Riga(Vista(f2), "data_avamzamento", "2025-03-04 10:00")
        Assert.Equal({"2025/" & d.NumA1, d.CodPn, "10", d.CodNor & " - Anodizzazione (rev. A)"}, {r("NumAccettazione"), r("CodicePN"), r("qnt_lavorata"), r("Normativa")})
        Assert.Contains(d.CodNor, Xls(Sub() f2.btnEsporta.PerformClick()))
        Ambiente.Esegui(Sub()
                            f2.txtDataDal.Text = "01/04/2025"
                            f2.txtDataAl.Text = "30/04/2025"
                            f2.btnAggiorna.PerformClick()
                        End Sub)
        Assert.Equal("2025/" & d.NumA2, Riga(Vista(f2), "data_avamzamento", DBNull.Value)("NumAccettazione"))
        Assert.Equal(1, Ambiente.Esegui(Function() Vista(f2).DataRowCount))
        ' a cleared start date is refused with a message, and the rows stay
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            f2.txtDataDal.Text = ""
                            f2.btnAggiorna.PerformClick()
                        End Sub)
        Assert.Contains("controllare le date", Ambiente.UltimiMessaggi())
        Assert.Equal(1, Ambiente.Esegui(Function() Vista(f2).DataRowCount))
    End Sub

    ''' <summary>The Cliente lookup of Ritardi Belralio opens with the focus in its filter row's
    ''' Ragione cell: what is typed there keeps the customers containing it; Enter chooses the first.</summary>
    <Fact>
    Public Sub RicercaCliente_LaRigaFiltroTieneIClientiCheContengonoIlTesto_InvioSceglie()
        Dim u = Ambiente.Unico("RICERCA ")
        Ambiente.Inserisci("INSERT INTO clienti (Ragione) VALUES (@p0)", u & " A")
        Dim b = Ambiente.Inserisci("INSERT INTO clienti (Ragione) VALUES (@p0)", u & " B")
        Dim f = Apri(Of frmStatiticaRitardiBelralio)(Function() Ambiente.MDI.btnStatRitardiMS)
        Dim righe As New List(Of String())
        Ambiente.EseguiConDialogo(Sub() f.btnClienteRicerca.PerformClick(),
                                  Sub(d)
                                      Dim cella = DirectCast(d.ActiveControl, TextBox)
                                      For Each testo In {u.ToLower, u & " B"}
                                          cella.Text = testo
                                          righe.Add(Enumerable.Range(0, Vista(d).DataRowCount).Select(Function(h) CStr(Vista(d).GetRowCellValue(h, "Ragione"))).ToArray)
                                      Next
                                      GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cella, {New KeyEventArgs(Keys.Enter)})
                                  End Sub)
        Assert.Equal({({u & " A", u & " B"}), ({u & " B"})}, righe)
        Assert.Equal({u & " B", CStr(b)}, Ambiente.Esegui(Function() {f.txtCliente.Text, CStr(f.txtCliente.Tag)}))
    End Sub

    ''' <summary>The scrap rows; a double click opens frmSegnalazioneAnomalia: Salva e Stampa writes
    ''' the check's texts, its SEG-ANO number and prints; Riattiva gives the scrap back to the
    ''' acceptance; Elimina scarto zeroes it (the row leaves the list).</summary>
    <Fact>
    Public Sub NonConformita_SalvaEStampa_Riattiva_EliminaScarto()
        Dim d = m_Doc.Value
        Dim f = Apri(Of frmStatiticaNonConformita)(Function() Ambiente.MDI.btnStatNonConformità)
        Dim r = Riga(Vista(f), "id_sys", d.Lc)
        Assert.Equal({"3", d.NumA1.ToString, "Anodizzazione", d.Ragione}, {r("QuantitaScarto").ToString, r("NumeroAccettazione").ToString, r("Normativa"), r("Cliente")})
        Dim scheda = Sub(azione As Action(Of frmSegnalazioneAnomalia))
                         Ambiente.EseguiConDialogo(Sub()
                                                       Dim v = Vista(f)
                                                       v.FocusedRowHandle = Enumerable.Range(0, v.DataRowCount).First(Function(h) CLng(v.GetRowCellValue(h, "id_sys")) = d.Lc)
                                                       Clic(Griglia(f), "OnDoubleClick")
                                                   End Sub, Sub(x) azione(DirectCast(x, frmSegnalazioneAnomalia)))
                     End Sub
        Ambiente.UltimiMessaggi()
        Dim progressivo = ""
        scheda(Sub(s)
                   s.txtDescrizione.Text = "Ossidazione non uniforme"
                   s.txtCausale.Text = "Bagno esausto"
                   s.btnOk.PerformClick()
                   s.txtCorrezione.Text = "Rilavorazione"
                   s.txtAzione.Text = "Cambio bagno"
                   s.btnOk.PerformClick()
                   progressivo = s.txtProgressivo.Text
               End Sub)
        Assert.Contains("inserita la Correzione", Ambiente.UltimiMessaggi())
        Assert.Equal("Ossidazione non uniforme|Bagno esausto|Rilavorazione|Cambio bagno",
                     Ambiente.Valore("SELECT CONCAT_WS('|', note, causa, correzione, azione) FROM lavorazione_controlli WHERE id_sys=@p0", d.Lc))
        ' the number shown is the one stored (and printed)
        Assert.Equal(progressivo, Ambiente.Valore("SELECT CONCAT(anno, '/', numero) FROM progressivi WHERE tipo='SEG-ANO' AND id_rif=@p0", d.Lc))
        Dim stampa = Ambiente.Esegui(Function()
                                         Dim v = Ambiente.MDI.MdiChildren.OfType(Of frmReportViewer).First
                                         v.Close()
                                         Return String.Join(vbLf, v.mReport.GetLines())
                                     End Function)
        Assert.Contains(progressivo & " | 05/03/2025 | " & d.Ragione, stampa)
        Assert.Contains(d.CodPn & " | Flangia | Anodizzazione | 3 |  | Bagno esausto | Rilavorazione | Cambio bagno", stampa)

        scheda(Sub(s) s.btnRiattiva.PerformClick())
        Assert.Equal(13L, CLng(Ambiente.Valore("SELECT qnt_lavorata FROM accettazioni WHERE id_sys=@p0", d.A1)))
        scheda(Sub(s) s.btnElimina.PerformClick())
        Assert.Equal(0L, CLng(Ambiente.Valore("SELECT qnt_scarto FROM lavorazione_controlli WHERE id_sys=@p0", d.Lc)))
        Assert.Empty(Righe(Vista(f), "id_sys", d.Lc))
    End Sub

    ''' <summary>Invoices and notes of the period; Esporta Dati reads the code map
    ''' (temp\GALLERIX_Export_Tabelle.xlsx, here given the customer's, payment's and VAT's codes as the
    ''' accountant keeps it in Excel) and fills a dated copy of temp\GALLERIX_Export_Fatture.xlsx.</summary>
    <Fact>
    Public Sub ExportFatture_FiltraEdEsportaInUnaCopiaDatata()
        Dim d = m_Doc.Value
        Dim f = Apri(Of frmExportFatture)(Function() Ambiente.MDI.btnExportFatture)
        Ambiente.Esegui(Sub()
                            f.txtDataDal.Text = "01/03/2025"
                            f.txtDataAl.Text = "31/03/2025"
                        End Sub)
        Ambiente.EseguiConDialogo(Sub() f.btnClientePrincipaleRicerca.PerformClick(), Scegli(d.Cliente))
        Dim tipi = Ambiente.Esegui(Function() Enumerable.Range(0, Vista(f).DataRowCount).Select(Function(h) Vista(f).GetDataRow(h)).ToDictionary(Function(x) x("Tipo").ToString))
        Assert.Equal({"FAT", "NTC", "NTD"}, tipi.Keys.OrderBy(Function(x) x))
        Assert.Equal({91.5D, -12.2D, 6.1D}, {"FAT", "NTC", "NTD"}.Select(Function(t) CDec(tipi(t)("Totale"))))

        Dim cartella = Ambiente.Esegui(Function() m_Local_Dir_Temp).Replace("\", "/")
        Dim codice = (d.Cliente Mod 90000) + 10000
        Dim xl = CreateObject("Excel.Application")
        Dim mappa = xl.Workbooks.Open(cartella & "GALLERIX_Export_Tabelle.xlsx")
        For Each voce In {({1, codice, d.Ragione, d.Cliente}), ({5, "RB", "Ricevuta bancaria", d.Pag}), ({7, "I22", "Iva 22%", d.Iva})}
            mappa.Worksheets(voce(0)).Range("A2").Value = voce(1)
            mappa.Worksheets(voce(0)).Range("B2").Value = voce(2)
            mappa.Worksheets(voce(0)).Range("C2").Value = voce(3)
        Next
        mappa.Save()
        xl.Quit()

        Dim copia = cartella & "GALLERIX_Export_Fatture_" & Today.Day & "_" & Today.Month & "_" & Today.Year & ".xlsx"
        EseguiApre(Sub() f.btnEsportaExcel.PerformClick())
        xl = CreateObject("Excel.Application")
        Dim foglio = xl.Workbooks.Open(copia).Worksheets("Data")
        Dim esportate As New List(Of String)
        For n = 7 To foglio.UsedRange.Rows.Count
            esportate.Add(String.Join("|", {"A", "C", "D", "E", "H", "K", "S", "AG", "DE", "DG", "DH", "DI"}.Select(Function(c) CStr(foglio.Range(c & n).Value))))
        Next
        xl.Quit()
        ' invoice 91.50 + bolli 2 on two lines (the stamp's own), credit note 12.20 (S), debit note 6.10
        Assert.Equal({$"1|1|{codice}|{d.NumFat}|CA|93.5|A|RB|FA020010|H|91.5|I22",
                      $"1|1|{codice}|{d.NumFat}|CA|93.5|A|RB|FC040010|H|2|EG",
                      $"2|2|{codice}|{d.NumFat}C|CB|12.2|A|RB|FA020010|S|12.2|I22",
                      $"3|1|{codice}|{d.NumFat}D|CC|6.1|A|RB|FA020010|H|6.1|I22"}, esportate)
    End Sub

#Region "Helpers: the user's steps"

    ''' <summary>Clicks a ribbon button of frmMDI and returns the tab it opened (by form name).</summary>
    Private Shared Function Apri(Of T As Form)(pulsante As Func(Of DevExpress.XtraBars.BarItem)) As T
        Dim scheda = Function() Enumerable.Range(0, Ambiente.MDI.TabbedView.Documents.Count).
                                    Select(Function(i) Ambiente.MDI.TabbedView.Documents(i).Form).OfType(Of T).FirstOrDefault
        ' a tab left open (by another test) is closed first, so the form loads the documents anew
        Ambiente.Esegui(Sub() scheda()?.Close())
        Ambiente.Esegui(Sub() pulsante().PerformClick())
        Dim f = Ambiente.Esegui(scheda)
        Assert.NotNull(f)
        Return f
    End Function

    ''' <summary>The rows the grid shows whose column has this value.</summary>
    Private Shared Function Righe(v As GridView, campo As String, valore As Object) As List(Of DataRow)
        Return Ambiente.Esegui(Function() Enumerable.Range(0, v.DataRowCount).Select(Function(h) v.GetDataRow(h)).
                                   Where(Function(r) r(campo).ToString = valore.ToString).ToList)
    End Function

    Private Shared Function Riga(v As GridView, campo As String, valore As Object) As DataRow
        Dim rr = Righe(v, campo, valore)
        Assert.True(rr.Count = 1, campo & "=" & valore.ToString & ": " & rr.Count & " righe")
        Return rr(0)
    End Function

    ''' <summary>Runs a button whose last step opens a file with Process.Start (refused under Mono
    ''' after the file is written); a modal form it opens is answered by dialogo.</summary>
    Private Shared Sub EseguiApre(azione As Action, Optional dialogo As Action(Of Form) = Nothing)
        Try
            Ambiente.EseguiConDialogo(azione, dialogo)
        Catch ex As TargetInvocationException When TypeOf ex.InnerException Is Win32Exception
        End Try
    End Sub

    ''' <summary>Stampa: the text of the PDF the button writes in temp\.</summary>
    Private Shared Function Pdf(azione As Action) As String
        Dim prima = Now.AddSeconds(-1)
        EseguiApre(azione)
        Dim cartella = Ambiente.Esegui(Function() m_Local_Dir_Temp).Replace("\", "/")
        Dim f = New IO.DirectoryInfo(cartella).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime >= prima).OrderByDescending(Function(x) x.LastWriteTime).First
        Return IO.File.ReadAllText(f.FullName, Text.Encoding.GetEncoding(1252))
    End Function

    ''' <summary>Esporta: the file saved where the save dialog is told; for a workbook, its cells'
    ''' types are added to tipi.</summary>
    Private Shared Function Xls(azione As Action, Optional tipi As List(Of ClosedXML.Excel.XLDataType) = Nothing) As String
        Dim percorso = IO.Path.Combine(IO.Path.GetTempPath, Ambiente.Unico("statistica") & ".xls")
        EseguiApre(azione, Sub(d)
                               Dim nome = Controlli(d).OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                               nome.Text = percorso
                               DirectCast(d.AcceptButton, Button).PerformClick()
                           End Sub)
        If IO.File.ReadAllText(percorso).StartsWith("PK") Then ' a workbook (ExportToXlsx): its rows as tab-separated lines
            Using wb As New ClosedXML.Excel.XLWorkbook(IO.File.OpenRead(percorso))
                tipi?.AddRange(wb.Worksheet(1).CellsUsed.Select(Function(c) c.DataType))
                Return String.Join(vbLf, wb.Worksheet(1).RowsUsed.Select(Function(r) String.Join(vbTab, r.CellsUsed.Select(Function(c) c.GetString))))
            End Using
        End If
        Return IO.File.ReadAllText(percorso)
    End Function

    Private Shared Function Griglia(f As Form) As DevExpress.XtraGrid.GridControl
        Return Controlli(f).OfType(Of DevExpress.XtraGrid.GridControl).First
    End Function

    Private Shared Function Vista(f As Form) As GridView
        Return DirectCast(Griglia(f).MainView, GridView)
    End Function

    Private Shared Function Controlli(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Controlli(x)))
    End Function

    ''' <summary>Answers a frmSceltaDati lookup with the row whose first column is id.</summary>
    Private Shared Function Scegli(idRiga As Long) As Action(Of Form)
        Return Sub(d)
                   Dim v = DirectCast(Controlli(d).OfType(Of DevExpress.XtraGrid.GridControl).First.MainView, GridView)
                   For h = 0 To v.DataRowCount - 1
                       If CLng(v.GetDataRow(h)(0)) = idRiga Then v.FocusedRowHandle = h
                   Next
                   DirectCast(d, frmSceltaDati).btnSeleziona.PerformClick()
               End Sub
    End Function

    ''' <summary>Filtri: the filter editor the button opens gets this condition.</summary>
    Private Shared Sub Filtra(pulsante As DevExpress.XtraBars.BarItem, condizione As String)
        Ambiente.EseguiConDialogo(Sub() pulsante.PerformClick(),
                                  Sub(d)
                                      Controlli(d).OfType(Of TextBox).First.Text = condizione
                                      DirectCast(d.AcceptButton, Button).PerformClick()
                                  End Sub)
    End Sub

    ''' <summary>A click (or double click) on the grid, on the focused row and column.</summary>
    Private Shared Sub Clic(griglia As Control, Optional evento As String = "OnClick")
        GetType(Control).GetMethod(evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(griglia, {EventArgs.Empty})
    End Sub

#End Region

End Class
