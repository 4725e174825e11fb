Imports System.IO
Imports System.Reflection

''' <summary>The start's update check and Teleaggiornamento, with the update place on this machine.</summary>
Public Class AggiornamentoTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test here starts with only the Start tab
    ''' open and with the message texts of earlier tests cleared.
    ''' </summary>
    Public Sub New()
        Ambiente.ChiudiSchede()
    End Sub

    ''' <summary>
    ''' The UPDATE has no WHERE, so it sets the option on every row of tab_opzioni, while the tests
    ''' read it back from the row with the lowest id_sys.
    ''' </summary>
    Private Shared Sub Opzione(valore As String)
        Ambiente.Valore("UPDATE tab_opzioni SET update_software=@p0", valore)
    End Sub

    ''' <summary>
    ''' The folder is read inside Esegui, so the program's own My.Application answers on its UI
    ''' thread rather than the test runner's.
    ''' </summary>
    Private Shared Function Cartella() As String
        Return Ambiente.Esegui(Function() EvdaDex.My.MyProject.Application.Info.DirectoryPath)
    End Function

    <Fact>
    Public Sub ControlloAvvio_OffreSoloUnaVersionePiuNuova()
        Ambiente.Avvia()
        ' The setting is saved here and written back in Finally, so later tests see the option as
        ' it was even when an assertion fails.
        Dim precedente = CStr(Ambiente.Valore("SELECT update_software FROM tab_opzioni ORDER BY id_sys LIMIT 1"))
        ' getUpdateSoftware is a non-public instance method of frmMDI, so it is reached by
        ' reflection. It is invoked with no arguments on the program's main window, inside Esegui
        ' so it runs on the UI thread.
        Dim controllo = GetType(frmMDI).GetMethod("getUpdateSoftware", BindingFlags.NonPublic Or BindingFlags.Instance)
        Try
            ' the running version here is the test runner's (2.9.3): a file of version 8.0.31 where
            ' the option points is offered (and declined)
            Opzione(Path.Combine(Cartella(), "MySql.Data.dll"))
            Ambiente.Risposta = DialogResult.No
            ' Called only to empty the texts collected so far, so the assertion below sees just
            ' the boxes of this check.
            Ambiente.UltimiMessaggi()
            Ambiente.Esegui(Sub() controllo.Invoke(Ambiente.MDI, Nothing))
            Assert.Contains("Versione 8.0.31", Ambiente.UltimiMessaggi())

            ' an older one (EvdaDex.exe 1.0.0.0): nothing offered
            Opzione(Path.Combine(Cartella(), "EvdaDex.exe"))
            ' The previous UltimiMessaggi emptied the list, so an empty string here means that no
            ' message box at all was shown.
            Ambiente.Esegui(Sub() controllo.Invoke(Ambiente.MDI, Nothing))
            Assert.Equal("", Ambiente.UltimiMessaggi())
        Finally
            ' Yes is Ambiente's default answer, put back for the tests that follow.
            Ambiente.Risposta = DialogResult.Yes
            Opzione(precedente)
        End Try
    End Sub

    <Fact>
    Public Sub Teleaggiornamento_ScaricaConAvanzamentoOSegnalaIlLuogoErrato()
        Ambiente.Avvia()
        Dim precedente = CStr(Ambiente.Valore("SELECT update_software FROM tab_opzioni ORDER BY id_sys LIMIT 1"))
        Dim scaricato = Path.Combine(Path.Combine(Cartella(), "download"), "EvdaDex.exe")
        Dim avanzamento As Integer
        ' Ambiente hands the downloader form to this handler. It clicks Download and then reads
        ' the progress bar, so the value kept is the one left when the click returns.
        Dim scarica As Action(Of Form) = Sub(f)
                                             Dim d = DirectCast(f, frmWebFileDownloader)
                                             d.cmdDownload.PerformClick()
                                             avanzamento = d.ProgBar.Value
                                         End Sub
        Try
            ' the same version where the option points: fetched with its progress, then "no update"
            File.Delete(scaricato)
            Opzione(Path.Combine(Cartella(), "EvdaDex.exe"))
            Ambiente.UltimiMessaggi()
            Ambiente.EseguiConDialogo(Sub() Ambiente.MDI.btnTeleaggiornamento.PerformClick(), scarica)
            Assert.Contains("non ci sono aggiornamenti", Ambiente.UltimiMessaggi())
            ' The same length as the running exe shows the whole file was fetched. The bar's value
            ' must equal that byte count, so a file of 300000 bytes must leave the bar at 300000.
            Assert.Equal(New FileInfo(Path.Combine(Cartella(), "EvdaDex.exe")).Length, New FileInfo(scaricato).Length)
            Assert.Equal(CInt(New FileInfo(scaricato).Length), avanzamento)

            ' a wrong place: the downloader's own failure message
            Opzione(Path.Combine(Cartella(), "manca", "EvdaDex.exe"))
            Ambiente.EseguiConDialogo(Sub() Ambiente.MDI.btnTeleaggiornamento.PerformClick(), scarica)
            Assert.Contains("errori download applicazione", Ambiente.UltimiMessaggi())
        Finally
            Opzione(precedente)
        End Try
    End Sub

End Class
