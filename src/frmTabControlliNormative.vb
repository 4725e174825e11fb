' Edits one row of Controlli_Normativa: Compila reads the row whose Id_sys is in txtId_sys into
' the controls, Salva writes the controls back through clsSqlDB as an insert or an update, and
' btnElimina removes either a single link row or the record together with its links. Callers set
' the public fields before the form is shown, and a positive m_ID_Select makes Activated load that
' record once. The two combo SelectedIndexChanged handlers keep the value count consistent with
' the control type. Type index 0 forces zero values, and any other type requires at least one. The
' value count decides how many of the four groups of value fields are visible.
Imports MySql
Imports MySql.Data.MySqlClient

Public Class frmTabControlliNormative

    ''' <summary>
    ''' Id of the record to load on the next activation. It is reset to 0 after loading, so later
    ''' activations don't reload the record over unsaved edits.
    ''' </summary>
    Public m_ID_Select As Long = 0

    ''' <summary>
    ''' m_ID_Grn and m_Pos are written to Id_grn and Posizione on every save, but Compila never
    ''' reads them back, so the caller must set them before saving.
    ''' </summary>
    Public m_ID_Grn As Long = 0
    Public m_Pos As Long = 0
    ''' <summary>
    ''' When nonzero, delete removes only the Normative_Controlli row with this id_sys and leaves
    ''' the control record itself alone.
    ''' </summary>
    Public m_ID_Nor As Long = 0

    Private Sub frmTabControlliNormative_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Activated fires again each time the form regains focus, which is why the id is cleared
        ' after the single load.
        If (m_ID_Select > 0) Then
            txtId_sys.Text = m_ID_Select
            Call Compila()
            m_ID_Select = 0
        End If

        txtDescrizione.Focus()

    End Sub

    ''' <summary>
    ''' Resets every control to the state of a new record. Clearing txtId_sys is what makes the next
    ''' Salva insert instead of update. Compila calls this before filling the controls, so a field
    ''' left unset cannot keep the previous record's value.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)

        '------------------------------------------------------------------------------------
        ' reinizializza tutti gli oggetti presenti su form....
        '------------------------------------------------------------------------------------

        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtRevisione.Text = String.Empty
        txtDescrizione.Text = String.Empty

        ' Tipo_Controllo:
        cmbTipoControllo.SelectedIndex = -1

        ' Valori Richiesti:
        cmbNumValRichiesti.SelectedIndex = -1

        txtDescrizioneVal1.Text = String.Empty
        cmbDefTipo1.SelectedIndex = -1 ' --> "Number" o "Testo"
        txtRangeA1.Text = String.Empty
        txtRangeB1.Text = String.Empty
        txtDefautlVal1.Text = String.Empty


        txtDescrizioneVal2.Text = String.Empty
        cmbDefTipo2.SelectedIndex = -1
        txtRangeA2.Text = String.Empty
        txtRangeB2.Text = String.Empty
        txtDefautlVal2.Text = String.Empty


        txtDescrizioneVal3.Text = String.Empty
        cmbDefTipo3.SelectedIndex = -1
        txtRangeA3.Text = String.Empty
        txtRangeB3.Text = String.Empty
        txtDefautlVal3.Text = String.Empty


        txtDescrizioneVal4.Text = String.Empty
        cmbDefTipo4.SelectedIndex = -1
        txtRangeA4.Text = String.Empty
        txtRangeB4.Text = String.Empty
        txtDefautlVal4.Text = String.Empty

        txtNote.Text = String.Empty

        ' Unlike the other combos this is set to index 0 rather than -1, so a later save writes 0
        ' instead of -1 to Stampa_Ciclo_Ridotto.
        cmbStampaCicloRidotto.SelectedIndex = 0 ' "No"

        txtDescrizione.Focus()

    End Sub

	Private Sub btnSalva_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
		' metodo di salvataggio:
		Call Salva()
	End Sub

	''' <summary>
	''' Validates the control type, copies every control into a clsSqlDB field list, then inserts or
	''' updates, and reports either the error or the resulting id.
	''' </summary>
	Private Sub Salva()

		Dim myTable As New clsSqlDB
        Dim sTipoControllo As String = String.Empty
        Dim nNumValRich As Long = 0

        ' Index 1 maps to "T" and index 0 to "D". Compila applies the reverse mapping, so
        ' reordering the combo items means changing both places.
        If (cmbTipoControllo.SelectedIndex = 1) Then
            sTipoControllo = "T"
        ElseIf (cmbTipoControllo.SelectedIndex = 0) Then
            sTipoControllo = "D"
		Else
            MsgBox("Attenzione, inseriere un valore nella combo 'Tipo Controllo' ", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The selected index is itself the count: index 3 stores N_Valori = 3. With no selection,
        ' 0 is stored.
        If (cmbNumValRichiesti.SelectedIndex <> -1) Then
            nNumValRich = cmbNumValRichiesti.SelectedIndex
        End If

        ' From here on, runtime errors do not stop the method. The outcome is judged only by
        ' myTable.sqlErrorNumber further down.
        On Error Resume Next

		' questo metoto inserisce o modifica i dati di questa normativa:
		' punta alla tabella:

		myTable.MySqlConnection = connDB
        myTable.sqlTable = "Controlli_Normativa"
        myTable.sqlSetField("Descrizione", txtDescrizione.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("Revisione", txtRevisione.Text, clsSqlDB.sqlTipoDati.Numerico)
        myTable.sqlSetField("Tipo_Controllo", sTipoControllo, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("N_Valori", nNumValRich, clsSqlDB.sqlTipoDati.Numerico)
        ' Aggiunti i nuovi campi :
        myTable.sqlSetField("Id_grn", m_ID_Grn, clsSqlDB.sqlTipoDati.Numerico)
        myTable.sqlSetField("Posizione", m_Pos, clsSqlDB.sqlTipoDati.Numerico)

        ' Compila loads only rows with Flag = 'A', so every saved record must carry this value to
        ' be reloadable.
        myTable.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)

        ' dati valore 1:
        myTable.sqlSetField("Desc_Val1", txtDescrizioneVal1.Text, clsSqlDB.sqlTipoDati.Testo)
        ' The combo index is stored as a number, and Compila assigns it straight back to
        ' SelectedIndex. With no selection, -1 is stored.
        myTable.sqlSetField("Tipo_Val1", cmbDefTipo1.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        ' Range bounds and default values are stored as text whatever type the value group has.
        myTable.sqlSetField("RA1", txtRangeA1.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("RB1", txtRangeB1.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("Val1", txtDefautlVal1.Text, clsSqlDB.sqlTipoDati.Testo)
        ' dati valore 2:
        myTable.sqlSetField("Desc_Val2", txtDescrizioneVal2.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("Tipo_Val2", cmbDefTipo2.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        myTable.sqlSetField("RA2", txtRangeA2.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("RB2", txtRangeB2.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("Val2", txtDefautlVal2.Text, clsSqlDB.sqlTipoDati.Testo)
        ' dati valore 3:
        myTable.sqlSetField("Desc_Val3", txtDescrizioneVal3.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("Tipo_Val3", cmbDefTipo3.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        myTable.sqlSetField("RA3", txtRangeA3.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("RB3", txtRangeB3.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("Val3", txtDefautlVal3.Text, clsSqlDB.sqlTipoDati.Testo)
        ' dati valore 4:
        myTable.sqlSetField("Desc_Val4", txtDescrizioneVal4.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("Tipo_Val4", cmbDefTipo4.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)
        myTable.sqlSetField("RA4", txtRangeA4.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("RB4", txtRangeB4.Text, clsSqlDB.sqlTipoDati.Testo)
        myTable.sqlSetField("Val4", txtDefautlVal4.Text, clsSqlDB.sqlTipoDati.Testo)

        myTable.sqlSetField("Note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)

        myTable.sqlSetField("Stampa_Ciclo_Ridotto", cmbStampaCicloRidotto.SelectedIndex, clsSqlDB.sqlTipoDati.Numerico)

		' Comparing a String with Nothing using = also treats an empty string as equal, so a blank
		' id inserts a new row. Any other text updates the row with that Id_sys.
		If (txtId_sys.Text = Nothing) Then
            myTable.sqlInsert()
        Else
            myTable.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            myTable.sqlUpdate()
        End If

		If (myTable.sqlErrorNumber <> 0) Then
			MsgBox(myTable.sqlErrorDescription, MsgBoxStyle.Critical)
		Else
            ' Both the id box and the code box show myTable.sqlID, the same pairing Compila uses
            ' when loading.
            txtId_sys.Text = myTable.sqlID
            txtCodice.Text = myTable.sqlID

            MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information)
			myTable = Nothing
		End If

	End Sub

    ''' <summary>
    ''' Loads the active record whose Id_sys is in txtId_sys, then applies the type/count rule. Val
    ''' keeps only the leading number, so "12abc" queries Id_sys 12 and non-numeric text queries 0.
    ''' </summary>
    Public Sub Compila()

        Dim java_SQL As New MySqlCommand
        Dim java_Read As MySqlDataReader

        Dim sTipo As String = String.Empty

        On Error Resume Next

        java_SQL.Connection = connDB

        '-- ESEGUE LA QUERY DI SELEZIONE :
        java_SQL.CommandText = "SELECT * FROM Controlli_Normativa  WHERE Id_sys='" & Val(txtId_sys.Text) & "' AND Flag='A'"

        java_Read = java_SQL.ExecuteReader
        ' False when no active row matches. The controls then keep their content, but the
        ' type/count rule below still runs.
        Dim bTrovato As Boolean = java_Read.Read

        ' With errors resumed, this single check covers failures of both ExecuteReader and Read.
        If (Err.Number <> 0) Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            If (java_Read IsNot Nothing) Then java_Read.Close()
            java_SQL.Dispose()
            Exit Sub
        End If

        If (bTrovato = True) Then

            '-- PULISCE EVENTUALI CAMPI PRIMA DI CARICARE IL RECORD:
            btnNuovo_ItemClick(Nothing, Nothing)

            txtId_sys.Text = java_Read("Id_sys").ToString
            ' The code box shows the Id_sys itself, matching what Salva writes after saving.
            txtCodice.Text = java_Read("Id_sys").ToString()
            txtDescrizione.Text = java_Read("Descrizione").ToString
            txtRevisione.Text = java_Read("Revisione").ToString()

            sTipo = java_Read("Tipo_Controllo").ToString()
            If (sTipo = "T") Then
                cmbTipoControllo.SelectedIndex = 1
            ElseIf (sTipo = "D") Then
                cmbTipoControllo.SelectedIndex = 0
            Else
                cmbTipoControllo.SelectedIndex = -1
            End If

            ' Assigning the stored count fires cmbNumValRichiesti_SelectedIndexChanged, which
            ' shows the matching value groups.
            cmbNumValRichiesti.SelectedIndex = java_Read("N_Valori")

            ' parametrio val 1:
            txtDescrizioneVal1.Text = java_Read("Desc_Val1").ToString()
            cmbDefTipo1.SelectedIndex = java_Read("Tipo_Val1")
            txtRangeA1.Text = java_Read("RA1").ToString()
            txtRangeB1.Text = java_Read("RB1").ToString()
            txtDefautlVal1.Text = java_Read("Val1").ToString()

            ' parametrio val 2:
            txtDescrizioneVal2.Text = java_Read("Desc_Val2").ToString()
            cmbDefTipo2.SelectedIndex = java_Read("Tipo_Val2")
            txtRangeA2.Text = java_Read("RA2").ToString()
            txtRangeB2.Text = java_Read("RB2").ToString()
            txtDefautlVal2.Text = java_Read("Val2").ToString()

            ' parametrio val 3:
            txtDescrizioneVal3.Text = java_Read("Desc_Val3").ToString()
            cmbDefTipo3.SelectedIndex = java_Read("Tipo_Val3")
            txtRangeA3.Text = java_Read("RA3").ToString()
            txtRangeB3.Text = java_Read("RB3").ToString()
            txtDefautlVal3.Text = java_Read("Val3").ToString()

            ' parametrio val 4:
            txtDescrizioneVal4.Text = java_Read("Desc_Val4").ToString()
            cmbDefTipo4.SelectedIndex = java_Read("Tipo_Val4")
            txtRangeA4.Text = java_Read("RA4").ToString()
            txtRangeB4.Text = java_Read("RB4").ToString()
            txtDefautlVal4.Text = java_Read("Val4").ToString()

            txtNote.Text = java_Read("Note").ToString()

            ' Val turns the stored value's text into the index. Text that does not start with a
            ' number gives index 0.
            cmbStampaCicloRidotto.SelectedIndex = Val(java_Read("Stampa_Ciclo_Ridotto").ToString())

        End If

        ' Repeats the rule of cmbTipoControllo_SelectedIndexChanged. This is needed because the
        ' type was set before N_Valori, and the stored count would otherwise override the
        ' handler's adjustment. Example: type "D" with stored N_Valori 2 ends with count 0 and the
        ' combo disabled.
        If (cmbTipoControllo.SelectedIndex = 0) Then
            cmbNumValRichiesti.Enabled = False
            cmbNumValRichiesti.SelectedIndex = 0
        Else

            If (cmbNumValRichiesti.SelectedIndex < 1) Then
                cmbNumValRichiesti.SelectedIndex = 1
            End If

            cmbNumValRichiesti.Enabled = True
        End If

        java_Read.Close()
        java_SQL.Dispose()

    End Sub

    ''' <summary>
    ''' Either unlinks the control from the current normative, or deletes it outright after two
    ''' confirmations; the form is then cleared in both cases.
    ''' </summary>
    Private Sub btnElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick

        ' se è stata selezionata come controllo legato ad una normativa ...
        If (m_ID_Nor <> Nothing) Then
            ' This branch asks no confirmation before deleting.
            Call recordDelete(connDB, "Normative_Controlli", "id_sys", m_ID_Nor, False)
        Else
            If (MsgBox("Attenzione, eliminare il controllo " & txtCodice.Text & " dalla lista associata al Gruppo di Normative corrente ?", vbQuestion + vbYesNo) = vbNo) Then Exit Sub
            If (MsgBox("Confermando l'eliminazione, il controllo " & txtCodice.Text & " verrà eliminato anche in tutte le " & _
                       "Normative appartenenti al gruppo " & txtCodice.Text & ". " & _
                       "Procedere comunque all'eliminazione ?", vbQuestion + vbYesNo) = vbNo) Then Exit Sub
            ' Links in Normative_Controlli whose id_con equals this control's id are removed only
            ' when recordDelete returns True.
            If (recordDelete(connDB, "Controlli_Normativa", "id_sys", txtId_sys.Text, False) = True) Then
                Call recordDeleteTemp("Normative_Controlli", "id_con", txtId_sys.Text, False)
            End If
		End If

		btnNuovo_ItemClick(Nothing, Nothing)

    End Sub

    Private Sub cmbNumValRichiesti_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNumValRichiesti.SelectedIndexChanged

        ' The index is the number of visible groups, filled from group 1 upward. Any other index,
        ' such as -1, leaves visibility unchanged.
        Select Case cmbNumValRichiesti.SelectedIndex
            Case 0
                Call enableDisableGroup_1(False)
                Call enableDisableGroup_2(False)
                Call enableDisableGroup_3(False)
                Call enableDisableGroup_4(False)
            Case 1
                Call enableDisableGroup_1(True)
                Call enableDisableGroup_2(False)
                Call enableDisableGroup_3(False)
                Call enableDisableGroup_4(False)
            Case 2
                Call enableDisableGroup_1(True)
                Call enableDisableGroup_2(True)
                Call enableDisableGroup_3(False)
                Call enableDisableGroup_4(False)
            Case 3
                Call enableDisableGroup_1(True)
                Call enableDisableGroup_2(True)
                Call enableDisableGroup_3(True)
                Call enableDisableGroup_4(False)
            Case 4
                Call enableDisableGroup_1(True)
                Call enableDisableGroup_2(True)
                Call enableDisableGroup_3(True)
                Call enableDisableGroup_4(True)
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Toggles Visible, not Enabled: hidden fields keep their text, and Salva still saves that
    ''' text.
    ''' </summary>
    Private Sub enableDisableGroup_1(ByVal val As Boolean)
        txtDescrizioneVal1.Visible = val
        cmbDefTipo1.Visible = val
        txtRangeA1.Visible = val
        txtRangeB1.Visible = val
        txtDefautlVal1.Visible = val
    End Sub

    Private Sub enableDisableGroup_2(ByVal val As Boolean)
        txtDescrizioneVal2.Visible = val
        cmbDefTipo2.Visible = val
        txtRangeA2.Visible = val
        txtRangeB2.Visible = val
        txtDefautlVal2.Visible = val
    End Sub

    Private Sub enableDisableGroup_3(ByVal val As Boolean)
        txtDescrizioneVal3.Visible = val
        cmbDefTipo3.Visible = val
        txtRangeA3.Visible = val
        txtRangeB3.Visible = val
        txtDefautlVal3.Visible = val
    End Sub

    Private Sub enableDisableGroup_4(ByVal val As Boolean)
        txtDescrizioneVal4.Visible = val
        cmbDefTipo4.Visible = val
        txtRangeA4.Visible = val
        txtRangeB4.Visible = val
        txtDefautlVal4.Visible = val
    End Sub

    ''' <summary>
    ''' Type index 0 (stored as "D") needs no values, so the count is locked at 0. Any other type
    ''' needs at least one value. Setting the count fires its handler, which updates the visible
    ''' groups.
    ''' </summary>
    Private Sub cmbTipoControllo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoControllo.SelectedIndexChanged
        If (cmbTipoControllo.SelectedIndex = 0) Then
            cmbNumValRichiesti.Enabled = False
            cmbNumValRichiesti.SelectedIndex = 0
        Else

            If (cmbNumValRichiesti.SelectedIndex < 1) Then
                cmbNumValRichiesti.SelectedIndex = 1
            End If

            cmbNumValRichiesti.Enabled = True
        End If
    End Sub
End Class
