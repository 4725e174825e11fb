''' <summary>J1-J3, J59, J60: start, login, main window, server settings.</summary>
Public Class AvvioTests

    <Fact>
    Public Sub Login_AccettaAdminERifiutaPasswordErrata()
        Ambiente.Avvia()
        Assert.Equal("ADMIN", Ambiente.Esegui(Function() m_Login_User))
        Assert.Equal(1L, Ambiente.Esegui(Function() m_Login_Id))

        Ambiente.UltimiMessaggi()
        Dim esito = Ambiente.Esegui(Function()
                                        Dim f As New frmLogin
                                        f.txtUser.Text = "ADMIN"
                                        f.txtPassword.Text = "sbagliata"
                                        f.Show()
                                        f.btnOK.PerformClick()
                                        Dim r = f.DialogResult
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
        Assert.NotNull(Ambiente.Scheda("Tabella Comuni"))
    End Sub

    <Fact>
    Public Sub DbConnOpen_FallisceSulServerErratoERiesceDopoLeImpostazioni()
        Ambiente.Avvia()
        Dim server = Ambiente.Esegui(Function() MSQL_Server)
        Ambiente.UltimiMessaggi()
        Try
            ' a wrong server, the dialog cancelled: no connection
            Ambiente.Esegui(Sub() MSQL_Server = "127.0.0.1;port=1")
            Assert.False(Ambiente.Esegui(Function() dbConnOpen()))
            Assert.NotEqual("", Ambiente.UltimiMessaggi())

            ' a wrong server, the right one typed in the dialog: connected and saved
            Dim ok As Boolean
            Ambiente.EseguiConDialogo(Sub() ok = dbConnOpen(),
                                      Sub(f)
                                          Dim d = DirectCast(f, frmSQLServer)
                                          d.txtServer.Text = server
                                          d.btnOK.PerformClick()
                                      End Sub)
            Assert.True(ok)
            Assert.Equal(server, Ambiente.Esegui(Function() EvdaDex.My.Settings.SQLServer))
            Assert.Equal(1L, CLng(Ambiente.Valore("SELECT COUNT(*) FROM utenti WHERE id_sys=1")))
        Finally
            Ambiente.Esegui(Sub()
                                MSQL_Server = server
                                dbConnOpen()
                            End Sub)
        End Try
    End Sub

End Class
