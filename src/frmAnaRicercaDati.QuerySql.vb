' Builds the SQL text for a search grid from the m_TipoRicerca code: one Select Case branch per
' code picks a SELECT statement and, for most codes, sets lblTitle.Text to the matching caption as
' a side effect. Most queries list only live rows, either excluding Flag 'D' or keeping only Flag
' 'A'. A few branches also read m_filter_vernice or today's date, so the same code can yield
' different text on different calls. An unrecognised code returns an empty string and leaves the
' caption as it was.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns

Partial Public Class frmAnaRicercaDati
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Main Form"

    ''' <summary>
    ''' Returns the query for the current m_TipoRicerca and updates lblTitle on the way. Callers
    ''' should treat an empty result as "no query for this code". Most branches return id_sys
    ''' (sometimes aliased) as the first column, but SAC and RLA do not.
    ''' </summary>
    Private Function getSQL() As String

        ' Stays empty when no Case matches, so an unknown code gives back String.Empty rather than
        ' a default query.
        Dim sql As String = String.Empty

        ' Upper-casing makes the match case-insensitive, so "cli" and "CLI" pick the same branch.
        ' m_TipoRicerca must be set before the call, because ToUpper is invoked on it directly.
        Select Case m_TipoRicerca.ToUpper()

            '******************************************
            '*** Tabelle Semplici da frmAnaAgg.vb *****
            '******************************************

            Case "CLI" 'Clienti
                ' Clients marked with Flag 'D' are hidden and the list is sorted by company name.
                ' The column set matches the FOR branch, so both lists share one layout.
                sql = "Select id_sys, Ragione, Località, Cap, Provincia, CFiscale, PIva " &
                    "FROM Clienti WHERE Flag<>'D' ORDER BY Ragione"
                lblTitle.Text = "Anagrafica Clienti"
            Case "FOR" 'Fornitori
                ' Same seven columns and ordering as the client list, read from Fornitori instead.
                sql = "SELECT id_sys, Ragione, Località, Cap, Provincia, CFiscale, PIva " &
                   "FROM Fornitori WHERE Flag<>'D' ORDER BY Ragione"
                lblTitle.Text = "Anagrafica Fornitori"
            Case "COM" 'Comuni
                ' Tab_Comuni is the only simple table here read without a Flag filter, so every
                ' municipality row is listed.
                sql = "SELECT Id_sys, Comune, Provincia, Cap, Istat " &
                    "FROM Tab_Comuni ORDER BY Comune"
                lblTitle.Text = "Anagrafica Comuni"
            Case "IVA" 'Codici Iva
                ' The VAT list is ordered by Descrizione, not Codice, so codes may appear out of
                ' numeric order.
                sql = "SELECT Id_sys, Codice, Descrizione, Aliquota, Bolli, Imponibile " &
                    "FROM codice_iva WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Iva"
            Case "TPA" 'Tipi Pagamento
                ' Rate and the two expense columns come straight from tipo_pagamento without any
                ' calculation.
                sql = "SELECT Id_sys, Descrizione, Rate, Spese_Incasso, Spese_Trasporto " &
                   "FROM tipo_pagamento WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Pagamenti"
            Case "SPE" 'Causali di Spedizione
                ' From here to CPN each branch returns just Id_sys and Descrizione, differing only
                ' in table, caption and ordering.
                sql = "SELECT Id_sys, Descrizione FROM causali_spedizioni WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Causali Spedizioni"
            Case "COF" 'Condizione di Offerta
                sql = "SELECT Id_sys, Descrizione FROM condizioni_offerta WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Condizioni Offerte"
            Case "CLP" 'Clienti Principali
                sql = "SELECT Id_sys, Descrizione FROM clienti_principali WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Clienti Principali"
            Case "DOF" 'Diciture Offerte
                sql = "SELECT Id_sys, Descrizione FROM diciture_offerte WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Diciture Offerte"
            Case "DFA" 'Diciture Fatture
                sql = "SELECT Id_sys, Descrizione " &
                    " FROM diciture WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Diciture Fatture"
            Case "PRG" 'Programmi
                sql = "SELECT Id_sys, Descrizione FROM programmi WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Programmi"
            Case "TRE" 'Tipo Reso
                sql = "SELECT Id_sys, Descrizione FROM tipo_reso WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Tipo Reso"
            Case "TPT" 'Tipi Parti
                sql = "SELECT Id_sys, Descrizione FROM tipo_parti WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Tipo Parti"
            Case "UDM" 'Unita di Misura
                ' No ORDER BY here, so the row order is whatever the database returns.
                sql = "SELECT Id_sys, Descrizione FROM unita_misura WHERE Flag<>'D'"
                lblTitle.Text = "Tabella Unità di Misura"
            Case "TDC" 'Tipologia Documenti Cliente
                ' Also has no ORDER BY, unlike the neighbouring two-column lists.
                sql = "SELECT Id_sys, Descrizione FROM partnumber_documenti_tipologia WHERE Flag<>'D'"
                lblTitle.Text = "Tabella Tipologia Documenti"
            Case "CRL" 'Causali Ritardi di Lavorazione
                ' Causali_ritardo rows are listed alphabetically, excluding Flag 'D'.
                sql = "SELECT Id_sys, Descrizione FROM causali_ritardo WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Causali Ritardi di Lavorazione"
            Case "CPN" 'Categoria PartNumber
                sql = "SELECT Id_sys, Descrizione FROM categorie_partnumber WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Categoria Part Number"
            Case "VET" 'Vettori
                ' località is renamed to Città, so the grid header reads Città while the table
                ' keeps its own column name.
                sql = "SELECT Id_sys, Nome, Indirizzo, località AS Città, Cap, Provincia, Telefono, Fax, Email " &
                    "FROM vettori WHERE Flag<>'D' ORDER BY Nome"
                lblTitle.Text = "Tabella Vettori"

            '******************************************
            '*** Tabelle Complesse da frmAnaAgg *******
            '******************************************

            Case "MAG" 'Tipi Magazzino
                ' Each kit sum counts only provenance rows with flag 'A' for this paint.
                ' KitScaduto counts kits where any one of the base, catalyst or component expiry
                ' dates is before today. KitNonScaduti is KitTot minus KitScaduto. SottoScorta is
                ' 'SI' when that difference is below PuntoRiordino. For example, 12 kits with 4
                ' expired leave 8; with PuntoRiordino 10 it shows 'SI'. A sum with no rows counts 0,
                ' so 5 kits none expired with PuntoRiordino 10 also show 'SI'.
                sql = "SELECT Id_sys, Prodotto, Specifica, Descrizione, color, id_base, id_catalyst, id_thinner1, id_thinner2, LTMesi AS LtGgCal, PuntoRiordino, " &
                    " (SELECT IFNULL(SUM(magazzino_provenienza.Kit),0) FROM magazzino_provenienza " &
                    "WHERE Magtipo.id_sys = magazzino_provenienza.id_mag AND magazzino_provenienza.flag='A') AS KitTot, " &
                    " (SELECT IFNULL(SUM(magazzino_provenienza.Kit),0) FROM magazzino_provenienza " &
                    "WHERE Magtipo.id_sys = magazzino_provenienza.id_mag " &
                    "AND (magazzino_provenienza.scadenza_base_new < '" & Today.ToString("yyyy-MM-dd") & "' OR " &
                    " magazzino_provenienza.scadenza_cat_new < '" & Today.ToString("yyyy-MM-dd") & "' OR " &
                    " magazzino_provenienza.scadenza_comp_new < '" & Today.ToString("yyyy-MM-dd") & "') " &
                    "AND magazzino_provenienza.flag='A') AS KitScaduto, " &
                    " ((SELECT IFNULL(SUM(magazzino_provenienza.Kit),0) FROM magazzino_provenienza WHERE Magtipo.id_sys = magazzino_provenienza.id_mag AND magazzino_provenienza.flag='A') - " &
                    "(SELECT IFNULL(SUM(magazzino_provenienza.Kit),0) FROM magazzino_provenienza " &
                    "WHERE Magtipo.id_sys = magazzino_provenienza.id_mag " &
                    "AND (magazzino_provenienza.scadenza_base_new < '" & Today.ToString("yyyy-MM-dd") & "' OR " &
                    " magazzino_provenienza.scadenza_cat_new < '" & Today.ToString("yyyy-MM-dd") & "' OR " &
                    " magazzino_provenienza.scadenza_comp_new < '" & Today.ToString("yyyy-MM-dd") & "') " &
                    "AND magazzino_provenienza.flag='A')) AS KitNonScaduti, " &
                    " CASE " &
                    " WHEN ((SELECT IFNULL(SUM(magazzino_provenienza.Kit),0) FROM magazzino_provenienza " &
                    "WHERE Magtipo.id_sys = magazzino_provenienza.id_mag AND magazzino_provenienza.flag='A') - " &
                    "(SELECT IFNULL(SUM(magazzino_provenienza.Kit),0) FROM magazzino_provenienza " &
                    "WHERE Magtipo.id_sys = magazzino_provenienza.id_mag " &
                    "AND (magazzino_provenienza.scadenza_base_new < '" & Today.ToString("yyyy-MM-dd") & "' OR " &
                    " magazzino_provenienza.scadenza_cat_new < '" & Today.ToString("yyyy-MM-dd") & "' OR " &
                    " magazzino_provenienza.scadenza_comp_new < '" & Today.ToString("yyyy-MM-dd") & "') " &
                    "AND magazzino_provenienza.flag='A')) < PuntoRiordino THEN 'SI' " &
                    "ELSE 'NO' END AS SottoScorta, ConsumoMensile, 0 AS nAccettazioniAttive " &
                    "FROM magazzino_tipo AS Magtipo WHERE Flag <>'D'  ORDER BY Prodotto, Descrizione "
                ' The MAG query above is correlated on Magtipo.id_sys, so each kit total is
                ' computed per paint row. nAccettazioniAttive is returned as a constant 0 and is
                ' not calculated in the SQL.
                lblTitle.Text = "Magazzino Vernici"
            Case "UTE" 'Utenti
                ' controllo_qualita is aliased to ControlloQualita. The Password column is
                ' returned as stored in Utenti.
                sql = "SELECT Id_sys, Nome, User, Password, Profilo, controllo_qualita AS ControlloQualita" & _
                    " FROM Utenti WHERE Flag<>'D' ORDER BY Nome"
                lblTitle.Text = "Tabella Utenti"
            Case "COL" 'Collaudatori
                ' Reads the same Utenti table as UTE, restricted to Profilo 'C'. Every row here
                ' therefore also appears in the UTE list, but with Badge and Matricola in place of
                ' Profilo.
                sql = "SELECT Id_sys, Nome, User, Password, Badge, Matricola" & _
                    " FROM Utenti WHERE Flag<>'D' AND Profilo='C' ORDER BY Nome"
                lblTitle.Text = "Tabella Collaudatori"
            '******************************************
            '*** Tabelle base da frmOrd.vb  ***********
            '******************************************

            Case "GOC" 'Gestione Ordini Clienti
                ' The comma joins act as inner joins, giving one row per order and part-number
                ' line. An order with three part numbers appears three times, and an order with
                ' none does not appear. Nr pads Numero to five digits after the year, so Numero 42
                ' shows as year/00042. LPAD also cuts a longer number down to five characters.
                sql = "SELECT ordini.Id_sys, CONCAT(ordini.Anno, '/', LPAD(ordini.Numero, 5 ,'0')) AS Nr, ordini.Numero, ordini.Data, ordini.Id_Pag, " & _
                    "ordini_partnumber.Item, partnumber.Codice AS PN, ordini.Id_cli, clienti.Ragione, ordini.Riferimento, ordini.Data_Riferimento, " & _
                    "Ordini.Stato, ordini.Note " & _
                    "FROM ordini, ordini_partnumber, partnumber, clienti " & _
                    "WHERE  ordini.Id_sys=ordini_partnumber.id_ord " & _
                    "AND partnumber.Id_sys=ordini_partnumber.id_par AND  clienti.Id_sys=ordini.id_cli " & _
                    "AND ordini.flag<>'D' " & _
                    "ORDER BY ordini.anno DESC, ordini.numero DESC"
                lblTitle.Text = "Ordini Clienti"
            Case "GOF" 'Gestione Ordini Fornitori
                ' One row per material line of each supplier order. The LEFT JOIN keeps lines
                ' whose material is missing. Materiale shows the material code when id_mat is
                ' above 0 and the line's note otherwise, so a free-text line with id_mat 0 shows
                ' its note. If id_mat is above 0 but matches no material, Materiale comes out
                ' NULL.
                sql = "SELECT ordini_fornitori.Id_sys, CONCAT(ordini_fornitori.Anno, '/', LPAD(ordini_fornitori.Numero, 5 ,'0')) AS Nr, " & _
                    "ordini_fornitori.Numero, ordini_fornitori.Data,  ordini_fornitori.Id_Pag, " & _
                    "IF(ordini_fornitori_materiali.id_mat > 0, Materiali.Codice, ordini_fornitori_materiali.note) AS Materiale, " & _
                    "ordini_fornitori.Id_for, Fornitori.Ragione, ordini_fornitori.Note " & _
                    " FROM ordini_fornitori  INNER Join Fornitori on ordini_fornitori.id_for= Fornitori.id_sys " & _
                    " INNER Join ordini_fornitori_materiali on ordini_fornitori.id_sys = ordini_fornitori_materiali.id_ord " & _
                    " LEFT OUTER JOIN materiali on ordini_fornitori_materiali.id_mat=materiali.id_sys " & _
                    " WHERE ordini_fornitori.flag<>'D'" & _
                    " ORDER BY ordini_fornitori.anno DESC, ordini_fornitori.numero DESC"
                lblTitle.Text = "Ordini Fornitori"
            '******************************************
            '*** Tabelle base da frmCq.vb  ************
            '******************************************
            Case "PNU" 'PN Da frmCqPNU.vb
                ' Part numbers are sorted by Descrizione, not by Codice.
                sql = "SELECT Id_sys, Codice, Revisione, Descrizione, Lead_Time, Note FROM Partnumber WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Anagrafica Part Number"
            Case "GNO" 'Gruppo Normative da frmCqGnor.vb
                ' Only four columns are shown. Sigla and Revisione come straight from
                ' Normative_Gruppi.
                sql = "SELECT Id_sys, Descrizione, Sigla, Revisione FROM Normative_Gruppi WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Gruppi  Normative"
            Case "NOR" 'Normative da frmCqNor.vb
                ' Standards are ordered by Codice, while their groups above are ordered by
                ' Descrizione.
                sql = "SELECT Id_sys,  Codice, Sigla, Revisione, Limitazione, Descrizione" & _
                    " FROM Normative WHERE Flag<>'D' ORDER BY Codice"
                lblTitle.Text = "Normative"
            Case "CNO" 'Controlli Normative da frmCqCnor.vb
                ' id_grn is returned as a raw id with no join to the group table, so the grid
                ' shows the number, not the group name.
                sql = "SELECT Id_sys,  Codice, id_grn, Descrizione, Tipo_Controllo" & _
                    " FROM Controlli_Normativa WHERE Flag<>'D' ORDER BY Codice"
                lblTitle.Text = "Controlli Normative"
            '******************************************
            '*** Tabelle Offerte ***
            '******************************************


            Case "OFF" 'Offerte Clienti
                ' Starts from Offerte_Partnumber, so each offer line becomes a row and an offer
                ' with no lines is not listed. The LEFT JOIN on Partnumber keeps lines that
                ' describe a new part only. For those, PN and Descrizione are NULL and PN_New and
                ' Descrizione_New carry the text.
                sql = " SELECT Offerte.Id_sys, CONCAT(Offerte.Anno, '/', LPAD(Offerte.Numero, 5 ,'0')) AS Nr, Offerte.Numero, Offerte.Data, " & _
                    " Clienti.Ragione AS Cliente, Partnumber.Codice AS PN, " & _
                    " Partnumber.Descrizione, Offerte_Partnumber.codice_par_new AS PN_New, Offerte_Partnumber.desc_par_new AS Descrizione_New " & _
                    "FROM Offerte_Partnumber INNER JOIN Offerte ON Offerte_Partnumber.id_off = Offerte.Id_sys INNER JOIN Clienti ON Offerte.Id_cli = Clienti.Id_sys " & _
                    "LEFT OUTER JOIN Partnumber ON Offerte_Partnumber.id_par = Partnumber.Id_sys " & _
                    "WHERE (Offerte.Flag<>'D') ORDER BY Offerte.Anno DESC, Offerte.Numero DESC"
                lblTitle.Text = "Offerte Clienti"
            '******************************************
            '*** Tabelle Spedizioni ***
            '******************************************
            Case "SBO" 'Bolle Clienti

                ' All three lookups are comma joins, so a delivery note is listed only when its
                ' client, shipping reason and carrier all exist. Anno and Numero are returned
                ' separately, not combined as Nr.
                sql = "SELECT bolle.Id_sys, bolle.Anno, bolle.Numero, bolle.Data, clienti.Ragione, " & _
                " causali_spedizioni.descrizione AS Causale, vettori.nome AS Vettore, bolle.Aspetto, bolle.Colli " & _
                "FROM bolle, clienti, vettori, causali_spedizioni " & _
                "WHERE bolle.id_cli=clienti.Id_sys " & _
                "AND bolle.id_spe=causali_spedizioni.Id_sys " & _
                "AND bolle.id_vet=vettori.Id_sys " & _
                "AND bolle.flag<>'D' ORDER BY bolle.anno DESC, bolle.numero DESC"
                lblTitle.Text = "Spedizioni Clienti"

            ' Like SBO this reads bolle, but at item level and with the acceptance and part number
            ' for each shipped line.
            Case "SBC" 'Spedizioni Clienti CC

                ' One row per bolle_item. N_cco is the item's own numero_cc, and PN is reached
                ' through the acceptance each item ships (bolle_item.id_acc to
                ' accettazioni.id_par). A note with several items repeats its Nr on each row.
                sql = "SELECT bolle.Id_sys, CONCAT(bolle.Anno, '/', LPAD(bolle.Numero, 5 ,'0')) AS Nr, " & _
                    "bolle.Numero, " & _
                    "bolle_item.Numero_cc AS N_cco, " & _
                    "bolle.data AS Data_Spedizione, accettazioni.numero AS N_acc, " & _
                    "accettazioni.data_ricezione as Data_acc, " & _
                    "partnumber.Codice AS PN, " & _
                    "bolle_item.Qnt_spedita, " & _
                    "clienti.Ragione " & _
                    "FROM bolle, bolle_item, accettazioni, partnumber, clienti " & _
                    " WHERE bolle.Id_sys=bolle_item.id_bol AND accettazioni.Id_sys=bolle_item.id_acc AND partnumber.Id_sys=accettazioni.id_par AND bolle.id_cli=clienti.Id_sys AND bolle.flag<>'D' " & _
                    "ORDER BY bolle.anno DESC, bolle.numero DESC"
                lblTitle.Text = "Spedizioni Clienti CCO"
                '******************************************
                '*** Tabelle Accettazioni ***
                '******************************************

            Case "ACC" 'Accettazioni

                ' A m_filter_vernice of 0 means no paint filter. Any other value switches to the
                ' query limited to acceptances processed with that paint. Neither branch changes
                ' lblTitle.
                If m_filter_vernice = 0 Then
                    ' The two LEFT JOINs keep acceptances that have no linked order line, with
                    ' RiferimentoOrdine NULL. DataFine adds the part number's Lead_Time in days to
                    ' the receipt date, so a lead time of 15 puts it 15 days after receipt.
                    ' GruppoNormativa and Normativa are returned as blank placeholder columns, and
                    ' the Flag column is returned instead of being filtered on.
                    sql = "SELECT accettazioni.Id_sys, accettazioni.Anno, accettazioni.Numero, " & _
                        "accettazioni.data_ricezione AS Data, " & _
                        " clienti.Ragione AS Cliente, partnumber.codice as Partnumber, " & _
                        "ordini.riferimento AS RiferimentoOrdine, " & _
                        " accettazioni.Numero_DDT, accettazioni.Data_DDT, accettazioni.Quantita AS Qnt, accettazioni.Listino AS Prezzo, (accettazioni.Quantita *  accettazioni.Listino) AS Totale, " & _
                        "accettazioni.Riferimento_Ciclo, " & _
                        " accettazioni.Stato, accettazioni.sigle_nor_acc_residue AS SigleNormative, accettazioni.Reparto, " & _
                        "' ' AS GruppoNormativa, ' ' AS Normativa, accettazioni.Codice_Operatore,  " & _
                        "DATE_ADD(data_ricezione, INTERVAL partnumber.Lead_Time DAY) AS DataFine, " & _
                        " accettazioni.qnt_spedita AS QntSpedita, accettazioni.Flag " & _
                        "FROM accettazioni  INNER Join clienti on accettazioni.id_cli=clienti.Id_sys " & _
                        " INNER Join partnumber on accettazioni.id_par=partnumber.Id_sys " & _
                        " LEFT OUTER JOIN Ordini_partnumber on accettazioni.id_rif=Ordini_partnumber.Id_sys" & _
                        " LEFT OUTER JOIN ordini on Ordini_partnumber.id_ord=ordini.id_sys" & _
                        " WHERE accettazioni.data_ricezione >'01/01/2001'" & _
                        " ORDER BY accettazioni.anno DESC, accettazioni.numero DESC"
                Else
                    ' This branch keeps only Flag 'A' acceptances in stato 'L' that have a
                    ' lavorazioni row with id_mag equal to the filter. Because of the following
                    ' INNER JOIN on normative, only lavorazioni with a matching standard count. An
                    ' acceptance with two matching lavorazioni appears twice. RiferimentoOrdine
                    ' and SigleNormative are absent here, so the grid columns differ between the
                    ' branches.
                    sql = "SELECT accettazioni.Id_sys, " & _
                        "accettazioni.Anno, accettazioni.Numero, " & _
                        "accettazioni.data_ricezione As Data,  " & _
                        " clienti.Ragione As Cliente, partnumber.codice As Partnumber,  " & _
                        " accettazioni.Numero_DDT, accettazioni.Data_DDT, accettazioni.Quantita As Qnt, accettazioni.Listino As Prezzo, (accettazioni.Quantita *  accettazioni.Listino) As Totale, " & _
                        " accettazioni.Riferimento_Ciclo, " & _
                        " accettazioni.Stato, accettazioni.Reparto, " & _
                        "' ' AS GruppoNormativa, ' ' AS Normativa, accettazioni.Codice_Operatore," & _
                        "  DATE_ADD(data_ricezione, INTERVAL partnumber.Lead_Time DAY) As DataFine,  " & _
                        " accettazioni.qnt_spedita As QntSpedita, accettazioni.Flag " & _
                        " FROM accettazioni " & _
                        " INNER Join clienti on accettazioni.id_cli=clienti.Id_sys " & _
                        " INNER Join partnumber on accettazioni.id_par=partnumber.Id_sys " & _
                        " LEFT OUTER JOIN lavorazioni on accettazioni.id_sys= lavorazioni.id_acc " & _
                        " INNER Join normative on lavorazioni.id_nor= normative.id_sys " & _
                        " WHERE lavorazioni.id_mag ='" & m_filter_vernice & "' " & _
                        "AND accettazioni.flag ='A' AND accettazioni.stato='L'" & _
                        "ORDER BY accettazioni.anno DESC, accettazioni.numero DESC "
                End If

            '******************************************
            '*** Tabelle Lavorazioni ******************
            '******************************************
            Case "LAV" 'Lavorazioni
                ' Limited to acceptances of the current calendar year (Today.Year at call time)
                ' that are started ('S') and active ('A'). Rows are newest start date first, then
                ' by Numero. Codice is the client id, not a part-number code.
                sql = "SELECT accettazioni.id_sys, accettazioni.data_inizio AS Data, accettazioni.Numero, " & _
                " accettazioni.id_cli AS Codice, " & _
                " clienti.ragione AS Cliente, partnumber.Codice AS CodicePN, " & _
                "partnumber.Descrizione AS Partnumber, " & _
                " accettazioni.riferimento_ciclo AS Ciclo, accettazioni.Stato, accettazioni.Quantita FROM accettazioni, clienti, partnumber" & _
                " WHERE accettazioni.id_cli = clienti.id_sys AND accettazioni.id_par = partnumber.id_sys" & _
                " AND accettazioni.anno=" & Today.Year & _
                " AND accettazioni.iniziato='S' AND accettazioni.flag='A' ORDER BY accettazioni.data_inizio DESC, accettazioni.Numero"

                lblTitle.Text = "Lavorazioni Clienti"
            '******************************************
            '*** Tabelle Test Report ******************
            '******************************************
            Case "TRP" 'Test Report
                ' One row per test report, with no Flag filter on any table. Accettazione joins
                ' the acceptance number and receipt date with a slash. This branch does not set
                ' lblTitle, so the previous caption stays.
                sql = "SELECT test_report.Id_sys, test_report.Tipo AS TipoReport, test_report.Data, test_report.Numero, " & _
                    " CONCAT(accettazioni.numero, '/', accettazioni.data_ricezione) AS Accettazione, " & _
                    " clienti.Ragione AS Cliente, partnumber.codice as Partnumber, " & _
                    " accettazioni.Quantita, accettazioni.Riferimento_Ciclo, " & _
                    " accettazioni.Stato, accettazioni.Reparto, test_report.Operatore, test_report.Esito " & _
                    "FROM test_report, accettazioni, clienti, partnumber " & _
                    " WHERE test_report.id_acc=accettazioni.Id_sys AND accettazioni.id_cli=clienti.Id_sys AND accettazioni.id_par=partnumber.Id_sys ORDER BY accettazioni.anno DESC, accettazioni.numero DESC"
                '******************************************
                '*** Tabelle LDI ****** *******************
                '******************************************

            Case "LDI" 'Lavorazioni Divise
                ' Lists only split jobs not yet activated (attivata=0), newest first. Each row
                ' must reach a user, lavorazione, acceptance, client and standard through the
                ' comma joins, or it is left out.
                sql = "SELECT lavorazioni_divise.id_sys, lavorazioni_divise.id_lav, lavorazioni_divise.Data, utenti.nome AS Utente, " & _
                    " CONCAT(accettazioni.numero, '/', accettazioni.data_ricezione) AS Accettazione, " & _
                    "clienti.ragione AS Cliente, " & _
                    " normative.descrizione AS Normativa, lavorazioni_divise.quantita AS QntAttivare " & _
                    "FROM lavorazioni_divise, utenti, lavorazioni, accettazioni, clienti, normative " & _
                    "WHERE lavorazioni_divise.attivata=0 AND lavorazioni_divise.id_usr=utenti.id_sys AND lavorazioni_divise.id_lav=lavorazioni.id_sys " & _
                    "AND lavorazioni.id_acc=accettazioni.id_sys " & _
                    "AND accettazioni.id_cli=clienti.id_sys AND lavorazioni.id_nor=normative.id_sys ORDER BY lavorazioni_divise.Data DESC"
                lblTitle.Text = "Registo Lavorazioni divise"

                '******************************************
                '*** Tabelle Fatture Vendita***************
                '******************************************
            Case "FTV"  'Fatture di Vendita
                ' The text starts with a session SET statement ending in a semicolon, so the
                ' returned string holds two statements. Whatever runs it must accept a batch. The
                ' setting makes MySQL date-name functions on that session produce Italian month
                ' and day names.
                sql = "SET lc_time_names = 'it_IT';"
                ' Totale is computed in SQL as Imponibile plus Imposta, so 100 and 22 give 122.
                ' Only invoices with flag 'A' are listed, newest year and number first.
                sql = sql & "SELECT fatture.id_sys, fatture.Anno, fatture.Numero, fatture.Data, clienti.ragione AS Cliente, fatture.Imponibile, fatture.Imposta, " & _
                    "fatture.imponibile+fatture.imposta AS Totale " & _
                    "FROM clienti, fatture  WHERE fatture.id_cli=clienti.id_sys AND fatture.flag='A' ORDER BY fatture.anno DESC, fatture.numero DESC"
                lblTitle.Text = "Fattura di Vendita"

                '******************************************
                '*** Tabelle Note di ( Credito Debito )****
                '******************************************
            Case "NTC"
                ' Credit notes are the note_cd rows with tipo 'C'. Totale is imponibile plus
                ' imposta, as for invoices.
                sql = "SELECT note_cd.id_sys, note_cd.Anno, note_cd.Numero, note_cd.data, clienti.ragione AS cliente, " & _
                    " note_cd.imponibile, note_cd.imposta, (note_cd.imponibile+note_cd.imposta) AS totale, " & _
                    " note_cd.note, note_cd.note_qnt, note_cd.note_prezzo " & _
                    "FROM note_cd, clienti WHERE note_cd.id_cli=clienti.id_sys AND note_cd.tipo='C' AND note_cd.flag='A' ORDER BY note_cd.anno DESC, note_cd.numero DESC"
                lblTitle.Text = "Nota Credito"

            Case "NTD"
                ' Identical to NTC except tipo 'D', so credit and debit notes share one table and
                ' one column layout.
                sql = "SELECT note_cd.id_sys, note_cd.Anno, note_cd.Numero, note_cd.data, clienti.ragione AS cliente, " & _
                    " note_cd.imponibile, note_cd.imposta, (note_cd.imponibile+note_cd.imposta) AS totale, " & _
                    " note_cd.note, note_cd.note_qnt, note_cd.note_prezzo " & _
                    "FROM note_cd, clienti WHERE note_cd.id_cli=clienti.id_sys AND note_cd.tipo='D' AND note_cd.flag='A' ORDER BY note_cd.anno DESC, note_cd.numero DESC"
                lblTitle.Text = "Nota Debito"

                '******************************************
                '*** Tabelle Conto Terzi ******************
                '******************************************

            Case "SCT" 'SCT Spedizioni Conto Terzi
                ' Only delivery notes linked to a supplier through bolle.id_for appear, one row
                ' per item. PrezzoFornitore repeats pallinatura_euro under a second name. Totale
                ' is a constant 0.000 column, not a computed amount. id_for is returned last.
                sql = "SELECT bolle.id_sys, CONCAT(bolle.Anno, '/', LPAD(bolle.Numero, 5 ,'0')) AS Nr , bolle.Numero, bolle.Data, fornitori.Ragione AS Fornitore, " & _
                                    " partnumber.Codice, partnumber.Descrizione, bolle_item.qnt_spedita, bolle_item.qnt_ricevuta, partnumber.pallinatura_euro, " & _
                                    "partnumber.pallinatura_euro_1, partnumber.pallinatura_euro AS PrezzoFornitore, 0.000 AS Totale, bolle.id_for " & _
                                    " FROM bolle, bolle_item, accettazioni, partnumber, fornitori " & _
                                    " WHERE bolle.id_sys=bolle_item.id_bol AND accettazioni.id_sys=bolle_item.id_acc AND partnumber.id_sys=accettazioni.id_par AND bolle.id_for=fornitori.id_sys " & _
                                    " AND bolle.flag='A' ORDER BY bolle.anno DESC, bolle.numero DESC"
                lblTitle.Text = "Spedizioni Conto Terzi"

            Case "RCT"
                ' Numero combines the year of data_ddt with the unpadded ddt number, so ddt 17
                ' shows as year/17, unlike the LPAD-based Nr columns. Each receipt must link
                ' through its lavorazione to an acceptance and part number to be listed.
                sql = "SELECT ricezione_ct.id_sys, CONCAT(YEAR(ricezione_ct.data_ddt), '/', ricezione_ct.ddt) AS Numero, " & _
                " ricezione_ct.data_ddt AS Data, fornitori.ragione AS Fornitore, partnumber.codice AS Partnumber, " & _
                " accettazioni.anno AS Anno_acc, accettazioni.numero AS Numero_acc, " & _
                " ricezione_ct.qnt_ricevuta, ricezione_ct.coc, ricezione_ct.Ciclo" & _
                " FROM ricezione_ct, fornitori, lavorazioni, accettazioni, partnumber " & _
                " WHERE ricezione_ct.id_lav=lavorazioni.id_sys AND lavorazioni.id_acc=accettazioni.id_sys" & _
                " AND accettazioni.id_par=partnumber.id_sys AND ricezione_ct.id_for=fornitori.id_sys " & _
                " AND ricezione_ct.flag='A' ORDER BY ricezione_ct.data_ddt DESC"
                lblTitle.Text = "Ricezioni Conto Terzi"

                '******************************************
                '*** Tabelle Statisctiche       ***********
                '******************************************

            Case "SAC"
                ' The first column is the client id as Codice, not a row id, so this grid has no
                ' id_sys. The inner join on programmi drops acceptances whose part number has no
                ' programme. Accettazione reads as year/number followed by ' del ' and the receipt
                ' date.
                sql = "SELECT accettazioni.id_cli AS Codice, partnumber.codice AS Partnumber, partnumber.Descrizione, programmi.descrizione AS Programma, " &
                    "CONCAT(accettazioni.anno, '/', accettazioni.numero, ' del ' , accettazioni.data_ricezione) AS Accettazione, " &
                    " clienti.ragione AS Cliente, accettazioni.Stato, accettazioni.Quantita " &
                    " FROM partnumber, programmi, clienti, accettazioni" &
                    " WHERE programmi.id_sys=partnumber.id_pro AND partnumber.id_sys=accettazioni.id_par AND clienti.id_sys=accettazioni.id_cli" &
                    " AND accettazioni.flag='A'"
                ' ORDER BY is appended separately and sorts ascending, oldest acceptance first,
                ' unlike most lists here.
                sql = sql & " ORDER BY accettazioni.anno, accettazioni.numero"
                lblTitle.Text = "Statistiche Accettazioni"

                '******************************************
                '*** Tabelle DDT da Fatturare *************
                '******************************************

            Case "DFT"
                ' id_sys is returned as ID. Numero is built from the note's year, month and number
                ' without padding, so month 3 and number 8 give year/3/8. NumeroDDT pairs the note
                ' number with the item's numero_cc. Only items with id_fat '0' (no invoice yet) on
                ' active notes not marked conto_visione are listed. Prezzo comes from the
                ' acceptance's Listino.
                sql = "SELECT bolle.id_sys AS ID, " & _
                 " CONCAT(year(bolle.Data), '/' , month(bolle.Data), '/', bolle.Numero) AS Numero, bolle.Data, CONCAT(bolle.Numero, '/', " & _
                   " bolle_item.numero_cc) AS NumeroDDT, bolle.id_cli AS Codice, " & _
                   " clienti.ragione AS Cliente, partnumber.codice AS Partnumber, partnumber.descrizione AS Descrizione, bolle_item.qnt_spedita AS Quantita, Accettazioni.Listino AS Prezzo" & _
                   " FROM accettazioni, partnumber, clienti, bolle, bolle_item" & _
                   " WHERE bolle.id_sys=bolle_item.id_bol AND clienti.id_sys=bolle.id_cli" & _
                   " AND accettazioni.id_sys=bolle_item.id_acc AND partnumber.id_sys=accettazioni.id_par" & _
                   " AND bolle.flag = 'A' AND bolle_item.id_fat = '0' AND bolle.conto_visione='0'"
                ' Ordering by date, then note number, then item number groups items of one note
                ' together in shipping order.
                sql = sql & " ORDER BY bolle.data, bolle.numero, bolle_item.numero_cc"
                lblTitle.Text = "DDT da Fatturare"

                '******************************************
                '*** Tabelle Strumenti ********************
                '******************************************

            Case "STR" 'Strumenti
                ' Scaduto is the constant 'No' on every row; the query does not compare
                ' data_scadenza with any date. Column names are aliased to CamelCase headers.
                sql = "SELECT id_sys, Ordine, Matricola, Strumento, Grandezza, " & _
                    " Frequenza_taratura AS FrequenzaTaratura, Tarato_da AS TaratoDa, Reparto, In_uso AS InUso, sogg_taratura AS SoggettoTaratura, " & _
                    " tarato_con AS TaratoCon, data_scadenza AS DataScadenza, " & _
                    " 'No' AS Scaduto" & _
                    " FROM Strumenti" & _
                    " WHERE Strumenti.Flag='A'"
                ' Ascending data_scadenza puts the soonest calibration expiry at the top.
                sql = sql & " ORDER BY data_scadenza"

                lblTitle.Text = "Strumenti"

                '******************************************
                '*** Tabelle Materiali ********************
                '******************************************

            Case "MAT" 'Materiali
                ' Only active materials (Flag 'A') are listed, with buy and sell prices as stored.
                sql = "SELECT id_sys, Codice, Descrizione, PrezzoA, PrezzoV, Note" & _
                    " FROM Materiali" & _
                    " WHERE Materiali.Flag='A'"
                sql = sql & " ORDER BY Codice"
                lblTitle.Text = "Materiali"

            Case "CMA" 'MAT ---  Categorie di Materiali
                ' Same two-column shape as the simple lookup tables above, for material
                ' categories.
                sql = "SELECT Id_sys, Descrizione FROM materiali_categorie WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Categoria Materiali"

            Case "CCA_MAG" 'MAT ---  Causali Carico di Materiali a Magazzino
                ' Only Tipo 'C' reasons are selected, so sorting by Tipo has no effect and rows
                ' end up ordered by Descrizione.
                sql = "SELECT Id_sys, Descrizione, Tipo FROM materiali_documenti_causali" & _
                    " WHERE Flag<>'D' AND Tipo='C' ORDER BY Tipo, Descrizione"
                lblTitle.Text = "Tabella Causali Carico Magazzino"

            Case "CSC_MAG" 'MAT ---   Causali Scarico di Materiali a Magazzino
                ' Mirror of the load reasons with Tipo 'S'. Both lists read the same
                ' materiali_documenti_causali table.
                sql = "SELECT Id_sys, Descrizione, Tipo FROM materiali_documenti_causali" & _
                    " WHERE Flag<>'D' AND Tipo='S' ORDER BY Tipo, Descrizione"
                lblTitle.Text = "Tabella Causali Scarico Magazzino"

            Case "DEP_MAG" 'MAT  --- Depositi di Materiali
                ' Warehouse depositories, excluding Flag 'D', sorted by name.
                sql = "SELECT Id_sys, Descrizione FROM materiali_depositi WHERE Flag<>'D' ORDER BY Descrizione"
                lblTitle.Text = "Tabella Depositi Magazzino"

            Case "CMM" 'MAT  --- Carico di Materiali a Magazzino
                ' For load documents (tipo 'C') id_des is matched against fornitori, while the
                ' unload branch below matches the same column against clienti. What id_des refers
                ' to therefore depends on tipo.
                sql = "SELECT materiali_documenti.id_sys, materiali_documenti.anno, materiali_documenti.data, materiali_documenti.numero, " & _
                    " fornitori.ragione, materiali_documenti.riferimento, materiali_documenti.riferimento_data" & _
                    " FROM materiali_documenti, fornitori" & _
                    " WHERE materiali_documenti.id_des = fornitori.id_sys" & _
                    " AND materiali_documenti.tipo='C' AND materiali_documenti.Flag='A'"
                ' Newest documents first, then by number within the same date.
                sql = sql & " ORDER BY materiali_documenti.data DESC, materiali_documenti.Numero DESC"
                lblTitle.Text = "Carico Magazzino Materiali"

            Case "SMM" 'MAT  --- Scarico di Materiali a Magazzino
                ' Unload documents (tipo 'S') use id_des as a client id and show the client's name
                ' in ragione.
                sql = "SELECT materiali_documenti.id_sys, materiali_documenti.anno, materiali_documenti.data, materiali_documenti.numero, " & _
                    " clienti.ragione, materiali_documenti.riferimento, materiali_documenti.riferimento_data" & _
                    " FROM materiali_documenti, clienti" & _
                    " WHERE materiali_documenti.id_des = clienti.id_sys" & _
                    " AND materiali_documenti.tipo='S' AND materiali_documenti.Flag='A'"
                sql = sql & " ORDER BY materiali_documenti.data DESC, materiali_documenti.Numero DESC"
                lblTitle.Text = "Scarico Magazzino Materiali"

            Case "AMM" 'MAT  --- Allineamento di Materiali a Magazzino
                ' Alignment documents (tipo 'A') are tied to a depository through id_dep rather
                ' than to a supplier or client.
                sql = "SELECT materiali_documenti.id_sys, materiali_documenti.anno, materiali_documenti.data, materiali_documenti.numero, " & _
                    " materiali_depositi.descrizione as deposito" & _
                    " FROM materiali_documenti, materiali_depositi" & _
                    " WHERE materiali_documenti.id_dep = materiali_depositi.Id_sys" & _
                    " AND materiali_documenti.tipo='A' AND materiali_documenti.Flag='A'"
                sql = sql & " ORDER BY materiali_documenti.data DESC, materiali_documenti.Numero DESC"
                lblTitle.Text = "Allineamento Magazzino Materiali"

            Case "RLA" 'Reparti Lavorazione
                ' SELECT * returns whatever columns reparti_lavorazione has, so the grid layout
                ' follows the table definition and id_sys is not guaranteed to come first.
                sql = "SELECT * FROM reparti_lavorazione WHERE reparti_lavorazione.Flag='A'"
                sql = sql & " ORDER BY reparti_lavorazione.Descrizione"
                lblTitle.Text = "Reparti Lavorazione"

        End Select


        ' The returned string is the same text that was built above, or empty for an unknown code.
        Return sql

    End Function


#End Region

End Class
