Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' A real SMTP server on a free port of 127.0.0.1: Debian's python3-aiosmtpd, storing each
''' message it receives in a Maildir under HOME.
''' </summary>
Public Class MailServer
    Implements IDisposable

    Public ReadOnly Port As Integer
    Private ReadOnly prvDir As String
    Private ReadOnly prvProcess As Process

    Public Sub New()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        prvDir = Path.Combine(Home, "mail" & Port.ToString())
        For Each sub_dir As String In {"cur", "new", "tmp"}
            Directory.CreateDirectory(Path.Combine(prvDir, sub_dir))
        Next
        prvProcess = Process.Start(New ProcessStartInfo("/usr/bin/python3",
            "-m aiosmtpd -n -l 127.0.0.1:" & Port.ToString() & " -c aiosmtpd.handlers.Mailbox " & prvDir) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' read, so that the server neither blocks on its output nor holds the runner's
        prvProcess.BeginOutputReadLine()
        prvProcess.BeginErrorReadLine()
        Dim limit As DateTime = DateTime.Now.AddSeconds(20)
        Do
            Try
                Using client As New TcpClient("127.0.0.1", Port)
                    Return
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Loop While DateTime.Now < limit
        Throw New TimeoutException("the SMTP server did not start")
    End Sub

    ''' <summary>The messages received so far, as their text with folded lines joined.</summary>
    Public Function Messages() As String()
        Return Directory.GetFiles(Path.Combine(prvDir, "new")).OrderBy(Function(f) File.GetLastWriteTime(f)).
            Select(Function(f) File.ReadAllText(f).Replace(vbCrLf, vbLf)).ToArray()
    End Function

    ''' <summary>Waits until count messages have come, and returns them.</summary>
    Public Function WaitMessages(ByVal count As Integer) As String()
        Dim limit As DateTime = DateTime.Now.AddSeconds(20)
        Do While Messages().Length < count AndAlso DateTime.Now < limit
            Threading.Thread.Sleep(100)
        Loop
        Assert.Equal(count, Messages().Length)
        Return Messages()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        StopProcess(prvProcess)
    End Sub
End Class
