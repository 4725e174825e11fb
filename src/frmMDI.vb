' The main ribbon window asks for confirmation on close unless m_ChiusuraForzata is set, and at
' load it fills the primary screen with the Clienti page selected. A one-shot timer then runs the
' startup steps in order: it opens the dashboard, offers a newer software version, and may send
' the under-stock paint report. That report flows from frmStatisticaVerniciSottoscorta through
' CreateFileToSendEmail into a CSV in m_Local_Dir_Download, then EmailSend; the send date is
' stored only on success. getFormExist lets callers reuse an already open tabbed document instead
' of opening a duplicate.
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class frmMDI
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Controlli Evento Form"

    Private Sub frmMDI_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When m_ChiusuraForzata is True the question is skipped and the form closes directly.
        If m_ChiusuraForzata = False Then
            If XtraMessageBox.Show("Vuoi chiudere il programma?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub frmMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window is placed at the screen origin and sized to the full primary screen bounds,
        ' taskbar included.
        Me.Top = 0
        Me.Left = 0
        Me.Height = Screen.PrimaryScreen.Bounds.Height
        Me.Width = Screen.PrimaryScreen.Bounds.Width
        Me.rcMDI.SelectedPage = Me.ribClienti
    End Sub

#End Region

#Region "Timer e form Iniziale"

    Private Sub tTimerInit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tTimerInit.Tick
        ' The timer is switched off before anything else, so the startup sequence runs only once
        ' even though the later steps show modal dialogs.
        Me.tTimerInit.Enabled = False
        'Apro la Form Cliente
        Dim frm As New frmDashboard
        openFormDocument(frm, "Start", "")
        'Verifico se è disponibile un aggiornamento
        getUpdateSoftware()
        'Verifico se inviare report verniciatura disponibile
        getInvioReportVerniciSottoscorta()
    End Sub

    Private Sub getUpdateSoftware()
        Dim sFileVersion As String = String.Empty
        On Error Resume Next
        ' On Error Resume Next means a missing file or option leaves sFileVersion empty; TryParse
        ' then fails and no update is offered.
        sFileVersion = FileVersionInfo.GetVersionInfo(getSoftwareOpzioni("update_software")).FileVersion
        Dim oFileVer As Version = Nothing
        Dim oAppVer As Version = Nothing
        ' Any "+" suffix is cut from ProductVersion before parsing: with "1.2.3+abc" the app
        ' version is 1.2.3, and a file version 1.2.4 triggers the prompt, while 1.2.3 does not.
        If Version.TryParse(sFileVersion, oFileVer) AndAlso Version.TryParse(Application.ProductVersion.Split("+"c)(0), oAppVer) AndAlso oFileVer > oAppVer Then
            If MsgBox("Attenzione, è disponibile il seguente aggiornamento: Versione " & sFileVersion & vbNewLine & vbNewLine & "Si vuole procedere con il Teleaggiornamento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim oFile As New frmWebFileDownloader
                oFile.m_AutoDownload = True
                oFile.ShowDialog(Me)
                oFile.Dispose()
            End If
        End If
    End Sub

    Private Sub getInvioReportVerniciSottoscorta()
        ' The options of tab_opzioni_invio_report (the row EmailSend reads) decide whether a send is
        ' due: tipologia_invio "G" once a day, "S" once a week, counted from data_invio; any other
        ' value sends nothing. The send date is stamped only when the mail has gone.
        Try
            Dim dtblOpzioniInvio As DataTable = getDataTable("", "SELECT * FROM tab_opzioni_invio_report WHERE id_sys=1")
            If dtblOpzioniInvio.Rows.Count = 0 Then Exit Sub

            Dim nGiorni As Integer = 0
            Select Case dtblOpzioniInvio.Rows(0).Item("tipologia_invio").ToString
                Case "G"
                    nGiorni = 1
                Case "S"
                    nGiorni = 7
                Case Else
                    Exit Sub
            End Select
            If Not IsDBNull(dtblOpzioniInvio.Rows(0).Item("data_invio")) Then
                ' For example, with "S" and data_invio three days ago, DateDiff gives 3, which is
                ' below 7, so nothing is sent; a null date always lets the send proceed.
                If DateDiff(DateInterval.Day, CDate(dtblOpzioniInvio.Rows(0).Item("data_invio")), Today) < nGiorni Then Exit Sub
            End If

            'Vernici sottoscorta e accettazioni attive come le mostra il report Vernici Sottoscorta
            Dim oVernici As New frmStatisticaVerniciSottoscorta
            ' The grid is filled before its DataSource and oTableAccettazioniAttive are passed on
            ' to build the CSV.
            oVernici.CompilaGrid()
            CreateFileToSendEmail(oVernici.devGrid.DataSource, oVernici.oTableAccettazioniAttive)
            oVernici.Dispose()

            If EmailSend() = True Then
                Dim sqlDb As New clsSqlDB
                sqlDb.MySqlConnection = connDB
                sqlDb.sqlTable = "tab_opzioni_invio_report"
                ' Only today's date is stored, so the next interval is counted in whole days from
                ' today.
                sqlDb.sqlSetField("data_invio", Today, clsSqlDB.sqlTipoDati.DataOra)
                sqlDb.sqlSetField("status", "OK", clsSqlDB.sqlTipoDati.Testo)
                sqlDb.sqlSetWhere("id_sys", 1, clsSqlDB.sqlTipoDati.Numerico)
                sqlDb.sqlUpdate()
            End If
        Catch ex As Exception
            ' Like EmailSend's own failures: shown, and the start goes on.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub CreateFileToSendEmail(ByVal oTableVernici As DataTable, ByVal oTableAccettazioniAttive As DataTable)
        Try
            ' The old file is removed so each CSV holds only the current run's rows.
            If File.Exists(m_Local_Dir_Download & "ReportVerniciSottoscorta.csv") = True Then File.Delete(m_Local_Dir_Download & "ReportVerniciSottoscorta.csv")
            Using objWriterNormale As System.IO.StreamWriter = File.CreateText(m_Local_Dir_Download & "ReportVerniciSottoscorta.csv")
            Dim sRow As String = ""
            ' The header names ten columns, each followed by ";", matching the ten values written
            ' per data row.
            sRow = "Prodotto;Specifica;Descrizione;Color;PuntoRiordino;KitTot;KitScad;KitNonScaduti;Sottoscorta;AccettazioniAttive;"
            objWriterNormale.WriteLine(sRow)
            For Each oRow As DataRow In oTableVernici.Rows
                Dim sRowLocal As String = ""
                ' Only rows whose SottoScorta is exactly "SI" are written; all other rows are
                ' skipped.
                If oRow("SottoScorta").ToString = "SI" Then
                    Dim sProdotto As String = oRow("Prodotto").ToString
                    Dim sSpecifica As String = oRow("Specifica").ToString
                    Dim sDescrizione As String = oRow("Descrizione").ToString
                    Dim sColor As String = oRow("color").ToString
                    Dim sPuntoRiordino As String = oRow("PuntoRiordino").ToString
                    Dim sKitTot As String = oRow("KitTot").ToString
                    Dim sKitScaduto As String = oRow("KitScaduto").ToString
                    Dim sKitNonScaduti As String = oRow("KitNonScaduti").ToString
                    Dim sSottoScorta As String = oRow("SottoScorta").ToString
                    Dim lngAttiviSuMag As Long = 0
                    ' Active acceptances are matched on id_mag equal to the paint's Id_sys. A
                    ' match with nCount 4 writes 4, and no match writes 0.
                    Dim oAttivi() As DataRow = oTableAccettazioniAttive.Select("id_mag=" & oRow("Id_sys").ToString)
                    If oAttivi.Length > 0 Then
                        lngAttiviSuMag = CLng(oAttivi(0)("nCount"))
                    End If
                    sRowLocal = sProdotto & ";" & sSpecifica & ";" & sDescrizione & ";" & sColor & ";" & sPuntoRiordino & ";" & sKitTot & ";" & sKitScaduto & ";" & sKitNonScaduti & ";" & sSottoScorta & ";" & lngAttiviSuMag & ";"
                    ' Trim strips only surrounding whitespace, so the trailing ";" stays on every
                    ' row.
                    objWriterNormale.WriteLine(sRowLocal.Trim)
                End If
            Next
            objWriterNormale.Flush()
            objWriterNormale.Close()
            End Using
        Catch ex As Exception
            ' Errors are shown rather than rethrown, so the caller still goes on to EmailSend.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Controllo Form gia Aperta"

    Public Function getFormExist(ByVal sNameForm As String) As Boolean
        Dim i As Integer = 0
        Dim bTrovato As Boolean = False
        ' Documents are scanned in tab order and the first form whose Name matches wins.
        For i = 0 To (TabbedView.Documents.Count - 1)
            If TabbedView.Documents(i).Form.Name = sNameForm Then
                bTrovato = True
                ' A found document is also brought to the front, so a True result means the
                ' existing tab is now active.
                TabbedView.Controller.Activate(TabbedView.Documents(i))
                Exit For
            End If
        Next
        Return bTrovato
    End Function

#End Region

End Class
