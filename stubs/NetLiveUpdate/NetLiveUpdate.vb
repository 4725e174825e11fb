' Stand-in for NetLiveUpdate.exe (outside code, not available here): the updater that EvdaDex starts
' with the name of its exe after Teleaggiornamento has downloaded the new version into download\.
' It waits for the program to close, puts the downloaded exe in place of the old one and starts the
' program again.
Module NetLiveUpdate

    Sub Main(ByVal args() As String)
        Dim sNome As String = If(args.Length > 0, args(0), "EvdaDex.exe")
        ' The program starts the updater with a Windows path ("...\NetLiveUpdate.exe"): its folder is
        ' taken from that path.
        Dim sCartella As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location.Replace("\", "/"))
        Dim sNuovo As String = Path.Combine(Path.Combine(sCartella, "download"), sNome)
        Dim sProgramma As String = Path.Combine(sCartella, sNome)

        AttendiChiusura()

        ' While the program still holds its exe (Windows), the copy fails: try again for a while.
        For i As Integer = 1 To 60
            Try
                File.Copy(sNuovo, sProgramma, True)
                Exit For
            Catch ex As IOException
                If i = 60 Then Throw
                Threading.Thread.Sleep(500)
            End Try
        Next

        Process.Start(sProgramma)
    End Sub

    ''' <summary>Waits (at most a minute) for the process that started the updater to end.</summary>
    Private Sub AttendiChiusura()
        Const sStat As String = "/proc/self/stat"
        If Not File.Exists(sStat) Then Return
        ' /proc/self/stat: "pid (name) state ppid ..."
        Dim sCampi() As String = File.ReadAllText(sStat).Split(")"c)(1).Trim.Split(" "c)
        Dim nPadre As Integer = CInt(sCampi(1))
        Try
            Process.GetProcessById(nPadre).WaitForExit(60000)
        Catch ex As ArgumentException
            ' already ended
        End Try
    End Sub

End Module
