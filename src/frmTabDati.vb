' Edits one record of one of several lookup tables, and the short code in m_Tipo_Dati chooses the
' table. The caller sets m_Tipo_Dati, and optionally m_ID_Select, before the form loads. Load then
' fills the fields through Compila and sets the title. Salva maps the same code to a table name
' and inserts or updates Descrizione through clsSqlDB, while btnElimina_ItemClick passes the
' current Id_sys to recordDeactivate. The text boxes txtId_sys, txtCodice and txtDescrizione are
' the shared state: btnNuovo_ItemClick blanks them, and an empty txtId_sys makes the next save an
' insert.
Imports MySql.Data.MySqlClient

Public Class frmTabDati

    'Questo form viene chiamato con due proprietà pubbliche
    Public m_ID_Select As Long = 0
    ''' <summary>
    ''' The table code is compared after ToUpper, so "spe" and "SPE" pick the same case. The empty
    ''' default matches no case, which leaves the title and table unset.
    ''' </summary>
    Public m_Tipo_Dati As String = String.Empty

    Private Sub frmTabDati_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If m_ID_Select > 0 Then
            'Devo effettuare una modifica del record
            txtId_sys.Text = m_ID_Select
            ' Compila builds its query from txtId_sys and m_Tipo_Dati, not from m_ID_Select, so
            ' both must be set first. For example, m_ID_Select = 5 puts "5" in txtId_sys before
            ' the query runs.
            Compila()
        End If

        'Scelgo il tipo da compilare
        Select Case m_Tipo_Dati.ToUpper
            Case "SPE" : Me.Text = "Tabella Causali Spedizioni" : Me.lblTitle.Text = Me.Text
            Case "COF" : Me.Text = "Tabella Condizioni di Offerta" : Me.lblTitle.Text = Me.Text
            Case "CLP" : Me.Text = "Tabella Clienti Principali" : Me.lblTitle.Text = Me.Text
            Case "DOF" : Me.Text = "Tabella Diciture Offerte" : Me.lblTitle.Text = Me.Text
            Case "DFA" : Me.Text = "Tabella Diciture Fatture" : Me.lblTitle.Text = Me.Text
            Case "PRG" : Me.Text = "Tabella Programmi" : Me.lblTitle.Text = Me.Text
            Case "TRE" : Me.Text = "Tabella Tipo Reso" : Me.lblTitle.Text = Me.Text
            Case "TPT" : Me.Text = "Tabella Tipo Parti" : Me.lblTitle.Text = Me.Text
            Case "UDM" : Me.Text = "Tabella Unità di Misura" : Me.lblTitle.Text = Me.Text
            Case "TDC" : Me.Text = "Tabella Tipologia Documenti" : Me.lblTitle.Text = Me.Text
            Case "CRL" : Me.Text = "Tabella Causali Ritardi di Lavorazione" : Me.lblTitle.Text = Me.Text
            Case "CPN" : Me.Text = "Tabella Categorie Partnumber" : Me.lblTitle.Text = Me.Text
            Case "CMA" : Me.Text = "Tabella Categorie Materiali" : Me.lblTitle.Text = Me.Text
            Case "CNO" : Me.Text = "Tabella Controlli Normativa" : Me.lblTitle.Text = Me.Text
            Case "CCA_MAG" : Me.Text = "Tabella Causali Carico Magazzino" : Me.lblTitle.Text = Me.Text
            Case "CSC_MAG" : Me.Text = "Tabella Causali Scarico Magazzino" : Me.lblTitle.Text = Me.Text
            Case "DEP_MAG" : Me.Text = "Tabella Depositi Magazzino" : Me.lblTitle.Text = Me.Text
            Case "RLA" : Me.Text = "Tabella Reparti Lavorazione" : Me.lblTitle.Text = Me.Text
        End Select

        ' Focus goes to the description so the user can type and press Enter, which
        ' txtDescrizione_KeyUp turns into a save.
        Me.txtDescrizione.Select()

    End Sub

    ''' <summary>
    ''' Blanking txtId_sys switches the next Salva from update to insert. Compila also calls this to
    ''' clear old values before loading a row.
    ''' </summary>
    Private Sub btnNuovo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs)

        txtId_sys.Text = String.Empty
        txtCodice.Text = String.Empty
        txtDescrizione.Text = String.Empty

        txtDescrizione.Focus()

    End Sub

    Private Sub btnSalva_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick
        Salva()
    End Sub

    Private Sub Salva()

        Dim d As New clsSqlDB

        Dim NomeTabella As String = String.Empty

        ' From here any runtime error moves on to the next statement, so a save failure shows up
        ' only through d.sqlErrorNumber below.
        On Error Resume Next

        ' An empty description stops the save before any table is chosen. Text made only of spaces
        ' still passes this check.
        If txtDescrizione.Text = String.Empty Then
            MsgBox("Attenzione, inserire il campo descrizione!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        ' CNO leaves here without saving or showing a message. A code not listed leaves
        ' NomeTabella empty.
        Select Case m_Tipo_Dati.ToUpper
            Case "SPE" : NomeTabella = "causali_spedizioni"
            Case "COF" : NomeTabella = "condizioni_offerta"
            Case "CLP" : NomeTabella = "clienti_principali"
            Case "DOF" : NomeTabella = "diciture_offerte"
            Case "DFA" : NomeTabella = "diciture"
            Case "PRG" : NomeTabella = "programmi"
            Case "TRE" : NomeTabella = "tipo_reso"
            Case "TPT" : NomeTabella = "tipo_parti"
            Case "UDM" : NomeTabella = "unita_misura"
            Case "TDC" : NomeTabella = "partnumber_documenti_tipologia"
            Case "CRL" : NomeTabella = "causali_ritardo"
            Case "CPN" : NomeTabella = "categorie_partnumber"
            Case "CMA" : NomeTabella = "materiali_categorie"
            Case "CNO" : Exit Sub
            ' Carico and scarico causes share one table and are told apart by the Tipo column set
            ' below.
            Case "CCA_MAG" : NomeTabella = "materiali_documenti_causali"
            Case "CSC_MAG" : NomeTabella = "materiali_documenti_causali"
            Case "DEP_MAG" : NomeTabella = "materiali_depositi"
            Case "RLA" : NomeTabella = "reparti_lavorazione"
        End Select

        d.MySqlConnection = connDB
        d.sqlTable = NomeTabella
        d.sqlSetField("Descrizione", Me.txtDescrizione.Text, clsSqlDB.sqlTipoDati.Testo)

        ' Tipo is "C" for CCA_MAG and "S" for CSC_MAG. Every other code writes only Descrizione.
        If m_Tipo_Dati.ToUpper = "CCA_MAG" Then d.sqlSetField("Tipo", "C", clsSqlDB.sqlTipoDati.Testo) 'Causali carico 
        If m_Tipo_Dati.ToUpper = "CSC_MAG" Then d.sqlSetField("Tipo", "S", clsSqlDB.sqlTipoDati.Testo) 'Causali scarico

        ' VB compares Nothing as an empty string, so an empty txtId_sys gives an insert. Any
        ' value, e.g. "12", instead updates the row whose Id_sys is 12.
        If Me.txtId_sys.Text = Nothing Then
            d.sqlInsert()
        Else
            d.sqlSetWhere("Id_sys", Me.txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            d.sqlUpdate()
        End If

        ' A zero error number counts as success: the id from d.sqlID goes into both boxes, a
        ' message confirms it and the form closes. Otherwise the error text is shown and the form
        ' stays open with the user's input.
        If d.sqlErrorNumber = 0 Then
            Me.txtId_sys.Text = d.sqlID
            Me.txtCodice.Text = d.sqlID
            MsgBox("Salvataggio effettuato con successo.", MsgBoxStyle.Information)

            d = Nothing
            Me.Close()
        Else
            MsgBox(d.sqlErrorDescription, MsgBoxStyle.Critical)
        End If

    End Sub

    Public Sub Compila()

        Dim cmd As New MySqlCommand
        Dim dr As MySqlDataReader
        Dim sqlQuery As String = String.Empty

        On Error Resume Next

        ' Val turns the text into a number before it is quoted into the query, e.g. "42" gives
        ' Id_sys='42' and non-numeric text gives 0. CNO reads from materiali_documenti_causali
        ' here, even though Salva and the delete button skip that code.
        Select Case m_Tipo_Dati.ToUpper
            Case "SPE" : sqlQuery = "SELECT * FROM causali_spedizioni  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "COF" : sqlQuery = "SELECT * FROM condizioni_offerta  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "CLP" : sqlQuery = "SELECT * FROM clienti_principali  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "DOF" : sqlQuery = "SELECT * FROM diciture_offerte  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "DFA" : sqlQuery = "SELECT * FROM diciture  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "PRG" : sqlQuery = "SELECT * FROM programmi  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "TRE" : sqlQuery = "SELECT * FROM tipo_reso  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "TPT" : sqlQuery = "SELECT * FROM tipo_parti  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "UDM" : sqlQuery = "SELECT * FROM unita_misura  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "TDC" : sqlQuery = "SELECT * FROM partnumber_documenti_tipologia  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "CRL" : sqlQuery = "SELECT * FROM causali_ritardo  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "CPN" : sqlQuery = "SELECT * FROM categorie_partnumber  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "CMA" : sqlQuery = "SELECT * FROM materiali_categorie  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "CNO" : sqlQuery = "SELECT * FROM materiali_documenti_causali  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "CCA_MAG" : sqlQuery = "SELECT * FROM materiali_documenti_causali  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "CSC_MAG" : sqlQuery = "SELECT * FROM materiali_documenti_causali  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "DEP_MAG" : sqlQuery = "SELECT * FROM materiali_depositi  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
            Case "RLA" : sqlQuery = "SELECT * FROM reparti_lavorazione  WHERE Id_sys='" & Val(txtId_sys.Text) & "'"
        End Select

        cmd.Connection = connDB
        cmd.CommandText = sqlQuery
        ' ExecuteReader needs connDB to be open already. The reader is closed below before the
        ' command is disposed.
        dr = cmd.ExecuteReader

        ' Only the first row is used. The fields are cleared first and then filled, with txtCodice
        ' repeating Id_sys. If no row matches, the fields keep what they held.
        If dr.Read Then
            btnNuovo_ItemClick(Nothing, Nothing)
            txtId_sys.Text = dr.Item("Id_sys").ToString
            txtCodice.Text = dr.Item("Id_sys").ToString
            txtDescrizione.Text = dr.Item("Descrizione").ToString
        End If
        dr.Close()
        cmd.Dispose()

        ' Any error skipped by On Error Resume Next is reported once here, after the reader is
        ' closed. The fields are then blanked so a half-loaded record is not left on screen.
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            btnNuovo_ItemClick(Nothing, Nothing)
        End If

    End Sub


    Private Sub txtDescrizione_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDescrizione.KeyUp
        ' Enter saves only when the description is non-empty. Salva repeats that check, so the
        ' Save button enforces it too.
        If e.KeyCode = Keys.Enter And txtDescrizione.Text <> String.Empty Then
            Salva()
        End If
    End Sub

    Private Sub btnElimina_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick

        ' For each table the raw txtId_sys text is passed on. When recordDeactivate returns True,
        ' the fields are blanked so the next save is an insert. CCA_MAG and CSC_MAG target the
        ' same table, while CNO and codes not listed do nothing.
        Select Case m_Tipo_Dati.ToUpper
            Case "SPE" : If recordDeactivate(connDB, "causali_spedizioni", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "COF" : If recordDeactivate(connDB, "condizioni_offerta", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "CLP" : If recordDeactivate(connDB, "clienti_principali", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "DOF" : If recordDeactivate(connDB, "diciture_offerte", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "DFA" : If recordDeactivate(connDB, "diciture", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "PRG" : If recordDeactivate(connDB, "programmi", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "TRE" : If recordDeactivate(connDB, "tipo_reso", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "TPT" : If recordDeactivate(connDB, "tipo_parti", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "UDM" : If recordDeactivate(connDB, "unita_misura", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "TDC" : If recordDeactivate(connDB, "partnumber_documenti_tipologia", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "CRL" : If recordDeactivate(connDB, "causali_ritardo", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "CPN" : If recordDeactivate(connDB, "categorie_partnumber", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "CMA" : If recordDeactivate(connDB, "materiali_categorie", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "CNO" : Exit Sub
            Case "CCA_MAG" : If recordDeactivate(connDB, "materiali_documenti_causali", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "CSC_MAG" : If recordDeactivate(connDB, "materiali_documenti_causali", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "DEP_MAG" : If recordDeactivate(connDB, "materiali_depositi", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
            Case "RLA" : If recordDeactivate(connDB, "reparti_lavorazione", "id_sys", txtId_sys.Text, True) Then btnNuovo_ItemClick(Nothing, Nothing)
        End Select

    End Sub

End Class
