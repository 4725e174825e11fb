' Holds the program's entry point and shared helpers. Main sets Italian culture and DevExpress
' skins, creates the working folders next to the executable and stores their paths, and copies the
' database settings from My.Settings. It then fills oTableAzienda with one placeholder row, opens
' the database, shows the login form and, on OK, runs UpdateDatabase before the main MDI form. The
' helpers read the published version over HTTP, turn SDI invoice status codes into icons and
' labels, write or check SDI columns on invoice tables, send the under-stock paint report by SMTP
' and add VAT to an amount.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Threading
Imports DevExpress.UserSkins
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports MySql.Data.MySqlClient
Module mdlGenerale
    ''' <summary>
    ''' Version and description text taken from the remote update XML by getVersionXMLWeb.
    ''' </summary>
    Public Structure XMLVersionWeb
        Dim Versione As String
        Dim Descrizione As String
    End Structure
    ''' <summary>
    ''' Each folder path is built by Main from the executable folder and ends with a backslash, so
    ''' callers append a file name directly, as EmailSend does with the download folder.
    ''' </summary>
    Public m_Local_Dir_Temp As String

    Public m_Local_Dir_Data As String
    Public m_Local_Dir_Backup As String
    Public m_Local_Dir_Download As String
    Public m_Local_Dir_Help As String
    Public m_Local_Dir_Report As String
    Public m_Local_Dir_Fatture_Pa As String
    Public m_Server_Dir_File As String
    Public m_VersionWeb As String = String.Empty
    Public m_ChiusuraForzata As Boolean = False
    ''' <summary>
    ''' Company data with ten text columns. The row added in Main gives nine values, which fill
    ''' Denominazione through Pec and leave Email at its default.
    ''' </summary>
    Public oTableAzienda As New DataTable
    Sub Main()

        ' "it" picks Italian UI resources and "it-IT" drives number and date formatting, so
        ' FormatNumber in AggiungiIVA uses a comma as decimal separator.
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("it")
        Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
        ' Skins are set up before any form exists, so every form opened later takes this style.
        ' December gets the seasonal skin and other months the Office one.
        BonusSkins.Register()
        SkinManager.EnableFormSkins()
        If Today.Month = 12 Then
            UserLookAndFeel.Default.SetSkinStyle("Xmas 2008 Blue")
        Else
            UserLookAndFeel.Default.SetSkinStyle("Office 2010 Blue")
        End If

        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        ' CreateDirectory makes no change when the folder already exists, so these calls run
        ' safely on every start.
        m_Local_Dir_Temp = My.Application.Info.DirectoryPath + "\temp\"
        My.Computer.FileSystem.CreateDirectory(m_Local_Dir_Temp)

        m_Local_Dir_Data = My.Application.Info.DirectoryPath + "\data\"
        My.Computer.FileSystem.CreateDirectory(m_Local_Dir_Data)

        m_Local_Dir_Backup = My.Application.Info.DirectoryPath + "\backup\"
        My.Computer.FileSystem.CreateDirectory(m_Local_Dir_Backup)

        m_Local_Dir_Download = My.Application.Info.DirectoryPath + "\download\"
        My.Computer.FileSystem.CreateDirectory(m_Local_Dir_Download)

        m_Local_Dir_Help = My.Application.Info.DirectoryPath + "\help\"
        My.Computer.FileSystem.CreateDirectory(m_Local_Dir_Help)

        m_Local_Dir_Report = My.Application.Info.DirectoryPath + "\report\"
        My.Computer.FileSystem.CreateDirectory(m_Local_Dir_Report)

        m_Local_Dir_Fatture_Pa = My.Application.Info.DirectoryPath + "\fattura_elettroniche\"
        My.Computer.FileSystem.CreateDirectory(m_Local_Dir_Fatture_Pa)


        ' Connection settings go into module-level variables before dbConnOpen is called below.
        MSQL_Server = My.Settings.SQLServer
        MSQL_Database = My.Settings.SQLDatabase
        MSQL_User = My.Settings.SQLUtente
        MSQL_Password = My.Settings.SQLPassword


        oTableAzienda.Columns.Add("Denominazione")
        oTableAzienda.Columns.Add("CodiceFiscale")
        oTableAzienda.Columns.Add("PartitaIva")
        oTableAzienda.Columns.Add("Indirizzo")
        oTableAzienda.Columns.Add("Cap")
        oTableAzienda.Columns.Add("Citta")
        oTableAzienda.Columns.Add("Provincia")
        oTableAzienda.Columns.Add("CodiceDestinatario")
        oTableAzienda.Columns.Add("Pec")
        oTableAzienda.Columns.Add("Email")
        oTableAzienda.Rows.Add("ESEMPIO S.R.L.", "00000000000", "00000000000", "VIA ESEMPIO ", "00000", "ESEMPIO", "XX", "0000000", "amministrazione@azienda.example")


        ' If the database cannot be opened, End stops the process before any form is shown.
        If dbConnOpen(True) = False Then
            End
        End If
        If Today.Month = 12 Then
            frmtips.ShowDialog()
            frmtips.Dispose()
        End If
        ' UpdateDatabase runs only after a successful login and before the main window opens. Each
        ' dialog is disposed once it closes.
        Dim rslogin As DialogResult = frmLogin.ShowDialog()
        frmLogin.Dispose()

        If rslogin = Windows.Forms.DialogResult.OK Then
            UpdateDatabase()
            frmMDI.ShowDialog()
            frmMDI.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' On Error Resume Next means no failure here is raised to the caller. If the request fails,
    ''' sXML stays empty and the returned fields can be left Nothing, so callers must check them.
    ''' </summary>
    Public Function getVersionApplicationWeb() As XMLVersionWeb
        Dim httpReq As HttpWebRequest
        Dim httpResp As HttpWebResponse = Nothing
        Dim httpStream As StreamReader
        Dim sXML As String = String.Empty
        Dim sUrl As String = String.Empty

        Dim sVersionApplicationWeb As New XMLVersionWeb

        sUrl = "http://www.fornitore.example/update/gestionale.xml"
        On Error Resume Next
        httpReq = CType(WebRequest.Create(sUrl), HttpWebRequest)
        httpResp = CType(httpReq.GetResponse(), HttpWebResponse)
        httpStream = New StreamReader(httpResp.GetResponseStream)

        sXML = httpStream.ReadToEnd()

        sVersionApplicationWeb = getVersionXMLWeb(sXML)

        ' httpResp stays Nothing when GetResponse failed, so it is closed only if a response was
        ' obtained.
        If Not httpResp Is Nothing Then httpResp.Close()

        Return sVersionApplicationWeb

    End Function
    ''' <summary>
    ''' Takes the text between the tags by character position. For
    ''' "&lt;Version&gt;1.2&lt;/Version&gt;", the start is 1+9=10 and the end tag is at 13, so
    ''' Mid(sXML,10,3) gives "1.2". A missing tag gives a negative length, and the error is skipped,
    ''' leaving that field Nothing. Spaces and line breaks are removed from the version only.
    ''' </summary>
    Private Function getVersionXMLWeb(ByVal sXML As String) As XMLVersionWeb
        Dim nIndiceStartTag As Integer = 0
        Dim nIndiceEndTag As Integer = 0
        Dim sVersionApp As New XMLVersionWeb
        On Error Resume Next

        nIndiceStartTag = InStr(sXML, "<Version>") + Len("<Version>")
        nIndiceEndTag = InStr(sXML, "</Version>")
        sVersionApp.Versione = Mid(sXML, nIndiceStartTag, nIndiceEndTag - nIndiceStartTag)
        sVersionApp.Versione = Replace(sVersionApp.Versione, " ", "")
        sVersionApp.Versione = Replace(sVersionApp.Versione, vbCrLf, "")

        nIndiceStartTag = InStr(sXML, "<Description>") + Len("<Description>")
        nIndiceEndTag = InStr(sXML, "</Description>")
        sVersionApp.Descrizione = Mid(sXML, nIndiceStartTag, nIndiceEndTag - nIndiceStartTag)

        Return sVersionApp

    End Function
    Public Function getDate(ByVal sData As Object) As String
        ' For a Nothing argument, ToString fails, the error is skipped and the function returns
        ' Nothing. Dates are formatted with the it-IT culture set in Main.
        On Error Resume Next

        Return sData.ToString
    End Function

    Public Function IsValidEmailFormat(ByVal s As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
    End Function
    Public Function CheckCodiceFiscale(ByVal sCodiceFiscale As String) As Boolean
        Dim clsCf As New clsCodiceFiscale
        ' An empty code counts as valid, so the field is optional. In VB, Nothing also equals
        ' String.Empty, so it returns True too.
        If sCodiceFiscale = String.Empty Then
            CheckCodiceFiscale = True
        Else
            CheckCodiceFiscale = clsCf.Check(sCodiceFiscale)
        End If

    End Function

    ''' <summary>
    ''' FA and MC share the same success icon but get separate labels in getSDIStato. Any unknown
    ''' code, like FI, shows as still to be sent.
    ''' </summary>
    Public Function getSDIcon(ByVal stato As String) As Bitmap
        Select Case stato
            Case "FI"
                Return My.Resources.sdi_da_inviare
            Case "FC"
                Return My.Resources.sdi_consegnata
            Case "FA", "MC"
                Return My.Resources.sdi_ok
            Case "FS"
                Return My.Resources.sdi_error
            Case Else
                Return My.Resources.sdi_da_inviare
        End Select
    End Function
    ''' <summary>
    ''' Labels mirror getSDIIcon's cases, with the same "DA INVIARE" fallback for unknown codes.
    ''' </summary>
    Public Function getSDIStato(ByVal codice As String) As String

        Select Case codice
            Case "FI"
                Return "DA INVIARE"
            Case "FC"
                Return "CONSEGNATA"
            Case "FA"
                Return "ACCETTATA"
            Case "MC"
                Return "ACCETTATA MC"
            Case "FS"
                Return "SCARTATA"
            Case Else
                Return "DA INVIARE"
        End Select

    End Function
    Public Function UpdateFattureElettronica(ByVal id_doc As Long, ByVal uuid As String, ByVal stato As String, ByVal sTabella As String) As Boolean

        ' The date uses a fixed yyyy-MM-dd format whatever the culture. uuid and stato are
        ' escaped, with Nothing sent as an empty string. The table name and id go in as given,
        ' e.g. table fatture and id 15 end with "WHERE id_sys=15".
        Dim sQuery As String = "UPDATE " & sTabella & " SET sdi_data='" & Now.ToString("yyyy-MM-dd") & "', " & _
                                " sdi_uuid='" & MySqlHelper.EscapeString(If(uuid, "")) & "'," & _
                                " sdi_stato='" & MySqlHelper.EscapeString(If(stato, "")) & "'" & _
                                " WHERE id_sys=" & id_doc


        Return ExecuteQuery(sQuery, True)
    End Function

    ''' <summary>
    ''' True only when the invoice has a non-empty status other than FA, FC or MC, such as FI or FS.
    ''' No row, an empty status or a NULL status gives False.
    ''' </summary>
    Public Function CheckSdiSincronizzata(ByVal idDoc As String) As Boolean
        CheckSdiSincronizzata = False
        Dim dtblFatture As New DataTable
        Dim sQuery As String = "SELECT * FROM fatture WHERE id_sys='" & MySqlHelper.EscapeString(If(idDoc, "")) & "'" & _
                               " AND ( sdi_stato<>'FA' AND sdi_stato <>'FC' AND sdi_stato <>'MC' AND sdi_stato <>'' )"

        dtblFatture = getDataTable("fatture", sQuery)

        If dtblFatture.Rows.Count > 0 Then
            CheckSdiSincronizzata = True
        End If


    End Function
    Public Function EmailSend() As Boolean

        Dim mail As New System.Net.Mail.MailMessage()
        Dim SMTPServer As New System.Net.Mail.SmtpClient
        Dim mySMTPCredential As New NetworkCredential()
        Dim ii As Integer = 0
        Dim bEmailSend As Boolean = True

        Dim dtblOpzioniInvio As New DataTable


        ' All send settings come from the single row with id_sys 1. An empty server or a port that
        ' is not positive returns False without sending.
        dtblOpzioniInvio = getDataTable("", "SELECT * FROM tab_opzioni_invio_report WHERE id_sys=1")

        If dtblOpzioniInvio.Rows(0).Item("smtp_server").ToString = String.Empty Then Return False

        SMTPServer.Host = dtblOpzioniInvio.Rows(0).Item("smtp_server").ToString
        ' Val reads leading digits, so "587" gives 587, while "abc" gives 0 and ends the call.
        If Val(dtblOpzioniInvio.Rows(0).Item("smtp_port")) <= 0 Then Return False
        SMTPServer.Port = Val(dtblOpzioniInvio.Rows(0).Item("smtp_port"))
        SMTPServer.EnableSsl = True

        mail = New System.Net.Mail.MailMessage()


        ' smtp_user doubles as the sender address. When it is empty, From is left unset.
        If dtblOpzioniInvio.Rows(0).Item("smtp_user").ToString <> String.Empty Then
            mail.From = New System.Net.Mail.MailAddress(dtblOpzioniInvio.Rows(0).Item("smtp_user").ToString)
        End If

        Dim arr() As String = Split(dtblOpzioniInvio.Rows(0).Item("email_invio").ToString, ";")
        For ii = 0 To arr.Length - 1
            If arr(ii).ToString <> String.Empty Then
                mail.To.Add(New System.Net.Mail.MailAddress(arr(ii).ToString))
            End If
        Next

        mail.Subject = "Invio Elenco Vernici Sottoscorta"
        mail.Body = "In allegato un file di testo con le vernici sottoscorta"
        mail.IsBodyHtml = True
        mail.Priority = Net.Mail.MailPriority.High

        Try

            ' If the CSV is missing or cannot be opened, the error is swallowed and the mail goes
            ' out without it.
            mail.Attachments.Add(New System.Net.Mail.Attachment(m_Local_Dir_Download & "ReportVerniciSottoscorta.csv"))
        Catch ex As Exception

        End Try

        SMTPServer.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.Network


        ' Credentials are set only when both user and password are filled in. Otherwise the client
        ' keeps its defaults.
        If dtblOpzioniInvio.Rows(0).Item("smtp_user").ToString <> String.Empty And dtblOpzioniInvio.Rows(0).Item("smtp_password").ToString <> String.Empty Then
            'user name of the email account
            mySMTPCredential.UserName = dtblOpzioniInvio.Rows(0).Item("smtp_user").ToString
            'password of account
            mySMTPCredential.Password = dtblOpzioniInvio.Rows(0).Item("smtp_password").ToString


            SMTPServer.UseDefaultCredentials = False
            'assign the network credentials (containing user name and password) to the mail server credential property
            SMTPServer.Credentials = mySMTPCredential
        End If

        Try
            SMTPServer.Send(mail)
            bEmailSend = True
        Catch ex As Exception
            bEmailSend = False
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        dtblOpzioniInvio.Dispose()
        mail.Dispose()
        Return bEmailSend
    End Function

    Public Function AggiungiIVA(ByVal valore As Decimal, ByVal iva As Integer) As Decimal
        ' FormatNumber rounds to two decimals and returns text, which is turned back into Decimal
        ' under the current culture. For example, 100 at 22 gives 122 and then "122,00", which
        ' becomes 122.
        AggiungiIVA = FormatNumber(CDec(valore + (valore * iva / 100)), 2)
    End Function


End Module
