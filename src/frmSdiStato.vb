' Shows the SDI delivery status of one record from the fatture or note_cd table in a dialog. The
' caller fills the public fields before showing it. Load applies the title and message, then
' GetStato reads sdi_stato for m_FatturaID and sets the icon, status text and log box. A timer can
' close the dialog with Cancel. btnSDI, shown when the record is rejected or when F10 is pressed,
' clears the status after confirmation and returns OK.
Imports System.Xml
Imports System.Net
Imports System.IO

Public Class frmSdiStato
    Public m_FatturaID As Long = 0
    Public m_SdiStato As String = String.Empty
    Public m_SdiUUID As String = String.Empty
    Public m_SdiNotifica As String = String.Empty
    Public m_tipo As String = String.Empty
    Public m_Title As String              '' <- titolo della barra
    Public m_Message As String            '' <- messaggio da visualizzare
    Public m_SoloConferma As Boolean = True
    Public m_NoButton As Boolean = False
    Public m_TimerClose As Boolean = False
    Public m_Stato As String

    Private Sub frmSdiStato_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' F10 reveals the reset button even when the status is not "FS".
        If e.KeyCode = Keys.F10 Then btnSDI.Visible = True
    End Sub

    Private Sub frmSdiStato_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If m_Title <> String.Empty Then
            lblTitle.Text = m_Title
        End If
        If m_Message <> String.Empty Then
            lblText.Text = m_Message
        End If
        ' GetStato sets lblText in every branch, so any m_Message text is replaced by the status
        ' text.
        GetStato()
        tTimer.Interval = 2500
        ' The timer ticks after 2.5 seconds, and only when the caller set m_TimerClose.
        tTimer.Enabled = m_TimerClose
    End Sub

    Private Sub GetStato()
        Dim tmpSdiStato As String = String.Empty

        ' From here on, a failing statement is skipped and execution continues, so a failed lookup
        ' still reaches the Select and the log fill.
        On Error Resume Next

        ' m_tipo "FV" reads from fatture. Any other value, including empty, reads from note_cd.
        Call getRecord(If(m_tipo = "FV", "fatture", "note_cd"), "id_sys", m_FatturaID, "sdi_stato", tmpSdiStato)
        Select Case tmpSdiStato
            '' --> FI da inviare, FC consegnata al sdi, FA consegnata al cliente, FS rifiutata
            Case "FI"
                PicStatoFattura.BackgroundImage = My.Resources.sdi_da_inviare_large
                lblText.Text = "Fattura da inviare al sistema SDI!"
            Case "FC"
                PicStatoFattura.BackgroundImage = My.Resources.sdi_consegnata_large
                lblText.Text = "Fattura consegnata al sistema SDI!"
            Case "FA"
                PicStatoFattura.BackgroundImage = My.Resources.sdi_ok_large
                lblText.Text = "Fattura consegnata al sistema cliente!"
            ' "FS" leaves the picture as designed and exposes the reset button.
            Case "FS"
                lblText.Text = "Fattura rifiutata dal sistema SDI!"
                btnSDI.Visible = True
            Case Else
                PicStatoFattura.BackgroundImage = My.Resources.sdi_da_inviare_large
                lblText.Text = "Fattura non inviata al sistema SDI!"
        End Select


        '// cerco dentro sdi_notifica i tag xml da <IdentificativoSdI> fino a </MessageId>
        Dim BeginPos As Integer = InStr(m_SdiNotifica.ToUpper, "<IDENTIFICATIVOSDI>", CompareMethod.Binary)
        ' The search runs on an uppercased copy so the tags match regardless of case. The
        ' positions are then used on the original text.
        Dim EndPos As Integer = InStr(m_SdiNotifica.ToUpper, "</MESSAGEID>", CompareMethod.Binary)

        If BeginPos > 0 And EndPos > 0 Then
            ' EndPos marks the start of the 12-character closing tag, so adding 12 keeps the tag.
            ' For example, BeginPos 10 and EndPos 50 give a length of 52, ending at position 61.
            txtLog.Text = m_SdiUUID & vbCrLf & Mid(m_SdiNotifica, BeginPos, EndPos - BeginPos + 12)
        Else
            ' If either tag is missing, the whole notification is shown under the UUID.
            txtLog.Text = m_SdiUUID & vbCrLf & m_SdiNotifica
        End If

    End Sub

    Private Sub tTimer_Tick(sender As Object, e As EventArgs) Handles tTimer.Tick
        ' Setting DialogResult closes a modally shown form and reports Cancel to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Sends Body to url and returns the whole response text. BoolXml picks the XML or JSON content
    ''' type and how the body is written, and BoolGET picks GET over POST.
    ''' </summary>
    Private Function SendComunication(url As String, Body As String, Optional BoolXml As Boolean = False, Optional BoolGET As Boolean = False) As String
        Dim Response As String
        Dim requestMhcMessageStatus As HttpWebRequest = WebRequest.Create(url)
        requestMhcMessageStatus.Headers.Add("Cache-Control", "no-cache")
        If BoolXml Then
            requestMhcMessageStatus.ContentType = "application/xml"
        Else
            requestMhcMessageStatus.ContentType = "application/json"
        End If
        requestMhcMessageStatus.Accept = "application/ld+json"
        If BoolGET = False Then
            requestMhcMessageStatus.Method = "POST"
        Else
            requestMhcMessageStatus.Method = "GET"
        End If
        ' When Body is empty, no request stream is opened and the request goes out without
        ' content.
        If Body <> String.Empty Then
            If BoolXml Then
                Dim xmlDoc As XmlDocument = New XmlDocument
                ' The body is parsed first, so text that is not valid XML throws before anything
                ' is sent.
                xmlDoc.LoadXml(Body)

                'Salvo il documento xml nello stream della richiesta
                Using stream = requestMhcMessageStatus.GetRequestStream()
                    xmlDoc.Save(stream)
                End Using
            Else
                Using streamWriter = New StreamWriter(requestMhcMessageStatus.GetRequestStream())
                    streamWriter.Write(Body)
                    streamWriter.Flush()
                    streamWriter.Close()
                End Using
            End If
        End If
        Using wc As WebResponse = requestMhcMessageStatus.GetResponse()
            Using wsreader As New StreamReader(wc.GetResponseStream())
                Response = wsreader.ReadToEnd()
            End Using
            Console.Write(Response)
        End Using

        Return Response
    End Function

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnSincronizza_Click(sender As Object, e As EventArgs) Handles btnSDI.Click
        If MsgBox("Vuoi rimettere la fattura nello stato da inviare?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            If m_tipo = "FV" Then
                ' Clearing both sdi_stato and sdi_uuid marks the record as not yet sent.
                Call ExecuteQuery("UPDATE fatture SET sdi_stato=NULL, sdi_uuid=NULL WHERE id_sys=" & m_FatturaID, True)
            Else
                Call ExecuteQuery("UPDATE note_cd SET sdi_stato=NULL, sdi_uuid=NULL WHERE id_sys=" & m_FatturaID, True)
            End If
            ' OK tells the caller the record was reset and closes the modal dialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
