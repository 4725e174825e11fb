' Provides the data-access layer for a MySQL database behind a WinForms application. It holds the
' shared connection, the connection settings, the logged-in user's state, the module key
' constants, and many helpers that look up, number, update, soft-delete or delete rows. dbConnOpen
' must run first: it builds m_ConnectionString from the MSQL_ fields and opens connDB. Most
' helpers then open their own short-lived connection from m_ConnectionString, run one or two
' commands and dispose it. getSoftwareOpzioni, the reads in CambiaStatoNormativa and
' ControllaUltimaNormativa, getProgressivoByID, getProgressivoByTipo and the three-argument
' setProgressivo run on connDB instead, so they need it open and free of other readers. Numbering
' helpers derive the next number from the highest stored value plus one, and error handling
' differs per helper: On Error Resume Next, Try/Catch with a message box, or none.
Imports MySql.Data.MySqlClient
Imports DevExpress

Module mdlDatabase

    ''' <summary>
    ''' Shared main connection. dbConnOpen replaces it with a new instance and opens it, and
    ''' dbConnClose closes it. Any helper that sets a command's Connection to connDB fails while it
    ''' is closed, and MySQL allows only one open reader on it at a time.
    ''' </summary>
    Public connDB As New MySqlConnection
    Public connDBBackup As New MySqlConnection
    Public m_ConnectionString As String = ""
    Public m_ConnectionStringBackup As String = ""

    ''' <summary>
    ''' Server, user, password and database that dbConnOpen puts into the connection string. They
    ''' must be filled before the first dbConnOpen call, and a retry after frmSQLServer rebuilds the
    ''' string from whatever values they hold at that moment.
    ''' </summary>
    Public MSQL_Server As String = ""
    Public MSQL_User As String = ""
    Public MSQL_Password As String = ""
    Public MSQL_Database As String = ""

    'Dati del partnumber nuovo in offerta
    Structure strPartnumberNew
        ''' <summary>
        ''' Filled by getPartnumberNew from the first matching offer row. nPrezzo is a String, so
        ''' both the price read from the database and the 0 set on a miss are stored as text, e.g.
        ''' "0".
        ''' </summary>
        Dim sOfferta As String
        Dim sCodicePN As String
        Dim sDescrizionePN As String
        Dim nPrezzo As String
    End Structure

    ''' <summary>
    ''' Current user's id. GetAutorizzazioneUtente matches it against utenti_moduli.id_usr, and
    ''' CambiaStatoNormativa writes it as id_col on the lavorazioni row it completes.
    ''' </summary>
    Public m_Login_Id As Long
    ''' <summary>
    ''' GetAutorizzazioneUtente calls ToUpper on this value and compares it with ADMIN, so it must
    ''' hold a string, not Nothing, before any permission check runs.
    ''' </summary>
    Public m_Login_User As String
    Public m_Login_PW As String
    Public m_Login_Name As String
    Public m_Login_Type As String
    Public m_Login_Entry As String
    Public m_Login_Contabilita As Boolean
    Public m_Login_Controllo_Qualita As Boolean


    ''' <summary>
    ''' Module keys are plain short strings. If they are passed as strKeyModulo,
    ''' GetAutorizzazioneUtente compares the exact text with utenti_moduli.modulo, so changing a
    ''' value would break permissions already stored under the old text.
    ''' </summary>
    Public Const C_DELETE As String = "D00"

    'TABELLE SEZINE ADMIN
    Public Const C_TAB_UTENTI As String = "M01"
    Public Const C_TAB_COLLAUDATORI As String = "M02"
    Public Const C_TAB_COMUNI As String = "M03"
    Public Const C_TAB_IVA As String = "M04"
    Public Const C_TAB_PAGAMENTI As String = "M05"
    Public Const C_TAB_CAUSALISPEDIZIONE As String = "M06"
    Public Const C_TAB_CONDIZIONIOFFERTA As String = "M07"
    Public Const C_TAB_CLIENTIPRINCIPALI As String = "M08"
    Public Const C_TAB_DICITUREOFFERTE As String = "M09"
    Public Const C_TAB_DICITUREFATTURE As String = "M10"
    Public Const C_TAB_PROGRAMMI As String = "M11"
    Public Const C_TAB_TIPORESO As String = "M12"
    Public Const C_TAB_TIPOPARTI As String = "M13"
    Public Const C_TAB_UNITAMISURA As String = "M14"
    Public Const C_TAB_CAUSALIRITARDILAVORAZIONI As String = "M15"
    Public Const C_TAB_VETTORI As String = "M16"
    Public Const C_TAB_CATEGORIAPARTNUMBER As String = "M17"
    Public Const C_TAB_CATEGORIAMATERIALI As String = "M18"
    Public Const C_TAB_CAUSALICARICOMAGAZZINO As String = "M19"
    Public Const C_TAB_CAUSALISCARICOMAGAZZINO As String = "M20"
    Public Const C_TAB_DEPOSITIMAGAZZINO As String = "M21"
    Public Const C_TAB_REPARTILAVORAZIONE As String = "M22"

    'TABELLE SEZIONE CLIENTI
    Public Const C_CLI_ANAGRAFICACLIENTI As String = "M24"
    Public Const C_CLI_OFFERTECLIENTI As String = "M25"
    Public Const C_CLI_ORDINICLIENTI As String = "M26"
    Public Const C_CLI_ACCETTAZIONI As String = "M27"
    Public Const C_CLI_LAVORAZIONI As String = "M28"
    Public Const C_CLI_TESTREPORT As String = "M29"
    Public Const C_CLI_LAVORAZIONIDIVISE As String = "M30"
    Public Const C_CLI_SPEDIZIONI As String = "M31"
    Public Const C_CLI_SPEDIZIONICCO As String = "M32"
    Public Const C_CLI_DDTDAFATTURARE As String = "M33"
    Public Const C_CLI_FATTURE As String = "M34"
    Public Const C_CLI_NOTECREDITO As String = "M35"
    Public Const C_CLI_NOTEDEBITO As String = "M36"
    Public Const C_CLI_SCADENZIARIO As String = "M37"

    'TABELLE SEZIONE FORNITORI
    Public Const C_FOR_ANAGRAFICAFORNITORI As String = "M38"
    Public Const C_FOR_ORDINI As String = "M39"
    Public Const C_FOR_SPEDIZIONECONTOTERZI As String = "M40"
    Public Const C_FOR_RICEZIONECONTOTERZI As String = "M41"

    'TABELLE SEZIONE MAGAZZINO
    Public Const C_MAG_TABELLAVERNICI As String = "M42"
    Public Const C_MAG_GRUPPINORMATIVE As String = "M43"
    Public Const C_MAG_NORMATIVE As String = "M44"
    Public Const C_MAG_CATEGORIEPARTNUMBER As String = "M45"
    Public Const C_MAG_PARTNUMBER As String = "M46"
    Public Const C_MAG_MATERIALI As String = "M47"
    Public Const C_MAG_CARICO As String = "M48"
    Public Const C_MAG_SCARICO As String = "M49"
    Public Const C_MAG_ALLINEAMENTO As String = "M50"
    Public Const C_MAG_MOVIMENTI As String = "M51"
    Public Const C_MAG_INVENTARIO As String = "M52"
    Public Const C_MAG_STRUMENTI As String = "M53"


    'TABELLE DI STAMPE
    Public Const C_STATISTICHE_ACCETTAZIONI As String = "M54"
    Public Const C_STATISTICHE_VERNICE As String = "M55"
    Public Const C_STATISTICHE_LAVORAZIONI As String = "M56"
    Public Const C_STATISTICHE_LAVORAZIONIGROUP As String = "M57"
    Public Const C_STATISTICHE_LAVORAZIONIESTERNE As String = "M58"
    Public Const C_STATISTICHE_SPEDIZIONI As String = "M59"
    Public Const C_STATISTICHE_FATTURAZIONE As String = "M60"
    Public Const C_STATISTICHE_DELTA As String = "M61"
    Public Const C_STATISTICHE_LEADTIME As String = "M62"
    Public Const C_STATISTICHE_RITARDIBELRALIO As String = "M63"
    Public Const C_STATISTICHE_RITARDIACCETTAZIONI As String = "M64"
    Public Const C_STATISTICHE_DUROMETRO As String = "M65"
    Public Const C_STATISTICHE_NONCONFORMITA As String = "M66"
    Public Const C_STATISTICHE_OFFERTE As String = "M67"
    Public Const C_STATISTICHE_PARTNUMBER As String = "M68"


    'TABELLE DI OPZIONI
    Public Const C_OPZ_AUTORIZZAZIONIUTENTI As String = "M69"
    Public Const C_OPZ_GESTIONESTAMPE As String = "M70"
    Public Const C_OPZ_AGGIORNAMENTO As String = "M71"
    Public Const C_OPZ_IMPOSTAZIONISERVER As String = "M72"

    Public Const C_FATTURA_ELETTRONICA As String = "M73"

    ''' <summary>
    ''' Opens connDB with the MSQL_ settings and returns True when the open succeeds. On failure it
    ''' shows the error and then frmSQLServer modally. If that dialog returns OK, the function calls
    ''' itself again, so the user can keep retrying until the open works or they cancel, and each
    ''' retry adds one level of recursion. The wait cursor is set at the start and restored on every
    ''' path before returning.
    ''' </summary>
    Function dbConnOpen(Optional ByVal viewScelta As Boolean = True) As Boolean

        Dim strFileIni As String = String.Empty
        Dim dlgRisposta As DialogResult = Windows.Forms.DialogResult.Cancel
        Dim bolReturn As Boolean = False

        'Gestione dell'errore
        On Error Resume Next

        'Imposto la risorsa di attesa
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'Istanzio l'oggetto connessione al database
        connDB = New MySqlConnection
        m_ConnectionString = "Data Source=" & MSQL_Server & ";Initial Catalog=" & MSQL_Database & ";Persist Security Info=True;User ID=" & MSQL_User & ";Password=" & MSQL_Password & ";"
        ' m_ConnectionString is reused by every helper in this module that opens its own
        ' connection. It must be set here before any of them run.
        ' User variables (set @row_num) are allowed: the lists of a standard's controls count rows with them.
        m_ConnectionString = "server=" & MSQL_Server & ";user id=" & MSQL_User & ";password=" & MSQL_Password & ";database=" & MSQL_Database & ";Allow User Variables=True"
        connDB.ConnectionString = m_ConnectionString
        ' Under On Error Resume Next a failed Open does not throw. It only sets Err.Number, which
        ' the check below reads to choose between success and the retry dialog.
        connDB.Open()

        'Verifica errore
        If Err.Number <> 0 Then

            'Forzo il valore della connessione a False
            bolReturn = False

            'visualizzo il messaggio di errore e del server
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            ' The open has already failed here, so the message box shows the driver's error first.
            ' The dialog result then decides whether a retry happens.
            dlgRisposta = frmSQLServer.ShowDialog()
            ' Disposing the default form instance makes the next reference to frmSQLServer create
            ' a fresh form, so a later failure shows the dialog again from a clean state.
            frmSQLServer.Dispose()
            If dlgRisposta = Windows.Forms.DialogResult.OK Then
                ' The nested call runs its own On Error Resume Next, which clears Err. Its check
                ' therefore sees only the outcome of its own open, and its result becomes this
                ' call's result.
                bolReturn = dbConnOpen()
            Else
                bolReturn = False
            End If

        Else

            'Imposto il valore restituito
            bolReturn = True
        End If

        'Ripristino la risorsa
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Closes only connDB. Helpers that build their own connections from m_ConnectionString still
    ''' work afterwards, while those that use connDB fail until dbConnOpen runs again.
    ''' </summary>
    Sub dbConnClose()

        'Chiudo la connessione al database principale
        connDB.Close()

    End Sub

    ''' <summary>
    ''' Brings an existing schema up to the columns and tables the rest of the code reads. Each
    ''' ALTER, CREATE and UPDATE goes through ExecuteQuery with bolError False, so a statement that
    ''' fails, for example because the column already exists, returns False silently and the next
    ''' one still runs. The whole list can therefore be replayed on a database that already has some
    ''' or all of the changes. Order matters only where a later statement depends on an earlier one:
    ''' the UPDATEs that default NULLs come after the ALTERs that add those columns.
    ''' </summary>
    Public Sub UpdateDatabase()
        'Verifica eventuale aggiornamento database
        Dim strTmp As String = String.Empty

        ExecuteQuery(" ALTER TABLE fatture  ADD valuta VARCHAR(10) NULL ", False)
        ' FLOAT(8,5) allows 8 digits in total, 5 of them after the point, so the largest magnitude
        ' is 3 digits before it, e.g. 123.45678.
        ExecuteQuery(" ALTER TABLE fatture  ADD tasso_cambio FLOAT(8,5) default 0 ", False)
        ExecuteQuery("ALTER TABLE partnumber_clienti ADD data_listino DATE NULL", False)
        ExecuteQuery("ALTER TABLE utenti ADD eliminazione_doc int(10) default 0", False)
        ' split_payment becomes part of invoice numbering: getProgressivoTabellaSplitPayment
        ' filters on split_payment equal to a number.
        ExecuteQuery("ALTER TABLE fatture ADD split_payment int(10) default 0", False)
        ' A NULL split_payment never equals 0 in SQL, so such rows would fall outside every
        ' split_payment sequence. This UPDATE turns them into 0 so they count in the ordinary one.
        ExecuteQuery("UPDATE fatture SET split_payment = 0 WHERE split_payment IS NULL", False)
        ExecuteQuery("ALTER TABLE accettazioni ADD sigle_nor_acc VARCHAR(250)", False)
        ExecuteQuery("ALTER TABLE accettazioni ADD sigle_nor_acc_residue VARCHAR(250)", False)
        ExecuteQuery("ALTER TABLE utenti ADD controllo_qualita int(10) default 0", False)
        ExecuteQuery("ALTER TABLE accettazioni ADD benestare_qualita int(10) default 0", False)
        ExecuteQuery("ALTER TABLE Clienti ADD TipoFattura int(10) default 0", False)
        ' Creates tab_opzioni_invio_report with an auto-increment id_sys key. Once the table
        ' exists, the CREATE fails and is skipped silently like the ALTERs around it.
        ExecuteQuery("CREATE TABLE tab_opzioni_invio_report (id_sys INT(10) Not NULL AUTO_INCREMENT,tipologia_invio VARCHAR(10) NULL, smtp_server VARCHAR(150) NULL, smtp_port VARCHAR(10) NULL, smtp_user VARCHAR(150) NULL, smtp_password VARCHAR(150) NULL, email_invio VARCHAR(255) NULL, data_invio DATE NULL,status VARCHAR(5) NULL,PRIMARY KEY(id_sys))", False)
        ExecuteQuery("ALTER TABLE magazzino_provenienza ADD scadenza_base_new date", False)
        ExecuteQuery("ALTER TABLE magazzino_provenienza ADD scadenza_cat_new date", False)
        ExecuteQuery("ALTER TABLE magazzino_provenienza ADD scadenza_comp_new date", False)
        ExecuteQuery("ALTER TABLE magazzino_tipo ADD ConsumoMensile int(10) default 0", False)
        ' Runs after the ADD above. CHANGE COLUMN keeps the name ConsumoMensile but redefines it
        ' as a nullable float with default 0, and repeating it on a database that already has that
        ' definition re-applies the same type.
        ExecuteQuery("ALTER TABLE magazzino_tipo  CHANGE COLUMN ConsumoMensile ConsumoMensile float NULL default 0", False)
        ' Widens bolle_item.note to longtext. Running it again on an already widened column leaves
        ' the definition unchanged.
        ExecuteQuery("ALTER TABLE bolle_item  CHANGE COLUMN note note longtext", False)
        ExecuteQuery("ALTER TABLE magazzino_tipo  ADD LitriKit float  default 0", False)
        ExecuteQuery("ALTER TABLE magazzino_tipo ADD Tipo nvarchar(1)", False)
        ExecuteQuery("ALTER TABLE magazzino_tipo ADD LTMesi int(10) default 0", False)
        ExecuteQuery("ALTER TABLE magazzino_tipo ADD DataCreazione date", False)
        ExecuteQuery("ALTER TABLE magazzino_tipo ADD DataUltimaModifica date", False)
        ExecuteQuery("ALTER TABLE magazzino_tipo ADD PuntoRiordino int(10) default 0", False)
        ExecuteQuery("ALTER TABLE magazzino_tipo ADD LTMesi int(10) default 0", False)
        ExecuteQuery("ALTER TABLE Clienti ADD ordine_obbligatorio int(10) default 0", False)
        ExecuteQuery("ALTER TABLE Clienti ADD sede_sociale nvarchar(250)", False)
        ExecuteQuery("ALTER TABLE Clienti ADD luogo_destinazione nvarchar(250)", False)
        ExecuteQuery("ALTER TABLE fatture ADD Invio INT(11) default 0", False)
        ExecuteQuery("ALTER TABLE note_cd ADD Invio INT(11) default 0", False)
        ExecuteQuery("ALTER TABLE note_cd ADD Note nvarchar(500)", False)
        ExecuteQuery("ALTER TABLE fatture ADD Note nvarchar(500)", False)
        ExecuteQuery("ALTER TABLE note_cd  ALTER COLUMN sdi_data nvarchar(50) ", False)
        ExecuteQuery("ALTER TABLE fatture  ALTER COLUMN sdi_data nvarchar(50) ", False)
        ExecuteQuery("ALTER TABLE Clienti ADD RiferimentoAmministrazione nvarchar(100) ", False)
        ExecuteQuery("ALTER TABLE Clienti ADD CodiceNazione nvarchar(2) ", False)
        ExecuteQuery("ALTER TABLE Clienti ADD CodiceDestinatario nvarchar(7) ", False)
        ExecuteQuery("ALTER TABLE Clienti ADD Pec nvarchar(100) ", False)
        ExecuteQuery("ALTER TABLE fatture ADD Cig nvarchar(50) ", False)
        ExecuteQuery("ALTER TABLE fatture ADD Cup nvarchar(50) ", False)
        ExecuteQuery("ALTER TABLE fatture ADD sdi_uuid nvarchar(50) ", False)
        ExecuteQuery("ALTER TABLE fatture ADD sdi_data date", False)
        ExecuteQuery("ALTER TABLE fatture ADD sdi_stato nvarchar(50) ", False)
        ExecuteQuery("ALTER TABLE note_cd ADD Cig nvarchar(50) ", False)
        ExecuteQuery("ALTER TABLE note_cd ADD Cup nvarchar(50) ", False)
        ExecuteQuery("ALTER TABLE note_cd ADD sdi_uuid nvarchar(50) ", False)
        ExecuteQuery("ALTER TABLE note_cd ADD sdi_data date", False)
        ExecuteQuery("ALTER TABLE note_cd ADD sdi_stato nvarchar(50) ", False)
        ExecuteQuery("ALTER TABLE note_cd_item ADD descrizione nvarchar(250) ", False)
        ' Consumo_Materiale is char(1) with default 0. GetNormativaConsumoMateriale converts it to
        ' Boolean, so the stored text must be convertible: '0' gives False and '1' gives True.
        ExecuteQuery("ALTER TABLE Normative ADD Consumo_Materiale char(1) default 0", False)
        ExecuteQuery("ALTER TABLE Clienti ADD DisattivaSpedizione int(10) default 0", False)

        ' Clears a placeholder date in scadenza_base_new to NULL. The next two statements do the
        ' same for scadenza_cat_new and scadenza_comp_new, so empty expiries read as NULL rather
        ' than a real date.
        ExecuteQuery("UPDATE magazzino_provenienza SET scadenza_base_new = NULL WHERE scadenza_base_new='1900-01-01'", False)
        ExecuteQuery("UPDATE magazzino_provenienza SET scadenza_cat_new = NULL WHERE scadenza_cat_new='1900-01-01'", False)
        ExecuteQuery("UPDATE magazzino_provenienza SET scadenza_comp_new = NULL WHERE scadenza_comp_new='1900-01-01'", False)
        ExecuteQuery("UPDATE Clienti SET TipoFattura = 0 WHERE TipoFattura IS NULL", False)
        ' Readers such as GetNormativaConsumoMateriale convert these columns directly. DBNull
        ' cannot be converted to Boolean, so NULLs in TipoFattura, Consumo_Materiale and
        ' DisattivaSpedizione are set to 0 here.
        ExecuteQuery("UPDATE Normative SET Consumo_Materiale = 0 WHERE Consumo_Materiale IS NULL", False)
        ExecuteQuery("UPDATE Clienti SET DisattivaSpedizione = 0 WHERE DisattivaSpedizione IS NULL", False)
    End Sub

    ''' <summary>
    ''' Runs one non-query statement on a fresh connection built from m_ConnectionString. It returns
    ''' True only when both the open and the statement succeed. Any exception, including a failed
    ''' open, is caught; bolError decides whether the user sees its message, which is why
    ''' UpdateDatabase passes False. The connection and command are disposed after the Try block, so
    ''' both paths release them.
    ''' </summary>
    Public Function ExecuteQuery(ByVal strSQL As String, Optional ByVal bolError As Boolean = True) As Boolean
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand

        'Variabili locali
        Dim bolReturn As Boolean = False

        Try

            'Apertura connessione al database
            connSQL.ConnectionString = m_ConnectionString
            connSQL.Open()

            cmdSQL = New MySqlCommand
            cmdSQL.Connection = connSQL
            cmdSQL.CommandText = strSQL
            ' ExecuteNonQuery's affected-row count is discarded, so True means only that the
            ' statement ran without error, not that any row changed.
            cmdSQL.ExecuteNonQuery()
            bolReturn = True

        Catch ex As Exception

            If bolError = True Then
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End If

            bolReturn = False

        End Try

        'Dispose dell'oggetto connection e del command
        connSQL.Dispose()
        cmdSQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Returns the value of column sKeyField from the first tab_opzioni row in id_sys order, or an
    ''' empty string when the table is empty or any step fails. The command runs on the shared
    ''' connDB, so dbConnOpen must have opened it. sKeyField is placed in the SQL as a column name
    ''' and must name an existing column of tab_opzioni.
    ''' </summary>
    Function getSoftwareOpzioni(ByVal sKeyField As String) As String

        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strReturn As String = String.Empty

        'Gestione dell'errore
        On Error Resume Next

        'Apertura connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparazione query
        cmdSQL.Connection = connDB
        cmdSQL.CommandText = "SELECT " & sKeyField & " FROM tab_opzioni ORDER BY id_sys"
        ' If connDB is closed or already has an open reader, ExecuteReader fails. On Error Resume
        ' Next skips that, and the empty default is returned.
        readSQL = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.Read = True Then
            ' A DBNull value cannot be assigned to a String. That error is skipped as well, so a
            ' NULL option also comes back as an empty string.
            strReturn = readSQL(sKeyField)
        End If

        'Chiudo i recordSet rimasti aperti
        cmdSQL.Dispose()
        readSQL.Close()

        'Chiusura connessione al database
        connSQL.Dispose()

        'Restituisco il valore
        Return strReturn

    End Function

    ''' <summary>
    ''' Reserves the next counter for sTipo in progressivi on the caller's open connection. It
    ''' returns sTipo followed by the number padded to five digits. It reads MAX(progressivo) for
    ''' the type, adds 1, then writes the new value back with an UPDATE. Example: sTipo "X" with a
    ''' stored 41 gives nProg 42 and returns "X00042". The UPDATE only changes an existing row for
    ''' the type, so the type needs a row in progressivi for its counter to advance between calls.
    ''' </summary>
    Function setProgressivo(ByRef sConn As MySqlConnection, ByVal sTipo As String) As String

        'Gestione errore
        Dim strReturn As String
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim bolIns As Boolean = False
        Dim nProg As Long = 0

        'Gestione errore
        On Error Resume Next

        'Preparazione Command
        cmdMySQL.Connection = sConn
        cmdMySQL.CommandText = "SELECT max(progressivo) AS PROG FROM progressivi WHERE tipo=@tipo"
        cmdMySQL.Parameters.AddWithValue("@tipo", sTipo)
        ' sConn is used as given and never opened here, so the caller must pass an open connection
        ' with no other reader active on it.
        readMySQL = cmdMySQL.ExecuteReader

        'Se il record esiste
        If readMySQL.Read = True Then
            ' Val accepts the maximum whether the server returns it as a number or as text. Format
            ' with "00000" pads to five digits, e.g. 7 becomes "00007".
            nProg = Val(readMySQL("PROG")) + 1
            strReturn = sTipo & Format(nProg, "00000")

        Else
            nProg = 1
            strReturn = sTipo & Format(1, "00000")
        End If

        'Dispose dell'oggetto
        readMySQL.Close()

        cmdMySQL = New MySqlCommand
        cmdMySQL.Connection = sConn
        ' The new value goes in as a quoted literal, while the type is passed as a parameter.
        cmdMySQL.CommandText = "UPDATE progressivi " & _
                               " SET progressivo='" & nProg & "'" & _
                               " WHERE tipo=@tipo"
        cmdMySQL.Parameters.AddWithValue("@tipo", sTipo)
        cmdMySQL.ExecuteNonQuery()

        readMySQL.Close()
        cmdMySQL.Dispose()
        cmdMySQL = Nothing

        'Restituisco il valore
        Return strReturn

    End Function

    ''' <summary>
    ''' Gives the next document number for year nAnno in table sTable. It reads the active rows of
    ''' that year ordered by sField descending and returns the first value plus 1, or 1 when the
    ''' year has no active rows. Example: numbers 1, 2 and 7 in the year give 8, so the result
    ''' follows the highest number, not the row count. sTable and sField are placed in the SQL as
    ''' names, and sField must be numeric for the descending order to put the highest number first.
    ''' </summary>
    Function getProgressivoTabella(ByVal nAnno As Integer, ByVal sTable As String, ByVal sField As String) As Long

        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strTmp As String
        Dim nReturn As Long = 0

        'Gestione dell'errore
        On Error Resume Next

        'Apertura connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparazione query
        cmdSQL.Connection = connSQL
        ' flag='A' leaves out rows soft-deleted by recordDeactivate or RsDisattivaRecord, so their
        ' numbers no longer count as taken. nAnno is an Integer, so only digits go into the quoted
        ' year.
        cmdSQL.CommandText = "SELECT * FROM " & sTable & " WHERE flag='A' AND anno='" & nAnno & "' " & _
                              "ORDER BY " & sField & " DESC"
        readSQL = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.Read = True Then

            'Recupero il numero
            strTmp = readSQL(sField)
            ' Val reads the leading number of the stored value, so a number stored as text such as
            ' "12" also gives 13.
            nReturn = Val(strTmp) + 1

        Else
            nReturn = 1
        End If

        'Chiudo i recordSet rimasti aperti
        readSQL.Close()

        'Chiusura connessione al database
        cmdSQL.Dispose()

        'Chiudo la connessione
        connSQL.Dispose()

        'Restituisco il valore
        Return nReturn

    End Function

    ''' <summary>
    ''' Numbers like getProgressivoTabella but only among rows whose split_payment equals
    ''' Val(sSplit), so each split_payment value keeps its own sequence within the year. Example:
    ''' with rows 1 and 2 for split_payment 0 and row 1 for split_payment 1, sSplit "1" gives 2 and
    ''' sSplit "0" gives 3.
    ''' </summary>
    Function getProgressivoTabellaSplitPayment(ByVal nAnno As Integer, ByVal sTable As String, ByVal sSplit As String, ByVal sField As String) As Long

        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strTmp As String
        Dim nReturn As Long = 0

        'Gestione dell'errore
        On Error Resume Next

        'Apertura connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparazione query
        cmdSQL.Connection = connSQL
        ' Val(sSplit) is inserted unquoted, so only its numeric value reaches the SQL, and a
        ' non-numeric sSplit becomes 0.
        cmdSQL.CommandText = "SELECT * FROM " & sTable & " WHERE flag='A' AND anno='" & nAnno & "' AND split_payment=" & Val(sSplit) & _
                              " ORDER BY " & sField & " DESC"
        readSQL = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.Read = True Then

            'Recupero il numero
            strTmp = readSQL(sField)
            nReturn = Val(strTmp) + 1

        Else
            nReturn = 1
        End If

        'Chiudo i recordSet rimasti aperti
        readSQL.Close()

        'Chiusura connessione al database
        cmdSQL.Dispose()

        'Chiudo la connessione
        connSQL.Dispose()

        'Restituisco il valore
        Return nReturn

    End Function

    ''' <summary>
    ''' Gives the next numero in note_cd for year nAnno and the given tipo among active rows, or 1
    ''' when there are none. Because tipo is part of the filter, each tipo value has its own
    ''' sequence within the year, e.g. two tipo values can both reach numero 5 independently.
    ''' </summary>
    Function getProgressivoNotaCredito(ByVal nAnno As Integer, ByVal sTipo As String) As Long

        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strTmp As String
        Dim nReturn As Long = 0

        'Gestione dell'errore
        On Error Resume Next

        'Apertura connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparazione query
        cmdSQL.Connection = connSQL
        ' nAnno is an Integer, so concatenation adds only digits. tipo is bound as the @tipo
        ' parameter.
        cmdSQL.CommandText = "SELECT * FROM note_cd WHERE flag='A' AND anno='" & nAnno & "' AND tipo=@tipo" & _
                            " ORDER BY numero DESC"
        cmdSQL.Parameters.AddWithValue("@tipo", sTipo)
        readSQL = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.Read = True Then

            'Recupero il numero
            strTmp = readSQL("numero")
            nReturn = Val(strTmp) + 1

        Else
            nReturn = 1
        End If

        'Chiudo i recordSet rimasti aperti
        readSQL.Close()

        'Chiusura connessione al database
        cmdSQL.Dispose()

        'Chiudo la connessione
        connSQL.Dispose()

        'Restituisco il valore
        Return nReturn

    End Function

    ''' <summary>
    ''' Physically deletes the rows of sTable whose sField equals sFieldValue on the caller's
    ''' connection, and returns True once the DELETE has run. With bolMessage True it first refuses
    ''' an empty value, then asks two Yes/No confirmations, either of which cancels with False, and
    ''' reports success afterwards. With bolMessage False there are no prompts, and an empty or
    ''' Nothing value is not refused but sent as the parameter. An exception's message is shown
    ''' whatever bolMessage is.
    ''' </summary>
    Function recordDelete(ByVal sConn As MySqlConnection, ByVal sTable As String, _
                           ByVal sField As String, ByVal sFieldValue As String, _
                           Optional ByVal bolMessage As Boolean = True) As Boolean

        'Gestione dell'errore
        Dim cmdMySQL As New MySqlCommand

        'Verifico il numero di parametri passati
        If sFieldValue = Nothing And bolMessage = True Then

            'Campo selezionato errato
            MsgBox("Attenzione, selezionare un record per l'eliminazione.", MsgBoxStyle.Information)
            ' A string compared with Nothing in VB is also equal when it is "", so both Nothing
            ' and an empty selection land here.
            recordDelete = False

        Else

            'Attenzione se me lo chiede
            If bolMessage = True Then
                ' The first confirmation shows the value being matched so the user can check which
                ' record is targeted. The second warns that the data cannot be restored.
                If MsgBox("Attenzione, eliminare il record selezionato con il codice=" & sFieldValue & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    recordDelete = False
                    Exit Function
                End If

                If MsgBox("Attenzione, eliminando questa registrazione non sarà possibile ripristinare i dati. Vuoi procedere con l'eliminazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    recordDelete = False
                    Exit Function
                End If
            End If

            'Preparo il command
            cmdMySQL.Connection = sConn
            ' Table and column can only be concatenated, because parameters carry values, not
            ' names. Only the compared value travels as @valore.
            cmdMySQL.CommandText = "DELETE FROM " & sTable & " WHERE " & sField & "=@valore"
            cmdMySQL.Parameters.AddWithValue("@valore", sFieldValue)

            'Se la connessione ha ottenuto un recordSet
            Try

                'Eseguo la delete 
                cmdMySQL.ExecuteNonQuery()
                If bolMessage = True Then
                    MsgBox("Record, eliminato con successo.", MsgBoxStyle.Information)
                End If

            Catch ex As Exception

                'gestione dell'errore
                MsgBox(Err.Description)
                recordDelete = False
                Exit Function
            End Try

            'dispose
            cmdMySQL.Dispose()
            cmdMySQL = Nothing

            'recupero il valore SQL
            recordDelete = True

        End If

    End Function

    ''' <summary>
    ''' Soft-delete counterpart of recordDelete, with the same checks, prompts, caller-supplied
    ''' connection and error handling. Instead of removing rows it sets flag to 'D', so numbering
    ''' and lookup helpers that filter on flag='A' stop seeing the row.
    ''' </summary>
    Function recordDeactivate(ByVal sConn As MySqlConnection, ByVal sTable As String, _
                           ByVal sField As String, ByVal sFieldValue As String, _
                           Optional ByVal bolMessage As Boolean = True) As Boolean

        'Gestione dell'errore
        Dim cmdMySQL As New MySqlCommand

        'Verifico il numero di parametri passati
        If sFieldValue = Nothing And bolMessage = True Then

            'Campo selezionato errato
            MsgBox("Attenzione, selezionare un record per l'eliminazione.", MsgBoxStyle.Information)
            recordDeactivate = False

        Else

            'Attenzione se me lo chiede
            If bolMessage = True Then
                If MsgBox("Attenzione, eliminare il record selezionato con il codice=" & sFieldValue & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    recordDeactivate = False
                    Exit Function
                End If

                If MsgBox("Attenzione, eliminando questa registrazione non sarà possibile ripristinare i dati. Vuoi porocedere con l'eliminazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    recordDeactivate = False
                    Exit Function
                End If
            End If

            'Preparo il command
            cmdMySQL.Connection = sConn
            ' Only flag changes and the rest of the row is kept. Lookups that do not filter on
            ' flag, such as getRecord, still find it.
            cmdMySQL.CommandText = "UPDATE " & sTable & " SET flag='D' WHERE " & sField & "=@valore"
            cmdMySQL.Parameters.AddWithValue("@valore", sFieldValue)

            'Se la connessione ha ottenuto un recordSet
            Try

                'Eseguo la delete 
                cmdMySQL.ExecuteNonQuery()
                If bolMessage = True Then
                    MsgBox("Record, eliminato con successo.", MsgBoxStyle.Information)
                End If

            Catch ex As Exception

                'gestione dell'errore
                MsgBox(Err.Description)
                recordDeactivate = False
                Exit Function
            End Try

            'dispose
            cmdMySQL.Dispose()
            cmdMySQL = Nothing

            'recupero il valore SQL
            recordDeactivate = True

        End If

    End Function

    ''' <summary>
    ''' Same prompts and DELETE as recordDelete, but it opens its own connection from
    ''' m_ConnectionString instead of taking one. It closes and disposes that connection on both the
    ''' success and the error path.
    ''' </summary>
    Function recordDeleteTemp(ByVal sTable As String, _
                            ByVal sField As String, ByVal sFieldValue As String, _
                            Optional ByVal bolMessage As Boolean = True) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand

        'Verifico il numero di parametri passati
        If sFieldValue = Nothing And bolMessage = True Then

            'Campo selezionato errato
            MsgBox("Attenzione, selezionare un record per l'eliminazione.", MsgBoxStyle.Information)
            recordDeleteTemp = False

        Else

            'Attenzione se me lo chiede
            If bolMessage = True Then
                If MsgBox("Attenzione, eliminare il record selezionato con il codice=" & sFieldValue & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    recordDeleteTemp = False
                    Exit Function
                End If

                If MsgBox("Attenzione, eliminando questa registrazione non sarà possibile ripristinare i dati. Vuoi porocedere con l'eliminazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    recordDeleteTemp = False
                    Exit Function
                End If
            End If

            'Preparo la connessione
            connSQL.ConnectionString = m_ConnectionString
            ' The open sits before the Try, so a failed connection throws to the caller rather
            ' than returning False.
            connSQL.Open()

            'Preparo il command
            cmdMySQL.Connection = connSQL
            cmdMySQL.CommandText = "DELETE FROM " & sTable & " WHERE " & sField & "=@valore"
            cmdMySQL.Parameters.AddWithValue("@valore", sFieldValue)

            'Se la connessione ha ottenuto un recordSet
            Try

                'Eseguo la delete 
                cmdMySQL.ExecuteNonQuery()
                If bolMessage = True Then
                    MsgBox("Record, eliminato con successo.", MsgBoxStyle.Information)
                End If

            Catch ex As Exception

                'gestione dell'errore
                MsgBox(Err.Description)
                connSQL.Close()
                connSQL.Dispose()
                cmdMySQL.Dispose()
                cmdMySQL = Nothing
                recordDeleteTemp = False
                Exit Function
            End Try

            'chiudo la connessione
            connSQL.Close()

            'dispose
            connSQL.Dispose()
            cmdMySQL.Dispose()
            cmdMySQL = Nothing

            'recupero il valore SQL
            recordDeleteTemp = True

        End If

    End Function

    ''' <summary>
    ''' Writes sFieldDataText into column sFieldDataField of the sTable rows whose sFieldSearch
    ''' equals sFieldSearchValue. It returns True when the reader reports at least one affected row.
    ''' Both values are bound as parameters, while the table and the two column names are
    ''' concatenated.
    ''' </summary>
    Function setRecord(ByVal sTable As String, _
                        ByVal sFieldSearch As String, ByVal sFieldSearchValue As String, _
                        ByVal sFieldDataField As String, ByRef sFieldDataText As String) As Boolean

        'Gestione errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand

        'Gestione dell'errore
        On Error Resume Next

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "UPDATE " & sTable & _
                             " SET " & sFieldDataField & "=@valore" & _
                             " WHERE " & sFieldSearch & "=@ricerca"
        cmdSQL.Parameters.AddWithValue("@valore", sFieldDataText)
        cmdSQL.Parameters.AddWithValue("@ricerca", sFieldSearchValue)

        ' The UPDATE is sent through ExecuteReader rather than ExecuteNonQuery, and the result is
        ' taken from the reader's RecordsAffected.
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.RecordsAffected > 0 Then

            'Chiudo la connessione e gli oggetti
            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()
            setRecord = True

        Else

            'Chiudo la connessione e gli oggetti
            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()
            setRecord = False

        End If


    End Function

    ''' <summary>
    ''' Looks up the first sTable row where sFieldSearch equals the value. On a hit it hands back a
    ''' reader already positioned on that row through sFieldData. On a miss everything is closed
    ''' here, False is returned and sFieldData is left as passed in, so callers should read
    ''' sFieldData only after True.
    ''' </summary>
    Function getDataRow(ByVal sTable As String, _
                      ByVal sFieldSearch As String, ByVal sFieldSearchValue As String, _
                      ByRef sFieldData As MySqlDataReader) As Boolean

        'Gestione errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand

        'Gestione dell'errore
        On Error Resume Next

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT * FROM " & sTable & " WHERE " & sFieldSearch & "=@ricerca"
        cmdSQL.Parameters.AddWithValue("@ricerca", sFieldSearchValue)
        ' CommandBehavior.CloseConnection ties the connection to the reader, so closing the
        ' handed-out reader is what ends the connection.
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader(CommandBehavior.CloseConnection)

        'Se il record esiste
        If readSQL.Read = True Then

            'Recupero il valore: il reader resta aperto sulla riga trovata, e chi lo riceve
            'lo chiude insieme alla connessione
            sFieldData = readSQL
            cmdSQL.Dispose()
            getDataRow = True
        Else

            'Chiudo la connessione e gli oggetti
            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()
            getDataRow = False

        End If


    End Function

    ''' <summary>
    ''' Returns in sFieldDataText the text of column sFieldDataField from the first row where
    ''' sFieldSearch equals the value, and True. On no match it sets sFieldDataText to Nothing and
    ''' returns False. There is no error handler, so a wrong table or column name, or a failed open,
    ''' throws to the caller.
    ''' </summary>
    Function getRecord(ByVal sTable As String, _
                      ByVal sFieldSearch As String, ByVal sFieldSearchValue As String, _
                      ByVal sFieldDataField As String, ByRef sFieldDataText As String) As Boolean

        'Gestione errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT * FROM " & sTable & " WHERE " & sFieldSearch & "=@ricerca"
        cmdSQL.Parameters.AddWithValue("@ricerca", sFieldSearchValue)
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.Read = True Then

            'Recupero il valore
            sFieldDataText = readSQL(sFieldDataField).ToString

            'Chiudo la connessione e gli oggetti
            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()
            getRecord = True

        Else
            sFieldDataText = Nothing

            'Chiudo la connessione e gli oggetti
            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()
            getRecord = False

        End If


    End Function

    ''' <summary>
    ''' Works like getRecord with a second equality filter on column sTabTypeSearch, so the row must
    ''' match both bound values. Example: searching codice "A1" with tipo "B" ignores a row with
    ''' codice "A1" and another tipo.
    ''' </summary>
    Function getRecordByType(ByVal sTable As String, _
                    ByVal sFieldSearch As String, ByVal sFieldSearchValue As String, _
                    ByVal sTabTypeSearch As String, ByVal sTabTypeValue As String, _
                    ByVal sFieldDataField As String, ByRef sFieldDataText As String) As Boolean

        'Gestione errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT * FROM " & sTable & " WHERE " & sFieldSearch & "=@ricerca AND " & sTabTypeSearch & "=@tipo"
        cmdSQL.Parameters.AddWithValue("@ricerca", sFieldSearchValue)
        cmdSQL.Parameters.AddWithValue("@tipo", sTabTypeValue)
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.Read = True Then

            'Recupero il valore
            sFieldDataText = readSQL(sFieldDataField).ToString

            'Chiudo la connessione e gli oggetti
            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()
            getRecordByType = True

        Else
            sFieldDataText = Nothing

            'Chiudo la connessione e gli oggetti
            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()
            getRecordByType = False

        End If


    End Function

    ''' <summary>
    ''' Fills a DataSet with every row where sFieldSearch equals the value and returns the first one
    ''' in drRecord, True if any row exists. Because the row lives in a DataTable rather than a live
    ''' reader, its values can still be read after the connection is disposed here, unlike
    ''' getDataRow. drRecord keeps its previous value when nothing matches or the fill fails.
    ''' </summary>
    Function getRecordRow(ByVal sTable As String, _
                          ByVal sFieldSearch As String, ByVal sFieldSearchValue As String, _
                          ByRef drRecord As DataRow) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim daSQL As New MySqlDataAdapter
        Dim dsSQL As New DataSet

        'Variabili locali
        Dim strSQL As String = String.Empty
        Dim bolReturn As Boolean = False

        'Controllo errore 
        On Error Resume Next

        'apro la connessione al database.
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'preparo la stringa della query
        strSQL = "SELECT * FROM " & sTable & " WHERE " & sFieldSearch & "=@ricerca"

        'istanzio il dataAdapter e cerco il programma richiesto.
        daSQL = New MySqlDataAdapter(strSQL, connSQL)
        daSQL.SelectCommand.Parameters.AddWithValue("@ricerca", sFieldSearchValue)
        daSQL.Fill(dsSQL, "Table")

        With dsSQL

            'controllo sul numero di records
            If IsNothing(.Tables("Table")) = False Then
                If .Tables("Table").Rows.Count > 0 Then
                    ' The query has no ORDER BY, so with several matches the server's row order
                    ' decides which one is returned.
                    drRecord = .Tables("Table").Rows(0)
                    bolReturn = True
                End If
            End If

        End With

        connSQL.Close()
        connSQL.Dispose()
        daSQL.Dispose()
        dsSQL.Dispose()

        'restituisco l'esito della funzione.
        Return bolReturn

    End Function

    ''' <summary>
    ''' Returns "specifica - color" for the magazzino_tipo row, only specifica when color compares
    ''' equal to Nothing, and Nothing when the id is missing. Example: specifica "S1" and color
    ''' "Red" give "S1 - Red". An empty color string also compares equal to Nothing in VB, so ""
    ''' gives specifica alone.
    ''' </summary>
    Function GetMagazzinoTipo(ByVal sID As String) As String

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT color, specifica FROM magazzino_tipo WHERE id_sys=@id"
        cmdSQL.Parameters.AddWithValue("@id", sID)
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.Read = True Then

            'Campo vuoto
            If readSQL("color") = Nothing Then
                GetMagazzinoTipo = readSQL("specifica")
            Else
                GetMagazzinoTipo = readSQL("specifica") & " - " & readSQL("color")
            End If

            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()

        Else
            GetMagazzinoTipo = Nothing

            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()
        End If


    End Function

    ''' <summary>
    ''' Returns the Normative row's Consumo_Materiale converted to Boolean, or False when the id has
    ''' no row. The char value '1' converts to True and '0' to False, which is why UpdateDatabase
    ''' replaces NULLs with 0.
    ''' </summary>
    Function GetNormativaConsumoMateriale(ByVal sID As String) As Boolean
        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT Consumo_Materiale FROM Normative WHERE id_sys=@id"
        cmdSQL.Parameters.AddWithValue("@id", sID)
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.Read = True Then

            GetNormativaConsumoMateriale = readSQL("Consumo_Materiale")

            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()

        Else

            GetNormativaConsumoMateriale = False

            connSQL.Close()
            connSQL.Dispose()
            readSQL.Close()
            cmdSQL.Dispose()

        End If
    End Function

    ''' <summary>
    ''' True when lavorazioni already has a row linking id_acc and id_nor. Only existence matters:
    ''' the first row read decides, and the id it selects is not used.
    ''' </summary>
    Function getAccettazioneNormativa(ByVal id_acc As Long, ByVal id_nor As Long) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim bolReturn As Boolean = False

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        ' Both ids are Long, so concatenation can put only digits into the SQL.
        cmdSQL.CommandText = "SELECT id_sys FROM lavorazioni " & _
                             " WHERE id_acc=" & id_acc & " AND id_nor=" & id_nor

        'Se il record esiste
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader
        If readSQL.Read = True Then bolReturn = True

        'Chiudo
        connSQL.Close()
        connSQL.Dispose()
        readSQL.Close()
        cmdSQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' True when any lavorazioni row of id_acc uses a normative whose id_ngr is in id_grps. id_grps
    ''' is inserted verbatim inside IN (...), so it must be a comma-separated list of ids such as
    ''' "3,5". An empty string gives IN (), which MySQL rejects, and with no handler that error
    ''' reaches the caller.
    ''' </summary>
    Function getAccettazioneGruppiNormativa(ByVal id_acc As Long, ByVal id_grps As String) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim bolReturn As Boolean = False

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT lavorazioni.id_sys FROM lavorazioni, normative " & _
                             " WHERE lavorazioni.id_nor=normative.id_sys AND lavorazioni.id_acc=" & id_acc & " AND normative.id_ngr IN (" & id_grps & ")"

        'Se il record esiste
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader
        If readSQL.Read = True Then bolReturn = True

        'Chiudo
        connSQL.Close()
        connSQL.Dispose()
        readSQL.Close()
        cmdSQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Formats the accettazioni row as anno/numero, e.g. anno 7 and numero 15 give "7/15", and
    ''' returns "-" when no row has that id_sys. The value is assigned to the function name, so no
    ''' Return statement is needed.
    ''' </summary>
    Function GetAccettazione(ByVal sID As String) As String

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT * FROM accettazioni WHERE id_sys=@id"
        cmdSQL.Parameters.AddWithValue("@id", sID)
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.Read = True Then
            GetAccettazione = readSQL("anno") & "/" & readSQL("numero")

        Else
            GetAccettazione = "-"

        End If

        'Chiudo
        connSQL.Close()
        connSQL.Dispose()
        readSQL.Close()
        cmdSQL.Dispose()

    End Function

    ''' <summary>
    ''' Returns "codice - revisione - descrizione" of an active part number, or an empty string when
    ''' the id is missing or the row is flagged other than 'A'.
    ''' </summary>
    Function GetPartNumber(ByVal sID As String) As String

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strCodice As String = String.Empty

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT codice, revisione, descrizione " & _
                             " FROM partnumber WHERE flag='A' AND id_sys=@id"
        cmdSQL.Parameters.AddWithValue("@id", sID)

        'Se il record esiste
        readSQL = cmdSQL.ExecuteReader
        If readSQL.Read = True Then
            strCodice = readSQL("codice") & " - " & _
                        readSQL("revisione") & " - " & _
                        readSQL("descrizione")
        End If

        'Chiudo
        connSQL.Close()
        connSQL.Dispose()
        readSQL.Close()
        cmdSQL.Dispose()

        'Restituisco il valore
        Return strCodice

    End Function

    ''' <summary>
    ''' Returns the part number's lead_time, or 0 when not found. It has no flag filter, so
    ''' deactivated part numbers are read too. Val(sID) turns a non-numeric id into 0, which then
    ''' searches for id_sys=0.
    ''' </summary>
    Function getPartNumberLeadTime(ByVal sID As String) As Integer

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim lngLeadTime As Long = 0

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT lead_time " & _
                             " FROM partnumber " & _
                             " WHERE id_sys=" & Val(sID)

        'Se il record esiste
        readSQL = cmdSQL.ExecuteReader
        ' lead_time is held in a Long and narrowed to Integer by the return type.
        If readSQL.Read = True Then lngLeadTime = readSQL("lead_time")

        'Chiudo
        connSQL.Close()
        connSQL.Dispose()
        readSQL.Close()
        cmdSQL.Dispose()

        'Restituisco il valore
        Return lngLeadTime

    End Function

    ''' <summary>
    ''' Resolves an order reference in two steps: first by the ordini_partnumber row id_ord, then,
    ''' only if that gave nothing, by an ordini_partnumber row tied to id_acc. An id of 0 or below
    ''' skips its lookup, so both ids at 0 return an empty string.
    ''' </summary>
    Function getOrdine(ByVal id_ord As Long, ByVal id_acc As Long) As String

        'Gestione dell'errore
        Dim strOrdine As String = String.Empty

        'Recupero l'ordine
        If id_ord > 0 Then strOrdine = getOrdineByIdOrdine(id_ord)
        ' The second lookup runs only when the first returned an empty string, so id_ord takes
        ' precedence over id_acc.
        If (strOrdine = String.Empty) And (id_acc > 0) Then strOrdine = getOrdineByIdAccettazione(id_acc)

        'Restituisco il valore
        Return strOrdine

    End Function

    ''' <summary>
    ''' id_ord is matched against ordini_partnumber.id_sys, and the riferimento of the ordini row
    ''' owning that item is returned. The result is empty when nothing matches or when any step
    ''' fails under On Error Resume Next.
    ''' </summary>
    Function getOrdineByIdOrdine(ByVal id_ord As Long) As String

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strOrdine As String = String.Empty

        'Gestione errore
        On Error Resume Next

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT ordini.riferimento " & _
                             " FROM ordini, ordini_partnumber " & _
                             " WHERE ordini.id_sys=ordini_partnumber.id_ord " & _
                             " AND ordini_partnumber.id_sys=" & id_ord

        'Se il record esiste
        readSQL = cmdSQL.ExecuteReader
        If readSQL.Read = True Then strOrdine = readSQL("riferimento")

        'Chiudo
        connSQL.Close()
        connSQL.Dispose()
        readSQL.Close()
        cmdSQL.Dispose()

        'Restituisco il valore
        Return strOrdine

    End Function

    ''' <summary>
    ''' Returns the riferimento of the order holding an ordini_partnumber row with this id_acc.
    ''' Without ORDER BY, when several rows carry the same id_acc the server's first row wins. No
    ''' error handler is present, so failures reach the caller.
    ''' </summary>
    Function getOrdineByIdAccettazione(ByVal id_acc As Long) As String

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strOrdine As String = String.Empty

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT ordini.riferimento " & _
                             " FROM ordini, ordini_partnumber " & _
                             " WHERE ordini.id_sys=ordini_partnumber.id_ord " & _
                             " AND ordini_partnumber.id_acc=" & id_acc

        'Se il record esiste
        readSQL = cmdSQL.ExecuteReader
        If readSQL.Read = True Then strOrdine = readSQL("riferimento")

        'Chiudo
        connSQL.Close()
        connSQL.Dispose()
        readSQL.Close()
        cmdSQL.Dispose()

        'Restituisco il valore
        Return strOrdine

    End Function

    ''' <summary>
    ''' Sums qnt_spedita over bolle_item lines of id_acc whose bolle header has id_for=0. With no
    ''' such lines SUM returns NULL; ToString makes that "", and Val("") is 0, so the result is 0
    ''' rather than an error.
    ''' </summary>
    Function getQntSpedite(ByVal id_acc As Long) As Long

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim lngReturn As Long = 0

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT SUM(bolle_item.qnt_spedita) AS TOT " & _
                             " FROM bolle, bolle_item " & _
                             " WHERE bolle.id_sys=bolle_item.id_bol " & _
                             " AND bolle.id_for=0 AND bolle_item.id_acc=" & id_acc

        'Estrazione dati
        readSQL = cmdSQL.ExecuteReader
        If readSQL.Read = True Then
            lngReturn = Val(readSQL("TOT").ToString)
        End If

        'Chiudo
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return lngReturn

    End Function

    ''' <summary>
    ''' Resolves a scanned barcode to its magazzino_provenienza row. It returns specifica, color,
    ''' lotto_base, scadenza_base, lotto_cat and scadenza_cat as one text. The first three
    ''' characters are cut off and Val reads the rest as the row id, e.g. "ABC000123" gives 123 and
    ''' "ABC12X" gives 12. Any failure leaves the empty string.
    ''' </summary>
    Function GetDatiBarcodeVernice(ByVal sBarcode As String) As String

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strText As String = String.Empty

        'Gestione errore
        On Error Resume Next

        'Preparazione della stringa
        sBarcode = Right(sBarcode, Len(sBarcode) - 3)

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        ' The numeric id is quoted and compared with id_sys. MySQL converts it back to a number
        ' for the comparison.
        cmdSQL.CommandText = "SELECT specifica, color, lotto_base, scadenza_base, lotto_cat, scadenza_cat " & _
                             " FROM magazzino_tipo, magazzino_provenienza " & _
                             " WHERE magazzino_tipo.id_sys=magazzino_provenienza.id_mag " & _
                             " AND magazzino_provenienza.id_sys='" & Val(sBarcode) & "'"

        'Se il record esiste
        readSQL = cmdSQL.ExecuteReader
        If readSQL.Read = True Then
            ' Three spaces, not a dash, separate scadenza_base from lotto_cat. Dates are turned
            ' into text with the PC's regional format.
            strText = readSQL("specifica") & " - " & _
                      readSQL("color") & " - " & _
                      readSQL("lotto_base") & " - " & _
                      readSQL("scadenza_base") & "   " & _
                      readSQL("lotto_cat") & " - " & _
                      readSQL("scadenza_cat")
        End If

        'Chiudo
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return strText

    End Function

    ''' <summary>
    ''' Counts the normative_controlli rows of a standard. COUNT always returns one row, so a
    ''' standard with no controls gives 0 from the query itself.
    ''' </summary>
    Function GetNumeroControlliNormativa(ByVal sID As String) As Long

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT count(id_nor) as TOT FROM normative_controlli WHERE id_nor=@id"
        cmdSQL.Parameters.AddWithValue("@id", sID)
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader

        'Se il record esiste
        If readSQL.Read = True Then
            GetNumeroControlliNormativa = readSQL("tot")

        Else
            GetNumeroControlliNormativa = 0

        End If

        'Chiudo
        connSQL.Close()
        connSQL.Dispose()
        readSQL.Close()
        cmdSQL.Dispose()

    End Function

    ''' <summary>
    ''' Returns the sum of qnt_scarto over every lavorazioni row of id_acc. id_acc is bound as a
    ''' parameter whatever type the caller passes.
    ''' </summary>
    Function getQuantitaInizioLavorazione(ByVal id_acc As Object) As Long

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT sum(qnt_scarto) as TOT FROM lavorazioni WHERE id_acc=@id_acc"
        cmdMySQL.Parameters.AddWithValue("@id_acc", id_acc)
        readMySQL = cmdMySQL.ExecuteReader

        'Se il record esiste (con nessuna lavorazione la somma è NULL e vale 0)
        If readMySQL.Read = True AndAlso Not IsDBNull(readMySQL("TOT")) Then
            getQuantitaInizioLavorazione = readMySQL("TOT")
        Else
            getQuantitaInizioLavorazione = 0
        End If

        'Chiudo
        connSQL.Close()
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

    End Function

    ''' <summary>
    ''' Gives the next numero_cc for year nAnno: the highest numero_cc among active lines of active
    ''' bolle of that year plus 1, or 1 when none exist. Example: a highest value of 14 gives 15.
    ''' The numbering spans all bolle of the year. There is no error handler, so a failed open or
    ''' query throws to the caller.
    ''' </summary>
    Function getProgressivoCCO(ByVal nAnno As Integer) As Long

        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim lngProgressivo As Long = 0

        'Apertura connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparazione query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT numero_cc" & _
                              " FROM bolle, bolle_item " & _
                              " WHERE bolle.id_sys=bolle_item.id_bol AND bolle.flag='A' AND bolle_item.flag='A' AND bolle.anno='" & nAnno & "'" & _
                              " ORDER BY numero_cc DESC"
        readMySQL = cmdMySQL.ExecuteReader

        'Se il record esiste
        If readMySQL.Read = True Then

            'Recupero il numero
            lngProgressivo = Val(readMySQL("numero_cc")) + 1

        Else
            lngProgressivo = 1

        End If

        'Chiudo i recordSet rimasti aperti
        readMySQL.Close()

        'Chiusura connessione al database
        cmdMySQL.Dispose()

        'Chiudo la connessione
        connSQL.Dispose()

        'Restituisco il valore
        Return lngProgressivo

    End Function

    ''' <summary>
    ''' Returns prezzo of the ordini_partnumber row, or 0 when it is missing. A NULL prezzo cannot
    ''' be converted to Decimal; On Error Resume Next skips that assignment, so the result stays 0.
    ''' </summary>
    Function getPrezzoOrdineItem(ByVal nID As Long) As Decimal

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader

        'Variabili locali
        Dim curReturn As Decimal = 0

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT prezzo " & _
                                " FROM ordini_partnumber " & _
                                " WHERE id_sys=" & nID
        readMySQL = cmdMySQL.ExecuteReader

        'Lettura
        If readMySQL.Read = True Then
            curReturn = readMySQL("prezzo")
        End If

        'Chiudo i dispose
        connSQL.Close()
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return curReturn

    End Function

    ''' <summary>
    ''' Returns the listino stored on the accettazioni row, or 0 when the row is missing or listino
    ''' is NULL, for the same reason as in getPrezzoOrdineItem.
    ''' </summary>
    Function getPrezzoAccettazione(ByVal nID As Long) As Decimal

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader

        'Variabili locali
        Dim curReturn As Decimal = 0

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT listino " & _
                                " FROM Accettazioni" & _
                                " WHERE id_sys=" & nID
        readMySQL = cmdMySQL.ExecuteReader

        'Lettura
        If readMySQL.Read = True Then
            curReturn = readMySQL("listino")
        End If

        'Chiudo i dispose
        connSQL.Close()
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return curReturn

    End Function

    ''' <summary>
    ''' Chooses a price by precedence. A positive listino on accettazione id_acc wins. Otherwise the
    ''' highest listino in partnumber_clienti for the part and customer is used, and 0 when none
    ''' exists. Example: acceptance listino 0 with customer rows 10 and 12 gives 12. The default
    ''' id_acc of -1 skips the acceptance step.
    ''' </summary>
    Function getPrezzoPartnumberCliente(ByVal id_par As Long, ByVal id_cli As Long, Optional ByVal id_acc As Long = -1) As Decimal

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader

        'Variabili locali
        Dim curReturn As Decimal = 0

        'Gestione errore
        On Error Resume Next

        'Controllo la presenza del prezzo di accettazione
        If id_acc > 0 Then
            ' getPrezzoAccettazione opens and closes its own connection, so a price found here
            ' returns before this function opens one.
            curReturn = getPrezzoAccettazione(id_acc)
        End If

        'Verifico il prezzo
        If curReturn > 0 Then

            'Ciclo in uscita
            Return curReturn
        End If

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdSQL.Connection = connSQL
        ' ORDER BY listino DESC makes the first row read the highest price when several rows exist
        ' for the pair.
        cmdSQL.CommandText = "SELECT listino" & _
                             " FROM partnumber_clienti " & _
                             " WHERE id_par=" & id_par & " AND id_cli=" & id_cli & _
                             " ORDER BY listino DESC"
        readSQL = cmdSQL.ExecuteReader

        'Lettura LISTINO
        If readSQL.Read = True Then
            curReturn = readSQL("listino")
        End If

        'Restituisco il valore
        readSQL.Close()

        'Chiudo il comando
        cmdSQL.Dispose()

        'Chiudo il database
        connSQL.Dispose()

        'Restituisco il valore
        Return curReturn

    End Function

    Function getTargetVelnetra(ByVal nID As Long) As Decimal

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader

        'Variabili locali
        Dim curReturn As Decimal = 0

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT target_velnetra" & _
                                " FROM partnumber" & _
                                " WHERE id_sys=" & nID
        readMySQL = cmdMySQL.ExecuteReader

        'Lettura
        If readMySQL.Read = True Then
            curReturn = readMySQL("target_velnetra")
        End If

        'Chiudo i dispose
        connSQL.Close()
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return curReturn

    End Function

    ''' <summary>
    ''' Joins the customer to Tipo_Pagamento and returns the payment id and description through oID
    ''' and ODesc, with True when found. A customer whose id_pag has no Tipo_Pagamento row counts as
    ''' not found, and both outputs are set to empty strings.
    ''' </summary>
    Function getClientePagamento(ByVal nIDCliente As Long, ByRef oID As String, ByRef ODesc As String) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader

        'Variabili locali
        Dim bolReturn As Boolean = False

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT Clienti.id_pag, Tipo_Pagamento.Descrizione" & _
                                " FROM Clienti, Tipo_Pagamento" & _
                                " WHERE Clienti.id_pag=Tipo_Pagamento.id_sys AND Clienti.id_sys=" & nIDCliente
        readMySQL = cmdMySQL.ExecuteReader

        'Lettura
        If readMySQL.Read = True Then
            bolReturn = True
            ' bolReturn is already True here. If Descrizione is NULL, its assignment fails and is
            ' skipped, leaving ODesc as the caller passed it while True is still returned.
            oID = readMySQL("id_pag")
            ODesc = readMySQL("Descrizione")
        Else
            bolReturn = False
            oID = String.Empty
            ODesc = String.Empty
        End If

        'Chiudo i dispose
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Same lookup as getClientePagamento but through Clienti.id_dic and Diciture. A customer with
    ''' no matching Diciture row returns False with both outputs emptied.
    ''' </summary>
    Function getClienteDicitura(ByVal nIDCliente As Long, ByRef oID As String, ByRef ODesc As String) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader

        'Variabili locali
        Dim bolReturn As Boolean = False

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT Clienti.id_dic, Diciture.Descrizione" & _
                                " FROM Clienti, Diciture" & _
                                " WHERE Clienti.id_dic=Diciture.id_sys AND Clienti.id_sys=" & nIDCliente
        readMySQL = cmdMySQL.ExecuteReader

        'Lettura
        If readMySQL.Read = True Then
            bolReturn = True
            oID = readMySQL("id_dic")
            ODesc = readMySQL("Descrizione")
        Else
            bolReturn = False
            oID = String.Empty
            ODesc = String.Empty
        End If

        'Chiudo i dispose
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Reads one Codice_Iva row and returns Descrizione and Aliquota through the ByRef strings,
    ''' with True when found. On a miss sAliquota receives 0, which becomes the string "0" rather
    ''' than an empty string.
    ''' </summary>
    Function getIva(ByVal nIDIva As Long, ByRef sDesc As String, ByRef sAliquota As String) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader

        'Variabili locali
        Dim bolReturn As Boolean = False

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT Codice_Iva.id_sys, Codice_Iva.Descrizione, Codice_Iva.Aliquota" & _
                                " FROM  Codice_Iva" & _
                                " WHERE Codice_Iva.id_sys=" & nIDIva
        readMySQL = cmdMySQL.ExecuteReader

        'Lettura
        If readMySQL.Read = True Then
            bolReturn = True
            sDesc = readMySQL("Descrizione")
            sAliquota = readMySQL("Aliquota")
        Else
            bolReturn = False
            sDesc = String.Empty
            sAliquota = 0
        End If

        'Chiudo i dispose
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Follows Clienti.id_iva to Codice_Iva and returns the id, Descrizione and Aliquota. On a miss
    ''' oID and ODesc are emptied, but OAliquota keeps whatever the caller passed in.
    ''' </summary>
    Function getClienteIva(ByVal nIDCliente As Long, ByRef oID As String, ByRef ODesc As String, ByRef OAliquota As String) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader

        'Variabili locali
        Dim bolReturn As Boolean = False

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT Clienti.id_Iva, Codice_Iva.Descrizione, Codice_Iva.Aliquota" & _
                                " FROM Clienti, Codice_Iva" & _
                                " WHERE Clienti.id_iva=Codice_Iva.id_sys AND Clienti.id_sys=" & nIDCliente
        readMySQL = cmdMySQL.ExecuteReader

        'Lettura
        If readMySQL.Read = True Then
            bolReturn = True
            oID = readMySQL("id_iva")
            ODesc = readMySQL("Descrizione")
            OAliquota = readMySQL("Aliquota")
        Else
            bolReturn = False
            oID = String.Empty
            ODesc = String.Empty
        End If

        'Chiudo i dispose
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Returns the imponibile column of the codice_iva row, or 0 when the row is missing or the
    ''' value is NULL. The two functions that follow read bolli and spese_incasso the same way.
    ''' </summary>
    Function GetImponibileIva(ByVal sIdIva As String) As Decimal

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim sResult As Decimal = 0

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparazione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT * FROM codice_iva " & _
                               " WHERE id_sys=@id"
        cmdMySQL.Parameters.AddWithValue("@id", sIdIva)

        'Se il record esiste
        readMySQL = cmdMySQL.ExecuteReader
        If readMySQL.Read = True Then sResult = readMySQL("imponibile")

        'Chiudo tutto
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return sResult

    End Function

    Function GetBolliIva(ByVal sIdIva As String) As Decimal

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim sResult As Decimal = 0

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparazione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT * FROM codice_iva " & _
                               " WHERE id_sys=@id"
        cmdMySQL.Parameters.AddWithValue("@id", sIdIva)

        'Se il record esiste
        readMySQL = cmdMySQL.ExecuteReader
        If readMySQL.Read = True Then sResult = readMySQL("bolli")

        'Chiudo tutto
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return sResult

    End Function

    Function GetSpeseIncasso(ByVal sIdPagamento As String) As Decimal

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim sResult As Decimal = 0

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparazione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT * FROM tipo_pagamento " & _
                               " WHERE id_sys=@id"
        cmdMySQL.Parameters.AddWithValue("@id", sIdPagamento)

        'Se il record esiste
        readMySQL = cmdMySQL.ExecuteReader
        If readMySQL.Read = True Then sResult = readMySQL("spese_incasso")

        'Chiudo tutto
        connSQL.Dispose()
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return sResult

    End Function


    ''' <summary>
    ''' Links one bolle_item row to an invoice by writing id_fat. Both ids pass through Val, so a
    ''' non-numeric value becomes 0. An UPDATE error is shown and returns False. True means only
    ''' that the statement ran, not that a row matched.
    ''' </summary>
    Function updateDDTFattura(ByVal sIdFat As String, ByVal sIdDDT As String) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparazione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "UPDATE bolle_item " & _
                                " SET id_fat=" & Val(sIdFat) & _
                                " WHERE id_sys=" & Val(sIdDDT)

        'Se il record esiste
        Try
            cmdMySQL.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(Err.Description)
            Return False
        End Try

        'Chiudo tutto
        cmdMySQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return True

    End Function

    ''' <summary>
    ''' Returns id_nor of the lavorazioni row id_lav, or 0 when it is missing or the read fails.
    ''' </summary>
    Function getControlliDefault(ByVal id_lav As Long) As Long

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMYSQL As MySqlDataReader
        Dim lngReturn As Long = 0

        'Gestione errore
        On Error Resume Next

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT id_nor" & _
                               " FROM lavorazioni WHERE id_sys=" & id_lav

        'Se il record esiste
        readMYSQL = cmdMySQL.ExecuteReader

        'Lettura dati
        If readMYSQL.Read = True Then
            lngReturn = readMYSQL("id_nor")
        Else
            lngReturn = 0
        End If

        'Chiudo
        readMYSQL.Close()
        cmdMySQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return lngReturn

    End Function

    ''' <summary>
    ''' Checks required fields on frm. Each TextBox or ComboBox directly in frm.Controls whose Tag
    ''' is "*" and whose Text is empty turns red, and one message is shown if any field failed. Only
    ''' the form's direct children are checked, so fields inside panels or group boxes are not
    ''' examined. The result is False when at least one field is missing.
    ''' </summary>
    Function FormControllaDati(ByVal frm As Form) As Boolean

        'Gestione errore
        FormControllaDati = True

        For Each control As Object In frm.Controls

            ' control is an Object, so Tag, Text and BackColor are resolved late. A Nothing Tag
            ' compares as unequal to "*", and an empty Text compares equal to Nothing.
            If (TypeOf control Is TextBox Or TypeOf control Is ComboBox) AndAlso (control.Tag = "*" And control.Text = Nothing) Then

                FormControllaDati = False
                ' Only highlighting happens here: no field is reset to its normal colour, so a
                ' field stays red after it is filled until other code changes it.
                control.BackColor = Color.Red

            End If

        Next

        If FormControllaDati = False Then
            MsgBox("Attenzione, inserire i valori nei campi evidenziati.", MsgBoxStyle.Exclamation)
        End If

        'Restituisco il valore
        Exit Function

    End Function

    ''' <summary>
    ''' Returns the highest id_sys in sTable. MAX always returns one row, so an empty table yields
    ''' DBNull.Value rather than 0, and callers must allow for that. Any failure leaves the
    ''' function's default value, Nothing.
    ''' </summary>
    Function GetLastIDTable(ByVal sTable As String) As Object

        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader

        'Gestione errore
        On Error Resume Next

        'Apertura connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT max(id_sys) AS ID " & _
                               " FROM " & sTable
        readMySQL = cmdMySQL.ExecuteReader

        'Carica i dati
        If readMySQL.Read = True Then
            GetLastIDTable = readMySQL("ID")
        Else
            GetLastIDTable = 0
        End If

        'Chiudo i dati
        readMySQL.Close()
        cmdMySQL.Dispose()
        connSQL.Dispose()

    End Function

    ''' <summary>
    ''' Deletes every bolle_item row whose id_bol equals the value. All lines of one bolle header
    ''' are removed together, not a single line. A non-numeric value becomes 0 through Val.
    ''' </summary>
    Function DeleteBolleItem(ByVal sIdBolleItem As String) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "DELETE FROM bolle_item" & _
                             " WHERE id_bol=" & Val(sIdBolleItem)

        'Se la connessione ha ottenuto un recordSet
        Try

            'Eseguo la delete 
            cmdMySQL.ExecuteNonQuery()

        Catch ex As Exception

            'Gestione dell'errore
            MsgBox(Err.Description)
            Return False
        End Try

        'Dispose
        cmdMySQL.Dispose()
        connSQL.Dispose()

        'recupero il valore SQL
        Return True

    End Function

    ''' <summary>
    ''' Returns True when the user is ADMIN or utenti_moduli has a row for m_Login_Id and this
    ''' module key; otherwise it warns and returns False. The lookup runs even for ADMIN, so a
    ''' failed open throws to the caller in every case. An empty key is replaced with "-1" before
    ''' the query, so it only matches a row stored with that key.
    ''' </summary>
    Function GetAutorizzazioneUtente(ByVal strKeyModulo As String) As Boolean

        'Gestione errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim bolReturn As Boolean = False

        'Controllo validità utente
        If m_Login_User.ToUpper = "ADMIN" Then bolReturn = True

        'Controllo attivazione area
        If strKeyModulo = String.Empty Then strKeyModulo = "-1"

        'Apro il database
        connSQL = New MySqlConnection(m_ConnectionString)
        connSQL.Open()

        'recupero il programma;il determinante per utente.
        cmdMySQL.Connection = connSQL
        ' m_Login_Id is a Long and reaches the SQL only as digits. The module key is bound as
        ' @modulo.
        cmdMySQL.CommandText = "SELECT *" & _
                                " FROM utenti_moduli WHERE utenti_moduli.id_usr='" & m_Login_Id & "' AND utenti_moduli.modulo=@modulo"
        cmdMySQL.Parameters.AddWithValue("@modulo", strKeyModulo)

        'Controllo sul numero di record ritornati
        Dim recMySQL As MySqlDataReader = cmdMySQL.ExecuteReader
        If recMySQL.Read = True Then bolReturn = True

        'Chiudo dispose
        cmdMySQL.Dispose()
        recMySQL.Close()
        connSQL.Dispose()

        'Controllo finale
        If bolReturn = False Then

            'Utente senza autorizzazioni
            MsgBox("Attenzione, autorizzazioni insufficienti." & vbCrLf & vbCrLf & _
                   "Per utilizzare la funzione contattare l'amministratore di sistema.", MsgBoxStyle.Exclamation)

        End If

        'restituisco l'esito della funzione.
        Return bolReturn

    End Function

    ''' <summary>
    ''' Soft-deletes by setting flag='D' on the rows where strField equals nValue, after one
    ''' confirmation. A value of 0 is treated as no selection and refused. nValue is a Long, so only
    ''' digits are concatenated into the SQL.
    ''' </summary>
    Function RsDisattivaRecord(ByVal strTable As String, ByVal strField As String, ByVal nValue As Long) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand

        'Verifico il numero di parametri passati
        If nValue = 0 Then

            'Campo selezionato errato
            MsgBox("Attenzione, per elimare selezionare un Record.", MsgBoxStyle.Exclamation)
            RsDisattivaRecord = False

        Else

            'Attenzione se me lo chiede
            If MsgBox("Attenzione, eliminare il record con il (codice = " & nValue & ") ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                RsDisattivaRecord = False
                Exit Function
            End If

            'Preparo la connessione
            connSQL.ConnectionString = m_ConnectionString
            connSQL.Open()

            'Preparo il command
            cmdMySQL.Connection = connSQL
            cmdMySQL.CommandText = "UPDATE " & strTable & " SET flag='D' WHERE " & strField & "=" & nValue

            'Se la connessione ha ottenuto un recordSet
            Try

                'Eseguo la delete 
                cmdMySQL.ExecuteNonQuery()

            Catch ex As Exception

                'gestione dell'errore
                MsgBox(Err.Description)
                RsDisattivaRecord = False
                Exit Function
            End Try

            MsgBox("Attenzione, record eliminato correttamente", MsgBoxStyle.Exclamation)

            'recupero il valore SQL
            RsDisattivaRecord = True

        End If

    End Function

    ''' <summary>
    ''' Recomputes accettazioni.qnt_spedita from the bolle_item shipments of id_acc, counting only
    ''' lines whose bolle header has id_for='0'. The stored total then matches the delivery notes
    ''' after lines change. It computes the same sum as getQntSpedite but writes it back, and a NULL
    ''' sum from no shipments stores 0.
    ''' </summary>
    Sub SpedizioneAggiornaQnt(ByVal id_acc As Long)

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim lngQnt As Long = 0

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT SUM(bolle_item.qnt_spedita) AS TOT " & _
                                " FROM Bolle_Item INNER JOIN Bolle ON Bolle_Item.Id_bol = Bolle.id_sys" & _
                                " WHERE bolle.id_for='0' AND bolle_item.id_acc='" & id_acc & "'"
        readMySQL = cmdMySQL.ExecuteReader

        'Lettura numero
        If readMySQL.Read = True Then
            If IsDBNull(readMySQL("TOT")) = False Then
                lngQnt = readMySQL("TOT")
            End If
        Else
            lngQnt = 0
        End If

        'Aggiornamento quantità
        readMySQL.Close()
        ' The reader is closed first because MySQL allows one open reader per connection, and this
        ' new command reuses connSQL.
        cmdMySQL = New MySqlCommand
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "UPDATE accettazioni " & _
                               " SET qnt_spedita=" & lngQnt & _
                               " WHERE id_sys=" & id_acc

        ' An UPDATE error is only shown. The Sub returns nothing, so callers cannot tell whether
        ' qnt_spedita was updated.
        Try
            cmdMySQL.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(Err.Description)

        End Try

        'Chiudo
        cmdMySQL.Dispose()
        connSQL.Dispose()

    End Sub

    ''' <summary>
    ''' Marks the active accettazioni row identified by anno and numero as started ('S') with
    ''' today's date. True means only that the UPDATE ran, so it is also True when no active row
    ''' matched.
    ''' </summary>
    Function LavorazioneInizio(ByVal nAnno As Long, ByVal nAccettazone As Long) As Boolean

        'Gestione alrrore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim bolReturn As Boolean = False

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Inizializzo l'oggetto diCommand.
        cmdMySQL.Connection = connSQL
        ' The yyyy-MM-dd format gives MySQL a date literal it reads the same way whatever the PC's
        ' regional settings are.
        cmdMySQL.CommandText = "UPDATE accettazioni" & _
                               " SET iniziato='S', " & _
                               " data_inizio='" & Format(Today, "yyyy-MM-dd") & "'" & _
                               " WHERE anno=" & nAnno & " AND numero=" & nAccettazone & _
                               " AND flag='A'"

        'eseguo la coimmand con Try.
        Try

            'eseguo la query
            cmdMySQL.ExecuteNonQuery()

            'restituisco valore
            bolReturn = True

        Catch ex As Exception
            MsgBox(Err.Description)
            bolReturn = False

        End Try

        'Chiudo il comando
        cmdMySQL.Dispose()

        'Chiudo la connessione
        connSQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Automatically completes the first step of acceptance id_acc when its position-1 lavorazione
    ''' uses a standard with inizio_lavorazione '1' and default_lavorazione 'P'. That row gets stato
    ''' 'F', today's date and time, the acceptance quantita as both start and worked quantity, zero
    ''' scrap and the current user. Then every control of that standard is copied into
    ''' lavorazione_controlli, and ControllaUltimaNormativa decides what happens to the remaining
    ''' steps. Reads run on connDB and writes go through clsSqlDB on connSQL, so both connections
    ''' must be usable.
    ''' </summary>
    Sub CambiaStatoNormativa(ByVal id_acc As Long)

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim sngnNor As New clsSqlDB
        Dim strInizioLav As String = String.Empty

        'Variabile locale
        Dim lngQnt As Long = 0
        Dim lngID_Lav As Long = 0
        Dim lngID_Nor As Long = 0

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Query
        cmdMySQL.Connection = connDB
        ' id_acc is a Long concatenated into the SQL. If no row passes the joins and filters,
        ' nothing is written and ControllaUltimaNormativa is not called.
        cmdMySQL.CommandText = "SELECT lavorazioni.id_sys, id_nor, quantita, default_lavorazione FROM accettazioni,  normative, lavorazioni WHERE lavorazioni.id_acc=accettazioni.id_sys AND lavorazioni.id_nor=normative.id_sys AND accettazioni.id_sys=" & id_acc & " AND lavorazioni.posizione=1 AND normative.inizio_lavorazione='1'"
        readMySQL = cmdMySQL.ExecuteReader

        'Controllo esistenza record
        If readMySQL.Read <> True Then
            ' Each early exit closes the reader and command and disposes connSQL before leaving,
            ' so no connection stays open.
            readMySQL.Close()
            cmdMySQL.Dispose()
            connSQL.Dispose()
            Exit Sub
        End If

        'Controlla se il tipo di lavorazione è prevista 
        If UCase(readMySQL("default_lavorazione")) <> "P" Then
            readMySQL.Close()
            cmdMySQL.Dispose()
            connSQL.Dispose()
            Exit Sub
        End If

        'Recupero il numero id_lavorazione
        lngID_Lav = readMySQL("id_sys")
        lngID_Nor = readMySQL("id_nor")

        'Recupero la quantità
        lngQnt = readMySQL("quantita")

        'Carico i dati del documento
        sngnNor.MySqlConnection = connSQL
        sngnNor.sqlTable = "lavorazioni"
        ' data gets today's date and ora the current time of day as text. qnt_inizio and
        ' qnt_lavorata both take the acceptance quantita, so the automatic step records no loss.
        sngnNor.sqlSetField("data", Today, clsSqlDB.sqlTipoDati.DataOra)
        sngnNor.sqlSetField("ora", TimeOfDay, clsSqlDB.sqlTipoDati.Testo)
        sngnNor.sqlSetField("qnt_inizio", lngQnt, clsSqlDB.sqlTipoDati.Numerico)
        sngnNor.sqlSetField("qnt_lavorata", lngQnt, clsSqlDB.sqlTipoDati.Numerico)
        sngnNor.sqlSetField("qnt_scarto", "0", clsSqlDB.sqlTipoDati.Numerico)
        sngnNor.sqlSetField("id_col", m_Login_Id, clsSqlDB.sqlTipoDati.Numerico)
        sngnNor.sqlSetField("stato", "F", clsSqlDB.sqlTipoDati.Testo)
        sngnNor.sqlSetWhere("id_sys", lngID_Lav, clsSqlDB.sqlTipoDati.Numerico)
        ' The reader on connDB is still open at this point. The update goes over connSQL, a
        ' separate connection, so the open reader does not block it.
        sngnNor.sqlUpdate()

        'Ccamniamo lacomand
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Carico i controlli della prima normativa
        cmdMySQL = New MySqlCommand
        ' The previous reader on connDB was closed just above, so the shared connection is free
        ' for this new reader.
        cmdMySQL.Connection = connDB
        cmdMySQL.CommandText = "SELECT * " & _
                               " FROM normative_controlli, controlli_normativa " & _
                               " WHERE normative_controlli.id_con=controlli_normativa.id_sys AND normative_controlli.id_nor=" & lngID_Nor & _
                               " ORDER BY normative_controlli.posizione"

        'Inserimento dei controlli
        readMySQL = cmdMySQL.ExecuteReader
        ' One lavorazione_controlli row is inserted per control of the standard, in posizione
        ' order. val1 to val4 are copied into valore1 to valore4, with zero scrap and an empty
        ' note.
        While readMySQL.Read

            'Inserimento dei controlli
            sngnNor = New clsSqlDB
            sngnNor.MySqlConnection = connSQL
            sngnNor.sqlTable = "lavorazione_controlli"
            sngnNor.sqlSetField("id_lav", lngID_Lav, clsSqlDB.sqlTipoDati.Numerico)
            sngnNor.sqlSetField("id_con", readMySQL("id_con"), clsSqlDB.sqlTipoDati.Numerico)
            sngnNor.sqlSetField("valore1", readMySQL("val1"), clsSqlDB.sqlTipoDati.Testo)
            sngnNor.sqlSetField("valore2", readMySQL("val2"), clsSqlDB.sqlTipoDati.Testo)
            sngnNor.sqlSetField("valore3", readMySQL("val3"), clsSqlDB.sqlTipoDati.Testo)
            sngnNor.sqlSetField("valore4", readMySQL("val4"), clsSqlDB.sqlTipoDati.Testo)
            sngnNor.sqlSetField("qnt_scarto", "0", clsSqlDB.sqlTipoDati.Numerico)
            sngnNor.sqlSetField("note", "", clsSqlDB.sqlTipoDati.Testo)
            sngnNor.sqlInsert()

        End While

        'Chiudo i comandi
        readMySQL.Close()
        cmdMySQL.Dispose()
        connSQL.Dispose()

        'Controllo ultima norma
        ControllaUltimaNormativa(id_acc, lngQnt)

    End Sub

    ''' <summary>
    ''' After a step finishes, looks for a lavorazioni row of id_acc whose stato is not 'F'. If one
    ''' exists, the first row the server returns is set to stato 'C'; there is no ORDER BY, so row
    ''' order on the server decides which open step is picked. If none remains, the accettazioni row
    ''' is set to 'F' with qnt_lavorata. As in CambiaStatoNormativa, the read uses connDB and the
    ''' write uses connSQL.
    ''' </summary>
    Sub ControllaUltimaNormativa(ByVal id_acc As Long, ByVal qnt_lavorata As Long)

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim sngnNor As New clsSqlDB
        Dim strInizioLav As String = String.Empty
        Dim Posizione As String = String.Empty

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Query
        cmdMySQL.Connection = connDB
        cmdMySQL.CommandText = "SELECT id_sys, posizione FROM lavorazioni " & _
                               " WHERE id_acc=" & id_acc & " AND  stato<>'F'"
        readMySQL = cmdMySQL.ExecuteReader

        'Controllo esistenza record
        If readMySQL.Read = True Then

            'Controlla se il tipo di lavorazione è prevista 
            sngnNor.MySqlConnection = connSQL
            sngnNor.sqlTable = "lavorazioni"
            sngnNor.sqlSetField("stato", "C", clsSqlDB.sqlTipoDati.Testo)
            ' Matching on both id_sys and posizione makes the update hit exactly the row just
            ' read.
            sngnNor.sqlSetWhere("id_sys", readMySQL("id_sys"), clsSqlDB.sqlTipoDati.Numerico)
            sngnNor.sqlSetAnd("posizione", readMySQL("posizione"), clsSqlDB.sqlTipoDati.Numerico)
            sngnNor.sqlUpdate()

        Else

            'Finisco la lavorazione perchè sn esiste
            sngnNor.MySqlConnection = connSQL
            sngnNor.sqlTable = "accettazioni"
            sngnNor.sqlSetField("stato", "F", clsSqlDB.sqlTipoDati.Testo)
            sngnNor.sqlSetField("qnt_lavorata", qnt_lavorata, clsSqlDB.sqlTipoDati.Numerico)
            sngnNor.sqlSetWhere("id_sys", id_acc, clsSqlDB.sqlTipoDati.Numerico)
            sngnNor.sqlUpdate()

        End If

        'Chiudo i comandi
        readMySQL.Close()
        cmdMySQL.Dispose()
        connSQL.Dispose()

    End Sub

    ''' <summary>
    ''' Returns the ragione of the clienti row, or Nothing when the id is missing.
    ''' </summary>
    Function GetCliente(ByVal sID As String) As String

        'Gestione dell'errore
        Dim sngClienti As New clsSqlDB
        Dim strOrd As String = String.Empty

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strCodice As String = String.Empty

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT * FROM clienti WHERE id_sys=@id"
        cmdSQL.Parameters.AddWithValue("@id", sID)

        'Se il record esiste
        readSQL = cmdSQL.ExecuteReader
        If readSQL.Read = True Then
            GetCliente = readSQL("ragione")

        Else
            GetCliente = Nothing

        End If

        'Chiudo
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

    End Function

    ''' <summary>
    ''' Returns True unless the customer's Disattivo equals 1. bolReturn starts True, so a missing
    ''' customer counts as active.
    ''' </summary>
    Function GetClienteIsAttivo(ByVal sID As String) As Boolean

        'Gestione dell'errore
        Dim sngClienti As New clsSqlDB
        Dim strOrd As String = String.Empty

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strCodice As String = String.Empty

        Dim bolReturn As Boolean = True

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT * FROM clienti WHERE id_sys=@id"
        cmdSQL.Parameters.AddWithValue("@id", sID)

        'Se il record esiste
        readSQL = cmdSQL.ExecuteReader

        'Lettura record
        If readSQL.Read = True Then
            ' Only the value 1 deactivates. 0 or any other number leaves the customer active.
            If readSQL("Disattivo") = 1 Then
                bolReturn = False
            Else
                bolReturn = True
            End If
        End If

        'Chiudo
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Reads Raggruppa_Ordini into an Integer and returns it as Boolean: 0 gives False and any
    ''' other number True. A missing customer gives False.
    ''' </summary>
    Function GetClienteRaggruppaOrdini(ByVal sID As String) As Boolean

        'Gestione dell'errore
        Dim sngClienti As New clsSqlDB
        Dim strOrd As String = String.Empty

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strCodice As String = String.Empty

        Dim intReturn As Integer = 0

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT Raggruppa_Ordini" & _
                             " FROM clienti " & _
                             " WHERE id_sys=@id"
        cmdSQL.Parameters.AddWithValue("@id", sID)

        'Se il record esiste
        readSQL = cmdSQL.ExecuteReader

        'Lettura record
        If readSQL.Read = True Then
            intReturn = readSQL("Raggruppa_Ordini")
        Else
            intReturn = 0
        End If

        'Chiudo
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return intReturn

    End Function

    ''' <summary>
    ''' Returns True only when ordine_obbligatorio is exactly 1. 0, any other value, or a missing
    ''' customer give False.
    ''' </summary>
    Function GetClienteOrdineObbligatorio(ByVal sID As String) As Boolean

        'Gestione dell'errore
        Dim sngClienti As New clsSqlDB
        Dim strOrd As String = String.Empty

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strCodice As String = String.Empty

        Dim bolReturn As Boolean = True

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT ordine_obbligatorio" & _
                             " FROM clienti " & _
                             " WHERE id_sys=@id"
        cmdSQL.Parameters.AddWithValue("@id", sID)

        'Se il record esiste
        readSQL = cmdSQL.ExecuteReader

        'Lettura record
        If readSQL.Read = True Then
            If readSQL("ordine_obbligatorio") = 1 Then
                bolReturn = True
            Else
                bolReturn = False
            End If
        Else
            bolReturn = False
        End If

        'Chiudo
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Returns the descrizione of the programmi row, or Nothing when the id is missing.
    ''' </summary>
    Function GetProgramma(ByVal sID As String) As String

        'Gestione dell'errore
        Dim sngClienti As New clsSqlDB
        Dim strOrd As String = String.Empty

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader
        Dim strProg As String = String.Empty

        'Preparo la connessione
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Preparo il comando
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT * FROM programmi WHERE id_sys=@id"
        cmdSQL.Parameters.AddWithValue("@id", sID)

        'Se il record esiste
        readSQL = cmdSQL.ExecuteReader
        If readSQL.Read = True Then
            strProg = readSQL("descrizione")

        Else
            strProg = Nothing

        End If

        'Chiudo
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return strProg

    End Function

    ''' <summary>
    ''' Fills a DevExpress LookUpEdit with id and description pairs from sTable, sorted by the
    ''' description column and optionally preceded by a blank entry. sWhere is inserted verbatim
    ''' between the table name and ORDER BY, so it must bring its own WHERE keyword, e.g. "WHERE
    ''' flag='A'". The lookup shows only the description and uses the hidden id column as its value.
    ''' </summary>
    Sub CompilaCombo(ByRef cmb As DevExpress.XtraEditors.LookUpEdit, ByVal sTable As String, ByVal sCampoID As String, ByVal sCampoDescrizione As String, _
                     Optional ByVal sWhere As String = "", Optional ByVal bolVuoto As Boolean = True, _
                     Optional sVuoto As String = "")

        'Gestione dell'errore
        Dim cmdMySQL As MySql.Data.MySqlClient.MySqlCommand
        Dim readMySQL As MySql.Data.MySqlClient.MySqlDataReader
        Dim tabDati As DataTable
        Dim connMySQL As New MySql.Data.MySqlClient.MySqlConnection

        'Istanzio i dataTable e command
        cmdMySQL = New MySqlCommand
        tabDati = New DataTable

        'Apro l'istanza al database
        connMySQL.ConnectionString = m_ConnectionString
        connMySQL.Open()

        'Query al database
        cmdMySQL.Connection = connMySQL
        cmdMySQL.CommandText = "SELECT * FROM " & sTable & " " & sWhere & "  ORDER BY " & sCampoDescrizione

        'Restituzione del valore
        readMySQL = cmdMySQL.ExecuteReader

        'Carica la prima riga aggiuntiva
        tabDati.Columns.Add(sCampoID)
        tabDati.Columns.Add(sCampoDescrizione)
        ' The blank entry uses id 0 and the sVuoto text. It is added before the data rows, so it
        ' sits at index 0 whatever order the query returns.
        If bolVuoto = True Then tabDati.LoadDataRow(New Object() {0, sVuoto}, True)

        'Caricamento sulla griglia
        While readMySQL.Read = True

            'Carica la griglia con la risposta MySQL
            tabDati.LoadDataRow(New Object() {readMySQL(sCampoID), readMySQL(sCampoDescrizione)}, True)

        End While

        'Colonne della combo
        cmb.Properties.BeginUpdate()
        cmb.Properties.DataSource = tabDati
        ' PopulateColumns builds one lookup column per DataTable column, which is what lets the id
        ' column be hidden by name on the next line.
        cmb.Properties.PopulateColumns()
        cmb.Properties.Columns(sCampoID).Visible = False
        cmb.Properties.DisplayMember = sCampoDescrizione
        cmb.Properties.ValueMember = sCampoID
        cmb.Properties.ShowFooter = False
        cmb.Properties.ShowHeader = False
        cmb.Properties.ShowPopupShadow = False
        ' Index 0 is the blank entry when bolVuoto is True, otherwise the first row in description
        ' order.
        cmb.ItemIndex = 0
        cmb.Properties.EndUpdate()

        'Chiudo tutto
        readMySQL.Close()
        cmdMySQL.Dispose()
        connMySQL.Close()
        connMySQL.Dispose()

    End Sub

    ''' <summary>
    ''' Adds Qnt to quantita_ric of one ordini_partnumber row. The addition happens in SQL, so it
    ''' builds on the stored value at update time. A negative Qnt subtracts, e.g. 10 with -3 leaves
    ''' 7. There is no error handler.
    ''' </summary>
    Sub AggiornaQNTOrdine(ByVal id_sys As Long, ByVal Qnt As Long)

        'Gestione dell'errore
        Dim connMySQL As New MySql.Data.MySqlClient.MySqlConnection
        Dim cmdMySQL As MySql.Data.MySqlClient.MySqlCommand

        'Imposto l'oggetto database
        connMySQL.ConnectionString = m_ConnectionString
        connMySQL.Open()

        'Inserimento dati
        cmdMySQL = New MySqlCommand
        cmdMySQL.Connection = connMySQL
        cmdMySQL.CommandText = "UPDATE ordini_partnumber" & _
                                " SET quantita_ric=quantita_ric + " & Qnt & _
                                " WHERE id_sys=" & id_sys
        cmdMySQL.ExecuteNonQuery()

        'Chiudo tutto
        cmdMySQL.Dispose()
        connMySQL.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes the lavorazioni of id_acc whose stato is not 'F', keeping finished steps. Rows with
    ''' a NULL stato are kept too, because NULL&lt;&gt;'F' is not true in SQL.
    ''' </summary>
    Sub EliminaLavorazioniAccettazione(ByVal id_acc As Long)

        'Gestione dell'errore
        Dim connMySQL As New MySql.Data.MySqlClient.MySqlConnection
        Dim cmdMySQL As MySql.Data.MySqlClient.MySqlCommand

        'Imposto l'oggetto database
        connMySQL.ConnectionString = m_ConnectionString
        connMySQL.Open()

        'Inserimento dati
        cmdMySQL = New MySqlCommand
        cmdMySQL.Connection = connMySQL
        cmdMySQL.CommandText = "DELETE FROM lavorazioni " & _
                               " WHERE id_acc=" & id_acc & " AND stato<>'F'"
        cmdMySQL.ExecuteNonQuery()

        'Chiudo tutto
        cmdMySQL.Dispose()
        connMySQL.Dispose()

    End Sub

    ''' <summary>
    ''' Opens frmSceltaDati in "PNL" mode filtered by customer and part number. The chosen row's
    ''' id_sys goes into txtID and, if txtDecs is given, its listino into txtDecs; cancelling clears
    ''' both. It performs the same steps as SceltaPartNumberListino.
    ''' </summary>
    Sub SceltaMagazzinoTipo(ByVal txtID As DevExpress.XtraEditors.TextEdit, _
                              ByVal id_cli As Long, ByVal id_par As Long, _
                              Optional ByVal txtDecs As DevExpress.XtraEditors.TextEdit = Nothing)

        'Gestione dell'errore
        Dim dlgRisposta As DialogResult
        Dim frmScelta As New frmSceltaDati
        Dim drSelection As DataRow = Nothing

        'Preparo la selezione della riga.
        If txtID.Visible = True Then txtID.Focus()

        'Visualizza la scelta del listino partnumber
        frmScelta.m_TipoRicerca = "PNL"
        frmScelta.m_FilterSearch = id_cli
        frmScelta.m_FilterSearchPlus = id_par
        ' ShowDialog blocks until the user picks or cancels. m_DataRowSelect is read only when the
        ' result is OK.
        dlgRisposta = frmScelta.ShowDialog

        'Recupero la selezione
        If dlgRisposta = Windows.Forms.DialogResult.OK Then
            drSelection = frmScelta.m_DataRowSelect
            txtID.Text = drSelection("id_sys")
            If Not txtDecs Is Nothing Then txtDecs.Text = drSelection("listino")

        Else
            txtID.Text = String.Empty
            If Not txtDecs Is Nothing Then txtDecs.Text = String.Empty

        End If

        frmScelta.Dispose()

    End Sub

    ''' <summary>
    ''' Lets the user pick one of the customer's listino rows for a part number. On OK the row's
    ''' id_sys goes to txtID and its listino to txtDecs if given; on cancel both are emptied. The
    ''' selection form is disposed on both paths.
    ''' </summary>
    Sub SceltaPartNumberListino(ByVal txtID As DevExpress.XtraEditors.TextEdit, _
                             ByVal id_cli As Long, ByVal id_par As Long, _
                             Optional ByVal txtDecs As DevExpress.XtraEditors.TextEdit = Nothing)

        'Gestione dell'errore
        Dim dlgRisposta As DialogResult
        Dim frmScelta As New frmSceltaDati
        Dim drSelection As DataRow = Nothing

        'Preparo la selezione della riga.
        If txtID.Visible = True Then txtID.Focus()

        'Visualizza la scelta del listino partnumber
        frmScelta.m_TipoRicerca = "PNL"
        frmScelta.m_FilterSearch = id_cli
        frmScelta.m_FilterSearchPlus = id_par
        dlgRisposta = frmScelta.ShowDialog

        'Recupero la selezione
        If dlgRisposta = Windows.Forms.DialogResult.OK Then
            drSelection = frmScelta.m_DataRowSelect
            txtID.Text = drSelection("id_sys")
            If Not txtDecs Is Nothing Then txtDecs.Text = drSelection("listino")

        Else
            txtID.Text = String.Empty
            If Not txtDecs Is Nothing Then txtDecs.Text = String.Empty

        End If

        frmScelta.Dispose()

    End Sub

    ''' <summary>
    ''' Upserts the listino for a part number and customer in partnumber_clienti. It looks up an
    ''' existing row id and updates that row, or inserts a new row when none is found. With several
    ''' existing rows for the pair, only the first one read is updated.
    ''' </summary>
    Sub AggiornaListinoClienti(ByVal id_par As Long, ByVal id_cli As Long, ByVal nPrezzo As Decimal)

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdMySQL As MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim sngUpd As New clsSqlDB

        'Variabili locali
        Dim lngID_Cli As Long = 0

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Lettura della riga
        cmdMySQL = New MySqlCommand
        cmdMySQL.Connection = connSQL
        cmdMySQL.CommandText = "SELECT id_sys " & _
                                " FROM  partnumber_clienti" & _
                                " WHERE id_par=" & id_par & " AND id_cli=" & id_cli
        readMySQL = cmdMySQL.ExecuteReader

        'Recupero il programma
        If readMySQL.Read = True Then
            lngID_Cli = readMySQL("id_sys")
        End If

        'Chiudo il query
        cmdMySQL.Dispose()
        readMySQL.Close()

        'Carico i dati del documento
        sngUpd.MySqlConnection = connSQL
        sngUpd.sqlTable = "partnumber_clienti"
        sngUpd.sqlSetField("id_par", id_par, clsSqlDB.sqlTipoDati.Numerico)
        sngUpd.sqlSetField("id_cli", id_cli, clsSqlDB.sqlTipoDati.Numerico)
        sngUpd.sqlSetField("listino", nPrezzo, clsSqlDB.sqlTipoDati.Numerico)

        'Aggiornamento dei dati.
        If lngID_Cli = 0 Then
            sngUpd.sqlInsert()
        Else
            sngUpd.sqlSetWhere("id_sys", lngID_Cli, clsSqlDB.sqlTipoDati.Numerico)
            sngUpd.sqlUpdate()
        End If

        'Chiudo le connessioni
        connSQL.Dispose()

    End Sub

    ''' <summary>
    ''' Sums qnt_spedita over bolle_item lines for this id_acc and id_lav pair. Unlike getQntSpedite
    ''' it does not join bolle, so lines of every id_for count. No lines give NULL, which ToString
    ''' and Val turn into 0.
    ''' </summary>
    Function getQntSpedita(ByVal id_acc As Long, ByVal id_lav As Long) As Long

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader

        'Variabili locali
        Dim strReturn As Long = 0

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Convalida della query
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT sum(qnt_spedita) AS TOT " & _
                             " FROM bolle_item " & _
                             " WHERE id_acc=" & id_acc & _
                             " AND id_lav=" & id_lav

        'Recupero il valore
        readSQL = cmdSQL.ExecuteReader
        If readSQL.Read = True Then
            strReturn = Val(readSQL("TOT").ToString)
        End If

        'Chiusura recordSet
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return strReturn

    End Function

    ''' <summary>
    ''' Returns a supplier price for the first bolle_item line of id_acc and id_lav, taken from the
    ''' linked part number. Lines whose bolle has id_for 39 use pallinatura_euro_1 when it is
    ''' non-zero, otherwise pallinatura_euro reduced by 10 percent. Every other supplier gets
    ''' pallinatura_euro. The result is 0 when no line matches.
    ''' </summary>
    Function getPrezzoFornitore(ByVal id_acc As Long, ByVal id_lav As Long) As Decimal

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader

        'Variabili locali
        Dim lngReturn As Decimal = 0

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Convalida della query
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT bolle_item.id_sys, bolle_item.id_lav, bolle_item.id_acc, bolle.anno, bolle.numero, accettazioni.id_par, accettazioni.riferimento_ciclo, " & _
                             " accettazioni.quantita, bolle_item.qnt_spedita, bolle_item.note, partnumber.pallinatura_euro, " & _
                             " partnumber.pallinatura_euro_1, partnumber.pallinatura_euro AS PrezzoFornitore, bolle.id_for " & _
                             " FROM accettazioni, bolle_item, bolle, partnumber " & _
                             " WHERE bolle_item.id_acc=accettazioni.id_sys " & _
                             " AND accettazioni.id_par=partnumber.id_sys " & _
                             " AND bolle_item.id_bol=bolle.id_sys " & _
                             " AND bolle_item.id_acc=" & id_acc & " AND bolle_item.id_lav = " & id_lav

        'Recupero il valore
        readSQL = cmdSQL.ExecuteReader
        If readSQL.Read = True Then

            'Controllo il fornitore con prezzo dedicato
            If readSQL("id_for") = 39 Then

                'Manipolo il prezzo per recupero spedizione incasso
                If readSQL("pallinatura_euro_1") = 0 Then
                    ' With pallinatura_euro 20.00 this gives 20.00 - 2.00 = 18.00.
                    lngReturn = readSQL("pallinatura_euro") - ((readSQL("pallinatura_euro") * 10) / 100)
                Else
                    ' FormatNumber rounds to two decimals by producing text in the current
                    ' culture's format, which is then converted back to Decimal.
                    lngReturn = FormatNumber(readSQL("pallinatura_euro_1"), 2)
                End If
            Else

                'Per tutti gli altri
                lngReturn = FormatNumber(readSQL("pallinatura_euro"), 2)

            End If
        End If

        'Chiusura recordSet
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return lngReturn

    End Function

    ''' <summary>
    ''' Returns True when no active invoice of the same year is dated after sDataFattura, so the new
    ''' date keeps invoice dates in order within the year. The test is strictly greater, so same-day
    ''' invoices are allowed. Example: with the latest active invoice on day 10 of a month, day 9
    ''' gives False and day 10 or later gives True.
    ''' </summary>
    Function getDataFatturaOK(ByVal sDataFattura As Date) As Boolean

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim bolReturn As Boolean = False

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Convalida della query
        cmdSQL.Connection = connSQL
        ' The year is compared through year(data). The yyyy-MM-dd literal reads the same under any
        ' regional setting.
        cmdSQL.CommandText = "Select id_sys " & _
                               " FROM fatture " & _
                               " WHERE year(data)='" & sDataFattura.Year & "' AND data> '" & Format(sDataFattura, "yyyy-MM-dd") & "' AND flag='A'"

        'Recupero il valore
        Dim readSQL As MySqlDataReader = cmdSQL.ExecuteReader
        If readSQL.Read = True Then
            bolReturn = False
        Else
            bolReturn = True
        End If

        'Chiusura recordSet
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return bolReturn

    End Function

    ''' <summary>
    ''' Returns the highest listino in materiali_listino_clienti for the material and customer,
    ''' rounded to two decimals through FormatNumber, or 0 when there is none.
    ''' getPrezzoMaterialeFornitore below does the same for materiali_listino_fornitori and id_for.
    ''' </summary>
    Function getPrezzoMaterialeCliente(ByVal id_mat As Long, ByVal id_cli As Long) As Decimal

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader

        'Variabili locali
        Dim curReturn As Decimal = 0

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT listino" & _
                             " FROM materiali_listino_clienti " & _
                             " WHERE id_mat=" & id_mat & " AND id_cli=" & id_cli & _
                             " ORDER BY listino DESC"
        readSQL = cmdSQL.ExecuteReader

        'Lettura LISTINO
        If readSQL.Read = True Then
            curReturn = readSQL("listino")
        End If

        'Chiudog e db
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return FormatNumber(curReturn, 2)

    End Function

    Function getPrezzoMaterialeFornitore(ByVal id_mat As Long, ByVal id_for As Long) As Decimal

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader

        'Variabili locali
        Dim curReturn As Decimal = 0

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT listino" & _
                             " FROM materiali_listino_fornitori " & _
                             " WHERE id_mat=" & id_mat & " AND id_for=" & id_for & _
                             " ORDER BY listino DESC"
        readSQL = cmdSQL.ExecuteReader

        'Lettura LISTINO
        If readSQL.Read = True Then
            curReturn = readSQL("listino")
        End If

        'Chiudo g e db
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return FormatNumber(curReturn, 2)

    End Function

    ''' <summary>
    ''' Gives the next test report number for dData's year as the count of that year's test_report
    ''' rows plus 1, e.g. three rows give 4. It counts rows with no flag filter, so every row dated
    ''' in that year is included. On any failure the starting value 1 is returned.
    ''' </summary>
    Function getNumeroTestReport(ByVal dData As Date) As Long

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader

        'Variabili locali
        Dim strReturn As Integer = 1

        'Gestione errore
        On Error Resume Next

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT count(id_sys) as TOT" & _
                              " FROM test_report" & _
                              " WHERE YEAR(data)=" & dData.Year
        readSQL = cmdSQL.ExecuteReader

        'Lettura totale
        If readSQL.Read = True Then
            ' TOT is numeric, so + 1 is arithmetic rather than concatenation.
            strReturn = readSQL("TOT") + 1
        End If

        'Chiudo g e db
        connSQL.Close()
        connSQL.Dispose()
        readSQL.Close()
        cmdSQL.Dispose()

        'Restituisco il valore
        Return strReturn

    End Function

    ''' <summary>
    ''' Returns the stock of a material in one depot as the SUM of quantita over its
    ''' materiali_documenti_item rows. The Decimal total is narrowed to Long on return, so
    ''' fractional stock is rounded to a whole number.
    ''' </summary>
    Function getDisponibilitaMaterialeDeposito(ByVal id_mat As Long, ByVal id_dep As String) As Long

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader

        'Variabili locali
        Dim strReturn As Decimal = 0

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Convalida della query
        cmdSQL.Connection = connSQL
        ' id_mat is a Long concatenated into the SQL. id_dep is a String and is bound as @id_dep.
        cmdSQL.CommandText = "SELECT SUM(quantita) AS QNT " & _
                             " FROM materiali_documenti_item " & _
                             " WHERE id_mat=" & id_mat & " AND id_dep=@id_dep"
        cmdSQL.Parameters.AddWithValue("@id_dep", id_dep)

        'Recupero il valore
        readSQL = cmdSQL.ExecuteReader
        ' No movement in the depot gives a NULL sum, which stays 0.
        If readSQL.Read = True AndAlso Not IsDBNull(readSQL("QNT")) Then
            strReturn = readSQL("QNT").ToString
        End If

        'Chiusura recordSet
        readSQL.Close()
        cmdSQL.Dispose()
        connSQL.Dispose()

        'Restituisco il valore
        Return strReturn

    End Function

    ''' <summary>
    ''' Looks up a new part number code proposed in an offer and returns the offer's numero and data
    ''' as text, together with the code, description and price. When several offers contain the
    ''' code, the first row read is used. On a miss the text fields are empty and nPrezzo is "0".
    ''' </summary>
    Function getPartnumberNew(ByVal sCodicePN As String) As strPartnumberNew

        'Gestione dell'errore
        Dim connSQL As New MySqlConnection
        Dim cmdSQL As New MySqlCommand
        Dim readSQL As MySqlDataReader

        'Apro la connessione al database
        connSQL.ConnectionString = m_ConnectionString
        connSQL.Open()

        'Esecuzione della query
        cmdSQL.Connection = connSQL
        cmdSQL.CommandText = "SELECT * " & _
                              " FROM  offerte, offerte_partnumber" & _
                              " WHERE offerte_partnumber.id_off=offerte.id_sys AND codice_par_new=@codice"
        cmdSQL.Parameters.AddWithValue("@codice", sCodicePN)
        readSQL = cmdSQL.ExecuteReader

        'Lettura totale
        If readSQL.Read = True Then
            ' data is converted to text with the PC's regional date format. The result reads "N°
            ' Offerta", then the number, "del" and the date.
            getPartnumberNew.sOfferta = "N° Offerta " & readSQL("numero") & " del " & readSQL("data")
            getPartnumberNew.sCodicePN = readSQL("codice_par_new")
            getPartnumberNew.sDescrizionePN = readSQL("desc_par_new")
            getPartnumberNew.nPrezzo = readSQL("prezzo")

        Else
            getPartnumberNew.sOfferta = String.Empty
            getPartnumberNew.sCodicePN = String.Empty
            getPartnumberNew.sDescrizionePN = String.Empty
            getPartnumberNew.nPrezzo = 0

        End If

        'Chiudo g e db
        connSQL.Dispose()
        readSQL.Close()
        cmdSQL.Dispose()

    End Function

#Region "Progressivi Database"

    ''' <summary>
    ''' Returns "anno/numero" of the progressivi row registered for sTipo and reference id nIdRif,
    ''' or an empty string when there is none. It runs on connDB, so dbConnOpen must have opened it
    ''' and no other reader may be open on it.
    ''' </summary>
    Function getProgressivoByID(ByVal sTipo As String, ByVal nIdRif As Long) As String

        'Gestione dell'errore
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim strRitorno As String = ""

        'Imposto la connessione e comandi
        cmdMySQL.Connection = connDB
        ' nIdRif is quoted and compared with id_rif. Only the first matching row is used.
        cmdMySQL.CommandText = "SELECT * FROM progressivi " & _
                               " WHERE tipo=@tipo AND id_rif='" & nIdRif & "'"
        cmdMySQL.Parameters.AddWithValue("@tipo", sTipo)
        readMySQL = cmdMySQL.ExecuteReader

        'Controllo il progressivo
        If readMySQL.Read = True Then

            'Restituzione del valore
            strRitorno = readMySQL("anno").ToString & "/" & readMySQL("numero").ToString

        End If

        'Chiusura recordset
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return strRitorno

    End Function

    ''' <summary>
    ''' Gives the next numero for sTipo as MAX(numero) over all its rows plus 1. The query ignores
    ''' anno, so numbering continues across years. On connDB, like getProgressivoByID.
    ''' </summary>
    Function getProgressivoByTipo(ByVal sTipo As String) As Integer

        'Gestione dell'errore
        Dim cmdMySQL As New MySqlCommand
        Dim readMySQL As MySqlDataReader
        Dim strRitorno As Long = 1

        'Imposto la connessione e comandi
        cmdMySQL.Connection = connDB
        cmdMySQL.CommandText = "SELECT MAX(numero) AS Numero FROM progressivi " & _
                               " WHERE tipo=@tipo"
        cmdMySQL.Parameters.AddWithValue("@tipo", sTipo)
        readMySQL = cmdMySQL.ExecuteReader

        'Controllo il progressivo
        If readMySQL.Read = True Then

            'Restituzione del valore
            Try
                ' MAX over no rows is NULL, whose ToString is "", and Val("") is 0, so a tipo with
                ' no rows starts at 1.
                strRitorno = Val(readMySQL("numero").ToString) + 1
            Catch ex As Exception
                strRitorno = 1

            End Try

        End If

        'Chiusura recordset
        readMySQL.Close()
        cmdMySQL.Dispose()

        'Restituisco il valore
        Return strRitorno
    End Function

    ''' <summary>
    ''' Stores a new progressivi row for sTipo linked to nIdRif and returns it as year and number.
    ''' The year is always today's. Example: with a highest stored numero of 41 for sTipo, it
    ''' inserts 42 and returns the current year followed by "/42". Both the read and the insert use
    ''' connDB.
    ''' </summary>
    Function setProgressivo(ByVal sTipo As String, ByVal nAnno As Integer, ByVal nIdRif As Integer) As String

        'Gestione errore
        Dim sqlData As New clsSqlDB
        Dim intProgressivo As Integer = 0

        'Controllo progressivo
        intProgressivo = getProgressivoByTipo(sTipo)

        'Inserimento nuovo progressivo
        sqlData.MySqlConnection = connDB
        sqlData.sqlTable = "progressivi"
        sqlData.sqlSetField("tipo", sTipo, clsSqlDB.sqlTipoDati.Testo)
        sqlData.sqlSetField("id_rif", nIdRif, clsSqlDB.sqlTipoDati.Numerico)
        sqlData.sqlSetField("anno", Today.Year, clsSqlDB.sqlTipoDati.Numerico)
        sqlData.sqlSetField("numero", intProgressivo, clsSqlDB.sqlTipoDati.Numerico)
        sqlData.sqlInsert()

        'Gestione errore
        If sqlData.sqlErrorNumber <> 0 Then
            MsgBox(sqlData.sqlErrorDescription, MsgBoxStyle.Exclamation)
        End If

        sqlData = Nothing

        'Restituzione progressivo (the number just stored: getProgressivoByTipo already gave MAX + 1)
        Return Today.Year.ToString & "/" & intProgressivo.ToString

    End Function

#End Region

End Module
