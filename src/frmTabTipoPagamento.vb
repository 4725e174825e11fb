' Edits one row of the tipo_pagamento table through a form. When the form is activated, it loads
' the row whose key was placed in m_ID_Select. Compila fills the fields from a SELECT on the
' shared connDB connection. Salva inserts or updates the row through clsSqlDB and then closes the
' form. Deleting deactivates the row and clears the fields.
Imports MySql.Data.MySqlClient
Imports DevExpress.Utils

Public Class frmTabTipoPagamento
    ''' <summary>
    ''' The caller sets this before showing the form. A value above zero makes the next activation
    ''' load that row. It is then reset to 0 so later activations do not reload the row over the
    ''' user's edits.
    ''' </summary>
    Public m_ID_Select As Long = 0

    Private Sub frmTabTipoPagamento_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Compila()
            m_ID_Select = 0
        End If
        txtDescrizione.Select()
    End Sub

    Private Sub btnNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtDescrizione.Text = String.Empty
        txtNumeroRate.Text = String.Empty
        txtSpeseIncasso.Text = String.Empty
        txtSpeseTrasporto.Text = String.Empty
        rbnDataFattura.Checked = False
        rbnFineMese.Checked = False

        txtDescrizione.Focus()
    End Sub

    Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub

    Private Sub Salva()
        Dim dbKse As New clsSqlDB

        ' With On Error Resume Next, a failing step is skipped silently. Database failures are
        ' caught only through the sqlErrorNumber check below.
        On Error Resume Next

        dbKse.MySqlConnection = connDB
        dbKse.sqlTable = "tipo_pagamento"
        dbKse.sqlSetField("Descrizione", txtDescrizione.Text, clsSqlDB.sqlTipoDati.Testo)
        dbKse.sqlSetField("Rate", txtNumeroRate.Text, clsSqlDB.sqlTipoDati.Numerico)
        dbKse.sqlSetField("Spese_Incasso", txtSpeseIncasso.Text, clsSqlDB.sqlTipoDati.Numerico)
        dbKse.sqlSetField("Spese_Trasporto", txtSpeseTrasporto.Text, clsSqlDB.sqlTipoDati.Numerico)
        dbKse.sqlSetField("Scadenza_Data_Fattura", Val(rbnDataFattura.Checked), clsSqlDB.sqlTipoDati.Booleano)
        dbKse.sqlSetField("Scadenza_Fine_Mese", Val(rbnFineMese.Checked), clsSqlDB.sqlTipoDati.Booleano)

        ' An empty key box means a new record. In VB, an empty string equals Nothing, so a blank
        ' box leads to an insert.
        If txtId_sys.Text = Nothing Then
            dbKse.sqlInsert()
        Else
            dbKse.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            dbKse.sqlUpdate()
        End If

        If dbKse.sqlErrorNumber <> 0 Then
            MsgBox(dbKse.sqlErrorDescription, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        txtId_sys.Text = dbKse.sqlID
        MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)

        dbKse = Nothing

        Me.Close()
    End Sub

    Sub Compila()

        Dim dbComm As New MySqlCommand
        Dim dbRead As MySqlDataReader
        Dim hasRow As Boolean = False

        On Error Resume Next

        dbComm.Connection = connDB
        ' Val turns the box text into a number before it goes into the quoted condition. For
        ' example, "12abc" becomes 12.
        dbComm.CommandText = "SELECT * FROM tipo_pagamento " & _
                                 " WHERE Id_sys='" & Val(txtId_sys.Text) & "'"

        dbRead = dbComm.ExecuteReader
        hasRow = dbRead.Read
        ' If no row matches, the form keeps its current contents.
        If hasRow Then
            ' Clears every field first so none keeps a value from a previously shown record.
            btnNuovo_ItemClick(Nothing, Nothing)
            txtId_sys.Text = dbRead.Item("Id_sys").ToString
            txtCodice.Text = dbRead.Item("Id_sys").ToString
            txtDescrizione.Text = dbRead.Item("Descrizione").ToString
            txtNumeroRate.Text = dbRead.Item("Rate")
            ' FormatNumber with 2 shows two decimals, so 5 appears as 5.00 or 5,00 depending on
            ' the culture.
            txtSpeseTrasporto.Text = FormatNumber(dbRead.Item("Spese_Trasporto").ToString, 2)

            txtSpeseIncasso.Text = FormatNumber(dbRead.Item("Spese_Incasso").ToString, 2)
            rbnDataFattura.Checked = dbRead.Item("Scadenza_Data_Fattura")
            rbnFineMese.Checked = dbRead.Item("Scadenza_Fine_Mese")

        End If
        dbRead.Close()

        dbComm.Dispose()

    End Sub

    Private Sub btnElimina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' The fields are cleared only when recordDeactivate returns True.
        If recordDeactivate(connDB, "tipo_pagamento", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
    End Sub
End Class
