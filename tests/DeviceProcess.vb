Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The device stand-in (stubs/CodeReader) run as its own process on a free port of 127.0.0.1,
''' with WELHWCOM_COM1 pointed at it; a test types into it as a user would.
''' </summary>
Public Class DeviceProcess
    Implements IDisposable

    Private ReadOnly prvProcess As Process
    Private ReadOnly prvLines As New List(Of String)

    Public Sub New()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim intPort As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Dim info As New ProcessStartInfo("mono", "CodeReader.exe " & intPort.ToString()) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True,
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        prvProcess = Process.Start(info)
        AddHandler prvProcess.OutputDataReceived, Sub(s, e)
                                                      If e.Data IsNot Nothing Then
                                                          SyncLock prvLines
                                                              prvLines.Add(e.Data)
                                                          End SyncLock
                                                      End If
                                                  End Sub
        prvProcess.BeginOutputReadLine()
        WaitLine("listening")
        Environment.SetEnvironmentVariable("WELHWCOM_COM1", "127.0.0.1:" & intPort.ToString())
    End Sub

    ''' <summary>A code read, NOREAD, or "" for the trigger button.</summary>
    Public Sub Type(ByVal line As String)
        prvProcess.StandardInput.WriteLine(line)
        prvProcess.StandardInput.Flush()
    End Sub

    ''' <summary>Waits until count lines of the device's output start with text.</summary>
    Public Sub WaitLine(ByVal text As String, Optional ByVal count As Integer = 1)
        Dim limit As DateTime = DateTime.Now.AddSeconds(20)
        Do While DateTime.Now < limit
            SyncLock prvLines
                If prvLines.Where(Function(l) l.StartsWith(text)).Count() >= count Then
                    Return
                End If
            End SyncLock
            Threading.Thread.Sleep(20)
        Loop
        Throw New TimeoutException("the device did not print " & text & ": " & String.Join(" | ", prvLines))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("WELHWCOM_COM1", Nothing)
        StopProcess(prvProcess)
    End Sub
End Class
