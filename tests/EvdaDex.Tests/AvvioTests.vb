''' <summary>Start, login, main window, server settings.</summary>
Public Class AvvioTests

    <Fact>
    Public Sub Login_AccettaAdminERifiutaPasswordErrata()
        ' Avvia logs in through Ambiente's login handler with ADMIN. The globals read back on the
        ' UI thread show that login as user name and id 1.
        Ambiente.Avvia()
        Assert.Equal("ADMIN", Ambiente.Esegui(Function() m_Login_User))
        Assert.Equal(1L, Ambiente.Esegui(Function() m_Login_Id))

        Ambiente.UltimiMessaggi()
        ' The form is built and shown non-modally on the UI thread, so Ambiente's timer does not
        ' take it as a modal dialog. Only the message box that OK opens is answered there, inside
        ' that box's own message loop.
        Dim esito = Ambiente.Esegui(Function()
                                        Dim f As New frmLogin
                                        f.txtUser.Text = "ADMIN"
                                        f.txtPassword.Text = "sbagliata"
                                        f.Show()
                                        f.btnOK.PerformClick()
                                        Dim r = f.DialogResult
                                        ' The form is never closed by the test, so it is disposed
                                        ' here after its DialogResult has been read.
                                        f.Dispose()
                                        Return r
                                    End Function)
        Assert.NotEqual(DialogResult.OK, esito)
        Assert.Contains("errati", Ambiente.UltimiMessaggi())
    End Sub

    <Fact>
    Public Sub MainWindow_ApreUnaSchedaDalNastroEGetFormExistLaTrova()
        Ambiente.Avvia()
        Assert.True(Ambiente.Esegui(Function() Ambiente.MDI.getFormExist("Start")))
        Ambiente.Esegui(Sub() Ambiente.MDI.btnTabComuni.PerformClick())
        ' Ambiente.Scheda gives Nothing when no tab has that name, so this asserts that the ribbon
        ' button opened the tab.
        Assert.NotNull(Ambiente.Scheda("Tabella Comuni"))
    End Sub

    <Fact>
    Public Sub DbConnOpen_FallisceSulServerErratoERiesceDopoLeImpostazioni()
        Ambiente.Avvia()
        ' The current server is kept to be restored in Finally; otherwise every later test would
        ' run against the broken value.
        Dim server = Ambiente.Esegui(Function() MSQL_Server)
        Ambiente.UltimiMessaggi()
        Try
            ' a wrong server, the dialog cancelled: no connection
            Ambiente.Esegui(Sub() MSQL_Server = "127.0.0.1;port=1")
            ' No Dialogo is set, so Ambiente closes the frmSQLServer that the failed connection
            ' opens and records "[" plus its name among the messages. That, or an error box, makes
            ' the text below non-empty.
            Assert.False(Ambiente.Esegui(Function() dbConnOpen()))
            Assert.NotEqual("", Ambiente.UltimiMessaggi())

            ' a wrong server, the right one typed in the dialog: connected and saved
            Dim ok As Boolean
            ' Here the frmSQLServer that opens is handed to the handler, which types the saved
            ' server and presses OK; dbConnOpen's result is captured in ok.
            Ambiente.EseguiConDialogo(Sub() ok = dbConnOpen(),
                                      Sub(f)
                                          Dim d = DirectCast(f, frmSQLServer)
                                          d.txtServer.Text = server
                                          d.btnOK.PerformClick()
                                      End Sub)
            Assert.True(ok)
            ' Ambiente.Valore opens its own connection from m_ConnectionString, so this query also
            ' shows the connection settings work again.
            Assert.Equal(1L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM utenti WHERE id_sys=1")))

            ' what the dialog saves is read back by a fresh load of the settings (the next start)
            Salva("127.0.0.9")
            Assert.Equal("127.0.0.9", Ambiente.Esegui(Function() New EvdaDex.My.MySettings().SQLServer))
        Finally
            Salva(server)
            ' After the right server is saved again, the program reconnects so the tests that
            ' follow start connected; the Boolean result is ignored.
            Ambiente.Esegui(Function() dbConnOpen())
        End Try
    End Sub

    ''' <summary>Impostazioni Server: the server typed in and Salva.</summary>
    Private Sub Salva(server As String)
        ' The dialog is shown non-modally, so Ambiente's modal handling does not touch it, and
        ' Using disposes it after OK.
        Ambiente.Esegui(Sub()
                            Using d As New frmSQLServer
                                d.Show()
                                d.txtServer.Text = server
                                d.btnOK.PerformClick()
                            End Using
                        End Sub)
    End Sub

End Class
