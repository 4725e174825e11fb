Imports System.Drawing

''' <summary>The ribbon: every button in sight, and opening its form through frmMDI's own handler.</summary>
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
            ' the update and the e-invoice window talk to hosts: other tests cover them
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

    ''' <summary>Each page shows all its buttons at once, in the main window and on the screen: none
    ''' in an overflow menu, none over another or over a group caption.</summary>
    <Fact>
    Public Sub OgniPagina_MostraTuttiIPulsantiNellaFinestra()
        Ambiente.Avvia()
        Dim errori = Ambiente.Esegui(
            Function()
                Dim r As New List(Of String)
                Dim schede = Ambiente.MDI.rcMDI.Controls.OfType(Of TabControl).First
                Dim finestra = Rectangle.Intersect(Ambiente.MDI.RectangleToScreen(Ambiente.MDI.ClientRectangle), Screen.PrimaryScreen.Bounds)
                For Each pagina As TabPage In schede.TabPages
                    schede.SelectedTab = pagina
                    Dim ts = pagina.Controls.OfType(Of ToolStrip).First
                    ts.PerformLayout()
                    Dim visibile = Rectangle.Intersect(finestra, pagina.RectangleToScreen(pagina.ClientRectangle))
                    Dim voci = ts.Items.Cast(Of ToolStripItem).Where(Function(v) v.Available AndAlso Not TypeOf v Is ToolStripSeparator).ToList
                    For Each v In voci
                        Dim b = ts.RectangleToScreen(v.Bounds)
                        If v.IsOnOverflow OrElse Not visibile.Contains(b) OrElse voci.Any(Function(a) a IsNot v AndAlso ts.RectangleToScreen(a.Bounds).IntersectsWith(b)) Then
                            r.Add(pagina.Text & ": " & v.Text & " " & b.ToString & " in " & visibile.ToString)
                        End If
                    Next
                Next
                Return r
            End Function)
        Assert.True(errori.Count = 0, String.Join(vbLf, errori))
    End Sub

End Class
