Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Mailing the log at each timing of 設定→メール, through the program's own path, to a real SMTP
''' server on 127.0.0.1.
''' </summary>
Public Class MailTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets its own server on its own port,
    ''' stopped again in Dispose.
    ''' </summary>
    Private ReadOnly prvServer As New MailServer()
    Private ReadOnly prvLog As String = Path.Combine(Home, "logs", "log.txt")

    Public Sub Dispose() Implements IDisposable.Dispose
        prvServer.Dispose()
    End Sub

    Private Sub Fresh(ByVal strMail As String)
        ' PORTNUM=COM1 is the port DeviceProcess redirects to its own socket; MKMETHOD=False
        ' appends records, IMGFLBCD=True names images after the code, and strMail adds the timing
        ' keys.
        Settings.Fresh("[COMSET]" & vbCrLf & "PORTNUM=COM1" & vbCrLf &
            "[LOGSET]" & vbCrLf & "SETFLG=True" & vbCrLf & "MKMETHOD=False" & vbCrLf & "FDPATH=~/" & vbCrLf & "FDNAME=logs" & vbCrLf & "FLNAME=log" & vbCrLf &
            "[IMGSET]" & vbCrLf & "IMGFDPATH=~/" & vbCrLf & "IMGFDNAME=img" & vbCrLf & "IMGFLBCD=True" & vbCrLf & "IMGSTMTD=2" & vbCrLf &
            "[MAILSET]" & vbCrLf & "MLSMTP=127.0.0.1" & vbCrLf & "MLPORT=" & prvServer.Port.ToString() & vbCrLf &
            "MLADD=tottokun@localhost" & vbCrLf & "MLSENDADD=office@localhost" & vbCrLf & "MLSUBJECT=collected" & vbCrLf & strMail)
    End Sub

    ''' <summary>The log as the collection screens leave it, before a screen is opened.</summary>
    Private Sub WriteLog(ByVal text As String)
        Directory.CreateDirectory(Path.GetDirectoryName(prvLog))
        File.WriteAllBytes(prvLog, Encoding.Default.GetBytes(text))
    End Sub

    ''' <summary>Checks sender, recipient, subject and the log attached with the text given.</summary>
    Private Shared Sub AssertLogMail(ByVal strMessage As String, ByVal strLog As String)
        Assert.Contains("Subject: collected", strMessage)
        Assert.Contains("From: tottokun@localhost", strMessage)
        Assert.Contains("To: office@localhost", strMessage)
        Dim attached As Match = Regex.Match(strMessage, "filename=""?log\.txt""?\n\n([A-Za-z0-9+/=\n]+)")
        Assert.True(attached.Success, "no log.txt attached")
        ' Decoding as UTF-8 and trimming a leading byte order mark makes the attachment compare
        ' equal whether or not it begins with one.
        Assert.Equal(strLog, Encoding.UTF8.GetString(Convert.FromBase64String(attached.Groups(1).Value)).TrimStart(ChrW(&HFEFF)))
    End Sub

    <Fact>
    Public Sub EachSavedRecordMailsTheLog()
        Fresh("SDTIMING=1" & vbCrLf)
        Using device As New DeviceProcess()
            Dim frm As frmCollectOne = Nothing
            ' Opens the screen through the main window's button and hands back a handle that is
            ' signalled once the screen has closed.
            Dim closed = CollectTests.Open(Of frmCollectOne)(Function(m) m.BtnCodeImage, frm)
            Ui.Run(Sub() frm.btnConnect.PerformClick())
            ' The device prints connected once the screen has connected to it; codes are typed
            ' only after that.
            device.WaitLine("connected")
            device.Type("F1")
            ' With SDTIMING=1 the first saved record is mailed at once; the record is the code,
            ' then its image named after the code, ended by the platform's newline.
            AssertLogMail(prvServer.WaitMessages(1)(0), "F1,F1.jpg" & Environment.NewLine)
            device.Type("F2")
            Ui.WaitFor(Function() frm.lblImageNum.Text = "2", "the second record")
            ' The second mail attaches both records, because the log is appended to rather than
            ' replaced.
            AssertLogMail(prvServer.WaitMessages(2)(1), "F1,F1.jpg" & Environment.NewLine & "F2,F2.jpg" & Environment.NewLine)
            Ui.Run(Sub() frm.btnDisConnect.PerformClick())
            Ui.Run(Sub() frm.Close())
            ' WaitOne gives False after ten seconds, so a screen that does not close fails the
            ' test instead of hanging it.
            Assert.True(closed.WaitOne(10000))
        End Using
    End Sub

    <Fact>
    Public Sub TheImageAndMultiScreensGoOnLoggingAfterEachMail()
        Fresh("SDTIMING=1" & vbCrLf)
        Dim nl As String = Environment.NewLine
        Using device As New DeviceProcess()
            Dim img As frmCollectImage = Nothing
            Dim closed = CollectTests.Open(Of frmCollectImage)(Function(m) m.BtnImage, img)
            ' the next code once the image is shown: Mono's PictureBox throws on a new image while
            ' it still loads the last
            Dim shown As Boolean = False
            ' The handler is added on the UI thread before connecting, so the first image's
            ' LoadCompleted cannot come before it is attached.
            Ui.Run(Sub()
                       AddHandler img.picGetImage.LoadCompleted, Sub(s, e) shown = True
                       img.btnConnect.PerformClick()
                   End Sub)
            device.WaitLine("connected")
            device.Type("K1")
            AssertLogMail(prvServer.WaitMessages(1)(0), "K1.jpg" & nl)
            Ui.WaitFor(Function() shown, "the image shown")
            device.Type("K2")
            AssertLogMail(prvServer.WaitMessages(2)(1), "K1.jpg" & nl & "K2.jpg" & nl)
            Ui.Run(Sub() img.btnDisConnect.PerformClick())
            Ui.Run(Sub() img.Close())
            Assert.True(closed.WaitOne(10000))

            Dim multi As frmCollectMulti = Nothing
            closed = CollectTests.Open(Of frmCollectMulti)(Function(m) m.BtnMultiCodeImage, multi)
            Ui.Run(Sub() multi.btnConnect.PerformClick())
            ' The device has already printed connected once for the image screen, so a second such
            ' line marks the multi screen's connection.
            device.WaitLine("connected", 2)
            ' The multi screen writes into the same log, so each of its mails also carries the two
            ' lines from the image screen.
            Dim strLog As String = "K1.jpg" & nl & "K2.jpg" & nl
            Dim intMails As Integer = 2
            For Each record As String() In {({"J1", "J2"}), ({"J3", "J4"})}
                device.Type(record(0))
                ' The second code goes out only after the first shows as framed text, its image
                ' has a location and RcvDataTimer runs.
                Ui.WaitFor(Function() multi.txtGetBarcode1.Text = "<STX>" & record(0) & "<ETX>" AndAlso
                               multi.picGetImage1.ImageLocation <> "" AndAlso multi.RcvDataTimer.Enabled, "the first image")
                device.Type(record(1))
                ' Both images are named after the first code: J1 and J2 give the line
                ' J1,J2,J1.jpg,J1.jpg.
                strLog &= String.Join(",", record) & "," & record(0) & ".jpg," & record(0) & ".jpg" & nl
                intMails += 1
                ' One mail per record, so the count rises by one each pass; Last is the newest
                ' since Messages orders the files by write time.
                AssertLogMail(prvServer.WaitMessages(intMails).Last(), strLog)
            Next
            Ui.Run(Sub() multi.btnDisConnect.PerformClick())
            Ui.Run(Sub() multi.Close())
            Assert.True(closed.WaitOne(10000))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAScreenMailsTheLogAndDeletesItAfter()
        ' SDTIMING=2 mails the log when a screen closes, and AFDEL=True deletes the log once it is
        ' sent.
        Fresh("SDTIMING=2" & vbCrLf & "AFDEL=True" & vbCrLf)
        WriteLog("01,1.jpg" & vbCrLf)
        Dim frm As frmCollectImage = Nothing
        Dim closed = CollectTests.Open(Of frmCollectImage)(Function(m) m.BtnImage, frm)
        Assert.Empty(prvServer.Messages())
        Ui.Run(Sub() frm.Close())
        Assert.True(closed.WaitOne(10000))
        AssertLogMail(prvServer.WaitMessages(1)(0), "01,1.jpg" & vbCrLf)
        Assert.False(File.Exists(prvLog))
        Assert.Empty(gSetLogFile)
    End Sub

    <Fact>
    Public Sub EndInTheMainWindowMailsTheLog()
        Fresh("SDTIMING=3" & vbCrLf)
        WriteLog("03,A,B,1.jpg" & vbCrLf)
        Dim main As frmMain = ShowMain()
        ' The button's handler finishes only after the screen it opens has closed, so the click is
        ' posted and done is waited on later.
        Dim done = Ui.Post(Sub() main.BtnMultiCodeImage.PerformClick())
        Dim frm As frmCollectMulti = Ui.OpenForm(Of frmCollectMulti)()
        Ui.Run(Sub() frm.Close())
        Assert.True(done.WaitOne(10000))
        ' At SDTIMING=3 closing a collection screen sends nothing; only 終了 does.
        Assert.Empty(prvServer.Messages())
        Ui.Run(Sub() main.終了ToolStripMenuItem.PerformClick())
        AssertLogMail(prvServer.WaitMessages(1)(0), "03,A,B,1.jpg" & vbCrLf)
        Assert.True(File.Exists(prvLog))
        Assert.True(Ui.Run(Function() main.IsDisposed))
    End Sub

    <Fact>
    Public Sub TheMailTimerSendsAtTheSpecifiedHours()
        Fresh("SDTIMING=4" & vbCrLf & "SPTIME=3" & vbCrLf)
        WriteLog("02,C,C.jpg" & vbCrLf)
        Dim frm As frmCollectOne = Nothing
        Dim closed = CollectTests.Open(Of frmCollectOne)(Function(m) m.BtnCodeImage, frm)
        ' The interval is SPTIME hours in milliseconds: 3 × 60 × 60 × 1000 = 10,800,000.
        Assert.Equal(3 * 60 * 60 * 1000, Ui.Run(Function() frm.MailTimer.Interval))
        Assert.True(Ui.Run(Function() frm.MailTimer.Enabled))
        ' three hours pass
        Ui.Run(Sub() frm.MailTimer.Interval = 100)
        AssertLogMail(prvServer.WaitMessages(1)(0), "02,C,C.jpg" & vbCrLf)
        Ui.Run(Sub() frm.Close())
        Assert.True(closed.WaitOne(10000))
    End Sub

    <Fact>
    Public Sub AnEmptyLogSendsNothing()
        Fresh("SDTIMING=1" & vbCrLf)
        WriteLog("")
        Send_Mail_Process(New ArrayList From {prvLog})
        ' A short pause gives any mail time to arrive before the check that none came.
        Threading.Thread.Sleep(500)
        Assert.Empty(prvServer.Messages())
    End Sub
End Class
