' Handles the form's keyboard, activation and load events: Escape closes the form, Alt+F12 passes
' the focused grid row's id_sys to ReportStampaLavorazione, and the grid is filled on load and
' refilled on activation while bolUpdateGrid is set.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmAnaRicercaDati
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmAnaRicercaDati_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A second handler on the same KeyDown event, so both handlers run on every key press and each
    ''' checks its own key.
    ''' </summary>
    Private Sub frmAnaRicercaDati_KeyDownStampa(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt And e.KeyCode = Keys.F12 Then
            Call ReportStampaLavorazione(devGridView.GetRowCellValue(devGridView.FocusedRowHandle, "id_sys"), True, False)
        End If
    End Sub

    Private Sub frmAnaRicercaDati_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If bolUpdateGrid Then
            ' The flag is cleared only after CompilaGrid returns, so if the refill throws, the
            ' next activation tries again.
            Call CompilaGrid()
            bolUpdateGrid = False
        End If
    End Sub

    Private Sub frmAnaRicercaDati_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmAnaRicercaDati_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If m_ViewIniziaLavorazione = False Then
            btnNuovo.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            btnModifica.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            btnIniziaLavorazione.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        Else
            ' In this branch btnModifica keeps the visibility it already had.
            btnNuovo.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            btnIniziaLavorazione.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        End If

        Call CompilaGrid()
    End Sub


End Class
