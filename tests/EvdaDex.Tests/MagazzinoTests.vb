Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>J17-J24, J26-J31: suppliers, supplier orders, subcontract DDT and receipts, paints and
''' lots, the under-stock paint report by e-mail, standards groups, standards, materials, stock
''' documents, movements, inventory, instruments; then the stock and under-stock rules.</summary>
Public Class MagazzinoTests

#Region "Aiuti"

    ''' <summary>The view of a grid of the form, by the grid's control name.</summary>
    Private Shared Function Vista(f As Form, griglia As String) As GridView
        Return CType(CType(f.Controls.Find(griglia, True)(0), DevExpress.XtraGrid.GridControl).MainView, GridView)
    End Function

    ''' <summary>Answers frmSceltaDati: the rows whose column holds one of the values are focused
    ''' (and checked in checkbox mode), then Seleziona.</summary>
    Private Shared Function Scegli(colonna As String, ParamArray valori() As Object) As Action(Of Form)
        Return Sub(f)
                   Dim v = Vista(f, "devGrid")
                   For h = 0 To v.RowCount - 1
                       If valori.Any(Function(x) v.GetRowCellValue(h, colonna).ToString = x.ToString) Then
                           v.FocusedRowHandle = h
                           v.SelectRow(h)
                       End If
                   Next
                   DirectCast(f, frmSceltaDati).btnSeleziona.PerformClick()
               End Sub
    End Function

    ''' <summary>The last tab holding a form of type T.</summary>
    Private Shared Function Ultima(Of T As Form)(Optional condizione As Func(Of T, Boolean) = Nothing) As T
        Dim forme As List(Of Form) = Ambiente.Esegui(Function() Ambiente.MDI.TabbedView.Documents.Select(Function(d) d.Form).ToList)
        Return forme.OfType(Of T).LastOrDefault(Function(x) condizione Is Nothing OrElse condizione(x))
    End Function

    ''' <summary>A list opened from its ribbon button.</summary>
    Private Shared Function Elenco(pulsante As Func(Of frmMDI, DevExpress.XtraBars.BarItem), tipo As String) As frmAnaRicercaDati
        Ambiente.Esegui(Sub() pulsante(Ambiente.MDI).PerformClick())
        Return Ultima(Of frmAnaRicercaDati)(Function(x) x.m_TipoRicerca = tipo)
    End Function

    ''' <summary>A new record form from the Nuovo button of the list of that ribbon button.</summary>
    Private Shared Function Nuovo(Of T As Form)(pulsante As Func(Of frmMDI, DevExpress.XtraBars.BarItem), tipo As String) As T
        Premi(Elenco(pulsante, tipo).btnNuovo)
        Return Ultima(Of T)()
    End Function

    Private Shared Sub Premi(pulsante As DevExpress.XtraBars.BarItem)
        Ambiente.Esegui(Sub() pulsante.PerformClick())
    End Sub

    ''' <summary>Opens the record of the list row whose column holds the value (Modifica).</summary>
    Private Shared Function Apri(Of T As Form)(lista As frmAnaRicercaDati, colonna As String, valore As Object) As T
        Modifica(lista, colonna, valore)
        Return Ultima(Of T)()
    End Function

    Private Shared Sub Modifica(lista As frmAnaRicercaDati, colonna As String, valore As Object)
        Ambiente.Esegui(Sub()
                            lista.btnAggiorna.PerformClick()
                            Dim v = Vista(lista, "devGrid")
                            For h = 0 To v.RowCount - 1
                                If v.GetRowCellValue(h, colonna).ToString = valore.ToString Then v.FocusedRowHandle = h
                            Next
                            lista.btnModifica.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>The rows of a list grid whose column holds the value.</summary>
    Private Shared Function Righe(f As Form, griglia As String, colonna As String, valore As Object) As DataRow()
        Return Ambiente.Esegui(Function()
                                   Dim v = Vista(f, griglia)
                                   Return Enumerable.Range(0, v.DataRowCount).Select(Function(h) v.GetDataRow(h)) _
                                       .Where(Function(r) r(colonna).ToString = valore.ToString).ToArray
                               End Function)
    End Function

    ''' <summary>A print button reaches its report routine: the preview tab opens, or (layout not
    ''' shipped) the routine stops at LoadLayout naming the layout.</summary>
    Private Shared Sub Stampa(azione As Action, layout As String)
        Dim schede = Ambiente.Esegui(Function() Ambiente.MDI.TabbedView.Documents.Count)
        Try
            Ambiente.Esegui(azione)
            Assert.True(Ultima(Of frmReportViewer)() IsNot Nothing AndAlso Ambiente.Esegui(Function() Ambiente.MDI.TabbedView.Documents.Count) > schede, "nessuna anteprima")
        Catch ex As Reflection.TargetInvocationException
            Assert.Contains(layout, ex.InnerException.Message)
        End Try
    End Sub

    ''' <summary>A row typed in with SQL where another area's form would make it; returns its id.</summary>
    Private Shared Function Inserisci(sql As String, ParamArray p() As Object) As Long
        Return CLng(Ambiente.Valore(sql & "; SELECT LAST_INSERT_ID()", p))
    End Function

    Private Shared Function Fornitore(ragione As String) As Long
        Return Inserisci("INSERT INTO fornitori (Ragione, PIva) VALUES (@p0, '01234567890')", ragione)
    End Function

    Private Shared Function Materiale(codice As String) As Long
        Return Inserisci("INSERT INTO materiali (Codice, Descrizione, PrezzoA, PrezzoV) VALUES (@p0, @p0, 2, 3)", codice)
    End Function

#End Region

    <Fact>
    Public Sub J17_Fornitore_SalvatoDalNuovoDellElencoEControllaPartitaIva()
        Ambiente.Avvia()
        Dim ragione = Ambiente.Unico("FOR")
        Dim f = Nuovo(Of frmFornitoriAnagrafica)(Function(m) m.btnFornitoriAnagrafica, "FOR")
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub()
                            f.txtRagioneSociale.Text = ragione
                            f.btnSalva.PerformClick()
                        End Sub)
        Assert.Contains("Partita IVA", Ambiente.UltimiMessaggi())
        Ambiente.Esegui(Sub()
                            f.txtPartitaIva.Text = "01234567890"
                            f.txtCitta.Text = "Torino"
                            f.btnSalva.PerformClick()
                        End Sub)
        Assert.Equal("Torino", Ambiente.Valore("SELECT località FROM fornitori WHERE Ragione=@p0 AND PIva='01234567890' AND Flag='A'", ragione))
    End Sub

    <Fact>
    Public Sub J18_OrdineFornitore_RigheDuplicaStampaECaricoMagazzino()
        Ambiente.Avvia()
        Dim ragione = Ambiente.Unico("FOR")
        Dim idFor = Fornitore(ragione)
        Dim pagamento = Ambiente.Unico("PAG")
        Inserisci("INSERT INTO tipo_pagamento (Descrizione) VALUES (@p0)", pagamento)
        Dim codice = Ambiente.Unico("MAT")
        Dim idMat = Materiale(codice)
        Dim f = Nuovo(Of frmFornitoriOrdini)(Function(m) m.btnOrdineFornitore, "GOF")
        Ambiente.UltimiMessaggi()
        Ambiente.Esegui(Sub() f.btnSalva.PerformClick())
        Assert.Contains("Fornitore", Ambiente.UltimiMessaggi())

        Ambiente.EseguiConDialogo(Sub() f.btnFornitoreRicerca.PerformClick(), Scegli("Ragione", ragione))
        Ambiente.EseguiConDialogo(Sub() f.btnPagamentoRicerca.PerformClick(), Scegli("Descrizione", pagamento))
        Ambiente.Esegui(Sub()
                            f.txtDataConsegna.Text = Today.AddDays(7).ToString("d")
                            f.btnSalva.PerformClick()
                        End Sub)
        Dim idOrd = CLng(Ambiente.Esegui(Function() f.txtId_sys.Text))
        Assert.Equal(idFor, CLng(Ambiente.Valore("SELECT Id_for FROM ordini_fornitori WHERE id_sys=@p0", idOrd)))

        Ambiente.EseguiConDialogo(Sub() f.barMaterialiElenco.PerformClick(), Scegli("Codice", codice))
        Ambiente.EseguiConDialogo(Sub() f.barAddRigaDescrittiva.PerformClick(),
                                  Sub(d)
                                      DirectCast(d, frmFornitoriOrdiniAddRow).txtNote.Text = "Trasporto"
                                      DirectCast(d, frmFornitoriOrdiniAddRow).btnAggiungiRiga.PerformClick()
                                  End Sub)
        Ambiente.Esegui(Sub() Vista(f, "devGridMateriali").SetRowCellValue(0, "Quantita", 4))
        Assert.Equal(2L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM ordini_fornitori_materiali WHERE id_ord=@p0", idOrd)))
        Assert.Equal(4D, CDec(Ambiente.Valore("SELECT Quantita FROM ordini_fornitori_materiali WHERE id_ord=@p0 AND id_mat=@p1", idOrd, idMat)))
        Stampa(Sub() f.btnStampa.PerformClick(), "repFornitoriOrdine2.repx")

        Ambiente.Esegui(Sub() f.btnCreaCaricoMagazzino.PerformClick())
        Dim carico = Ultima(Of frmMagazzinoCaricoScarico)()
        Assert.Equal(idFor.ToString, Ambiente.Esegui(Function() carico.txtDestinatario.Tag.ToString))
        Assert.Equal(codice, Ambiente.Esegui(Function() Vista(carico, "devGridMateriali").GetRowCellValue(0, "Codice").ToString))

        Ambiente.Esegui(Sub()
                            f.btnDuplica.PerformClick()
                            f.btnSalva.PerformClick()
                        End Sub)
        Assert.Equal(2L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM ordini_fornitori WHERE Id_for=@p0", idFor)))
    End Sub

End Class
