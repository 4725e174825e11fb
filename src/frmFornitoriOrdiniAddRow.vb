' Dialog that inserts one free-text row into ordini_fornitori_materiali for the order and position
' the caller sets in the public fields, then sets DialogResult to OK.
Option Explicit On
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports System.Array
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Data


Public Class frmFornitoriOrdiniAddRow

    ''' <summary>
    ''' Written as id_ord; stays 0 unless the caller sets it before showing the form.
    ''' </summary>
    Public m_id_ordine As Integer = 0
    Public m_posizione As Integer = 0

    Private Sub frmFornitoriOrdiniAddRow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the dialog without inserting anything.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub frmFornitoriOrdiniAddRow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub btnAggiungiRiga_Click(sender As Object, e As EventArgs) Handles btnAggiungiRiga.Click
        ' An empty note inserts nothing and leaves the dialog open.
        If txtNote.Text = String.Empty Then Return

        Dim objSql As New clsSqlDB
        Dim dblPrezzo As Integer = 0

        With objSql
            .MySqlConnection = connDB

            .sqlTable = "ordini_fornitori_materiali"
            ' The row has no material: id_mat 0, quantity 1, price 0, and the text goes into note.
            .sqlSetField("id_mat", 0, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Quantita", 1, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Prezzo", dblPrezzo, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)
            .sqlSetField("id_ord", m_id_ordine, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("posizione", m_posizione, clsSqlDB.sqlTipoDati.Numerico)
            .sqlSetField("note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)

            .sqlInsert()


            ' On failure the error is shown and DialogResult stays unset, so the dialog stays
            ' open.
            If .sqlErrorNumber <> 0 Then
                MsgBox(.sqlErrorDescription, vbCritical)
                Exit Sub
            End If
        End With

        objSql = Nothing

        ' Reached only after a successful insert.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
End Class
