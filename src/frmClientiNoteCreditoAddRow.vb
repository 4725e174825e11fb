' Dialog that collects one line of text: the add button stores non-empty text in m_row_text and
' sets an OK result, while Escape closes the form without storing anything.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Public Class frmClientiNoteCreditoAddRow
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Stays empty unless the add button accepted text, so callers should read it only after an OK
    ''' result.
    ''' </summary>
    Public m_row_text As String = String.Empty

    Private Sub frmClientiNoteCreditoAddRow_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmClientiNoteCreditoAddRow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub btnAggiungiRiga_Click(sender As Object, e As EventArgs) Handles btnAggiungiRiga.Click
        ' Empty text leaves the dialog open with no result set.
        If txtNote.Text <> String.Empty Then
            m_row_text = txtNote.Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class
