' Handles keyboard, loading, resetting and save gating for a form that edits either a credit note
' or a debit note, chosen by m_TIPO ("NC" or "ND"). On load, and whenever the user asks for a new
' entry, PulisciForm clears every field, sets defaults and rebuilds an empty invoice-line grid.
' When m_ID_Select is positive, Load then puts that id in txtId_sys before calling Compila.
' Saving, from the button or from F2, passes through btnSalva_ItemClick, which refuses to call
' Salva while BoolSincronizzata is True.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraPrinting

Partial Public Class frmClientiNoteCredito
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Evento form"


    Private Sub frmClientiNoteCredito_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Turns Enter into Tab so that Enter moves focus to the next control; setting Handled
        ' stops the original Enter keystroke from reaching the focused control.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub


    Private Sub frmClientiNoteCredito_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Val reads only the leading number of txtId_sys, so "12abc" gives 12 and an empty box
        ' gives 0.
        If e.Alt And e.KeyCode = Keys.F12 Then ReportClientiNotaCredito(CInt(Val(txtId_sys.Text)), m_TIPO, True)
        ' F2 calls the save button handler rather than Salva directly, so the synchronization
        ' check also applies to the shortcut.
        If e.KeyCode = Keys.F2 Then btnSalva_ItemClick(Nothing, Nothing)
    End Sub


    Private Sub frmClientiNoteCredito_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_ID_Select > 0 Then

            ' The form is cleared first because PulisciForm empties txtId_sys; setting the id
            ' after the clear keeps it in place for Compila.
            PulisciForm()
            txtId_sys.Text = m_ID_Select

            ' If m_TIPO is neither "NC" nor "ND", neither branch runs and the title is left
            ' unchanged.
            If m_TIPO = "NC" Then
                Me.Text = "Nota Credito (" & m_ID_Select & ")"
                lblTitle.Text = Me.Text
            End If
            If m_TIPO = "ND" Then
                Me.Text = "Nota Debito (" & m_ID_Select & ")"
                lblTitle.Text = Me.Text
            End If

            Compila()
        Else
            PulisciForm()
            If m_TIPO = "NC" Then
                Me.Text = "Nota Credito"
                lblTitle.Text = Me.Text
            End If
            If m_TIPO = "ND" Then
                Me.Text = "Nota Debito"
                lblTitle.Text = Me.Text
            End If
        End If


    End Sub

#End Region

#Region "Funzioni e Sub"

    ''' <summary>
    ''' Each call builds a new empty table and binds it to the grid, which discards any lines
    ''' already shown. The names passed to Columns(...) below must match the column names added
    ''' here.
    ''' </summary>
    Private Sub CreaStrutturaDatatableFattureItem()
        Dim myTable As New DataTable
        myTable.Columns.Add("id_sys", Type.GetType("System.Int32"))
        myTable.Columns.Add("id_fat", Type.GetType("System.Int32"))
        myTable.Columns.Add("Fattura", Type.GetType("System.String"))
        myTable.Columns.Add("Data", Type.GetType("System.String"))
        myTable.Columns.Add("id_par", Type.GetType("System.Int32"))
        myTable.Columns.Add("CodicePN", Type.GetType("System.String"))
        myTable.Columns.Add("DescrizionePN", Type.GetType("System.String"))
        myTable.Columns.Add("Quantità", Type.GetType("System.Decimal"))
        myTable.Columns.Add("Prezzo", Type.GetType("System.Decimal"))

        devGridListaFattureItem.DataSource = myTable

        devGridListaFattureItemView.Columns("id_sys").Visible = False
        devGridListaFattureItemView.Columns("id_fat").Visible = False
        devGridListaFattureItemView.Columns("id_par").Visible = False

        ' Invoice number, date, code and description are locked, so Quantità and Prezzo are the
        ' only visible columns that can be edited.
        devGridListaFattureItemView.Columns("Fattura").OptionsColumn.AllowEdit = False
        devGridListaFattureItemView.Columns("Data").OptionsColumn.AllowEdit = False
        devGridListaFattureItemView.Columns("CodicePN").OptionsColumn.AllowEdit = False
        devGridListaFattureItemView.Columns("DescrizionePN").OptionsColumn.AllowEdit = False

        devGridListaFattureItemView.Columns("Fattura").Width = 80
        devGridListaFattureItemView.Columns("Fattura").OptionsColumn.FixedWidth = True
        devGridListaFattureItemView.Columns("Data").Width = 80
        devGridListaFattureItemView.Columns("Data").OptionsColumn.FixedWidth = True
        devGridListaFattureItemView.Columns("Quantità").Width = 100
        devGridListaFattureItemView.Columns("Quantità").OptionsColumn.FixedWidth = True
        devGridListaFattureItemView.Columns("Prezzo").Width = 100
        devGridListaFattureItemView.Columns("Prezzo").OptionsColumn.FixedWidth = True

    End Sub
    Private Sub btnNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        ' The clear goes ahead only on Yes; any other answer returns without changing anything.
        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", vbQuestion + vbYesNo) <> vbNo Then
            PulisciForm()
            If m_TIPO = "NC" Then
                Me.Text = "Nota Credito"
            Else
                Me.Text = "Nota Debito"
            End If
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Clears the Tag of each lookup field as well as its Text, so no value from the previous
    ''' document carries over.
    ''' </summary>
    Private Sub PulisciForm()
        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtAnno.Text = String.Empty
        txtNumero.Text = String.Empty
        txtData.Text = String.Empty
        txtCliente.Tag = String.Empty
        txtCliente.Text = String.Empty
        txtClienteDescrizione.Text = String.Empty
        txtPagamento.Tag = String.Empty
        txtPagamento.Text = String.Empty
        txtPagamentoDescrizione.Text = String.Empty
        txtIva.Tag = String.Empty
        txtIva.Text = String.Empty
        txtIvaDescrizione.Text = String.Empty
        txtIvaAliquota.Text = String.Empty
        txtDicitura.Tag = String.Empty
        txtDicitura.Text = String.Empty
        txtDicituraDescrizione.Text = String.Empty
        txtNote.Text = String.Empty
        txtNoteQnt.Text = String.Empty
        txtNotePrezzo.Text = String.Empty
        txtBolli.Text = String.Empty
        txtTotaleImponibile.Text = String.Empty
        txtTotaleImposta.Text = String.Empty
        txtTotale.Text = String.Empty

        ' Resetting the flag re-enables saving for the new document.
        BoolSincronizzata = False

        txtAnno.Text = Today.Year
        txtData.Text = Today
        ' Totals start as "0,00", written with a comma as the decimal separator.
        txtBolli.Text = "0,00"
        txtTotaleImponibile.Text = "0,00"
        txtTotaleImposta.Text = "0,00"
        txtTotale.Text = "0,00"

        txtCig.Enabled = False
        txtCup.Enabled = False

        txtCup.Text = String.Empty
        txtCig.Text = String.Empty

        ' Rebuilding the grid structure here empties the line items as part of every reset.
        CreaStrutturaDatatableFattureItem()
        txtCliente.Focus()
    End Sub
    Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        ' A document already synchronized with SDI is never passed to Salva.
        If BoolSincronizzata = True Then
            MsgBox("Attenzione, Documento già sincronizzato col sistema SDI. Impossibile modificarlo!")
            Exit Sub
        End If
        Salva()
    End Sub

#End Region


End Class
