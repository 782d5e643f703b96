Imports System.Text

''' <summary>
''' The three collection screens, opened from frmMain and connected to the device stand-in as a
''' user connects them.
''' </summary>
Public Class CollectTests
    Implements IDisposable

    ''' <summary>
    ''' The INI every test starts from. [IMGSET] comes last, so the lines each test appends to this
    ''' string all land in that section. COMSET names COM1, and
    ''' ConnectWithoutADeviceTellsAndStaysDisconnected swaps that for COM9.
    ''' </summary>
    Private Const BASE_INI As String =
        "[COMSET]" & vbCrLf & "PORTNUM=COM1" & vbCrLf &
        "[LOGSET]" & vbCrLf & "SETFLG=True" & vbCrLf & "MKMETHOD=False" & vbCrLf & "ADDMENU=True" & vbCrLf &
        "FDPATH=~/" & vbCrLf & "FDNAME=logs" & vbCrLf & "FLNAME=log" & vbCrLf &
        "[IMGSET]" & vbCrLf & "IMGFDPATH=~/" & vbCrLf & "IMGFDNAME=img" & vbCrLf

    ''' <summary>
    ''' xUnit creates a new CollectTests for each test, so each test gets its own DeviceProcess, and
    ''' Dispose passes the end of the test on to it.
    ''' </summary>
    Private ReadOnly prvDevice As New DeviceProcess()

    Public Sub Dispose() Implements IDisposable.Dispose
        prvDevice.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the log file named by BASE_INI's FDNAME and FLNAME under Home, in Encoding.Default. A
    ''' test that writes no record would fail here if the file was never created.
    ''' </summary>
    Friend Shared Function LogLines() As String()
        Return File.ReadAllLines(Path.Combine(Home, "logs", "log.txt"), Encoding.Default)
    End Function

    ''' <summary>
    ''' Image.FromFile keeps the file locked until the image is disposed, so the Using releases it
    ''' before later steps or tests touch the img folder.
    ''' </summary>
    Friend Shared Function ImageSize(ByVal name As String) As Size
        Using img As Image = Image.FromFile(Path.Combine(Home, "img", name))
            Return img.Size
        End Using
    End Function

    ''' <summary>Opens a screen from frmMain's button; the returned handle is set when it has closed.</summary>
    Friend Shared Function Open(Of T As Form)(ByVal button As Func(Of frmMain, Button), ByRef frm As T) As Threading.ManualResetEvent
        Dim main As frmMain = ShowMain()
        ' The button click and frmMain's Close run as one step, so frmMain closes only once the
        ' click's screen returns. That is why the returned handle signals the screen's closing.
        Dim closed = Ui.Post(Sub()
                                 button(main).PerformClick()
                                 main.Close()
                             End Sub)
        frm = Ui.OpenForm(Of T)()
        Return closed
    End Function

    <Fact>
    Public Sub ImageScreenShootsOnTheTriggerAndSavesOnSave()
        Settings.Fresh(BASE_INI & "IMGFLID=True" & vbCrLf & "IMGFLNAME=shot" & vbCrLf & "IMGRESULT=True" & vbCrLf & "IMGSTMTD=1" & vbCrLf)
        Dim frm As frmCollectImage = Nothing
        Dim closed = Open(Of frmCollectImage)(Function(m) m.BtnImage, frm)
        ' A shot waits in TEMP.jpg under the app folder until 保存 moves it into img or 切断 deletes
        ' it.
        Dim strTemp As String = Path.Combine(Home, APP_FOLDER, "TEMP.jpg")

        Ui.Run(Sub() frm.btnConnect.PerformClick())
        ' No IMGSIZE key is given, and the expected request is 844,640, the size MakeSendIMGSize
        ' sends when ImageSize is True.
        prvDevice.WaitLine("< IMGSIZE,844,640")
        ' IMGSTMTD=1 makes MakeSendIMGSNP send trigger 1. CodeReader then holds its ACK until it
        ' reads an empty input line, its trigger button.
        prvDevice.WaitLine("< IMGSNP,1,")
        prvDevice.Type("")
        Ui.WaitFor(Function() frm.btnPhotoSave.Enabled, "the save button")
        Assert.True(File.Exists(strTemp))
        Ui.Run(Sub() frm.btnPhotoSave.PerformClick())
        Assert.False(File.Exists(strTemp))
        ' With IMGFLID and IMGFLNAME=shot, the first saved image is 1_shot.jpg. The 844 by 640
        ' size is the one requested at connect.
        Assert.Equal(New Size(844, 640), ImageSize("1_shot.jpg"))
        Assert.Equal("1", Ui.Run(Function() frm.lblImageNum.Text))
        ' Each screen's records begin with its own number: 01 here, 02 on the one-code screen, 03
        ' on the multi screen.
        Assert.Equal({"01,1_shot.jpg"}, LogLines())

        ' the trigger method shoots again at once; 切断 drops the unsaved shot
        prvDevice.WaitLine("< IMGSNP,1,", 2)
        prvDevice.Type("")
        Ui.WaitFor(Function() frm.btnPhotoSave.Enabled, "the second shot")
        Assert.True(File.Exists(strTemp))
        Ui.Run(Sub() frm.btnDisConnect.PerformClick())
        prvDevice.WaitLine("disconnected")
        Assert.False(File.Exists(strTemp))
        Ui.Run(Sub() frm.Close())
        Assert.True(closed.WaitOne(10000))
        ' The shot dropped by 切断 adds no log line.
        Assert.Equal({"01,1_shot.jpg"}, LogLines())
    End Sub

    <Fact>
    Public Sub OneScreenTakesAnImageAfterEachCodeNamedByTheCode()
        Settings.Fresh(BASE_INI & "IMGFLBCD=True" & vbCrLf & "IMGSTMTD=2" & vbCrLf & "IMGSIZE=False" & vbCrLf & "IMGFORMAT=3" & vbCrLf)
        Dim frm As frmCollectOne = Nothing
        Dim closed = Open(Of frmCollectOne)(Function(m) m.BtnCodeImage, frm)

        Ui.Run(Sub() frm.btnConnect.PerformClick())
        prvDevice.WaitLine("connected")
        prvDevice.Type("A-1")
        Ui.WaitFor(Function() frm.lblImageNum.Text = "1", "the first record")
        ' The text box shows the frame as ChangeCharString renders it, so STX A-1 ETX becomes
        ' <STX>A-1<ETX>.
        Assert.Equal("<STX>A-1<ETX>", Ui.Run(Function() frm.txtGetBarcode.Text))
        ' IMGSIZE=False asks for 640 by 480, and IMGFORMAT=3 makes CodeReader send a colour BMP,
        ' hence the .bmp name.
        Assert.Equal(New Size(640, 480), ImageSize("A-1.bmp"))
        prvDevice.Type("B/2")
        Ui.WaitFor(Function() frm.lblImageNum.Text = "2", "the second record")
        ' The code B/2 is expected to give the file B_2.bmp, while the log line below keeps the
        ' code as read.
        Assert.True(File.Exists(Path.Combine(Home, "img", "B_2.bmp")))
        Assert.Equal({"02,A-1,A-1.bmp", "02,B/2,B_2.bmp"}, LogLines())

        Ui.Run(Sub() frm.btnDisConnect.PerformClick())
        Ui.Run(Sub() frm.Close())
        Assert.True(closed.WaitOne(10000))
    End Sub

    <Fact>
    Public Sub MultiScreenGathersTheCodesThenTheImagesOfARecord()
        Settings.Fresh(BASE_INI & "IMGFLID=True" & vbCrLf & "IMGFLBCD=True" & vbCrLf & "IMGSTMTD=0" & vbCrLf & "MULTIBCD=2" & vbCrLf & "MULTIIMG=2" & vbCrLf)
        Dim frm As frmCollectMulti = Nothing
        Dim closed = Open(Of frmCollectMulti)(Function(m) m.BtnMultiCodeImage, frm)

        Ui.Run(Sub() frm.btnConnect.PerformClick())
        prvDevice.WaitLine("connected")
        prvDevice.Type("C1")
        prvDevice.Type("C2")
        Ui.WaitFor(Function() frm.btnPhotoShot.Enabled, "the shoot button")
        Assert.Equal({"<STX>C1<ETX>", "<STX>C2<ETX>"}, Ui.Run(Function() {frm.txtGetBarcode1.Text, frm.txtGetBarcode2.Text}))
        Ui.Run(Sub() frm.btnPhotoShot.PerformClick())
        Ui.WaitFor(Function() frm.btnPhotoShot.Enabled, "the second shot")
        Ui.Run(Sub() frm.btnPhotoShot.PerformClick())
        Ui.WaitFor(Function() frm.lblImageNum.Text = "1", "the record")
        ' One record logs both codes, then both image names. Each image name carries its ID (1, 2)
        ' and the first code, C1.
        Assert.Equal({"03,C1,C2,1_C1.jpg,2_C1.jpg"}, LogLines())
        Assert.Equal(Path.Combine(Home, "img", "2_C1.jpg"), Ui.Run(Function() frm.picGetImage2.ImageLocation))
        ' The image sizes follow the default 844 by 640 request, as on the image screen.
        Assert.Equal(New Size(844, 640), ImageSize("2_C1.jpg"))

        ' 数量初期化 puts the counts of the settings back
        Ui.Run(Sub() frm.btnDisConnect.PerformClick())
        Ui.Run(Sub()
                   frm.nudBarCodeNum.Value = 5
                   frm.nudImageNum.Value = 7
                   frm.btnInitNum.PerformClick()
               End Sub)
        ' NumericUpDown.Value is Decimal, hence the 2D literals. 2 and 2 are the MULTIBCD and
        ' MULTIIMG counts of the INI.
        Assert.Equal({2D, 2D}, Ui.Run(Function() {frm.nudBarCodeNum.Value, frm.nudImageNum.Value}))
        Ui.Run(Sub() frm.Close())
        Assert.True(closed.WaitOne(10000))
    End Sub

    <Fact>
    Public Sub MultiScreenTakesAnImageAfterEachCodeWithTheBarcodeMethod()
        Settings.Fresh(BASE_INI & "IMGFLID=True" & vbCrLf & "IMGFLNAME=m" & vbCrLf & "IMGSTMTD=2" & vbCrLf & "MULTIBCD=2" & vbCrLf & "MULTIIMG=2" & vbCrLf)
        Dim frm As frmCollectMulti = Nothing
        Dim closed = Open(Of frmCollectMulti)(Function(m) m.BtnMultiCodeImage, frm)

        Ui.Run(Sub() frm.btnConnect.PerformClick())
        prvDevice.WaitLine("connected")
        prvDevice.Type("D1")
        prvDevice.WaitLine("< IMGSHP")
        ' D2 is typed only once the first image is in and polling is back on. Otherwise the STX D2
        ' ETX frame could reach vbWelHwCom_ImageRecv as its reply, fail the IMG, check and give
        ' -4.
        Ui.WaitFor(Function() frm.picGetImage1.ImageLocation <> "" AndAlso frm.RcvDataTimer.Enabled, "the first image")
        prvDevice.Type("D2")
        Ui.WaitFor(Function() frm.lblImageNum.Text = "1", "the record")
        Assert.Equal({"03,D1,D2,1_m.jpg,2_m.jpg"}, LogLines())
        Ui.Run(Sub() frm.btnDisConnect.PerformClick())
        Ui.Run(Sub() frm.Close())
        Assert.True(closed.WaitOne(10000))
    End Sub

    <Fact>
    Public Sub NoCodeYetOrAFailedReadKeepsPollingAndTheOneScreenTellsOfIt()
        Settings.Fresh(BASE_INI & "MULTIBCD=2" & vbCrLf)
        Dim frm As frmCollectMulti = Nothing
        Dim closed = Open(Of frmCollectMulti)(Function(m) m.BtnMultiCodeImage, frm)

        Ui.Run(Sub() frm.btnConnect.PerformClick())
        prvDevice.WaitLine("connected")
        ' Half a second with no code must leave polling on and the screen connected. The reader
        ' sends nothing then, so each poll runs out its wait empty.
        Threading.Thread.Sleep(500)
        Assert.True(Ui.Run(Function() frm.RcvDataTimer.Enabled AndAlso frm.btnDisConnect.Enabled))
        ' 複数 passes over a failed read and reads the next code
        prvDevice.Type("NOREAD")
        prvDevice.Type("E1")
        Ui.WaitFor(Function() frm.txtGetBarcode1.Text = "<STX>E1<ETX>", "the code after the failed read")
        Assert.True(Ui.Run(Function() frm.RcvDataTimer.Enabled AndAlso MessageBoxOpen() Is Nothing))
        Ui.Run(Sub() frm.btnDisConnect.PerformClick())
        Ui.Run(Sub() frm.Close())
        Assert.True(closed.WaitOne(10000))

        ' the one-record screen tells of the failed read
        Dim one As frmCollectOne = Nothing
        closed = Open(Of frmCollectOne)(Function(m) m.BtnCodeImage, one)
        Ui.Run(Sub() one.btnConnect.PerformClick())
        prvDevice.WaitLine("connected", 2)
        prvDevice.Type("NOREAD")
        ' NOREAD makes CodeReader send STX NAK ETX, and vbWelHwCom_DataRecv turns that frame into
        ' -4, whose Error_Message text is checked here.
        Assert.Contains("コードを読み取れませんでした", CloseMessageBox())
        ' After the message the one-code screen stops polling but stays connected, so 切断 still
        ' works.
        Ui.WaitFor(Function() Not one.RcvDataTimer.Enabled AndAlso one.btnDisConnect.Enabled, "polling to stop")
        Ui.Run(Sub() one.btnDisConnect.PerformClick())
        Ui.Run(Sub() one.Close())
        Assert.True(closed.WaitOne(10000))
    End Sub

    ''' <summary>
    ''' Opens a screen, connects, types the codes and presses 撮影. The window is closed when the
    ''' image transfer turns 切断 off, as a user closes it then: that is refused, and the record is
    ''' saved all the same.
    ''' </summary>
    Private Sub CloseIsRefusedWhileTheImageIsTransferred(Of T As Form)(ByVal screen As Func(Of frmMain, Button), ByVal codes As String(), ByVal connection As Integer)
        Dim frm As T = Nothing
        Dim closed = Open(Of T)(screen, frm)
        ' Controls.Find searches child containers too; indexing (0) throws if a screen lacks the
        ' named control.
        Dim find As Func(Of String, Control) = Function(name) frm.Controls.Find(name, True)(0)
        Dim disconnect As Control = find("btnDisConnect")
        Dim tried As Boolean = False
        Ui.Run(Sub()
                   ' The first time 切断 turns off, which is when the image transfer after 撮影
                   ' begins, a Close is queued through BeginInvoke. It then runs from the message
                   ' loop during the transfer, not inside the event. The tried flag keeps later
                   ' disables from closing again.
                   AddHandler disconnect.EnabledChanged,
                       Sub(s, e)
                           If Not disconnect.Enabled AndAlso Not tried Then
                               tried = True
                               frm.BeginInvoke(New MethodInvoker(AddressOf frm.Close))
                           End If
                       End Sub
                   CType(find("btnConnect"), Button).PerformClick()
               End Sub)
        ' The device keeps running for the whole test, so connection tells which connect to wait
        ' for: 1, 2 and 3 for the three screens of one test.
        prvDevice.WaitLine("connected", connection)
        For Each code As String In codes
            prvDevice.Type(code)
        Next
        ' The image screen gets no codes, so its shoot button is expected to be ready right after
        ' connecting.
        Ui.WaitFor(Function() find("btnPhotoShot").Enabled, "the shoot button")
        Ui.Run(Sub() CType(find("btnPhotoShot"), Button).PerformClick())
        Assert.Contains("接続中に終了は出来ません", CloseMessageBox())
        Ui.WaitFor(Function() find("lblImageNum").Text = "1", "the record after the refused close")
        Ui.Run(Sub() CType(disconnect, Button).PerformClick())
        Ui.Run(Sub() frm.Close())
        Assert.True(closed.WaitOne(10000))
    End Sub

    <Fact>
    Public Sub EachScreenRefusesToCloseWhileAnImageIsTransferred()
        ' IMGSTMTD=0 leaves the shot to 撮影, and MULTIIMG=1 makes the multi screen's record
        ' complete after a single image.
        Settings.Fresh(BASE_INI & "IMGFLID=True" & vbCrLf & "IMGFLNAME=t" & vbCrLf & "IMGSTMTD=0" & vbCrLf & "MULTIIMG=1" & vbCrLf)
        CloseIsRefusedWhileTheImageIsTransferred(Of frmCollectImage)(Function(m) m.BtnImage, {}, 1)
        CloseIsRefusedWhileTheImageIsTransferred(Of frmCollectOne)(Function(m) m.BtnCodeImage, {"G1"}, 2)
        CloseIsRefusedWhileTheImageIsTransferred(Of frmCollectMulti)(Function(m) m.BtnMultiCodeImage, {"H1", "H2"}, 3)
        ' All three records go to the one log file, in the order the screens ran.
        Assert.Equal({"01,1_t.jpg", "02,G1,1_t.jpg", "03,H1,H2,1_t.jpg"}, LogLines())
    End Sub

    <Fact>
    Public Sub ConnectWithoutADeviceTellsAndStaysDisconnected()
        ' This test relies on no WELHWCOM_COM9 address being set, so WelHwCom_PortOpen returns -1,
        ' which Error_Message shows as ポートを開けません.
        Settings.Fresh(BASE_INI.Replace("COM1", "COM9"))
        Dim frm As frmCollectImage = Nothing
        Dim closed = Open(Of frmCollectImage)(Function(m) m.BtnImage, frm)
        ' This click is not waited on: the error message box stays open inside it until
        ' CloseMessageBox below closes it.
        Ui.Post(Sub() frm.btnConnect.PerformClick())
        Assert.Contains("ポートを開けません", CloseMessageBox())
        Ui.WaitFor(Function() frm.btnConnect.Enabled AndAlso Not frm.btnDisConnect.Enabled, "the connect button")
        Ui.Run(Sub() frm.Close())
        Assert.True(closed.WaitOne(10000))
    End Sub
End Class
