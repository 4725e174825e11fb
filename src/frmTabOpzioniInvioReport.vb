Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraBars
Imports DevExpress
Imports MySql.Data.MySqlClient

''' <summary>
''' A form that edits one row of report-sending settings in tab_opzioni_invio_report. On load it
''' clears the fields and fills them from the row with the highest id_sys. On save it writes the
''' fields back, updating that row, or inserting a new one when the table is empty. Compila and
''' Salva each work out max(id_sys) on their own, so both act on the latest row. Combo index 0 maps
''' to "G" and index 1 to "S" in both directions.
''' </summary>
Public Class frmTabOpzioniInvioReport

    Public m_ID_Select As Long = 0

    Private Sub frmTabOpzioniInvioReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.txtEmail.Text = String.Empty
        ' This clears the combo first, so a stored tipologia other than G or S leaves it empty.
        Me.cmbInvio.SelectedIndex = -1
        Call Compila()


    End Sub

    Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Call Salva()
    End Sub

    Private Sub Salva()

        Dim objDati As New clsSqlDB
        Dim StrTmp As String = String.Empty


        ' From here a runtime error moves on to the next statement. Only the check after the max
        ' query reads Err; errors from the write are read from objDati.sqlErrorNumber.
        On Error Resume Next

        Dim lId As Long = 0
        Dim dt As DataTable = getDataTable("", "SELECT max(id_sys) AS MaxId FROM tab_opzioni_invio_report")

        ' An empty table returns one row with a NULL MaxId, so lId stays 0 and an insert follows.
        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)("MaxId")) Then
            lId = CLng(dt.Rows(0)("MaxId"))
        End If

        If Err.Number <> 0 Then
            Call MsgBox(Err.Description, MsgBoxStyle.Critical)
            Exit Sub
        End If

        objDati.MySqlConnection = connDB
        objDati.sqlTable = "tab_opzioni_invio_report"

        
        ' With nothing selected (index -1), StrTmp stays empty and that empty value is written.
        Select Case cmbInvio.SelectedIndex
            Case 0
                StrTmp = "G"
            Case 1
                StrTmp = "S"
            Case Else

        End Select

        objDati.sqlSetField("tipologia_invio", StrTmp, clsSqlDB.sqlTipoDati.Testo)
        objDati.sqlSetField("email_invio", Me.txtEmail.Text, clsSqlDB.sqlTipoDati.Testo)

        objDati.sqlSetField("smtp_server", txtServerSmtp.Text, clsSqlDB.sqlTipoDati.Testo)
        objDati.sqlSetField("smtp_port", txtPortSmtp.Text, clsSqlDB.sqlTipoDati.Testo)
        objDati.sqlSetField("smtp_user", txtSmtpUserName.Text, clsSqlDB.sqlTipoDati.Testo)
        objDati.sqlSetField("smtp_password", txtSmtpPassword.Text, clsSqlDB.sqlTipoDati.Testo)


        ' Example: with a max id_sys of 5, this updates the row WHERE id_sys = 5; with an empty
        ' table, it inserts.
        If lId = 0 Then
            objDati.sqlInsert()
        Else
            objDati.sqlSetWhere("id_sys", CStr(lId), clsSqlDB.sqlTipoDati.Numerico)
            objDati.sqlUpdate()
        End If


        If Not objDati.sqlErrorNumber = 0 Then

            Call MsgBox(objDati.sqlErrorDescription, MsgBoxStyle.Critical)

            Exit Sub

        Else

            Call MsgBox("Salvataggio effettuato con successo.", vbInformation)
            objDati = Nothing
            ' The form closes only on success; after an error it stays open with the entered
            ' values.
            Me.Close()

        End If


    End Sub


    Public Sub Compila()


        'Riempimento dei campi con i dati
        Dim DbCmd As New MySqlCommand
        Dim qRead As MySqlDataReader
        ' The default of 1 only matters on an empty table, where the query then matches no row and
        ' the fields stay blank.
        Dim lIdPrev As Long = 1

        Dim dt As DataTable = getDataTable("", "SELECT max(id_sys) AS MaxId FROM tab_opzioni_invio_report")

        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)("MaxId")) Then
            lIdPrev = CLng(dt.Rows(0)("MaxId"))
        End If


        On Error Resume Next

        DbCmd.Connection = mdlDatabase.connDB

        DbCmd.CommandText = "SELECT * FROM tab_opzioni_invio_report " & _
                                " WHERE Id_sys=" & lIdPrev

        qRead = DbCmd.ExecuteReader

        If qRead.Read Then

            Me.txtEmail.Text = (qRead("email_invio")).ToString

            Select Case (qRead("tipologia_invio")).ToString
                Case "G"
                    Me.cmbInvio.SelectedIndex = 0

                Case "S"
                    Me.cmbInvio.SelectedIndex = 1

            End Select


            Me.txtServerSmtp.Text = (qRead("smtp_server")).ToString
            Me.txtPortSmtp.Text = (qRead("smtp_port")).ToString
            Me.txtSmtpUserName.Text = (qRead("smtp_user")).ToString
            Me.txtSmtpPassword.Text = (qRead("smtp_password")).ToString

        End If

        ' The reader is closed before the command is disposed, because a MySqlConnection allows
        ' only one open reader at a time and connDB is shared.
        qRead.Close()
        DbCmd.Dispose()
        qRead = Nothing
        DbCmd = Nothing

    End Sub

    

End Class
