Imports System.Text
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread with a message loop, as the program does; a test hands
''' work to that thread and waits for what the forms do. Exceptions that reach the loop are kept
''' and fail the test that waits next.
''' </summary>
Module Ui
    Private prvHost As Control
    Private ReadOnly prvErrors As New List(Of Exception)

    Private Sub Start()
        If prvHost IsNot Nothing Then
            Return
        End If
        Dim ready As New ManualResetEvent(False)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    prvHost = New Control()
                                    prvHost.CreateControl()
                                Catch ex As Exception
                                    failure = ex
                                    ready.Set()
                                    Return
                                End Try
                                AddHandler Application.ThreadException, Sub(s, e)
                                                                            SyncLock prvErrors
                                                                                prvErrors.Add(e.Exception)
                                                                            End SyncLock
                                                                        End Sub
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.WaitOne()
        If failure IsNot Nothing Then
            prvHost = Nothing
            Throw New InvalidOperationException("the form thread could not start", failure)
        End If
    End Sub

    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Start()
        Return CType(prvHost.Invoke(f), T)
    End Function

    Public Sub Run(ByVal a As Action)
        Start()
        prvHost.Invoke(a)
    End Sub

    ''' <summary>Starts a on the form thread and returns at once, for a call that opens a modal dialog.</summary>
    Public Function Post(ByVal a As Action) As ManualResetEvent
        Dim done As New ManualResetEvent(False)
        Start()
        prvHost.BeginInvoke(Sub()
                                Try
                                    a()
                                Catch ex As Exception
                                    ' what escapes a modal dialog's loop ends here
                                    SyncLock prvErrors
                                        prvErrors.Add(ex)
                                    End SyncLock
                                End Try
                                done.Set()
                            End Sub)
        Return done
    End Function

    Public Sub WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal what As String = "condition", Optional ByVal seconds As Integer = 20)
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            SyncLock prvErrors
                If prvErrors.Count > 0 Then
                    Dim ex As Exception = prvErrors(0)
                    prvErrors.Clear()
                    Throw New Exception("unhandled on the form thread", ex)
                End If
            End SyncLock
            If Run(cond) Then
                Return
            End If
            Thread.Sleep(50)
        Loop While DateTime.Now < limit
        Throw New TimeoutException("waited for " & what)
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Dim frm As T = Nothing
        WaitFor(Function()
                    frm = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                    Return frm IsNot Nothing
                End Function, GetType(T).Name)
        Return frm
    End Function

    ''' <summary>The message box a form shows, as its text; closing it lets the form go on.</summary>
    Public Function CloseMessageBox() As String
        Dim text As String = ""
        WaitFor(Function()
                    Dim box As Form = MessageBoxOpen()
                    If box Is Nothing Then
                        Return False
                    End If
                    ' Mono's message box draws its text itself, from this field
                    text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                    box.Close()
                    Return True
                End Function, "a message box")
        Return text
    End Function

    ''' <summary>The open message box, or Nothing; call it on the form thread.</summary>
    Public Function MessageBoxOpen() As Form
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
    End Function

    ''' <summary>Closes what a failed test left open.</summary>
    Public Sub CloseAll()
        Run(Sub()
                For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    frm.Dispose()
                Next
            End Sub)
        ' what the disposed forms' handlers still throw belongs to the test that left them
        Thread.Sleep(300)
        Run(Sub() Application.DoEvents())
        SyncLock prvErrors
            prvErrors.Clear()
        End SyncLock
    End Sub
End Module

''' <summary>
''' The settings folder under HOME, laid anew for each test from the INI text it gives; the
''' program's globals are then loaded from it by GetGlobalData, as frmMain's Load does.
''' </summary>
Module Settings
    Public ReadOnly Home As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    Public ReadOnly IniFile As String = Path.Combine(Home, APP_FOLDER, APP_FOLDER & ".ini")

    Public Sub Fresh(ByVal ini As String)
        Ui.CloseAll()
        For Each dir As String In {Path.Combine(Home, APP_FOLDER), Path.Combine(Home, "logs"), Path.Combine(Home, "img")}
            If Directory.Exists(dir) Then
                Directory.Delete(dir, True)
            End If
        Next
        Directory.CreateDirectory(Path.Combine(Home, APP_FOLDER))
        File.WriteAllText(IniFile, ini.Replace("~", Home), Encoding.Default)
        GetGlobalData()
        gSetLogFile.Clear()
    End Sub

    ''' <summary>The value of key in [section] as the INI file holds it, or Nothing.</summary>
    Public Function IniValue(ByVal section As String, ByVal key As String) As String
        Dim inSection As Boolean = False
        For Each line As String In File.ReadAllLines(IniFile, Encoding.Default)
            If line.StartsWith("[") Then
                inSection = line = "[" & section & "]"
            ElseIf inSection AndAlso line.StartsWith(key & "=") Then
                Return line.Substring(key.Length + 1)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>frmMain shown as the program shows it at the start.</summary>
    Public Function ShowMain() As frmMain
        Return Ui.Run(Function()
                          Dim main As New frmMain()
                          main.Show()
                          Return main
                      End Function)
    End Function
End Module

''' <summary>The helper processes a test starts, stopped by their id when it ends.</summary>
Module Processes
    Public Sub StopProcess(ByVal proc As Process)
        If Not proc.HasExited Then
            proc.Kill()
            proc.WaitForExit()
        End If
        proc.Dispose()
    End Sub
End Module
