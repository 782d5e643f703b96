''' <summary>
''' The start and the four settings dialogs, each opened from frmMain's menu as a user opens it.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' Keys hold choice indexes rather than values: BAUD=7 shows as 38400 in the dialog and
    ''' IMGFORMAT=3 checks the color BMP button.
    ''' </summary>
    Private Const BASE_INI As String =
        "[COMSET]" & vbCrLf & "PORTNUM=COM3" & vbCrLf & "BAUD=7" & vbCrLf & "PARITY=2" & vbCrLf &
        "[LOGSET]" & vbCrLf & "SETFLG=True" & vbCrLf & "FDPATH=~/" & vbCrLf & "FDNAME=logs" & vbCrLf & "FLNAME=log" & vbCrLf &
        "[MAILSET]" & vbCrLf & "SDTIMING=2" & vbCrLf & "MLSMTP=127.0.0.1" & vbCrLf & "MLPORT=2525" & vbCrLf &
        "[IMGSET]" & vbCrLf & "IMGFORMAT=3" & vbCrLf & "IMGGLAY=False" & vbCrLf & "MULTIBCD=4" & vbCrLf

    ''' <summary>Opens a dialog from the main menu, works it, and waits until the menu's handler is done.</summary>
    Private Shared Sub UseDialog(Of T As Form)(ByVal main As frmMain, ByVal item As ToolStripMenuItem, ByVal work As Action(Of T))
        ' The menu handler shows the dialog and returns only once it closes, so the click is
        ' posted and the returned handle is waited on afterwards.
        Dim done = Ui.Post(Sub() item.PerformClick())
        ' Waits for the dialog to be shown, so work never touches a form that is not yet open.
        Dim dlg As T = Ui.OpenForm(Of T)()
        Ui.Run(Sub() work(dlg))
        ' If work leaves the dialog open, the handler never returns and the test fails after ten
        ' seconds.
        Assert.True(done.WaitOne(10000), "the dialog did not close")
    End Sub

    <Fact>
    Public Sub MainLoadReadsTheIniWrittenBefore()
        Settings.Fresh(BASE_INI)
        ' Spoiling the globals first proves the values below come from the INI read by Load, and
        ' that Load empties the log file list.
        gSetComm.PortNum = ""
        gSetLogFile.Add("left over")
        Dim main As frmMain = ShowMain()
        Assert.Equal("COM3", gSetComm.PortNum)
        ' BaudRate holds the index 7, the same number written in the INI.
        Assert.Equal(7UI, gSetComm.BaudRate)
        Assert.Equal(2UI, gSetComm.ParityNum)
        Assert.True(gSetLog.SetFlg)
        Assert.Equal("logs", gSetLog.FolderName)
        Assert.Equal(2UI, gSetMail.SendTiming)
        Assert.Equal(2525UI, gSetMail.MailPortNum)
        Assert.Equal(3UI, gSetImage.ImageFormat)
        Assert.False(gSetImage.ImgGrayScale)
        Assert.Equal(4UI, gSetImage.MultiBcdNum)
        ' keys the INI lacks come back as their defaults
        Assert.Equal(1UI, gSetComm.DataBit)
        ' 999 is the same exposure the default IMGSNP frame in CommandTests ends with.
        Assert.Equal(999UI, gSetImage.ImgExposureTime)
        Assert.Equal(APP_FOLDER, gSetImage.ImgFolderName)
        Assert.Empty(gSetLogFile)
        Ui.Run(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub ComDialogOkStoresAndCancelKeeps()
        Settings.Fresh(BASE_INI)
        Dim main As frmMain = ShowMain()
        UseDialog(Of frmSetCom)(main, main.通信ToolStripMenuItem,
            Sub(dlg)
                Assert.Equal("COM3", dlg.cmbPortNum.Text)
                Assert.Equal("38400", dlg.cmbBaudNum.Text)
                dlg.cmbPortNum.Text = "COM12"
                ' The dialog stores the selected index, not the rate: index 9 is written as "9".
                dlg.cmbBaudNum.SelectedIndex = 9
                dlg.cmbDataBit.SelectedIndex = 0
                dlg.cmbStopBit.SelectedIndex = 2
                dlg.cmbFlowCtrl.SelectedIndex = 1
                dlg.btnOK.PerformClick()
            End Sub)
        Assert.Equal("COM12", IniValue("COMSET", "PORTNUM"))
        Assert.Equal("9", IniValue("COMSET", "BAUD"))
        Assert.Equal("0", IniValue("COMSET", "DATABITS"))
        Assert.Equal("2", IniValue("COMSET", "STOPBITS"))
        ' Parity, not changed in the dialog, keeps the INI's 2.
        Assert.Equal("2", IniValue("COMSET", "PARITY"))
        Assert.Equal("1", IniValue("COMSET", "FLOWCNTRL"))

        UseDialog(Of frmSetCom)(main, main.通信ToolStripMenuItem,
            Sub(dlg)
                dlg.cmbPortNum.Text = "COM4"
                dlg.cmbBaudNum.SelectedIndex = 0
                dlg.btnCancel.PerformClick()
            End Sub)
        ' Cancel leaves the INI as OK wrote it, even though the port and rate were changed.
        Assert.Equal("COM12", IniValue("COMSET", "PORTNUM"))
        Assert.Equal("9", IniValue("COMSET", "BAUD"))
        ' Re-reading the INI into the globals shows the stored values reach their fields.
        GetGlobalData()
        Assert.Equal("COM12", gSetComm.PortNum)
        Assert.Equal(9UI, gSetComm.BaudRate)
        Assert.Equal(0UI, gSetComm.DataBit)
        Assert.Equal(1UI, gSetComm.FlowCtrl)
        Ui.Run(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub ImageDialogOkStoresAndCancelKeeps()
        Settings.Fresh(BASE_INI)
        Dim main As frmMain = ShowMain()
        ' OK without a change keeps every value, the gray scale choice among them
        UseDialog(Of frmSetImage)(main, main.画像ToolStripMenuItem, Sub(dlg) dlg.btnOK.PerformClick())
        ' IMGGLAY still reads False, so the gray scale choice was loaded into the dialog from the
        ' INI before OK wrote it back.
        Assert.Equal("False", IniValue("IMGSET", "IMGGLAY"))
        Assert.Equal("3", IniValue("IMGSET", "IMGFORMAT"))
        UseDialog(Of frmSetImage)(main, main.画像ToolStripMenuItem,
            Sub(dlg)
                ' The gray scale setting False checks rdoWhiteBlack, and IMGFORMAT 3 checks
                ' rdoFmtColorBmp.
                Assert.True(dlg.rdoWhiteBlack.Checked)
                Assert.True(dlg.rdoFmtColorBmp.Checked)
                dlg.rdoGrayScale.Checked = True
                dlg.txtImageFolder.Text = "shots"
                dlg.chkFileNum.Checked = True
                dlg.chkNameBarCode.Checked = True
                ' The start position and the image count are stored as the plain numbers entered:
                ' 3 and 5.
                dlg.nudStartPos.Value = 3
                ' Each button is stored as its index: trigger shot 1, VGA as IMGSIZE False, color
                ' JPEG 2, large gain 4, 270 degrees 3.
                dlg.rdoShotTrigger.Checked = True
                dlg.rdoSizeVGA.Checked = True
                dlg.rdoFmtColorJpeg.Checked = True
                dlg.rdoGainLarge.Checked = True
                dlg.nudJPEGQuality.Value = 80
                dlg.rdoRotation270.Checked = True
                dlg.nudImageNum.Value = 5
                dlg.btnOK.PerformClick()
            End Sub)
        Assert.Equal("True", IniValue("IMGSET", "IMGGLAY"))
        Assert.Equal("shots", IniValue("IMGSET", "IMGFDNAME"))
        Assert.Equal("True", IniValue("IMGSET", "IMGFLID"))
        Assert.Equal("True", IniValue("IMGSET", "IMGFLBCD"))
        Assert.Equal("3", IniValue("IMGSET", "IMGFLPOS"))
        Assert.Equal("1", IniValue("IMGSET", "IMGSTMTD"))
        Assert.Equal("False", IniValue("IMGSET", "IMGSIZE"))
        Assert.Equal("2", IniValue("IMGSET", "IMGFORMAT"))
        Assert.Equal("4", IniValue("IMGSET", "IMGGEIN"))
        Assert.Equal("80", IniValue("IMGSET", "IMGJPEGQT"))
        Assert.Equal("3", IniValue("IMGSET", "IMGROCATE"))
        Assert.Equal("5", IniValue("IMGSET", "MULTIIMG"))

        UseDialog(Of frmSetImage)(main, main.画像ToolStripMenuItem,
            Sub(dlg)
                dlg.txtImageFolder.Text = "other"
                ' Cancel after changing the folder and the gray scale choice leaves both as the
                ' previous OK stored them.
                dlg.rdoWhiteBlack.Checked = True
                dlg.btnCancel.PerformClick()
            End Sub)
        Assert.Equal("shots", IniValue("IMGSET", "IMGFDNAME"))
        GetGlobalData()
        ' The reloaded globals match the second OK, not the cancelled edits: folder shots, gray
        ' scale True, method 1, format 2, rotation 3.
        Assert.Equal("shots", gSetImage.ImgFolderName)
        Assert.True(gSetImage.ImgGrayScale)
        Assert.Equal(1UI, gSetImage.ImgShotMethod)
        Assert.Equal(2UI, gSetImage.ImageFormat)
        Assert.Equal(3UI, gSetImage.ImageRotation)
        Ui.Run(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub LogDialogOkStoresAndCancelKeeps()
        Settings.Fresh(BASE_INI)
        Dim main As frmMain = ShowMain()
        UseDialog(Of frmSetLog)(main, main.収集ToolStripMenuItem,
            Sub(dlg)
                ' The save button reflects SETFLG=True from BASE_INI.
                Assert.True(dlg.rdoSaveSet.Checked)
                ' Adding to a file is stored as MKMETHOD False, and the other separator as DATADIV
                ' 2 with its text kept as typed.
                dlg.rdoAddFile.Checked = True
                dlg.rdoDivOther.Checked = True
                dlg.txtDivOther.Text = "3B"
                dlg.chkMenuNum.Checked = True
                dlg.chkTime.Checked = True
                ' Folder and file names are stored as typed, with their checked date and time
                ' boxes as True.
                dlg.txtLogFolder.Text = "records"
                dlg.chkFolderDate.Checked = True
                dlg.txtLogFile.Text = "day"
                dlg.chkFileTime.Checked = True
                dlg.btnOK.PerformClick()
            End Sub)
        Assert.Equal("True", IniValue("LOGSET", "SETFLG"))
        Assert.Equal("False", IniValue("LOGSET", "MKMETHOD"))
        Assert.Equal("2", IniValue("LOGSET", "DATADIV"))
        Assert.Equal("3B", IniValue("LOGSET", "DIVSTR"))
        Assert.Equal("True", IniValue("LOGSET", "ADDMENU"))
        ' The date box was left unchecked, so ADDDATE reads False.
        Assert.Equal("False", IniValue("LOGSET", "ADDDATE"))
        Assert.Equal("True", IniValue("LOGSET", "ADDTIME"))
        Assert.Equal("records", IniValue("LOGSET", "FDNAME"))
        Assert.Equal("True", IniValue("LOGSET", "FDDATE"))
        Assert.Equal("day", IniValue("LOGSET", "FLNAME"))
        Assert.Equal("True", IniValue("LOGSET", "FLTIME"))

        UseDialog(Of frmSetLog)(main, main.収集ToolStripMenuItem,
            Sub(dlg)
                ' Reopening shows the separator text as it was stored.
                Assert.Equal("3B", dlg.txtDivOther.Text)
                dlg.rdoNoSaveSet.Checked = True
                dlg.txtLogFile.Text = "other"
                dlg.btnCancel.PerformClick()
            End Sub)
        ' Cancel with no-save chosen keeps SETFLG True in the INI and in the reloaded global.
        Assert.Equal("True", IniValue("LOGSET", "SETFLG"))
        GetGlobalData()
        Assert.True(gSetLog.SetFlg)
        Assert.False(gSetLog.MakeMethod)
        ' DATADIV 2 matches OtherDivision.
        Assert.Equal(CUInt(LogDataDivision.OtherDivision), gSetLog.DataDivision)
        Assert.Equal("day", gSetLog.FileName)
        Ui.Run(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub MailDialogOkStoresAndCancelKeeps()
        Settings.Fresh(BASE_INI)
        Dim main As frmMain = ShowMain()
        UseDialog(Of frmSetMail)(main, main.メールToolStripMenuItem,
            Sub(dlg)
                ' SDTIMING=2 opens the dialog with rdoMenuSend checked.
                Assert.True(dlg.rdoMenuSend.Checked)
                ' The timed button is stored as SDTIMING 4 with txtTime as SPTIME, the hours
                ' MailTests turns into the timer interval.
                dlg.rdoTimeSend.Checked = True
                dlg.txtTime.Text = "6"
                dlg.chkSendAfDel.Checked = True
                dlg.txtSMTPServer.Text = "mail.localhost"
                dlg.nudPortNum.Value = 587
                dlg.txtUserName.Text = "user"
                dlg.txtUserPass.Text = "secret"
                ' The sender box goes to MLADD and the recipient box to MLSENDADD, the From and To
                ' of the mail.
                dlg.txtSendName.Text = "from@localhost"
                dlg.txtRecvName.Text = "to@localhost"
                dlg.txtSubject.Text = "logs"
                dlg.btnOK.PerformClick()
            End Sub)
        Assert.Equal("4", IniValue("MAILSET", "SDTIMING"))
        Assert.Equal("6", IniValue("MAILSET", "SPTIME"))
        Assert.Equal("True", IniValue("MAILSET", "AFDEL"))
        Assert.Equal("mail.localhost", IniValue("MAILSET", "MLSMTP"))
        Assert.Equal("587", IniValue("MAILSET", "MLPORT"))
        Assert.Equal("user", IniValue("MAILSET", "MLUSER"))
        Assert.Equal("secret", IniValue("MAILSET", "MLPASS"))
        Assert.Equal("from@localhost", IniValue("MAILSET", "MLADD"))
        Assert.Equal("to@localhost", IniValue("MAILSET", "MLSENDADD"))
        Assert.Equal("logs", IniValue("MAILSET", "MLSUBJECT"))

        UseDialog(Of frmSetMail)(main, main.メールToolStripMenuItem,
            Sub(dlg)
                Assert.Equal("6", dlg.txtTime.Text)
                dlg.rdoNoSend.Checked = True
                ' Cancel after choosing no sending keeps timing 4.
                dlg.btnCancel.PerformClick()
            End Sub)
        Assert.Equal("4", IniValue("MAILSET", "SDTIMING"))
        GetGlobalData()
        Assert.Equal(4UI, gSetMail.SendTiming)
        Assert.Equal(6UI, gSetMail.SpecifiedTime)
        ' MailSendAddr holds the recipient entered in txtRecvName.
        Assert.Equal("to@localhost", gSetMail.MailSendAddr)
        Ui.Run(Sub() main.Close())
    End Sub

    <Fact>
    Public Sub TheProgramStartsWithTheMainWindowLoadingTheSettings()
        Settings.Fresh("")
        ' With the settings folder removed, the INI can appear only through the started program's
        ' own loading.
        Directory.Delete(Path.Combine(Home, APP_FOLDER), True)
        Dim program As Process = Process.Start(New ProcessStartInfo("mono", "Tottokun.exe") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True,
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Try
            ' the main window's Load reads the settings, which makes the folder and the INI file
            Dim limit As DateTime = DateTime.Now.AddSeconds(20)
            ' The loop also ends when the program exits or twenty seconds pass, so a crash or hang
            ' fails at the next assertion instead of waiting on.
            Do Until File.Exists(IniFile) OrElse program.HasExited OrElse DateTime.Now > limit
                Threading.Thread.Sleep(100)
            Loop
            Assert.True(File.Exists(IniFile))
            ' Half a second more checks that the program keeps running after writing the INI
            ' instead of exiting.
            Threading.Thread.Sleep(500)
            Assert.False(program.HasExited)
        Finally
            ' Finally stops the program even when an assertion fails, so no process outlives the
            ' test.
            StopProcess(program)
        End Try
    End Sub

    <Fact>
    Public Sub VersionDialogShowsTheVersionAndClosesOnOk()
        Settings.Fresh("")
        Dim main As frmMain = ShowMain()
        UseDialog(Of frmVersion)(main, main.バージョン情報ToolStripMenuItem,
            Sub(dlg)
                Dim version As Version = GetType(frmVersion).Assembly.GetName().Version
                ' Only Major, Minor and Revision are compared; the Build part is not among the
                ' labels checked.
                Assert.Equal({version.Major.ToString(), version.Minor.ToString(), version.Revision.ToString()},
                             {dlg.lblMajor.Text, dlg.lblMinor.Text, dlg.lblRevision.Text})
                ' The two pictures and the window icon must be set.
                Assert.NotNull(dlg.picNorraria.Image)
                Assert.NotNull(dlg.PictureBox1.Image)
                Assert.NotNull(dlg.Icon)
                dlg.btnOK.PerformClick()
            End Sub)
        Ui.Run(Sub() main.Close())
    End Sub
End Class
