' Edits one row of Tab_Comuni. Compila loads the Istat, Cap, Comune and Provincia text boxes from
' the row whose Id_sys is in txtId_sys, and Salva writes them back. An empty txtId_sys marks a new
' row, which the new button sets up by clearing every box. A caller preloads a row by setting
' m_ID_Select before the form is activated.
Imports MySql.Data.MySqlClient

Public Class frmTabComuni

  ''' <summary>
  ''' Id to load on the next activation; it is reset to 0 afterwards, so later activations keep the
  ''' user's edits.
  ''' </summary>
  Public m_ID_Select As Long = 0

  Private Sub frmTabComuni_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    If (m_ID_Select > 0) Then
      txtId_sys.Text = m_ID_Select
      Compila()
      m_ID_Select = 0
    End If
    txtComune.Select()

  End Sub

  Private Sub btnNuovo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick

    txtId_sys.Text = String.Empty
    txtIstat.Text = String.Empty
    txtCap.Text = String.Empty
    txtComune.Text = String.Empty
    txtProvincia.Text = String.Empty

    txtComune.Select()

  End Sub

  Private Sub btnSalva_ItemClick( _
  ByVal sender As System.Object, _
  ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick

    Salva()

  End Sub

  Private Sub Salva()
    Dim sqlDB As New clsSqlDB
    ' Errors inside clsSqlDB calls do not stop execution, so the outcome is read from
    ' sqlErrorNumber below.
    On Error Resume Next
    sqlDB.MySqlConnection = connDB
    sqlDB.sqlTable = "Tab_Comuni"
    sqlDB.sqlSetField("Istat", txtIstat.Text, clsSqlDB.sqlTipoDati.Testo)
    sqlDB.sqlSetField("Comune", txtComune.Text, clsSqlDB.sqlTipoDati.Testo)
    sqlDB.sqlSetField("Cap", txtCap.Text, clsSqlDB.sqlTipoDati.Testo)
    sqlDB.sqlSetField("Provincia", txtProvincia.Text, clsSqlDB.sqlTipoDati.Testo)

    ' An empty id inserts a new row; otherwise the row matching Id_sys is updated.
    If txtId_sys.Text = vbNullString Then
      sqlDB.sqlInsert()
    Else
      sqlDB.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
      sqlDB.sqlUpdate()
    End If

    If sqlDB.sqlErrorNumber <> 0 Then
      MsgBox(sqlDB.sqlErrorDescription, MsgBoxStyle.Critical)
    Else
      txtId_sys.Text = sqlDB.sqlID
      MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information)
      sqlDB = Nothing
      Me.Close()
    End If
  End Sub

  Public Sub Compila()

    Dim myCmm As New MySqlCommand
    On Error Resume Next

    myCmm.Connection = connDB
    ' Val turns the text into a number, e.g. "12a" gives 12 and an empty box gives 0.
    myCmm.CommandText = "SELECT * FROM Tab_Comuni  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"

    Dim myRd As MySqlDataReader = myCmm.ExecuteReader

    ' If ExecuteReader failed, myRd was never assigned, so the method leaves before calling Read.
    If Err.Number <> 0 Then
      MsgBox(Err.Description, MsgBoxStyle.Critical)
      myCmm.Dispose()
      Exit Sub
    End If

    If myRd.Read Then

      ' The boxes are cleared and refilled only when a row is found; with no match they keep their
      ' current text.
      btnNuovo_ItemClick(Nothing, Nothing)

      txtId_sys.Text = myRd("Id_sys").ToString
      txtComune.Text = myRd("Comune").ToString
      txtProvincia.Text = myRd("Provincia").ToString
      txtCap.Text = myRd("Cap").ToString
      txtIstat.Text = myRd("Istat").ToString
    End If
    myRd.Close()
    myCmm.Dispose()
  End Sub

  Private Sub btnElimina_ItemClick( _
  ByVal sender As System.Object, _
  ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick

    ' Clearing the form after a delete empties txtId_sys, so a later Salva inserts a new row
    ' instead of updating the deleted id.
    If recordDelete(connDB, "Tab_Comuni", "id_sys", txtId_sys.Text, True) Then
      btnNuovo_ItemClick(Nothing, Nothing)
    End If
  End Sub

End Class
