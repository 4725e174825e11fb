' This form edits one row of the instruments table over the shared connection connDB. On Load it
' clears the fields and, if a caller has set m_ID_Select beforehand, loads that row through
' Compila. Salva checks the required fields, then inserts when txtId_sys is empty or updates the
' row it names, and writes the resulting ID back so that later saves become updates. PulisciForm
' is the common reset used by load, save, new and delete. The import button reads a
' semicolon-delimited file, skips its first line and inserts one row for each remaining line.
Imports MySql.Data.MySqlClient

Public Class frmStrumenti

    ''' <summary>
    ''' A caller sets this before showing the form to open an existing record; 0 means the form
    ''' opens empty.
    ''' </summary>
    Public m_ID_Select As Long = 0

    Private Sub frmStrumenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        PulisciForm()

        ' The ID goes into txtId_sys first because Compila reads the key from that box. The field
        ' is then reset to 0 so the same ID is not loaded again.
        If m_ID_Select > 0 Then

            txtId_sys.Text = m_ID_Select
            Compila()
            m_ID_Select = 0

        End If

        txtOrdineRaccoglitore.Focus()

    End Sub
    Private Sub btnSalva_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalva.ItemClick

        Salva()

    End Sub
    Private Sub Salva()

        Dim sql As New clsSqlDB

        ' Checks run in order. The first empty field shows a message, takes the focus and ends the
        ' save with nothing written.
        If Trim(txtOrdineRaccoglitore.Text) = String.Empty Then
            MsgBox("Attenzione, il campo 'Ordine Raccoglitore' non è presente.", vbExclamation)
            txtOrdineRaccoglitore.Focus()
            Exit Sub
        End If
        If Trim(txtMatricola.Text) = String.Empty And Trim(txtMatricola.Text) = String.Empty Then
            MsgBox("Attenzione, il campo 'Matricola' non è presente.", vbExclamation)
            txtMatricola.Focus()
            Exit Sub
        End If
        If Trim(txtStrumento.Text) = String.Empty Then
            MsgBox("Attenzione, il campo 'Strumento' non è presente.", vbExclamation)
            txtStrumento.Focus()
            Exit Sub
        End If
        If Trim(txtGrandezza.Text) = String.Empty Then
            MsgBox("Attenzione, il campo 'Grandenza' non è presente.", vbExclamation)
            txtGrandezza.Focus()
            Exit Sub
        End If
        If Trim(txtFrequenzaTaratura.Text) = String.Empty Then
            MsgBox("Attenzione, il campo 'Frequenza taratura' non è presente.", vbExclamation)
            txtFrequenzaTaratura.Focus()
            Exit Sub
        End If

        If Trim(txtTaratoDa.Text) = String.Empty Then
            MsgBox("Attenzione, il campo 'Tarato da:' non è presente.", vbExclamation)
            txtTaratoDa.Focus()
            Exit Sub
        End If

        If Trim(txtReparto.Text) = String.Empty Then
            MsgBox("Attenzione, il campo 'Reparto' non è presente.", vbExclamation)
            txtReparto.Focus()
            Exit Sub
        End If
        If Trim(cmbUso.Text) = String.Empty Then
            MsgBox("Attenzione, Inserire Si o No nel campo 'In uso' ", vbExclamation)
            cmbUso.Focus()
            Exit Sub
        End If

        If Trim(txtDataScadenza.Text) = String.Empty Then
            MsgBox("Attenzione, la 'Data Scadenza' non è presente ", vbExclamation)
            txtDataScadenza.Focus()
            Exit Sub
        End If

        ' Each sqlSetField call passes a column name, a value and the type it is given as, and the
        ' same set serves both the insert and the update.
        sql.MySqlConnection = connDB
        sql.sqlTable = "Strumenti"

        sql.sqlSetField("ordine", txtOrdineRaccoglitore.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("matricola", txtMatricola.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("strumento", txtStrumento.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("grandezza", txtGrandezza.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("frequenza_taratura", txtFrequenzaTaratura.Text, clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("tarato_da", txtTaratoDa.Text, clsSqlDB.sqlTipoDati.Testo)

        sql.sqlSetField("reparto", txtReparto.Text, clsSqlDB.sqlTipoDati.Testo)
        ' The combo indexes are passed as booleans. cmbUso is checked above, but cmbSoggTaratura
        ' is not, so its index is -1 when nothing is selected.
        sql.sqlSetField("in_uso", cmbUso.SelectedIndex, clsSqlDB.sqlTipoDati.Booleano)
        sql.sqlSetField("sogg_taratura", cmbSoggTaratura.SelectedIndex, clsSqlDB.sqlTipoDati.Booleano)
        sql.sqlSetField("data_scadenza", txtDataScadenza.Text, clsSqlDB.sqlTipoDati.DataOra)
        sql.sqlSetField("tarato_con", txtTaraturaMatricola.Text, clsSqlDB.sqlTipoDati.Testo)
        sql.sqlSetField("note", txtNote.Text, clsSqlDB.sqlTipoDati.Testo)
        ' On both insert and update the row is stamped with the logged-in user and Flag "A".
        sql.sqlSetField("id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)
        sql.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)

        ' In Visual Basic an empty string equals Nothing, so a cleared ID box leads to an insert.
        If txtId_sys.Text = Nothing Then
            '-- inserisci
            sql.sqlInsert()
        Else
            '-- aggiorna
            sql.sqlSetWhere("Id_sys", txtId_sys.Text, clsSqlDB.sqlTipoDati.Numerico)
            sql.sqlUpdate()
        End If

        If sql.sqlErrorNumber <> 0 Then
            MsgBox(sql.sqlErrorDescription, vbCritical)
        Else
            ' After a first save txtId_sys holds the new ID, so a second click on save takes the
            ' update branch for the same row.
            txtId_sys.Text = sql.sqlID
            If MsgBox("Salvataggio effettuato con successo." & vbCrLf &
                      vbCrLf &
                      "Vuoi rimanere su questa registrazione?", vbQuestion + vbYesNo) = vbNo Then
                ' Answering No clears the ID as well, so the next save inserts a new record.
                PulisciForm()
            End If
            sql = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Loads the row whose key is in txtId_sys into the controls. Val turns the text into a number,
    ''' so "12abc" becomes 12 and non-numeric text becomes 0.
    ''' </summary>
    Public Sub Compila()
        Dim Cmd As New MySqlCommand
        ' Any runtime error jumps to errorHandler, which releases the reader and command and then
        ' shows the message.
        On Error GoTo errorHandler
        Dim dr As MySqlDataReader

        Cmd.Connection = connDB
        Cmd.CommandText = "SELECT * FROM strumenti " & _
                          " WHERE Id_sys='" & Val(txtId_sys.Text) & "'"

        dr = Cmd.ExecuteReader()

        ' Only the first row is used. If no row matches, the controls keep their current values.
        If dr.Read() Then
            ' PulisciForm also empties txtId_sys, so the ID is written back from the row on the
            ' next line.
            PulisciForm()

            txtId_sys.Text = dr("Id_sys").ToString
            txtOrdineRaccoglitore.Text = dr("ordine").ToString
            txtMatricola.Text = dr("matricola").ToString
            txtStrumento.Text = dr("strumento").ToString
            txtGrandezza.Text = dr("grandezza").ToString
            txtFrequenzaTaratura.Text = dr("frequenza_taratura").ToString
            txtTaratoDa.Text = dr("tarato_da").ToString
            ' The stored text is converted implicitly to an index, so the column must hold the 0/1
            ' value that Salva wrote from SelectedIndex.
            cmbUso.SelectedIndex = dr("in_uso").ToString
            txtReparto.Text = dr("reparto").ToString
            txtDataScadenza.Text = FormatDateTime(dr("data_scadenza").ToString, DateFormat.ShortDate)
            ' cmbScaduto is derived rather than stored: an expiry date before today selects index
            ' 1, while today or later selects index 0.
            If CDate(dr("data_scadenza").ToString()) < Today Then
                cmbScaduto.SelectedIndex = 1
            Else
                cmbScaduto.SelectedIndex = 0
            End If
            txtTaraturaMatricola.Text = dr("tarato_con").ToString
            cmbSoggTaratura.SelectedIndex = dr("sogg_taratura").ToString
            txtNote.Text = dr("note").ToString
        End If

        txtOrdineRaccoglitore.Focus()
        dr.Close()
        Cmd.Dispose()
        Exit Sub

errorHandler:
        ' dr is Nothing if the error happened before ExecuteReader returned, so it is checked
        ' before Close.
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        Cmd.Dispose()
        MsgBox(Err.Description, vbExclamation)
    End Sub

    Private Sub btnNuovo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNuovo.ItemClick

        ' Answering No leaves the form and its current record untouched.
        If MsgBox("Attenzione, vuoi ripulire il form per una nuova registrazione?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        Me.Text = "Anagrafica Strumenti"

        PulisciForm()

    End Sub
    ''' <summary>
    ''' Setting SelectedIndex to -1 clears a combo's selection. Emptying txtId_sys makes the next
    ''' save an insert.
    ''' </summary>
    Private Sub PulisciForm()
        txtId_sys.Text = String.Empty
        txtOrdineRaccoglitore.Text = String.Empty
        txtMatricola.Text = String.Empty
        txtStrumento.Text = String.Empty
        txtGrandezza.Text = String.Empty
        txtFrequenzaTaratura.Text = String.Empty
        txtTaratoDa.Text = String.Empty
        cmbUso.SelectedIndex = -1
        cmbScaduto.SelectedIndex = -1
        txtReparto.Text = String.Empty
        txtDataScadenza.Text = String.Empty
        cmbSoggTaratura.SelectedIndex = -1
        txtTaraturaMatricola.Text = String.Empty
        txtNote.Text = String.Empty
    End Sub

    Private Sub btnElimina_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnElimina.ItemClick
        ' The connection, table, key column, current ID and True are handed to recordDeactivate,
        ' and the form is cleared only when it returns True.
        If recordDeactivate(connDB, "strumenti", "id_sys", txtId_sys.Text, True) = True Then
            PulisciForm()
        End If
    End Sub

    Private Sub btnImporta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImporta.ItemClick

        Dim oFd As OpenFileDialog
        oFd = New OpenFileDialog

        Dim Filename As String = String.Empty
        Dim riga As Integer = 0

        Dim sql As New clsSqlDB

        oFd.ShowDialog()
        Filename = oFd.FileName

        ' Cancelling the dialog leaves FileName empty, so nothing is read.
        If Filename = String.Empty Then Exit Sub

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(Filename)
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(";")
            Dim currentRow As String()

            While Not MyReader.EndOfData
                Try
                    ' riga counts every line read, including the first, so the line numbers in the
                    ' messages match the file.
                    riga += 1

                    currentRow = MyReader.ReadFields()

                    ' The first line is treated as a header and is not imported.
                    If riga > 1 Then

                        ' Each data line gets a new clsSqlDB instance, so values set for the
                        ' previous line are not carried into the next insert.
                        sql = New clsSqlDB
                        sql.MySqlConnection = connDB
                        sql.sqlTable = "Strumenti"

                        sql.sqlSetField("ordine", currentRow(0).ToString, clsSqlDB.sqlTipoDati.Testo)
                        sql.sqlSetField("matricola", currentRow(1).ToString, clsSqlDB.sqlTipoDati.Testo)
                        sql.sqlSetField("strumento", currentRow(2).ToString, clsSqlDB.sqlTipoDati.Testo)
                        sql.sqlSetField("grandezza", currentRow(3).ToString, clsSqlDB.sqlTipoDati.Testo)
                        sql.sqlSetField("frequenza_taratura", currentRow(4).ToString, clsSqlDB.sqlTipoDati.Numerico)
                        sql.sqlSetField("tarato_da", currentRow(5).ToString, clsSqlDB.sqlTipoDati.Testo)

                        sql.sqlSetField("reparto", currentRow(6).ToString, clsSqlDB.sqlTipoDati.Testo)
                        ' Only "x" or "X" means true; any other text, including empty, stores
                        ' false. Fields 8, 11 and 12 are not read.
                        If currentRow(7).ToString.ToUpper = "X" Then
                            sql.sqlSetField("in_uso", True, clsSqlDB.sqlTipoDati.Booleano)
                        Else
                            sql.sqlSetField("in_uso", False, clsSqlDB.sqlTipoDati.Booleano)
                        End If
                        If currentRow(9).ToString.ToUpper = "X" Then
                            sql.sqlSetField("sogg_taratura", True, clsSqlDB.sqlTipoDati.Booleano)
                        Else
                            sql.sqlSetField("sogg_taratura", False, clsSqlDB.sqlTipoDati.Booleano)
                        End If
                        sql.sqlSetField("data_scadenza", currentRow(10).ToString, clsSqlDB.sqlTipoDati.DataOra)
                        ' Index 14 is the highest one read, so a line needs at least 15 fields. A
                        ' shorter line throws IndexOutOfRangeException before sqlInsert and is
                        ' skipped.
                        sql.sqlSetField("tarato_con", currentRow(13).ToString, clsSqlDB.sqlTipoDati.Testo)
                        sql.sqlSetField("note", currentRow(14).ToString, clsSqlDB.sqlTipoDati.Testo)

                        sql.sqlSetField("id_usr", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)
                        sql.sqlSetField("Flag", "A", clsSqlDB.sqlTipoDati.Testo)

                        sql.sqlInsert()
                        ' A failed insert is reported with its line number, and the loop goes on
                        ' to the next line.
                        If sql.sqlErrorNumber <> 0 Then
                            MsgBox("Line " & riga & ": " & sql.sqlErrorDescription, vbCritical)
                        End If

                    End If

                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' The parser has already moved past the malformed line, so reading continues
                    ' with the line after it.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                Catch ex As IndexOutOfRangeException
                    MsgBox("Line " & riga & " has too few fields and will be skipped.")
                End Try
            End While
        End Using

    End Sub

End Class
