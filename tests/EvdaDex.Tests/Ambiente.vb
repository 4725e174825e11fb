Imports System.Reflection
Imports System.Threading

''' <summary>
''' The program as it runs: Sub Main on its own UI thread (folders, connection, login as ADMIN,
''' UpdateDatabase, frmMDI shown), with the tests' work sent to that thread. Message boxes are
''' answered (Risposta) and their texts kept in Messaggi; a modal form of the program is handed
''' to Dialogo (or closed with Cancel when none is set).
''' </summary>
Public Module Ambiente

    Public Const Utente As String = "ADMIN"
    Public Const Password As String = "admin"

    Public ReadOnly Messaggi As New List(Of String)
    ''' <summary>Exceptions that reached the message loop (the program's unhandled ones).</summary>
    Public ReadOnly Eccezioni As New List(Of Exception)
    Public Risposta As DialogResult = DialogResult.Yes
    Public Dialogo As Action(Of Form)

    Private m_Host As Control
    Private m_Avviato As Boolean
    Private m_Thread As Thread
    Private ReadOnly m_Gestiti As New HashSet(Of Form)
    Private ReadOnly m_Lock As New Object

    ''' <summary>The program's main window (its default instance, on the UI thread).</summary>
    Public ReadOnly Property MDI As frmMDI
        Get
            Return EvdaDex.My.MyProject.Forms.frmMDI
        End Get
    End Property

    ''' <summary>Starts the program once (Sub Main) and waits for its main window.</summary>
    Public Sub Avvia()
        SyncLock m_Lock
            If m_Host IsNot Nothing Then Return
            Dim pronto As New ManualResetEvent(False)
            Dim t As New Thread(
                Sub()
                    AddHandler Application.ThreadException, Sub(o, ev)
                                                                 SyncLock Eccezioni
                                                                     Eccezioni.Add(ev.Exception)
                                                                 End SyncLock
                                                             End Sub
                    m_Host = New Control
                    m_Host.CreateControl()
                    Dim h = m_Host.Handle
                    Dim tmr As New Windows.Forms.Timer With {.Interval = 150}
                    AddHandler tmr.Tick, AddressOf ControllaDialoghi
                    tmr.Start()
                    AddHandler MDI.Shown, Sub()
                                                 m_Gestiti.Add(MDI)
                                                 pronto.Set()
                                             End Sub
                    mdlGenerale.Main()
                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            m_Thread = t
            AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf Chiudi
            If Not pronto.WaitOne(120000) Then Throw New TimeoutException("frmMDI non mostrato: " & String.Join(" | ", Messaggi))
            m_Avviato = True
        End SyncLock
    End Sub

    ''' <summary>At the end of the run the program closes its main window as Teleaggiornamento does
    ''' (m_ChiusuraForzata), so Sub Main returns and the process can end.</summary>
    Private Sub Chiudi(sender As Object, e As EventArgs)
        Try
            Dialogo = Sub(f) f.Close()
            m_Host.BeginInvoke(CType(Sub()
                                         m_ChiusuraForzata = True
                                         MDI.Close()
                                     End Sub, MethodInvoker))
            m_Thread.Join(10000)
        Catch
        End Try
    End Sub

    ''' <summary>The December greeting is closed; the login gets the ADMIN user.</summary>
    Private Sub Accedi(f As Form)
        If TypeOf f Is frmLogin Then
            Dim l = DirectCast(f, frmLogin)
            l.txtUser.Text = Utente
            l.txtPassword.Text = Password
            l.btnOK.PerformClick()
        Else
            f.Close()
        End If
    End Sub

    ''' <summary>Closes the tabs that earlier tests left open (all but Start), answering No to any
    ''' question, so that a test's document or report tab is not an older one brought forward.</summary>
    Public Sub ChiudiSchede()
        Avvia()
        Dim r = Risposta
        Risposta = DialogResult.No
        Try
            Esegui(Sub()
                       For Each d In MDI.TabbedView.Documents.ToList
                           If d.Form.Name <> "Start" Then d.Form.Close()
                       Next
                   End Sub)
        Finally
            Risposta = r
        End Try
        UltimiMessaggi()
    End Sub

    ''' <summary>Runs a on the program's UI thread; an exception there is thrown here.</summary>
    Public Sub Esegui(a As Action)
        Avvia()
        Dim errore As Exception = Nothing
        Dim fatto As New ManualResetEvent(False)
        ' without the caller's execution context, so the code runs with the culture Sub Main set
        Dim flusso = ExecutionContext.SuppressFlow()
        m_Host.BeginInvoke(CType(Sub()
                                     Try
                                         a()
                                     Catch ex As Exception
                                         errore = ex
                                     Finally
                                         fatto.Set()
                                     End Try
                                 End Sub, MethodInvoker))
        flusso.Undo()
        If Not fatto.WaitOne(60000) Then Throw New TimeoutException("operazione bloccata: " & String.Join(" | ", Messaggi))
        SyncLock Eccezioni
            If errore Is Nothing AndAlso Eccezioni.Count > 0 Then errore = Eccezioni(0)
            Eccezioni.Clear()
        End SyncLock
        If errore IsNot Nothing Then Throw New TargetInvocationException(errore.Message, errore)
    End Sub

    Public Function Esegui(Of T)(f As Func(Of T)) As T
        Dim r As T = Nothing
        Esegui(Sub() r = f())
        Return r
    End Function

    ''' <summary>Runs a with d answering the first modal form of the program that it opens.</summary>
    Public Sub EseguiConDialogo(a As Action, d As Action(Of Form))
        Dialogo = d
        Try
            Esegui(a)
        Finally
            Dialogo = Nothing
        End Try
    End Sub

    Private Sub ControllaDialoghi(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Visible OrElse m_Gestiti.Contains(f) Then Continue For
            Dim tipo = f.GetType
            If tipo.FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then
                m_Gestiti.Add(f)
                SyncLock Messaggi
                    Messaggi.Add(CStr(tipo.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                End SyncLock
                Dim pulsanti = CType(tipo.GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                Dim risultato = If(pulsanti = MessageBoxButtons.YesNo OrElse pulsanti = MessageBoxButtons.YesNoCancel, Risposta, DialogResult.OK)
                m_Host.BeginInvoke(CType(Sub() f.DialogResult = risultato, MethodInvoker))
            ElseIf f.Modal AndAlso tipo.Assembly IsNot GetType(Ambiente).Assembly Then
                m_Gestiti.Add(f)
                Dim d = Dialogo
                Dialogo = Nothing
                If Not m_Avviato Then d = AddressOf Accedi
                If d Is Nothing Then
                    SyncLock Messaggi
                        Messaggi.Add("[" & f.Name & "]")
                    End SyncLock
                    d = Sub(x) x.Close()
                End If
                m_Host.BeginInvoke(CType(Sub() d(f), MethodInvoker))
            End If
        Next
    End Sub

    ''' <summary>The texts of the message boxes shown since the last call.</summary>
    Public Function UltimiMessaggi() As String
        SyncLock Messaggi
            Dim s = String.Join(" | ", Messaggi)
            Messaggi.Clear()
            Return s
        End SyncLock
    End Function

    ''' <summary>A value that no other run has used, for names and codes typed in by a test.</summary>
    Public Function Unico(prefisso As String) As String
        Return prefisso & Guid.NewGuid.ToString("N").Substring(0, 8).ToUpper
    End Function

    ''' <summary>A one-value query on the program's database.</summary>
    Public Function Valore(sql As String, ParamArray parametri() As Object) As Object
        Avvia()
        Using cn As New MySql.Data.MySqlClient.MySqlConnection(m_ConnectionString)
            cn.Open()
            Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, cn)
                For i = 0 To parametri.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, parametri(i))
                Next
                Return cmd.ExecuteScalar
            End Using
        End Using
    End Function

    ''' <summary>A row typed in with SQL where the test needs it as it stands; returns its new id.</summary>
    Public Function Inserisci(sql As String, ParamArray parametri() As Object) As Long
        Return CLng(Valore(sql & "; SELECT LAST_INSERT_ID()", parametri))
    End Function

    ''' <summary>The open tab whose form has this name (Nothing if none).</summary>
    Public Function Scheda(nome As String) As Form
        Return Esegui(Function()
                          For i = 0 To MDI.TabbedView.Documents.Count - 1
                              If MDI.TabbedView.Documents(i).Form.Name = nome Then Return MDI.TabbedView.Documents(i).Form
                          Next
                          Return Nothing
                      End Function)
    End Function

End Module
