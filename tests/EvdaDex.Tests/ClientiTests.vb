Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>Customers, part numbers, offers, orders, acceptances, work processes.</summary>
Public Class ClientiTests

    Public Sub New()
        Ambiente.ChiudiSchede()
    End Sub

#Region "Aiuti"

    ''' <summary>The grid view of a form (the first grid when none is named).</summary>
    Private Shared Function Vista(c As Control, Optional nome As String = Nothing) As GridView
        ' Searches depth-first through the child controls and returns the MainView of the first
        ' GridControl found. Nothing comes back when the control holds no grid (or none with that
        ' name). The cast fails if that MainView is not a GridView.
        For Each x As Control In c.Controls
            If TypeOf x Is GridControl AndAlso (nome Is Nothing OrElse x.Name = nome) Then Return CType(CType(x, GridControl).MainView, GridView)
            Dim v = Vista(x, nome)
            If v IsNot Nothing Then Return v
        Next
        Return Nothing
    End Function

    ''' <summary>The last open tab of this name.</summary>
    Private Shared Function Scheda(nome As String) As Form
        ' LastOrDefault picks the newest tab of that name, unlike Ambiente.Scheda, which returns
        ' the first. This matters where two tabs share a name, as the Test Report list and its
        ' data form do.
        Return Ambiente.Esegui(Function() Ambiente.MDI.TabbedView.Documents.Cast(Of Object).Select(Function(d) CType(d.Form, Form)).LastOrDefault(Function(f) f.Name = nome))
    End Function

    ''' <summary>Answers a frmSceltaDati: the row whose column holds the value, then Seleziona.</summary>
    Private Shared Function Scegli(colonna As String, valore As Object) As Action(Of Form)
        Return Sub(f)
                   Dim v = Vista(f)
                   ' Values are compared as strings, so a Long id matches a numeric cell. With no
                   ' matching row, First throws inside the dialog handler on the UI thread.
                   ' Ambiente collects that exception and rethrows it from the next Esegui.
                   Dim i = Enumerable.Range(0, v.RowCount).First(Function(r) CStr(v.GetRowCellValue(r, colonna)) = CStr(valore))
                   v.FocusedRowHandle = i
                   v.SelectRow(i) ' the lists with check boxes take the selected rows
                   DirectCast(f, frmSceltaDati).btnSeleziona.PerformClick()
               End Sub
    End Function

    Private Shared Function Cliente() As Long
        ' Every test customer gets a unique name, and all of them share the same VAT number.
        Return Ambiente.Inserisci("INSERT INTO clienti (Ragione, PIva) VALUES (@p0, '01234567890')", Ambiente.Unico("CLI"))
    End Function

    ''' <summary>A standard with one control (values V1, V2).</summary>
    Private Shared Function Normativa(Optional sigla As String = "") As Long
        Dim idCon = Ambiente.Inserisci("INSERT INTO controlli_normativa (Codice, Descrizione, Val1, Val2) VALUES (@p0, 'Spessore', 'V1', 'V2')", Ambiente.Unico("CON"))
        ' The Sigla passed in is what the label and the sigle queries of the tests read back. The
        ' default empty string is used where no test reads it.
        Dim idNor = Ambiente.Inserisci("INSERT INTO normative (Codice, Descrizione, Revisione, Sigla) VALUES (@p0, 'Normativa di prova', 'A', @p1)", Ambiente.Unico("NOR"), sigla)
        ' The standard's only control sits at position 0, which is why Visualizza Controlli is
        ' expected to list exactly one row.
        Ambiente.Valore("INSERT INTO normative_controlli (id_nor, id_con, posizione) VALUES (@p0, @p1, 0)", idNor, idCon)
        Return idNor
    End Function

    ''' <summary>A part number priced for a customer, with its standards (partnumber_normative).</summary>
    Private Shared Function Partnumber(idCli As Long, listino As Decimal, ParamArray normative() As Long) As Long
        Dim idPar = Ambiente.Inserisci("INSERT INTO partnumber (Codice, Revisione, Descrizione, Lead_Time) VALUES (@p0, 'A', 'Staffa', 5)", Ambiente.Unico("PN"))
        Dim idPac = Ambiente.Inserisci("INSERT INTO partnumber_clienti (id_par, id_cli, listino) VALUES (@p0, @p1, @p2)", idPar, idCli, listino)
        For i = 0 To normative.Length - 1
            ' The standards are stored with positions 0, 1, 2… in argument order. So
            ' Partnumber(cli, 10D, aa, bb) gives AA before BB in the cycle that the acceptance
            ' builds.
            Ambiente.Valore("INSERT INTO partnumber_normative (id_pac, id_nor, posizione) VALUES (@p0, @p1, @p2)", idPac, normative(i), i)
        Next
        Return idPar
    End Function

    ''' <summary>A report routine reached: its viewer tab opened, or its layout looked for.</summary>
    Private Shared Sub Stampa(azione As Action, nome As String, layout As String)
        ' Earlier viewer tabs of that name are closed first, so the Scheda check below can only
        ' find a tab that this action opened.
        Ambiente.Esegui(Sub() Ambiente.MDI.TabbedView.Documents.Cast(Of Object).Select(Function(d) CType(d.Form, Form)).Where(Function(x) x.Name = nome).ToList.ForEach(Sub(x) x.Close()))
        Try
            Ambiente.Esegui(azione)
        Catch ex As Exception When ex.InnerException IsNot Nothing AndAlso ex.InnerException.Message.Contains(layout)
            Return
        End Try
        Assert.NotNull(Scheda(nome))
    End Sub

    ''' <summary>A new acceptance typed in: customer and part number through their lookups, DDT and
    ''' quantities, the department; the standards grid is filled from the part number.</summary>
    Private Shared Function NuovaAccettazione(idCli As Long, idPar As Long, Optional reparto As Boolean = True) As frmClientiAccettazioni
        ' Each acceptance gets a department of its own. Its id goes into the lookup as a string
        ' because that is how EditValue is set below.
        Dim idRep = Ambiente.Inserisci("INSERT INTO reparti_lavorazione (Descrizione) VALUES (@p0)", Ambiente.Unico("REP"))
        Ambiente.Esegui(Sub() Ambiente.MDI.btnAccettazione.PerformClick())
        Dim sg = CType(Scheda("Accettazioni Clienti"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() sg.btnNuovo.PerformClick())
        Dim f = CType(Scheda("Accettazione Cliente"), frmClientiAccettazioni)
        Ambiente.EseguiConDialogo(Sub() f.btnClienteRicerca.PerformClick(), Scegli("id_sys", idCli))
        Ambiente.EseguiConDialogo(Sub() f.btnPartnumberRicerca.PerformClick(), Scegli("Id_sys", idPar))
        Ambiente.Esegui(Sub()
                            f.txtNumeroDDT.Text = "DDT-1"
                            f.txtDataDDT.EditValue = Today
                            f.txtQntDDT.Text = "100"
                            f.txtQntRicevuta.Text = "100"
                            f.txtQntLavorazione.Text = "100"
                            ' With reparto False the department stays empty, so a test can check
                            ' that saving is refused for it.
                            If reparto Then f.cmbRepartoLavorazione.EditValue = CStr(idRep)
                            ' the company's default standards (P/U), if the shared data has any, are taken out
                            Dim v = Vista(f)
                            ' The loop goes from the last row up, so removing a row does not shift
                            ' the rows still to be visited.
                            For r = v.RowCount - 1 To 0 Step -1
                                ' In a single-line If, both statements after the colon run only
                                ' when TIPO is "*": the row is focused and then removed.
                                If v.GetRowCellValue(r, "TIPO").ToString = "*" Then v.FocusedRowHandle = r : f.barEliminaNormativa.PerformClick()
                            Next
                        End Sub)
        Return f
    End Function

#End Region

    <Fact>
    Public Sub AnagraficaCliente_SalvaListinoEStampa()
        Dim ragione = Ambiente.Unico("CLI")
        Ambiente.Esegui(Sub() Ambiente.MDI.btnClienteRicerca.PerformClick())
        Dim sg = CType(Scheda("Anagrafica Clienti"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() sg.btnNuovo.PerformClick())
        Dim f = CType(Scheda("Scheda Clienti"), frmClientiAnagrafica)
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            f.txtRagioneSociale.Text = ragione
                            f.cmbRaggruppaOrdini.SelectedIndex = 0
                            f.btnSalva.PerformClick()
                        End Sub)
        ' The first save lacks a VAT number or tax code. It must be refused, and the count below
        ' confirms that nothing reached clienti.
        Assert.Contains("Partita IVA o il Codice Fiscale", Ambiente.UltimiMessaggi())
        Assert.Equal(0L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM clienti WHERE Ragione=@p0", ragione)))
        Ambiente.Esegui(Sub()
                            f.txtPartitaIva.Text = "01234567890"
                            f.txtIndirizzo.Text = "Via dell’Industria 3"
                            f.btnSalva.PerformClick()
                        End Sub)
        Assert.Contains("Salvataggio effettuato", Ambiente.UltimiMessaggi())
        ' the typographic apostrophe is stored as a plain one
        Dim id = CLng(Ambiente.Valore("SELECT id_sys FROM clienti WHERE Ragione=@p0 AND CodiceDestinatario='0000000' AND CodiceNazione='IT' AND Indirizzo='Via dell''Industria 3'", ragione))
        Assert.Equal(CStr(id), Ambiente.Esegui(Function() f.txtId_sys.Text))

        ' the part-number price grid of the customer writes partnumber_clienti at once
        Dim idPar = Partnumber(id, 10D)
        Ambiente.Esegui(Sub()
                            ' Compila reloads the customer's grids, so the price row inserted by
                            ' SQL after the save appears as row 0, the only one for this new
                            ' customer.
                            f.Compila()
                            Vista(f).SetRowCellValue(0, "Listino", 12.5D)
                        End Sub)
        ' No Salva is clicked: setting the cell alone must have written the new price.
        Assert.Equal(12.5D, CDec(Ambiente.Valore("SELECT listino FROM partnumber_clienti WHERE id_par=@p0", idPar)))
        Stampa(Sub() f.btnStampaListinoCliente.PerformClick(), "Report Listini Clienti", "repClientiListini.repx")
    End Sub

    <Fact>
    Public Sub Partnumber_SalvaPrezziNormativeCopiaIncollaEStampaCiclo()
        Dim idCli1 = Cliente(), idCli2 = Cliente(), idNor = Normativa()
        Dim idPrg = Ambiente.Inserisci("INSERT INTO programmi (Descrizione) VALUES (@p0)", Ambiente.Unico("PRG"))
        Dim codice = Ambiente.Unico("PN")
        Ambiente.Esegui(Sub() Ambiente.MDI.btnGestionePartNumber.PerformClick())
        Dim sg = CType(Scheda("Anagrafica PartNumber"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() sg.btnNuovo.PerformClick())
        Dim f = CType(Scheda("Gestione Partnumber"), frmPartnumberAnagrafica)
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            f.txtPartNumber.Text = codice
                            f.txtDescrizione.Text = "Staffa"
                            f.btnSalva.PerformClick()
                        End Sub)
        ' Saving without a program is refused with this message. The program is then chosen
        ' through its lookup, and the save repeated.
        Assert.Contains("'Programma' non è presente", Ambiente.UltimiMessaggi())
        Ambiente.EseguiConDialogo(Sub() f.btnProgrammaRicerca.PerformClick(), Scegli("Id_sys", idPrg))
        Ambiente.Esegui(Sub() f.btnSalva.PerformClick())
        ' The part number is found by both code and Id_Pro, so a row saved without the chosen
        ' program would not be found.
        Dim idPar = CLng(Ambiente.Valore("SELECT id_sys FROM partnumber WHERE Codice=@p0 AND Id_Pro=@p1", codice, idPrg))

        ' customer prices, then a standard for the first customer's price row
        Ambiente.EseguiConDialogo(Sub() f.barClientiAggiungi.PerformClick(), Scegli("id_sys", idCli1))
        Ambiente.EseguiConDialogo(Sub() f.barClientiAggiungi.PerformClick(), Scegli("id_sys", idCli2))
        Dim prezzi = Vista(f, "devGridClientiListino")
        ' Row 0 is taken to be the first customer added, which the assertion below checks against
        ' idCli1.
        Ambiente.Esegui(Sub() prezzi.SetRowCellValue(0, "Listino", 7.25D))
        Assert.Equal(7.25D, CDec(Ambiente.Valore("SELECT listino FROM partnumber_clienti WHERE id_par=@p0 AND id_cli=@p1", idPar, idCli1)))
        ' The focused price row is the one the new standard is attached to.
        Ambiente.Esegui(Sub() prezzi.FocusedRowHandle = 0)
        Ambiente.EseguiConDialogo(Sub() f.barAggiungiNormativa.PerformClick(), Scegli("Id_sys", idNor))
        ' Counts the standard under one customer's price row of this part number, so the same
        ' query checks the first customer here and the second after the paste.
        Const conta = "SELECT COUNT(*) FROM partnumber_normative n JOIN partnumber_clienti c ON c.id_sys=n.id_pac WHERE c.id_par=@p0 AND c.id_cli=@p1 AND n.id_nor=@p2"
        Assert.Equal(1L, CLng(Ambiente.Valore(conta, idPar, idCli1, idNor)))

        ' copy the first customer's standards, paste them onto the second
        Ambiente.Esegui(Sub()
                            ' The source row is selected for Copia, and the target row is focused
                            ' and selected before Incolla.
                            prezzi.SelectRow(0)
                            f.barCopiaNormative.PerformClick()
                            prezzi.FocusedRowHandle = 1
                            prezzi.SelectRow(1)
                            f.barIncollaNormative.PerformClick()
                        End Sub)
        Assert.Equal(1L, CLng(Ambiente.Valore(conta, idPar, idCli2, idNor)))
        Stampa(Sub() f.btnStampaCiclo.PerformClick(), "Stampa Lavorazione", "repLavorazione.repx")
    End Sub

    <Fact>
    Public Sub Offerta_CondizioniRigheAggiornaListinoEStampa()
        Dim idCli = Cliente(), idPar = Partnumber(idCli, 10D)
        Dim idPag = Ambiente.Inserisci("INSERT INTO tipo_pagamento (Descrizione) VALUES (@p0)", Ambiente.Unico("PAG"))
        Dim idCon = Ambiente.Inserisci("INSERT INTO condizioni_offerta (Descrizione) VALUES (@p0)", Ambiente.Unico("COF"))
        Dim dicitura = Ambiente.Unico("DOF")
        Ambiente.Inserisci("INSERT INTO diciture_offerte (Descrizione) VALUES (@p0)", dicitura)
        Ambiente.Esegui(Sub() Ambiente.MDI.btnOfferte.PerformClick())
        Dim sg = CType(Scheda("Offerte Clienti"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() sg.btnNuovo.PerformClick())
        Dim f = CType(Scheda("Offerta Cliente"), frmClientiOfferte)
        Ambiente.UltimiMessaggi()
        ' Saving with no customer is refused; the customer and payment lookups are then filled and
        ' the save repeated.
        Ambiente.Esegui(Sub() f.btnSalva.PerformClick())
        Assert.Contains("'Cliente' è vuoto", Ambiente.UltimiMessaggi())
        Ambiente.EseguiConDialogo(Sub() f.btnClienteRicerca.PerformClick(), Scegli("id_sys", idCli))
        Ambiente.EseguiConDialogo(Sub() f.btnPagamentoRicerca.PerformClick(), Scegli("Id_sys", idPag))
        Ambiente.Esegui(Sub() f.btnSalva.PerformClick())
        ' After saving, the form shows the new offer's id, which the queries below use.
        Dim idOff = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        Assert.Equal(idCli, CLng(Ambiente.Valore("SELECT Id_cli FROM offerte WHERE id_sys=@p0 AND id_pag=@p1", idOff, idPag)))

        ' a condition, a part-number line at the customer's price, its price changed, a wording
        Ambiente.EseguiConDialogo(Sub() f.barAttestatiAggiungi.PerformClick(), Scegli("id_sys", idCon))
        Assert.Equal(1L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM offerte_condizioni WHERE id_off=@p0 AND id_con=@p1", idOff, idCon)))
        Ambiente.EseguiConDialogo(Sub() f.barPartnumberInserisci.PerformClick(), Scegli("id_sys", idPar))
        ' The new line takes the customer's price of 10 set when the part number was created.
        Assert.Equal(10D, CDec(Ambiente.Valore("SELECT Prezzo FROM offerte_partnumber WHERE id_off=@p0 AND id_par=@p1", idOff, idPar)))
        Dim righe = Vista(f, "devGridListaPartnumber")
        Ambiente.Esegui(Sub()
                            righe.SetRowCellValue(0, "Prezzo", 8.5D)
                            ' The edited line is focused, so that Aggiorna applies the chosen
                            ' wording to it.
                            righe.FocusedRowHandle = 0
                        End Sub)
        Ambiente.EseguiConDialogo(Sub() f.barPartnumberAggiorna.PerformClick(), Scegli("Descrizione", dicitura))
        ' The wording picked in the list is stored in rif_cliente of the line whose price is now
        ' 8.5.
        Assert.Equal(dicitura, Ambiente.Valore("SELECT rif_cliente FROM offerte_partnumber WHERE id_off=@p0 AND Prezzo=8.5", idOff))
        ' setRecord, that wrote it, tells that the row was updated
        Dim idRiga = CStr(Ambiente.Valore("SELECT id_sys FROM offerte_partnumber WHERE id_off=@p0 AND Prezzo=8.5", idOff))
        ' setRecord writes the same value again and must still report True.
        Assert.True(Ambiente.Esegui(Function() setRecord("Offerte_Partnumber", "id_sys", idRiga, "rif_cliente", dicitura)))
        ' getDataRow hands back the found row, open for reading
        Dim riga As MySql.Data.MySqlClient.MySqlDataReader = Nothing
        ' getDataRow fills the reader passed by reference. It is closed after use, as the open
        ' reader would otherwise hold the connection.
        Assert.True(Ambiente.Esegui(Function() getDataRow("Offerte_Partnumber", "id_sys", idRiga, riga)))
        Assert.Equal(dicitura, riga("rif_cliente").ToString)
        riga.Close()

        ' Salva: the ticked line (AggiornaListino) writes the customer's price list; then Stampa
        Ambiente.Risposta = DialogResult.No
        Try
            Ambiente.Esegui(Sub() f.btnSalva.PerformClick())
        Finally
            Ambiente.Risposta = DialogResult.Yes
        End Try
        Assert.Equal(8.5D, CDec(Ambiente.Valore("SELECT listino FROM partnumber_clienti WHERE id_par=@p0 AND id_cli=@p1", idPar, idCli)))
        Stampa(Sub() f.btnStampa.PerformClick(), "Report Offerta", "repClientiOfferte.repx")
    End Sub

    <Fact>
    Public Sub Ordine_RigheDaPartnumberEDaAccettazioneEvadiStampaElimina()
        Dim idAcc As Long, barcode As String = Nothing
        Dim acc = AccettazioneSalvata(idAcc, barcode)
        Dim idCli = CLng(Ambiente.Valore("SELECT id_cli FROM accettazioni WHERE id_sys=@p0", idAcc))
        ' A second part number priced 12 for the acceptance's customer, so one order holds a line
        ' from each source.
        Dim idPar = Partnumber(idCli, 12D)
        Dim idPag = Ambiente.Inserisci("INSERT INTO tipo_pagamento (Descrizione) VALUES (@p0)", Ambiente.Unico("PAG"))
        Ambiente.Esegui(Sub() Ambiente.MDI.btnOrdini.PerformClick())
        Dim sg = CType(Scheda("Ordini Clienti"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() sg.btnNuovo.PerformClick())
        Dim f = CType(Scheda("Ordine Cliente"), frmClientiOrdini)
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub() f.btnSalva.PerformClick())
        ' Saving without a customer is refused. The order saved next must start in state L with
        ' the typed reference.
        Assert.Contains("selezionare un Cliente esistente", Ambiente.UltimiMessaggi())
        Ambiente.EseguiConDialogo(Sub() f.btnClienteRicerca.PerformClick(), Scegli("id_sys", idCli))
        Ambiente.EseguiConDialogo(Sub() f.btnPagamentoRicerca.PerformClick(), Scegli("Id_sys", idPag))
        Ambiente.Esegui(Sub()
                            f.txtRiferimentoCliente.Text = "ODA-77"
                            f.btnSalva.PerformClick()
                        End Sub)
        Dim idOrd = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        Assert.Equal("L", Ambiente.Valore("SELECT Stato FROM ordini WHERE id_sys=@p0 AND Id_cli=@p1 AND riferimento='ODA-77'", idOrd, idCli))

        ' lines: from the part-number list (customer price), from the acceptance (linked back), quantity edited
        Ambiente.EseguiConDialogo(Sub() f.barPartnumberElenco.PerformClick(), Scegli("Id_sys", idPar))
        Assert.Equal(12D, CDec(Ambiente.Valore("SELECT Prezzo FROM ordini_partnumber WHERE id_ord=@p0 AND id_par=@p1", idOrd, idPar)))
        Ambiente.EseguiConDialogo(Sub() f.barPartnumberAssocia.PerformClick(), Scegli("id_sys", idAcc))
        ' The line made from the acceptance carries its quantity of 100. The acceptance points
        ' back to it through id_rif.
        Dim idRiga = CLng(Ambiente.Valore("SELECT id_sys FROM ordini_partnumber WHERE id_ord=@p0 AND id_acc=@p1 AND Quantita=100", idOrd, idAcc))
        Assert.Equal(idRiga, CLng(Ambiente.Valore("SELECT id_rif FROM accettazioni WHERE id_sys=@p0", idAcc)))
        Dim righe = Vista(f)
        Ambiente.Esegui(Sub()
                            ' The row is found by id_par rather than by index, because the order
                            ' now holds two lines.
                            Dim r = Enumerable.Range(0, righe.RowCount).First(Function(i) CLng(righe.GetRowCellValue(i, "id_par")) = idPar)
                            righe.SetRowCellValue(r, "Quantita", 5)
                        End Sub)
        ' The quantity edit alone writes the line, with no Salva click.
        Assert.Equal(5L, CLng(Ambiente.Valore("SELECT Quantita FROM ordini_partnumber WHERE id_ord=@p0 AND id_par=@p1", idOrd, idPar)))

        ' Evadi shows its caption at the size the form gives it (dark pixels inside the border)
        Dim scuri = Ambiente.Esegui(Function()
                                        ' The button is drawn into a bitmap, and pixels with
                                        ' brightness below 0.4 are counted inside a 3-pixel inset
                                        ' that skips the border. For a 100×30 button, x runs 3..96
                                        ' and y 3..26.
                                        Dim b = f.btnEvadiOrdine
                                        Dim bmp As New Drawing.Bitmap(b.Width, b.Height)
                                        b.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, b.Width, b.Height))
                                        Return (From x In Enumerable.Range(3, b.Width - 6) From y In Enumerable.Range(3, b.Height - 6)
                                                Where bmp.GetPixel(x, y).GetBrightness < 0.4).Count
                                    End Function)
        Assert.True(scuri > 0, "'Evadi Ordine' senza testo")
        ' Evadi (twice: the second is refused), Stampa, Elimina (frees the acceptance)
        Ambiente.Esegui(Sub() f.btnEvadiOrdine.PerformClick())
        Ambiente.Esegui(Sub() f.btnEvadiOrdine.PerformClick())
        Assert.Contains("già stato Evaso", Ambiente.UltimiMessaggi())
        ' The first Evadi sets state E; the second is refused with the message above.
        Assert.Equal("E", Ambiente.Valore("SELECT Stato FROM ordini WHERE id_sys=@p0", idOrd))
        Stampa(Sub() f.btnStampa.PerformClick(), "Report Ordine", "repClientiOrdine.repx")
        Ambiente.Esegui(Sub() f.btnElimina.PerformClick())
        ' Elimina marks the order with flag D rather than removing it, and sets the acceptance's
        ' id_rif back to 0.
        Assert.Equal("D", Ambiente.Valore("SELECT flag FROM ordini WHERE id_sys=@p0", idOrd))
        Assert.Equal(0L, CLng(Ambiente.Valore("SELECT id_rif FROM accettazioni WHERE id_sys=@p0", idAcc)))
    End Sub

    <Fact>
    Public Sub Accettazione_SalvaCreaLeLavorazioniEStampaEtichetta()
        Dim idCli = Cliente(), idNor1 = Normativa("AA"), idNor2 = Normativa("BB")
        Dim idPar = Partnumber(idCli, 10D, idNor1, idNor2)
        Dim f = NuovaAccettazione(idCli, idPar, reparto:=False)
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub() f.btnSalva.PerformClick())
        Assert.Contains("'Reparto Lavorazione' è vuoto", Ambiente.UltimiMessaggi())
        ' ItemIndex 1 picks the second entry of the department lookup, whichever it is.
        Ambiente.Esegui(Sub() f.cmbRepartoLavorazione.ItemIndex = 1)
        Dim etichette = IO.Path.GetFullPath("COM5.txt") ' the port's stand-in writes beside it (tools/com5.sh)
        ' The file's current length is kept so that only the text written by this save is read
        ' below.
        Dim prima = If(IO.File.Exists(etichette), IO.File.ReadAllText(etichette).Length, 0)
        ' saved by a user who may not switch the quality approval off: a new acceptance has none to switch
        Ambiente.Esegui(Sub()
                            ' The login globals are changed and restored on the UI thread, inside
                            ' the same Esegui as the save, so no other code sees the operator
                            ' user.
                            Dim qualita = m_Login_Controllo_Qualita
                            m_Login_User = "OPERATORE"
                            m_Login_Controllo_Qualita = False
                            Try
                                f.btnSalva.PerformClick()
                            Finally
                                m_Login_User = Ambiente.Utente
                                m_Login_Controllo_Qualita = qualita
                            End Try
                        End Sub)
        Assert.Contains("salvata con successo", Ambiente.UltimiMessaggi())
        Dim idAcc = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        ' The acceptance takes the customer's price of 10 and the quantity of 100 typed in, and
        ' starts in state L.
        Assert.Equal("L", Ambiente.Valore("SELECT stato FROM accettazioni WHERE id_sys=@p0 AND id_par=@p1 AND id_cli=@p2 AND listino=10 AND quantita=100", idAcc, idPar, idCli))
        ' one lavorazioni row per standard of the grid (the customer's two, in their order), the first one to do (C)
        Dim righe = Ambiente.Esegui(Function() Vista(f).RowCount)
        ' The number of lavorazioni rows must match the standards grid row for row.
        Assert.Equal(CLng(righe), CLng(Ambiente.Valore("SELECT COUNT(*) FROM lavorazioni WHERE id_acc=@p0", idAcc)))
        Assert.True(CLng(Ambiente.Valore("SELECT posizione FROM lavorazioni WHERE id_acc=@p0 AND id_nor=@p1", idAcc, idNor1)) < CLng(Ambiente.Valore("SELECT posizione FROM lavorazioni WHERE id_acc=@p0 AND id_nor=@p1", idAcc, idNor2)))
        Assert.Equal("C", Ambiente.Valore("SELECT stato FROM lavorazioni WHERE id_acc=@p0 ORDER BY posizione LIMIT 1", idAcc))
        ' the barcode label (EPL) went to COM5: year and number, the standards' sigle
        Dim numero = CLng(Ambiente.Valore("SELECT Numero FROM accettazioni WHERE id_sys=@p0", idAcc))
        Threading.Thread.Sleep(300)
        Dim epl = IO.File.ReadAllText(etichette).Substring(prima)
        ' The barcode data is the year followed by the number padded to five digits, so number 42
        ' gives the year and then 00042.
        Assert.Contains("B532,128,0,3,2,4,79,B,""" & Today.Year & numero.ToString("00000") & """", epl)
        Assert.Contains("AA-BB-", epl)
    End Sub

    ''' <summary>A saved acceptance of two standards; returns its form (kept open).</summary>
    Private Shared Function AccettazioneSalvata(ByRef idAcc As Long, ByRef barcode As String) As frmClientiAccettazioni
        Dim idCli = Cliente()
        Dim f = NuovaAccettazione(idCli, Partnumber(idCli, 10D, Normativa("AA"), Normativa("BB")))
        Ambiente.Esegui(Sub() f.btnSalva.PerformClick())
        idAcc = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        ' SQL builds the same code as the label: LPAD turns number 42 into 00042 after the year.
        barcode = CStr(Ambiente.Valore("SELECT CONCAT(anno, LPAD(numero, 5, '0')) FROM accettazioni WHERE id_sys=@p0", idAcc))
        ' The save's texts are cleared, so callers start with no pending messages.
        Ambiente.UltimiMessaggi()
        Return f
    End Function

    ''' <summary>Inizia Lavorazione of the Lavorazioni list: the barcode read into frmLavorazione.</summary>
    Private Shared Sub IniziaDaBarcode(barcode As String)
        Ambiente.Esegui(Sub() Ambiente.MDI.btnLavorazioni.PerformClick())
        Dim sg = CType(Scheda("Lavorazioni Clienti"), frmAnaRicercaDati)
        Ambiente.EseguiConDialogo(Sub() sg.btnIniziaLavorazione.PerformClick(),
                                  Sub(d)
                                      Dim l = CType(d, frmLavorazione)
                                      ' The barcode is read in and the work advanced. The form is
                                      ' then closed, since on a refused code it stays open.
                                      l.txtBarcode.Text = barcode
                                      l.btnAvanzaLavorazione.PerformClick()
                                      l.Close() ' as Esc, when the code is refused
                                  End Sub)
    End Sub

    <Fact>
    Public Sub MenuLavorazioni_DuplicaEliminaEStampaCiclo()
        Dim idAcc As Long, barcode As String = Nothing
        Dim acc = AccettazioneSalvata(idAcc, barcode)
        Dim idNor3 = Normativa("CC")
        Const sigle = "SELECT GROUP_CONCAT(n.Sigla ORDER BY l.posizione SEPARATOR '|') FROM lavorazioni l JOIN normative n ON n.id_sys=l.id_nor WHERE l.id_acc=@p0"
        ' Inserisci Normativa at the end, Porta sopra, Salva: the steps are rewritten in the grid's order
        Ambiente.Esegui(Sub() acc.btnAggiorna.PerformClick())
        ' The new standard goes to the end, giving rows AA, BB, CC. Row 2 (CC) moved up makes AA,
        ' CC, BB, which the saved steps must follow.
        Ambiente.EseguiConDialogo(Sub() acc.barInserisciNormativa.PerformClick(), Scegli("id_sys", idNor3))
        Ambiente.Esegui(Sub()
                            Vista(acc).FocusedRowHandle = 2
                            acc.barPortaSopra.PerformClick()
                            acc.btnSalva.PerformClick()
                        End Sub)
        Assert.EndsWith("AA|CC|BB", CStr(Ambiente.Valore(sigle, idAcc)))
        ' Visualizza Controlli shows the standard's control
        Dim controlli = -1
        Ambiente.EseguiConDialogo(Sub()
                                      Vista(acc).FocusedRowHandle = 1
                                      acc.barVisualizzaControlli.PerformClick()
                                  End Sub, Sub(d)
                                               controlli = Vista(d).RowCount
                                               d.Close()
                                           End Sub)
        Assert.Equal(1, controlli)
        Stampa(Sub() acc.btnStampaODL.PerformClick(), "Stampa Lavorazione", "repLavorazione.repx")
        Stampa(Sub() acc.btnStampaODLRidotto.PerformClick(), "Stampa Lavorazione Ridotta", "repLavorazione.repx")

        ' Duplica keeps customer and DDT, a new part number and save make a second acceptance
        Ambiente.UltimiMessaggi()
        ' The new part number belongs to the same customer, at price 5 with standard DD, so the
        ' copy can be told apart by id_par and listino.
        Dim idPar2 = Partnumber(CLng(Ambiente.Valore("SELECT id_cli FROM accettazioni WHERE id_sys=@p0", idAcc)), 5D, Normativa("DD"))
        Ambiente.Esegui(Sub() acc.btnDuplica.PerformClick())
        Ambiente.EseguiConDialogo(Sub() acc.btnPartnumberRicerca.PerformClick(), Scegli("Id_sys", idPar2))
        Ambiente.Esegui(Sub()
                            acc.txtQntDDT.Text = "20"
                            acc.txtQntRicevuta.Text = "20"
                            acc.txtQntLavorazione.Text = "20"
                            acc.cmbGestioneVernice.SelectedIndex = 0
                            acc.cmbRepartoLavorazione.ItemIndex = 1
                            acc.btnSalva.PerformClick()
                        End Sub)
        Dim idCopia = CLng(Ambiente.Esegui(Function() acc.txtId_sys.Text))
        Assert.NotEqual(idAcc, idCopia)
        ' The copy keeps the original's DDT-1 but takes the new part number's price and quantity
        ' 20.
        Assert.Equal("DDT-1", Ambiente.Valore("SELECT numero_ddt FROM accettazioni WHERE id_sys=@p0 AND id_par=@p1 AND quantita=20 AND listino=5", idCopia, idPar2))

        ' Elimina: a finished acceptance is refused, an open one is deactivated
        Ambiente.Valore("UPDATE accettazioni SET stato='F' WHERE id_sys=@p0", idCopia)
        Ambiente.Esegui(Sub()
                            acc.btnAggiorna.PerformClick()
                            acc.btnElimina.PerformClick()
                        End Sub)
        Assert.Contains("stato Finito", Ambiente.UltimiMessaggi())
        Ambiente.Valore("UPDATE accettazioni SET stato='L' WHERE id_sys=@p0", idCopia)
        Ambiente.Esegui(Sub()
                            acc.btnAggiorna.PerformClick()
                            acc.btnElimina.PerformClick()
                        End Sub)
        ' The open copy is deactivated with flag D, not removed.
        Assert.Equal("D", Ambiente.Valore("SELECT flag FROM accettazioni WHERE id_sys=@p0", idCopia))
    End Sub

    <Fact>
    Public Sub DividiLavorazioneECreaCicloDiLavoro()
        Dim idAcc As Long, barcode As String = Nothing
        Dim acc = AccettazioneSalvata(idAcc, barcode)
        IniziaDaBarcode(barcode)
        ' first step done: the split is made on the second one (C) with the first one's quantity
        Ambiente.Esegui(Sub()
                            acc.btnAggiorna.PerformClick()
                            Vista(acc).FocusedRowHandle = 0
                            acc.barCambioStato.PerformClick()
                        End Sub)
        Dim idLav2 = CLng(Ambiente.Valore("SELECT id_sys FROM lavorazioni WHERE id_acc=@p0 AND stato='C'", idAcc))
        Ambiente.UltimiMessaggi()
        Dim attuali As String = Nothing
        ' The dialog stays open after a refused OK. That lets the handler try 100 (equal to the
        ' current quantity, refused) and then 60 in the same dialog.
        Ambiente.EseguiConDialogo(Sub()
                                      acc.btnAggiorna.PerformClick()
                                      acc.btnDividiLavorazione.PerformClick()
                                  End Sub,
                                  Sub(d)
                                      Dim dv = CType(d, frmLavorazioneDividi)
                                      attuali = dv.txtQntAttuali.Text
                                      dv.txtQuantitaNuova.Text = "100"
                                      dv.btnOK.PerformClick()
                                      dv.txtQuantitaNuova.Text = "60"
                                      dv.btnOK.PerformClick()
                                  End Sub)
        Assert.Equal("100", attuali)
        Assert.Contains("deve essere minore della Quantità Attuale", Ambiente.UltimiMessaggi())
        ' The split leaves 60 on the step and records the other 40 (100 − 60) as a split not yet
        ' activated.
        Assert.Equal(60L, CLng(Ambiente.Valore("SELECT qnt_inizio FROM lavorazioni WHERE id_sys=@p0", idLav2)))
        Dim idLdi = CLng(Ambiente.Valore("SELECT id_sys FROM lavorazioni_divise WHERE id_lav=@p0 AND quantita=40 AND attivata=0", idLav2))

        ' Registro Lavorazioni Divise: Crea Ciclo di Lavoro makes a new acceptance of 40 from the split step on
        Ambiente.Esegui(Sub() Ambiente.MDI.btnLavorazioniDivise.PerformClick())
        Dim sg = CType(Scheda("Registro Lavorazioni Divise"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub()
                            sg.btnAggiorna.PerformClick()
                            Dim v = Vista(sg)
                            ' The list is reloaded and the row of this split is focused by its id,
                            ' since other tests' splits may be listed too.
                            v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(r) CLng(v.GetRowCellValue(r, "id_sys")) = idLdi)
                            sg.btnIniziaLavorazione.PerformClick()
                        End Sub)
        Assert.Equal(1L, CLng(Ambiente.Valore("SELECT attivata FROM lavorazioni_divise WHERE id_sys=@p0", idLdi)))
        ' The newest acceptance of the same part number is taken as the one the cycle just
        ' created.
        Dim idNuova = CLng(Ambiente.Valore("SELECT MAX(id_sys) FROM accettazioni WHERE id_par=(SELECT id_par FROM accettazioni WHERE id_sys=@p0)", idAcc))
        Assert.NotEqual(idAcc, idNuova)
        Assert.Equal("L", Ambiente.Valore("SELECT stato FROM accettazioni WHERE id_sys=@p0 AND quantita=40 AND iniziato='S'", idNuova))
        ' In the new acceptance the step before the split is already finished (F) and the split
        ' step is to do (C).
        Assert.Equal("F|C", Ambiente.Valore("SELECT GROUP_CONCAT(stato ORDER BY posizione SEPARATOR '|') FROM lavorazioni WHERE id_acc=@p0", idNuova))
    End Sub

    <Fact>
    Public Sub TestReport_NuovoSalvaStampaElimina()
        Dim idAcc As Long, barcode As String = Nothing
        AccettazioneSalvata(idAcc, barcode)
        Dim idPrg = Ambiente.Inserisci("INSERT INTO programmi (Descrizione) VALUES (@p0)", Ambiente.Unico("PRG"))
        ' The acceptance's part number is given a program before the test report is created from
        ' it.
        Ambiente.Valore("UPDATE partnumber SET Id_Pro=@p1 WHERE id_sys=(SELECT id_par FROM accettazioni WHERE id_sys=@p0)", idAcc, idPrg)
        Ambiente.Esegui(Sub() Ambiente.MDI.btnTestReport.PerformClick())
        Dim sg = CType(Scheda("Test Report"), frmAnaRicercaDati)
        Ambiente.EseguiConDialogo(Sub() sg.btnNuovo.PerformClick(),
                                  Sub(d)
                                      Dim n = CType(d, frmTestReportNew)
                                      n.btnCreaReport.PerformClick() ' no type chosen
                                      n.cmbTestReport.SelectedIndex = 1
                                      ' Ambiente clears Dialogo when it hands over a form, so the
                                      ' lookup opened from inside this dialog needs its own answer
                                      ' set here.
                                      Ambiente.Dialogo = Scegli("id_sys", idAcc)
                                      n.btnClienteAccettazione.PerformClick()
                                      ' The first Crea Report, with no type chosen, gives the
                                      ' message checked below. This one, with type and acceptance,
                                      ' creates the report.
                                      n.btnCreaReport.PerformClick()
                                  End Sub)
        Assert.Contains("inserire un tipo report", Ambiente.UltimiMessaggi())
        ' The data form shares the name Test Report with the list, and Scheda's LastOrDefault
        ' returns the newer of the two.
        Dim f = CType(Scheda("Test Report"), frmTestReportDati)
        Ambiente.Esegui(Sub()
                            f.txtPartita.Text = "P-9"
                            f.txtSpessoreRilevato.Text = "25"
                            f.cmbEsito.SelectedIndex = 1
                            f.btnSalva.PerformClick()
                        End Sub)
        ' Combo index 1 of the type gives 'Applicazione Vernice' and index 1 of the outcome
        ' 'Positivo'. id_usr 1 is the logged-in ADMIN.
        Assert.Equal("Positivo", Ambiente.Valore("SELECT esito FROM test_report WHERE id_acc=@p0 AND tipo='Applicazione Vernice' AND partita='P-9' AND id_usr=1", idAcc))
        Stampa(Sub() f.btnStampa.PerformClick(), "Report Test Vernice", "repTestVernice.repx")
        Ambiente.Esegui(Sub() f.btnElimina.PerformClick())
        ' Unlike orders and acceptances, a test report is removed outright, so no row is left.
        Assert.Equal(0L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM test_report WHERE id_acc=@p0", idAcc)))
    End Sub

    <Fact>
    Public Sub Accettazione_ControlliDelSalvataggioEPartnumberSenzaPrezzoDelCliente()
        Dim idCli = Cliente(), idCli2 = Cliente(), idNor = Normativa("AA")
        Dim idPar = Partnumber(idCli, 10D, idNor)
        ' the part number has no price for this customer: it is offered for the price list (Yes)
        Dim f = NuovaAccettazione(idCli2, idPar)
        ' With Risposta at its default Yes, the offer to add the part number to this customer's
        ' list is accepted. That creates the partnumber_clienti row counted below.
        Assert.Contains("non è disponibile nella lista dei clienti", Ambiente.UltimiMessaggi())
        Assert.Equal(1L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM partnumber_clienti WHERE id_par=@p0 AND id_cli=@p1", idPar, idCli2)))
        ' no standards: refused; one inserted, more to work than received: refused
        Ambiente.Esegui(Sub()
                            ' Vista is looked up again on each pass, and row 0 is removed until
                            ' the grid is empty.
                            Do While Vista(f).RowCount > 0
                                Vista(f).FocusedRowHandle = 0
                                f.barEliminaNormativa.PerformClick()
                            Loop
                            f.btnSalva.PerformClick()
                        End Sub)
        Assert.Contains("non ci sono Normative selezionate", Ambiente.UltimiMessaggi())
        Ambiente.EseguiConDialogo(Sub() f.barInserisciNormativa.PerformClick(), Scegli("id_sys", idNor))
        Ambiente.Esegui(Sub()
                            ' 150 to work against 100 received must be refused; 100 is then
                            ' accepted.
                            f.txtQntLavorazione.Text = "150"
                            f.btnSalva.PerformClick()
                        End Sub)
        Assert.Contains("maggiori delle quantita ricevute", Ambiente.UltimiMessaggi())
        Ambiente.Esegui(Sub()
                            f.txtQntLavorazione.Text = "100"
                            f.btnSalva.PerformClick()
                        End Sub)
        Dim idAcc = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        Assert.Equal("C", Ambiente.Valore("SELECT stato FROM lavorazioni WHERE id_acc=@p0 AND id_nor=@p1", idAcc, idNor))
        ' the standards chosen become the customer's standards for this part number
        Assert.Equal(1L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM partnumber_normative n JOIN partnumber_clienti c ON c.id_sys=n.id_pac WHERE c.id_par=@p0 AND c.id_cli=@p1 AND n.id_nor=@p2", idPar, idCli2, idNor)))
        ' a finished acceptance asks before saving; No keeps it as it was
        Ambiente.Valore("UPDATE accettazioni SET stato='F' WHERE id_sys=@p0", idAcc)
        Ambiente.Esegui(Sub() f.btnAggiorna.PerformClick())
        ' The question shown for a finished acceptance is answered No. The note must then stay
        ' empty, and Yes is restored in Finally.
        Ambiente.Risposta = DialogResult.No
        Try
            Ambiente.Esegui(Sub()
                                f.txtNote.Text = "modificata"
                                f.btnSalva.PerformClick()
                            End Sub)
        Finally
            Ambiente.Risposta = DialogResult.Yes
        End Try
        Assert.Contains("stato FINITO", Ambiente.UltimiMessaggi())
        Assert.Equal("", Ambiente.Valore("SELECT note FROM accettazioni WHERE id_sys=@p0", idAcc))
    End Sub

    <Fact>
    Public Sub Accettazione_PartnumberConNormativaObsoleta()
        ' an obsolete standard in the part's own cycle: the part number form opens, the part is taken off
        Dim idCli = Cliente(), idNor = Normativa("OB")
        ' The part number's only standard is marked obsolete before the acceptance picks it. If a
        ' modal form opens, Ambiente closes it because no Dialogo is set.
        Ambiente.Valore("UPDATE normative SET Obsoleta=1 WHERE id_sys=@p0", idNor)
        Dim f = NuovaAccettazione(idCli, Partnumber(idCli, 10D, idNor))
        Assert.Contains("Normative Obsolete", Ambiente.UltimiMessaggi())
        Assert.Equal("", Ambiente.Esegui(Function() f.txtPartNumber.Text))
    End Sub

    <Fact>
    Public Sub CambiaStatoNormativa_InOrdineFinoAChiudereLAccettazione_EQuantitaDellaDivisione()
        Dim idAcc As Long, barcode As String = Nothing
        Dim acc = AccettazioneSalvata(idAcc, barcode)
        IniziaDaBarcode(barcode)
        ' an acceptance with no steps has no scrap to take off the start quantity
        Assert.Equal(0L, Ambiente.Esegui(Function() getQuantitaInizioLavorazione(0)))
        ' Each change reloads the acceptance, focuses the given step row and clicks Cambio Stato,
        ' all in one Esegui.
        Dim cambia = Sub(riga As Integer) Ambiente.Esegui(Sub()
                                                              acc.btnAggiorna.PerformClick()
                                                              Vista(acc).FocusedRowHandle = riga
                                                              acc.barCambioStato.PerformClick()
                                                          End Sub)
        Const stati = "SELECT GROUP_CONCAT(stato ORDER BY posizione SEPARATOR '|') FROM lavorazioni WHERE id_acc=@p0"
        Ambiente.UltimiMessaggi()
        cambia(1)
        Assert.Contains("precedente non è stata ancora lavorata", Ambiente.UltimiMessaggi())
        ' GROUP_CONCAT shows the second step's empty state as nothing after the separator, so "C|"
        ' means the refused change left both steps as they were.
        Assert.Equal("C|", Ambiente.Valore(stati, idAcc))
        cambia(0)
        Assert.Equal("F|C", Ambiente.Valore(stati, idAcc))
        ' the step's controls are copied with their values, the quantities set to the received ones
        Dim idLav1 = CLng(Ambiente.Valore("SELECT id_sys FROM lavorazioni WHERE id_acc=@p0 AND stato='F'", idAcc))
        Assert.Equal("V1", Ambiente.Valore("SELECT valore1 FROM lavorazione_controlli WHERE id_lav=@p0", idLav1))
        ' The finished step records the 100 received as worked, with collaborator 1 and today's
        ' date.
        Assert.Equal(100L, CLng(Ambiente.Valore("SELECT qnt_lavorata FROM lavorazioni WHERE id_sys=@p0 AND id_col=1 AND data=CURDATE()", idLav1)))
        cambia(0)
        Assert.Contains("è stata già lavorata", Ambiente.UltimiMessaggi())

        ' split: the new quantity must be between 1 and the current one (exclusive)
        Dim esito As DialogResult
        Ambiente.EseguiConDialogo(Sub()
                                      acc.btnAggiorna.PerformClick()
                                      acc.btnDividiLavorazione.PerformClick()
                                  End Sub,
                                  Sub(d)
                                      Dim dv = CType(d, frmLavorazioneDividi)
                                      dv.txtQuantitaNuova.Text = "0"
                                      dv.btnOK.PerformClick()
                                      esito = dv.DialogResult
                                      dv.btnAnnulla.PerformClick()
                                  End Sub)
        Assert.Contains("maggiore di 0", Ambiente.UltimiMessaggi())
        ' A refused OK leaves DialogResult at None, so the dialog does not close; Annulla then
        ' closes it.
        Assert.Equal(DialogResult.None, esito)
        Assert.Equal(0L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM lavorazioni_divise d JOIN lavorazioni l ON l.id_sys=d.id_lav WHERE l.id_acc=@p0", idAcc)))

        ' the last step closes the acceptance (F) with the quantity worked
        cambia(1)
        Assert.Equal("F|F", Ambiente.Valore(stati, idAcc))
        ' Finishing the last step closes the acceptance with the full 100 as worked.
        Assert.Equal("F", Ambiente.Valore("SELECT stato FROM accettazioni WHERE id_sys=@p0 AND qnt_lavorata=100", idAcc))
    End Sub

    <Fact>
    Public Sub IniziaLavorazioneDaBarcodeEModificaCiclo()
        Dim idAcc As Long, barcode As String = Nothing
        Dim acc = AccettazioneSalvata(idAcc, barcode)
        IniziaDaBarcode(barcode)
        Assert.Contains("iniziata con successo", Ambiente.UltimiMessaggi())
        Assert.Equal("S", Ambiente.Valore("SELECT iniziato FROM accettazioni WHERE id_sys=@p0 AND data_inizio=CURDATE()", idAcc))
        ' A second start of the same barcode is refused, so the start date set above is not
        ' changed.
        IniziaDaBarcode(barcode)
        Assert.Contains("già stata iniziata", Ambiente.UltimiMessaggi())

        ' the first step done from the acceptance (Cambio Stato) gets its controls; Modifica Ciclo edits them
        Ambiente.Esegui(Sub()
                            acc.btnAggiorna.PerformClick()
                            Vista(acc).FocusedRowHandle = 0
                            acc.barCambioStato.PerformClick()
                        End Sub)
        Ambiente.Esegui(Sub() acc.btnEditCiclo.PerformClick())
        Dim odl = CType(Scheda("Scheda Lavorazione"), frmODLModifica)
        Threading.Thread.Sleep(1000) ' the form loads on its timer
        Ambiente.Esegui(Sub()
                            Dim controlli = Vista(odl, "devGridControlli")
                            ' The value is typed with a comma and must be stored as that same
                            ' text.
                            controlli.SetRowCellValue(0, "valore1", "12,5")
                            ' UpdateCurrentRow commits the edited row, so the form writes it to
                            ' lavorazione_controlli.
                            controlli.UpdateCurrentRow()
                        End Sub)
        Assert.Equal("12,5", Ambiente.Valore("SELECT c.valore1 FROM lavorazione_controlli c JOIN lavorazioni l ON l.id_sys=c.id_lav WHERE l.id_acc=@p0", idAcc))
    End Sub

End Class
