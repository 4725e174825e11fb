Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.XPath
Imports System.IO
Imports System.Diagnostics

''' <summary>
''' Builds the tax-agency invoice XML from the company database tables.
''' </summary>
Public Class clsFatturaPA

    ''' <summary>
    ''' Builds the invoice XML and returns it as a string. Id_Fattura is a Fatture id, or a note_cd
    ''' id when bolNotaCredito is True. Every failed check returns an empty string, and nothing is
    ''' written to disk in that case. The first row of oTableAzienda must exist.
    ''' </summary>
    Public Function CreaFattura(ByVal Id_Fattura As String, Optional ByVal sCodiceCup As String = "", Optional ByVal sCodiceCig As String = "", Optional ByVal bolCreateFile As Boolean = True, Optional ByVal bolShowFile As Boolean = False, Optional ByVal bolNotaCredito As Boolean = False) As String

        ' Holds the output folder. It is filled only inside the bolCreateFile block, so it stays
        ' empty when no file is written, and the show-folder step at the end relies on that.
        Dim sFoldFatture As String = String.Empty
        ' Holds the full output path. Like sFoldFatture, it stays empty unless bolCreateFile is
        ' True.
        Dim sFileFatture As String = String.Empty

        Dim oTableFattura As New DataTable
        Dim oTable As New DataTable
        Dim oTableCliente As New DataTable
        Dim oTableCR As New DataTable

        ' Collects the final XML text. This string is both written to disk and returned, so both
        ' outputs always carry the same content.
        Dim DatiFattura As String
        ' Holds the document total that is written to ImportoTotaleDocumento and ImportoPagamento.
        ' Invoices and notes sum different columns into it, as the two branches below show.
        Dim decTotaleFattura As Decimal = 0.0
        ' Running taxable total for zero-rate ART15 entries: items, accessory charges and stamp
        ' duty. It becomes the ImponibileImporto of the Natura N1 summary block.
        Dim decTotalePrezzoFatturaART15 As Decimal = 0.0
        ' Running taxable total for zero-rate ART8 entries. It becomes the ImponibileImporto of
        ' the Natura N3.5 summary block.
        Dim decTotalePrezzoFatturaART8 As Decimal = 0.0
        ' Running taxable total for zero-rate entries whose VAT code is neither ART15 nor ART8. It
        ' becomes the ImponibileImporto of the Natura N2.1 summary block.
        Dim decTotalePrezzoFattura As Decimal = 0.0
        ' Counts the entries added to the ART15 bucket. A non-zero count is what makes the N1
        ' summary block appear, and the summary loop resets it to 0 once the block is written.
        Dim decTotalePrezzoFatturaA15m As Decimal = 0.0
        ' Counts the entries added to the ART8 bucket. It gates the N3.5 summary block in the same
        ' way.
        Dim decTotalePrezzoFatturaA8m As Decimal = 0.0
        ' Counts the entries added to the other zero-rate bucket. It gates the N2.1 summary block
        ' in the same way.
        Dim decTotalePrezzoFatturam As Decimal = 0.0
        ' This flag is set only in the note branch. It stays False for invoices, so every test of
        ' the form "bolNotaCredito And Not bliNotaDebito" singles out credit notes.
        Dim bliNotaDebito As Boolean = False

        DatiFattura = ""
        ' A company without a VAT number cannot issue the document, so the method returns empty at
        ' once.
        If oTableAzienda.Rows(0).Item("PartitaIva").ToString = String.Empty Then Return String.Empty
        ''---------------------------------------
        'CREAZIONE DATO FATTURA
        ''---------------------------------------
        If Not bolNotaCredito Then
            ' Inner joins mean an invoice without a payment type or VAT code returns no row and
            ' gives an empty result. The year condition also excludes older documents.
            oTableFattura = getDataTable("Fatture", " SELECT Fatture.*, tipo_pagamento.descrizione AS ModalitaPagamento, diciture.descrizione AS Dicitura, codice_iva.Aliquota, codice_iva.codice AS CodiceIvaFattura, tipo_pagamento.rate FROM Fatture " & _
                                      " INNER JOIN tipo_pagamento ON Fatture.id_pag=tipo_pagamento.id_sys INNER JOIN codice_iva ON Fatture.id_iva=codice_iva.id_sys LEFT JOIN diciture ON Fatture.id_dic=diciture.id_sys WHERE Fatture.id_sys='" & getSQLValore(Id_Fattura) & "' AND year(Fatture.data)>='2019'")
            ' Every later step reads Rows(0) of this table without checking it again. This guard
            ' is what keeps those reads in range.
            If oTableFattura.Rows.Count <= 0 Then Return String.Empty

            ' This document total feeds ImportoTotaleDocumento and ImportoPagamento. For example,
            ' imponibile 100 + imposta 22 + spese_imposta 0 + Bolli 2 gives 124.00.
            decTotaleFattura += CDec(oTableFattura.Rows(0).Item("imponibile")) + CDec(oTableFattura.Rows(0).Item("imposta")) + CDec(oTableFattura.Rows(0).Item("spese_imposta")) + CDec(oTableFattura.Rows(0).Item("Bolli"))

            ' The right outer join keeps invoice items that have no delivery-note row. Their
            ' RiferimentoMS, order and part references come back null and print as empty text.
            oTable = getDataTable("Fatture_item", "SELECT fatture_item.*, codice_iva.Aliquota, codice_iva.codice AS CodiceIvaItem, " & _
                                                  "CONCAT(bolle.Anno,'/' ,bolle.Numero) AS RiferimentoMS,  " & _
                                                  "Ordini.Riferimento AS RiferimentoOrdine, ordini_partnumber.Item AS RiferimentoPart " & _
                                                  "FROM bolle " & _
                                                  "INNER JOIN bolle_item ON bolle.id_sys = bolle_item.id_bol " & _
                                                  "INNER JOIN accettazioni ON bolle_item.id_acc = accettazioni.id_sys " & _
                                                  "LEFT OUTER JOIN ordini_partnumber ON ordini_partnumber.id_sys = accettazioni.Id_rif " & _
                                                  "INNER JOIN partnumber ON accettazioni.id_par = partnumber.id_sys " & _
                                                  "LEFT OUTER JOIN ordini ON ordini_partnumber.id_ord = ordini.Id_sys " & _
                                                  "RIGHT OUTER JOIN fatture_item ON bolle_item.id_sys = fatture_item.id_ddt " & _
                                                  "LEFT OUTER JOIN codice_iva ON fatture_item.id_iva = codice_iva.Id_sys " & _
                                                  "WHERE fatture_item.id_fat ='" & getSQLValore(Id_Fattura) & "'")
            ' An invoice with no items produces no XML.
            If oTable.Rows.Count <= 0 Then
                Return String.Empty
            End If
        Else 'Crea Nota di Credito

            ' The query adds a constant 'EUR' valuta column. As a result, the foreign-currency
            ' branch in the line loop never runs for notes, and their tasso_cambio is never read.
            oTableFattura = getDataTable("note_cd", " SELECT note_cd.*, tipo_pagamento.descrizione AS ModalitaPagamento, tipo_pagamento.rate, codice_iva.Aliquota, " & _
                                     " diciture.descrizione AS Dicitura, codice_iva.codice AS CodiceIvaFattura, 'EUR' AS valuta  FROM note_cd " & _
                                     " INNER JOIN tipo_pagamento ON note_cd.id_pag=tipo_pagamento.id_sys INNER JOIN codice_iva ON note_cd.id_iva=codice_iva.id_sys LEFT JOIN diciture ON note_cd.id_dic=diciture.id_sys WHERE note_cd.id_sys='" & getSQLValore(Id_Fattura) & "' AND year(note_cd.data)>='2019'")
            ' Like the invoice guard, this ensures Rows(0) exists for everything that follows.
            If oTableFattura.Rows.Count <= 0 Then Return String.Empty

            ' Only tipo "D" (any case) makes a debit note. Every other value is treated as a
            ' credit note.
            If oTableFattura.Rows(0).Item("tipo").ToString.ToUpper = "D" Then bliNotaDebito = True

            ' Unlike the invoice total, the note total also adds spese_incasso and
            ' spese_trasporto. Stamp duty is added for a debit note and subtracted otherwise. For
            ' example, imponibile 100, imposta 22, trasporto 5 and Bolli 2 give 125 for a credit
            ' note and 129 for a debit note.
            decTotaleFattura += CDec(oTableFattura.Rows(0).Item("imponibile")) + CDec(oTableFattura.Rows(0).Item("imposta")) + CDec(oTableFattura.Rows(0).Item("spese_incasso")) + CDec(oTableFattura.Rows(0).Item("spese_trasporto")) + CDec(oTableFattura.Rows(0).Item("spese_imposta")) + If(bliNotaDebito, CDec(oTableFattura.Rows(0).Item("Bolli")), -CDec(oTableFattura.Rows(0).Item("Bolli")))

            ' Every note line receives the note header's VAT code and rate. The column aliases
            ' (pn_qnt, pn_codice, pn_descrizione, the reference fields) match the invoice-item
            ' query, so the line loop below serves both. The RiFatturaMS column exists only in
            ' this query.
            oTable = getDataTable("note_cd_item", "SELECT note_cd_item.quantita AS pn_qnt, note_cd_item.prezzo," &
                                                  "partnumber.codice AS pn_codice, IF(note_cd_item.id_fat > 0, partnumber.descrizione , note_cd_item.descrizione) AS pn_descrizione, " & _
                                                  "'" & oTableFattura.Rows(0).Item("CodiceIvaFattura") & "' AS CodiceIvaItem, " & oTableFattura.Rows(0).Item("Aliquota") & " AS aliquota, " & _
                                                  " ' ' AS RiferimentoOrdine, ' 'AS RiferimentoPart," & _
                                                   "' ' RiferimentoMS, CONCAT(fatture.anno,'/', fatture.numero) AS RiFatturaMS" & _
                                                  " FROM note_cd_item " & _
                                                  " LEFT OUTER JOIN fatture ON note_cd_item.id_fat=fatture.id_sys" & _
                                                   " LEFT OUTER JOIN partnumber ON note_cd_item.id_par=partnumber.id_sys" & _
                                                  " WHERE note_cd_item.id_not='" & getSQLValore(Id_Fattura) & "'")
            ' A note without lines produces no XML. Because of the IF in the query, lines tied to
            ' an invoice (id_fat > 0) show the part description and other lines keep their own
            ' text. A line whose text is empty is later dropped by the line loop.
            If oTable.Rows.Count <= 0 Then Return String.Empty

        End If

        'VERIFICA ANAGRAFICA CLIENTE
        If Not ControllaAnagraficaCliente(oTableFattura.Rows(0).Item("id_cli").ToString) Then Return String.Empty
        ''Tabella Clienti
        oTableCliente = getDataTable("Clienti", "SELECT *,Clienti.località AS Citta FROM Clienti WHERE id_sys='" & getSQLValore(oTableFattura.Rows(0).Item("id_cli").ToString) & "'")

        ' ControllaAnagraficaCliente has already looked this client up. This second query loads
        ' every column, and an empty result still ends the method with an empty string.
        If oTableCliente.Rows.Count <= 0 Then Return String.Empty

        'Controllo Nazione di appartenenza cliente
        Dim sCodiceNazione As String = oTableCliente.Rows(0).Item("CodiceNazione").ToString.ToUpper

        ' A blank country code is treated as Italy.
        If sCodiceNazione = String.Empty Then sCodiceNazione = "IT"

        ' When the client has no SDI code, this becomes "0000000". Otherwise it holds the client's
        ' own code, which is written as CodiceDestinatario in both header variants.
        Dim sCodiceDestinatario As String = String.Empty
        ' When True, the transmission header also carries PECDestinatario. Only a client without
        ' an SDI code, with a VAT number and with a PEC address turns it on.
        Dim bolPec As Boolean = False
        'Controllo Codice destinatario SDI
        If oTableCliente.Rows(0).Item("CodiceDestinatario").ToString = String.Empty Or oTableCliente.Rows(0).Item("CodiceDestinatario").ToString = "0000000" Then
            ' "0000000" is written whenever the client has no real SDI code. The document is then
            ' addressed by PEC when a PEC exists, otherwise only by the client's fiscal
            ' identifiers.
            sCodiceDestinatario = "0000000"
            ' A client without a VAT number must at least have a fiscal code. Without either one
            ' the client cannot be identified, and the method stops here.
            If Trim(oTableCliente.Rows(0).Item("piva").ToString) = String.Empty Then
                If Trim(oTableCliente.Rows(0).Item("cfiscale").ToString) = String.Empty Then
                    ' The message box blocks until the user dismisses it. Then the method returns
                    ' empty, as every other failed check does.
                    MsgBox("Attenzione, Controllare Codice Fiscale e Partita Iva del Cliente")
                    Return String.Empty
                Else ' se non ha pec e Piva (perche Enti/P.A ) va' solo per Codice Fiscale
                    ' A client with a fiscal code but no VAT number never gets PECDestinatario,
                    ' even if a PEC address is stored.
                    bolPec = False
                End If
            Else
                ' PEC is used only when the client has a VAT number and a stored PEC. If the PEC
                ' is empty, bolPec stays False and only "0000000" is sent.
                If Not oTableCliente.Rows(0).Item("Pec").ToString = String.Empty Then bolPec = True 'per aziende
            End If
        Else
            ' A client's own SDI code always takes precedence. With one present, PECDestinatario
            ' is never written, whatever the Pec column holds.
            sCodiceDestinatario = oTableCliente.Rows(0).Item("CodiceDestinatario").ToString
            bolPec = False


        End If


        ' The transmitter is identified by the company fiscal code, or by the VAT number when the
        ' fiscal code is blank.
        Dim sCodiceTrasmittente = mdlGenerale.oTableAzienda.Rows(0).Item("CodiceFiscale").ToString
        ' The transmitter code is trimmed and upper-cased when written. For example, a fiscal code
        ' stored in lowercase is still written in capitals.
        If Trim(sCodiceTrasmittente) = String.Empty Then sCodiceTrasmittente = mdlGenerale.oTableAzienda.Rows(0).Item("PartitaIva").ToString

        'X Invio per Posta Elettronica Certificata
        Dim defDatiTrasmissione As XElement
        ' The two DatiTrasmissione variants are identical except for the trailing PECDestinatario
        ' element. Changes to one should be mirrored in the other.
        If bolPec Then
            ' ProgressivoInvio takes the numeric prefix of Numero, padded to five digits. Numero
            ' 42 gives "00042", "12/A" gives "00012", and a value starting with a non-digit gives
            ' "00000".
            defDatiTrasmissione = New XElement("DatiTrasmissione",
                                             New XElement("IdTrasmittente",
                                                          New XElement("IdPaese", "IT"),
                                                          New XElement("IdCodice", Trim(sCodiceTrasmittente).ToUpper)
                                                          ),
                                            New XElement("ProgressivoInvio", Strings.Format(Val(oTableFattura.Rows(0).Item("Numero").ToString), "00000")),
                                            New XElement("FormatoTrasmissione", "FPR12"),
                                            New XElement("CodiceDestinatario", sCodiceDestinatario),
                                            New XElement("PECDestinatario", oTableCliente.Rows(0).Item("Pec").ToString))

        Else '.....normale x Aziende

            ' This variant serves clients addressed by SDI code, and clients with "0000000" but no
            ' usable PEC. Trim and ToUpper are applied in the opposite order here, with the same
            ' result.
            defDatiTrasmissione = New XElement("DatiTrasmissione",
                                            New XElement("IdTrasmittente",
                                                         New XElement("IdPaese", "IT"),
                                                         New XElement("IdCodice", Trim(sCodiceTrasmittente.ToUpper))
                                                         ),
                                           New XElement("ProgressivoInvio", Strings.Format(Val(oTableFattura.Rows(0).Item("Numero").ToString), "00000")),
                                           New XElement("FormatoTrasmissione", "FPR12"),
                                           New XElement("CodiceDestinatario", sCodiceDestinatario)
                                           )

        End If


        '##########################################
        'DatiAziendaFornitrice()
        '##########################################

        Dim defDatiAnagraf = New XElement("DatiAnagrafici",
                                          New XElement("IdFiscaleIVA",
                                                       New XElement("IdPaese", "IT"),
                                                       New XElement("IdCodice", mdlGenerale.oTableAzienda.Rows(0).Item("PartitaIva").ToString)
                                                       ),
                                          New XElement("CodiceFiscale", mdlGenerale.oTableAzienda.Rows(0).Item("CodiceFiscale").ToString.ToUpper),
                                          New XElement("Anagrafica",
                                                       New XElement("Denominazione", mdlGenerale.oTableAzienda.Rows(0).Item("Denominazione").ToString.Replace("&", " ")
                                                                    )
                                                       ),
                                          New XElement("RegimeFiscale", "RF01")
                                         )


        ' The supplier address comes from the first company row, with Nazione fixed to "IT",
        ' whatever the client's country.
        Dim defSede = New XElement("Sede",
                        New XElement("Indirizzo", mdlGenerale.oTableAzienda.Rows(0).Item("Indirizzo").ToString),
                        New XElement("CAP", mdlGenerale.oTableAzienda.Rows(0).Item("Cap").ToString),
                        New XElement("Comune", mdlGenerale.oTableAzienda.Rows(0).Item("Citta").ToString),
                        New XElement("Provincia", mdlGenerale.oTableAzienda.Rows(0).Item("Provincia").ToString),
                        New XElement("Nazione", "IT")
                        )


        ' The permanent-establishment block repeats the company's registered address.
        Dim defStabile = New XElement("StabileOrganizzazione",
                                 New XElement("Indirizzo", mdlGenerale.oTableAzienda.Rows(0).Item("Indirizzo").ToString),
                                 New XElement("CAP", mdlGenerale.oTableAzienda.Rows(0).Item("Cap").ToString),
                                 New XElement("Comune", mdlGenerale.oTableAzienda.Rows(0).Item("Citta").ToString),
                                 New XElement("Provincia", mdlGenerale.oTableAzienda.Rows(0).Item("Provincia").ToString),
                                 New XElement("Nazione", "IT")
                                 )


        ' Element order inside CedentePrestatore follows the constructor arguments:
        ' DatiAnagrafici, Sede, StabileOrganizzazione. An optional RiferimentoAmministrazione is
        ' then appended after them.
        Dim defCedentePrest = New XElement("CedentePrestatore", defDatiAnagraf, defSede, defStabile)
        'Facoltativo ?
        If Not oTableCliente.Rows(0).Item("RiferimentoAmministrazione").ToString = String.Empty Then defCedentePrest.Add(New XElement("RiferimentoAmministrazione", oTableCliente.Rows(0).Item("RiferimentoAmministrazione").ToString.ToUpper))

        '##########################################
        'DatiAziendaDestinataria()
        '##########################################

        Dim defCessiComm = New XElement("CessionarioCommittente")
        'Aziende
        If Not oTableCliente.Rows(0).Item("piva").ToString = String.Empty And oTableCliente.Rows(0).Item("piva").ToString.Length = 11 Then
            ' The company form is used only for a VAT number of exactly 11 characters. IdPaese
            ' takes the client's country code, so a foreign client with an 11-character VAT number
            ' is also written here.
            defCessiComm.Add(New XElement("DatiAnagrafici",
                             New XElement("IdFiscaleIVA",
                                          New XElement("IdPaese", sCodiceNazione),
                                          New XElement("IdCodice", oTableCliente.Rows(0).Item("piva").ToString)
                                          ),
                             New XElement("Anagrafica",
                                          New XElement("Denominazione", oTableCliente.Rows(0).Item("Ragione").ToString.Replace("&", " "))
                                          )))
        Else 'Privati
            ' Any client whose VAT number is empty or not 11 characters long is written with its
            ' fiscal code. The full Ragione text fills both Nome and Cognome.
            defCessiComm.Add(New XElement("DatiAnagrafici",
                                           New XElement("CodiceFiscale", oTableCliente.Rows(0).Item("cfiscale").ToString.ToUpper),
                                           New XElement("Anagrafica",
                                                          New XElement("Nome", oTableCliente.Rows(0).Item("Ragione").ToString.Replace("&", " ")),
                                                          New XElement("Cognome", oTableCliente.Rows(0).Item("Ragione").ToString.Replace("&", " "))
                                                        )))
        End If


        ' Filled by the branch below. The CAP written for the client depends only on the country
        ' code.
        Dim sCap As String = String.Empty
        ' Foreign clients get CAP "00000". Domestic clients use their stored CAP, which
        ' ControllaAnagraficaCliente has already required to be 5 characters.
        If Not sCodiceNazione = "IT" Then
            sCap = "00000"
        Else
            sCap = oTableCliente.Rows(0).Item("Cap").ToString
        End If

        defCessiComm.Add(New XElement("Sede",
                                      New XElement("Indirizzo", oTableCliente.Rows(0).Item("Indirizzo").ToString),
                                      New XElement("CAP", sCap),
                                      New XElement("Comune", oTableCliente.Rows(0).Item("Citta").ToString),
                                      New XElement("Provincia", oTableCliente.Rows(0).Item("Provincia").ToString.ToUpper),
                                      New XElement("Nazione", sCodiceNazione)
                                      ))


        'Ripeto Defenizione:Dati Trasmissione
        Dim defFatturaElettronicaHeader = New XElement("FatturaElettronicaHeader", defDatiTrasmissione, defCedentePrest, defCessiComm)

        '##########################################
        'DatiGeneraliDocumento
        '##########################################
        Dim sTipoDocumento As String = String.Empty
        ' Holds the document title. It is used only as the first words of the main Causale text.
        Dim sTitoloDocumento As String = String.Empty
        ' Holds the document number written to Numero. It adds a suffix for credit notes, debit
        ' notes and split-payment invoices, while the Causale and the file name use the raw
        ' Numero.
        Dim sNumDocument As String = String.Empty
        ' Holds the split-payment Causale text. It stays empty for other clients, and its
        ' emptiness chooses between the split and non-split DatiGeneraliDocumento branches.
        Dim sReasonsSplit As String = String.Empty

        ' TD24 is the default for sales invoices. Notes switch to TD04 (credit) or TD05 (debit)
        ' with a "/C" or "/D" suffix. Split-payment invoices get "/SP".
        sTipoDocumento = "TD24"
        ' Invoices keep this title and TD24. Only the note branch below replaces them.
        sTitoloDocumento = "Fattura di vendita"

        ' A note's type depends only on bliNotaDebito. The client's split-payment flag does not
        ' change a note's Numero suffix.
        If bolNotaCredito Then 'NotaDiCredito

            If bliNotaDebito = False Then

                ' Credit note: TD04 with the "/C" suffix. For example, note number 7 gives Numero
                ' "7/C".
                sTipoDocumento = "TD04"
                sTitoloDocumento = "Nota di Credito"
                sNumDocument = oTableFattura.Rows(0).Item("Numero").ToString & "/C"

            Else 'Nota di Debito   

                ' Debit note: TD05 with the "/D" suffix. For example, note number 7 gives Numero
                ' "7/D".
                sTipoDocumento = "TD05"
                sTitoloDocumento = "Nota di Debito"
                sNumDocument = oTableFattura.Rows(0).Item("Numero").ToString & "/D"

            End If


        Else
            ' TipoFattura = 1 marks a split-payment client. The same test drives the split
            ' Causale, the EsigibilitaIVA "S" and the "SP" file suffix.
            If Val(oTableCliente.Rows(0).Item("TipoFattura")) = 1 Then
                ' Split-payment invoice number 15 gives Numero "15/SP". Val returns 0 for an empty
                ' or null TipoFattura, so those clients follow the plain branch.
                sNumDocument = oTableFattura.Rows(0).Item("Numero").ToString & "/SP"
            Else
                ' Ordinary invoices use the stored Numero unchanged.
                sNumDocument = oTableFattura.Rows(0).Item("Numero").ToString
            End If
        End If

        ' The reason reads title, " N° ", raw number, " Del ", date as yyyy-MM-dd, " - ", then the
        ' dicitura. When there is no dicitura (LEFT JOIN), the text ends with " - ".
        Dim sReason As String = sTitoloDocumento & " N° " & oTableFattura.Rows(0).Item("Numero").ToString & " Del " & CDate(oTableFattura.Rows(0).Item("Data")).ToString("yyyy-MM-dd") & " - " & oTableFattura.Rows(0).Item("Dicitura").ToString

        'BOLLO VIRTUALE
        If CDec(oTableFattura.Rows(0).Item("bolli").ToString) > 0.0 Then
            ' The stamp-duty sentence is added under the same Bolli > 0 condition that adds
            ' DatiBollo and the stamp-duty line. All three appear together or not at all.
            sReason = sReason & " Assolvimento dell imposta ai sensi del Decreto del 28 dicembre 2018."
        End If

        ' This value is negative only for a credit note. It stays 0 when there is no stamp duty,
        ' and in that case DatiBollo is never emitted.
        Dim decSDIBolli As Decimal = 0.0
        If CDec(oTableFattura.Rows(0).Item("bolli").ToString) > 0.0 Then
            If bolNotaCredito = True And bliNotaDebito = False Then
                ' The minus is applied to the text, which late binding converts to a number first.
                ' For example, Bolli 2 gives -2 for a credit note.
                decSDIBolli = CDec(-oTableFattura.Rows(0).Item("bolli").ToString)
            Else
                decSDIBolli = CDec(oTableFattura.Rows(0).Item("bolli").ToString)
            End If
        End If


        If Val(oTableCliente.Rows(0).Item("TipoFattura")) = 1 Then
            ' This text depends only on the client. A note for a split-payment client therefore
            ' also carries this Causale.
            sReasonsSplit = "Operazione assoggettata a split payment con IVA non incassata dal cedente ai sensi dell ex art.17-ter del DPR 633/1972"
        End If


        ' Becomes the third Causale, or the second when there is no split text.
        Dim sReasonAddressOrder As String = String.Empty

        If bolNotaCredito Then
            ' Notes always use "-", because their item query returns a blank order reference.
            sReasonAddressOrder = "-"
        Else
            ' The order reference comes from the first item row only, and only when the client
            ' does not group orders. Notes always use "-".
            If oTableCliente.Rows(0).Item("raggruppa_ordini").ToString = False Then
                ' The comparison with False relies on late-bound conversion of the column text to
                ' Boolean. A null RiferimentoOrdine prints as empty, giving just "Rif. Ord.
                ' Cliente: ".
                sReasonAddressOrder = "Rif. Ord. Cliente: " & oTable.Rows(0).Item("RiferimentoOrdine").ToString.Replace("&", "")
            Else
                sReasonAddressOrder = "-"
            End If

        End If

        ' Exactly one of the eight branches below assigns this. Each branch differs only in
        ' DatiBollo and in the number of Causale elements.
        Dim DefDatiGenerali As XElement

        ' The eight branches differ only in three things. DatiBollo appears only when Bolli > 0.
        ' The split-payment Causale appears only for split-payment clients. The referenced-invoice
        ' Causale appears only for notes. The Causale order is always: reason, split text, order
        ' reference, invoice reference.
        If CDec(oTableFattura.Rows(0).Item("bolli").ToString) > 0.0 Then

            ' Split client with stamp duty. The note variant adds a fourth Causale with the
            ' referenced invoice.
            If sReasonsSplit <> String.Empty Then

                If bolNotaCredito Then

                    Dim strNumDoc As String = String.Empty
                    ' Each non-null RiFatturaMS overwrites the previous one, so the last
                    ' referenced invoice in row order is the one written.
                    For Each rowitem As DataRow In oTable.Rows
                        If Not IsDBNull(rowitem("RiFatturaMS")) Then strNumDoc = "Rif. Fatt. MS " + rowitem("RiFatturaMS")
                    Next
                    ' "-" is used when no note line points to an invoice. This keeps the fourth
                    ' Causale from being empty.
                    If strNumDoc = String.Empty Then strNumDoc = "-"

                    ' Stamp duty, split payment, note: four Causale elements, with ImportoBollo
                    ' negative for a credit note.
                    DefDatiGenerali = New XElement("DatiGeneraliDocumento", New XElement("TipoDocumento", sTipoDocumento),
                                                                                                 New XElement("Divisa", "EUR"),
                                                                                                 New XElement("Data", CDate(oTableFattura.Rows(0).Item("Data")).ToString("yyyy-MM-dd")),
                                                                                                 New XElement("Numero", sNumDocument),
                                                                                                 New XElement("DatiBollo", New XElement("BolloVirtuale", "SI"),
                                                                                                                           New XElement("ImportoBollo", getSDIPrezzo(decSDIBolli))
                                                                                                              ),
                                                                                                 New XElement("ImportoTotaleDocumento", getSDIPrezzo(decTotaleFattura)),
                                                                                                 New XElement("Causale", sReason),
                                                                                                 New XElement("Causale", sReasonsSplit),
                                                                                                 New XElement("Causale", sReasonAddressOrder),
                                                                                                 New XElement("Causale", strNumDoc)
                                                                    )
                Else


                    ' Stamp duty, split payment, invoice: three Causale elements.
                    DefDatiGenerali = New XElement("DatiGeneraliDocumento", New XElement("TipoDocumento", sTipoDocumento),
                                                                                                 New XElement("Divisa", "EUR"),
                                                                                                 New XElement("Data", CDate(oTableFattura.Rows(0).Item("Data")).ToString("yyyy-MM-dd")),
                                                                                                 New XElement("Numero", sNumDocument),
                                                                                                 New XElement("DatiBollo", New XElement("BolloVirtuale", "SI"),
                                                                                                                           New XElement("ImportoBollo", getSDIPrezzo(decSDIBolli))
                                                                                                              ),
                                                                                                 New XElement("ImportoTotaleDocumento", getSDIPrezzo(decTotaleFattura)),
                                                                                                 New XElement("Causale", sReason),
                                                                                                 New XElement("Causale", sReasonsSplit),
                                                                                                 New XElement("Causale", sReasonAddressOrder)
                                                                    )

                End If


                '########################################
            Else

                ' Stamp duty without split payment. The note variant appends the invoice reference
                ' after the order reference.
                If bolNotaCredito Then
                    ' Rebuilds the referenced-invoice text with the same last-wins rule as the
                    ' split branch.
                    Dim strNumDoc As String = String.Empty
                    For Each rowitem As DataRow In oTable.Rows
                        If Not IsDBNull(rowitem("RiFatturaMS")) Then strNumDoc = "Rif. Fatt. MS " + rowitem("RiFatturaMS")
                    Next
                    If strNumDoc = String.Empty Then strNumDoc = "-"

                    ' Stamp duty, no split, note: reason, order reference, invoice reference.
                    DefDatiGenerali = New XElement("DatiGeneraliDocumento", New XElement("TipoDocumento", sTipoDocumento),
                                                                                                 New XElement("Divisa", "EUR"),
                                                                                                 New XElement("Data", CDate(oTableFattura.Rows(0).Item("Data")).ToString("yyyy-MM-dd")),
                                                                                                 New XElement("Numero", sNumDocument),
                                                                                                 New XElement("DatiBollo", New XElement("BolloVirtuale", "SI"),
                                                                                                                           New XElement("ImportoBollo", getSDIPrezzo(decSDIBolli))
                                                                                                              ),
                                                                                                 New XElement("ImportoTotaleDocumento", getSDIPrezzo(decTotaleFattura)),
                                                                                                 New XElement("Causale", sReason),
                                                                                                 New XElement("Causale", sReasonAddressOrder),
                                                                                                 New XElement("Causale", strNumDoc)
                                                                    )

                Else

                    ' Stamp duty, no split, invoice: reason and order reference only.
                    DefDatiGenerali = New XElement("DatiGeneraliDocumento", New XElement("TipoDocumento", sTipoDocumento),
                                                                                                 New XElement("Divisa", "EUR"),
                                                                                                 New XElement("Data", CDate(oTableFattura.Rows(0).Item("Data")).ToString("yyyy-MM-dd")),
                                                                                                 New XElement("Numero", sNumDocument),
                                                                                                 New XElement("DatiBollo", New XElement("BolloVirtuale", "SI"),
                                                                                                                           New XElement("ImportoBollo", getSDIPrezzo(decSDIBolli))
                                                                                                              ),
                                                                                                 New XElement("ImportoTotaleDocumento", getSDIPrezzo(decTotaleFattura)),
                                                                                                 New XElement("Causale", sReason),
                                                                                                 New XElement("Causale", sReasonAddressOrder)
                                                                    )

                End If

            End If

        Else

            ' No stamp duty. DatiBollo is left out and the Causale rules are unchanged.
            If sReasonsSplit <> String.Empty Then

                If bolNotaCredito Then
                    ' Same last-wins scan of RiFatturaMS, which exists only in the note item
                    ' query.
                    Dim strNumDoc As String = String.Empty
                    For Each rowitem As DataRow In oTable.Rows
                        If Not IsDBNull(rowitem("RiFatturaMS")) Then strNumDoc = "Rif. Fatt. MS " + rowitem("RiFatturaMS")
                    Next
                    If strNumDoc = String.Empty Then strNumDoc = "-"

                    ' No stamp duty, split payment, note: four Causale elements.
                    DefDatiGenerali = New XElement("DatiGeneraliDocumento", New XElement("TipoDocumento", sTipoDocumento),
                                                                                                 New XElement("Divisa", "EUR"),
                                                                                                 New XElement("Data", CDate(oTableFattura.Rows(0).Item("Data")).ToString("yyyy-MM-dd")),
                                                                                                 New XElement("Numero", sNumDocument),
                                                                                                 New XElement("ImportoTotaleDocumento", getSDIPrezzo(decTotaleFattura)),
                                                                                                 New XElement("Causale", sReason),
                                                                                                 New XElement("Causale", sReasonsSplit),
                                                                                                 New XElement("Causale", sReasonAddressOrder),
                                                                                                 New XElement("Causale", strNumDoc)
                                                                    )
                Else

                    ' No stamp duty, split payment, invoice: three Causale elements.
                    DefDatiGenerali = New XElement("DatiGeneraliDocumento", New XElement("TipoDocumento", sTipoDocumento),
                                                                                                 New XElement("Divisa", "EUR"),
                                                                                                 New XElement("Data", CDate(oTableFattura.Rows(0).Item("Data")).ToString("yyyy-MM-dd")),
                                                                                                 New XElement("Numero", sNumDocument),
                                                                                                 New XElement("ImportoTotaleDocumento", getSDIPrezzo(decTotaleFattura)),
                                                                                                 New XElement("Causale", sReason),
                                                                                                 New XElement("Causale", sReasonsSplit),
                                                                                                 New XElement("Causale", sReasonAddressOrder)
                                                                    )


                End If


            Else
                ' No stamp duty and no split payment: the simplest pair of variants.
                If bolNotaCredito Then
                    ' Same last-wins scan of RiFatturaMS.
                    Dim strNumDoc As String = String.Empty
                    For Each rowitem As DataRow In oTable.Rows
                        If Not IsDBNull(rowitem("RiFatturaMS")) Then strNumDoc = "Rif. Fatt. MS " + rowitem("RiFatturaMS")
                    Next
                    If strNumDoc = String.Empty Then strNumDoc = "-"

                    ' No stamp duty, no split, note: reason, order reference, invoice reference.
                    DefDatiGenerali = New XElement("DatiGeneraliDocumento", New XElement("TipoDocumento", sTipoDocumento),
                                                                        New XElement("Divisa", "EUR"),
                                                                        New XElement("Data", CDate(oTableFattura.Rows(0).Item("Data")).ToString("yyyy-MM-dd")),
                                                                        New XElement("Numero", sNumDocument),
                                                                        New XElement("ImportoTotaleDocumento", getSDIPrezzo(decTotaleFattura)),
                                                                        New XElement("Causale", sReason),
                                                                        New XElement("Causale", sReasonAddressOrder),
                                                                        New XElement("Causale", strNumDoc)
                                                                        )

                Else

                    ' No stamp duty, no split, invoice: reason and order reference.
                    DefDatiGenerali = New XElement("DatiGeneraliDocumento", New XElement("TipoDocumento", sTipoDocumento),
                                                                        New XElement("Divisa", "EUR"),
                                                                        New XElement("Data", CDate(oTableFattura.Rows(0).Item("Data")).ToString("yyyy-MM-dd")),
                                                                        New XElement("Numero", sNumDocument),
                                                                        New XElement("ImportoTotaleDocumento", getSDIPrezzo(decTotaleFattura)),
                                                                        New XElement("Causale", sReason),
                                                                        New XElement("Causale", sReasonAddressOrder)
                                                                        )
                End If


            End If


        End If

        ' DatiGenerali holds DatiGeneraliDocumento first. DatiContratto is appended after it only
        ' when a CIG was passed.
        Dim defDatiAccessori = New XElement("DatiGenerali", DefDatiGenerali)

        ' DatiContratto is built only when a CIG is given, with the CIG also used as IdDocumento.
        ' A CUP passed without a CIG is not written.
        If Not sCodiceCig = String.Empty Then

            Dim defDatiOrdineAcquisto As XElement

            ' The CIG doubles as IdDocumento as it was passed. The CodiceCIG element below holds
            ' it upper-cased.
            defDatiOrdineAcquisto = New XElement("DatiContratto", New XElement("IdDocumento", sCodiceCig))

            ' CUP is optional inside the contract block and is upper-cased.
            If Not sCodiceCup = String.Empty Then defDatiOrdineAcquisto.Add(New XElement("CodiceCUP", sCodiceCup.ToUpper))
            ' Inside this block the CIG is known to be non-empty, so this element is always added
            ' here.
            If Not sCodiceCig = String.Empty Then defDatiOrdineAcquisto.Add(New XElement("CodiceCIG", sCodiceCig.ToUpper))
            defDatiAccessori.Add(defDatiOrdineAcquisto)
        End If

        '################################################################################################################################
        ' <DatiBeniServizi>
        '################################################################################################################################

        Dim defDettaglioLinee As XElement

        ' Children are appended in order: item lines, charge lines, the stamp-duty line, then the
        ' DatiRiepilogo blocks. The summaries therefore always follow every line.
        Dim defDatiBeniServizi = New XElement("DatiBeniServizi")

        'riepilogo iva
        Dim oTableRiepilogoIva = New DataTable
        ' Both columns are added without a type, so they hold strings. The rate comparison and the
        ' += below depend on late-bound conversion between string and Decimal.
        oTableRiepilogoIva.Columns.Add("Aliquota")
        ' Each row is one VAT rate. Zero-rate rows only trigger the bucket blocks, while non-zero
        ' rows carry the summed taxable amount for that rate.
        oTableRiepilogoIva.Columns.Add("Imponibile")


        'Elemento 3970
        Dim decSpeseAccessorie As Decimal = CDec(oTableFattura.Rows(0).Item("spese_incasso").ToString) + CDec(oTableFattura.Rows(0).Item("spese_trasporto").ToString) + CDec(oTableFattura.Rows(0).Item("spese_imposta").ToString)

        'se presenti spese
        If decSpeseAccessorie > 0 Then

            'verifico l'aliquota della fattura
            If Val(oTableFattura.Rows(0).Item("Aliquota")) <= 0 Then

                'Esente       
                If oTableFattura.Rows(0).Item("CodiceIvaFattura").ToString = "ART15" Then

                    ' For a zero-rate invoice, the combined charges go into one summary row and
                    ' into the ART15 bucket, and the counter is raised so the N1 block is emitted.
                    oTableRiepilogoIva.Rows.Add(oTableFattura.Rows(0).Item("Aliquota"), decSpeseAccessorie.ToString)
                    decTotalePrezzoFatturaART15 += decSpeseAccessorie
                    decTotalePrezzoFatturaA15m += 1

                ElseIf oTableFattura.Rows(0).Item("CodiceIvaFattura").ToString = "ART8" Then

                    ' Zero-rate ART8 invoice: the combined charges feed the N3.5 bucket, and the
                    ' counter is raised.
                    oTableRiepilogoIva.Rows.Add(oTableFattura.Rows(0).Item("Aliquota"), decSpeseAccessorie.ToString)
                    decTotalePrezzoFatturaART8 += decSpeseAccessorie
                    decTotalePrezzoFatturaA8m += 1

                Else
                    ' Any other zero-rate code: the combined charges feed the N2.1 bucket.
                    oTableRiepilogoIva.Rows.Add(oTableFattura.Rows(0).Item("Aliquota"), decSpeseAccessorie.ToString)
                    decTotalePrezzoFattura += decSpeseAccessorie
                    decTotalePrezzoFatturam += 1

                End If

            Else
                ' At a positive rate the charges form one summary row, which item lines at the
                ' same rate later merge into. For example, charges 10 at 22 plus an item of 100 at
                ' 22 give one row of 110.
                oTableRiepilogoIva.Rows.Add(oTableFattura.Rows(0).Item("Aliquota"), decSpeseAccessorie.ToString)

            End If

        End If

        ' Stamp duty always goes into the N1 bucket and a zero-rate summary row. It is negative
        ' for a credit note and positive for an invoice or debit note, matching decSDIBolli.
        If CDec(oTableFattura.Rows(0).Item("bolli").ToString) > 0.0 Then

            If bolNotaCredito = True And bliNotaDebito = False Then
                decTotalePrezzoFatturaART15 -= CDec(oTableFattura.Rows(0).Item("bolli").ToString)
                ' The summary row stores the negated text for a credit note. Since its rate is 0,
                ' only the bucket total is used when writing.
                oTableRiepilogoIva.Rows.Add(0, -oTableFattura.Rows(0).Item("bolli").ToString)
            Else
                decTotalePrezzoFatturaART15 += CDec(oTableFattura.Rows(0).Item("bolli").ToString)
                oTableRiepilogoIva.Rows.Add(0, oTableFattura.Rows(0).Item("bolli").ToString)
            End If

            ' The N1 counter rises for both signs of stamp duty. A credit note whose only N1 entry
            ' is stamp duty still gets an N1 block with a negative ImponibileImporto.
            decTotalePrezzoFatturaA15m += 1

        End If

        'CREO RIGHE
        Dim rowIndex As Integer = 0
        ' Rows with an empty description are skipped completely, with no line and no totals.
        ' NumeroLinea comes from the row index, so skipped rows leave gaps in the numbering.
        For rowIndex = 0 To oTable.Rows.Count - 1
            'CREAZIONE DATO FATTURA

            If Not oTable.Rows(rowIndex).Item("pn_descrizione").ToString = String.Empty Then

                ' Per-line values are reset on every pass, so nothing carries over from one item
                ' to the next.
                Dim sCodiceArticolo As String = String.Empty
                Dim decPrezzo As Decimal = 0.0
                Dim decPrezzoTotale As Decimal = 0.0
                Dim decAliquota As Decimal = 0.0

                ' A null rate means the item has no matching VAT code, so the invoice rate is
                ' used.
                If Not IsDBNull(oTable.Rows(rowIndex)("Aliquota")) Then
                    ' The item's own rate wins. For notes it is always the note header's rate,
                    ' injected into the query.
                    decAliquota = CDec(oTable.Rows(rowIndex)("Aliquota"))
                Else
                    ' A null item rate falls back to the header rate. The line's VAT code,
                    ' however, stays null, so a zero-rate line in this case lands in the N2.1
                    ' bucket.
                    decAliquota = CDec(oTableFattura.Rows(0)("Aliquota"))
                End If


                ' The unit price is rounded to two decimals before it is multiplied by the
                ' quantity. For example, 3.456 × 2 gives 3.46 × 2 = 6.92, not 6.912.
                decPrezzo = FormatNumber(oTable.Rows(rowIndex).Item("Prezzo").ToString, 2)
                ' pn_qnt is late-bound, so a fractional quantity such as 1.5 works: 6.92 unit
                ' price × 1.5 gives 10.38.
                decPrezzoTotale = CDec(decPrezzo * oTable.Rows(rowIndex).Item("pn_qnt"))

                ' Every line repeats the header Note at its end and strips "&" from each part. For
                ' example, it reads "CODE-Description Rif. DDT/CDC: A/N - Rif. Ord. Cliente:
                ' ref-item-note".
                Dim sDescrizione As String = oTable.Rows(rowIndex).Item("pn_codice").ToString.Replace("&", "") & "-" & oTable.Rows(rowIndex).Item("pn_descrizione").ToString.Replace("&", "") & " Rif. DDT/CDC: " & oTable.Rows(rowIndex).Item("RiferimentoMS").ToString.Replace("&", "") & " - Rif. Ord. Cliente: " & oTable.Rows(rowIndex).Item("RiferimentoOrdine").ToString.Replace("&", "") & "-" & oTable.Rows(rowIndex).Item("RiferimentoPart").ToString.Replace("&", "") & "-" & oTableFattura.Rows(0).Item("Note").ToString.Replace("&", "")
                'DICHIARAZIONE CLIENTE ESTERO
                If Not oTableFattura.Rows(0).Item("valuta").ToString = "" And oTableFattura.Rows(0).Item("valuta").ToString <> "EUR" Then
                    Dim decPrezzoTotaleCambio As Decimal = 0
                    ' The converted total is the rounded unit price × exchange rate × quantity.
                    ' For example, 10.00 × 1.10 × 3 gives 33.00, written under CodiceArticolo with
                    ' CodiceTipo "USD" whatever the actual currency.
                    decPrezzoTotaleCambio = CDec(decPrezzo * CDec(oTableFattura.Rows(0).Item("tasso_cambio").ToString)) * oTable.Rows(rowIndex).Item("pn_qnt")
                    defDettaglioLinee = New XElement("DettaglioLinee",
                                                     New XElement("NumeroLinea", rowIndex + 1),
                                                     New XElement("CodiceArticolo",
                                                               New XElement("CodiceTipo", "USD"),
                                                               New XElement("CodiceValore", getSDIPrezzo(decPrezzoTotaleCambio))),
                                                     New XElement("Descrizione", sDescrizione),
                                                     New XElement("Quantita", getSDIPrezzo(oTable.Rows(rowIndex).Item("pn_qnt"))),
                                                     New XElement("PrezzoUnitario", getSDIPrezzo(decPrezzo)),
                                                     New XElement("PrezzoTotale", getSDIPrezzo(decPrezzoTotale)),
                                                     New XElement("AliquotaIVA", getSDIPrezzo(decAliquota)))
                Else
                    ' Plain line: unit price, line total and rate are written in the document
                    ' currency with two decimals, and so is the quantity (3 becomes "3.00").
                    defDettaglioLinee = New XElement("DettaglioLinee",
                                                      New XElement("NumeroLinea", rowIndex + 1),
                                                      New XElement("Descrizione", sDescrizione),
                                                      New XElement("Quantita", getSDIPrezzo(oTable.Rows(rowIndex).Item("pn_qnt"))),
                                                      New XElement("PrezzoUnitario", getSDIPrezzo(decPrezzo)),
                                                      New XElement("PrezzoTotale", getSDIPrezzo(decPrezzoTotale)),
                                                      New XElement("AliquotaIVA", getSDIPrezzo(decAliquota)))
                End If

                'verifico l'aliquota della fattura
                If Val(decAliquota) <= 0 Then

                    ' Natura is added only when the rate is zero or below. The item's VAT code
                    ' picks both the Natura value and the bucket that receives the line total.
                    If oTable.Rows(rowIndex).Item("CodiceIvaItem").ToString = "ART15" Then

                        ' ART15 line: added to the N1 total, with the counter raised so the
                        ' summary block appears.
                        decTotalePrezzoFatturaART15 += decPrezzoTotale
                        decTotalePrezzoFatturaA15m += 1
                        defDettaglioLinee.Add(New XElement("Natura", "N1"))

                    ElseIf oTable.Rows(rowIndex).Item("CodiceIvaItem").ToString = "ART8" Then

                        ' ART8 line: added to the N3.5 total.
                        decTotalePrezzoFatturaART8 += decPrezzoTotale
                        decTotalePrezzoFatturaA8m += 1
                        defDettaglioLinee.Add(New XElement("Natura", "N3.5"))

                    Else
                        ' Any other zero-rate code, including a null one: added to the N2.1 total.
                        decTotalePrezzoFattura += decPrezzoTotale
                        decTotalePrezzoFatturam += 1
                        defDettaglioLinee.Add(New XElement("Natura", "N2.1"))

                    End If
                End If

                ' The line is appended before the summary merge. Line order in the XML therefore
                ' follows the item query's row order.
                defDatiBeniServizi.Add(defDettaglioLinee)

                'riepilogo iva
                Dim intVerifica = 0
                ' intI mirrors the For Each position, so Rows(intI) is the current row of the
                ' iteration.
                Dim intI = 0
                ' On the first item of an invoice without charges or stamp duty, the table is
                ' empty and the line always creates a new row.
                If oTableRiepilogoIva.Rows.Count > 0 Then
                    For Each rowItem As DataRow In oTableRiepilogoIva.Rows
                        ' Merges the line into the first summary row with the same rate, or adds a
                        ' new row if there is none. Zero-rate items can merge into the stamp-duty
                        ' row or the charges row, but zero-rate rows are written from the bucket
                        ' totals anyway.
                        If oTableRiepilogoIva.Rows(intI).Item("Aliquota") = decAliquota Then
                            ' The column holds text, and late-bound + turns it back into a number.
                            ' For example, "100" plus 50 stores 150, so two lines at 22 give one
                            ' row of 150 and Imposta 33.00.
                            oTableRiepilogoIva.Rows(intI).Item("Imponibile") += decPrezzoTotale
                            ' A match stops the scan. Only the first row with this rate is ever
                            ' updated.
                            intVerifica = 1
                            Exit For
                        Else
                            ' Reset on every mismatch, so after a full scan without a match the
                            ' value is 0.
                            intVerifica = 0
                        End If
                        ' Advances only on a mismatch. Exit For skips it on a match.
                        intI += 1
                    Next
                Else
                    ' An empty summary table always leads to a new row.
                    intVerifica = 0
                End If

                If intVerifica = 0 Then
                    ' No row had this rate, so a new one starts with this line's total as its
                    ' taxable amount.
                    oTableRiepilogoIva.Rows.Add(decAliquota, decPrezzoTotale)
                End If


            End If
        Next

        'Spese accessorie
        'se presenti spese
        If CDec(oTableFattura.Rows(0).Item("spese_incasso").ToString) > 0 Then

            ' Charge lines use the invoice's rate and VAT code, not an item's, so their Natura
            ' matches the charges entry already added to the summary.
            Dim defDettaggioLineeSpeseIncasso As XElement

            ' After the For loop, rowIndex equals the item count. For example, with 3 item rows,
            ' this first charge line is numbered 4.
            defDettaggioLineeSpeseIncasso = New XElement("DettaglioLinee",
                                      New XElement("NumeroLinea", rowIndex + 1),
                                      New XElement("Descrizione", "Spese di incasso"),
                                      New XElement("Quantita", getSDIPrezzo(1)),
                                      New XElement("PrezzoUnitario", getSDIPrezzo(CDec(oTableFattura.Rows(0).Item("spese_incasso").ToString))),
                                      New XElement("PrezzoTotale", getSDIPrezzo(CDec(oTableFattura.Rows(0).Item("spese_incasso").ToString))),
                                      New XElement("AliquotaIVA", getSDIPrezzo(CDec(oTableFattura.Rows(0).Item("Aliquota").ToString))))


            'verifico l'aliquota della fattura
            If Val(oTableFattura.Rows(0).Item("Aliquota")) <= 0 Then
                'Esente
                If oTableFattura.Rows(0).Item("CodiceIvaFattura").ToString = "ART15" Then
                    defDettaggioLineeSpeseIncasso.Add(New XElement("Natura", "N1"))

                ElseIf oTableFattura.Rows(0).Item("CodiceIvaFattura").ToString = "ART8" Then
                    defDettaggioLineeSpeseIncasso.Add(New XElement("Natura", "N3.5"))

                Else
                    defDettaggioLineeSpeseIncasso.Add(New XElement("Natura", "N2.1"))

                End If
            End If

            defDatiBeniServizi.Add(defDettaggioLineeSpeseIncasso)
            ' Each emitted charge line advances rowIndex, so the next charge or stamp-duty line
            ' takes the following number.
            rowIndex += 1

        End If

        'Spese
        'se presenti spese
        If CDec(oTableFattura.Rows(0).Item("spese_trasporto").ToString) > 0 Then

            ' Transport charges are written as their own line, though the summary counted them
            ' inside the combined charges total.
            Dim defDettaggioLineeSpesetrasporto As XElement


            ' The number continues from the items and any collection-charge line. For example, 3
            ' items plus collection charges give 5.
            defDettaggioLineeSpesetrasporto = New XElement("DettaglioLinee",
                                      New XElement("NumeroLinea", rowIndex + 1),
                                      New XElement("Descrizione", "Spese di Trasporto"),
                                      New XElement("Quantita", getSDIPrezzo(1)),
                                      New XElement("PrezzoUnitario", getSDIPrezzo(CDec(oTableFattura.Rows(0).Item("spese_trasporto").ToString))),
                                      New XElement("PrezzoTotale", getSDIPrezzo(CDec(oTableFattura.Rows(0).Item("spese_trasporto").ToString))),
                                      New XElement("AliquotaIVA", getSDIPrezzo(CDec(oTableFattura.Rows(0).Item("Aliquota").ToString))))

            'verifico l'aliquota della fattura
            If Val(oTableFattura.Rows(0).Item("Aliquota")) <= 0 Then
                'Esente
                If oTableFattura.Rows(0).Item("CodiceIvaFattura").ToString = "ART15" Then

                    defDettaggioLineeSpesetrasporto.Add(New XElement("Natura", "N1"))

                ElseIf oTableFattura.Rows(0).Item("CodiceIvaFattura").ToString = "ART8" Then

                    defDettaggioLineeSpesetrasporto.Add(New XElement("Natura", "N3.5"))

                Else
                    defDettaggioLineeSpesetrasporto.Add(New XElement("Natura", "N2.1"))
                End If
            End If

            defDatiBeniServizi.Add(defDettaggioLineeSpesetrasporto)
            ' Keeps the numbering consecutive for the tax-charge and stamp-duty lines that follow.
            rowIndex += 1

        End If

        If CDec(oTableFattura.Rows(0).Item("spese_imposta").ToString) > 0 Then

            ' Tax charges follow the same pattern: one unit, the invoice rate and the invoice's
            ' Natura rule.
            Dim defDettaggioLineeSpeseImposta As XElement


            ' The line number follows any earlier charge lines. For example, with 3 items and no
            ' other charges it is 4.
            defDettaggioLineeSpeseImposta = New XElement("DettaglioLinee",
                                      New XElement("NumeroLinea", rowIndex + 1),
                                      New XElement("Descrizione", "Spese di Imposta"),
                                      New XElement("Quantita", getSDIPrezzo(1)),
                                      New XElement("PrezzoUnitario", getSDIPrezzo(CDec(oTableFattura.Rows(0).Item("spese_imposta").ToString))),
                                      New XElement("PrezzoTotale", getSDIPrezzo(CDec(oTableFattura.Rows(0).Item("spese_imposta").ToString))),
                                      New XElement("AliquotaIVA", getSDIPrezzo(CDec(oTableFattura.Rows(0).Item("Aliquota").ToString))))

            'verifico l'aliquota della fattura
            If Val(oTableFattura.Rows(0).Item("Aliquota")) <= 0 Then
                'Esente
                If oTableFattura.Rows(0).Item("CodiceIvaFattura").ToString = "ART15" Then

                    defDettaggioLineeSpeseImposta.Add(New XElement("Natura", "N1"))

                ElseIf oTableFattura.Rows(0).Item("CodiceIvaFattura").ToString = "ART8" Then

                    defDettaggioLineeSpeseImposta.Add(New XElement("Natura", "N3.5"))

                Else
                    defDettaggioLineeSpeseImposta.Add(New XElement("Natura", "N2.1"))

                End If
            End If

            defDatiBeniServizi.Add(defDettaggioLineeSpeseImposta)
            ' The stamp-duty line below reads this updated index and does not advance it further.
            rowIndex += 1

        End If


        If CDec(oTableFattura.Rows(0).Item("bolli").ToString) > 0.0 Then

            If bolNotaCredito = True And bliNotaDebito = False Then
                ' Recomputed with the same sign rule as before, so this line and ImportoBollo
                ' always agree.
                decSDIBolli = CDec(-oTableFattura.Rows(0).Item("bolli").ToString)
            Else
                decSDIBolli = CDec(oTableFattura.Rows(0).Item("bolli").ToString)
            End If

            ' The stamp-duty line is always rate 0 with Natura N1. This matches the N1 bucket and
            ' the zero-rate summary row added earlier.
            Dim defDettaggioLineeBolli = New XElement("DettaglioLinee",
                                      New XElement("NumeroLinea", rowIndex + 1),
                                      New XElement("Descrizione", "imposta di bollo"),
                                      New XElement("Quantita", getSDIPrezzo(1)),
                                      New XElement("PrezzoUnitario", getSDIPrezzo(decSDIBolli)),
                                      New XElement("PrezzoTotale", getSDIPrezzo(decSDIBolli)),
                                      New XElement("AliquotaIVA", getSDIPrezzo(0)),
                                      New XElement("Natura", "N1"))


            defDatiBeniServizi.Add(defDettaggioLineeBolli)

        End If

        'DatiRiepilogo
        ' AliquotaIVA, Natura, ImponibileImporto, Imposta, EsigibilitaIVA
        Dim strSoloIVaList As String = "D"
        ' Split-payment clients get EsigibilitaIVA "S"; all others get "D".
        If Val(oTableCliente.Rows(0).Item("TipoFattura")) = 1 Then strSoloIVaList = "S"

        Dim DefDatiRiepilogo As XElement
        ' Rows with a zero rate do not use their own Imponibile. They emit the three nature
        ' buckets (N1, N3.5, N2.1) from the running totals instead. Each bucket's counter is reset
        ' once it is written, so several zero-rate rows still give at most one block per nature.
        For Each rowObj As DataRow In oTableRiepilogoIva.Rows
            ' Val of the stored rate text decides the branch. A rate stored as "0" or "0.00" both
            ' count as zero.
            If Val(rowObj("Aliquota")) = 0 Then

                ' The N1 block is written once, on the first zero-rate row, and its counter is
                ' then cleared.
                If Not decTotalePrezzoFatturaA15m = 0 Then

                    DefDatiRiepilogo = New XElement("DatiRiepilogo")
                    ' AliquotaIVA is written from this row's rate, which here is always 0, giving
                    ' "0.00".
                    DefDatiRiepilogo.Add(New XElement("AliquotaIVA", getSDIPrezzo(CDec(rowObj("Aliquota")))))
                    DefDatiRiepilogo.Add(New XElement("Natura", "N1"))
                    DefDatiRiepilogo.Add(New XElement("ImponibileImporto", getSDIPrezzo(decTotalePrezzoFatturaART15)))
                    ' Imposta is the bucket total × 0 / 100, so it is always written as "0.00".
                    DefDatiRiepilogo.Add(New XElement("Imposta", getSDIPrezzo(decTotalePrezzoFatturaART15 * Val(rowObj("Aliquota")) / 100)))
                    DefDatiRiepilogo.Add(New XElement("EsigibilitaIVA", strSoloIVaList))
                    defDatiBeniServizi.Add(DefDatiRiepilogo)
                    ' Clearing the counter keeps a later zero-rate row from writing a second N1
                    ' block.
                    decTotalePrezzoFatturaA15m = 0
                End If

                ' The N3.5 block follows the same write-once rule.
                If decTotalePrezzoFatturaA8m > 0 Then
                    DefDatiRiepilogo = New XElement("DatiRiepilogo")
                    DefDatiRiepilogo.Add(New XElement("AliquotaIVA", getSDIPrezzo(CDec(rowObj("Aliquota")))))
                    DefDatiRiepilogo.Add(New XElement("Natura", "N3.5"))
                    DefDatiRiepilogo.Add(New XElement("ImponibileImporto", getSDIPrezzo(decTotalePrezzoFatturaART8)))
                    DefDatiRiepilogo.Add(New XElement("Imposta", getSDIPrezzo(decTotalePrezzoFatturaART8 * Val(rowObj("Aliquota")) / 100)))
                    DefDatiRiepilogo.Add(New XElement("EsigibilitaIVA", strSoloIVaList))
                    defDatiBeniServizi.Add(DefDatiRiepilogo)
                    decTotalePrezzoFatturaA8m = 0
                End If

                ' The N2.1 block follows the same write-once rule.
                If decTotalePrezzoFatturam > 0 Then
                    DefDatiRiepilogo = New XElement("DatiRiepilogo")
                    DefDatiRiepilogo.Add(New XElement("AliquotaIVA", getSDIPrezzo(CDec(rowObj("Aliquota")))))
                    DefDatiRiepilogo.Add(New XElement("Natura", "N2.1"))
                    DefDatiRiepilogo.Add(New XElement("ImponibileImporto", getSDIPrezzo(decTotalePrezzoFattura)))
                    DefDatiRiepilogo.Add(New XElement("Imposta", getSDIPrezzo(decTotalePrezzoFattura * Val(rowObj("Aliquota")) / 100)))
                    DefDatiRiepilogo.Add(New XElement("EsigibilitaIVA", strSoloIVaList))
                    defDatiBeniServizi.Add(DefDatiRiepilogo)
                    decTotalePrezzoFatturam = 0
                End If
            Else
                ' A non-zero rate gives one block per summary row, with Imposta = Imponibile ×
                ' rate / 100. For example, 100.00 at 22 gives 22.00.
                DefDatiRiepilogo = New XElement("DatiRiepilogo")
                ' A positive rate such as 22 is written as "22.00".
                DefDatiRiepilogo.Add(New XElement("AliquotaIVA", getSDIPrezzo(CDec(rowObj("Aliquota")))))
                ' Imponibile holds text built by the merge step. CDec turns it back into a number
                ' for formatting.
                DefDatiRiepilogo.Add(New XElement("ImponibileImporto", getSDIPrezzo(CDec(rowObj("Imponibile")))))
                ' The result is rounded only by getSDIPrezzo. For example, 33.333 becomes "33.33",
                ' so the per-rate tax may differ slightly from a sum of per-line taxes.
                DefDatiRiepilogo.Add(New XElement("Imposta", getSDIPrezzo(CDec(rowObj("Imponibile") * Val(rowObj("Aliquota")) / 100))))
                DefDatiRiepilogo.Add(New XElement("EsigibilitaIVA", strSoloIVaList))
                defDatiBeniServizi.Add(DefDatiRiepilogo)
            End If
        Next


        '##########################################################################################
        '#######################DATI PAGAMENTO#####################################################
        '##########################################################################################


        Dim sCodicePagamento As String = String.Empty
        ' The payment code is inferred from words in the payment description; see
        ' getFatturaElettronicaPagamento.
        sCodicePagamento = getFatturaElettronicaPagamento(oTableFattura.Rows(0).Item("ModalitaPagamento").ToString.ToUpper)


        ' A single instalment gives TP02. More than one rate in the payment type gives TP01.
        Dim TipoPagamento As String = "TP02"

        ' For example, a payment type with 3 rates gives TP01. A null or non-numeric value counts
        ' as 0 and keeps TP02.
        If Val(oTableFattura.Rows(0).Item("Rate").ToString) > 1 Then TipoPagamento = "TP01"

        Dim defDatiPagamento As XElement
        ' MP05 is also the default for unmatched descriptions, so those get the bank block too.
        If sCodicePagamento = "MP05" Then
            ' Bank transfer adds fixed bank and IBAN values. ImportoPagamento is always the whole
            ' document total in a single DettaglioPagamento, even for TP01.
            defDatiPagamento = New XElement("DatiPagamento",
                                                             New XElement("CondizioniPagamento", TipoPagamento), New XElement("DettaglioPagamento",
                                                                                                                           New XElement("ModalitaPagamento", sCodicePagamento),
                                                                                                                           New XElement("ImportoPagamento", getSDIPrezzo(decTotaleFattura)),
                                                                                                                           New XElement("IstitutoFinanziario", "Banca Intesa Sanpaolo"),
                                                                                                                           New XElement("IBAN", "IT00X0000000000000000000000"),
                                                                                                                           New XElement("CodicePagamento", oTableFattura.Rows(0).Item("ModalitaPagamento").ToString.ToUpper)
                                                                                                                                                                                        )
                                            )
        Else
            ' The non-transfer variant has the same structure without the bank elements.
            ' CodicePagamento still holds the upper-cased payment description.
            defDatiPagamento = New XElement("DatiPagamento",
                                                             New XElement("CondizioniPagamento", TipoPagamento), New XElement("DettaglioPagamento",
                                                                                                                           New XElement("ModalitaPagamento", sCodicePagamento),
                                                                                                                           New XElement("ImportoPagamento", getSDIPrezzo(decTotaleFattura)),
                                                                                                                           New XElement("CodicePagamento", oTableFattura.Rows(0).Item("ModalitaPagamento").ToString.ToUpper)
                                                                   )
            )

        End If


        ' The body order is DatiGenerali, DatiBeniServizi, DatiPagamento, taken from the
        ' constructor arguments.
        Dim defFatturaElettronicaBody As XElement = New XElement("FatturaElettronicaBody",
                                                                 defDatiAccessori,
                                                                 defDatiBeniServizi,
                                                                 defDatiPagamento
                                                                )

        ' The root element is written as text so the "p:" prefix and the namespace declarations
        ' appear exactly as given. Header and body are built without a namespace, so they
        ' serialize unprefixed inside it. The stylesheet instruction comes first, and there is no
        ' XML declaration.
        DatiFattura = ""
        DatiFattura += "<?xml-stylesheet type='text/xsl' href='fatturaordinaria_v1.2.xsl'?>" & vbNewLine
        DatiFattura += "<p:FatturaElettronica versione = ""FPR12"" xmlns:ds = ""http://www.w3.org/2000/09/xmldsig#"" xmlns:p = ""http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2"" xmlns:xsi = ""http://www.w3.org/2001/XMLSchema-instance"" xsi:schemaLocation = ""http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2 fatturaordinaria_v1.2.xsd"">" & vbNewLine
        ' XElement.ToString indents the header and body. The text is joined with line breaks
        ' between the root tag, header, body and closing tag.
        DatiFattura += defFatturaElettronicaHeader.ToString & vbNewLine & defFatturaElettronicaBody.ToString & vbNewLine
        DatiFattura += "</p:FatturaElettronica>"

        '******************************************************************************************
        '*****************CREA FILE FORMATO PA****************************************************
        '******************************************************************************************
        If bolCreateFile Then
            ' The folder path is joined to the file name without a separator, so
            ' m_Local_Dir_Fatture_Pa must end with one.
            sFoldFatture = mdlGenerale.m_Local_Dir_Fatture_Pa

            ' The folder is created when it is missing. CreateDirectory also creates any missing
            ' parent folders.
            If Not My.Computer.FileSystem.DirectoryExists(sFoldFatture) Then
                My.Computer.FileSystem.CreateDirectory(sFoldFatture)
            End If


            ' This re-reads the same setting, so sFoldFatture is unchanged by the existence check.
            sFoldFatture = mdlGenerale.m_Local_Dir_Fatture_Pa
            Dim sPartIva As String = String.Empty

            ' The file name uses the company VAT number upper-cased and prefixed with "IT".
            sPartIva = mdlGenerale.oTableAzienda.Rows(0).Item("PartitaIva").ToString.ToUpper

            ' The file suffix follows the same case split as Numero: "C" for credit notes, "D" for
            ' debit notes, "SP" for split payment, none otherwise.
            If bolNotaCredito Then
                If bliNotaDebito = False Then

                    ' The file name is "IT" + VAT number + "_" + the number padded to 4 digits +
                    ' suffix, so note 7 gives "_0007C.xml". CInt throws if Numero is not numeric.
                    sFileFatture = sFoldFatture & "IT" & sPartIva & "_" & Format(CInt(oTableFattura.Rows(0).Item("Numero").ToString), "0000") & "C.xml"

                Else 'Nota di Debito

                    ' A debit note with number 7 gives "_0007D.xml".
                    sFileFatture = sFoldFatture & "IT" & sPartIva & "_" & Format(CInt(oTableFattura.Rows(0).Item("Numero").ToString), "0000") & "D.xml"

                End If

            Else
                If Val(oTableCliente.Rows(0).Item("TipoFattura")) = 1 Then
                    ' Split-payment invoice 15 gives "_0015SP.xml", using the same TipoFattura
                    ' test as the "/SP" Numero.
                    sFileFatture = sFoldFatture & "IT" & sPartIva & "_" & Format(CInt(oTableFattura.Rows(0).Item("Numero").ToString), "0000") & "SP.xml"
                Else
                    ' Ordinary invoice 15 gives "_0015.xml". A number above 9999 keeps all of its
                    ' digits.
                    sFileFatture = sFoldFatture & "IT" & sPartIva & "_" & Format(CInt(oTableFattura.Rows(0).Item("Numero").ToString), "0000") & ".xml"
                End If
            End If

            ' File.CreateText overwrites any existing file of the same name and writes UTF-8.
            Dim sw As StreamWriter = File.CreateText(sFileFatture)
            ' The whole XML text is written in one call, the same string the method returns.
            sw.Write(DatiFattura)
            sw.Flush()
            ' Closing the writer releases the file before the folder is shown or the caller reads
            ' it.
            sw.Close()
        End If

        ' This only opens a folder when bolCreateFile is also True, because otherwise sFoldFatture
        ' is still empty.
        If bolShowFile AndAlso bolCreateFile Then
            ' The folder, not the file, is opened, using the path set in the file block.
            Dim prc As New Process()
            prc.StartInfo.FileName = sFoldFatture
            ' The "OPEN" verb asks the shell to open the folder path.
            prc.StartInfo.Verb = "OPEN"
            prc.Start()

        End If


        ' The XML is returned whether or not a file was written. Callers with bolCreateFile False
        ' get only this string.
        Return DatiFattura

    End Function

    ''' <summary>
    ''' Returns True only when the client exists and has an address, a CAP of exactly 5 characters,
    ''' a city and a province. This applies to foreign clients too, so one without a 5-character CAP
    ''' is rejected before the "00000" substitution.
    ''' </summary>
    Public Function ControllaAnagraficaCliente(ByVal idCliente As String) As Boolean

        ' Starts as False, so the function fails closed unless the check below passes.
        ControllaAnagraficaCliente = False
        Dim oTableCliente As New DataTable

        ' Only the five address columns are read. località is aliased to Citta to match the other
        ' client query.
        oTableCliente = getDataTable("Clienti", "SELECT Indirizzo,Cap,località AS Citta,Provincia FROM Clienti WHERE id_sys='" & getSQLValore(idCliente) & "'")
        If oTableCliente.Rows.Count > 0 Then
            ' "citta" finds the Citta alias because DataRow column lookup ignores case when there
            ' is no exact match. Each test uses ToString, so null columns count as empty.
            If oTableCliente.Rows(0).Item("Indirizzo").ToString = String.Empty Or oTableCliente.Rows(0).Item("Cap").ToString = String.Empty Or Not oTableCliente.Rows(0).Item("Cap").ToString.Length = 5 Or oTableCliente.Rows(0).Item("citta").ToString = String.Empty Or oTableCliente.Rows(0).Item("Provincia").ToString = String.Empty Then
                Return False
            Else
                Return True
            End If
        Else
            ' An unknown client id fails the check, and CreaFattura then returns empty.
            Return False
        End If

    End Function

    ''' <summary>
    ''' Converts an amount to the dot-decimal text the XML expects, assuming Italian-style
    ''' FormatNumber output. For example, 1234.5 formats as "1.234,50"; removing the dots gives
    ''' "1234,50", and the comma then becomes the dot, giving "1234.50". Every amount in the
    ''' document passes through here, so totals are always written with two decimals.
    ''' </summary>
    Private Function getSDIPrezzo(ByVal Importo As Decimal) As String
        getSDIPrezzo = String.Empty
        ' Negative amounts keep their sign. For example, -2 formats as "-2,00" and comes out as
        ' "-2.00", which is how credit-note stamp duty is written.
        Return FormatNumber(Importo, 2).ToString.Replace(".", "").Replace(",", ".")
    End Function

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value stays inside a quoted MySQL string
    ''' literal. Nothing becomes an empty string.
    ''' </summary>
    Private Function getSQLValore(ByVal sValore As String) As String
        If sValore Is Nothing Then Return String.Empty
        ' A name with an apostrophe gets it doubled ("O'Neil" becomes "O''Neil"), and a path "a\b"
        ' becomes "a\\b", so the quoted literal stays closed.
        Return sValore.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Later tests override earlier ones, so order matters. If a description matches several words,
    ''' the Ri.Ba. test wins, then bank transfer, then card. An unmatched description stays MP05.
    ''' </summary>
    Private Function getFatturaElettronicaPagamento(ByVal sCodice As String) As String

        'Modalità di Pagamento
        '2.4.1 ‘MP01’ = contante
        '2.4.2 ‘MP02’ = assegno 
        '2.4.3 ‘MP05’ = bonifico 
        '2.4.4 ‘MP08’ = carta di pagamento
        '2.4.5 ‘MP12’ = Ri.Ba.

        getFatturaElettronicaPagamento = "MP05"
        ' The caller upper-cases the description, so these tests match any letter case. "RIMESSA
        ' DIRETTA" matches nothing and stays MP05.
        If sCodice.Contains("CONTANTI") Then getFatturaElettronicaPagamento = "MP01"
        If sCodice.Contains("ASSEGNO") Then getFatturaElettronicaPagamento = "MP02"
        ' Either word selects card payment. A later match for BONIFICO or RI.BA. still replaces
        ' it.
        If sCodice.Contains("CARTA") Or sCodice.Contains("BANCOMAT") Then getFatturaElettronicaPagamento = "MP08"
        ' Setting MP05 again here lets bank transfer override cash, cheque or card. For example,
        ' "BONIFICO CARTA" gives MP05.
        If sCodice.Contains("BONIFICO") Then getFatturaElettronicaPagamento = "MP05"
        ' The Ri.Ba. test runs last and so always wins. The dotted form must match exactly, so
        ' "RIBA" without dots does not.
        If sCodice.Contains("RI.BA.") Then getFatturaElettronicaPagamento = "MP12"
        ' Accepts the spaced spelling "RI. BA." with the same MP12 result.
        If sCodice.Contains("RI. BA.") Then getFatturaElettronicaPagamento = "MP12"


    End Function


End Class
