Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Threading

''' <summary>
''' Stand-in for the handheld code reader with a camera, which can't be had here. It listens on
''' 127.0.0.1 at the port given on its command line, takes one connection at a time (the
''' WelHwComDll stand-in's COM port), and answers its frames (STX text ETX):
'''   IMGSIZE,width,height                  → ACK
'''   IMGSNP,trigger,beep,led,gain,exposure → ACK at once, or after the trigger button when trigger is 1
'''   IMGSHP,format,quality,rotation,gray,white,histogram,noise → IMG,byte count, then the image file
'''   anything else                         → NAK
''' Standard input: a line of text is a code read (sent as STX code ETX), NOREAD a failed read
''' (STX NAK ETX), an empty line the trigger button; the end of input ends the program. The image
''' is drawn at the requested size with the last code on it, as JPEG (format 0, 2) or BMP (1, 3),
''' monochrome (0, 1) or colour (2, 3), at the JPEG quality and turned by rotation × 90 degrees;
''' beep, LED, gain, exposure, gray, white, histogram and noise are taken and unused. What it
''' receives and sends is written to standard output.
''' </summary>
Module CodeReader
    Private Const STX As Char = ChrW(&H2)
    Private Const ETX As Char = ChrW(&H3)
    Private Const ACK As Char = ChrW(&H6)
    Private Const NAK As Char = ChrW(&H15)

    Private ReadOnly prvLock As New Object
    Private prvStream As NetworkStream              '接続中の相手（無ければNothing）
    Private prvSize As New Size(640, 480)
    Private prvLastCode As String = ""
    Private prvTriggerWait As Boolean               'トリガボタン待ちの撮影

    Sub Main(ByVal args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & args(0))
        Dim input As New Thread(AddressOf ReadInput) With {.IsBackground = True}
        input.Start()
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                SyncLock prvLock
                    prvStream = client.GetStream()
                    prvTriggerWait = False
                End SyncLock
                Console.WriteLine("connected")
                Serve(client.GetStream())
                SyncLock prvLock
                    prvStream = Nothing
                End SyncLock
                Console.WriteLine("disconnected")
            End Using
        Loop
    End Sub

    ' 標準入力：コード、NOREAD、空行（トリガボタン）
    Private Sub ReadInput()
        Do
            Dim strLine As String = Console.ReadLine()
            If strLine Is Nothing Then
                Environment.Exit(0)
            ElseIf strLine = "" Then
                SyncLock prvLock
                    If prvTriggerWait Then
                        prvTriggerWait = False
                        Send(STX & ACK & ETX)
                    End If
                End SyncLock
            ElseIf strLine = "NOREAD" Then
                Send(STX & NAK & ETX)
            Else
                SyncLock prvLock
                    prvLastCode = strLine
                End SyncLock
                Send(STX & strLine & ETX)
            End If
        Loop
    End Sub

    Private Sub Serve(ByVal stream As NetworkStream)
        Dim received As New StringBuilder()
        Dim buf(4095) As Byte
        Do
            Dim intRead As Integer
            Try
                intRead = stream.Read(buf, 0, buf.Length)
            Catch ex As IOException
                Exit Do
            End Try
            If intRead = 0 Then
                Exit Do
            End If
            received.Append(Encoding.Default.GetString(buf, 0, intRead))
            Dim strAll As String = received.ToString()
            Dim intEnd As Integer = strAll.IndexOf(ETX)
            Do While intEnd >= 0
                Dim intStart As Integer = strAll.LastIndexOf(STX, intEnd)
                If intStart >= 0 Then
                    Command(strAll.Substring(intStart + 1, intEnd - intStart - 1))
                End If
                strAll = strAll.Substring(intEnd + 1)
                intEnd = strAll.IndexOf(ETX)
            Loop
            received.Clear().Append(strAll)
        Loop
    End Sub

    Private Sub Command(ByVal strCmd As String)
        Dim fields As String() = strCmd.Split(","c)
        Console.WriteLine("< " & strCmd)
        Select Case fields(0)
            Case "IMGSIZE"
                SyncLock prvLock
                    prvSize = New Size(Integer.Parse(fields(1)), Integer.Parse(fields(2)))
                End SyncLock
                Send(STX & ACK & ETX)
            Case "IMGSNP"
                If fields(1) = "1" Then
                    SyncLock prvLock
                        prvTriggerWait = True
                    End SyncLock
                    Console.WriteLine("waiting for the trigger")
                Else
                    Send(STX & ACK & ETX)
                End If
            Case "IMGSHP"
                Dim bytes As Byte() = MakeImage(Integer.Parse(fields(1)), Integer.Parse(fields(2)), Integer.Parse(fields(3)))
                Send(STX & "IMG," & bytes.Length.ToString() & ETX, bytes)
            Case Else
                Send(STX & NAK & ETX)
        End Select
    End Sub

    Private Sub Send(ByVal strFrame As String, Optional ByVal bytes As Byte() = Nothing)
        SyncLock prvLock
            If prvStream Is Nothing Then
                Console.WriteLine("not connected: dropped")
                Return
            End If
            Dim frame As Byte() = Encoding.Default.GetBytes(strFrame)
            Try
                prvStream.Write(frame, 0, frame.Length)
                If bytes IsNot Nothing Then
                    prvStream.Write(bytes, 0, bytes.Length)
                End If
            Catch ex As IOException
                Console.WriteLine("send failed: " & ex.Message)
                Return
            End Try
        End SyncLock
        Console.WriteLine("> " & strFrame.Replace(STX, "").Replace(ETX, "").Replace(ACK, "ACK").Replace(NAK, "NAK"))
    End Sub

    ' 要求された形式の画像（最後のコード入り）を作成
    Private Function MakeImage(ByVal intFormat As Integer, ByVal intQuality As Integer, ByVal intRotation As Integer) As Byte()
        Dim sz As Size
        Dim strCode As String
        SyncLock prvLock
            sz = prvSize
            strCode = prvLastCode
        End SyncLock
        Using bmp As New Bitmap(sz.Width, sz.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                Using brush As New LinearGradientBrush(New Rectangle(Point.Empty, sz), Color.SteelBlue, Color.Orange, LinearGradientMode.ForwardDiagonal)
                    g.FillRectangle(brush, New Rectangle(Point.Empty, sz))
                End Using
                Using font As New Font(FontFamily.GenericSansSerif, sz.Height \ 12.0F)
                    g.DrawString(strCode, font, Brushes.Black, sz.Height \ 20.0F, sz.Height \ 2.0F)
                End Using
            End Using
            If intFormat = 0 OrElse intFormat = 1 Then
                Dim data As BitmapData = bmp.LockBits(New Rectangle(Point.Empty, sz), ImageLockMode.ReadWrite, PixelFormat.Format32bppArgb)
                Dim pixels(data.Stride * sz.Height - 1) As Byte
                Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
                For i As Integer = 0 To pixels.Length - 4 Step 4
                    Dim intGray As Integer = (pixels(i) * 11 + pixels(i + 1) * 59 + pixels(i + 2) * 30) \ 100
                    pixels(i) = CByte(intGray)
                    pixels(i + 1) = CByte(intGray)
                    pixels(i + 2) = CByte(intGray)
                Next
                Marshal.Copy(pixels, 0, data.Scan0, pixels.Length)
                bmp.UnlockBits(data)
            End If
            bmp.RotateFlip(CType(intRotation Mod 4, RotateFlipType))
            Using ms As New MemoryStream()
                If intFormat = 1 OrElse intFormat = 3 Then
                    bmp.Save(ms, ImageFormat.Bmp)
                Else
                    Dim params As New EncoderParameters(1)
                    params.Param(0) = New EncoderParameter(Imaging.Encoder.Quality, CLng(intQuality))
                    bmp.Save(ms, ImageCodecInfo.GetImageEncoders().First(Function(codec) codec.FormatID = ImageFormat.Jpeg.Guid), params)
                End If
                Return ms.ToArray()
            End Using
        End Using
    End Function
End Module
