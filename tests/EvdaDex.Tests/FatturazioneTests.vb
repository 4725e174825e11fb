Imports System.IO
Imports System.Net
Imports System.Xml.Linq
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>J11-J16: customer DDT and CCO, DDT not invoiced, sales invoices, credit/debit notes,
''' the e-invoice window (against stubs/InvoiceGateway on 127.0.0.1:8755, started by tools/test.sh).</summary>
Public Class FatturazioneTests

    Private Const Gateway As String = "http://127.0.0.1:8755"

    ''' <summary>A customer with complete e-invoice data, its VAT (22%) and payment, and two finished
    ''' acceptances of 10 pieces (the rows the DDT form reads).</summary>
    Private Function NuovoCliente(Optional tipoFattura As Integer = 0) As Long
        Ambiente.Avvia()
        Dim sNome = Ambiente.Unico("CLI")
        Dim idIva = Ambiente.Valore("INSERT INTO codice_iva (Codice, Descrizione, Aliquota) VALUES ('22', @p0, 22); SELECT LAST_INSERT_ID()", "IVA " & sNome)
        Dim idPag = Ambiente.Valore("INSERT INTO tipo_pagamento (Descrizione, Rate) VALUES (@p0, 1); SELECT LAST_INSERT_ID()", "BONIFICO " & sNome)
        Dim idCli = CLng(Ambiente.Valore("INSERT INTO clienti (Ragione, PIva, Indirizzo, Cap, `località`, Provincia, CodiceDestinatario, Id_Iva, Id_Pag, TipoFattura) " &
                                         "VALUES (@p0, '01234567897', 'VIA ROMA 1', '20100', 'MILANO', 'MI', 'ABC1234', @p1, @p2, @p3); SELECT LAST_INSERT_ID()", sNome, idIva, idPag, tipoFattura))
        For i = 1 To 2
            Dim idPar = Ambiente.Valore("INSERT INTO partnumber (Codice, Descrizione) VALUES (@p0, 'FLANGIA'); SELECT LAST_INSERT_ID()", sNome & "-P" & i)
            Ambiente.Valore("INSERT INTO accettazioni (Anno, Numero, id_cli, id_par, quantita, qnt_lavorata, listino, stato) VALUES (YEAR(NOW()), 90000 + @p0, @p1, @p2, 10, 10, 12.5, 'F')", i, idCli, idPar)
        Next
        Return idCli
    End Function

    ''' <summary>The grid of a form (its first GridControl).</summary>
    Private Function Griglia(c As Control) As GridView
        For Each x As Control In c.Controls
            Dim g = If(TypeOf x Is GridControl, DirectCast(x, GridControl).MainView, Griglia(x))
            If g IsNot Nothing Then Return g
        Next
        Return Nothing
    End Function

    ''' <summary>Answers a frmSceltaDati dialog: the rows whose column equals the value (all rows when
    ''' value is Nothing) are selected and Seleziona is clicked; poi answers the next dialog.</summary>
    Private Function Scegli(colonna As String, valore As Object, Optional poi As Action(Of Form) = Nothing) As Action(Of Form)
        Return Sub(f)
                   Ambiente.Dialogo = poi
                   Dim g = Griglia(f)
                   For h = 0 To g.RowCount - 1
                       If valore Is Nothing OrElse g.GetRowCellValue(h, colonna).ToString = valore.ToString Then
                           g.FocusedRowHandle = h
                           g.SelectRow(h)
                       End If
                   Next
                   DirectCast(f, frmSceltaDati).btnSeleziona.PerformClick()
               End Sub
    End Function

    ''' <summary>J11 as the user does it: Spedizioni Clienti, Nuovo, customer, Seleziona tutto, 6 of the
    ''' first acceptance, Colli/Aspetto/Porto/Spedizione/Vettore, Salva. Returns the DDT form.</summary>
    Private Function Spedisci(idCli As Long) As frmClientiSpedizioni
        Dim idSpe = Ambiente.Valore("INSERT INTO causali_spedizioni (Descrizione) VALUES ('VENDITA'); SELECT LAST_INSERT_ID()")
        Dim idVet = Ambiente.Valore("INSERT INTO vettori (Nome) VALUES ('MITTENTE'); SELECT LAST_INSERT_ID()")
        Ambiente.Esegui(Sub() Ambiente.MDI.btnSpedizioni.PerformClick())
        Dim lista = DirectCast(Ambiente.Scheda("Spedizioni Clienti"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() lista.btnNuovo.PerformClick())
        Dim f = DirectCast(Ambiente.Scheda("Spedizione Cliente"), frmClientiSpedizioni)
        Ambiente.EseguiConDialogo(Sub() f.btnClienteRicerca.PerformClick(), Scegli("id_sys", idCli))
        Ambiente.EseguiConDialogo(Sub() f.btnSpedizioneRicerca.PerformClick(), Scegli("Id_sys", idSpe))
        Ambiente.EseguiConDialogo(Sub() f.btnVettoreRicerca.PerformClick(), Scegli("Id_sys", idVet))
        Ambiente.Esegui(Sub()
                            f.barSelezionaTutto.PerformClick()
                            Griglia(f).SetRowCellValue(0, "qnt_spedire", 6)
                            f.txtColli.Text = "2"
                            f.txtAspetti.Text = "Scatolo"
                            f.cmbPorto.Text = "Franco"
                            Ambiente.Risposta = DialogResult.No
                            f.btnSalva.PerformClick()
                            Ambiente.Risposta = DialogResult.Yes
                        End Sub)
        Return f
    End Function

    <Fact>
    Public Sub J11_DDT_AggiornaLaQuantitaSpeditaDelleAccettazioniEStampaDDTeCCO()
        Dim idCli = NuovoCliente()
        Ambiente.UltimiMessaggi()
        Dim f = Spedisci(idCli)
        Assert.Contains("salvata con successo", Ambiente.UltimiMessaggi())
        Dim idBol = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        Assert.Equal(2L, Ambiente.Valore("SELECT COUNT(*) FROM bolle_item WHERE id_bol=@p0", idBol))
        Assert.Equal("6,10", Ambiente.Valore("SELECT GROUP_CONCAT(qnt_spedita ORDER BY id_sys) FROM accettazioni WHERE id_cli=@p0", idCli))

        Ambiente.Esegui(Sub()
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
    Public Sub J12_DDTDaFatturare_ElencaLeRigheSpediteNonFatturate()
        Dim idCli = NuovoCliente()
        Spedisci(idCli)
        Ambiente.Esegui(Sub() Ambiente.MDI.btnDDTdaFatturare.PerformClick())
        Dim g = Griglia(Ambiente.Scheda("DDT da Fatturare"))
        Dim righe = Ambiente.Esegui(Function() Enumerable.Range(0, g.RowCount).Where(Function(h) CLng(g.GetRowCellValue(h, "Codice")) = idCli).Select(Function(h) g.GetRowCellValue(h, "Quantita").ToString).ToList)
        Assert.Equal({"6", "10"}, righe)
    End Sub

    ''' <summary>The FatturaPA file that CreaFattura wrote for a document number (suffix C, D or SP).</summary>
    Private Function FileXml(numero As Object, Optional suffisso As String = "") As XDocument
        Dim sCartella = Ambiente.Esegui(Function() m_Local_Dir_Fatture_Pa).Replace("\", "/")
        Return XDocument.Load(Path.Combine(sCartella, "IT00000000000_" & CInt(numero).ToString("0000") & suffisso & ".xml"))
    End Function

    Private Function Voce(x As XDocument, nome As String) As String
        Return String.Join("|", x.Descendants(nome).Select(Function(e) e.Value))
    End Function

    <Fact>
    Public Sub J13_FatturaDaDDTERigaLibera_ScriveRigheEFatturaPA()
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
        Assert.Equal("250.000|55.000", Ambiente.Valore("SELECT CONCAT(imponibile, '|', imposta) FROM fatture WHERE id_sys=@p0", idFat))
        Assert.Equal(3L, Ambiente.Valore("SELECT COUNT(*) FROM fatture_item WHERE id_fat=@p0", idFat))
        Assert.Equal(2L, Ambiente.Valore("SELECT COUNT(*) FROM bolle_item JOIN bolle ON bolle.id_sys=id_bol WHERE id_cli=@p0 AND id_fat=@p1", idCli, idFat))

        Dim x = FileXml(Ambiente.Valore("SELECT Numero FROM fatture WHERE id_sys=@p0", idFat))
        Assert.Equal("FatturaElettronica", x.Root.Name.LocalName)
        Assert.Equal("TD24", Voce(x, "TipoDocumento"))
        Assert.Equal(Ambiente.Valore("SELECT Ragione FROM clienti WHERE id_sys=@p0", idCli), x.Descendants("CessionarioCommittente").Descendants("Denominazione").Single.Value)
        Assert.Equal("6.00|10.00|1.00", Voce(x, "Quantita"))
        Assert.Equal("75.00|125.00|50.00", Voce(x, "PrezzoTotale"))
        Assert.Equal("250.00|55.00", Voce(x, "ImponibileImporto") & "|" & Voce(x, "Imposta"))
        Assert.Equal("305.00", Voce(x, "ImportoTotaleDocumento"))
    End Sub

    <Fact>
    Public Sub J14_NotaCreditoConRigaDescrittiva_ScriveRigheEFatturaPA()
        Dim idCli = NuovoCliente()
        Ambiente.Esegui(Sub() Ambiente.MDI.btnNoteCredito.PerformClick())
        Dim lista = DirectCast(Ambiente.Scheda("Note Credito"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() lista.btnNuovo.PerformClick())
        Dim f = DirectCast(Ambiente.Scheda("Nota Credito"), frmClientiNoteCredito)
        Ambiente.EseguiConDialogo(Sub() f.btnClienteRicerca.PerformClick(), Scegli("id_sys", idCli))
        Ambiente.EseguiConDialogo(Sub() f.barRigaDescrittiva.PerformClick(),
                                  Sub(d)
                                      Dim r = DirectCast(d, frmClientiNoteCreditoAddRow)
                                      r.txtNote.Text = "RESO MERCE"
                                      r.btnAggiungiRiga.PerformClick()
                                  End Sub)
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            Griglia(f).SetRowCellValue(0, "Prezzo", 100)
                            Ambiente.Risposta = DialogResult.No
                            f.btnSalva.PerformClick()
                            Ambiente.Risposta = DialogResult.Yes
                        End Sub)
        Assert.Contains("Nota Credito", Ambiente.UltimiMessaggi())
        Dim idNota = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        Assert.Equal("C|100.000|22.000", Ambiente.Valore("SELECT CONCAT(Tipo, '|', imponibile, '|', imposta) FROM note_cd WHERE id_sys=@p0", idNota))
        Assert.Equal("RESO MERCE", Ambiente.Valore("SELECT GROUP_CONCAT(descrizione) FROM note_cd_item WHERE id_not=@p0", idNota))

        Dim numero = Ambiente.Valore("SELECT Numero FROM note_cd WHERE id_sys=@p0", idNota)
        Dim x = FileXml(numero, "C")
        Assert.Equal("TD04|" & numero & "/C", Voce(x, "TipoDocumento") & "|" & Voce(x, "Numero"))
        Assert.Contains("RESO MERCE", Voce(x, "Descrizione"))
        Assert.Equal("100.00|22.00|122.00", Voce(x, "ImponibileImporto") & "|" & Voce(x, "Imposta") & "|" & Voce(x, "ImportoTotaleDocumento"))
    End Sub

End Class
