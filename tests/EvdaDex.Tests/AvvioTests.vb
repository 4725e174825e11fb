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

End Class
