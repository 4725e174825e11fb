Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>Suppliers, supplier orders, subcontract DDT and receipts, paints and
''' lots, the under-stock paint report by e-mail, standards groups, standards, materials, stock
''' documents, movements, inventory, instruments; then the stock and under-stock rules.</summary>
Public Class MagazzinoTests

    ''' <summary>
    ''' xUnit creates a new instance of this class for every Fact, so this call runs before each
    ''' test. Later lookups through Ultima take the last tab of a type and would otherwise also see
    ''' tabs left open by an earlier test.
    ''' </summary>
    Public Sub New()
        Ambiente.ChiudiSchede()
    End Sub

#Region "Aiuti"

    ''' <summary>The view of a grid of the form, by the grid's control name.</summary>
    Private Shared Function Vista(f As Form, griglia As String) As GridView
        ' Find searches nested controls too (second argument True) and takes the first match. It
        ' fails if no control has that name, and it expects a GridControl whose MainView is a
        ' GridView.
        Return CType(CType(f.Controls.Find(griglia, True)(0), DevExpress.XtraGrid.GridControl).MainView, GridView)
    End Function

    ''' <summary>Answers frmSceltaDati: the rows whose column holds one of the values are focused
    ''' (and checked in checkbox mode), then Seleziona.</summary>
    Private Shared Function Scegli(colonna As String, ParamArray valori() As Object) As Action(Of Form)
        ' The action is meant as the dialog handler for Ambiente.EseguiConDialogo. It scans every
        ' visible row and focuses and selects each match, so with several values the last matching
        ' row ends focused. In checkbox mode all the matches are checked.
        Return Sub(f)
                   Dim v = Vista(f, "devGrid")
                   For h = 0 To v.RowCount - 1
                       ' Both sides are compared as text, so a Long id passed in matches a cell
                       ' holding the same number in another numeric type.
                       If valori.Any(Function(x) v.GetRowCellValue(h, colonna).ToString = x.ToString) Then
                           v.FocusedRowHandle = h
                           v.SelectRow(h)
                       End If
                   Next
                   ' Seleziona is pressed whether or not any row matched; with no match the dialog
                   ' returns whatever was focused or selected before.
                   DirectCast(f, frmSceltaDati).btnSeleziona.PerformClick()
               End Sub
    End Function

    ''' <summary>The last tab holding a form of type T.</summary>
    Private Shared Function Ultima(Of T As Form)(Optional condizione As Func(Of T, Boolean) = Nothing) As T
        ' The tab documents are copied into a list inside Ambiente.Esegui, which returns the
        ' function's value. The filtering then runs on that snapshot.
        Dim forme As List(Of Form) = Ambiente.Esegui(Function() Ambiente.MDI.TabbedView.Documents.Select(Function(d) d.Form).ToList)
        ' LastOrDefault returns Nothing when no tab holds a T that meets the condition. With no
        ' condition, the last T in the tab order is returned.
        Return forme.OfType(Of T).LastOrDefault(Function(x) condizione Is Nothing OrElse condizione(x))
    End Function

    ''' <summary>A list opened from its ribbon button.</summary>
    Private Shared Function Elenco(pulsante As Func(Of frmMDI, DevExpress.XtraBars.BarItem), tipo As String) As frmAnaRicercaDati
        ' Several lists share the frmAnaRicercaDati type, so the one just opened is told apart by
        ' its m_TipoRicerca, e.g. "FOR" for suppliers or "MAG" for paints.
        Ambiente.Esegui(Sub() pulsante(Ambiente.MDI).PerformClick())
        Return Ultima(Of frmAnaRicercaDati)(Function(x) x.m_TipoRicerca = tipo)
    End Function

    ''' <summary>A new record form from the Nuovo button of the list of that ribbon button. Open
    ''' forms of that type are closed first: they share the list's tab name.</summary>
    Private Shared Function Nuovo(Of T As Form)(pulsante As Func(Of frmMDI, DevExpress.XtraBars.BarItem), tipo As String) As T
        ' ToList copies the forms before any is closed, so closing them does not change the
        ' collection being looped over.
        For Each f In Ambiente.Esegui(Function() Ambiente.MDI.TabbedView.Documents.Select(Function(d) d.Form).OfType(Of T).ToList)
            Ambiente.Esegui(Sub() f.Close())
        Next
        ' After the closes above, the only T left is the one that Nuovo of the list opens, so
        ' Ultima returns it.
        Premi(Elenco(pulsante, tipo).btnNuovo)
        Return Ultima(Of T)()
    End Function

    Private Shared Sub Premi(pulsante As DevExpress.XtraBars.BarItem)
        ' Every press goes through Ambiente.Esegui, like every other access to forms in these
        ' tests.
        Ambiente.Esegui(Sub() pulsante.PerformClick())
    End Sub

    ''' <summary>The list reloaded with all its rows (Tutti), not the first 1000.</summary>
    Private Shared Sub TutteLeRighe(lista As frmAnaRicercaDati)
        ' If Tutti is already checked, Aggiorna reloads the list instead of pressing Tutti again.
        ' Otherwise Tutti is pressed to switch it on. Either way the grid ends up holding every
        ' row.
        Premi(If(Ambiente.Esegui(Function() lista.btnTutti.Checked), lista.btnAggiorna, lista.btnTutti))
    End Sub

    ''' <summary>Opens the record of the list row whose column holds the value (Modifica).</summary>
    Private Shared Function Apri(Of T As Form)(lista As frmAnaRicercaDati, colonna As String, valore As Object) As T
        ' Modifica opens the record in a new tab, and Ultima then picks the newest form of type T.
        Modifica(lista, colonna, valore)
        Return Ultima(Of T)()
    End Function

    Private Shared Sub Modifica(lista As frmAnaRicercaDati, colonna As String, valore As Object)
        ' The list is reloaded in full first, so a row past the first 1000 can still be focused.
        TutteLeRighe(lista)
        Ambiente.Esegui(Sub()
                            Dim v = Vista(lista, "devGrid")
                            ' Every matching row takes the focus in turn, so the last match wins.
                            ' If nothing matches, the focus stays where it was and Modifica opens
                            ' that row.
                            For h = 0 To v.RowCount - 1
                                If v.GetRowCellValue(h, colonna).ToString = valore.ToString Then v.FocusedRowHandle = h
                            Next
                            ' Modifica acts on the focused row, which is why the focus is set
                            ' before the click.
                            lista.btnModifica.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>The rows of a list grid whose column holds the value.</summary>
    Private Shared Function Righe(f As Form, griglia As String, colonna As String, valore As Object) As DataRow()
        ' DataRowCount and GetDataRow read the bound DataRows behind the view, so the columns of
        ' the data source can be used even if the grid does not show them.
        Return Ambiente.Esegui(Function()
                                   Dim v = Vista(f, griglia)
                                   Return Enumerable.Range(0, v.DataRowCount).Select(Function(h) v.GetDataRow(h)) _
                                       .Where(Function(r) r(colonna).ToString = valore.ToString).ToArray
                               End Function)
    End Function

    ''' <summary>A print button reaches its report routine: its preview tab opens (and is closed
    ''' again: previews of one name open once), or, with no layout shipped, the routine stops at
    ''' LoadLayout naming the layout.</summary>
    Private Shared Sub Stampa(azione As Action, layout As String)
        ' previews left open (e.g. the one after Salva) would only be brought to front
        Dim aperte = Ambiente.Esegui(Function() Ambiente.MDI.TabbedView.Documents.Select(Function(d) d.Form).OfType(Of frmReportViewer).ToList)
        ' Closing earlier previews first ensures that the one found after the action was opened by
        ' this action.
        Ambiente.Esegui(Sub() aperte.ForEach(Sub(f) f.Close()))
        ' The action runs through Ambiente.Esegui, like any other click in these tests.
        Ambiente.Esegui(azione)
        ' The newest preview tab is taken as the one the print button produced. The assertion
        ' fails if none opened or if its report has no lines.
        Dim anteprima = Ultima(Of frmReportViewer)()
        Assert.True(anteprima IsNot Nothing AndAlso anteprima.mReport.GetLines.Count > 0, "nessuna anteprima")
        ' The preview is closed so that a later Stampa of the same report opens a fresh tab
        ' instead of raising this one.
        Ambiente.Esegui(Sub() anteprima.Close())
    End Sub

    Private Shared Function Fornitore(ragione As String) As Long
        ' The VAT number is fixed, and the name comes from the caller, usually from
        ' Ambiente.Unico, so that Scegli can find the row by Ragione. Inserisci's result is used
        ' as the new row's id.
        Return Inserisci("INSERT INTO fornitori (Ragione, PIva) VALUES (@p0, '01234567890')", ragione)
    End Function

    Private Shared Function Materiale(codice As String) As Long
        ' Code and description are both set to the given value, and both prices are non-null.
        ' Materials inserted with NULL prices stop the pick, as the carico test shows.
        Return Inserisci("INSERT INTO materiali (Codice, Descrizione, PrezzoA, PrezzoV) VALUES (@p0, @p0, 2, 3)", codice)
    End Function

#End Region

    <Fact>
    Public Sub Fornitore_SalvatoDalNuovoDellElencoEControllaPartitaIva()
        ' Ambiente.Avvia opens every test, so each test brings up the application it drives.
        Ambiente.Avvia()
        ' Names from Ambiente.Unico are treated as distinct per call, so queries and grid lookups
        ' by this value hit only this test's rows.
        Dim ragione = Ambiente.Unico("FOR")
        ' "FOR" picks the supplier list among the frmAnaRicercaDati tabs.
        Dim f = Nuovo(Of frmFornitoriAnagrafica)(Function(m) m.btnFornitoriAnagrafica, "FOR")
        ' The messages gathered so far are discarded here, so the next UltimiMessaggi returns only
        ' what the save below raised. The same pattern recurs before every checked save.
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            f.txtRagioneSociale.Text = ragione
                            f.btnSalva.PerformClick()
                        End Sub)
        ' A save with the company name but no VAT number is refused with a message naming Partita
        ' IVA.
        Assert.Contains("Partita IVA", Ambiente.UltimiMessaggi())
        Ambiente.Esegui(Sub()
                            f.txtPartitaIva.Text = "01234567890"
                            f.txtCitta.Text = "Torino"
                            f.btnSalva.PerformClick()
                        End Sub)
        ' The city typed in txtCitta is stored in the località column. Flag 'A' is required of the
        ' saved row.
        Assert.Equal("Torino", Ambiente.Valore("SELECT località FROM fornitori WHERE Ragione=@p0 AND PIva='01234567890' AND Flag='A'", ragione))
    End Sub

    <Fact>
    Public Sub OrdineFornitore_RigheDuplicaStampaECaricoMagazzino()
        Ambiente.Avvia()
        Dim ragione = Ambiente.Unico("FOR")
        Dim idFor = Fornitore(ragione)
        Dim pagamento = Ambiente.Unico("PAG")
        ' The payment type exists only so that the payment search below has a row to pick by
        ' Descrizione.
        Inserisci("INSERT INTO tipo_pagamento (Descrizione) VALUES (@p0)", pagamento)
        Dim codice = Ambiente.Unico("MAT")
        Dim idMat = Materiale(codice)
        ' "GOF" selects the supplier order list.
        Dim f = Nuovo(Of frmFornitoriOrdini)(Function(m) m.btnOrdineFornitore, "GOF")
        Ambiente.UltimiMessaggi()
        ' An empty order is saved first to check that the missing supplier is reported.
        Ambiente.Esegui(Sub() f.btnSalva.PerformClick())
        Assert.Contains("Fornitore", Ambiente.UltimiMessaggi())

        ' The supplier and payment are chosen through their search dialogs, answered by Scegli on
        ' the given column.
        Ambiente.EseguiConDialogo(Sub() f.btnFornitoreRicerca.PerformClick(), Scegli("Ragione", ragione))
        Ambiente.EseguiConDialogo(Sub() f.btnPagamentoRicerca.PerformClick(), Scegli("Descrizione", pagamento))
        Ambiente.Esegui(Sub()
                            ' The delivery date is typed in the current culture's short date
                            ' format ("d"), one week ahead.
                            f.txtDataConsegna.Text = Today.AddDays(7).ToString("d")
                            f.btnSalva.PerformClick()
                        End Sub)
        ' After a successful save, txtId_sys holds the new order's id, which is then checked
        ' against the database.
        Dim idOrd = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        Assert.Equal(idFor, CLng(Ambiente.Valore("SELECT Id_for FROM ordini_fornitori WHERE id_sys=@p0", idOrd)))

        ' Picking the material from the list adds one order row. The descriptive row ("Trasporto")
        ' adds a second row, so the count checked below is 2.
        Ambiente.EseguiConDialogo(Sub() f.barMaterialiElenco.PerformClick(), Scegli("Codice", codice))
        Ambiente.EseguiConDialogo(Sub() f.barAddRigaDescrittiva.PerformClick(),
                                  Sub(d)
                                      DirectCast(d, frmFornitoriOrdiniAddRow).txtNote.Text = "Trasporto"
                                      DirectCast(d, frmFornitoriOrdiniAddRow).btnAggiungiRiga.PerformClick()
                                  End Sub)
        ' The quantity is set in the grid with no save, and the assertion reads 4 from the table,
        ' so editing a cell writes the row at once.
        Ambiente.Esegui(Sub() Vista(f, "devGridMateriali").SetRowCellValue(0, "Quantita", 4))
        Assert.Equal(2L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM ordini_fornitori_materiali WHERE id_ord=@p0", idOrd)))
        Assert.Equal(4D, CDec(Ambiente.Valore("SELECT Quantita FROM ordini_fornitori_materiali WHERE id_ord=@p0 AND id_mat=@p1", idOrd, idMat)))
        ' Printing is checked after the rows exist, so the report has lines to show.
        Stampa(Sub() f.btnStampa.PerformClick(), "repFornitoriOrdine2.repx")

        ' Creating the stock load opens a load form pre-filled from the order: the supplier id
        ' sits in txtDestinatario.Tag, and the first grid row carries the order's material code.
        Ambiente.Esegui(Sub() f.btnCreaCaricoMagazzino.PerformClick())
        Dim carico = Ultima(Of frmMagazzinoCaricoScarico)()
        Assert.Equal(idFor.ToString, Ambiente.Esegui(Function() carico.txtDestinatario.Tag.ToString))
        Assert.Equal(codice, Ambiente.Esegui(Function() Vista(carico, "devGridMateriali").GetRowCellValue(0, "Codice").ToString))

        Ambiente.Esegui(Sub()
                            ' Duplica followed by Salva stores a copy. Since the supplier was
                            ' created by this test, its order count goes from 1 to 2.
                            f.btnDuplica.PerformClick()
                            f.btnSalva.PerformClick()
                        End Sub)
        Assert.Equal(2L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM ordini_fornitori WHERE Id_for=@p0", idFor)))
    End Sub


    ''' <summary>Causale and depot of the stock documents (frmTabDati tables), typed in with SQL.</summary>
    Private Shared Function Deposito() As String
        ' The value from Ambiente.Unico becomes the depot's Descrizione, which is also the text
        ' later typed into cmbDepositi.
        Dim d = Ambiente.Unico("DEP")
        Inserisci("INSERT INTO materiali_depositi (Descrizione) VALUES (@p0)", d)
        Return d
    End Function

    Private Shared Function Causale(tipo As String) As String
        Dim c = Ambiente.Unico("CAU")
        ' Tipo is the letter the caller passes: "C" for the load causale and "S" for the unload
        ' one.
        Inserisci("INSERT INTO materiali_documenti_causali (Descrizione, Tipo) VALUES (@p0, @p1)", c, tipo)
        Return c
    End Function

    ''' <summary>Fills a load (C) or unload (S) document and saves it: causale, recipient, depot, the
    ''' materials picked in one go, then their quantities typed in the grid.</summary>
    Private Shared Sub Documento(f As frmMagazzinoCaricoScarico, causale As String, destinatario As String, deposito As String, quantita As Dictionary(Of String, Integer))
        ' The recipient is found by Ragione, so both suppliers and clients work here, as long as
        ' the search shows that column.
        Ambiente.EseguiConDialogo(Sub() f.btnCausaleRicerca.PerformClick(), Scegli("Descrizione", causale))
        Ambiente.EseguiConDialogo(Sub() f.btnDestinatarioRicerca.PerformClick(), Scegli("Ragione", destinatario))
        Ambiente.Esegui(Sub() f.cmbDepositi.Text = deposito)
        ' All the material codes are passed at once, so a single dialog adds one row per code.
        Ambiente.EseguiConDialogo(Sub() f.barAggiungiRiga.PerformClick(), Scegli("Codice", quantita.Keys.ToArray))
        Ambiente.Esegui(Sub()
                            Dim v = Vista(f, "devGridMateriali")
                            ' Each grid row's quantity is looked up in the dictionary by that
                            ' row's Codice. The column here is "Quantità", with the accent, unlike
                            ' the order grid's "Quantita". A row whose code is not a key would
                            ' make the lookup throw.
                            For h = 0 To v.DataRowCount - 1
                                v.SetRowCellValue(h, "Quantità", quantita(v.GetRowCellValue(h, "Codice").ToString))
                            Next
                            f.btnSalva.PerformClick()
                        End Sub)
    End Sub

    <Fact>
    Public Sub CaricoEScarico_CambianoLaQuantitaEScrivonoIMovimenti()
        Ambiente.Avvia()
        Dim ragione = Ambiente.Unico("FOR")
        Fornitore(ragione)
        Dim cliente = Ambiente.Unico("CLI")
        Inserisci("INSERT INTO clienti (Ragione) VALUES (@p0)", cliente)
        Dim dep = Deposito()
        Dim m1 = Ambiente.Unico("MAT"), m2 = Ambiente.Unico("MAT")
        Dim id1 = Materiale(m1), id2 = Materiale(m2)

        ' "CMM" is the load list; the unload form further down comes from "SMM", with the same
        ' form type.
        Dim c = Nuovo(Of frmMagazzinoCaricoScarico)(Function(m) m.btnCaricoMagazzino, "CMM")
        Ambiente.UltimiMessaggi()
        ' A save with no causale is refused first, naming the Causale field.
        Ambiente.Esegui(Sub() c.btnSalva.PerformClick())
        Assert.Contains("Causale", Ambiente.UltimiMessaggi())
        ' Five of m1 and three of m2 are loaded. The materials start with no stock, so their
        ' quantities become exactly 5 and 3.
        Documento(c, Causale("C"), ragione, dep, New Dictionary(Of String, Integer) From {{m1, 5}, {m2, 3}})
        Dim idCarico = CLng(Ambiente.Esegui(Function() c.txtId_sys.Text))
        Assert.Equal(5D, CDec(Ambiente.Valore("SELECT quantita FROM materiali WHERE id_sys=@p0", id1)))
        Assert.Equal(3D, CDec(Ambiente.Valore("SELECT quantita FROM materiali WHERE id_sys=@p0", id2)))
        ' One movement row is written per material, tagged CARMAG and pointing to the document's
        ' id: two rows here.
        Assert.Equal(2L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM materiali_documenti_item WHERE Id_rif=@p0 AND Tab_rif='CARMAG'", idCarico)))
        Stampa(Sub() c.btnStampa.PerformClick(), "repCaricoMagazzino.repx")
        ' The load is reopened from its list. The reopened form is kept so that its Elimina can be
        ' pressed at the end of the test.
        Dim riaperto = Apri(Of frmMagazzinoCaricoScarico)(Elenco(Function(m) m.btnCaricoMagazzino, "CMM"), "id_sys", idCarico)
        Assert.Equal(2, Ambiente.Esegui(Function() Vista(riaperto, "devGridMateriali").DataRowCount))

        Dim s = Nuovo(Of frmMagazzinoCaricoScarico)(Function(m) m.btnScaricoMagazzino, "SMM")
        ' Unloading 2 of m1 leaves 5 − 2 = 3. The movement row for the unload stores the quantity
        ' as −2 under SCAMAG.
        Documento(s, Causale("S"), cliente, dep, New Dictionary(Of String, Integer) From {{m1, 2}})
        Assert.Equal(3D, CDec(Ambiente.Valore("SELECT quantita FROM materiali WHERE id_sys=@p0", id1)))
        Assert.Equal(-2D, CDec(Ambiente.Valore("SELECT quantita FROM materiali_documenti_item WHERE id_mat=@p0 AND Tab_rif='SCAMAG'", id1)))
        Stampa(Sub() s.btnStampa.PerformClick(), "repScaricoMagazzino.repx")

        ' a cleared quantity cell stops the save with a notice, not a success message
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            ' The quantity cell is cleared with an empty string, and the save is
                            ' tried again on the same document.
                            Vista(s, "devGridMateriali").SetRowCellValue(0, "Quantità", "")
                            s.btnSalva.PerformClick()
                        End Sub)
        Assert.DoesNotContain("successo", Ambiente.UltimiMessaggi())

        ' a material with no price (NULL) stops the pick; the shared connection stays usable
        Dim m3 = Ambiente.Unico("MAT")
        ' This material has both prices NULL, unlike those from Materiale, and picking it is what
        ' the next lines check.
        Inserisci("INSERT INTO materiali (Codice, Descrizione, PrezzoA, PrezzoV) VALUES (@p0, @p0, NULL, NULL)", m3)
        Ambiente.EseguiConDialogo(Sub() s.barAggiungiRiga.PerformClick(), Scegli("Codice", m3))
        ' AggiornaQntMateriale(id1) is called on the same form after the failed pick and still
        ' reads m1's stock of 3.
        Assert.Equal(3D, Ambiente.Esegui(Function() s.AggiornaQntMateriale(id1)))

        ' deleting the carico takes its quantities off the stock
        Premi(riaperto.btnElimina)
        Assert.Equal(0D, CDec(Ambiente.Valore("SELECT quantita FROM materiali WHERE id_sys=@p0", id2)))
    End Sub

    <Fact>
    Public Sub Allineamento_PortaLaQuantitaAlContato()
        Ambiente.Avvia()
        Dim dep = Deposito()
        Dim codice = Ambiente.Unico("MAT")
        Dim idMat = Materiale(codice)
        ' "AMM" is the list of stock alignments (counts).
        Dim a = Nuovo(Of frmMagazzinoAllineamento)(Function(m) m.btnAllineamentoMagazzino, "AMM")
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            ' With a depot chosen but no material rows, the save is refused with
                            ' the "non ci sono Materali" message.
                            a.cmbDepositi.Text = dep
                            a.btnSalva.PerformClick()
                        End Sub)
        Assert.Contains("non ci sono Materali", Ambiente.UltimiMessaggi())
        Dim idDoc As Long
        ' The material is counted twice, first 7 and then 4. The stock follows each count, reading
        ' 4 after the second rather than 7 + 4 = 11, so a count sets the quantity instead of
        ' adding to it.
        For Each contati In {7, 4}
            Ambiente.EseguiConDialogo(Sub() a.barAggiungiRiga.PerformClick(), Scegli("Codice", codice))
            Ambiente.Esegui(Sub()
                                ' The material is the only row of the fresh document, so row 0 is
                                ' the one to fill.
                                Vista(a, "devGridMateriali").SetRowCellValue(0, "Quantità", contati)
                                a.btnSalva.PerformClick()
                            End Sub)
            Assert.Equal(CDec(contati), CDec(Ambiente.Valore("SELECT quantita FROM materiali WHERE id_sys=@p0", idMat)))
            Stampa(Sub() a.btnStampa.PerformClick(), "repAllineamentoMagazzino.repx")
            ' The id is taken on each pass, so after the loop it holds the count of 4.
            idDoc = CLng(Ambiente.Esegui(Function() a.txtId_sys.Text))
            Ambiente.Esegui(Sub()
                                ' Nuovo empties the form for the next pass, and the depot is
                                ' chosen again since the cleared form no longer has it.
                                a.btnNuovo.PerformClick()
                                a.cmbDepositi.Text = dep
                            End Sub)
        Next
        ' the last count, opened again from the list and saved as it is, leaves the stock alone
        Premi(Apri(Of frmMagazzinoAllineamento)(Elenco(Function(m) m.btnAllineamentoMagazzino, "AMM"), "id_sys", idDoc).btnSalva)
        Assert.Equal(4D, CDec(Ambiente.Valore("SELECT quantita FROM materiali WHERE id_sys=@p0", idMat)))
    End Sub


    <Fact>
    Public Sub MovimentiEInventario_MostranoIlMaterialeMosso()
        Ambiente.Avvia()
        Dim dep = Deposito()
        Dim idCat = Inserisci("INSERT INTO materiali_categorie (Descrizione) VALUES (@p0)", Ambiente.Unico("CMA"))
        Dim codice = Ambiente.Unico("MAT")
        ' The material gets a category and a stock of 6 directly, with no stock document.
        Dim idMat = Inserisci("INSERT INTO materiali (Codice, Descrizione, id_categoria, quantita) VALUES (@p0, @p0, @p1, 6)", codice, idCat)
        ' The movement is written with INSERT … SELECT, so the depot's id is taken from its
        ' Descrizione. It is a CARMAG load of 6 dated today.
        Inserisci("INSERT INTO materiali_documenti_item (Tab_rif, tipo, id_mat, id_dep, data, quantita, id_usr) " &
                  "SELECT 'CARMAG', 'C', @p0, id_sys, CURDATE(), 6, 1 FROM materiali_depositi WHERE Descrizione=@p1", idMat, dep)

        Ambiente.Esegui(Sub() Ambiente.MDI.btnMovimentiMagazzino.PerformClick())
        Dim mov = Ultima(Of frmMagazzinoMovimenti)()
        ' Aggiorna loads the movements grid before its rows are read.
        Premi(mov.btnAggiorna)
        Dim r = Righe(mov, "devGrid", "Codice", codice)
        ' Movement type, depot name and quantity are joined into one string, so a single assertion
        ' checks all three. Single() also requires exactly one movement row for this code.
        Assert.Equal("CARMAG " & dep & " 6", r.Single()("TipoM").ToString & " " & r(0)("Deposito").ToString & " " & CInt(r(0)("Quantita")))

        Ambiente.Esegui(Sub() Ambiente.MDI.btnInventarioMagazzino.PerformClick())
        Dim inv = Ultima(Of frmMagazzinoInventario)()
        Premi(inv.btnAggiorna)
        ' The inventory row for the code must show the stock of 6.
        Assert.Equal(6D, CDec(Righe(inv, "devGrid", "Codice", codice).Single()("Quantita")))
    End Sub


    <Fact>
    Public Sub Strumenti_SalvaEImportaUnCsvDiTreStrumenti()
        Ambiente.Avvia()
        Dim matricola = Ambiente.Unico("STR")
        Dim f = Nuovo(Of frmStrumenti)(Function(m) m.btnStrumenti, "STR")
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            f.txtMatricola.Text = matricola
                            ' A save with only the serial number is refused first; the message
                            ' names Ordine Raccoglitore.
                            f.btnSalva.PerformClick()
                        End Sub)
        Assert.Contains("Ordine Raccoglitore", Ambiente.UltimiMessaggi())
        Ambiente.Esegui(Sub()
                            f.txtOrdineRaccoglitore.Text = "A1" : f.txtStrumento.Text = "Calibro" : f.txtGrandezza.Text = "mm"
                            f.txtFrequenzaTaratura.Text = "12" : f.txtTaratoDa.Text = "Lab" : f.txtReparto.Text = "Collaudo"
                            ' cmbUso gets its first entry, and the expiry date is one year ahead,
                            ' typed in the short date format.
                            f.cmbUso.SelectedIndex = 0 : f.txtDataScadenza.Text = Today.AddYears(1).ToString("d")
                            f.btnSalva.PerformClick()
                        End Sub)
        Assert.Equal("Calibro", Ambiente.Valore("SELECT strumento FROM strumenti WHERE matricola=@p0", matricola))
        ' the record read again (Compila): Scaduto NO while the date is ahead, SI once it has passed
        Dim scaduto = Function() Ambiente.Esegui(Function()
                                                     f.Compila()
                                                     Return f.cmbScaduto.Text
                                                 End Function)
        Assert.Equal("NO", scaduto())
        ' Ambiente.Valore also runs the UPDATE, moving the expiry to yesterday so that the next
        ' read must show SI.
        Ambiente.Valore("UPDATE strumenti SET data_scadenza=@p1 WHERE matricola=@p0", matricola, Today.AddDays(-1))
        Assert.Equal("SI", scaduto())

        ' The temporary file is named after the unique serial number, so runs do not overwrite
        ' each other's file.
        Dim csv = Path.Combine(Path.GetTempPath(), matricola & ".csv")
        ' The header has 15 semicolon-separated fields. Three rows follow, with serial numbers
        ' matricola-1 to matricola-3, InUso "X" and an expiry of 31/12/2030 in day/month/year
        ' order.
        File.WriteAllLines(csv, {"Ordine;Matricola;Strumento;Grandezza;Frequenza;TaratoDa;Reparto;InUso;;Soggetto;Scadenza;;;TaratoCon;Note"}.Concat(
                           Enumerable.Range(1, 3).Select(Function(i) $"B{i};{matricola}-{i};Micrometro;mm;6;Lab;Collaudo;X;;X;31/12/2030;;;M{i};importato")))
        ' Importa opens a file dialog. Its handler looks through all nested controls for the
        ' editable file-name combo (DropDown style) and the button captioned "Open".
        Ambiente.EseguiConDialogo(Sub() f.btnImporta.PerformClick(),
                                  Sub(d)
                                      Dim controlli = Tutti(d)
                                      controlli.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = csv
                                      controlli.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                                  End Sub)
        ' The LIKE pattern matricola-% takes only the three imported rows, not the record saved
        ' above. "X" becomes in_uso 1, and the date is stored as 2030-12-31.
        Assert.Equal(3L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM strumenti WHERE matricola LIKE @p0 AND in_uso=1 AND data_scadenza='2030-12-31'", matricola & "-%")))
    End Sub

    ''' <summary>The captions of the Strumenti editor are whole where the designer puts them: each
    ''' label as big as its text, which no control in front of it covers.</summary>
    <Fact>
    Public Sub Strumenti_DidascalieLeggibili()
        Ambiente.Avvia()
        ' Only the form's direct children are checked, since both the labels and the possible
        ' covering controls come from f.Controls.
        Dim f = Nuovo(Of frmStrumenti)(Function(m) m.btnStrumenti, "STR")
        Dim coperte = Ambiente.Esegui(
            Function() f.Controls.OfType(Of DevExpress.XtraEditors.LabelControl).Where(
                Function(l)
                    ' The text's area is taken as the label's location, widened to its
                    ' PreferredSize width and made one font line high.
                    Dim testo As New Drawing.Rectangle(l.Location, New Drawing.Size(l.PreferredSize.Width, l.Font.Height))
                    ' A label fails if it is narrower or shorter than that area, or if a visible
                    ' control with a lower child index overlaps it. In WinForms the lower index is
                    ' drawn in front.
                    Return l.Width < testo.Width OrElse l.Height < testo.Height OrElse f.Controls.Cast(Of Control).Any(
                        Function(c) c.Visible AndAlso f.Controls.GetChildIndex(c) < f.Controls.GetChildIndex(l) AndAlso c.Bounds.IntersectsWith(testo))
                End Function).Select(Function(l) l.Text).ToList)
        ' The assertion message lists the text of every failing label.
        Assert.True(coperte.Count = 0, String.Join(", ", coperte))
    End Sub

    ''' <summary>All controls inside a control.</summary>
    Private Shared Function Tutti(c As Control) As IEnumerable(Of Control)
        ' The search runs depth first: each child is yielded, then all of its descendants, before
        ' the next child.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Tutti(x)))
    End Function


    <Fact>
    Public Sub Materiale_CategoriaListiniClientiFornitoriEDuplica()
        Ambiente.Avvia()
        Dim codice = Ambiente.Unico("MAT")
        Dim categoria = Ambiente.Unico("CMA")
        Dim idCat = Inserisci("INSERT INTO materiali_categorie (Descrizione) VALUES (@p0)", categoria)
        Dim cliente = Ambiente.Unico("CLI")
        Dim idCli = Inserisci("INSERT INTO clienti (Ragione) VALUES (@p0)", cliente)
        Dim ragione = Ambiente.Unico("FOR")
        Dim idFor = Fornitore(ragione)
        ' "MAT" selects the materials list.
        Dim f = Nuovo(Of frmMagazzinoAnagrafica)(Function(m) m.btnArticoli, "MAT")
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            f.txtCodice.Text = codice
                            f.txtDescrizione.Text = "Sabbia"
                            ' The price is typed with a decimal comma and comes back from CONCAT
                            ' as 2.500, the column showing three decimals.
                            f.txtPrezzoAcquisto.Text = "2,50"
                            f.btnSalva.PerformClick()
                        End Sub)
        ' The first save, without a category, is refused, naming Categoria. The second save, after
        ' the category pick, succeeds.
        Assert.Contains("Categoria", Ambiente.UltimiMessaggi())
        Ambiente.EseguiConDialogo(Sub() f.btnRicercaCategoria.PerformClick(), Scegli("Descrizione", categoria))
        Premi(f.btnSalva)
        Dim idMat = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        ' CONCAT joins the category id and the purchase price, so one assertion checks both.
        Assert.Equal(idCat & " 2.500", Ambiente.Valore("SELECT CONCAT(id_categoria, ' ', PrezzoA) FROM materiali WHERE id_sys=@p0", idMat))

        Ambiente.EseguiConDialogo(Sub() f.barClientiAggiungi.PerformClick(), Scegli("Ragione", cliente))
        ' The client price list value is set in the grid with no save, and it is read back from
        ' materiali_listino_clienti at once.
        Ambiente.Esegui(Sub() Vista(f, "devGridClientiListino").SetRowCellValue(0, "Listino", 4.5D))
        Ambiente.EseguiConDialogo(Sub() f.barFornitoriAggiungi.PerformClick(), Scegli("Ragione", ragione))
        Assert.Equal(4.5D, CDec(Ambiente.Valore("SELECT Listino FROM materiali_listino_clienti WHERE id_mat=@p0 AND id_cli=@p1", idMat, idCli)))
        ' Adding the supplier through its dialog is enough to write one
        ' materiali_listino_fornitori row.
        Assert.Equal(1L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM materiali_listino_fornitori WHERE id_mat=@p0 AND id_for=@p1", idMat, idFor)))

        Ambiente.Esegui(Sub()
                            f.btnDuplica.PerformClick()
                            f.btnSalva.PerformClick()
                        End Sub)
        ' The duplicate keeps the same Codice, so two materials with that code are expected.
        Assert.Equal(2L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM materiali WHERE Codice=@p0", codice)))
    End Sub


    <Fact>
    Public Sub VerniceELotto_IKitDelLottoEDellElencoESottoscorta()
        Ambiente.Avvia()
        Dim prodotto = Ambiente.Unico("VER")
        Dim idFor = Fornitore(Ambiente.Unico("FOR"))
        Dim f = Nuovo(Of frmTabMagazzino)(Function(m) m.btnTabellaVernici, "MAG")
        Ambiente.Esegui(Sub()
                            f.txtProdotto.Text = prodotto
                            f.txtDescrizione.Text = "Primer"
                            ' A reorder point of 10 with no lots puts the paint under stock until
                            ' more than 10 kits arrive.
                            f.txtPuntoRiordino.Text = "10"
                            f.btnSalva.PerformClick()
                        End Sub)
        ' Reading the id with PuntoRiordino=10 also confirms that the reorder point was saved.
        Dim idMag = CLng(Ambiente.Valore("SELECT id_sys FROM magazzino_tipo WHERE Prodotto=@p0 AND PuntoRiordino=10", prodotto))
        Dim lista = Elenco(Function(m) m.btnTabellaVernici, "MAG")
        ' The paint is reopened from its list, and the lot is added on the reopened form.
        Dim v = Apri(Of frmTabMagazzino)(lista, "Prodotto", prodotto)
        Ambiente.UltimiMessaggi()
        Ambiente.EseguiConDialogo(Sub() v.barInserisciProvenienza.PerformClick(),
                                  Sub(d)
                                      Dim p = DirectCast(d, frmTabMagazzinoProvenienza)
                                      ' The first Salva, with no supplier, must raise the
                                      ' "'Fornitore' è vuoto" message checked below. Then the
                                      ' supplier id is typed straight into txtFornitore, with 4
                                      ' kits and an expiry six months ahead, and the lot is saved.
                                      p.btnSalva.PerformClick()
                                      p.txtFornitore.Text = idFor.ToString
                                      p.txtNKit.Text = "4"
                                      p.dtScadenzaBaseNew.Text = Today.AddMonths(6).ToString("d")
                                      p.btnSalva.PerformClick()
                                  End Sub)
        Dim messaggi = Ambiente.UltimiMessaggi()
        Assert.Contains("'Fornitore' è vuoto", messaggi)
        ' A successful lot save asks whether to print the barcode.
        Assert.Contains("Stampare il barcode?", messaggi)
        Assert.Equal(4L, CLng(Ambiente.Valore("SELECT Kit FROM magazzino_provenienza WHERE id_mag=@p0 AND id_for=@p1", idMag, idFor)))
        ' The editor's total shows the 4 kits of the new lot.
        Assert.Equal("4", Ambiente.Esegui(Function() v.txtKitTotali.Text))
        TutteLeRighe(lista)
        ' With 4 kits against a reorder point of 10, the list marks the paint SottoScorta SI.
        Assert.Equal("SI", Righe(lista, "devGrid", "Prodotto", prodotto).Single()("SottoScorta"))
    End Sub


    ''' <summary>The messages stored by the SMTP sink (tools/smtp.sh, run/mail/new), newest first.</summary>
    Private Shared Function Posta() As FileInfo()
        ' The search starts in the folder of the test assembly.
        Dim cartella = New DirectoryInfo(Path.GetDirectoryName(GetType(MagazzinoTests).Assembly.Location))
        ' The search climbs one parent at a time until a run/mail/new folder is found beside it.
        Do Until Directory.Exists(Path.Combine(cartella.FullName, "run", "mail", "new"))
            cartella = cartella.Parent
        Loop
        ' Messages are ordered by file name, descending, to list the newest first.
        Return New DirectoryInfo(Path.Combine(cartella.FullName, "run", "mail", "new")).GetFiles.OrderByDescending(Function(x) x.Name).ToArray
    End Function

    ''' <summary>The CSV attached to the newest message that holds the text, or "".</summary>
    Private Shared Function CsvInviato(testo As String) As String
        For Each messaggio In Posta()
            ' The raw message is split on the attachment's file name, and the part after the last
            ' occurrence is kept.
            Dim allegato = File.ReadAllText(messaggio.FullName).Split({"ReportVerniciSottoscorta.csv"}, StringSplitOptions.None).Last
            ' The encoded body starts after the first blank line (CRLF or LF). It is cut at the
            ' first "-", where the MIME boundary line begins; that character is not part of the
            ' base64 alphabet.
            Dim base64 = allegato.Split({vbCrLf & vbCrLf, vbLf & vbLf}, 2, StringSplitOptions.None).Last.Split("-"c)(0)
            ' The attachment is decoded as UTF-8 text. The first message, newest first, whose CSV
            ' contains the text is returned.
            Dim csv = Text.Encoding.UTF8.GetString(Convert.FromBase64String(base64.Trim))
            If csv.Contains(testo) Then Return csv
        Next
        Return ""
    End Function

    ''' <summary>Runs the start-up timer of the main window again (what each start does after the
    ''' login) and waits for it to finish.</summary>
    Private Shared Sub Avvio()
        ' The timer is switched on again, as at start-up after the login.
        Ambiente.Esegui(Sub() Ambiente.MDI.tTimerInit.Enabled = True)
        ' The loop polls up to 100 times, 100 ms apart, so about 10 seconds. It stops as soon as
        ' the timer reads disabled.
        For i = 1 To 100
            If Not Ambiente.Esegui(Function() Ambiente.MDI.tTimerInit.Enabled) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' DoEvents lets the window handle pending messages before the test reads the results.
        Ambiente.Esegui(Sub() Application.DoEvents())
    End Sub

    <Fact>
    Public Sub InvioReport_DallElencoEAllAvvio_RecapitaIlCsvDelleVerniciSottoscorta()
        Ambiente.Avvia()
        Dim prodotto = Ambiente.Unico("VER")
        ' A reorder point of 3 with no lots makes this paint under stock, so it belongs in any
        ' under-stock CSV.
        Inserisci("INSERT INTO magazzino_tipo (Prodotto, Descrizione, PuntoRiordino) VALUES (@p0, 'Sottoscorta', 3)", prodotto)
        ' no SMTP server set: nothing is sent
        Ambiente.Valore("UPDATE tab_opzioni_invio_report SET smtp_server='' WHERE id_sys=1")
        Dim lista = Elenco(Function(m) m.btnTabellaVernici, "MAG")
        ' The number of stored messages is taken first, so the press below can be shown to add
        ' none.
        Dim messaggi = Posta().Length
        Ambiente.UltimiMessaggi()
        Premi(lista.btnInvioReport)
        Assert.DoesNotContain("inviato", Ambiente.UltimiMessaggi())
        Assert.Equal(messaggi, Posta().Length)

        ' The options dialog sets the mode (first entry of cmbInvio), the server and port of the
        ' local SMTP sink read by Posta, the sender, an empty password and the recipient.
        Ambiente.EseguiConDialogo(Sub() Ambiente.MDI.btnOptionInvioReport.PerformClick(),
                                  Sub(d)
                                      Dim o = DirectCast(d, frmTabOpzioniInvioReport)
                                      o.cmbInvio.SelectedIndex = 0
                                      o.txtServerSmtp.Text = "localhost"
                                      o.txtPortSmtp.Text = "2525"
                                      o.txtSmtpUserName.Text = "magazzino@evdadex.test"
                                      o.txtSmtpPassword.Text = ""
                                      o.txtEmail.Text = "qualita@evdadex.test"
                                      o.btnSalva.PerformClick()
                                  End Sub)
        ' The Finally resets the mode and server, so later tests start with no server and no
        ' scheduled sending.
        Try
            ' The list is reloaded in full, so the new paint is among the rows sent.
            TutteLeRighe(lista)
            Ambiente.UltimiMessaggi()
            Premi(lista.btnInvioReport)
            Assert.Contains("inviato con successo", Ambiente.UltimiMessaggi())
            ' The product code followed by ";" shows that the paint is a field of the sent CSV.
            Assert.Contains(prodotto & ";", CsvInviato(prodotto))

            ' the under-stock list of its ribbon button holds only under-stock paints, and sends them too
            Ambiente.Esegui(Sub() Ambiente.MDI.btnReportVernici.PerformClick())
            Dim sottoscorta = Ultima(Of frmStatisticaVerniciSottoscorta)()
            ' Aggiorna fills the under-stock grid before it is read.
            Premi(sottoscorta.btnAggiorna)
            Assert.Single(Righe(sottoscorta, "devGrid", "Prodotto", prodotto))
            ' No row with SottoScorta NO may appear in this list.
            Assert.Empty(Righe(sottoscorta, "devGrid", "SottoScorta", "NO"))
            messaggi = Posta().Length
            Premi(sottoscorta.btnInvioReport)
            Assert.Contains("inviato con successo", Ambiente.UltimiMessaggi())
            ' Sending from this list adds exactly one message to the sink.
            Assert.Equal(messaggi + 1, Posta().Length)

            ' the start-up send: weekly sent 3 days ago is not due; daily sent yesterday is
            Ambiente.Valore("UPDATE tab_opzioni_invio_report SET tipologia_invio='S', data_invio=CURDATE() - INTERVAL 3 DAY WHERE id_sys=1")
            Avvio()
            Assert.Equal(messaggi + 1, Posta().Length)
            ' 'G' (daily) with a send yesterday is due, so Avvio sends one message, and data_invio
            ' moves to today.
            Ambiente.Valore("UPDATE tab_opzioni_invio_report SET tipologia_invio='G', data_invio=CURDATE() - INTERVAL 1 DAY WHERE id_sys=1")
            Avvio()
            Assert.Equal(messaggi + 2, Posta().Length)
            Assert.Equal(Today, CDate(Ambiente.Valore("SELECT data_invio FROM tab_opzioni_invio_report WHERE id_sys=1")))
            ' The paint's line carries its description, the reorder point 3, zeros in the numeric
            ' fields and SI.
            Assert.Contains(prodotto & ";;Sottoscorta;;3;0;0;0;SI;0;", CsvInviato(prodotto))
        Finally
            Ambiente.Valore("UPDATE tab_opzioni_invio_report SET tipologia_invio='', smtp_server='' WHERE id_sys=1")
        End Try
    End Sub


    <Fact>
    Public Sub GruppoNormative_ControlloRevisioniAggiornaNormativeEStampe()
        Ambiente.Avvia()
        Dim descrizione = Ambiente.Unico("GNO")
        ' "GNO" selects the standards groups list.
        Dim g = Nuovo(Of frmTabGruppiNormative)(Function(m) m.btnGruppiNormative, "GNO")
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            g.txtDescrizione.Text = descrizione
                            g.btnSalva.PerformClick()
                        End Sub)
        ' A save with only the description is refused, naming Revisione.
        Assert.Contains("'Revisione'", Ambiente.UltimiMessaggi())
        Ambiente.Esegui(Sub()
                            g.txtRevisione.Text = "A"
                            g.txtSigla.Text = "SG1"
                            g.btnSalva.PerformClick()
                        End Sub)
        ' The group's id comes from the form after the second, successful save.
        Dim idGrp = CLng(Ambiente.Esegui(Function() g.txtId_sys.Text))
        Ambiente.EseguiConDialogo(Sub() g.barControlliAggiungi.PerformClick(),
                                  Sub(d)
                                      Dim c = DirectCast(d, frmTabControlliNormative)
                                      c.txtDescrizione.Text = "Spessore"
                                      ' The second entry of cmbTipoControllo is stored as
                                      ' Tipo_Controllo 'T', which the query below depends on.
                                      c.cmbTipoControllo.SelectedIndex = 1
                                      c.txtRevisione.Text = "1"
                                      c.btnSalva.PerformClick()
                                      ' The dialog is closed after its save so that
                                      ' EseguiConDialogo returns.
                                      c.Close()
                                  End Sub)
        Dim idCon = CLng(Ambiente.Valore("SELECT id_sys FROM controlli_normativa WHERE Id_grn=@p0 AND Tipo_Controllo='T'", idGrp))
        ' The new control must show exactly once in the group's control grid.
        Assert.Single(Righe(g, "devGridListaControlli", "id_sys", idCon))

        ' The standard is linked to the group through Id_Ngr and has no Sigla or controls of its
        ' own.
        Dim idNor = Inserisci("INSERT INTO normative (Codice, Descrizione, Id_Ngr) VALUES (@p0, 'Norma', @p1)", Ambiente.Unico("NOR"), idGrp)
        ' Aggiorna Normative copies the group's Sigla "SG1" and its control onto every standard of
        ' the group, as the two checks show.
        Premi(g.btnAggiornaNormative)
        Assert.Equal("SG1", Ambiente.Valore("SELECT Sigla FROM normative WHERE id_sys=@p0", idNor))
        Assert.Equal(idCon, CLng(Ambiente.Valore("SELECT id_con FROM normative_controlli WHERE id_nor=@p0", idNor)))

        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            ' Raising the revision to B and saving without revision notes is
                            ' refused ("inserire le Note"). The save that follows with notes
                            ' stores the revision.
                            g.txtRevisione.Text = "B"
                            g.btnSalva.PerformClick()
                            g.txtNoteRevisione.Text = "Spessori nuovi"
                            g.btnSalva.PerformClick()
                        End Sub)
        Assert.Contains("inserire le Note", Ambiente.UltimiMessaggi())
        ' The revision row is found with the group's id in Id_nor.
        Assert.Equal("B Spessori nuovi", Ambiente.Valore("SELECT CONCAT(Revisione, ' ', Note) FROM normative_gruppi_revisione WHERE Id_nor=@p0", idGrp))
        Stampa(Sub() g.btnStampaScheda.PerformClick(), "repGruppiNormative.repx")
        Stampa(Sub() g.btnStampaRevisioni.PerformClick(), "repGruppiNormativeRevisioni.repx")
    End Sub

    <Fact>
    Public Sub Normativa_GruppoMenuDeiControlliAttestatiECollaudatori()
        Ambiente.Avvia()
        Dim gruppo = Ambiente.Unico("GNO")
        ' The group's template holds one control: the one inserted next with Id_grn.
        Dim idGrp = Inserisci("INSERT INTO normative_gruppi (Descrizione, Revisione, Sigla) VALUES (@p0, 'A', 'S')", gruppo)
        Inserisci("INSERT INTO controlli_normativa (Descrizione, Tipo_Controllo, Id_grn) VALUES (@p0, 'T', @p1)", Ambiente.Unico("CNO"), idGrp)
        Dim controllo = Ambiente.Unico("CNO")
        ' This control belongs to no group. It is the one added by hand later, so it can be told
        ' apart from the template.
        Dim idCon = Inserisci("INSERT INTO controlli_normativa (Descrizione, Tipo_Controllo) VALUES (@p0, 'T')", controllo)
        Dim cliente = Ambiente.Unico("CLI")
        Dim idCli = Inserisci("INSERT INTO clienti (Ragione) VALUES (@p0)", cliente)
        Dim collaudatore = Ambiente.Unico("COL")
        ' Profilo 'C' gives a user the inspector search can pick by Nome.
        Dim idCol = Inserisci("INSERT INTO utenti (Nome, `User`, Profilo) VALUES (@p0, @p0, 'C')", collaudatore)
        Dim codice = Ambiente.Unico("NOR")

        Dim n = Nuovo(Of frmTabNormative)(Function(m) m.btnNormative, "NOR")
        ' on the still empty control list Porta Sopra and Porta Sotto do nothing
        Premi(n.barControlliPortaSopra)
        Premi(n.barControlliPortaSotto)
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            n.txtCodiceNormativa.Text = codice
                            n.txtDescrizione.Text = "Norma"
                            n.txtRevisione.Text = "1"
                            n.btnSalva.PerformClick()
                        End Sub)
        ' A save with no group is refused, naming Gruppo.
        Assert.Contains("'Gruppo'", Ambiente.UltimiMessaggi())
        Ambiente.EseguiConDialogo(Sub() n.btnGruppoRicerca.PerformClick(), Scegli("Descrizione", gruppo))
        Premi(n.btnSalva)
        ' The standard's id is read by its code and group, which confirms that the group pick was
        ' saved.
        Dim idNor = CLng(Ambiente.Valore("SELECT id_sys FROM normative WHERE Codice=@p0 AND Id_Ngr=@p1", codice, idGrp))

        n = Apri(Of frmTabNormative)(Elenco(Function(m) m.btnNormative, "NOR"), "Codice", codice)
        ' Reopened from the list, the standard shows one control, from its group.
        Assert.Equal(1, Ambiente.Esegui(Function() Vista(n, "devGridListaControlli").DataRowCount))
        ' the controls grid menu: Aggiungi and Elimina act on the standard's controls
        Ambiente.EseguiConDialogo(Sub() n.barControlliAggiungi.PerformClick(), Scegli("Descrizione", controllo))
        Assert.Equal(idCon, CLng(Ambiente.Valore("SELECT id_con FROM normative_controlli WHERE id_nor=@p0", idNor)))
        ' a cancelled group search keeps the stored list, not the group's template
        Ambiente.EseguiConDialogo(Sub() n.btnGruppoRicerca.PerformClick(), Sub(d) DirectCast(d, frmSceltaDati).btnAnnulla.PerformClick())
        Assert.Single(Righe(n, "devGridListaControlli", "id_con", idCon))
        Assert.Equal(0L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM autorizzazioni_collaudatori WHERE id_nor=@p0", idNor)))
        ' Elimina removes the focused control; the count of the standard's controls goes to 0.
        Premi(n.barControlliElimina)
        Assert.Equal(0L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM normative_controlli WHERE id_nor=@p0", idNor)))
        ' pressed twice, Porta Sopra and Porta Sotto move on with the row instead of swapping the pair back
        Dim primo = Inserisci("INSERT INTO normative_controlli (id_nor, id_con, posizione) VALUES (@p0, @p1, 0)", idNor, idCon)
        Inserisci("INSERT INTO normative_controlli (id_nor, id_con, posizione) VALUES (@p0, @p1, 1)", idNor, idCon)
        ' inCima reloads the grid, focuses the given row, presses the button twice and returns the
        ' id of the top row.
        Dim inCima = Function(pulsante As DevExpress.XtraBars.BarItem, riga As Integer)
                         Return Ambiente.Esegui(Function()
                                                    Dim v = Vista(n, "devGridListaControlli")
                                                    n.CompilaGridListaControlli()
                                                    v.FocusedRowHandle = riga
                                                    pulsante.PerformClick()
                                                    pulsante.PerformClick()
                                                    Return CLng(v.GetRowCellValue(0, "id_sys"))
                                                End Function)
                     End Function
        ' Starting from row 1, the first Porta Sopra brings the second row to the top. A second
        ' press that toggled the pair back would put primo on top again.
        Assert.NotEqual(primo, inCima(n.barControlliPortaSopra, 1))
        ' Starting from row 0, primo goes down. A second press that sent it back up would make the
        ' top row primo again.
        Assert.NotEqual(primo, inCima(n.barControlliPortaSotto, 0))

        Ambiente.EseguiConDialogo(Sub() n.barAttestatiAggiungi.PerformClick(), Scegli("Ragione", cliente))
        Ambiente.EseguiConDialogo(Sub() n.barCollaudatoriAdd.PerformClick(), Scegli("Nome", collaudatore))
        ' Adding a client certificate and an inspector each write exactly one row for this
        ' standard.
        Assert.Equal(1L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM normative_attestati WHERE id_nor=@p0 AND id_cli=@p1", idNor, idCli)))
        Assert.Equal(1L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM autorizzazioni_collaudatori WHERE id_nor=@p0 AND id_usr=@p1", idNor, idCol)))
        ' a double-click on the inspectors opens no control of the controls list
        Ambiente.UltimiMessaggi()
        ' OnDoubleClick is protected, so it is called through reflection on the DataGridView
        ' inside devGridCollaudatori. This raises the grid's DoubleClick handlers without a mouse.
        ' No message may appear.
        Ambiente.Esegui(Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                .Invoke(n.Controls.Find("devGridCollaudatori", True)(0).Controls.OfType(Of DataGridView).First, {EventArgs.Empty}))
        Assert.Equal("", Ambiente.UltimiMessaggi())
        ' Nuovo clears the ticked material consumption too
        Assert.False(Ambiente.Esegui(Function()
                                         ' The box is ticked first, so the check shows that Nuovo
                                         ' clears it.
                                         n.chekPrevistoConsumoMateriale.Checked = True
                                         n.btnNuovo.PerformClick()
                                         Return n.chekPrevistoConsumoMateriale.Checked
                                     End Function))
    End Sub


    ''' <summary>An acceptance whose current step is a standard done outside by the supplier,
    ''' with one control, and a next step; typed in with SQL. Returns the acceptance and step ids.</summary>
    Private Shared Function LavorazioneEsterna(idFor As Long) As Long()
        Dim idCli = Inserisci("INSERT INTO clienti (Ragione) VALUES (@p0)", Ambiente.Unico("CLI"))
        Dim idPar = Inserisci("INSERT INTO partnumber (Codice, Descrizione) VALUES (@p0, 'Flangia')", Ambiente.Unico("PN"))
        ' Lavorazione_Esterna 1 and Id_For make this a step done outside by the given supplier.
        Dim idNor = Inserisci("INSERT INTO normative (Codice, Descrizione, Lavorazione_Esterna, Id_For) VALUES (@p0, 'Anodizzazione', 1, @p1)", Ambiente.Unico("NOR"), idFor)
        ' The control's Val1 of '12' is what the receipt later copies into
        ' lavorazione_controlli.valore1.
        Dim idCon = Inserisci("INSERT INTO controlli_normativa (Descrizione, Tipo_Controllo, Val1) VALUES ('Spessore', 'T', '12')")
        Inserisci("INSERT INTO normative_controlli (id_nor, id_con) VALUES (@p0, @p1)", idNor, idCon)
        ' The year is the current one, and the number is 90000 plus a random value from 0 to 9998.
        ' The acceptance has a quantity of 10 and state 'L'.
        Dim idAcc = Inserisci("INSERT INTO accettazioni (Anno, Numero, id_cli, id_par, quantita, iniziato, stato, riferimento_ciclo) " &
                              "VALUES (YEAR(CURDATE()), 90000 + FLOOR(RAND() * 9999), @p0, @p1, 10, 'S', 'L', 'RC')", idCli, idPar)
        ' The first step is the current one, at position 1 with state 'C', and it is the one to
        ' ship and receive.
        Dim idLav = Inserisci("INSERT INTO lavorazioni (id_acc, id_nor, posizione, stato) VALUES (@p0, @p1, 1, 'C')", idAcc, idNor)
        ' The second step has id_nor 0 and state 'L'; the receipt must move it on.
        Inserisci("INSERT INTO lavorazioni (id_acc, id_nor, posizione, stato) VALUES (@p0, 0, 2, 'L')", idAcc)
        ' Element 0 is the acceptance id and element 1 is the external step's id.
        Return {idAcc, idLav}
    End Function

    <Fact>
    Public Sub SpedizioneContoTerzi_DdtDellaLavorazioneEsternaEStampe()
        Ambiente.Avvia()
        Dim ragione = Ambiente.Unico("FOR")
        Dim idFor = Fornitore(ragione)
        Dim lav = LavorazioneEsterna(idFor)
        Dim causale = Ambiente.Unico("SPE")
        Inserisci("INSERT INTO causali_spedizioni (Descrizione) VALUES (@p0)", causale)
        Dim vettore = Ambiente.Unico("VET")
        Inserisci("INSERT INTO vettori (Nome) VALUES (@p0)", vettore)

        Dim s = Nuovo(Of frmFornitoriSpedizioni)(Function(m) m.btnSpedizioniCT, "SCT")
        Ambiente.UltimiMessaggi()
        Premi(s.btnSalva)
        ' A save with nothing filled in is refused, naming Fornitore.
        Assert.Contains("'Fornitore' è vuoto", Ambiente.UltimiMessaggi())
        Ambiente.EseguiConDialogo(Sub() s.btnFornitoreRicerca.PerformClick(), Scegli("Ragione", ragione))
        Ambiente.EseguiConDialogo(Sub() s.btnSpedizioneRicerca.PerformClick(), Scegli("Descrizione", causale))
        Ambiente.EseguiConDialogo(Sub() s.btnVettoreRicerca.PerformClick(), Scegli("Nome", vettore))
        ' The row to ship is picked by the step's id_sys, lav(1).
        Ambiente.EseguiConDialogo(Sub() s.barAggiungiRiga.PerformClick(), Scegli("id_sys", lav(1)))
        ' Ambiente.Risposta is set to No to answer the questions asked during the save. The
        ' Finally puts Yes back so that later tests get the default answer.
        Ambiente.Risposta = DialogResult.No
        Try
            Ambiente.Esegui(Sub()
                                s.txtColli.Text = "2"
                                s.txtAspettoBeni.Text = "Casse"
                                ' Six of the acceptance's 10 pieces are to be shipped; the column
                                ' is named "Qnt. da spedire".
                                Vista(s, "devGrid").SetRowCellValue(0, "Qnt. da spedire", 6)
                                s.btnSalva.PerformClick()
                            End Sub)
        Finally
            Ambiente.Risposta = DialogResult.Yes
        End Try
        Dim idBol = CLng(Ambiente.Esegui(Function() s.txtId_sys.Text))
        ' The document is stored in bolle with Tipo 'X' and the supplier chosen above.
        Assert.Equal(idFor, CLng(Ambiente.Valore("SELECT Id_for FROM bolle WHERE id_sys=@p0 AND Tipo='X'", idBol)))
        ' The shipped quantity is found through the document, the step and the acceptance ids.
        Assert.Equal(6L, CLng(Ambiente.Valore("SELECT qnt_spedita FROM bolle_item WHERE id_bol=@p0 AND id_lav=@p1 AND id_acc=@p2", idBol, lav(1), lav(0))))
        ' opened again from the list and saved as it is: the quantity stays
        s = Apri(Of frmFornitoriSpedizioni)(Elenco(Function(m) m.btnSpedizioniCT, "SCT"), "id_sys", idBol)
        Ambiente.Risposta = DialogResult.No
        Try
            Premi(s.btnSalva)
        Finally
            Ambiente.Risposta = DialogResult.Yes
        End Try
        Assert.Equal(6L, CLng(Ambiente.Valore("SELECT qnt_spedita FROM bolle_item WHERE id_bol=@p0 AND id_lav=@p1", idBol, lav(1))))
        Stampa(Sub() s.btnStampaDDT.PerformClick(), "repFornitoriDDT.repx")
        Stampa(Sub() s.btnStampaOrdineAcquisto.PerformClick(), "repFornitoriOrdine.repx")
    End Sub

    <Fact>
    Public Sub RicezioneContoTerzi_ChiudeLaFaseScriveIControlliEdElimina()
        Ambiente.Avvia()
        Dim ragione = Ambiente.Unico("FOR")
        Dim idFor = Fornitore(ragione)
        Dim lav = LavorazioneEsterna(idFor)
        ' A DDT of type 'X' for the supplier is written directly, with number 1 and today's date.
        Dim idBol = Inserisci("INSERT INTO bolle (Anno, Numero, Data, Tipo, Id_for) VALUES (YEAR(CURDATE()), 1, CURDATE(), 'X', @p0)", idFor)
        ' Its one row ships 6 pieces of the external step, and the receipt picks it by this row's
        ' id.
        Dim idItem = Inserisci("INSERT INTO bolle_item (id_bol, id_acc, id_lav, qnt_spedita) VALUES (@p0, @p1, @p2, 6)", idBol, lav(0), lav(1))

        Dim r = Nuovo(Of frmFornitoriRicezioni)(Function(m) m.btnRicezioniCT, "RCT")
        Ambiente.UltimiMessaggi()
        Premi(r.btnSalva)
        ' A save with nothing filled in is refused, naming DDT.
        Assert.Contains("'DDT' è vuoto", Ambiente.UltimiMessaggi())
        Ambiente.EseguiConDialogo(Sub() r.btnFornitoreRicerca.PerformClick(), Scegli("Ragione", ragione))
        Ambiente.EseguiConDialogo(Sub() r.barAggiungiRiga.PerformClick(), Scegli("id_sys", idItem))
        Ambiente.Esegui(Sub()
                            ' The DDT number is built from the row id, and the date is today in
                            ' the short date format.
                            r.txtDDT.Text = "D" & idItem
                            r.txtDataDDT.Text = Today.ToString("d")
                            r.btnSalva.PerformClick()
                        End Sub)
        Dim idRic = CLng(Ambiente.Esegui(Function() r.txtId_sys.Text))
        Assert.Equal(6L, CLng(Ambiente.Valore("SELECT qnt_ricevuta FROM ricezione_ct WHERE id_sys=@p0 AND id_lav=@p1", idRic, lav(1))))
        ' Receiving the 6 shipped pieces closes the step (state 'F') with qnt_lavorata 6.
        Assert.Equal("F 6", Ambiente.Valore("SELECT CONCAT(stato, ' ', qnt_lavorata) FROM lavorazioni WHERE id_sys=@p0", lav(1)))
        ' The next step, at position 2, goes from 'L' to 'C'.
        Assert.Equal("C", Ambiente.Valore("SELECT stato FROM lavorazioni WHERE id_acc=@p0 AND posizione=2", lav(0)))
        Assert.Equal(6L, CLng(Ambiente.Valore("SELECT qnt_ricevuta FROM bolle_item WHERE id_sys=@p0", idItem)))
        ' The step's control is written with valore1 taken from the control's Val1, '12'.
        Assert.Equal("12", Ambiente.Valore("SELECT valore1 FROM lavorazione_controlli WHERE id_lav=@p0", lav(1)))

        Premi(r.btnElimina)
        ' After Elimina the receipt row is kept with flag 'D', not deleted.
        Assert.Equal("D", Ambiente.Valore("SELECT flag FROM ricezione_ct WHERE id_sys=@p0", idRic))
        ' The form is cleared after the deletion, so txtId_sys is empty.
        Assert.Equal("", Ambiente.Esegui(Function() r.txtId_sys.Text))
    End Sub


    <Fact>
    Public Sub Sottoscorta_KitNonScadutiSottoIlPuntoDiRiordinoEAccettazioniAttive()
        Ambiente.Avvia()
        ' lots of each paint (kits, expired?, active?) with reorder point 10
        Dim lotti = {({5, 0, 1}, {0, 0, 0}), ({8, 0, 1}, {4, 1, 1}), ({12, 0, 1}, {3, 1, 0}), ({0, 0, 0}, {0, 0, 0})}
        ' These are the expected KitTot, KitScaduto, KitNonScaduti, SottoScorta and
        ' nAccettazioniAttive per paint. Paint 2 holds 8 + 4 = 12 kits, with the expired 4 left
        ' out: 8 < 10 gives SI. Paint 3 holds 12 kits and an inactive lot of 3 that counts
        ' nowhere: 12 ≥ 10 gives NO.
        Dim attese = {"5 0 5 SI 0", "12 4 8 SI 0", "12 0 12 NO 0", "0 0 0 SI 1"}
        Dim prodotti As New List(Of String)
        For Each coppia In lotti
            Dim prodotto = Ambiente.Unico("VER")
            prodotti.Add(prodotto)
            Dim idMag = Inserisci("INSERT INTO magazzino_tipo (Prodotto, PuntoRiordino) VALUES (@p0, 10)", prodotto)
            For Each l In {coppia.Item1, coppia.Item2}.Where(Function(x) x(0) > 0)
                ' An expired lot gets a date of yesterday, the others 30 days ahead. An active lot
                ' gets flag 'A', an inactive one 'D'.
                Inserisci("INSERT INTO magazzino_provenienza (id_mag, Kit, scadenza_base_new, flag) VALUES (@p0, @p1, @p2, @p3)",
                          idMag, l(0), Today.AddDays(If(l(1) = 1, -1, 30)), If(l(2) = 1, "A", "D"))
            Next
            ' Only the paint whose first lot has 0 kits, the fourth, is given an active
            ' acceptance. That acceptance is linked through a lavorazioni row carrying the paint's
            ' id, and it yields nAccettazioniAttive 1.
            If coppia.Item1(0) = 0 Then
                Dim idAcc = Inserisci("INSERT INTO accettazioni (stato, flag) VALUES ('L', 'A')")
                Inserisci("INSERT INTO lavorazioni (id_acc, id_mag) VALUES (@p0, @p1)", idAcc, idMag)
            End If
        Next
        Dim lista = Elenco(Function(m) m.btnTabellaVernici, "MAG")
        ' The list is reloaded in full, so all four paints are among its rows.
        TutteLeRighe(lista)
        For i = 0 To 3
            Dim r = Righe(lista, "devGrid", "Prodotto", prodotti(i)).Single
            ' The five columns are joined in the order of the expected strings, so each paint is
            ' checked with one assertion.
            Assert.Equal(attese(i), String.Join(" ", {"KitTot", "KitScaduto", "KitNonScaduti", "SottoScorta", "nAccettazioniAttive"}.Select(Function(c) r(c).ToString)))
        Next
    End Sub

End Class
