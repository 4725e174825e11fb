''' <summary>Every button of the ribbon opens its form through frmMDI's own handler.</summary>
Public Class NastroTests

    Public Sub New()
        Ambiente.ChiudiSchede()
    End Sub

    <Fact>
    Public Sub OgniPulsanteDelNastro_ApreLaSuaFormSenzaErrori()
        Ambiente.Avvia()
        Dim errori As New List(Of String)
        Dim pulsanti = Ambiente.Esegui(Function() Ambiente.MDI.rcMDI.Pages.SelectMany(Function(p) p.Groups).SelectMany(Function(g) g.ItemLinks).ToList)
        Assert.True(pulsanti.Count > 70)
        For Each b In pulsanti
            ' the update and the e-invoice window talk to hosts: their own issues test them
            If b.Name = "btnTeleaggiornamento" OrElse b.Name = "btnFatturaElettronica" Then Continue For
            Try
                Ambiente.Esegui(Sub() b.PerformClick())
            Catch ex As Exception
                errori.Add(b.Name & ": " & If(ex.InnerException, ex).ToString.Split(ChrW(10)).Take(4).Aggregate(Function(x, y) x & " " & y.Trim))
            End Try
        Next
        Ambiente.UltimiMessaggi()
        Assert.True(errori.Count = 0, String.Join(vbLf, errori))
    End Sub

End Class
