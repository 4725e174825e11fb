Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>The search lists (frmAnaRicercaDati), the table editors,
''' the lookup dialog (frmSceltaDati), user authorisations and the Opzioni jobs.</summary>
Public Class TabelleTests

    ''' <summary>
    ''' xUnit builds a new instance of this class for each Fact, so every test starts with the MDI
    ''' tabs closed and ActiveMdiChild can only be a tab that the test itself opens.
    ''' </summary>
    Public Sub New()
        Ambiente.ChiudiSchede()
    End Sub

    ''' <summary>A click on the ribbon button of that name (on the UI thread).</summary>
    Private Shared Sub Clic(pulsante As String)
        ' Every group of every ribbon page is searched, whichever page is showing. First throws
        ' when no link has that name, so a renamed button fails the test here and not at a later
        ' cast.
        Ambiente.MDI.rcMDI.Pages.SelectMany(Function(p) p.Groups).SelectMany(Function(g) g.ItemLinks).First(Function(b) b.Name = pulsante).PerformClick()
    End Sub

    ''' <summary>Clic; returns the tab it opened (or brought forward), reloaded with Aggiorna.</summary>
    Private Shared Function Apri(pulsante As String) As Form
        ' ActiveMdiChild is read straight after the click, so this relies on the click opening the
        ' tab, or bringing it forward, before PerformClick returns. Only search lists get an
        ' Aggiorna; any other form comes back as the click left it.
        Return Ambiente.Esegui(Function()
                                   Clic(pulsante)
                                   Dim f = Ambiente.MDI.ActiveMdiChild
                                   If TypeOf f Is frmAnaRicercaDati Then DirectCast(f, frmAnaRicercaDati).btnAggiorna.PerformClick()
                                   Return f
                               End Function)
    End Function

    ''' <summary>The first grid of a form.</summary>
    Private Shared Function Vista(c As Control) As GridView
        ' The search is depth-first through nested containers in Controls order, so the first
        ' GridControl reached wins. Its MainView must be a GridView or the DirectCast throws. The
        ' result is Nothing only when no grid exists at any depth.
        For Each x As Control In c.Controls
            If TypeOf x Is GridControl Then Return DirectCast(DirectCast(x, GridControl).MainView, GridView)
            Dim v = Vista(x)
            If v IsNot Nothing Then Return v
        Next
        Return Nothing
    End Function

    ''' <summary>Focuses the row whose column holds the value; False when the grid has none.</summary>
    Private Shared Function Fuoco(f As Control, colonna As String, valore As Object) As Boolean
        ' The form must contain a grid, since v is used without a Nothing check. Both sides go
        ' through Convert.ToString, so an integer 22 in the cell matches a "22" argument and a
        ' DBNull cell matches an empty string. The scan runs over handles 0 to RowCount-1, so the
        ' first matching row from the top is the one focused.
        Dim v = Vista(f)
        For h = 0 To v.RowCount - 1
            If Convert.ToString(v.GetRowCellValue(h, colonna)) = Convert.ToString(valore) Then
                v.FocusedRowHandle = h
                Return True
            End If
        Next
        Return False
    End Function

    Private Shared Function InLista(sg As Form, colonna As String, valore As Object) As Boolean
        ' Fuoco runs on the UI thread here, and as a side effect it moves the grid's focus to the
        ' row it finds.
        Return Ambiente.Esegui(Function() Fuoco(sg, colonna, valore))
    End Function

    ''' <summary>Nuovo (or Modifica on the row with that value) of a list, the editor handed to d.</summary>
    Private Shared Sub Editor(sg As frmAnaRicercaDati, d As Action(Of Form), Optional colonna As String = Nothing, Optional valore As Object = Nothing)
        ' The first delegate opens the editor, by Nuovo or by Modifica on the focused row. The
        ' second one receives the editor that the click shows. When the value is not in the list,
        ' the Assert fails inside the UI action before any editor opens.
        Ambiente.EseguiConDialogo(Sub()
                                      If colonna Is Nothing Then
                                          sg.btnNuovo.PerformClick()
                                      Else
                                          Assert.True(Fuoco(sg, colonna, valore), valore & " non in lista")
                                          sg.btnModifica.PerformClick()
                                      End If
                                  End Sub, Sub(f)
                                               ' Activated has to run before d, because some
                                               ' editors fill their fields only there. Without it a
                                               ' Modifica test would read blank fields, as letto in
                                               ' the user test would.
                                               Attiva(f)
                                               d(f)
                                           End Sub)
    End Sub

    ''' <summary>What a window manager does when the dialog comes up: the form's Activated, where
    ''' several editors load the record (Xvfb runs none, so Mono raises no Activated).</summary>
    Private Shared Sub Attiva(f As Form)
        ' Form.OnActivated is protected, so reflection calls it on the instance. The base
        ' implementation raises the Activated event, which the editors' handlers need.
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
    End Sub

    ''' <summary>The lines of the open report tab of that name, which is then closed (Nothing when none is open).</summary>
    Private Shared Function Report(nome As String) As String
        ' A missing tab makes Scheda give Nothing, and DirectCast passes Nothing through. The
        ' lines are read from mReport after Close, so the report object has to outlive its tab.
        Dim r = DirectCast(Ambiente.Scheda(nome), frmReportViewer)
        If r Is Nothing Then Return Nothing
        Return Ambiente.Esegui(Function()
                                   r.Close()
                                   Return String.Join(vbLf, r.mReport.GetLines)
                               End Function)
    End Function

    ''' <summary>In frmSceltaDati: picks the row whose column holds the value (Seleziona).</summary>
    Private Shared Sub Scegli(f As Form, colonna As String, valore As Object)
        ' When the value is missing, the dialog is closed without a pick. The caller's fields then
        ' stay as they were and the following assertion fails on data, rather than leaving a modal
        ' dialog open.
        If Fuoco(f, colonna, valore) Then DirectCast(f, frmSceltaDati).btnSeleziona.PerformClick() Else f.Close()
    End Sub

    <Fact>
    Public Sub Utenti_NuovoSalvaModificaElimina()
        ' The one value serves as both name and login. Every later query and list lookup finds the
        ' record by this value.
        Dim user = Ambiente.Unico("U")
        Dim sg = DirectCast(Apri("btnTabUtenti"), frmAnaRicercaDati)
        Dim messaggio = ""
        ' The first Salva runs with only the name and user filled, and the warning it raises is
        ' captured for the password check. The second Salva completes the record. Its
        ' SelectedIndex values of 1 are what give Profilo U and controllo_qualita 1 in the
        ' assertion below.
        Editor(sg, Sub(f)
                       Dim u = DirectCast(f, frmTabUtenti)
                       u.txtNome.Text = user : u.txtUser.Text = user
                       u.btnSalva.PerformClick()
                       messaggio = Ambiente.UltimiMessaggi()
                       u.txtPassword.Text = "pw" : u.cmbProfilo.SelectedIndex = 1 : u.cmbControlloQualita.SelectedIndex = 1
                       u.btnSalva.PerformClick()
                   End Sub)
        Assert.Contains("password", messaggio)
        ' CONCAT gives NULL when any one column is NULL, so a match also proves that all four
        ' columns were written. Flag A marks the new record as active.
        Assert.Equal("pw|U|1|A", Ambiente.Valore("SELECT CONCAT(Password,'|',Profilo,'|',controllo_qualita,'|',Flag) FROM utenti WHERE User=@p0", user))
        Assert.True(InLista(sg, "User", user))

        Dim letto = ""
        ' The name read through Modifica shows that the editor loaded the saved record, which
        ' depends on Attiva. Elimina does not close this editor, so the test closes it.
        Editor(sg, Sub(f)
                       Dim u = DirectCast(f, frmTabUtenti)
                       letto = u.txtNome.Text
                       u.btnElimina.PerformClick()
                       u.Close()
                   End Sub, "User", user)
        Assert.Equal(user, letto)
        ' Deleting a user only sets Flag to D, and the assertion below shows that the list leaves
        ' out rows flagged D.
        Assert.Equal("D", Ambiente.Valore("SELECT Flag FROM utenti WHERE User=@p0", user))
        Assert.False(InLista(sg, "User", user))
    End Sub

    <Fact>
    Public Sub Collaudatori_SalvaTimbroEAutorizzazioni()
        Dim nome = Ambiente.Unico("C")
        ' Codice and Descrizione both get the unique name, so the lookup dialog can find this
        ' normativa by its Codice. The returned id is then compared with what the editor added.
        Dim idNor = Ambiente.Valore("INSERT INTO normative (Codice, Descrizione) VALUES (@p0, @p0); SELECT LAST_INSERT_ID()", nome)
        Dim sg = DirectCast(Apri("btnTabCollaudatori"), frmAnaRicercaDati)
        Dim messaggio = ""
        Editor(sg, Sub(f)
                       Dim c = DirectCast(f, frmTabCollaudatori)
                       ' An empty Salva has to warn about Nome before the real fields are filled
                       ' in.
                       c.btnSalva.PerformClick()
                       messaggio = Ambiente.UltimiMessaggi()
                       c.txtNome.Text = nome : c.txtMatricola.Text = "M1" : c.txtTimbro.Text = "/timbri/" & nome & ".png" : c.txtBadge.Text = "B1"
                       c.btnSalva.PerformClick()
                   End Sub)
        Assert.Contains("Nome", messaggio)
        Dim aggiunta = ""
        ' Collaudatori are stored as rows of utenti with Profilo C. The editor sets that profile
        ' itself, since the test never types it.
        Assert.Equal("C|M1|B1|/timbri/" & nome & ".png", Ambiente.Valore("SELECT CONCAT(Profilo,'|',Matricola,'|',Badge,'|',Timbro) FROM utenti WHERE Nome=@p0", nome))

        Editor(sg, Sub(f)
                       Dim c = DirectCast(f, frmTabCollaudatori)
                       ' Ambiente.Dialogo handles the lookup dialog nested inside this editor:
                       ' btnAddNormativa opens it, and Scegli picks the normativa by Codice.
                       Ambiente.Dialogo = Sub(s) Scegli(s, "Codice", nome)
                       c.btnAddNormativa.PerformClick()
                       ' The editor's first grid is the authorisations grid. After the add, row 0
                       ' holds the new authorisation, so its id_nor can be compared with idNor.
                       ' The row is selected so that btnDeleteNormativa acts on it.
                       aggiunta = Convert.ToString(Vista(c).GetRowCellValue(0, "id_nor"))
                       Vista(c).SelectRow(0)
                       c.btnDeleteNormativa.PerformClick()
                       c.btnElimina.PerformClick()
                       c.Close()
                   End Sub, "Nome", nome)
        Dim idUsr = Ambiente.Valore("SELECT id_sys FROM utenti WHERE Nome=@p0", nome)
        Assert.Equal(idNor.ToString, aggiunta)
        ' Valore has to give Nothing when no row matches. Here that proves the authorisation row
        ' was removed and not only hidden.
        Assert.Null(Ambiente.Valore("SELECT id_nor FROM autorizzazioni_collaudatori WHERE id_usr=@p0", idUsr))
        Assert.Equal("D", Ambiente.Valore("SELECT Flag FROM utenti WHERE id_sys=@p0", idUsr))
        Assert.False(InLista(sg, "Nome", nome))
    End Sub

    <Fact>
    Public Sub Comuni_SalvaEEliminaDefinitivamente()
        Dim comune = Ambiente.Unico("COM")
        Dim sg = DirectCast(Apri("btnTabComuni"), frmAnaRicercaDati)
        Editor(sg, Sub(f)
                       Dim c = DirectCast(f, frmTabComuni)
                       c.txtComune.Text = comune : c.txtProvincia.Text = "BO" : c.txtCap.Text = "40100" : c.txtIstat.Text = "037006"
                       c.btnSalva.PerformClick()
                   End Sub)
        Assert.Equal("BO|40100|037006", Ambiente.Valore("SELECT CONCAT(Provincia,'|',Cap,'|',Istat) FROM tab_comuni WHERE Comune=@p0", comune))
        Editor(sg, Sub(f)
                       Dim c = DirectCast(f, frmTabComuni)
                       c.txtCap.Text = "40121"
                       c.btnSalva.PerformClick()
                   End Sub, "Comune", comune)
        Assert.Equal("40121", Ambiente.Valore("SELECT Cap FROM tab_comuni WHERE Comune=@p0", comune))
        ' Unlike the other tables, a comune is removed outright on Elimina: the row is gone, so
        ' its id_sys comes back as Nothing instead of a flag.
        Editor(sg, Sub(f)
                       DirectCast(f, frmTabComuni).btnElimina.PerformClick()
                       f.Close()
                   End Sub, "Comune", comune)
        Assert.Null(Ambiente.Valore("SELECT id_sys FROM tab_comuni WHERE Comune=@p0", comune))
        Assert.False(InLista(sg, "Comune", comune))
    End Sub

    <Fact>
    Public Sub Iva_SalvaConProgressivoStampaEElimina()
        Dim descr = Ambiente.Unico("IVA")
        Dim sg = DirectCast(Apri("btnTabIva"), frmAnaRicercaDati)
        Editor(sg, Sub(f)
                       Dim i = DirectCast(f, frmTabIva)
                       i.txtDescrizione.Text = descr : i.txtAliquota.Text = "22"
                       i.btnSalva.PerformClick()
                   End Sub)
        Assert.Equal(22, Ambiente.Valore("SELECT Aliquota FROM codice_iva WHERE Descrizione=@p0", descr))
        ' Codice is never typed. The non-empty value shows that the editor filled in a progressive
        ' code when it saved.
        Assert.NotEqual("", Ambiente.Valore("SELECT Codice FROM codice_iva WHERE Descrizione=@p0", descr))

        ' Stampa of the editor: the Iva report tab with the new code
        Report("Report Iva")
        ' The earlier Report call closes any Iva report tab that was already open, so the Report
        ' after this click can only read the tab that this Stampa opened.
        Editor(sg, Sub(f)
                       DirectCast(f, frmTabIva).btnStampa.PerformClick()
                       f.Close()
                   End Sub, "Descrizione", descr)
        Assert.Contains(descr, Report("Report Iva"))

        Editor(sg, Sub(f)
                       DirectCast(f, frmTabIva).btnElimina.PerformClick()
                       f.Close()
                   End Sub, "Descrizione", descr)
        Assert.Equal("D", Ambiente.Valore("SELECT Flag FROM codice_iva WHERE Descrizione=@p0", descr))
        Assert.False(InLista(sg, "Descrizione", descr))
    End Sub

    <Fact>
    Public Sub Pagamenti_SalvaEDisattiva()
        Dim descr = Ambiente.Unico("TPA")
        Dim sg = DirectCast(Apri("btnTabPagamenti"), frmAnaRicercaDati)
        Editor(sg, Sub(f)
                       Dim p = DirectCast(f, frmTabTipoPagamento)
                       p.txtDescrizione.Text = descr : p.txtNumeroRate.Text = "3" : p.rbnFineMese.Checked = True
                       p.btnSalva.PerformClick()
                   End Sub)
        ' Three instalments with the end-of-month option give Rate 3, Scadenza_Data_Fattura 0 and
        ' Scadenza_Fine_Mese 1, so the two due-date flags act as alternatives.
        Assert.Equal("3|0|1", Ambiente.Valore("SELECT CONCAT(Rate,'|',Scadenza_Data_Fattura,'|',Scadenza_Fine_Mese) FROM tipo_pagamento WHERE Descrizione=@p0", descr))
        Editor(sg, Sub(f)
                       DirectCast(f, frmTabTipoPagamento).btnElimina.PerformClick()
                       f.Close()
                   End Sub, "Descrizione", descr)
        Assert.Equal("D", Ambiente.Valore("SELECT Flag FROM tipo_pagamento WHERE Descrizione=@p0", descr))
        Assert.False(InLista(sg, "Descrizione", descr))
    End Sub

    <Fact>
    Public Sub Vettori_ComuneDallaSceltaDatiESalva()
        Dim nome = Ambiente.Unico("VET")
        Dim comune = Ambiente.Unico("COM")
        ' The comune goes in directly with provincia MO and cap 41100. The lookup must copy all
        ' three into the carrier, and the assertion checks them together.
        Ambiente.Valore("INSERT INTO tab_comuni (Comune, Provincia, Cap) VALUES (@p0, 'MO', '41100')", comune)
        Dim sg = DirectCast(Apri("btnTabVettori"), frmAnaRicercaDati)
        Editor(sg, Sub(f)
                       Dim v = DirectCast(f, frmTabVettori)
                       v.txtNome.Text = nome
                       Ambiente.Dialogo = Sub(s) Scegli(s, "Comune", comune)
                       v.btnRicercaCitta.PerformClick()
                       v.btnSalva.PerformClick()
                   End Sub)
        ' The località column name holds an accented letter, so it needs backquotes in MySQL.
        Assert.Equal(comune & "|MO|41100", Ambiente.Valore("SELECT CONCAT(`località`,'|',Provincia,'|',Cap) FROM vettori WHERE Nome=@p0", nome))
        Editor(sg, Sub(f)
                       DirectCast(f, frmTabVettori).btnElimina.PerformClick()
                       f.Close()
                   End Sub, "Nome", nome)
        Assert.Equal("D", Ambiente.Valore("SELECT Flag FROM vettori WHERE Nome=@p0", nome))
        Assert.False(InLista(sg, "Nome", nome))
    End Sub

    <Fact>
    Public Sub TabelleCodiceDescrizione_OgniPulsanteSalvaEElimina()
        ' Each pair is a ribbon button and the table its list edits. Two buttons share
        ' categorie_partnumber, and two share materiali_documenti_causali, where the Tipo column
        ' tells the two lists apart.
        Dim tabelle = {
            ("btnTabSpedizioni", "causali_spedizioni"), ("btnTabOfferta", "condizioni_offerta"), ("btnTabClientiPrincipali", "clienti_principali"),
            ("btnTabDicitureOfferte", "diciture_offerte"), ("btnTabDicitureFatture", "diciture"), ("btnTabProgrammi", "programmi"),
            ("btnTabTipoReso", "tipo_reso"), ("btnTabTipoParti", "tipo_parti"), ("btnTabUnitaMisura", "unita_misura"),
            ("btnTipoDoc", "partnumber_documenti_tipologia"), ("btnTabCausaliRitLav", "causali_ritardo"), ("btnTabCatPartnumber", "categorie_partnumber"),
            ("btnCategoriePartNumber", "categorie_partnumber"), ("btnTabCatMateriali", "materiali_categorie"), ("btnTabCausaliCarMag", "materiali_documenti_causali"),
            ("btnTabCausaliScaMag", "materiali_documenti_causali"), ("btnTabDepositiMag", "materiali_depositi"), ("btnTabRepartiLavorazione", "reparti_lavorazione")}
        ' Failures are collected rather than asserted, so one run reports every broken table and
        ' not just the first. titoli maps each list heading to the table that was first seen under
        ' it.
        Dim errori As New List(Of String), titoli As New Dictionary(Of String, String)
        For Each t In tabelle
            Dim descr = Ambiente.Unico("D")
            Dim sg = DirectCast(Apri(t.Item1), frmAnaRicercaDati)
            Dim messaggio = ""
            Editor(sg, Sub(f)
                           Dim d = DirectCast(f, frmTabDati)
                           d.btnSalva.PerformClick()
                           messaggio = Ambiente.UltimiMessaggi()
                           d.txtDescrizione.Text = descr
                           d.btnSalva.PerformClick()
                       End Sub)
            ' The loading and unloading causali lists (CCA_MAG and CSC_MAG) store Tipo C or S. For
            ' every other table the query selects an empty literal, so the expected row is just
            ' "A|".
            Dim tipo = If(sg.m_TipoRicerca = "CCA_MAG", "C", If(sg.m_TipoRicerca = "CSC_MAG", "S", ""))
            Dim riga = Ambiente.Valore("SELECT CONCAT(Flag, '|', " & If(tipo = "", "''", "Tipo") & ") FROM " & t.Item2 & " WHERE Descrizione=@p0", descr)
            ' each table's list has its own heading
            If titoli.ContainsKey(sg.lblTitle.Text) AndAlso titoli(sg.lblTitle.Text) <> t.Item2 Then errori.Add(t.Item1 & ": intitolata come " & titoli(sg.lblTitle.Text))
            ' Two buttons on the same table may share a heading, as the two categorie_partnumber
            ' buttons do. The same heading on two different tables is reported as an error.
            titoli(sg.lblTitle.Text) = t.Item2
            ' The first, empty Salva must warn about the descrizione. An empty capture means no
            ' warning was shown.
            If Not messaggio.Contains("descrizione") Then errori.Add(t.Item1 & ": nessun avviso (" & messaggio & ")")
            If Convert.ToString(riga) <> "A|" & tipo Then errori.Add(t.Item1 & ": salvato " & Convert.ToString(riga))
            If Not InLista(sg, "Descrizione", descr) Then errori.Add(t.Item1 & ": non in lista")
            ' Whether a table deletes rows or flags them, the description must leave the list once
            ' Elimina has run.
            Editor(sg, Sub(f)
                           DirectCast(f, frmTabDati).btnElimina.PerformClick()
                           f.Close()
                       End Sub, "Descrizione", descr)
            If InLista(sg, "Descrizione", descr) Then errori.Add(t.Item1 & ": ancora in lista dopo Elimina")
        Next
        ' Assert.True gets the joined error lines as its message, so a failure shows one line per
        ' failing button.
        Assert.True(errori.Count = 0, String.Join(vbLf, errori))
    End Sub

    <Fact>
    Public Sub ListaRicerca_StampaEdEsporta()
        ' the lists without a report of their own (those are in ReportTests): the grid as PDF in temp\ and as .xls where the user saves it; Tutti reloads without LIMIT
        Dim descr = Ambiente.Unico("PRG")
        ' The row is inserted directly so that the list has a known description to find in both
        ' the export and the printout.
        Ambiente.Valore("INSERT INTO programmi (Descrizione) VALUES (@p0)", descr)
        Dim sg = DirectCast(Apri("btnTabProgrammi"), frmAnaRicercaDati)
        Ambiente.Esegui(Sub() sg.btnTutti.PerformClick())
        Assert.True(InLista(sg, "Descrizione", descr))
        ' The label text is read on the UI thread, like every other control access here.
        Assert.StartsWith("N° Record: ", Ambiente.Esegui(Function() sg.lblRecordCount.Text))
        Ambiente.Esegui(Sub() sg.btnTutti.PerformClick())

        ' The unique description in the file name keeps the .xls from colliding with files left by
        ' earlier runs, and its text is then searched for that same description.
        Dim xls = Path.Combine(Path.GetTempPath, descr & ".xls")
        Try
            ' A Win32Exception wrapped as the inner exception is ignored. Whether the run passes
            ' is then decided by the file check that follows.
            Ambiente.EseguiConDialogo(Sub() sg.btnEsporta.PerformClick(), Sub(d) SalvaCome(d, xls))
        Catch ex As Exception When TypeOf ex.InnerException Is ComponentModel.Win32Exception
        End Try
        Assert.Contains(descr, File.ReadAllText(xls))

        ' The PDFs already in the temp folder are listed first, so Except leaves only files this
        ' Stampa created. Single fails when there is no new file and when there are several.
        Dim prima = Directory.GetFiles(m_Local_Dir_Temp, "*.pdf")
        Try
            Ambiente.Esegui(Sub() sg.btnStampa.PerformClick())
        Catch ex As Exception When TypeOf ex.InnerException Is ComponentModel.Win32Exception
        End Try
        Dim pdf = Directory.GetFiles(m_Local_Dir_Temp, "*.pdf").Except(prima).Single
        ' Code page 1252 maps each byte to one character, so the description can be found in the
        ' PDF whenever it is written there as plain text.
        Assert.Contains(descr, File.ReadAllText(pdf, Text.Encoding.GetEncoding(1252)))
    End Sub

    ''' <summary>The save dialog: file name typed in, then Save.</summary>
    Private Shared Sub SalvaCome(d As Form, file As String)
        Dim tutti As New List(Of Control)
        ' The lambda calls itself through its own variable, which is declared before it is
        ' assigned, and collects every control at any depth.
        Dim raccogli As Action(Of Control) = Sub(c)
                                                 tutti.Add(c)
                                                 For Each x As Control In c.Controls : raccogli(x) : Next
                                             End Sub
        raccogli(d)
        ' The file name box is taken to be the first editable combo box of the dialog. The Save
        ' button is matched on its caption with the & mnemonic removed, which ties this to English
        ' captions.
        tutti.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        tutti.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
    End Sub

    <Fact>
    Public Sub SceltaDati_RestituisceLaRigaAlClienteEOgniCodiceSiApre()
        Dim comune = Ambiente.Unico("COM")
        Dim iva = Ambiente.Unico("IVA")
        Ambiente.Valore("INSERT INTO tab_comuni (Comune, Provincia, Cap) VALUES (@p0, 'PR', '43100')", comune)
        Dim idIva = Ambiente.Valore("INSERT INTO codice_iva (Codice, Descrizione, Aliquota) VALUES (@p0, @p0, 10); SELECT LAST_INSERT_ID()", iva)
        Dim sg = DirectCast(Apri("btnClienteRicerca"), frmAnaRicercaDati)
        ' Nuovo on the client search list opens the client form as a tab, not a dialog, so the
        ' form is taken from ActiveMdiChild.
        Dim cliente = Ambiente.Esegui(Function()
                                          sg.btnNuovo.PerformClick()
                                          Return DirectCast(Ambiente.MDI.ActiveMdiChild, frmClientiAnagrafica)
                                      End Function)
        Ambiente.EseguiConDialogo(Sub() cliente.btnRicercaCitta.PerformClick(), Sub(s) Scegli(s, "Comune", comune))
        Ambiente.EseguiConDialogo(Sub() cliente.btnIvaRicerca.PerformClick(), Sub(s) Scegli(s, "Descrizione", iva))
        ' The IVA lookup fills two controls: the id goes in the code field's Tag and the
        ' description in its own text box. So the expected line joins idIva and then iva after the
        ' three comune fields.
        Assert.Equal(comune & "|PR|43100|" & idIva & "|" & iva, Ambiente.Esegui(Function() String.Join("|", cliente.txtCitta.Text, cliente.txtProvincia.Text, cliente.txtCap.Text, cliente.txtIvaCodice.Tag, cliente.txtIvaDescrizione.Text)))
        Ambiente.Esegui(Sub() cliente.Close())

        ' every frmSceltaDati code: the query runs on this schema and the dialog opens
        Dim errori As New List(Of String)
        For Each codice In {"CLI", "FOR", "COM", "IVA", "TPA", "DFA", "CPN", "CLP", "UDM", "TPT", "PRG", "GNO", "CNO", "NOR", "INO", "COL", "ACC", "ACC2",
                            "PNU", "PNO", "PNL", "PAR_LIS", "RFO", "COF", "DOF", "SPE", "VET", "MAG", "DDT_FAT", "PAR_FAT", "PAR_SPE", "PAR_RIC", "CMA", "MAT", "CCA_MAG", "CSC_MAG", "SDE"}
            ' aperto is set only inside the dialog handler. It stays False when ShowDialog returns
            ' without the dialog ever being handed over.
            Dim aperto = False
            Try
                Ambiente.EseguiConDialogo(Sub()
                                              ' Each code picks a different query in
                                              ' frmSceltaDati. The dialog is disposed after it
                                              ' closes because ShowDialog does not dispose it.
                                              Dim s As New frmSceltaDati With {.m_TipoRicerca = codice, .m_FilterSearch = "1", .m_FilterSearchPlus = "1"}
                                              s.ShowDialog()
                                              s.Dispose()
                                          End Sub, Sub(s)
                                                       aperto = True
                                                       s.Close()
                                                   End Sub)
                If Not aperto Then errori.Add(codice & ": non aperto")
            Catch ex As Exception
                ' Where there is an inner exception, its message is recorded, since it carries the
                ' query or schema error.
                errori.Add(codice & ": " & If(ex.InnerException, ex).Message)
            End Try
        Next
        Assert.True(errori.Count = 0, String.Join(vbLf, errori))
    End Sub

    <Fact>
    Public Sub AutorizzazioniUtenti_SalvaIModuliEGetAutorizzazioneLiApplica()
        Dim user = Ambiente.Unico("U")
        ' The user is inserted directly with profile U, and id is its new id_sys.
        Dim id = CLng(Ambiente.Valore("INSERT INTO utenti (User, Password, Nome, Profilo) VALUES (@p0, 'pw', @p0, 'U'); SELECT LAST_INSERT_ID()", user))
        Dim f = DirectCast(Apri("btnAutorizzazioniUtenti"), frmTabUtentiModuli)
        Ambiente.Esegui(Sub()
                            ' The user is set as a string id, and the module grid then shows that
                            ' user's checks, which are ticked in the ID column for D00 and M24.
                            f.cmbUtenti.EditValue = id.ToString
                            Dim v = Vista(f)
                            For Each m In {"D00", "M24"}
                                Fuoco(f, "ID", m)
                                v.SetRowCellValue(v.FocusedRowHandle, "Check", True)
                            Next
                            f.btnSalva.PerformClick()
                        End Sub)
        ' GROUP_CONCAT with ORDER BY makes the result "D00,M24" whatever order the rows were saved
        ' in.
        Assert.Equal("D00,M24", Ambiente.Valore("SELECT GROUP_CONCAT(modulo ORDER BY modulo) FROM utenti_moduli WHERE id_usr=@p0", id))
        ' Pending messages are cleared, so the empty-string checks below only see messages raised
        ' by GetAutorizzazioneUtente.
        Ambiente.UltimiMessaggi()

        Try
            Ambiente.Esegui(Sub()
                                ' GetAutorizzazioneUtente reads the logged-in user from these
                                ' globals, so the new user is logged in on the UI thread. The
                                ' Finally block puts back id 1 and Ambiente.Utente, even after a
                                ' failed assert.
                                m_Login_Id = id
                                m_Login_User = user
                            End Sub)
            Assert.True(Ambiente.Esegui(Function() GetAutorizzazioneUtente("M24")))
            Assert.True(Ambiente.Esegui(Function() GetAutorizzazioneUtente("D00")))
            Assert.Equal("", Ambiente.UltimiMessaggi())
            ' M25 was never ticked, so the check returns False and shows the
            ' insufficient-authorisation message.
            Assert.False(Ambiente.Esegui(Function() GetAutorizzazioneUtente("M25")))
            Assert.Contains("autorizzazioni insufficienti", Ambiente.UltimiMessaggi())
        Finally
            Ambiente.Esegui(Sub()
                                m_Login_Id = 1
                                m_Login_User = Ambiente.Utente
                            End Sub)
        End Try
        ' Back as user 1, the same M25 check passes without any message.
        Assert.True(Ambiente.Esegui(Function() GetAutorizzazioneUtente("M25")))
        Assert.Equal("", Ambiente.UltimiMessaggi())
    End Sub

    <Fact>
    Public Sub OpzioniInvioReport_SalvaLaRigaCheEmailSendLegge()
        ' The six columns are joined with CHAR(1) so that the split comes back as one array
        ' element per column, even when a value contains a pipe. The Finally block feeds this
        ' array as @p0 to @p5.
        Dim prima = Ambiente.Valore("SELECT CONCAT_WS(CHAR(1), tipologia_invio, smtp_server, smtp_port, smtp_user, smtp_password, email_invio) FROM tab_opzioni_invio_report WHERE id_sys=1").ToString.Split(ChrW(1))
        ' The .invalid top-level domain never resolves, so the saved server cannot reach a real
        ' mail host.
        Dim server = Ambiente.Unico("smtp") & ".invalid"
        Try
            Ambiente.EseguiConDialogo(Sub() Clic("btnOptionInvioReport"), Sub(f)
                                                                               Dim o = DirectCast(f, frmTabOpzioniInvioReport)
                                                                               ' Index 1 of the send-type combo is stored as S in
                                                                               ' tipologia_invio.
                                                                               o.cmbInvio.SelectedIndex = 1
                                                                               o.txtServerSmtp.Text = server : o.txtPortSmtp.Text = "2525"
                                                                               o.txtSmtpUserName.Text = "report@example.org" : o.txtSmtpPassword.Text = "pw"
                                                                               o.txtEmail.Text = "a@example.org;b@example.org"
                                                                               o.btnSalva.PerformClick()
                                                                           End Sub)
            Assert.Equal("S|" & server & "|2525|report@example.org|pw|a@example.org;b@example.org", Ambiente.Valore("SELECT CONCAT_WS('|', tipologia_invio, smtp_server, smtp_port, smtp_user, smtp_password, email_invio) FROM tab_opzioni_invio_report WHERE id_sys=1"))
            Dim letto = ""
            ' The options form is opened a second time to show that it loads the row it just
            ' saved.
            Ambiente.EseguiConDialogo(Sub() Clic("btnOptionInvioReport"), Sub(f)
                                                                               letto = DirectCast(f, frmTabOpzioniInvioReport).txtServerSmtp.Text
                                                                               f.Close()
                                                                           End Sub)
            Assert.Equal(server, letto)
        Finally
            Ambiente.Valore("UPDATE tab_opzioni_invio_report SET tipologia_invio=@p0, smtp_server=@p1, smtp_port=@p2, smtp_user=@p3, smtp_password=@p4, email_invio=@p5 WHERE id_sys=1", prima)
        End Try
    End Sub

    <Fact>
    Public Sub SincSigleNormative_RiscriveLeSigleDellAccettazione()
        Dim cod = Ambiente.Unico("N")
        Dim idCli = Ambiente.Valore("INSERT INTO clienti (Ragione) VALUES (@p0); SELECT LAST_INSERT_ID()", cod)
        Dim idPar = Ambiente.Valore("INSERT INTO partnumber (Codice) VALUES (@p0); SELECT LAST_INSERT_ID()", cod)
        Dim idAcc = Ambiente.Valore("INSERT INTO accettazioni (Anno, Numero, id_cli, id_par) VALUES (2024, 1, @p0, @p1); SELECT LAST_INSERT_ID()", idCli, idPar)
        ' Two normative with sigle codA and codB are linked to the acceptance. Their steps are in
        ' state F at position 1 and state L at position 2.
        For Each n In {("A", "F", 1), ("B", "L", 2)}
            Dim idNor = Ambiente.Valore("INSERT INTO normative (Codice, Sigla) VALUES (@p0, @p1); SELECT LAST_INSERT_ID()", cod, cod & n.Item1)
            Ambiente.Valore("INSERT INTO lavorazioni (id_acc, id_nor, stato, posizione) VALUES (@p0, @p1, @p2, @p3)", idAcc, idNor, n.Item2, n.Item3)
        Next
        Try
            Ambiente.Esegui(Sub() Clic("btnSincSigleNormative"))
            ' The full list holds both sigle in position order, each followed by "-". The residue
            ' keeps only the step in state L. For a cod of N7 the expected text is
            ' "N7A-N7B-|N7B-".
            Assert.Equal(cod & "A-" & cod & "B-|" & cod & "B-", Ambiente.Valore("SELECT CONCAT(sigle_nor_acc, '|', sigle_nor_acc_residue) FROM accettazioni WHERE id_sys=@p0", idAcc))
            Assert.Contains("successo", Ambiente.UltimiMessaggi())
        Finally
            ' the bare acceptance goes again: other lists read every acceptance and its steps
            Ambiente.Valore("DELETE FROM lavorazioni WHERE id_acc=@p0; DELETE FROM accettazioni WHERE id_sys=@p0", idAcc)
        End Try
    End Sub

    <Fact>
    Public Sub DuplicaListini_CopiaIlListinoDelCliente180Al30PerCento()
        ' INSERT IGNORE leaves customer 180 as it is when it already exists, so repeated runs do
        ' not fail on the key.
        Ambiente.Valore("INSERT IGNORE INTO clienti (id_sys, Ragione) VALUES (180, 'Dranerix')")
        Dim idPar = Ambiente.Valore("INSERT INTO partnumber (Codice) VALUES (@p0); SELECT LAST_INSERT_ID()", Ambiente.Unico("PN"))
        Dim idPac = Ambiente.Valore("INSERT INTO partnumber_clienti (id_par, id_cli, listino) VALUES (@p0, 180, 12.35); SELECT LAST_INSERT_ID()", idPar)
        Dim idNor = Ambiente.Valore("INSERT INTO normative (Codice) VALUES (@p0); SELECT LAST_INSERT_ID()", Ambiente.Unico("NOR"))
        Ambiente.Valore("INSERT INTO partnumber_normative (id_pac, id_nor, posizione, id_mag) VALUES (@p0, @p1, 2, 3)", idPac, idNor)
        ' The highest id before the click marks the boundary: any partnumber_clienti row above it
        ' was made by this run's duplication.
        Dim ultimo = Ambiente.Valore("SELECT MAX(id_sys) FROM partnumber_clienti")
        Try
            ' the designer hides the button (Visibility Never): shown for the click, hidden again
            Ambiente.Esegui(Sub()
                                Ambiente.MDI.btnDuplicaListini.Visibility = BarItemVisibility.Always
                                Clic("btnDuplicaListini")
                                Ambiente.MDI.btnDuplicaListini.Visibility = BarItemVisibility.Never
                            End Sub)
            ' The copy keeps the partnumber and customer and is dated today. Its listino is 12.35
            ' raised by 30 percent, which is 16.055, kept as 16.05.
            Dim copia = Ambiente.Valore("SELECT id_sys FROM partnumber_clienti WHERE id_par=@p0 AND id_cli=180 AND id_sys>@p1 AND listino=16.05 AND data_listino=CURDATE()", idPar, ultimo)
            Assert.NotNull(copia)
            ' The normativa link of the original row, at position 2 with id_mag 3, must be
            ' repeated on the copy.
            Assert.Equal(idNor & "|2|3", Ambiente.Valore("SELECT CONCAT(id_nor, '|', posizione, '|', id_mag) FROM partnumber_normative WHERE id_pac=@p0", copia))
            Assert.Contains("successo", Ambiente.UltimiMessaggi())
        Finally
            ' each run copies every row of customer 180: the copies this run made go, so the rows do not double run after run
            Ambiente.Valore("DELETE partnumber_normative FROM partnumber_normative JOIN partnumber_clienti ON partnumber_normative.id_pac=partnumber_clienti.id_sys " &
                            "WHERE partnumber_clienti.id_cli=180 AND (partnumber_clienti.id_sys>@p0 OR partnumber_clienti.id_sys=@p1)", ultimo, idPac)
            ' The normative links are deleted first, through the join, while their
            ' partnumber_clienti rows still exist to match on. Then the copies and the original
            ' test row go.
            Ambiente.Valore("DELETE FROM partnumber_clienti WHERE id_cli=180 AND (id_sys>@p0 OR id_sys=@p1)", ultimo, idPac)
        End Try
    End Sub

End Class
