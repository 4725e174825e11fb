' Event handlers for an invoice form covering keyboard shortcuts, loading, clearing and saving. On
' load, a positive m_ID_Select that differs from the shown id clears the form, writes the id and
' fills it through Compila. Otherwise the form is only cleared. PulisciForm resets every field and
' rebuilds an empty DDT line grid through CreaStrutturaDatatableDDT. Both save paths, F2 and the
' Salva button, check BoolSincronizzata before calling Salva.
Imports MySql.Data.MySqlClient
Partial Public Class frmClientiFatture
	Inherits DevExpress.XtraEditors.XtraForm

	Private Sub frmClientiFatture_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		' Alt+F12 prints the report for the current id; Val turns an empty id box into 0 instead
		' of throwing.
		If e.Alt = True And e.KeyCode = Keys.F12 Then
			ReportClientiFattura(Val(txtId_sys.Text), True, False, False, False)
		End If

		' The F2 save applies the same SDI guard as btnSalva_ItemClick, so a change to the save
		' rule must be made in both places.
		If e.KeyCode = Keys.F2 Then
			If BoolSincronizzata Then
				MsgBox("Attenzione, Fattura già sincronizzata col sistema SDI. Impossibile modificarla!")
			Else
				Salva()
			End If
		End If
	End Sub

	Private Sub frmClientiFatture_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
		' Enter is turned into Tab so the user moves between fields; marking the key handled stops
		' the original Enter from also reaching the control.
		If e.KeyChar = Chr(13) Then
			SendKeys.Send("{TAB}")
			e.Handled = True
		End If
	End Sub

	Private Sub frmClientiFatture_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Both sides of the non-short-circuit And are evaluated, so CLng(m_ID_Select) runs even
		' when the ids match.
		If Not m_ID_Select.ToString = txtId_sys.Text And CLng(m_ID_Select) > 0 Then
			PulisciForm()
			txtId_sys.Text = CLng(m_ID_Select)
			Compila()
			' The client is locked for an existing invoice; PulisciForm unlocks it again.
			txtCliente.Enabled = False
			btnClienteRicerca.Enabled = False

		Else
			PulisciForm()
		End If
	End Sub

	''' <summary>
	''' Each call binds a new empty table to the grid, which discards any DDT lines already shown.
	''' </summary>
	Private Sub CreaStrutturaDatatableDDT()
		Dim Dtb As DataTable = New DataTable
		Dtb.Columns.Add("id_sys", Type.GetType("System.Int32"))
		Dtb.Columns.Add("id_ddt", Type.GetType("System.Int32"))
		Dtb.Columns.Add("DDT", Type.GetType("System.String"))
		Dtb.Columns.Add("Data", Type.GetType("System.String"))
		Dtb.Columns.Add("id_par", Type.GetType("System.Int32"))
		Dtb.Columns.Add("CodicePN", Type.GetType("System.String"))
		Dtb.Columns.Add("DescrizionePN", Type.GetType("System.String"))
		Dtb.Columns.Add("Quantità", Type.GetType("System.Decimal"))
		Dtb.Columns.Add("Prezzo", Type.GetType("System.Decimal"))
		Dtb.Columns.Add("id_iva", Type.GetType("System.Int32"))
		Dtb.Columns.Add("Iva", Type.GetType("System.Int32"))
		Dtb.Columns.Add("Note", Type.GetType("System.String"))

		devGridListaDDT.DataSource = Dtb

		' The id columns stay in the table for the code to use but are hidden from the user.
		devGridListaDDTView.Columns("id_sys").Visible = False
		devGridListaDDTView.Columns("id_ddt").Visible = False
		devGridListaDDTView.Columns("id_par").Visible = False
		devGridListaDDTView.Columns("id_iva").Visible = False

		' Date, DDT number and VAT are read-only in the grid, while quantity, price and notes stay
		' editable.
		devGridListaDDTView.Columns("Data").OptionsColumn.AllowEdit = False
		devGridListaDDTView.Columns("DDT").OptionsColumn.AllowEdit = False
		devGridListaDDTView.Columns("Iva").OptionsColumn.AllowEdit = False

		devGridListaDDTView.Columns("DDT").Width = 80
		devGridListaDDTView.Columns("DDT").OptionsColumn.FixedWidth = True
		devGridListaDDTView.Columns("Data").Width = 100
		devGridListaDDTView.Columns("Data").OptionsColumn.FixedWidth = True
		devGridListaDDTView.Columns("Quantità").Width = 100
		devGridListaDDTView.Columns("Quantità").OptionsColumn.FixedWidth = True
		devGridListaDDTView.Columns("Quantità").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		devGridListaDDTView.Columns("Prezzo").Width = 100
		devGridListaDDTView.Columns("Prezzo").OptionsColumn.FixedWidth = True
		devGridListaDDTView.Columns("Prezzo").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		devGridListaDDTView.Columns("Iva").Width = 50
		devGridListaDDTView.Columns("Iva").OptionsColumn.FixedWidth = True
		devGridListaDDTView.Columns("Iva").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

	End Sub

	Private Sub btnNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
		' Only an explicit No cancels; any other answer clears the form.
		If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then Exit Sub
		PulisciForm()
	End Sub

	Private Sub PulisciForm()
		txtId_sys.Text = String.Empty
		txtCodice.Text = String.Empty
		txtAnno.Text = String.Empty
		txtNumero.Text = String.Empty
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
		txtSpeseIncasso.Text = String.Empty
		txtSpeseTrasporto.Text = String.Empty
		txtBolli.Text = String.Empty
		txtTotaleImponibile.Text = String.Empty
		txtTotaleImposta.Text = String.Empty
		txtTotale.Text = String.Empty
		' Resetting the sync flag lets a cleared form be saved again.
		BoolSincronizzata = False
		cmbSincronizzazioneSdi.SelectedIndex = 0
		txtCodiceFiscale.Text = String.Empty
		txtPartitaIva.Text = String.Empty
		txtCodiceDestinatario.Text = String.Empty
		txtCodiceNazione.Text = String.Empty
		txtPec.Text = String.Empty

		txtAnno.Text = Today.Year
		' The date is only filled in when empty, so a date already entered survives later clears,
		' unlike the year.
		If txtData.Text = String.Empty Then txtData.Text = Today

		' The amounts use a comma decimal separator, matching the zero text the other totals start
		' from.
		txtSpeseIncasso.Text = "0,00"
		txtSpeseTrasporto.Text = "0,00"
		txtBolli.Text = "0,00"
		txtTotaleImponibile.Text = "0,00"
		txtTotaleImposta.Text = "0,00"
		txtTotale.Text = "0,00"

		txtCliente.Enabled = True
		btnClienteRicerca.Enabled = True
		txtCig.Enabled = False
		txtCup.Enabled = False
		txtCup.Text = String.Empty
		txtCig.Text = String.Empty
		cmbValuta.SelectedIndex = 0

		' The exchange rate starts at 0 and stays disabled, like CIG and CUP, until other code
		' enables it.
		txtTassoCambio.Text = CStr(0)
		txtTassoCambio.Enabled = False

		CreaStrutturaDatatableDDT()
		' Focus goes to the client field, the first input for a new invoice.
		txtCliente.Focus()
	End Sub

	''' <summary>
	''' Clicking the save button applies the same check as the F2 shortcut.
	''' </summary>
	Private Sub btnSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
		' The SDI flag is checked before saving. Once an invoice is synchronized with SDI, it
		' cannot be saved from here.
		If BoolSincronizzata Then
			MsgBox("Attenzione, Fattura già sincronizzata col sistema SDI. Impossibile modificarla!")
		Else
			Salva()
		End If
	End Sub

End Class
