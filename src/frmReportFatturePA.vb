' Windows form that lists one year's sales invoices (table fatture) or credit/debit notes (table
' note_cd) and sends them to an SDI web service, either all listed documents or one row at a time,
' then stores the returned UUID and state. A timer tick runs once after loading: it checks the
' licence, pulls remote states into fatture through AggiornaStato, then fills the grid with
' CompilaFatture. m_tipo_report is shared state that picks the table, the query, the CreaFattura
' flag and the table updated after a send. Every web call goes through SendComunication, which
' returns the string FALSE on a web error, and every caller checks for it. Received purchase
' invoices are parsed from their XML with getValueNode and getXMLValue and inserted into
' Fatture_Acquisti and its line table, creating the supplier when absent.
Imports System.Data
Imports System.Xml
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json
Imports MySql.Data.MySqlClient

Public Class frmReportFatturePA

#Region "Class"
    ''' <summary>
    ''' Payload for the send endpoint: Json.NET serializes the public field, so the request body is
    ''' one object whose Xml property holds the whole invoice XML as a string.
    ''' </summary>
    Public Class SendXMl
        Public Xml As String
    End Class
#End Region

#Region "Property"
    ''' <summary>
    ''' "FV" makes the form read invoices from fatture; any other value (the notes button sets "FA")
    ''' reads notes from note_cd. CompilaFatture, both sync paths, the double-click handler,
    ''' SelezionaDocumento and the XML button all branch on it.
    ''' </summary>
    Public m_tipo_report As String = "FV"
    ''' <summary>
    ''' Starts True and is cleared only when the licence call answers with Success false;
    ''' sdiGetNotifiche, sdiGetStati and sdiGetFattureRicevute return early while it is False.
    ''' </summary>
    Private m_license_active As Boolean = True
    ''' <summary>
    ''' Remaining sends, computed in sdiGetKeyLicense and shown in the licence label.
    ''' </summary>
    Private m_count_fatture_attive As Long = 0
    ''' <summary>
    ''' Shared XML builder used by the bulk sync and the XML button; the single-row sync declares
    ''' its own local instance with the same name.
    ''' </summary>
    Private Fat As New clsFatturaPA


    ''' <summary>
    ''' Read only in the Load handler, where each False disables its buttons. A successful licence
    ''' check later enables the same buttons again, so these switches hold only until
    ''' sdiGetKeyLicense succeeds.
    ''' </summary>
    Private m_gestione_fatture_vendite As Boolean = True
    Private m_gestione_fatture_acquisti As Boolean = True
    Private m_gestione_fatture_conservazione As Boolean = True

    ''' <summary>
    ''' Field initializers run when the form instance is created, so the URLs take the SdiWebService
    ''' setting as it is at that moment.
    ''' </summary>
    Private m_ws_fattura_licenza As String = My.Settings.SdiWebService & "/api/getLicense"
    Private m_ws_fattura_invio As String = My.Settings.SdiWebService & "/api/SendInvoice"
    Private m_ws_fattura_ricezione As String = My.Settings.SdiWebService & "/api/getRecevingInvoice"
    Private m_ws_fattura_stati As String = My.Settings.SdiWebService & "/api/getStato"
    Private m_ws_fattura_notifiche As String = My.Settings.SdiWebService & "/api/getInvoiceNotification"

    ''' <summary>
    ''' Sent on every request by SendComunication, as the Bearer token and as the Application
    ''' header.
    ''' </summary>
    Private m_ws_token As String = "YOUR_API_TOKEN"
    Private m_ws_applicationName As String = "YOUR_APPLICATION_NAME"

#End Region


#Region "Form Method"

    ''' <summary>
    ''' Only prepares controls; the web calls and the first grid fill run from tTimer_Tick. Setting
    ''' cmbStato.SelectedIndex here does not reload the grid, because the change handler ignores a
    ''' combo without focus.
    ''' </summary>
    Private Sub frmReportFatturePA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        setLanguage()
        lblLicenza.Text = String.Empty

        ' CompilaFatture reads the year back with Val of this text.
        cmbAnno.Text = Today.Year
        ' Index 1 filters for documents whose sdi_stato is empty or NULL.
        cmbStato.SelectedIndex = 1

        If m_gestione_fatture_vendite = False Then
            btnSincronizza.Enabled = False
            btnConservazioneDigitale.Enabled = False
            cmbStato.Enabled = False
        End If

        If m_gestione_fatture_acquisti = False Then
            btnFattureAcquisto.Enabled = False
        End If

        If m_gestione_fatture_conservazione = False Then
            btnConservazioneDigitale.Enabled = False
        End If

    End Sub

    Private Sub setLanguage()

    End Sub

#End Region

#Region "SDI Fattura Elettronica"

    ''' <summary>
    ''' Rebuilds the grid from scratch: one SQL query for the chosen year, table and state filter,
    ''' one grid row per record with a derived recipient code, then a final totals row. Every action
    ''' that changes data calls it again, and the sync code relies on the totals row being last with
    ''' an empty id_doc cell.
    ''' </summary>
    Private Sub CompilaFatture()

        Dim sSQL As String = String.Empty
        Dim rsFattura As New DataTable
        Dim i As Integer = 0
        Dim dTotale As Decimal = 0

        Me.Cursor = Cursors.WaitCursor

        ' Both queries return the same column aliases, so the row loop reads Riga by name for
        ' either table; only invoices return Nota_Credito and only notes return tipo.
        If m_tipo_report = "FV" Then
            dgDati.Columns("Destinatario").HeaderText = "Cliente"
            sSQL = "SELECT fatture.id_sys, Clienti.ragione AS Destinatario, Clienti.CodiceDestinatario AS CodiceUfficio, Clienti.Pec AS Email, Clienti.piva AS PartitaIva, Clienti.cfiscale AS CodFiscale,"

            ' Rows whose invio is non-zero are left out. The year is Val of the combo text, so
            ' text that is not a number gives year 0 and an empty list.
            sSQL += " fatture.Data, fatture.Numero, fatture.id_cli AS id_des, " & _
                    " 'FAT' AS tipoDocumento, fatture.split_payment as SplitPayment, 0 as Pagato, (fatture.imponibile + fatture.imposta + fatture.bolli) AS Totale, fatture.sdi_uuid, " & _
                    "  fatture.sdi_data, fatture.sdi_uuid, fatture.sdi_stato, " & _
                    " 0 AS Nota_Credito FROM fatture " & _
                    " LEFT OUTER JOIN Clienti On fatture.id_cli = Clienti.id_sys WHERE YEAR(fatture.Data)=" & Val(cmbAnno.Text) & " AND fatture.FLAG='A' AND (fatture.invio=0 OR fatture.invio is null)"

            ' The state filter by cmbStato index: 0 everything except FA and MC, 1 empty or NULL,
            ' 2 FC, 3 FA or MC, 4 FS; any other index adds no filter.
            If cmbStato.SelectedIndex = 0 Then
                ' AND binds tighter than OR, so this reads (not FA and not MC) or NULL; without
                ' the IS NULL branch, invoices that have no state yet would drop out.
                sSQL += " AND (fatture.sdi_stato<>'FA' AND fatture.sdi_stato<>'MC' OR fatture.sdi_stato is null)"
            End If

            If cmbStato.SelectedIndex = 1 Then
                sSQL += " AND (fatture.sdi_stato='' OR fatture.sdi_stato IS NULL)"
            End If

            If cmbStato.SelectedIndex = 2 Then
                sSQL += " AND (fatture.sdi_stato='FC')"
            End If

            If cmbStato.SelectedIndex = 3 Then
                sSQL += " AND (fatture.sdi_stato='FA' OR fatture.sdi_stato='MC')"
            End If

            If cmbStato.SelectedIndex = 4 Then
                sSQL += " AND (fatture.sdi_stato='FS')"
            End If

            sSQL += " ORDER BY fatture.Data DESC, fatture.Numero DESC, fatture.id_sys DESC"

        Else
            sSQL = "SELECT note_cd.id_sys, Clienti.ragione AS Destinatario, Clienti.CodiceDestinatario AS CodiceUfficio, Clienti.Pec AS Email, Clienti.piva AS PartitaIva, Clienti.cfiscale AS CodFiscale,"

            ' For notes the bolli amount is subtracted instead of added; the sign of credit notes
            ' is applied later in the loop from tipo.
            sSQL += " note_cd.Data, note_cd.Numero, note_cd.id_cli AS id_des, " & _
                    " 'FAT' AS tipoDocumento, 0 as SplitPayment, 0 as Pagato, (note_cd.imponibile + note_cd.imposta - note_cd.bolli) AS Totale, note_cd.sdi_uuid, " & _
                    "  note_cd.sdi_data, note_cd.sdi_uuid, note_cd.sdi_stato,note_cd.tipo " & _
                    " FROM note_cd " & _
                    " LEFT OUTER JOIN Clienti On note_cd.id_cli = Clienti.id_sys WHERE YEAR(note_cd.Data)=" & Val(cmbAnno.Text) & " AND note_cd.FLAG='A' AND (note_cd.invio=0 OR note_cd.invio is null)"


            If cmbStato.SelectedIndex = 0 Then
                ' The IS NULL alternative is needed because notes whose sdi_stato is NULL do not
                ' match the comparison under MySQL rules.
                sSQL += " AND (note_cd.sdi_stato<>'FA' OR note_cd.sdi_stato is null)"
            End If

            If cmbStato.SelectedIndex = 1 Then
                sSQL += " AND (note_cd.sdi_stato='' OR note_cd.sdi_stato IS NULL)"
            End If

            If cmbStato.SelectedIndex = 2 Then
                sSQL += " AND (note_cd.sdi_stato='FC')"
            End If

            If cmbStato.SelectedIndex = 3 Then
                sSQL += " AND (note_cd.sdi_stato='FA')"
            End If

            If cmbStato.SelectedIndex = 4 Then
                sSQL += " AND (note_cd.sdi_stato='FS')"
            End If

            sSQL += " ORDER BY note_cd.Data DESC, note_cd.Numero DESC, note_cd.id_sys DESC"

        End If

        ' The grid is cleared only after the query has returned its rows.
        rsFattura = getDataTable("Fattura", sSQL)

        dgDati.Rows.Clear()

        For Each Riga As DataRow In rsFattura.Rows

            Dim sData As String = String.Empty
            Dim sIntestazione As String = String.Empty
            Dim sEmail As String = String.Empty

            ' ShortDate follows the current culture's short date pattern.
            sData = FormatDateTime(Riga("Data"), DateFormat.ShortDate)

            If m_tipo_report = "FV" Then

                ' Recipient code: the office code when set, otherwise a fallback over VAT number,
                ' fiscal code and email that can end in the ***DATI MANCANTI*** marker, which the
                ' sync paths compare against before sending a row.
                sIntestazione = Riga("CodiceUfficio").ToString

                ' The marker is set when both identifiers are empty, when only the fiscal code
                ' exists and CheckCodiceFiscale rejects it, or when the VAT number exists, the
                ' email is empty or invalid, and the fiscal code check also fails. VB Or does not
                ' short-circuit, so IsValidEmailFormat runs even on an empty email.
                If sIntestazione = "0000000" Or sIntestazione = String.Empty Then
                    If Riga("PartitaIva").ToString = String.Empty And Riga("CodFiscale").ToString = String.Empty Then
                        sIntestazione = "***DATI MANCANTI***"
                    Else
                        If Riga("PartitaIva").ToString = String.Empty Then
                            If CheckCodiceFiscale(Riga("CodFiscale").ToString) Then
                                sIntestazione = Riga("CodFiscale").ToString
                            Else
                                sIntestazione = "***DATI MANCANTI***"
                            End If
                        Else
                            If Riga("Email").ToString = String.Empty Or IsValidEmailFormat(Riga("Email").ToString) = False Then
                                If CheckCodiceFiscale(Riga("CodFiscale").ToString) Then
                                    sIntestazione = Riga("CodFiscale").ToString
                                    sIntestazione = Riga("PartitaIva").ToString
                                Else
                                    sIntestazione = "***DATI MANCANTI***"
                                End If
                            Else
                                sIntestazione = Riga("Email").ToString
                            End If
                        End If
                    End If
                End If

                Dim sNumero As String = String.Empty

                ' Split-payment invoices get a suffix in the displayed number only: number 12
                ' shows as 12/SP, and the stored number is unchanged.
                If Riga("SplitPayment") = 1 Then
                    sNumero = Riga("Numero") & "/SP"
                Else
                    sNumero = Riga("Numero")
                End If

                ' Values are positional and must follow the grid's column order; later code reads
                ' them back by column name, such as id_doc, uuid, Codice, Stato and StatoIcon.
                dgDati.Rows.Add(Nothing, Riga("id_sys"), Riga("sdi_uuid").ToString, "FAT", sData, sNumero,
                                Riga("id_des"), Riga("Destinatario").ToString.ToUpper, sIntestazione,
                                FormatCurrency(Riga("totale"), 2),
                                Riga("SplitPayment"), Riga("Pagato"), getSDIStato(Riga("sdi_stato").ToString), getSDIcon(Riga("sdi_stato").ToString), My.Resources.pdf_file, Riga("Nota_Credito"))
            Else

                ' Same recipient-code fallback as the invoice branch.
                sIntestazione = Riga("CodiceUfficio").ToString

                If sIntestazione = "0000000" Or sIntestazione = String.Empty Then
                    If Riga("PartitaIva").ToString = String.Empty And Riga("CodFiscale").ToString = String.Empty Then
                        sIntestazione = "***DATI MANCANTI***"
                    Else
                        If Riga("PartitaIva").ToString = String.Empty Then
                            If CheckCodiceFiscale(Riga("CodFiscale").ToString) Then
                                sIntestazione = Riga("CodFiscale").ToString
                            Else
                                sIntestazione = "***DATI MANCANTI***"
                            End If
                        Else
                            If Riga("Email").ToString = String.Empty Or IsValidEmailFormat(Riga("Email").ToString) = False Then
                                If CheckCodiceFiscale(Riga("CodFiscale").ToString) Then
                                    sIntestazione = Riga("CodFiscale").ToString
                                    sIntestazione = Riga("PartitaIva").ToString
                                Else
                                    sIntestazione = "***DATI MANCANTI***"
                                End If
                            Else
                                sIntestazione = Riga("Email").ToString
                            End If
                        End If
                    End If
                End If

                ' Credit notes (tipo C) are shown negative and in red; any other tipo stays
                ' positive. The total is formatted as currency and converted back, which rounds it
                ' to two decimals: 100.456 on a C note shows as -100.46.
                Dim dTotaleNotaCredito As Decimal = 0

                If Riga("tipo").ToString.ToUpper = "C" Then
                    dTotaleNotaCredito = -CDbl(FormatCurrency(Riga("totale"), 2))
                Else
                    dTotaleNotaCredito = CDec(FormatCurrency(Riga("totale"), 2))
                End If


                dgDati.Rows.Add(Nothing, Riga("id_sys"), Riga("sdi_uuid").ToString, "FAT", sData, Riga("Numero"),
                                Riga("id_des"), Riga("Destinatario").ToString.ToUpper, Riga("PartitaIva").ToString.ToUpper,
                                FormatCurrency(dTotaleNotaCredito, 2),
                                Riga("SplitPayment"), Riga("Pagato"), getSDIStato(Riga("sdi_stato").ToString), getSDIcon(Riga("sdi_stato").ToString), My.Resources.pdf_file, Riga("tipo").ToString)

                If Riga("tipo").ToString.ToUpper = "C" Then
                    ' The row just added is the last one, so Rows.Count - 1 addresses it; the cell
                    ' styles below use the same index.
                    dgDati.Rows(dgDati.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Red
                End If
            End If

            ' Red text on the Codice cell flags rows whose recipient code could not be derived.
            If sIntestazione = "***DATI MANCANTI***" Then
                dgDati("Codice", dgDati.Rows.Count - 1).Style.ForeColor = Color.Red
            End If

            dgDati("Stato", dgDati.Rows.Count - 1).Style.BackColor = Color.LightYellow
            dgDati("StatoIcon", dgDati.Rows.Count - 1).Style.BackColor = Color.LightYellow

            ' Counts data rows only; the totals row added after the loop is not included.
            i += 1

            ' The running total uses the grid's sign convention, where credit notes subtract: a
            ' non-C note of 200 and a C note of 50 give 150.
            If m_tipo_report = "FV" Then
                dTotale += Riga("totale")
            Else
                If Riga("tipo").ToString.ToUpper = "C" Then
                    dTotale -= Riga("totale")
                Else
                    dTotale += Riga("totale")
                End If
            End If

        Next

        ' The totals row fills its leading cells with empty strings, so its id_doc is empty and
        ' both sync paths skip it. The image columns get a 1x1 bitmap so that they show no image
        ' on this row.
        dgDati.Rows.Add(Nothing, "", "", "", "", "", "", " FATTURE N." & i, "", FormatCurrency(dTotale, 2))
        dgDati("imgSelect", dgDati.RowCount - 1).Value = New Bitmap(1, 1)
        dgDati("StatoIcon", dgDati.RowCount - 1).Value = New Bitmap(1, 1)
        dgDati("Pdf", dgDati.RowCount - 1).Value = New Bitmap(1, 1)

        dgDati.Rows(dgDati.RowCount - 1).DefaultCellStyle.BackColor = Color.YellowGreen
        dgDati.Rows(dgDati.RowCount - 1).DefaultCellStyle.Font = New Font("Verdana", 9, FontStyle.Bold)

        'AFFRONTA - NOTA DI CREDITO
        If m_tipo_report = "FV" Then
            ' Only the active view's caption carries a row count; the other caption loses its
            ' count until that view is loaded.
            btnFattureVendita.Text = "&FATTURE VENDITA (" & rsFattura.Rows.Count & ")"
            btnFattureAcquisto.Text = "&NOTE CREDITO/DEBITO"
        Else
            btnFattureVendita.Text = "&FATTURE VENDITA"
            btnFattureAcquisto.Text = "&NOTE CREDITO/DEBITO (" & rsFattura.Rows.Count & ")"
        End If

        rsFattura.Dispose()

        dgDati.ClearSelection()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs once, because the timer disables itself first. The order matters: sdiGetKeyLicense sets
    ''' m_license_active, which sdiGetStati checks, and sdiGetStati writes remote states into
    ''' fatture before CompilaFatture reads them.
    ''' </summary>
    Private Sub tTimer_Tick(sender As Object, e As EventArgs) Handles tTimer.Tick

        tTimer.Enabled = False

        ' oTableAzienda must hold at least one row; its first row supplies the company VAT number
        ' here and in the licence, state and download requests.
        lblTitolo.Text += " - " & oTableAzienda.Rows(0)("PartitaIva")

        sdiGetKeyLicense()
        sdiGetStati()
        CompilaFatture()

        picProgress.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the service's dashboard login page with the shell; On Error Resume Next suppresses any
    ''' failure to launch it.
    ''' </summary>
    Private Sub btnConservazioneDigitale_Click(sender As Object, e As EventArgs) Handles btnConservazioneDigitale.Click

        On Error Resume Next

        Dim sSite As String = My.Settings.SdiWebService & "/dashlogin.aspx"

        System.Diagnostics.Process.Start(sSite)

    End Sub
    ''' <summary>
    ''' Switches to invoices and resets the filter to index 1. Setting SelectedIndex in code does
    ''' not cause a second reload, because the combo does not have focus.
    ''' </summary>
    Private Sub btnFattureVendita_Click(sender As Object, e As EventArgs) Handles btnFattureVendita.Click

        cmbStato.SelectedIndex = 1
        cmbStato.Enabled = True

        btnFattureVendita.BackColor = Color.FromArgb(74, 141, 175)
        btnFattureVendita.ForeColor = Color.White

        btnFattureAcquisto.BackColor = Color.Gainsboro
        btnFattureAcquisto.ForeColor = Color.DimGray

        m_tipo_report = "FV"

        CompilaFatture()

    End Sub

    ''' <summary>
    ''' Switches to notes; unlike the invoice button, it leaves the state filter at its current
    ''' index.
    ''' </summary>
    Private Sub btnFattureAcquisto_Click(sender As Object, e As EventArgs) Handles btnFattureAcquisto.Click

        btnFattureAcquisto.BackColor = Color.FromArgb(74, 141, 175)
        btnFattureAcquisto.ForeColor = Color.White

        btnFattureVendita.BackColor = Color.Gainsboro
        btnFattureVendita.ForeColor = Color.DimGray

        m_tipo_report = "FA"

        CompilaFatture()

    End Sub

    Private Sub btnSincronizza_Click(sender As Object, e As EventArgs) Handles btnSincronizza.Click
        sdiSicnronizzaFattureVendite()
    End Sub

    ''' <summary>
    ''' Sends each listed document that has an id and a recipient code: builds its XML, posts it,
    ''' and on a returned UUID stores the UUID and state FC in fatture or note_cd and updates the
    ''' grid row. Returns False when there is nothing to send or the user declines, and True once
    ''' the loop has run, whatever happened to each row.
    ''' </summary>
    Private Function sdiSicnronizzaFattureVendite()

        Dim i As Integer = 0

        ' A count of 1 means only the totals row is present, since CompilaFatture always adds it.
        If dgDati.Rows.Count = 1 Then
            MsgBox("Attenzione, non ci sono fatture da inviare al sistema SDI!")
            Me.Cursor = Cursors.Default
            Return False
        End If

        If MsgBox("Vuoi sincronizzare la fatture con il sistema SDI?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            pBar.Visible = True
            ' Maximum is rows + 1 and Value starts at 1, and Value only steps for rows that pass
            ' the check, so it stays in range: with 4 documents plus the totals row, Maximum is 6
            ' and Value reaches at most 5.
            pBar.Minimum = 1
            pBar.Maximum = dgDati.Rows.Count + 1
            pBar.Value = 1

            ' Scrolling to, selecting and refreshing each row keeps the document being sent in
            ' view while the loop runs on the UI thread.
            For i = 0 To dgDati.Rows.Count - 1
                dgDati.FirstDisplayedScrollingRowIndex = i
                dgDati.Rows(i).Selected = True
                dgDati.Refresh()

                ' The totals row, whose id_doc is empty, and rows that carry the missing-data
                ' marker are skipped here and do not move the progress bar.
                If dgDati("id_doc", i).Value.ToString <> String.Empty And dgDati("Codice", i).Value.ToString <> "***DATI MANCANTI***" Then

                    Dim sFatturaXML As String = String.Empty

                    If m_tipo_report = "FV" Then
                        ' The last CreaFattura argument is False for invoices and True for notes,
                        ' matching the table that is updated afterwards. An empty return leaves
                        ' the row untouched.
                        sFatturaXML = Fat.CreaFattura(dgDati("id_doc", i).Value, "", "", True, False, False)
                    Else
                        sFatturaXML = Fat.CreaFattura(dgDati("id_doc", i).Value, "", "", True, False, True)
                    End If


                    If sFatturaXML <> String.Empty Then

                        ' An empty UUID means nothing is written to the database, so the row keeps
                        ' its empty state and stays under filter index 1; in its failure cases
                        ' sdiSendFatturaVendita shows the message itself.
                        Dim sUUID As String = sdiSendFatturaVendita(sFatturaXML)

                        If sUUID <> String.Empty Then

                            If m_tipo_report = "FV" Then
                                UpdateFattureElettronica(dgDati("id_doc", i).Value, sUUID, "FC", "fatture")
                            Else
                                UpdateFattureElettronica(dgDati("id_doc", i).Value, sUUID, "FC", "note_cd")
                            End If

                            ' The grid cell changes at once to show progress. The CompilaFatture
                            ' call after the loop reloads the list, and under filter index 1 the
                            ' sent rows drop out.
                            dgDati("Stato", i).Value = "CONSEGNATA"
                            dgDati("StatoIcon", i).Value = My.Resources.sdi_consegnata

                        End If

                    End If

                    pBar.Value += 1

                End If

            Next i

            pBar.Visible = False

            MsgBox("Sincronizzazione completata con successo.")

            CompilaFatture()

            Return True

        End If

        Return False

    End Function

    ''' <summary>
    ''' Single-row version of the sync, reached by double-clicking a row header; it asks for
    ''' confirmation before it checks the row and reloads the grid afterwards.
    ''' </summary>
    Private Function sdiSicnronizzaFattureVenditeSingola(nRow As Integer)

        Dim Fat As New clsFatturaPA

        dgDati.FirstDisplayedScrollingRowIndex = nRow
        dgDati.Rows(nRow).Selected = True
        dgDati.Refresh()

        If MsgBox("Vuoi sincronizzare la fatture selezionata con il sistema SDI?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            If dgDati("id_doc", nRow).Value.ToString <> String.Empty And dgDati("Codice", nRow).Value.ToString <> "***DATI MANCANTI***" Then

                Dim sFatturaXML As String = String.Empty

                If m_tipo_report = "FV" Then
                    sFatturaXML = Fat.CreaFattura(dgDati("id_doc", nRow).Value, "", "", True, False, False)
                Else
                    sFatturaXML = Fat.CreaFattura(dgDati("id_doc", nRow).Value, "", "", True, False, True)
                End If

                If sFatturaXML <> String.Empty Then

                    Dim sUUID As String = sdiSendFatturaVendita(sFatturaXML)

                    If sUUID <> String.Empty Then

                        If m_tipo_report = "FV" Then
                            UpdateFattureElettronica(dgDati("id_doc", nRow).Value, sUUID, "FC", "fatture")
                        Else
                            UpdateFattureElettronica(dgDati("id_doc", nRow).Value, sUUID, "FC", "note_cd")
                        End If

                        dgDati("Stato", nRow).Value = "CONSEGNATA"
                        dgDati("StatoIcon", nRow).Value = My.Resources.sdi_consegnata

                    End If

                End If

            End If

            MsgBox("Sincronizzazione fattura completata con successo.")

            CompilaFatture()

            Return True

        End If

        Return False

    End Function
    ''' <summary>
    ''' Posts one XML document and returns the UUID assigned by the service, or an empty string. The
    ''' reply is wrapped in brackets so that Json.NET reads the single object as a one-row DataTable
    ''' with Success, UUID and Error columns.
    ''' </summary>
    Private Function sdiSendFatturaVendita(sFatturaXML As String) As String

        Dim jsonRequesting As String = String.Empty
        Dim jsonResponse As String = String.Empty

        Dim SendXMl As New SendXMl
        Dim sUUid As String = String.Empty

        SendXMl.Xml = sFatturaXML
        jsonRequesting = JsonConvert.SerializeObject(SendXMl)

        jsonResponse = SendComunication(m_ws_fattura_invio, jsonRequesting)

        ' The upper-case comparison treats a reply body of plain false as a failure too, as well
        ' as the FALSE sentinel from SendComunication.
        If jsonResponse.ToUpper = "FALSE" Then
            MsgBox("Attenzione, errore di comunicazione...", vbOKOnly, Me.Text)
            Return sUUid
        Else

            Dim objInvoiceSent As DataTable
            objInvoiceSent = JsonConvert.DeserializeObject(Of DataTable)("[" & jsonResponse & "]")

            ' Reading a column the reply did not contain throws here, so the service must always
            ' send Success.
            If objInvoiceSent.Rows(0)("Success") = True Then
                sUUid = objInvoiceSent.Rows(0)("UUID").ToString
            Else
                MsgBox("Attenzione errore invio Fattura  " & vbCrLf & vbCrLf & "Errore:  " & objInvoiceSent.Rows(0)("Error").ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Me.Text)
            End If

            Return sUUid

        End If


    End Function

    ''' <summary>
    ''' Sends one HTTP request with the bearer token and Application header, writes Body when it is
    ''' not empty, and returns the whole response text. A WebException, which HttpWebRequest also
    ''' raises for error HTTP statuses, becomes the string FALSE; other exceptions reach the caller.
    ''' Every call in this form uses the defaults, so every request is a JSON POST.
    ''' </summary>
    Private Function SendComunication(url As String, Body As String, Optional BoolXml As Boolean = False, Optional BoolGET As Boolean = False) As String

        Dim request As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
        request.Headers.Add("Cache-Control", "no-cache")
        request.Headers.Add("Authorization", "Bearer " & m_ws_token)
        request.Headers.Add("Application", m_ws_applicationName)

        If BoolXml Then
            request.ContentType = "application/xml"
        Else
            request.ContentType = "application/json"
        End If

        ' The callers parse the reply with Json.NET whatever the reply's content type.
        request.Accept = "application/ld+json"

        If Not BoolGET Then
            request.Method = "POST"
        Else
            request.Method = "GET"
        End If

        Dim responseFromServer As String

        Try
        If Body <> String.Empty Then
            ' The XML path reparses Body before sending. Malformed XML throws here, before any
            ' request is made, and is not caught below.
            If BoolXml Then
                Dim doc As New XmlDocument()
                doc.LoadXml(Body)

                Using stream As Stream = request.GetRequestStream()
                    doc.Save(stream)
                End Using
            Else
                ' StreamWriter writes UTF-8 without a byte order mark by default; disposing it
                ' closes the request stream, which must happen before GetResponse.
                Using streamWriter As New StreamWriter(request.GetRequestStream())
                    streamWriter.Write(Body)
                    streamWriter.Flush()
                    streamWriter.Close()
                End Using
            End If

        End If

            Using response As WebResponse = request.GetResponse()
                Using reader As New StreamReader(response.GetResponseStream())
                    responseFromServer = reader.ReadToEnd()
                End Using
                Console.Write(responseFromServer)
            End Using
        Catch ex As WebException
            ' Any error response is closed to release its connection. Its body is discarded, so
            ' callers cannot tell an HTTP error from a network failure.
            Dim wr = ex.Response
            If wr IsNot Nothing Then wr.Close()
            responseFromServer = "FALSE"
        End Try

        Return responseFromServer

    End Function

    ''' <summary>
    ''' Acts on the clicked cell: the row header sends that row, Codice opens the customer record,
    ''' Stato or StatoIcon opens the SDI status dialog, Pdf prints the document, and any other cell
    ''' calls SelezionaDocumento and reloads the grid.
    ''' </summary>
    Private Sub dgDati_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDati.CellDoubleClick

        ' Column-header clicks have RowIndex -1; the row header column has ColumnIndex -1.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If e.ColumnIndex = -1 Then
            sdiSicnronizzaFattureVenditeSingola(e.RowIndex)
            Exit Sub
        End If

        If e.ColumnIndex = dgDati.Columns("Codice").Index Then

            ' Uses the form's default instance; after Dispose, the next access to
            ' frmClientiAnagrafica creates a new instance.
            frmClientiAnagrafica.m_ID_Select = dgDati("id_des", e.RowIndex).Value
            frmClientiAnagrafica.ShowDialog()
            frmClientiAnagrafica.Dispose()

        Else

            If e.ColumnIndex = dgDati.Columns("Stato").Index Or e.ColumnIndex = dgDati.Columns("StatoIcon").Index Then
                frmSdiStato.m_SdiUUID = dgDati("uuid", e.RowIndex).Value
                ' sdiGetNotifiche makes a blocking web call before the dialog opens and returns an
                ' empty string when the licence is inactive or the call fails.
                frmSdiStato.m_SdiNotifica = sdiGetNotifiche(dgDati("uuid", e.RowIndex).Value)
                frmSdiStato.m_FatturaID = dgDati("id_doc", e.RowIndex).Value
                frmSdiStato.m_Stato = dgDati("Stato", e.RowIndex).Value

                frmSdiStato.m_tipo = m_tipo_report

                ' The grid reloads only when the dialog returns OK.
                If frmSdiStato.ShowDialog = Windows.Forms.DialogResult.OK Then
                    CompilaFatture()
                End If

                frmSdiStato.Dispose()

            Else
                If e.ColumnIndex = dgDati.Columns("Pdf").Index Then
                    If m_tipo_report = "FV" Then
                        ' An invoice opens as a PDF; a note row (id_doc is a note_cd id) prints through the note
                        ' report, NC or ND from note_cd.tipo (C/D) held in the nota_credito column.
                        ReportClientiFattura(CInt(Val(dgDati("id_doc", e.RowIndex).Value.ToString)), False, False, False, True)
                    Else
                        ReportClientiNotaCredito(CInt(Val(dgDati("id_doc", e.RowIndex).Value.ToString)), "N" & dgDati("nota_credito", e.RowIndex).Value.ToString.ToUpper)
                    End If
                Else
                    ' For notes SelezionaDocumento opens nothing, but the grid is rebuilt anyway.
                    SelezionaDocumento(e.RowIndex)
                    CompilaFatture()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Asks the notification endpoint about one UUID and returns the Result field of the reply as
    ''' text, or an empty string when unlicensed or when the call fails.
    ''' </summary>
    Private Function sdiGetNotifiche(Uuid As String) As String

        Dim objInvoice As New DataTable
        Dim objStati As New DataTable

        Dim ReceivingStato As New RecevingInvoiceNotificationUuid
        Dim jsonRequesting As String = String.Empty
        Dim jsonResponseStati As String = String.Empty

        Dim objNotifiche As New DataTable

        If m_license_active = False Then Return String.Empty

        Me.Cursor = Cursors.WaitCursor

        ReceivingStato.Uuid = Uuid

        jsonRequesting = JsonConvert.SerializeObject(ReceivingStato)
        jsonResponseStati = SendComunication(m_ws_fattura_notifiche, jsonRequesting)

        If jsonResponseStati = "FALSE" Then
            Me.Cursor = Cursors.Default
            Return String.Empty
        End If

        ' Bracket wrapping turns the single JSON object into a one-row DataTable, so Rows(0) holds
        ' the whole reply.
        objStati = JsonConvert.DeserializeObject(Of DataTable)("[" & jsonResponseStati & "]")

        Dim sRisultato As String = objStati.Rows(0)("Result").ToString

        objStati.Dispose()

        Me.Cursor = Cursors.Default

        Return sRisultato


    End Function

    ''' <summary>
    ''' With Ctrl held, regenerates the XML for the current row before opening the
    ''' m_Local_Dir_Fatture_Pa path with the shell; without Ctrl it only opens the path. On Error
    ''' Resume Next skips failed statements, including an id_doc that cannot convert to Long.
    ''' </summary>
    Private Sub btnFileXML_Click(sender As Object, e As EventArgs) Handles btnFileXML.Click

        On Error Resume Next

        If (Control.ModifierKeys And Keys.Control) <> 0 Then
            Dim nID As Long = dgDati("id_doc", dgDati.CurrentRow.Index).Value
            If nID > 0 Then
                If m_tipo_report = "FV" Then
                    Fat.CreaFattura(nID, "", "", True, False, False)
                Else
                    Fat.CreaFattura(nID, "", "", True, False, True)
                End If
                Dim Process As New Process
                Process.StartInfo.FileName = m_Local_Dir_Fatture_Pa
                Process.StartInfo.Verb = "OPEN"
                Process.Start()
            End If
        Else
            Dim Process As New Process
            Process.StartInfo.FileName = m_Local_Dir_Fatture_Pa
            Process.StartInfo.Verb = "OPEN"
            Process.Start()
        End If

    End Sub
    ''' <summary>
    ''' Shared by both combos. The Focused test limits reloads to changes made by the user, so code
    ''' that sets SelectedIndex or Text (the Load handler, the invoice button) does not start an
    ''' extra CompilaFatture.
    ''' </summary>
    Private Sub cmbStato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStato.SelectedIndexChanged, cmbAnno.SelectedIndexChanged
        If sender.Focused = False Then Exit Sub
        CompilaFatture()
    End Sub


    ''' <summary>
    ''' Opens the invoice editor for the row's id_doc, but only when Val of it is non-zero and the
    ''' view is invoices; the totals row and notes do nothing here.
    ''' </summary>
    Private Sub SelezionaDocumento(nRowIndex As Integer)
        Dim sUUid As String = String.Empty

        If nRowIndex < 0 Then
            Exit Sub
        End If

        If Val(dgDati("id_doc", nRowIndex).Value) <> 0 Then
            If m_tipo_report = "FV" Then
                Dim frm As New frmClientiFatture
                frm.m_ID_Select = dgDati("id_doc", nRowIndex).Value.ToString
                frm.ShowDialog()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Fetches the company's SDI states from the service and writes them into fatture for local
    ''' invoices that already have a UUID. Local and remote rows are matched by UUID in a nested
    ''' loop, so AggiornaStato runs once for each matching pair.
    ''' </summary>
    Private Sub sdiGetStati()

        Dim rsStatiView As New DataTable
        Dim rsStati As New DataTable

        Dim ReceivingStato As New RequestingStato
        Dim jsonRequesting As String = String.Empty
        Dim jsonResponse As String = String.Empty

        Dim objInvoice As New DataTable

        Dim objStati As New DataTable

        If m_license_active = False Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' Under MySQL a NULL sdi_stato fails the <> test, so only invoices with a UUID and a
        ' non-NULL state other than FA are selected; note_cd is not read here.
        rsStatiView = getDataTable("Stati", "SELECT sdi_uuid FROM Fatture WHERE sdi_uuid IS NOT NULL AND sdi_stato<>'FA'")

        ReceivingStato.Codice = oTableAzienda.Rows(0)("PartitaIva")

        jsonRequesting = JsonConvert.SerializeObject(ReceivingStato)
        jsonResponse = SendComunication(m_ws_fattura_stati, jsonRequesting)

        If jsonResponse = "FALSE" Then
            MsgBox("Attenzione, errore di comunicazione...", vbOKOnly, Me.Text)
            Exit Sub
        End If

        objInvoice = JsonConvert.DeserializeObject(Of DataTable)("[" & jsonResponse & "]")

        ' The error paths show a message and return without changing m_license_active.
        If objInvoice.Rows(0)("Success").ToString.ToUpper = "FALSE" Then
            MsgBox("Attenzione, errore connessione al server..." & vbCrLf & vbCrLf & objInvoice.Rows(0)("Error").ToString.ToUpper, vbOKOnly, Me.Text)
            Exit Sub
        Else

            ' Stati holds either this fixed message or a JSON array text, which is parsed into a
            ' second DataTable with uuid and Stato columns.
            If objInvoice.Rows(0)("Stati").ToString <> "Nessuno stato da sincronizzare" Then

                rsStati = JsonConvert.DeserializeObject(Of DataTable)(objInvoice.Rows(0)("Stati").ToString)

                For Each r As DataRow In rsStatiView.Rows

                    For Each s As DataRow In rsStati.Rows

                        If r("sdi_uuid").ToString = s("uuid").ToString Then
                            AggiornaStato(s("uuid").ToString, s("Stato").ToString)
                        End If

                    Next

                Next

            End If

        End If

        objInvoice.Dispose()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Maps a remote state code to the local one and writes it to every fatture row with that UUID:
    ''' RC becomes FA, MT or an empty code becomes FC, MC stays MC, and any other code becomes FS.
    ''' The UUID is escaped with MySqlHelper; nStato is always one of the four literals.
    ''' </summary>
    Private Sub AggiornaStato(sUuid As String, sStato As String)

        Dim nStato As String = String.Empty

        Select Case sStato

            Case "RC"
                nStato = "FA"
            Case "MT", ""
                nStato = "FC"
            Case "MC"
                nStato = "MC"
            Case Else
                nStato = "FS"
        End Select

        ExecuteQuery("UPDATE fatture SET sdi_stato='" & nStato & "' WHERE sdi_uuid='" & MySqlHelper.EscapeString(sUuid) & "'", True)

    End Sub

    ''' <summary>
    ''' Sends the company data from the first row of oTableAzienda to the licence endpoint and
    ''' enables or disables the SDI controls to match the reply. A communication failure returns
    ''' before anything changes, so the controls keep their Load-time state and m_license_active
    ''' keeps its value.
    ''' </summary>
    Private Sub sdiGetKeyLicense()

        Dim RequestingLicense As New RequestingLicense
        Dim jsonRequesting As String = String.Empty
        Dim jsonResponse As String = String.Empty
        Dim objResponseGetLicense As New ResponseGetLicense

        Me.Cursor = Cursors.WaitCursor

        RequestingLicense.PartitaIva = oTableAzienda.Rows(0)("PartitaIva").ToString
        RequestingLicense.CodiceFiscale = Trim(oTableAzienda.Rows(0)("CodiceFiscale")).ToString
        ' A blank fiscal code is replaced by the VAT number, and a blank PEC by the ordinary email
        ' address.
        If RequestingLicense.CodiceFiscale = String.Empty Then RequestingLicense.CodiceFiscale = oTableAzienda.Rows(0)("PartitaIva").ToString
        RequestingLicense.RagioneSociale = oTableAzienda.Rows(0)("Denominazione").ToString
        RequestingLicense.CodiceDestinatario = oTableAzienda.Rows(0)("CodiceDestinatario").ToString
        RequestingLicense.Email = oTableAzienda.Rows(0)("Pec").ToString
        If RequestingLicense.Email = String.Empty Then
            RequestingLicense.Email = oTableAzienda.Rows(0)("Email").ToString

        End If
        RequestingLicense.Piattaforma = "NetFatt"

        jsonRequesting = JsonConvert.SerializeObject(RequestingLicense)

        jsonResponse = SendComunication(m_ws_fattura_licenza, jsonRequesting)

        If jsonResponse = "FALSE" Then
            MsgBox("Attenzione, errore di comunicazione con il web service!", vbOKOnly, Me.Text)
            Exit Sub
        End If

        objResponseGetLicense = JsonConvert.DeserializeObject(Of ResponseGetLicense)(jsonResponse)

        If objResponseGetLicense.Success = True Then

            ' Remaining sends are the activations minus the documents already counted: 100
            ' activated and 37 counted show LICENZA ATTIVA (63).
            m_count_fatture_attive = objResponseGetLicense.sdiFattureAttivate - objResponseGetLicense.sdiFattureCount

            lblLicenza.Text = "LICENZA ATTIVA (" & m_count_fatture_attive & ")"

            lblLicenza.ForeColor = Color.Green

            btnConservazioneDigitale.Enabled = True
            btnFattureAcquisto.Enabled = True
            btnImportaXML.Enabled = True
            btnSincronizza.Enabled = True
            cmbStato.Enabled = True

        Else
            m_license_active = False
            lblLicenza.Text = "LICENZA NON ATTIVA"
            lblLicenza.BackColor = Color.OrangeRed

            btnConservazioneDigitale.Enabled = False
            btnFattureAcquisto.Enabled = False
            btnImportaXML.Enabled = False
            btnSincronizza.Enabled = False
            cmbStato.Enabled = False

        End If

        Me.Cursor = Cursors.WaitCursor

    End Sub

    ''' <summary>
    ''' Downloads the company's received purchase invoices and stores each one whose UUID is not yet
    ''' in Fatture_Acquisti, so a repeated download does not duplicate records.
    ''' </summary>
    Private Sub sdiGetFattureRicevute()

        Dim RequestingInvoice As New RequestingInvoice
        Dim jsonRequesting As String = String.Empty
        Dim jsonResponse As String = String.Empty
        Dim objInvoice As New RequestingInvoiceResponse
        Dim objResponse As New DataResponse

        If m_license_active = False Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        RequestingInvoice.guid = oTableAzienda.Rows(0)("PartitaIva")

        jsonRequesting = JsonConvert.SerializeObject(RequestingInvoice)

        jsonResponse = SendComunication(m_ws_fattura_ricezione, jsonRequesting)

        If jsonResponse = "FALSE" Then
            MsgBox("Attenzione, Errore di Comunicazione", vbOKOnly, Me.Text)
            Exit Sub
        End If

        objInvoice = JsonConvert.DeserializeObject(Of RequestingInvoiceResponse)(jsonResponse)

        ' Response is either one of the two fixed messages tested here or a JSON string that is
        ' deserialized a second time into DataResponse.
        If objInvoice.Response <> "Nessuna Fattura Da Ricevere" And objInvoice.Response <> "Autenticazione Fallita" Then

            objResponse = JsonConvert.DeserializeObject(Of DataResponse)(objInvoice.Response)

            For Each r As DataRow In objResponse.c.Rows

                ' Each row must carry sdi_guid, sdi_xml, Data and partita_iva_fornitore, which
                ' SaveReceivingInvoice reads.
                If getExistUuid(r("sdi_guid")) = False Then
                    SaveReceivingInvoice(r)
                End If

            Next

        End If

        Me.Cursor = Cursors.WaitCursor

    End Sub

    ''' <summary>
    ''' True when at least one purchase invoice already has this UUID; the value is escaped with
    ''' MySqlHelper before it goes into the query.
    ''' </summary>
    Private Function getExistUuid(Uuid As String) As Boolean

        Dim rsFatture As DataTable
        Dim bRet As Boolean = False

        rsFatture = getDataTable("Acquisti", "SELECT id_sys FROM Fatture_Acquisti WHERE sdi_uuid='" & MySqlHelper.EscapeString(Uuid) & "'")

        If rsFatture.Rows.Count > 0 Then bRet = True

        rsFatture.Dispose()

        Return bRet

    End Function

    ''' <summary>
    ''' Turns one received invoice into Fatture_Acquisti records: finds or creates the supplier,
    ''' then for each FatturaElettronicaBody inserts a header and one Fatture_Acquisti_Descrizioni
    ''' row per DettaglioLinee. A header insert that yields id 0 ends the method, leaving earlier
    ''' bodies saved and later ones skipped.
    ''' </summary>
    Private Sub SaveReceivingInvoice(RowInvoice As DataRow)

        Dim ConnSql As New clsSqlDB
        Dim nNewIdProgressivo As Long = 0
        Dim xmlDoc As New XmlDocument
        Dim xmlList As XmlNodeList
        Dim nItem As Integer = 0

        Dim sNumm As String
        Dim sCod As String
        Dim ivaAliquo As String
        Dim ivaImporto As String
        Dim imponibile As String
        Dim nTipoDocumento As String
        Dim nImportoTotaleDocumento As String
        Dim ivaImportoTotale As Decimal
        Dim imponibileTotale As Decimal
        Dim sIdFornitore As String = String.Empty

        ' getRecord fills sIdFornitore from Fornitori by VAT number; a value that Val reads as 0
        ' leads to a new supplier built from the XML.
        getRecord("Fornitori", "PartitaIva", RowInvoice("partita_iva_fornitore"), "id_sys", sIdFornitore)

        If Val(sIdFornitore) = 0 Then
            sIdFornitore = SalvaNuovoFornitore(RowInvoice)
        End If


        xmlDoc.LoadXml(RowInvoice("sdi_xml"))

        xmlList = xmlDoc.GetElementsByTagName("FatturaElettronicaBody")

        For i As Integer = 0 To xmlList.Count - 1

            Dim SubList As XmlNodeList

            SubList = xmlList.Item(i).ChildNodes
            sNumm = getValueNode(SubList, "DatiGenerali", "DatiGeneraliDocumento", "Numero")
            ' When the body has no Numero, the document number comes from ProgressivoInvio in
            ' DatiTrasmissione.
            If sNumm = String.Empty Then sNumm = getXMLValue(xmlDoc, "ProgressivoInvio")

            SubList = xmlList.Item(i).ChildNodes
            sCod = getValueNode(SubList, "DatiPagamento", "DettaglioPagamento", "ModalitaPagamento")

            SubList = xmlList.Item(i).ChildNodes
            ' getValueNode keeps the last match, so with several DatiRiepilogo blocks these values
            ' come from the last block; the stored totals come from the summing loop below.
            ivaAliquo = getValueNode(SubList, "DatiBeniServizi", "DatiRiepilogo", "AliquotaIVA")

            SubList = xmlList.Item(i).ChildNodes
            ivaImporto = getValueNode(SubList, "DatiBeniServizi", "DatiRiepilogo", "Imposta")

            SubList = xmlList.Item(i).ChildNodes
            imponibile = getValueNode(SubList, "DatiBeniServizi", "DatiRiepilogo", "ImponibileImporto")

            SubList = xmlList.Item(i).ChildNodes
            nTipoDocumento = getValueNode(SubList, "DatiGenerali", "DatiGeneraliDocumento", "TipoDocumento")

            SubList = xmlList.Item(i).ChildNodes
            nImportoTotaleDocumento = getValueNode(SubList, "DatiGenerali", "DatiGeneraliDocumento", "ImportoTotaleDocumento")

            Dim xmlListRiepilogo As XmlNodeList
            Dim j As Integer = 0

            ' Totals are reset for each body and summed over all of its DatiRiepilogo blocks, with
            ' SpeseAccessorie added to the taxable amount: blocks of 100.00/22.00 and 50.00/11.00
            ' plus 10.00 of accessory charges give 160 taxable and 33 tax.
            ivaImportoTotale = 0
            imponibileTotale = 0
            xmlListRiepilogo = DirectCast(xmlList.Item(i), XmlElement).GetElementsByTagName("DatiRiepilogo")

            For j = 0 To xmlListRiepilogo.Count - 1

                Dim ImportoAccessorie As String
                Dim ImportoImponibile As String
                Dim ImportoImposta As String

                SubList = xmlListRiepilogo.Item(j).ChildNodes
                ImportoAccessorie = getValueNode(SubList, "SpeseAccessorie")

                SubList = xmlListRiepilogo.Item(j).ChildNodes
                ImportoImponibile = getValueNode(SubList, "ImponibileImporto")

                SubList = xmlListRiepilogo.Item(j).ChildNodes
                ImportoImposta = getValueNode(SubList, "Imposta")

                If ImportoImposta <> String.Empty Then
                    ' Swapping the dot for a comma makes CDec read the XML decimals as intended
                    ' only where the current culture uses a comma as its decimal separator, such
                    ' as it-IT; under another culture 22.00 would not come out as 22.
                    ivaImportoTotale += CDec(ImportoImposta.Replace(".", ","))
                End If

                If ImportoImponibile <> String.Empty Then
                    imponibileTotale += CDec(ImportoImponibile.Replace(".", ","))
                End If

                If ImportoAccessorie <> String.Empty Then
                    imponibileTotale += CDec(ImportoAccessorie.Replace(".", ","))
                End If

            Next

            ' Without ImportoTotaleDocumento the total is taxable plus tax, for example 160 + 33 =
            ' 193.
            If nImportoTotaleDocumento = String.Empty Then
                nImportoTotaleDocumento = (imponibileTotale + ivaImportoTotale).ToString
            End If

            Dim TipoPagamento As String = String.Empty
            Dim IdTipoPagamento As String = String.Empty

            ' The payment method id is looked up in Tab_Pagamenti by the ModalitaPagamento code;
            ' Val turns a missing match into 0.
            getRecord("Tab_Pagamenti", "CodiceFattura", sCod, "id_sys", IdTipoPagamento)

            ConnSql = New clsSqlDB
            ConnSql.MySqlConnection = connDB
            ConnSql.sqlTable = "Fatture_Acquisti"

            ConnSql.sqlSetField("IdCausale", 0.ToString, clsSqlDB.sqlTipoDati.Numerico)
            ConnSql.sqlSetField("data", CDate(RowInvoice("Data")), clsSqlDB.sqlTipoDati.Testo)
            ConnSql.sqlSetField("Protocollo", "", clsSqlDB.sqlTipoDati.Numerico)
            ConnSql.sqlSetField("numero", sNumm, clsSqlDB.sqlTipoDati.Testo)
            ConnSql.sqlSetField("IdFornitore", Val(sIdFornitore), clsSqlDB.sqlTipoDati.Numerico)
            ConnSql.sqlSetField("IdConto", 0, clsSqlDB.sqlTipoDati.Numerico)
            ConnSql.sqlSetField("IdPagamento", Val(IdTipoPagamento).ToString, clsSqlDB.sqlTipoDati.Numerico)
            ConnSql.sqlSetField("Note", "Fattura Importata da SDI", clsSqlDB.sqlTipoDati.Testo)

            ' TipoDocumento TD04 sets the Nota_Credito flag; every other type is stored with the
            ' flag False.
            If nTipoDocumento = "TD04" Then
                ConnSql.sqlSetField("Nota_Credito", True, clsSqlDB.sqlTipoDati.Booleano)
            Else
                ConnSql.sqlSetField("Nota_Credito", False, clsSqlDB.sqlTipoDati.Booleano)
            End If

            ConnSql.sqlSetField("Imponibile", imponibileTotale, clsSqlDB.sqlTipoDati.Numerico)
            ConnSql.sqlSetField("Iva", ivaImportoTotale, clsSqlDB.sqlTipoDati.Numerico)
            ConnSql.sqlSetField("Totale", CDec(nImportoTotaleDocumento.Replace(".", ",")).ToString, clsSqlDB.sqlTipoDati.Numerico)
            ConnSql.sqlSetField("sdi_uuid", RowInvoice("sdi_guid").ToString, clsSqlDB.sqlTipoDati.Testo)
            ' sdi_data records the time of the import, not the document date, and each imported
            ' document starts with state FA.
            ConnSql.sqlSetField("sdi_data", Now(), clsSqlDB.sqlTipoDati.Testo)
            ConnSql.sqlSetField("sdi_stato", "FA", clsSqlDB.sqlTipoDati.Testo)

            ConnSql.sqlInsert()

            nNewIdProgressivo = ConnSql.sqlID

            If nNewIdProgressivo = 0 Then Exit Sub

            'RECORD DESCRIZIONI

            xmlList = DirectCast(xmlList.Item(i), XmlElement).GetElementsByTagName("DettaglioLinee")

            ' xmlList now holds the DettaglioLinee of this body only, because GetElementsByTagName
            ' was called on the body element; it is set back to the body list at the end of the
            ' iteration.
            For nItem = 0 To xmlList.Count - 1

                Dim ivaPerc As String = String.Empty
                Dim sDescr As String = String.Empty
                Dim sPrezzoUnitario As String = String.Empty
                Dim sQuanitia As String = String.Empty
                Dim sImpiantoPartire As String = String.Empty
                Dim sattribute As String = String.Empty

                SubList = xmlList.Item(nItem).ChildNodes
                sDescr = getValueNode(SubList, "Descrizione")

                SubList = xmlList.Item(nItem).ChildNodes
                sPrezzoUnitario = getValueNode(SubList, "PrezzoUnitario")

                SubList = xmlList.Item(nItem).ChildNodes
                sQuanitia = getValueNode(SubList, "Quantita")

                SubList = xmlList.Item(nItem).ChildNodes
                sImpiantoPartire = getValueNode(SubList, "PrezzoTotale")

                SubList = xmlList.Item(nItem).ChildNodes
                ivaPerc = getValueNode(SubList, "AliquotaIVA")

                SubList = xmlList.Item(nItem).ChildNodes
                ' Only the Importo of ScontoMaggiorazione is read, and it is subtracted from the
                ' unit price: 10.00 with Importo 1.50 becomes 8.5.
                sattribute = getValueNode(SubList, "ScontoMaggiorazione", "", "Importo")

                If sattribute <> String.Empty Then
                    Dim iPrezzoUnitario As Decimal = 0
                    Dim iSconto As Decimal = 0

                    iPrezzoUnitario = CDec(sPrezzoUnitario.Replace(".", ","))
                    iSconto = CDec(sattribute.Replace(".", ","))

                    sPrezzoUnitario = (iPrezzoUnitario - iSconto).ToString

                End If

                ' A missing quantity is derived as PrezzoTotale / PrezzoUnitario, so 30.00 over
                ' 7.50 gives 4; the Val test ensures the price is positive before dividing.
                If sQuanitia = "" AndAlso Val(sPrezzoUnitario) > 0 Then
                    sQuanitia = CDec(CDbl(sImpiantoPartire.Replace(".", ",")) / CDbl(sPrezzoUnitario.Replace(".", ",")))
                End If

                Dim sId_iva As String = String.Empty
                Dim ni_iva As Decimal = 0

                getRecord("Tab_Iva", "Aliquota", Val(ivaPerc), "id_sys", sId_iva)
                ' Line tax is PrezzoTotale times the rate over 100, so 30.00 at 22.00 gives 6.6,
                ' which FormatNumber stores with two decimals. Val reads the rate with a dot
                ' separator whatever the culture, and the same value keys the Tab_Iva lookup.
                ni_iva = CDec(sImpiantoPartire.Replace(".", ",")) * CDec(Val(ivaPerc)) / 100

                ConnSql = New clsSqlDB
                ConnSql.MySqlConnection = connDB
                ConnSql.sqlTable = "Fatture_Acquisti_Descrizioni"

                ConnSql.sqlSetField("id_fat", nNewIdProgressivo.ToString, clsSqlDB.sqlTipoDati.Numerico)
                ConnSql.sqlSetField("Importo", CDec(sImpiantoPartire.Replace(".", ",")), clsSqlDB.sqlTipoDati.Numerico)
                ConnSql.sqlSetField("id_iva", sId_iva, clsSqlDB.sqlTipoDati.Numerico)
                ConnSql.sqlSetField("iva", FormatNumber(ni_iva, 2), clsSqlDB.sqlTipoDati.Numerico)
                ConnSql.sqlSetField("descrizione", sDescr, clsSqlDB.sqlTipoDati.Testo)
                ConnSql.sqlSetField("quantita", sQuanitia, clsSqlDB.sqlTipoDati.Testo)

                ConnSql.sqlInsert()

            Next

            ' Restores the body list so that xmlList.Item(i) points at a body again on the next
            ' iteration; the For bound was fixed when the loop started, so the reassignments do
            ' not change it.
            xmlList = xmlDoc.GetElementsByTagName("FatturaElettronicaBody")

        Next

        ConnSql = Nothing

    End Sub

    ''' <summary>
    ''' Reads one value from the first element with the tag tied to sKeyValue; an unknown key
    ''' returns an empty string. The tag must exist, because Item(0) of an empty list is Nothing and
    ''' the ChildNodes access would then throw.
    ''' </summary>
    Private Function getXMLValue(ByRef xmlDoc As XmlDocument, sKeyValue As String, Optional nItem As Integer = 0) As String
        Dim xmlList As XmlNodeList
        Dim sRet As String = String.Empty

        Select Case sKeyValue
            Case "ProgressivoInvio"
                xmlList = xmlDoc.GetElementsByTagName("DatiTrasmissione")
                sRet = getValueNode(xmlList.Item(0).ChildNodes, "ProgressivoInvio")
            Case "CessionarioCommittente"
                xmlList = xmlDoc.GetElementsByTagName("CessionarioCommittente")
                sRet = getValueNode(xmlList.Item(0).ChildNodes, "DatiAnagrafici", "Anagrafica", "Denominazione")
            Case "CedentePrestatore"
                xmlList = xmlDoc.GetElementsByTagName("CedentePrestatore")
                sRet = getValueNode(xmlList.Item(0).ChildNodes, "DatiAnagrafici", "Anagrafica", "Denominazione")
            Case "CedentePrestatoreIndirizzo"
                xmlList = xmlDoc.GetElementsByTagName("CedentePrestatore")
                sRet = getValueNode(xmlList.Item(0).ChildNodes, "Sede", "", "Indirizzo")
            Case "CedentePrestatoreCap"
                xmlList = xmlDoc.GetElementsByTagName("CedentePrestatore")
                sRet = getValueNode(xmlList.Item(0).ChildNodes, "Sede", "", "CAP")
            Case "CedentePrestatoreComune"
                xmlList = xmlDoc.GetElementsByTagName("CedentePrestatore")
                sRet = getValueNode(xmlList.Item(0).ChildNodes, "Sede", "", "Comune")
            Case "CedentePrestatoreProvincia"
                xmlList = xmlDoc.GetElementsByTagName("CedentePrestatore")
                sRet = getValueNode(xmlList.Item(0).ChildNodes, "Sede", "", "Provincia")
            Case "Codice"
                xmlList = xmlDoc.GetElementsByTagName("DatiTrasmissione")
                sRet = getValueNode(xmlList.Item(0).ChildNodes, "IdTrasmittente", "", "IdCodice")
            Case "CodiceCliente"
                xmlList = xmlDoc.GetElementsByTagName("CessionarioCommittente")
                sRet = getValueNode(xmlList.Item(0).ChildNodes, "DatiAnagrafici", "", "CodiceFiscale")
            Case "PIvaCliente"
                xmlList = xmlDoc.GetElementsByTagName("CessionarioCommittente")
                sRet = getValueNode(xmlList.Item(0).ChildNodes, "DatiAnagrafici", "IdFiscaleIVA", "IdCodice")
        End Select

        getXMLValue = sRet

    End Function

    ''' <summary>
    ''' Scans the direct children for nodes named sKeyValue. With sKeyValue2 set, it returns the
    ''' sValue child of that node's sKeyValue2 child; with only sValue, the node's sValue child;
    ''' with neither, the node's own InnerText. Every match is visited and the last one wins, and an
    ''' empty string means nothing matched. A missing sKeyValue2 child makes the indexer return
    ''' Nothing, and the inner loop then throws.
    ''' </summary>
    Public Function getValueNode(ByRef xmlListNode As XmlNodeList, sKeyValue As String, Optional sKeyValue2 As String = "", Optional sValue As String = "") As String

        Dim sRet As String = String.Empty

        For Each singleNodeList As XmlNode In xmlListNode
            If singleNodeList.Name = sKeyValue Then
                If sKeyValue2 <> String.Empty Then
                    For Each singleNodeList2 As XmlNode In singleNodeList(sKeyValue2).ChildNodes
                        If singleNodeList2.Name = sValue Then
                            sRet = singleNodeList2.InnerText
                        End If
                    Next
                ElseIf sValue <> String.Empty Then
                    For Each singleNodeList2 As XmlNode In singleNodeList
                        If singleNodeList2.Name = sValue Then
                            sRet = singleNodeList2.InnerText
                        End If
                    Next
                Else
                    sRet = singleNodeList.InnerText
                End If
            End If
        Next

        Return sRet

    End Function

    ''' <summary>
    ''' Creates a supplier from the CedentePrestatore data in the XML, with the row's
    ''' partita_iva_fornitore as both fiscal code and VAT number and a new code from setProgressivo.
    ''' Returns the new id as text, or an empty string after showing the database error; the
    ''' caller's Val turns that into supplier id 0.
    ''' </summary>
    Public Function SalvaNuovoFornitore(RowInvoice As DataRow) As String

        Dim xmlDoc As New XmlDocument
        Dim sRet As String = String.Empty
        xmlDoc.LoadXml(RowInvoice("sdi_xml"))

        Dim sDenominazione As String = getXMLValue(xmlDoc, "CedentePrestatore")
        Dim sIndirizzo As String = getXMLValue(xmlDoc, "CedentePrestatoreIndirizzo")
        Dim sCap As String = getXMLValue(xmlDoc, "CedentePrestatoreCap")
        Dim sComune As String = getXMLValue(xmlDoc, "CedentePrestatoreComune")
        Dim sProvincia As String = getXMLValue(xmlDoc, "CedentePrestatoreProvincia")

        Dim sCodice As String = setProgressivo(connDB, "FOR")

        Dim ConnSql = New clsSqlDB
        ConnSql.MySqlConnection = connDB
        ConnSql.sqlTable = "Fornitori"
        ConnSql.sqlSetField("Codice", sCodice, clsSqlDB.sqlTipoDati.Testo)
        ConnSql.sqlSetField("Denominazione", sDenominazione, clsSqlDB.sqlTipoDati.Testo)
        ConnSql.sqlSetField("CodiceFiscale", RowInvoice("partita_iva_fornitore"), clsSqlDB.sqlTipoDati.Testo)
        ConnSql.sqlSetField("PartitaIva", RowInvoice("partita_iva_fornitore"), clsSqlDB.sqlTipoDati.Testo)
        ConnSql.sqlSetField("Indirizzo", sIndirizzo, clsSqlDB.sqlTipoDati.Testo)
        ConnSql.sqlSetField("Cap", sCap, clsSqlDB.sqlTipoDati.Testo)
        ConnSql.sqlSetField("Citta", sComune, clsSqlDB.sqlTipoDati.Testo)
        ConnSql.sqlSetField("Provincia", sProvincia, clsSqlDB.sqlTipoDati.Testo)
        ConnSql.sqlSetField("Nazione", "IT", clsSqlDB.sqlTipoDati.Testo)
        ConnSql.sqlSetField("Note", "IMPORT SDI FATTURE PA", clsSqlDB.sqlTipoDati.Testo)
        ConnSql.sqlInsert()


        If ConnSql.sqlErrorNumber <> 0 Then
            MsgBox(ConnSql.sqlErrorDescription, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return sRet
        End If

        sRet = ConnSql.sqlID

        ConnSql = Nothing


        Return sRet

    End Function

    ''' <summary>
    ''' Maps ModalitaPagamento codes MP01 to MP17 to a description; any other code, including an
    ''' empty one, falls back to contanti.
    ''' </summary>
    Public Function getTipoPagamento(CodicePagamento As String) As String

        Dim sRet As String = String.Empty

        Select Case CodicePagamento

            Case "MP01"
                sRet = "contanti"
            Case "MP02"
                sRet = "assegno"
            Case "MP03"
                sRet = "assegno circolare"
            Case "MP04"
                sRet = "contanti presso Tesoreria"
            Case "MP05"
                sRet = "bonifico"
            Case "MP06"
                sRet = "vaglia cambiario"
            Case "MP07"
                sRet = "bollettino bancario"
            Case "MP08"
                sRet = "carta di credito"
            Case "MP09"
                sRet = "RID"
            Case "MP10"
                sRet = "RID utenze"
            Case "MP11"
                sRet = "RID veloce"
            Case "MP12"
                sRet = "Riba"
            Case "MP13"
                sRet = "MAV"
            Case "MP14"
                sRet = "quietanza erario stato"
            Case "MP15"
                sRet = "giroconto su conti di contabilità speciale"
            Case "MP16"
                sRet = "domiciliazione bancaria"
            Case "MP17"
                sRet = "domiciliazione postale"
            Case Else
                sRet = "contanti"
        End Select

        getTipoPagamento = sRet

    End Function
    ''' <summary>
    ''' Lets the user pick XML files but only reports that the function is not active; cancelling
    ''' leaves FileName empty and shows nothing.
    ''' </summary>
    Private Sub btnImportaXML_Click(sender As Object, e As EventArgs) Handles btnImportaXML.Click

        Dim openFile As New OpenFileDialog
        Dim nFile As String = String.Empty

        openFile.Title = "Importa Fattura .xml"
        openFile.Multiselect = True
        openFile.Filter = "Fatture .xml|*.xml"
        openFile.ShowDialog()

        nFile = openFile.FileName

        openFile.Dispose()

        If nFile <> String.Empty Then
            MsgBox("Attenzione, funzione non attiva!", vbOKOnly, Me.Text)
        End If

    End Sub

#End Region


End Class
