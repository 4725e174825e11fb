' Code-behind for an acceptance-entry form: it handles keyboard shortcuts, fills lookups and
' default values when the form loads, and runs the client, part-number and order search dialogs.
' On load, the lookups are filled first and ValoriDefault runs next. When m_ID_Select holds a
' positive id, Compila and CompilaNormative then load that record over the defaults. Each search
' dialog is a frmSceltaDati configured through its m_ fields. The client and part-number searches
' store the chosen id in both Text and Tag, and the order search reads those Tags back as its
' filters.
Partial Public Class frmClientiAccettazioni
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmClientiAccettazioni_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F2 saves only while the save button is enabled, so the shortcut obeys the same rule as
        ' the button.
        If e.KeyCode = Keys.F2 And btnSalva.Enabled Then Salva()
    End Sub

    Private Sub frmClientiAccettazioni_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Enter (character 13) is turned into a Tab so the user moves between fields with Enter.
        ' Marking the key handled stops the original Enter from also reaching the focused control.
        If e.KeyChar = Chr(13) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub frmClientiAccettazioni_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Each lookup is copied to a local, passed to CompilaCombo with its table, key column,
        ' display column and a filter on flag 'A', then written back to the field.
        Dim oGrid As DevExpress.XtraEditors.LookUpEdit = cmbInfoRitardiLavorazione
        CompilaCombo(oGrid, "causali_ritardo", "id_sys", "descrizione", "WHERE flag='A'", True, "")
        cmbInfoRitardiLavorazione = oGrid
        oGrid = cmbRepartoLavorazione
        CompilaCombo(oGrid, "reparti_lavorazione", "id_sys", "descrizione", "WHERE flag='A'", True, "")
        cmbRepartoLavorazione = oGrid
        ' Defaults and the empty specification grid are set after the lookups are filled, so that
        ' for an existing record Compila and CompilaNormative can overwrite them.
        ValoriDefault()
        ' A positive m_ID_Select means an existing record was requested, so its id goes into
        ' txtId_sys before Compila and CompilaNormative load it.
        If m_ID_Select > 0 Then
            txtId_sys.Text = m_ID_Select
            Compila()
            CompilaNormative()
        End If
        ' The requested id is consumed here, so it does not carry over to a later load of the same
        ' form instance.
        m_ID_Select = 0
        txtAnno.Focus()
    End Sub

    Private Sub ValoriDefault()
        txtAnno.Text = Today.Year
        txtData.Text = Today
        ' The delivery date defaults to one week after today.
        txtDataConsegna.Text = Today.AddDays(7)
        cmbTipoStampa.SelectedIndex = 0
        cmbRiparazione.SelectedIndex = 0
        cmbBenestareQualita.SelectedIndex = 0
        cmbGestioneVernice.SelectedIndex = 0
        ' The department lookup is filled again here, so a new record started from btnNuovo also
        ' gets a freshly loaded list.
        Dim oGrid As DevExpress.XtraEditors.LookUpEdit = cmbRepartoLavorazione
        CompilaCombo(oGrid, "reparti_lavorazione", "id_sys", "descrizione", "WHERE flag='A'", True, "")
        cmbRepartoLavorazione = oGrid
        ' ItemIndex -1 leaves no department selected, while index 0 on the next line selects the
        ' first delay cause.
        cmbRepartoLavorazione.ItemIndex = -1
        cmbInfoRitardiLavorazione.ItemIndex = 0
        txtNormativeAcc.Text = String.Empty
        txtNormativeAperte.Text = String.Empty
        txtOperatore.Text = m_Login_Name
        CreaStrutturaDatatableNormative()
    End Sub

    ''' <summary>
    ''' Builds an empty 14-column table and binds it to the specification grid. Because the grid
    ''' columns are looked up by these exact names, renaming a column here requires the same change
    ''' in every Columns.Item call below.
    ''' </summary>
    Private Sub CreaStrutturaDatatableNormative()
        Dim oTableNormative As DataTable = New DataTable
        oTableNormative.Columns.Add("ID_SYS", Type.GetType("System.Int32"))
        oTableNormative.Columns.Add("ID_LAV", Type.GetType("System.Int32"))
        oTableNormative.Columns.Add("TIPO", Type.GetType("System.String"))
        oTableNormative.Columns.Add("ID_NOR", Type.GetType("System.Int32"))
        oTableNormative.Columns.Add("NORMATIVA", Type.GetType("System.String"))
        oTableNormative.Columns.Add("ID_MAG", Type.GetType("System.Int32"))
        oTableNormative.Columns.Add("MAGAZZINO", Type.GetType("System.String"))
        oTableNormative.Columns.Add("SIGLA", Type.GetType("System.String"))
        oTableNormative.Columns.Add("DATA_AVANZAMENTO", Type.GetType("System.String"))
        oTableNormative.Columns.Add("OPERATORE", Type.GetType("System.String"))
        oTableNormative.Columns.Add("ESTERNA", Type.GetType("System.String"))
        oTableNormative.Columns.Add("STATO", Type.GetType("System.String"))
        oTableNormative.Columns.Add("QNTL", Type.GetType("System.String"))
        oTableNormative.Columns.Add("QNTS", Type.GetType("System.String"))
        ' Binding a new table replaces whatever rows the grid showed before, which is how
        ' ValoriDefault empties the specification list.
        devGridNormative.DataSource = oTableNormative
        ' The id and type columns stay in the table for code use but are hidden from the user.
        devGridNormativeView.Columns.Item("ID_SYS").Visible = False
        devGridNormativeView.Columns.Item("ID_LAV").Visible = False
        devGridNormativeView.Columns.Item("TIPO").Visible = False
        devGridNormativeView.Columns.Item("ID_MAG").Visible = False
        devGridNormativeView.Columns.Item("ID_NOR").Caption = "ID"
        devGridNormativeView.Columns.Item("NORMATIVA").Caption = "Normativa"
        devGridNormativeView.Columns.Item("MAGAZZINO").Caption = "Magazzino"
        devGridNormativeView.Columns.Item("SIGLA").Caption = "Sigla"
        devGridNormativeView.Columns.Item("DATA_AVANZAMENTO").Caption = "Data Avanzamento"
        devGridNormativeView.Columns.Item("OPERATORE").Caption = "Operatore"
        devGridNormativeView.Columns.Item("ESTERNA").Caption = "Esterna"
        devGridNormativeView.Columns.Item("STATO").Caption = "Stato"
        devGridNormativeView.Columns.Item("QNTL").Caption = "Qnt. Lavorata"
        devGridNormativeView.Columns.Item("QNTS").Caption = "Qnt. Scartata"
        ' The grid is read-only; rows change only through code that rebinds or edits the table.
        devGridNormativeView.OptionsBehavior.Editable = False
        devGridNormativeView.Columns.Item("ID_NOR").Width = 50
        devGridNormativeView.Columns.Item("ID_NOR").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns.Item("SIGLA").Width = 50
        devGridNormativeView.Columns.Item("SIGLA").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns.Item("DATA_AVANZAMENTO").Width = 150
        devGridNormativeView.Columns.Item("DATA_AVANZAMENTO").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns.Item("OPERATORE").Width = 150
        devGridNormativeView.Columns.Item("OPERATORE").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns.Item("ESTERNA").Width = 50
        devGridNormativeView.Columns.Item("ESTERNA").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns.Item("ESTERNA").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        devGridNormativeView.Columns.Item("STATO").Width = 50
        devGridNormativeView.Columns.Item("STATO").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns.Item("STATO").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        devGridNormativeView.Columns.Item("QNTL").Width = 100
        devGridNormativeView.Columns.Item("QNTL").OptionsColumn.FixedWidth = True
        ' The quantities are stored as strings, so right alignment is set explicitly to make them
        ' read like numbers.
        devGridNormativeView.Columns.Item("QNTL").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        devGridNormativeView.Columns.Item("QNTS").Width = 100
        devGridNormativeView.Columns.Item("QNTS").OptionsColumn.FixedWidth = True
        devGridNormativeView.Columns.Item("QNTS").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        ' For each warehouse type not flagged 'D', SottoScorta is 'SI' when the active kits minus
        ' the active kits with any expired base, cat or comp date fall below PuntoRiordino.
        ' Example: 10 active kits, 4 of them expired, and a reorder point of 8 give 6 < 8, so the
        ' result is 'SI'. Expired kits are wrapped in COALESCE so that none counts as 0. If a type
        ' has no active rows, the first SUM is NULL, the comparison is unknown, and the CASE falls
        ' to 'NO'.
        oTable = mdlReport.getDataTable("", "SELECT id_sys, CASE " & _
                                " WHEN ((SELECT SUM(magazzino_provenienza.Kit) FROM magazzino_provenienza WHERE Magtipo.id_sys = magazzino_provenienza.id_mag AND magazzino_provenienza.flag='A') - COALESCE((SELECT SUM(magazzino_provenienza.Kit) FROM magazzino_provenienza WHERE Magtipo.id_sys = magazzino_provenienza.id_mag AND (magazzino_provenienza.scadenza_base_new < '" & Today.ToString("yyyy-MM-dd") & "' OR " & _
                                " magazzino_provenienza.scadenza_cat_new < '" & Today.ToString("yyyy-MM-dd") & "' OR " & _
                                " magazzino_provenienza.scadenza_comp_new < '" & Today.ToString("yyyy-MM-dd") & "') AND magazzino_provenienza.flag='A'), 0)) < PuntoRiordino THEN 'SI' ELSE 'NO' END AS SottoScorta " & _
                                "FROM magazzino_tipo AS Magtipo WHERE Flag <>'D'  ORDER BY Prodotto, Descrizione ")
    End Sub

    ''' <summary>
    ''' Opens the chooser in client mode, filtered on Ragione. On OK the id fills both Text and Tag
    ''' and the name fills the description. Cancelling clears all three fields.
    ''' </summary>
    Private Sub btnClienteRicerca_Click(sender As System.Object, e As System.EventArgs) Handles btnClienteRicerca.Click
        Dim frm As frmSceltaDati = New frmSceltaDati
        Dim r As DataRow = Nothing

        frm.m_TipoRicerca = "CLI"
        frm.m_FilterColumnName = "Ragione"
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            r = frm.m_DataRowSelect
            txtCliente.Text = r.Item("Id_sys").ToString
            txtCliente.Tag = r.Item("Id_sys").ToString
            txtClienteDescrizione.Text = r.Item("Ragione").ToString

            ' A deactivated client is rejected after selection by clearing the same three fields,
            ' so no acceptance can be built on it.
            If Not mdlDatabase.GetClienteIsAttivo(r.Item("Id_sys").ToString) Then
                MsgBox("Attenzione, impossibile creare accettazioni per questo cliente." & vbCrLf & vbCrLf & "Il cliente risulta con stato disattivato!", MsgBoxStyle.Exclamation)
                txtCliente.Text = String.Empty
                txtCliente.Tag = String.Empty
                txtClienteDescrizione.Text = String.Empty
            End If
        Else
            txtCliente.Text = String.Empty
            txtCliente.Tag = String.Empty
            txtClienteDescrizione.Text = String.Empty
        End If
        frm.Dispose()
        txtNumeroDDT.Focus()
    End Sub

    ''' <summary>
    ''' Opens the chooser in part-number mode. On OK the description is composed as code, revision
    ''' and description separated by dashes, for example "A1 - B - Flange". CompilaDatiPartNumber
    ''' runs only after the id fields are set.
    ''' </summary>
    Private Sub btnPartnumberRicerca_Click(sender As System.Object, e As System.EventArgs) Handles btnPartnumberRicerca.Click
        Dim frm As frmSceltaDati = New frmSceltaDati
        Dim r As DataRow = Nothing

        frm.m_TipoRicerca = "PNU"
        frm.m_FilterColumnName = "Codice"
        If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            r = frm.m_DataRowSelect
            txtPartNumber.Text = r.Item("Id_sys").ToString
            txtPartNumber.Tag = r.Item("Id_sys").ToString
            txtPartnumberDescrizione.Text = r.Item("Codice").ToString + " - " + r.Item("Revisione").ToString + " - " + r.Item("Descrizione").ToString
            CompilaDatiPartNumber()
        Else
            txtPartNumber.Text = String.Empty
            txtPartNumber.Tag = String.Empty
            txtPartnumberDescrizione.Text = String.Empty
        End If
        frm.Dispose()
        cmbGestioneVernice.Focus()
    End Sub

    ''' <summary>
    ''' Both the client and the part number must be chosen first, because their Tags are passed to
    ''' the order chooser as its two filters.
    ''' </summary>
    Private Sub btnOrdineRicerca_Click(sender As System.Object, e As System.EventArgs) Handles btnOrdineRicerca.Click
        Dim r As DataRow = Nothing
        If txtCliente.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Cliente' è vuoto.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If txtPartNumber.Text = String.Empty Then
            MsgBox("Attenzione, il campo 'Partnumber' è vuoto. ", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim frm As frmSceltaDati = New frmSceltaDati
        frm.m_TipoRicerca = "RFO"
        frm.m_FilterSearch = txtCliente.Tag
        frm.m_FilterSearchPlus = txtPartNumber.Tag
        ' Unlike the other searches, a cancelled order search leaves the previous order fields
        ' untouched.
        If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            r = frm.m_DataRowSelect
            txtOrdine.Tag = r.Item("id_sys").ToString
            txtOrdine.Text = r.Item("id_sys").ToString
            txtOrdineDescrizione.Text = r.Item("riferimento").ToString
            ' The reference date is parsed from its string form and reformatted as a short date,
            ' so both steps follow the current culture settings.
            txtDataRiferimento.Text = FormatDateTime(CDate(r.Item("data_riferimento").ToString), DateFormat.ShortDate)
            txtNumeroOrdine.Text = r.Item("numero")
            txtAnnoOrdine.Text = r.Item("anno")
            txtQntOrdine.Text = r.Item("quantita")
            txtQntGiaRicevuta.Text = r.Item("quantita_ric")
            txtLinea.Text = r.Item("posizione").ToString

        End If
        frm.Dispose()
        txtLavorazione.Focus()
    End Sub

    ''' <summary>
    ''' A new record first clears the form and then reapplies the defaults, including a fresh empty
    ''' specification grid.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        PulisciForm()
        ValoriDefault()
    End Sub

End Class
