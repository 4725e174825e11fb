''' <summary>
''' Downloads an executable from a configurable URL into the local download folder, shows progress,
''' and then compares the downloaded file's version with the running program's. The URL is chosen on
''' Load, and the download starts from the button or, when m_AutoDownload is set, from the first
''' timer tick. DownloadFile stores the target path in m_FileDownloadLocal and creates the
''' downloader, whose events drive the progress bar and end in the completion handler. That handler
''' reads the stored path and, when the new file is newer and the user agrees (or auto mode is on),
''' starts NetLiveUpdate.exe and exits the application.
''' </summary>
Public Class frmWebFileDownloader

    Dim m_URL As String = "https://updates.example/update/EvdaDex.exe"

    Dim m_ApplicationName As String = "EvdaDex.exe"
    Public m_AutoDownload As Boolean = False
    Dim m_FileDownloadLocal As String = String.Empty
    'variabile per la classe di teleaggiornamento automatico
    Dim WithEvents _Downloader As mdlWebFileDownloader

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Dispose()
    End Sub

    Private Sub frmWebFileDownloader_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmWebFileDownloader_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strUpdLink As String = String.Empty

        ' azzero le label
        Me.lblProgress.Text = String.Empty

        ' prendo il link aggiornamento delle opzioni software
        strUpdLink = mdlDatabase.getSoftwareOpzioni("update_software")

        ' se l'opzione è valorizzati
        If strUpdLink <> String.Empty Then
            ' The default URL stays in place unless the stored option is non-empty.
            m_URL = strUpdLink
        End If

    End Sub

    Private Sub DownloadFile()

        If Not System.IO.Directory.Exists(mdlGenerale.m_Local_Dir_Download) Then
            MessageBox.Show("Not a valid directory to download to, please pick a valid directory", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The click handler disabled the button, so it is turned back on here to allow a
            ' retry.
            Me.cmdDownload.Enabled = True
            Exit Sub
        End If

        Try
            ' The trailing backslash is trimmed before one is appended, so "C:\Dl\" and "C:\Dl"
            ' both give "C:\Dl\EvdaDex.exe".
            m_FileDownloadLocal = mdlGenerale.m_Local_Dir_Download.ToString.TrimEnd(CChar("\")) & "\" & m_ApplicationName

            _Downloader = New mdlWebFileDownloader
            _Downloader.DownloadFileWithProgress(m_URL, m_FileDownloadLocal)

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Private Function GetFileNameFromURL(ByVal URL As String) As String
        If URL.IndexOf("/"c) = -1 Then
            ' No '/' character found, invalid URL
            ' (this case should have been checked already)
            GetFileNameFromURL = String.Empty
        Else
            ' Returns the text after the last slash with a leading backslash, so
            ' ".../update/EvdaDex.exe" gives "\EvdaDex.exe".
            GetFileNameFromURL = "\" & URL.Substring(URL.LastIndexOf("/"c) + 1)
        End If
    End Function

    Private Function ParseLeadingVersion(ByVal s As String) As Version
        ' Takes two to four dot-separated numbers at the start, so "1.2.3 beta" yields 1.2.3,
        ' while a bare "7" fails because at least one dot is required.
        Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(If(s, String.Empty), "^\s*\d+(\.\d+){1,3}")
        Dim v As Version = Nothing
        If m.Success AndAlso Version.TryParse(m.Value.Trim(), v) Then Return v
        Return Nothing
    End Function

    Private Sub _Downloader_FileDownloadSizeObtained(ByVal iFileSize As Long) Handles _Downloader.FileDownloadSizeObtained
        Me.ProgBar.Value = 0
        ' This sets the bar's range that the progress handler later reads as the total; sizes
        ' above Int32.MaxValue make Convert.ToInt32 throw.
        Me.ProgBar.Maximum = Convert.ToInt32(iFileSize)
    End Sub

    Private Sub _Downloader_FileDownloadFailed(ByVal ex As System.Exception) Handles _Downloader.FileDownloadFailed
        MsgBox("Attenzione, errori download applicazione!" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Me.Close()
    End Sub

    Private Sub _Downloader_AmountDownloadedChanged(ByVal iNewProgress As Long) Handles _Downloader.AmountDownloadedChanged
        Me.ProgBar.Value = Convert.ToInt32(iNewProgress)
        Me.lblProgress.Text = mdlWebFileDownloader.FormatFileSize(iNewProgress) & " of " & mdlWebFileDownloader.FormatFileSize(ProgBar.Maximum) & " downloaded"
        ' Pumps pending window messages so the bar and label repaint while the download keeps
        ' reporting.
        Application.DoEvents()
    End Sub


    Private Sub _Downloader_FileDownloadComplete() Handles _Downloader.FileDownloadComplete
        Me.ProgBar.Value = Me.ProgBar.Maximum

        Dim _fvinfo As FileVersionInfo
        _fvinfo = FileVersionInfo.GetVersionInfo(m_FileDownloadLocal)

        Dim _newVersion As Version = Nothing
        Dim _curVersion As Version = Nothing
        Dim _isNewer As Boolean
        ' Strict parsing is tried first on both strings. Leading-number parsing is the fallback,
        ' and plain string comparison is used only if either string still yields no version.
        If Version.TryParse(_fvinfo.FileVersion, _newVersion) AndAlso Version.TryParse(Application.ProductVersion, _curVersion) Then
            _isNewer = _newVersion > _curVersion
        Else
            Dim _newLead As Version = ParseLeadingVersion(_fvinfo.FileVersion)
            Dim _curLead As Version = ParseLeadingVersion(Application.ProductVersion)
            If _newLead IsNot Nothing AndAlso _curLead IsNot Nothing Then
                _isNewer = _newLead > _curLead
            Else
                ' Compares the two version strings as text, character by character, not
                ' numerically.
                _isNewer = _fvinfo.FileVersion > Application.ProductVersion
            End If
        End If

        If _isNewer Then

            ' Auto mode skips the prompt; otherwise any answer other than No continues.
            If m_AutoDownload OrElse MsgBox("Attenzione, eseguire l'aggiornamento del programma alla versione " & _fvinfo.FileVersion & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.No Then
                '-----------------------------------------------------------------------------------------------------
                '------- CONCLUDE UNO SCARICAMENTO ANDATO A BUON FINE NON FACCIO ALTRO CHE ESEGUIRE CON EXE !----------
                Process.Start(My.Application.Info.DirectoryPath & "\NetLiveUpdate.exe", m_ApplicationName)
                mdlGenerale.m_ChiusuraForzata = True
                Application.Exit()
            End If
        Else
            ' An equal or older file is treated as "no update" and the form closes.
            MsgBox("Attenzione, non ci sono aggiornamenti disponibili!", MsgBoxStyle.Exclamation)
            Me.Close()
        End If

    End Sub

    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        ' Disabled first so a second click cannot start another download while this one runs.
        Me.cmdDownload.Enabled = False
        Me.DownloadFile()
    End Sub

    Private Sub tTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tTimer.Tick
        ' The timer turns itself off, so the automatic start happens only on the first tick.
        Me.tTimer.Enabled = False

        If m_AutoDownload Then
            Me.cmdDownload_Click(Nothing, Nothing)
        End If
    End Sub

End Class
