Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Stand-in for the code reader maker's communication library (WelHwComDll), which can't be had
''' here. Mono's SerialPort can't open a pseudo-terminal, so COM n is carried over TCP to the
''' address in the environment variable WELHWCOM_COM&lt;n&gt; (for example 127.0.0.1:9101). The line
''' settings (baud rate, data bits, stop bits, parity, flow control) are taken and unused over TCP.
''' Frames are STX text ETX. Return codes: -1 the port can't be opened, -2 the connection is gone,
''' -3 no complete frame within the wait, -4 the device's failed read (NAK) or an unexpected reply,
''' -5 the image file can't be written.
''' </summary>
Module WelHwComDll
    Private Const STX As Byte = &H2
    Private Const ETX As Byte = &H3
    Private ReadOnly NAK_FRAME As String = ChrW(&H2) & ChrW(&H15) & ChrW(&H3)

    Private Class ComPort
        Public Client As TcpClient
        Public WaitMs As Integer                    '1フレームの受信待ち時間(ms)
        Public Received As New List(Of Byte)        '受信済み・未読のバイト
    End Class

    Private prvPorts As New Dictionary(Of Integer, ComPort)
    Private prvNextHandle As Integer = 0

    Public Function WelHwCom_PortOpen(ByVal aIntPort As Integer, ByVal aIntBaud As Integer, ByVal aIntDataBit As Integer, ByVal aIntStopBit As Integer, ByVal aIntParity As Integer, ByVal aIntFlow As Integer, ByVal aIntWait As Integer) As Integer
        Dim strAddr As String = Environment.GetEnvironmentVariable("WELHWCOM_COM" & aIntPort.ToString())
        Dim intPortNo As Integer
        If String.IsNullOrEmpty(strAddr) OrElse strAddr.LastIndexOf(":"c) < 0 OrElse
                Not Integer.TryParse(strAddr.Substring(strAddr.LastIndexOf(":"c) + 1), intPortNo) Then
            Return -1
        End If
        Dim port As New ComPort With {.Client = New TcpClient(), .WaitMs = aIntWait}
        Try
            port.Client.Connect(strAddr.Substring(0, strAddr.LastIndexOf(":"c)), intPortNo)
        Catch ex As SocketException
            port.Client.Close()
            Return -1
        End Try
        prvNextHandle += 1
        prvPorts(prvNextHandle) = port
        Return prvNextHandle
    End Function

    Public Function WelHwCom_ComCancel(ByVal aIntHandle As Integer) As Integer
        ' No I/O is left pending between calls over TCP, so there is nothing to cancel.
        Return If(prvPorts.ContainsKey(aIntHandle), 0, -2)
    End Function

    Public Function WelHwCom_ComClear(ByVal aIntHandle As Integer) As Integer
        If Not prvPorts.ContainsKey(aIntHandle) Then
            Return -2
        End If
        Dim intRet As Integer
        Do
            intRet = Fill(prvPorts(aIntHandle), 0)
        Loop While intRet > 0
        prvPorts(aIntHandle).Received.Clear()
        Return If(intRet < 0, intRet, 0)
    End Function

    Public Function WelHwCom_PortClose(ByVal aIntHandle As Integer) As Integer
        If Not prvPorts.ContainsKey(aIntHandle) Then
            Return -2
        End If
        prvPorts(aIntHandle).Client.Close()
        prvPorts.Remove(aIntHandle)
        Return 0
    End Function

    Public Function vbWelHwCom_CmndSend(ByVal aIntHandle As Integer, ByVal aStrCmnd As String) As Integer
        If Not prvPorts.ContainsKey(aIntHandle) Then
            Return -2
        End If
        Dim bytes As Byte() = Encoding.Default.GetBytes(aStrCmnd)
        Try
            prvPorts(aIntHandle).Client.GetStream().Write(bytes, 0, bytes.Length)
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is ObjectDisposedException
            Return -2
        End Try
        Return bytes.Length
    End Function

    Public Function vbWelHwCom_ResponseRecv(ByVal aIntHandle As Integer, ByRef aStrResp As String, ByVal aIntSize As Integer) As Integer
        If Not prvPorts.ContainsKey(aIntHandle) Then
            Return -2
        End If
        Return ReadFrame(prvPorts(aIntHandle), prvPorts(aIntHandle).WaitMs, aStrResp)
    End Function

    ' The two text arguments are taken and unused: the callers pass them empty.
    Public Function vbWelHwCom_DataRecv(ByVal aIntHandle As Integer, ByRef aStrData As String, ByVal aIntSize As Integer, ByVal aStrPrefix As String, ByVal aStrSuffix As String) As Integer
        Dim intRet As Integer = vbWelHwCom_ResponseRecv(aIntHandle, aStrData, aIntSize)
        If intRet > 0 AndAlso aStrData = NAK_FRAME Then
            Return -4
        End If
        Return intRet
    End Function

    Public Function vbWelHwCom_ImageRecv(ByVal aIntHandle As Integer, ByVal aStrFile As String, ByRef aStrResp As String, ByVal aIntSize As Integer, ByVal aIntWaitSec As Integer) As Integer
        If Not prvPorts.ContainsKey(aIntHandle) Then
            Return -2
        End If
        Dim port As ComPort = prvPorts(aIntHandle)
        Dim dtLimit As DateTime = DateTime.Now.AddSeconds(aIntWaitSec)
        Dim intLen As Integer
        Dim intRet As Integer = ReadFrame(port, aIntWaitSec * 1000, aStrResp)
        If intRet <= 0 Then
            Return intRet
        End If
        ' 応答は STX IMG,バイト数 ETX、続いて画像ファイルのバイト列
        If Not aStrResp.StartsWith(ChrW(STX) & "IMG,") OrElse
                Not Integer.TryParse(aStrResp.Substring(5, aStrResp.Length - 6), intLen) OrElse intLen <= 0 Then
            Return -4
        End If
        Do While port.Received.Count < intLen
            intRet = FillUntil(port, dtLimit)
            If intRet < 0 Then
                Return intRet
            End If
        Loop
        Try
            File.WriteAllBytes(aStrFile, port.Received.GetRange(0, intLen).ToArray())
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
            Return -5
        Finally
            port.Received.RemoveRange(0, intLen)
        End Try
        Return intLen
    End Function

    ' 1フレーム（STX～ETX）を受信。STXより前のバイトは捨てる
    Private Function ReadFrame(ByVal port As ComPort, ByVal aIntWaitMs As Integer, ByRef aStrFrame As String) As Integer
        Dim dtLimit As DateTime = DateTime.Now.AddMilliseconds(aIntWaitMs)
        Do
            Dim intStart As Integer = port.Received.IndexOf(STX)
            If intStart < 0 Then
                port.Received.Clear()
            ElseIf intStart > 0 Then
                port.Received.RemoveRange(0, intStart)
            End If
            Dim intEnd As Integer = port.Received.IndexOf(ETX)
            If intEnd > 0 Then
                aStrFrame = Encoding.Default.GetString(port.Received.GetRange(0, intEnd + 1).ToArray())
                port.Received.RemoveRange(0, intEnd + 1)
                Return aStrFrame.Length
            End If
            Dim intRet As Integer = FillUntil(port, dtLimit)
            If intRet < 0 Then
                Return intRet
            End If
        Loop
    End Function

    ' 期限までに届いたバイトを受信済みに加える。戻り値は加えたバイト数、期限切れなら-3、切断なら-2
    Private Function FillUntil(ByVal port As ComPort, ByVal dtLimit As DateTime) As Integer
        Dim intRet As Integer = Fill(port, CInt(Math.Max(0, (dtLimit - DateTime.Now).TotalMilliseconds)))
        If intRet = 0 AndAlso DateTime.Now >= dtLimit Then
            Return -3
        End If
        Return intRet
    End Function

    ' 待ち時間内に届いたバイトを受信済みに加える。戻り値は加えたバイト数、切断なら-2
    Private Function Fill(ByVal port As ComPort, ByVal aIntWaitMs As Integer) As Integer
        Dim buf(65535) As Byte
        Try
            If Not port.Client.Client.Poll(aIntWaitMs * 1000, SelectMode.SelectRead) Then
                Return 0
            End If
            Dim intRead As Integer = port.Client.Client.Receive(buf)
            If intRead = 0 Then
                Return -2
            End If
            port.Received.AddRange(buf.Take(intRead))
            Return intRead
        Catch ex As Exception When TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
            Return -2
        End Try
    End Function
End Module
