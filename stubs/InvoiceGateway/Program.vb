' Stand-in for the e-invoice web service that frmReportFatturePA calls (https://www.invoice-gateway.example/api/*,
' POST JSON): a small HTTP server on 127.0.0.1 that keeps its invoices in a folder.
'   InvoiceGateway.exe [porta] [cartella]        (default 8755 and .\dati)
'   /api/getLicense              always refuses: it is a licence server.
'   /api/SendInvoice {Xml}       stores a well-formed FatturaElettronica as inviate\<uuid>.xml, state "MT"; answers the uuid.
'   /api/getStato {Codice}       the states of the stored invoices whose CedentePrestatore has that VAT number.
'   /api/getInvoiceNotification {Uuid}   a notification XML for a stored uuid (its kind follows the state).
'   /api/getRecevingInvoice {guid}       the invoices placed in ricevute\*.xml.
'   /admin/setStato {uuid, Stato}        sets the state of a stored invoice (RC, MC, NS...), as the SDI would.
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Serves one request at a time in a loop that never ends. Each body is read as UTF-8 JSON (a blank
''' body becomes an empty object), and Rispondi picks the answer by the lower-cased path. Any
''' exception becomes a Success=False JSON carrying its message, while a path Rispondi does not know
''' gives Nothing and so a 404 with an empty body. State lives only in files: each sent invoice is
''' &lt;uuid&gt;.xml beside &lt;uuid&gt;.stato, which getStato, getInvoiceNotification and
''' admin/setStato read or rewrite.
''' </summary>
Module Program

    Private m_Inviate As String
    Private m_Ricevute As String

    Sub Main(args As String())
        Dim nPorta As Integer = If(args.Length > 0, CInt(args(0)), 8755)
        Dim sCartella As String = Path.GetFullPath(If(args.Length > 1, args(1), "dati"))
        m_Inviate = Path.Combine(sCartella, "inviate")
        m_Ricevute = Path.Combine(sCartella, "ricevute")
        Directory.CreateDirectory(m_Inviate)
        Directory.CreateDirectory(m_Ricevute)

        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & nPorta & "/")
        listener.Start()
        Console.WriteLine("InvoiceGateway su http://127.0.0.1:" & nPorta & "/ cartella " & sCartella)

        Do
            Dim ctx = listener.GetContext()
            Dim sRisposta As String
            Try
                Dim sBody As String
                Using r As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                    sBody = r.ReadToEnd()
                End Using
                Dim req As JObject = If(sBody.Trim = "", New JObject, JObject.Parse(sBody))
                sRisposta = Rispondi(ctx.Request.Url.AbsolutePath.ToLower, req)
            Catch ex As Exception
                sRisposta = JsonConvert.SerializeObject(New With {.Success = False, .Error = ex.Message})
            End Try
            If sRisposta Is Nothing Then
                ctx.Response.StatusCode = 404
                sRisposta = ""
            End If
            Dim buf = Encoding.UTF8.GetBytes(sRisposta)
            ctx.Response.ContentType = "application/json"
            ctx.Response.OutputStream.Write(buf, 0, buf.Length)
            ctx.Response.Close()
        Loop
    End Sub

    Private Function Rispondi(sPath As String, req As JObject) As String
        Select Case sPath
            Case "/api/getlicense"
                Return JsonConvert.SerializeObject(New With {.Success = False, .Error = "Licenza non attiva", .sdiFattureAttivate = 0, .sdiFattureCount = 0})

            Case "/api/sendinvoice"
                Dim sXml As String = CStr(req("Xml"))
                Dim doc As XDocument
                Try
                    doc = XDocument.Parse(sXml)
                Catch ex As Exception
                    Return JsonConvert.SerializeObject(New With {.Success = False, .Error = "XML non valido: " & ex.Message})
                End Try
                If doc.Root.Name.LocalName <> "FatturaElettronica" Then
                    Return JsonConvert.SerializeObject(New With {.Success = False, .Error = "Il documento non è una FatturaElettronica"})
                End If
                Dim sUuid As String = Guid.NewGuid.ToString
                File.WriteAllText(Path.Combine(m_Inviate, sUuid & ".xml"), sXml, Encoding.UTF8)
                File.WriteAllText(Path.Combine(m_Inviate, sUuid & ".stato"), "MT")
                Return JsonConvert.SerializeObject(New With {.Success = True, .UUID = sUuid})

            Case "/api/getstato"
                Dim sCodice As String = CStr(req("Codice"))
                Dim stati = From f In Directory.GetFiles(m_Inviate, "*.xml")
                            Where Cedente(XDocument.Load(f)) = sCodice
                            Select New With {.uuid = Path.GetFileNameWithoutExtension(f), .Stato = Stato(Path.GetFileNameWithoutExtension(f))}
                Dim sStati As String = If(stati.Any, JsonConvert.SerializeObject(stati.ToList), "Nessuno stato da sincronizzare")
                Return JsonConvert.SerializeObject(New With {.Success = True, .Error = "", .Stati = sStati})

            Case "/api/getinvoicenotification"
                Dim sUuid As String = CStr(req("Uuid"))
                If Not Esiste(sUuid) Then Return JsonConvert.SerializeObject(New With {.Result = ""})
                Return JsonConvert.SerializeObject(New With {.Result = Notifica(sUuid)})

            Case "/api/getrecevinginvoice"
                Dim c = From f In Directory.GetFiles(m_Ricevute, "*.xml")
                        Let doc = XDocument.Load(f)
                        Select New With {.sdi_guid = Path.GetFileNameWithoutExtension(f), .partita_iva_fornitore = Cedente(doc),
                                         .sdi_xml = File.ReadAllText(f), .Data = If(Valore(doc, "Data"), File.GetLastWriteTime(f).ToString("yyyy-MM-dd"))}
                Dim sResponse As String = If(c.Any, JsonConvert.SerializeObject(New With {.c = c.ToList}), "Nessuna Fattura Da Ricevere")
                Return JsonConvert.SerializeObject(New With {.Success = "true", .Response = sResponse})

            Case "/admin/setstato"
                Dim sUuid As String = CStr(req("uuid"))
                If Not Esiste(sUuid) Then Return JsonConvert.SerializeObject(New With {.Success = False, .Error = "uuid sconosciuto"})
                File.WriteAllText(Path.Combine(m_Inviate, sUuid & ".stato"), CStr(req("Stato")))
                Return JsonConvert.SerializeObject(New With {.Success = True})
        End Select
        Return Nothing
    End Function

    Private Function Esiste(sUuid As String) As Boolean
        Return sUuid <> "" AndAlso sUuid.IndexOfAny(Path.GetInvalidFileNameChars) < 0 AndAlso File.Exists(Path.Combine(m_Inviate, sUuid & ".xml"))
    End Function

    Private Function Stato(sUuid As String) As String
        Return File.ReadAllText(Path.Combine(m_Inviate, sUuid & ".stato")).Trim
    End Function

    ''' <summary>The text of the first element with this local name, Nothing if there is none.</summary>
    Private Function Valore(doc As XContainer, sNome As String) As String
        Return doc.Descendants.Where(Function(x) x.Name.LocalName = sNome).Select(Function(x) x.Value).FirstOrDefault
    End Function

    ''' <summary>The VAT number of the seller (CedentePrestatore/DatiAnagrafici/IdFiscaleIVA/IdCodice).</summary>
    Private Function Cedente(doc As XDocument) As String
        Dim ced = doc.Descendants.FirstOrDefault(Function(x) x.Name.LocalName = "CedentePrestatore")
        If ced Is Nothing Then Return ""
        Dim iva = ced.Descendants.FirstOrDefault(Function(x) x.Name.LocalName = "IdFiscaleIVA")
        Return If(iva Is Nothing, "", Valore(iva, "IdCodice"))
    End Function

    ''' <summary>The SDI message for the invoice's state: delivery receipt, failed delivery, rejection or metadata.</summary>
    Private Function Notifica(sUuid As String) As String
        Dim sStato As String = Stato(sUuid)
        Dim sTipo As String
        Select Case sStato
            Case "RC" : sTipo = "RicevutaConsegna"
            Case "MC" : sTipo = "NotificaMancataConsegna"
            Case "NS" : sTipo = "NotificaScarto"
            Case Else : sTipo = "FileMetadati"
        End Select
        Dim ns As XNamespace = "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/messaggi/v1.0"
        Dim sFile As String = Path.Combine(m_Inviate, sUuid & ".xml")
        Dim x As New XElement(ns + sTipo, New XAttribute(XNamespace.Xmlns + "ns3", ns), New XAttribute("versione", "1.0"),
                              New XElement("IdentificativoSdI", Convert.ToInt64(sUuid.Substring(0, 8), 16)),
                              New XElement("NomeFile", Path.GetFileName(sFile)),
                              New XElement("DataOraRicezione", File.GetCreationTime(sFile).ToString("yyyy-MM-ddTHH:mm:ss")),
                              New XElement("MessageId", Convert.ToInt64(sUuid.Substring(9, 4) & sUuid.Substring(14, 4), 16)),
                              New XElement("Note", "Stato " & sStato))
        Return "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbLf & x.ToString
    End Function

End Module
