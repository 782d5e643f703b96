''' <summary>
''' Drives a camera over a serial port through the WelHwCom calls, and shows, saves and logs each
''' image it receives. After connecting, manual and semi-automatic shots send an image-size command,
''' wait for ACK, send the MakeSendIMGSNP command, wait for ACK again and then request the image.
''' The fully automatic mode instead polls for incoming data and requests the image at once. Each
''' stage is a timer handler that stops itself, makes one port call and arms the next timer.
''' Disconnecting sets gBoolEndFlg, which each port-calling stage checks after its call returns.
''' </summary>
Public Class frmCollectImage
    '=============================================================================
    '   定数定義
    '=============================================================================
    Dim FORM_DEFAULT_WIDTH As Integer = 845                 'フォームのデフォルト横幅
    ''' <summary>
    ''' These base sizes are the reference for Resize, which divides the current form size by them
    ''' to get the scale ratios.
    ''' </summary>
    Dim FORM_DEFAULT_HEIGHT As Integer = 600                'フォームのデフォルト縦幅
    ''' <summary>
    ''' The 633x480 pair is used when gSetImage.ImageSize is True, and the 640x480 VGA pair when it
    ''' is False, both here and in Initialize.
    ''' </summary>
    Dim IMAGE_DEFAULT_WIDTH As Integer = 633                'PictureBoxのデフォルト横幅
    Dim IMAGE_DEFAULT_HEIGHT As Integer = 480               'PictureBoxのデフォルト縦幅
    Dim IMAGE_DEFAULT_VGA_WIDTH As Integer = 640            'PictureBoxのデフォルト横幅(VGA)
    Dim IMAGE_DEFAULT_VGA_HEIGHT As Integer = 480           'PictureBoxのデフォルト縦幅(VGA)

    '=============================================================================
    '   変数定義
    '=============================================================================
    Dim gIntPortNum As Integer                              '開いたポート番号
    ''' <summary>
    ''' Only Initialize resets this count, so it keeps growing across disconnects and reconnects
    ''' while the form stays open.
    ''' </summary>
    Dim gIntCollNum As Integer                              '収集件数
    ''' <summary>
    ''' Reset on each connect and assigned only by RcvDataTimer_Tick, so in the manual and
    ''' semi-automatic modes it keeps the value set at connect when passed to the file-name helpers.
    ''' </summary>
    Dim gStrBcdData As String                               'バーコードデータ
    ''' <summary>
    ''' Starts at 1 on each connect and rises by one per saved image, so file names built from it
    ''' restart numbering after a reconnect.
    ''' </summary>
    Dim gIntAutoID As Integer                               '自動ID
    ''' <summary>
    ''' Holds the final image path, set by ImageTimer_Tick for direct saves or by ChangeFileName for
    ''' confirmed saves, and its file name is what btnPhotoSave_Click logs.
    ''' </summary>
    Dim gStrImgData As String                               '一時保存ファイル名
    ''' <summary>
    ''' Set by btnDisConnect_Click before it closes the port, so a timer stage whose port call
    ''' returns afterwards exits without re-arming timers or touching buttons.
    ''' </summary>
    Dim gBoolEndFlg As Boolean                              '処理中断フラグ
    '=============================================================================
    'プロシージャ名：frmCollectImage_Load
    '機能　　　　　：画面初期表示処理
    '戻り値　　　　：無し
    '機能説明　　　：画面初期表示処理を行う
    '備考　　　　　：
    '=============================================================================
    Private Sub frmCollectImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Initialize()

    End Sub

    '=============================================================================
    'プロシージャ名：frmCollectImage_Closing
    '機能　　　　　：画面が閉じられる直前のイベント処理
    '戻り値　　　　：無し
    '機能説明　　　：画面が閉じられる時のイベント処理を行う
    '備考　　　　　：
    '=============================================================================
    Private Sub frmCollectImage_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        '通信接続中なら画面を閉じない
        If Not btnConnect.Enabled Then
            ' A disabled connect button marks an open port here, since connect disables it and
            ' only disconnect or a failed open enables it again.
            MessageBox.Show("接続中に終了は出来ません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        Else
            'タイマー終了
            RcvComdTimer.Enabled = False
            RcvSNPTimer.Enabled = False
            RcvImageTimer.Enabled = False
            ImageTimer.Enabled = False
            MailTimer.Enabled = False

            ' Clearing ImageLocation removes the shown image from the picture box before the form
            ' closes.
            picGetImage.ImageLocation = ""

            '終了時送信がONなら送信処理へ
            If gSetMail.SendTiming = SetEnum.SEND_TIMING_MENU Then
                ' Only the on-exit timing mails here; the per-save and timed modes mail from
                ' btnPhotoSave_Click and MailTimer_Tick.
                Send_Mail_Process(gSetLogFile)
                gSetLogFile.Clear()
            End If

        End If

    End Sub

    Private Sub frmCollectImage_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        Dim sub_win As Control
        Dim dblWidthRatio As Double
        Dim dblHeightRatio As Double
        sub_win = CType(sender, Control)

        ' Using the smaller of the two ratios keeps the picture's aspect ratio: a 1690x900 form
        ' gives ratios 2.0 and 1.5, so 1.5 is used and a 633x480 image becomes 950x720 after
        ' rounding to Integer.
        dblWidthRatio = sub_win.Width / FORM_DEFAULT_WIDTH
        dblHeightRatio = sub_win.Height / FORM_DEFAULT_HEIGHT

        If dblWidthRatio < dblHeightRatio Then
            If (gSetImage.ImageSize = True) Then
                picGetImage.Width = IMAGE_DEFAULT_WIDTH * dblWidthRatio
                picGetImage.Height = IMAGE_DEFAULT_HEIGHT * dblWidthRatio
            Else
                picGetImage.Width = IMAGE_DEFAULT_VGA_WIDTH * dblWidthRatio
                picGetImage.Height = IMAGE_DEFAULT_VGA_HEIGHT * dblWidthRatio
            End If
        Else
            If (gSetImage.ImageSize = True) Then
                picGetImage.Width = IMAGE_DEFAULT_WIDTH * dblHeightRatio
                picGetImage.Height = IMAGE_DEFAULT_HEIGHT * dblHeightRatio
            Else
                picGetImage.Width = IMAGE_DEFAULT_VGA_WIDTH * dblHeightRatio
                picGetImage.Height = IMAGE_DEFAULT_VGA_HEIGHT * dblHeightRatio
            End If
        End If

    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click

        'イニシャル
        gIntPortNum = 0
        gBoolEndFlg = False
        gIntAutoID = 1
        gStrBcdData = ""

        btnConnect.Enabled = False

        ' The port name loses its first three characters before parsing, so a name such as "COM5"
        ' gives port 5; a suffix that is not a non-negative number makes UInt32.Parse throw.
        gIntPortNum = WelHwCom_PortOpen(CInt(UInt32.Parse(gSetComm.PortNum.Substring(3))), CInt(gSetComm.BaudRate), CInt(gSetComm.DataBit), CInt(gSetComm.StopBit), CInt(gSetComm.ParityNum), CInt(gSetComm.FlowCtrl), 50)

        ' A negative result is an error code for Error_Message and not a port number, so the
        ' connect button is enabled again for a retry.
        If gIntPortNum < 0 Then
            Error_Message(gIntPortNum)
            btnConnect.Enabled = True
            Exit Sub
        Else
            ' The port is cancelled and cleared first, so the first command starts on an empty
            ' port.
            WelHwCom_ComCancel(gIntPortNum)
            WelHwCom_ComClear(gIntPortNum)

            btnDisConnect.Enabled = True
            '手動撮影なら
            If gSetImage.ImgShotMethod = 0 Then
                btnPhotoShot.Enabled = True
                '半自動なら
            ElseIf gSetImage.ImgShotMethod = 1 Then
                btnPhotoShot.Enabled = True
                ' Semi-automatic mode starts its first shot immediately; btnPhotoShot must be
                ' enabled first because PerformClick does nothing on a disabled button.
                btnPhotoShot.PerformClick()
                '全自動なら
            Else
                ' Fully automatic mode sends nothing and waits in RcvDataTimer_Tick for data
                ' arriving from the device.
                RcvDataTimer.Enabled = True
            End If
        End If


    End Sub

    Private Sub btnDisConnect_Click(sender As Object, e As EventArgs) Handles btnDisConnect.Click

        Dim strCamResp As String = ""

        'ステータス-中断
        gBoolEndFlg = True

        'タイマー終了
        RcvDataTimer.Enabled = False
        ' RcvImageTimer is left running here because the semi-automatic check below reads its
        ' state first.
        RcvComdTimer.Enabled = False
        RcvSNPTimer.Enabled = False
        ImageTimer.Enabled = False
        MailTimer.Enabled = False

        'プログレスバー非表示
        tsLabel.Visible = False
        tsProgBar.Visible = False

        '半自動撮影且つ撮影中で画像受信表示タイマー起動中なら
        If gSetImage.ImgShotMethod = 1 And btnPhotoShot.Enabled = False And RcvImageTimer.Enabled = True Then
            'タイマー終了
            RcvImageTimer.Enabled = False
            '警告
            MessageBox.Show("トリガボタンを押下し、終了させて下さい。", "終了処理", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' After the prompt, one response read takes whatever the device sends once the trigger
            ' is pressed, before the port is cancelled and closed.
            vbWelHwCom_ResponseRecv(gIntPortNum, strCamResp, 2048)

        End If

        WelHwCom_ComCancel(gIntPortNum)
        WelHwCom_ComClear(gIntPortNum)

        WelHwCom_PortClose(gIntPortNum)

        '作成した一次保存ファイルを削除
        DeleteTempFile()


        btnConnect.Enabled = True
        btnDisConnect.Enabled = False
        btnPhotoShot.Enabled = False
        btnPhotoSave.Enabled = False

    End Sub

    Private Sub btnPhotoShot_Click(sender As Object, e As EventArgs) Handles btnPhotoShot.Click

        Dim strSetCmd As String
        Dim ret_code As Integer

        ' Both buttons stay disabled until ImageTimer_Tick finishes the transfer, which prevents a
        ' second shot or a save mid-transfer.
        btnPhotoShot.Enabled = False
        btnPhotoSave.Enabled = False

        'タイマー停止
        RcvComdTimer.Enabled = False
        RcvSNPTimer.Enabled = False
        RcvImageTimer.Enabled = False
        ImageTimer.Enabled = False

        '画像サイズコマンド作成
        strSetCmd = MakeSendIMGSize()

        ' This is the first step of the manual and semi-automatic chain; RcvComdTimer_Tick then
        ' waits for its ACK.
        ret_code = vbWelHwCom_CmndSend(gIntPortNum, strSetCmd)

        '強制終了なら抜ける
        If gBoolEndFlg = True Then
            Exit Sub
        End If

        If ret_code < 0 Then
            Error_Message(ret_code)
            btnDisConnect.Enabled = True
            ' Enabling the button first is needed because PerformClick on a disabled button does
            ' nothing, so the port would stay open.
            btnDisConnect.PerformClick()
            Exit Sub
        Else
            RcvComdTimer.Enabled = True
        End If

    End Sub

    Private Sub btnPhotoSave_Click(sender As Object, e As EventArgs) Handles btnPhotoSave.Click

        Dim strOutput(0) As String      'ログファイル出力用

        If gSetImage.ImgSaveResult = True Then
            ' In confirm mode the image was received under a temporary name, and ChangeFileName
            ' gives its final name from the ID and barcode before these are advanced.
            gStrImgData = ChangeFileName(gIntAutoID, gStrBcdData)
        End If

        btnPhotoSave.Enabled = False
        '収集件数をインクリメント
        gIntCollNum += 1
        lblImageNum.Text = gIntCollNum.ToString

        'IDをインクリメント
        gIntAutoID += 1
        'ログファイル出力
        strOutput(0) = System.IO.Path.GetFileName(gStrImgData)
        ' The saved file name is written with code "01" into the newest log file, which is always
        ' the last entry of gSetLogFile.
        SetLogData(gSetLogFile(gSetLogFile.Count - 1).ToString, "01", strOutput)


        '保存時送信なら
        If gSetMail.SendTiming = SetEnum.SEND_TIMING_ONE Then
            Send_Mail_Process(gSetLogFile)
            gSetLogFile.Clear()
            ' After mailing, the list is cleared and a new log file is added, so the next save
            ' always has a last entry to write to.
            gSetLogFile.Add(SetLogFile(gSetLogFile))   '次の記録の保存先

        End If

        btnDisConnect.Enabled = True
        '手動撮影なら
        If gSetImage.ImgShotMethod = 0 Then
            btnPhotoShot.Enabled = True
            '半自動撮影なら
        ElseIf gSetImage.ImgShotMethod = 1 Then
            btnPhotoShot.Enabled = True
            ' Semi-automatic mode chains straight into the next shot, so images keep arriving
            ' until disconnect.
            btnPhotoShot.PerformClick()
            '全自動
        Else
            RcvDataTimer.Enabled = True
        End If


    End Sub

    '=============================================================================
    'プロシージャ名：Initialize
    '機能　　　　　：初期化処理
    '戻り値　　　　：無し
    '機能説明　　　：初期化処理を行う
    '備考　　　　　：
    '=============================================================================
    Private Sub Initialize()

        '接続ボタンを有効に
        btnConnect.Enabled = True

        '切断ボタンを無効に
        btnDisConnect.Enabled = False

        '撮影ボタンを無効に
        btnPhotoShot.Enabled = False

        '保存ボタンを無効に
        btnPhotoSave.Enabled = False

        '収集件数初期化
        gIntCollNum = 0
        ' Initialize runs once from Load, so the count shown here is the only reset of
        ' gIntCollNum.
        lblImageNum.Text = gIntCollNum.ToString

        ' Every later log write uses the last entry of this list, so it must hold at least one
        ' file before any save.
        gSetLogFile.Add(SetLogFile(gSetLogFile))

        '画像サイズ
        If gSetImage.ImageSize = True Then
            picGetImage.Width = IMAGE_DEFAULT_WIDTH
            picGetImage.Height = IMAGE_DEFAULT_HEIGHT
        Else
            picGetImage.Width = IMAGE_DEFAULT_VGA_WIDTH
            picGetImage.Height = IMAGE_DEFAULT_VGA_HEIGHT
        End If

        '送信タイミング(時間ごと）
        If gSetMail.SendTiming = SetEnum.SEND_TIMING_TIME Then
            ' The interval is SpecifiedTime hours, e.g. 4 × 60 × 60 × 1000 = 14,400,000 ms for 4.
            MailTimer.Interval = CInt(gSetMail.SpecifiedTime * 60 * 60 * 1000)
            ' CInt throws OverflowException past about 596 hours, and zero hours gives an interval
            ' that the timer's Interval setter rejects.
            MailTimer.Enabled = True
        End If
    End Sub


    Private Sub RcvDataTimer_Tick(sender As Object, e As EventArgs) Handles RcvDataTimer.Tick

        Dim strCamResp As String = ""
        Dim strSendCmd As String = ""
        Dim ret_code As Integer = 0


        'タイマー停止
        RcvDataTimer.Enabled = False

        ' The timer is stopped before this receive, so no second tick can start another receive
        ' while this one is running.
        ret_code = vbWelHwCom_DataRecv(gIntPortNum, strCamResp, 2048, "", "")
        '強制終了なら抜ける
        If gBoolEndFlg = True Then
            Exit Sub
        End If
        Select Case ret_code
            Case -3
                ' A -3 result re-arms the timer so polling goes on, while any other result of zero
                ' or less is reported and polling stops.
                RcvDataTimer.Enabled = True
                btnDisConnect.Enabled = True
            Case Is <= 0
                Error_Message(ret_code)
                btnDisConnect.Enabled = True
            Case Else
                ' The received data, after ChangeCharDelete, becomes the barcode text used in the
                ' image file name.
                gStrBcdData = ChangeCharDelete(strCamResp)
                picGetImage.ImageLocation = ""
                RcvImageTimer.Enabled = True
                tsLabel.Text = "画像受信中"
                tsLabel.Visible = True
                tsProgBar.Visible = True
                tsProgBar.Value = 0
                ' Disconnect stays disabled until ImageTimer_Tick has finished receiving the
                ' image.
                btnDisConnect.Enabled = False
                '画像取得開始コマンドを送信
                strSendCmd = MakeSendIMGSHP()
                ret_code = vbWelHwCom_CmndSend(gIntPortNum, strSendCmd)
                ImageTimer.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Waits for ACK to the image-size command sent by btnPhotoShot_Click and then sends the
    ''' MakeSendIMGSNP command.
    ''' </summary>
    Private Sub RcvComdTimer_Tick(sender As Object, e As EventArgs) Handles RcvComdTimer.Tick

        Dim strSendCmd As String = ""
        Dim strCamResp As String = ""
        Dim ret_code As Integer = 0

        'タイマー停止
        RcvComdTimer.Enabled = False

        ret_code = vbWelHwCom_ResponseRecv(gIntPortNum, strCamResp, 2048)
        '強制終了なら抜ける
        If gBoolEndFlg = True Then
            Exit Sub
        End If

        If ret_code <= 0 Then
            Error_Message(ret_code)
            btnDisConnect.Enabled = True
            btnDisConnect.PerformClick()
            Exit Sub
        End If
        'レスポンスを確認し、ACKなら
        If strCamResp.IndexOf(ChrW(6)) > 0 Then

            strSendCmd = MakeSendIMGSNP()
            ret_code = vbWelHwCom_CmndSend(gIntPortNum, strSendCmd)

            If ret_code < 0 Then
                Error_Message(ret_code)
                btnDisConnect.Enabled = True
                btnDisConnect.PerformClick()
                Exit Sub
            Else
                'タイマー再起動
                RcvSNPTimer.Enabled = True

                ' The progress animation starts here and runs alongside RcvSNPTimer and ImageTimer
                ' until ImageTimer_Tick stops it.
                RcvImageTimer.Enabled = True
                tsLabel.Text = "画像受信中"
                tsLabel.Visible = True
                tsProgBar.Visible = True
                tsProgBar.Value = 0
            End If

        Else
            'タイマー再起動
            RcvComdTimer.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Waits for ACK to the MakeSendIMGSNP command, then sends the image-acquisition command and
    ''' hands over to ImageTimer_Tick.
    ''' </summary>
    Private Sub RcvSNPTimer_Tick(sender As Object, e As EventArgs) Handles RcvSNPTimer.Tick

        Dim strSendCmd As String = ""
        Dim strCamResp As String = ""
        Dim ret_code As Integer = 0


        'タイマー停止
        RcvSNPTimer.Enabled = False

        ret_code = vbWelHwCom_ResponseRecv(gIntPortNum, strCamResp, 2048)
        '強制終了なら抜ける
        If gBoolEndFlg = True Then
            Exit Sub
        End If

        Select Case ret_code
            ' As in RcvDataTimer_Tick, -3 only re-arms the timer, while other results of zero or
            ' less are errors that disconnect.
            Case -3
                RcvSNPTimer.Enabled = True
                Exit Sub
            Case Is <= 0
                Error_Message(ret_code)
                btnDisConnect.Enabled = True
                btnDisConnect.PerformClick()
                Exit Sub
        End Select
        'レスポンスを確認し、ACK確認
        If strCamResp.IndexOf(ChrW(6)) > 0 Then
            '２回目の画像取得開始コマンドを送信
            btnDisConnect.Enabled = False

            strSendCmd = MakeSendIMGSHP()
            ret_code = vbWelHwCom_CmndSend(gIntPortNum, strSendCmd)

            If ret_code < 0 Then
                Error_Message(ret_code)
                btnDisConnect.Enabled = True
                btnDisConnect.PerformClick()
                Exit Sub
            Else
                'タイマー再起動
                ImageTimer.Enabled = True
            End If

        Else
            'タイマー再起動
            RcvSNPTimer.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' This is only a busy animation with no link to real transfer progress: the value climbs by 10
    ''' each tick and wraps after 150, so 140 goes to 150 and then to 0.
    ''' </summary>
    Private Sub RcvImageTimer_Tick(sender As Object, e As EventArgs) Handles RcvImageTimer.Tick

        Dim intProgVal As Integer = 0       'プログレスバー用変数

        'タイマー停止
        RcvImageTimer.Enabled = False

        intProgVal = tsProgBar.Value
        If intProgVal = 150 Then
            intProgVal = 0
        Else
            intProgVal += 10
        End If

        tsProgBar.Value = intProgVal
        'タイマー再起動
        RcvImageTimer.Enabled = True


    End Sub

    Private Sub ImageTimer_Tick(sender As Object, e As EventArgs) Handles ImageTimer.Tick

        Dim strFileName As String = ""          '一時ファイル名
        Dim strCamResp As String = ""           '応答値ワーク
        Dim ret_code As Integer                 'リターンコード(通信制御DLL)

        'タイマー停止
        ImageTimer.Enabled = False

        '保存の有無
        If gSetImage.ImgSaveResult = True Then
            ' In confirm mode the image goes to a temporary file, which btnPhotoSave_Click renames
            ' or btnDisConnect_Click deletes.
            strFileName = MakeTmpFileName()
        Else
            ' In direct-save mode the final name is built now, with the same ID and barcode that
            ' btnPhotoSave_Click then logs.
            strFileName = MakeFileName(gIntAutoID, gStrBcdData)
            gStrImgData = strFileName
        End If

        ' The image is written straight to strFileName, so ImageLocation can load it from disk
        ' below.
        ret_code = vbWelHwCom_ImageRecv(gIntPortNum, strFileName, strCamResp, 2048, 2)
        '強制終了なら抜ける
        If gBoolEndFlg = True Then
            Exit Sub
        End If

        If ret_code <= 0 Then
            Error_Message(ret_code)
            btnDisConnect.Enabled = True
            btnDisConnect.PerformClick()
            Exit Sub
        End If
        ' RcvImageTimer must be stopped here, because its handler re-arms itself and would
        ' otherwise keep running.
        RcvImageTimer.Enabled = False
        tsLabel.Text = "画像受信完了"
        tsLabel.Visible = True
        tsProgBar.Visible = False

        picGetImage.ImageLocation = strFileName
        btnDisConnect.Enabled = True

        If gSetImage.ImgSaveResult = True Then
            btnDisConnect.Enabled = True
            btnPhotoShot.Enabled = True
            btnPhotoSave.Enabled = True
        Else
            btnPhotoSave.Enabled = True
            ' Direct-save mode saves without waiting for the user, and btnPhotoSave_Click then
            ' starts the next shot for the current mode.
            btnPhotoSave.PerformClick()
        End If

    End Sub

    '=============================================================================
    'プロシージャ名：MailTimer_Tick
    '機能　　　　　：メール送信シーケンス
    '戻り値　　　　：無し
    '機能説明　　　：メール送信シーケンスを行う
    '　　　　　　　：1. ログファイルをメールへの添付
    '　　　　　　　：2. メール送信
    '　　　　　　　：3. 時間指定がある場合はタイマー開始
    '備考　　　　　：
    '=============================================================================
    Private Sub MailTimer_Tick(sender As Object, e As EventArgs) Handles MailTimer.Tick

        'タイマー停止
        MailTimer.Enabled = False

        ' Runs only when Initialize chose the timed sending mode, and the timer is stopped during
        ' sending so a long send cannot trigger another tick.
        Send_Mail_Process(gSetLogFile)

        gSetLogFile.Clear()
        ' The emptied list gets a fresh log file at once, because btnPhotoSave_Click writes to its
        ' last entry.
        gSetLogFile.Add(SetLogFile(gSetLogFile))   '次の記録の保存先


        'タイマー再起動
        MailTimer.Enabled = True
    End Sub
End Class
