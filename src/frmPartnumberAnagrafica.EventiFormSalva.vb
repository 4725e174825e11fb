' Drives a form for entering and editing a part-number record. On load it either fills the fields
' from a preselected id through Compila or resets them through Pulisci. Each lookup button opens
' frmSceltaDati with a search-type code and copies the chosen row's Id_sys into the code box's
' Text and Tag, and its Descrizione into the description box. Salva later reads those Tag values
' as the foreign keys it writes. txtId_sys is the shared state that decides insert versus update:
' empty means a new record. Pulisci empties it, and Load or a successful save fills it.
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports Newtonsoft.Json

Partial Public Class frmPartnumberAnagrafica
    Inherits DevExpress.XtraEditors.XtraForm

    ' Questo parametro serve per passare alla form un ID_Sys da aprire subito

    Private Sub frmPartnumberAnagrafica_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' ChrW(13) is the Enter key. Sending TAB moves focus to the next control, and setting
        ' Handled stops the Enter from reaching the control. The form only sees keys typed in its
        ' child controls when KeyPreview is enabled.
        If e.KeyChar = ChrW(13) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The combo is cleared before either branch, so a new record starts with no difficulty chosen.
    ''' Salva stores SelectedIndex, so a record saved without a choice gets -1.
    ''' </summary>
    Private Sub frmPartnumberAnagrafica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbDifficolta.SelectedIndex = -1
        ' m_ID_Select is reset to 0 after use, so the preselected id is consumed once and is not
        ' reloaded if this code runs again on the same instance.
        If m_ID_Select > 0 Then
            Me.txtId_sys.Text = m_ID_Select
            Compila()
            m_ID_Select = 0
        Else
            Pulisci()
        End If
    End Sub

    ''' <summary>
    ''' Each lookup handler follows the same pattern: the Id_sys goes to Tag, which Salva writes,
    ''' and to Text, which is shown to the user. The picker is disposed whether or not the user
    ''' confirmed, and TAB then moves focus past the lookup button in both cases.
    ''' </summary>
    Private Sub btnCatPartNumberRicerca_Click(sender As Object, e As EventArgs) Handles btnCatPartNumberRicerca.Click
        Dim frm As New frmSceltaDati
        Dim rSelect As DataRow = Nothing
        ' "CPN" selects which list frmSceltaDati shows. The returned row must contain the Id_sys
        ' and Descrizione columns, or the Item calls below throw.
        frm.m_TipoRicerca = "CPN"
        If frm.ShowDialog = DialogResult.OK Then
            rSelect = frm.m_DataRowSelect
            txtCatPartNumber.Text = rSelect.Item("Id_sys").ToString()
            txtCatPartNumber.Tag = rSelect.Item("Id_sys").ToString()
            txtCatPartNumberDescrizione.Text = rSelect.Item("Descrizione").ToString()
        End If
        frm.Dispose()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Fills the main-customer fields, which Salva writes as Id_Clp.
    ''' </summary>
    Private Sub btnClientePrincipaleRicerca_Click(sender As Object, e As EventArgs) Handles btnClientePrincipaleRicerca.Click
        Dim frm As New frmSceltaDati
        Dim rSelect As DataRow = Nothing
        frm.m_TipoRicerca = "CLP"
        If frm.ShowDialog = DialogResult.OK Then
            rSelect = frm.m_DataRowSelect
            txtClientePrincipale.Text = rSelect.Item("Id_sys").ToString()
            txtClientePrincipale.Tag = rSelect.Item("Id_sys").ToString()
            txtClientePrincipaleDerscrizione.Text = rSelect.Item("Descrizione").ToString()
        End If
        frm.Dispose()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' "UDM" is shared by the A, B and C unit fields and by the Umg and Umt fields, so all five
    ''' pick from the same unit list.
    ''' </summary>
    Private Sub btnUdmRicerca_A_Click(sender As Object, e As EventArgs) Handles btnUdmRicerca_A.Click
        Dim frm As New frmSceltaDati
        Dim rSelect As DataRow = Nothing
        frm.m_TipoRicerca = "UDM"
        If frm.ShowDialog = DialogResult.OK Then
            rSelect = frm.m_DataRowSelect
            txtUdmCodice_A.Text = rSelect.Item("Id_sys").ToString()
            txtUdmCodice_A.Tag = rSelect.Item("Id_sys").ToString()
            txtUdmDescrizione_A.Text = rSelect.Item("Descrizione").ToString()
        End If
        frm.Dispose()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same as the A handler but for the second internal unit, written as Id_UmB.
    ''' </summary>
    Private Sub btnUdmRicerca_B_Click(sender As Object, e As EventArgs) Handles btnUdmRicerca_B.Click
        Dim frm As New frmSceltaDati
        Dim rSelect As DataRow = Nothing
        frm.m_TipoRicerca = "UDM"
        If frm.ShowDialog = DialogResult.OK Then
            rSelect = frm.m_DataRowSelect
            txtUdmCodice_B.Text = rSelect.Item("Id_sys").ToString()
            txtUdmCodice_B.Tag = rSelect.Item("Id_sys").ToString()
            txtUdmDescrizione_B.Text = rSelect.Item("Descrizione").ToString()
        End If
        frm.Dispose()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Same pattern for the third internal unit, written as Id_UmC.
    ''' </summary>
    Private Sub btnUdmRicerca_C_Click(sender As Object, e As EventArgs) Handles btnUdmRicerca_C.Click
        Dim frm As New frmSceltaDati
        Dim rSelect As DataRow = Nothing
        frm.m_TipoRicerca = "UDM"
        If frm.ShowDialog = DialogResult.OK Then
            rSelect = frm.m_DataRowSelect
            txtUdmCodice_C.Text = rSelect.Item("Id_sys").ToString()
            txtUdmCodice_C.Tag = rSelect.Item("Id_sys").ToString()
            txtUdmDescrizione_C.Text = rSelect.Item("Descrizione").ToString()
        End If
        frm.Dispose()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Fills the Umg unit, which Pulisci defaults to id 2 and Salva writes as Id_Umg.
    ''' </summary>
    Private Sub btnUmgRicerca_Click(sender As Object, e As EventArgs) Handles btnUmgRicerca.Click
        Dim frm As New frmSceltaDati
        Dim rSelect As DataRow = Nothing
        frm.m_TipoRicerca = "UDM"
        If frm.ShowDialog = DialogResult.OK Then
            rSelect = frm.m_DataRowSelect
            txtUmg.Text = rSelect.Item("Id_sys").ToString()
            txtUmg.Tag = rSelect.Item("Id_sys").ToString()
            txtUmgDescrizione.Text = rSelect.Item("Descrizione").ToString()
        End If
        frm.Dispose()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' "TPT" list. The chosen id becomes Id_Tpa on save.
    ''' </summary>
    Private Sub btnTipoParteRicerca_Click(sender As Object, e As EventArgs) Handles btnTipoParteRicerca.Click
        Dim frm As New frmSceltaDati
        Dim rSelect As DataRow = Nothing
        frm.m_TipoRicerca = "TPT"
        If frm.ShowDialog = DialogResult.OK Then
            rSelect = frm.m_DataRowSelect
            txtTipoParte.Text = rSelect.Item("Id_sys").ToString()
            txtTipoParte.Tag = rSelect.Item("Id_sys").ToString()
            txtTipoParteDescrizione.Text = rSelect.Item("Descrizione").ToString()
        End If
        frm.Dispose()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' "PRG" list. Choosing here fills txtProgrammaDescrizione, which Salva requires to be
    ''' non-empty before saving.
    ''' </summary>
    Private Sub btnProgrammaRicerca_Click(sender As Object, e As EventArgs) Handles btnProgrammaRicerca.Click
        Dim frm As New frmSceltaDati
        Dim rSelect As DataRow = Nothing
        frm.m_TipoRicerca = "PRG"
        If frm.ShowDialog = DialogResult.OK Then
            rSelect = frm.m_DataRowSelect
            txtProgramma.Text = rSelect.Item("Id_sys").ToString()
            txtProgramma.Tag = rSelect.Item("Id_sys").ToString()
            txtProgrammaDescrizione.Text = rSelect.Item("Descrizione").ToString()
        End If
        frm.Dispose()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Fills the Umt unit, which Pulisci defaults to id 1 and Salva writes as Id_Umt.
    ''' </summary>
    Private Sub btnUmtRicerca_Click(sender As Object, e As EventArgs) Handles btnUmtRicerca.Click
        Dim frm As New frmSceltaDati
        Dim rSelect As DataRow = Nothing
        frm.m_TipoRicerca = "UDM"
        If frm.ShowDialog = DialogResult.OK Then
            rSelect = frm.m_DataRowSelect
            txtUmt.Text = rSelect.Item("Id_sys").ToString()
            txtUmt.Tag = rSelect.Item("Id_sys").ToString()
            txtUmtDescrizione.Text = rSelect.Item("Descrizione").ToString()
        End If
        frm.Dispose()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Starting a new record is just a reset. Because txtId_sys becomes empty, the next Salva
    ''' inserts.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick
        Pulisci()
    End Sub

    ''' <summary>
    ''' Resets every field to a new-record state. Emptying txtId_sys is what makes the next save an
    ''' insert. Only the lookup boxes whose Tag is set to Nothing lose their key here; the unit Tags
    ''' are overwritten with defaults at the end instead.
    ''' </summary>
    Private Sub Pulisci()

        Me.Text = "Gestione PartNumber"

        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtPartNumber.Text = String.Empty
        txtRevisione.Text = String.Empty
        txtDescrizione.Text = String.Empty
        txtDataCreazione.Text = String.Empty
        txtCatPartNumber.Text = String.Empty
        txtCatPartNumber.Tag = Nothing
        txtCatPartNumberDescrizione.Text = String.Empty

        txtUmt.Text = String.Empty
        txtUmtDescrizione.Text = String.Empty

        txtUdmDimensione_A.Text = String.Empty
        txtUdmCodice_A.Text = String.Empty
        txtUdmDescrizione_A.Text = String.Empty

        txtUdmDimensione_B.Text = String.Empty
        txtUdmCodice_B.Text = String.Empty
        txtUdmDescrizione_B.Text = String.Empty

        txtUdmDimensione_C.Text = String.Empty
        txtUdmCodice_C.Text = String.Empty
        txtUdmDescrizione_C.Text = String.Empty

        txtFori.Text = String.Empty
        txtZone.Text = String.Empty
        cmbDifficolta.SelectedIndex = -1
        txtOma.Text = String.Empty
        txtNmc.Text = String.Empty
        chekFuoriStandard.CheckState = CheckState.Unchecked

        txtUmg.Text = String.Empty
        txtUmgDescrizione.Text = String.Empty
        txtMinimoScorta.Text = String.Empty
        txtLeadTime.Text = String.Empty

        txtTipoParte.Text = String.Empty
        txtTipoParte.Tag = Nothing
        txtTipoParteDescrizione.Text = String.Empty
        txtProgramma.Text = String.Empty
        txtProgramma.Tag = Nothing
        txtProgrammaDescrizione.Text = String.Empty

        txtMateriale.Text = String.Empty
        txtSpecifica.Text = String.Empty
        txtDurezza.Text = String.Empty
        txtClientePrincipale.Text = String.Empty
        txtClientePrincipale.Tag = Nothing
        txtClientePrincipaleDerscrizione.Text = String.Empty
        txtTargetVelnetra.Text = String.Empty

        txtNote.Text = String.Empty
        chekCicloFuoriStandard.CheckState = CheckState.Unchecked

        ' Unbinding the customer-price and normativa grids leaves zero rows, so Salva's normativa
        ' check finds nothing to warn about on a fresh record.
        devGridClientiListino.DataSource = Nothing
        devGridNormative.DataSource = Nothing

        'imposto le unita di misura principale, secondaria e Udm interna A-B-C
        txtUmt.Tag = "1"
        ' The default unit ids are 1 for Umt and for A/B/C, and 2 for Umg. Text and Tag are set
        ' together because Salva reads the Tag while the user sees the Text.
        txtUmt.Text = "1"
        ' Looks up Descrizione in unita_misura for the given id_sys. The description box's Text is
        ' passed as the place for the result.
        mdlDatabase.getRecord("unita_misura", "id_sys", txtUmt.Tag, "Descrizione", txtUmtDescrizione.Text)

        txtUmg.Tag = "2"
        txtUmg.Text = "2"
        mdlDatabase.getRecord("unita_misura", "id_sys", txtUmg.Tag, "Descrizione", txtUmgDescrizione.Text)

        txtUdmCodice_A.Tag = "1"
        txtUdmCodice_A.Text = "1"
        mdlDatabase.getRecord("unita_misura", "id_sys", txtUdmCodice_A.Tag, "Descrizione", txtUdmDescrizione_A.Text)

        txtUdmCodice_B.Tag = "1"
        txtUdmCodice_B.Text = "1"
        mdlDatabase.getRecord("unita_misura", "id_sys", txtUdmCodice_B.Tag, "Descrizione", txtUdmDescrizione_B.Text)

        txtUdmCodice_C.Tag = "1"
        txtUdmCodice_C.Text = "1"
        mdlDatabase.getRecord("unita_misura", "id_sys", txtUdmCodice_C.Tag, "Descrizione", txtUdmDescrizione_C.Text)

        txtPartNumber.Focus()

        ' Restores the normal pointer, in case a caller changed it before the reset.
        Me.Cursor = Cursors.Default

    End Sub


    Private Sub btnSalva_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub

    ''' <summary>
    ''' Runs three stages in order: a warning check on the normativa grid, required-field checks,
    ''' and then one insert or update built field by field through clsSqlDB. Any early Exit Sub
    ''' leaves the form and its values untouched.
    ''' </summary>
    Private Sub Salva()

        Dim sql As New clsSqlDB
        Dim idnormativa As Long = 0
        Dim msgNorm As String = String.Empty

        For r As Integer = 0 To devGridNormativeView.RowCount - 1
            ' The grid value arrives as a string and is converted implicitly to Long. A
            ' non-numeric id_nor would throw here.
            idnormativa = devGridNormativeView.GetDataRow(r).Item("id_nor").ToString()
            ' controllo se la normativa ha consumo materiale e ne cerco il magazzino di consumo
            If idnormativa > 0 AndAlso GetNormativaConsumoMateriale(idnormativa) AndAlso CLng(devGridNormativeView.GetDataRow(r).Item("id_mag").ToString()) = 0 Then
                msgNorm += " - " & devGridNormativeView.GetDataRow(r).Item("Descrizione").ToString() & vbCrLf
            End If
        Next

        ' Saving goes ahead when nothing was collected, or when the user answers anything but No.
        ' Answering No skips the whole save, including the field checks.
        If msgNorm = String.Empty OrElse MsgBox("Attenzione sono presenti le seguenti normative che richedono consumo materiale" & vbCrLf & vbCrLf & msgNorm & vbCrLf & vbCrLf &
                    "Vuoi procedere lo stesso al salvataggio ?", vbQuestion Or vbYesNo) <> MsgBoxResult.No Then

            ' The checks run in field order. The first missing field gets focus, and the save
            ' stops without touching the database.
            If Trim(txtPartNumber.Text) = String.Empty Then
                MsgBox("Attenzione, il campo 'Partnumber' non è presente !", vbExclamation)
                txtPartNumber.Focus()
                Exit Sub
            End If

            If Trim(txtDescrizione.Text) = String.Empty Then
                MsgBox("Attenzione, il campo 'Descrizione' non è presente !", vbExclamation)
                txtDescrizione.Focus()
                Exit Sub
            End If

            ' The description box is tested rather than the Tag. It is filled by the lookup or
            ' when the record is loaded, so a typed code alone does not pass.
            If Trim(txtProgrammaDescrizione.Text) = String.Empty Then
                MsgBox("Attenzione, il campo 'Programma' non è presente !", vbExclamation)
                txtProgramma.Focus()
                Exit Sub
            End If

            ' connDB is the shared connection. Each field is queued with its type so clsSqlDB can
            ' format the value as text, number or date-time.
            sql.MySqlConnection = connDB
            sql.sqlTable = "Partnumber"
            sql.sqlSetField("Codice", txtPartNumber.Text, clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("Revisione", txtRevisione.Text, clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("Descrizione", txtDescrizione.Text, clsSqlDB.sqlTipoDati.Testo)

            ' An empty date is left out of the field list. On update the stored Data_Creazione is
            ' therefore kept, and on insert the column gets whatever the table provides.
            If txtDataCreazione.Text <> String.Empty Then
                sql.sqlSetField("Data_Creazione", txtDataCreazione.Text, clsSqlDB.sqlTipoDati.DataOra)
            End If

            ' The ids come from the Tags set by the lookups, not from the typed Text, so editing a
            ' code box by hand without the lookup does not change what is saved.
            sql.sqlSetField("Id_Ctp", txtCatPartNumber.Tag, clsSqlDB.sqlTipoDati.Numerico)

            sql.sqlSetField("Id_Umt", txtUmt.Tag, clsSqlDB.sqlTipoDati.Numerico)

            sql.sqlSetField("Id_UmA", txtUdmCodice_A.Tag, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("Dimensione_UmA", txtUdmDimensione_A.Text, clsSqlDB.sqlTipoDati.Numerico)

            sql.sqlSetField("Id_UmB", txtUdmCodice_B.Tag, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("Dimensione_UmB", txtUdmDimensione_B.Text, clsSqlDB.sqlTipoDati.Numerico)

            sql.sqlSetField("Id_UmC", txtUdmCodice_C.Tag, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("Dimensione_UmC", txtUdmDimensione_C.Text, clsSqlDB.sqlTipoDati.Numerico)

            sql.sqlSetField("Protezione_Fori", txtFori.Text, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("Protezione_Zone", txtZone.Text, clsSqlDB.sqlTipoDati.Numerico)
            ' The stored value is the combo's position, not its text. Reordering the combo's items
            ' would change the meaning of already-saved values, and -1 means none chosen.
            sql.sqlSetField("Protezione_Difficolta", cmbDifficolta.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)

            sql.sqlSetField("Pallinatura_Euro", txtOma.Text, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("Pallinatura_Euro_1", txtNmc.Text, clsSqlDB.sqlTipoDati.Numerico)
            ' The check box state is stored as 1 or 0 in a numeric column.
            If chekFuoriStandard.Checked Then
                sql.sqlSetField("Pallinatura_Fuori_Standard", 1, clsSqlDB.sqlTipoDati.Numerico)
            Else
                sql.sqlSetField("Pallinatura_Fuori_Standard", 0, clsSqlDB.sqlTipoDati.Numerico)
            End If

            sql.sqlSetField("Id_Umg", txtUmg.Tag, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("Minimo_scorta", txtMinimoScorta.Text, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("Lead_Time", txtLeadTime.Text, clsSqlDB.sqlTipoDati.Numerico)

            sql.sqlSetField("Id_Tpa", txtTipoParte.Tag, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("Id_Pro", txtProgramma.Tag, clsSqlDB.sqlTipoDati.Numerico)

            sql.sqlSetField("Materiale", txtMateriale.Text, clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("Specifica", txtSpecifica.Text, clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("Durezza", txtDurezza.Text, clsSqlDB.sqlTipoDati.Testo)
            sql.sqlSetField("Id_Clp", txtClientePrincipale.Tag, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlSetField("Target_Velnetra", txtTargetVelnetra.Text, clsSqlDB.sqlTipoDati.Numerico)

            sql.sqlSetField("Note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
            ' Same 1/0 mapping as Pallinatura_Fuori_Standard.
            If chekCicloFuoriStandard.Checked Then
                sql.sqlSetField("Ciclo_Fuori_Standard", 1, clsSqlDB.sqlTipoDati.Numerico)
            Else
                sql.sqlSetField("Ciclo_Fuori_Standard", 0, clsSqlDB.sqlTipoDati.Numerico)
            End If

            ' An empty txtId_sys marks a new record. Otherwise the WHERE on Id_sys limits the
            ' update to the loaded record.
            If txtId_sys.Text = String.Empty Then
                sql.sqlInsert()
            Else
                sql.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
                sql.sqlUpdate()
            End If

            ' On a database error the message is shown and the method stops before txtId_sys is
            ' touched. The form keeps its values so the user can correct and retry.
            If sql.sqlErrorNumber <> 0 Then
                MsgBox(sql.sqlErrorDescription, vbCritical)
                Exit Sub
            End If


            ' recupero il nuovo id_sys
            txtId_sys.Text = sql.sqlID

            ' After txtId_sys holds the saved id, answering Yes keeps the record, so the next save
            ' updates it. Answering No resets through Pulisci, so the next save inserts a new
            ' record.
            If MsgBox("Salvataggio effettuato con successo." & vbCrLf & vbCrLf & "Vuoi rimanere su questa registrazione?", vbQuestion Or vbYesNo) = vbNo Then
                Pulisci()
            End If

            sql = Nothing

        End If
    End Sub

End Class
