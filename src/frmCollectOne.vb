' Runs a one-at-a-time collection cycle with a device on a serial port. After connecting, the form
' polls for a barcode, requests an image, receives it into a file, and on save writes a log record
' and may mail the log. Control passes between WinForms timers rather than loops: RcvDataTimer
' reads the barcode, RcvComdTimer and RcvSNPTimer wait for acknowledgements to the size and shot
' commands, ImageTimer receives the image, and btnPhotoSave_Click re-arms RcvDataTimer for the
' next cycle. Each tick disables its own timer before its device call and enables only the next
' step, so one step runs at a time. Button enablement doubles as state, and gBoolEndFlg, set on
' disconnect, stops the chain after any pending device call.
#Region "インポート元の指定"
Imports System
Imports System.IO
Imports System.IO.Ports
Imports Microsoft
#End Region

Public Class frmCollectOne

#Region "定数設定"
    ''' <summary>
    ''' Reference form size for resizing; the current form size divided by these gives the image
    ''' scale.
    ''' </summary>
    Private FORM_DEFAULT_WIDTH As Integer = 845
    Private FORM_DEFAULT_HEIGHT As Integer = 600

    ''' <summary>
    ''' Image box size used when gSetImage.ImageSize is True; the VGA pair below is used otherwise,
    ''' both at scale 1 in Initialize.
    ''' </summary>
    Private IMAGE_DEFAULT_WIDTH As Integer = 633
    Private IMAGE_DEFAULT_HEIGHT As Integer = 480
    Private IMAGE_DEFAULT_VGA_WIDTH As Integer = 640
    Private IMAGE_DEFAULT_VGA_HEIGHT As Integer = 480
#End Region

#Region "変数定義"
    ''' <summary>
    ''' Port handle returned by WelHwCom_PortOpen and passed to every device call; a negative value
    ''' is an error code.
    ''' </summary>
    Private gIntPortNum As Integer
    ''' <summary>
    ''' Number of saved images shown in lblImageNum; reset only in Initialize, so it keeps counting
    ''' across reconnects.
    ''' </summary>
    Private gIntCollNum As Integer
    ''' <summary>
    ''' Sequence number used in image file names; set to 1 on every connect and raised by one after
    ''' each save.
    ''' </summary>
    Private gIntAutoID As Integer
    ''' <summary>
    ''' Barcode from the last read with ChangeCharDelete applied; used for the file name and the log
    ''' record.
    ''' </summary>
    Private gStrBcdData As String
    ''' <summary>
    ''' Path of the image the log record names; set in ImageTimer_Tick when saving directly, or by
    ''' ChangeFileName in btnPhotoSave_Click when confirming first.
    ''' </summary>
    Private gStrImgData As String
    ''' <summary>
    ''' True from disconnect until the next connect; device steps return early when it is set,
    ''' leaving their timers off.
    ''' </summary>
    Private gBoolEndFlg As Boolean
#End Region

#Region "イベント処理"
    ''' <summary>
    ''' フォームロード時処理
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks></remarks>
    Private Sub frmCollectOne_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Initialize()
    End Sub

    ''' <summary>
    ''' フォームクローズ時処理
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks></remarks>
    Private Sub frmCollectOne_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '--- 接続中ならクローズ処理をキャンセル ---
        If Not btnConnect.Enabled Then
            ' A disabled connect button means the port is still open, so closing is refused until
            ' the user disconnects.
            MessageBox.Show("接続中に終了は出来ません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End If

        '--- 接続していないならフォームを閉じる ---
        RcvDataTimer.Enabled = False
        RcvComdTimer.Enabled = False
        RcvSNPTimer.Enabled = False
        RcvImageTimer.Enabled = False
        ImageTimer.Enabled = False
        MailTimer.Enabled = False
        picGetImage.ImageLocation = ""
        txtGetBarcode.Text = ""

        ' 終了時に送信なら残ったログをメール送信してからクリア
        If gSetMail.SendTiming = SetEnum.SEND_TIMING_MENU Then
            ' With the on-exit mail timing the remaining log entries are mailed once here; the
            ' list is not refilled since the form is closing.
            Send_Mail_Process(gSetLogFile)
            gSetLogFile.Clear()
        End If
    End Sub

    ''' <summary>
    ''' フォームリサイズ時処理
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks>フォームのリサイズをする為、リサイズ時にイメージもリサイズする</remarks>
    Private Sub frmCollectOne_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Dim objFrm As Control = DirectCast(sender, Control)
        ' Each factor is current size over reference size, and the smaller one scales both image
        ' sides so the aspect ratio is kept. Example: a 1690 x 900 form gives 2.0 and 1.5, so with
        ' the VGA setting the box becomes 960 x 720.
        Dim dblMagWidth As Double = objFrm.Width / FORM_DEFAULT_WIDTH
        Dim dblMagHeight As Double = objFrm.Height / FORM_DEFAULT_HEIGHT

        '--- イメージ表示位置・サイズを変更 ---
        If dblMagWidth < dblMagHeight Then
            If gSetImage.ImageSize Then
                picGetImage.Width = CInt(IMAGE_DEFAULT_WIDTH * dblMagWidth)
                picGetImage.Height = CInt(IMAGE_DEFAULT_HEIGHT * dblMagWidth)
            Else
                picGetImage.Width = CInt(IMAGE_DEFAULT_VGA_WIDTH * dblMagWidth)
                picGetImage.Height = CInt(IMAGE_DEFAULT_VGA_HEIGHT * dblMagWidth)
            End If
        Else
            If gSetImage.ImageSize Then
                picGetImage.Width = CInt(IMAGE_DEFAULT_WIDTH * dblMagHeight)
                picGetImage.Height = CInt(IMAGE_DEFAULT_HEIGHT * dblMagHeight)
            Else
                picGetImage.Width = CInt(IMAGE_DEFAULT_VGA_WIDTH * dblMagHeight)
                picGetImage.Height = CInt(IMAGE_DEFAULT_VGA_HEIGHT * dblMagHeight)
            End If
        End If
    End Sub


    ''' <summary>
    ''' 接続ボタン押下時処理
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks></remarks>
    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        '--- 変数初期化 ---
        gIntPortNum = 0
        gBoolEndFlg = False
        ' The auto ID restarts at 1 on every connection.
        gIntAutoID = 1

        '--- ボタン無効&port open ---
        btnConnect.Enabled = False
        ' The button is disabled before opening, so it already marks the connecting state.
        ' Substring(3) drops the first three characters of the port name, e.g. "COM3" gives 3.
        gIntPortNum = WelHwCom_PortOpen(UInt32.Parse(gSetComm.PortNum.Substring(3)), gSetComm.BaudRate, gSetComm.DataBit, gSetComm.StopBit, gSetComm.ParityNum, gSetComm.FlowCtrl, 50)

        '--- ポートのオープンに失敗していたら終了 ---
        If gIntPortNum < 0 Then
            ' On failure the connect button comes back and no timer starts, leaving the form as it
            ' was.
            Error_Message(gIntPortNum)
            btnConnect.Enabled = True
            Exit Sub
        End If

        '--- 接続完了 ---
        btnDisConnect.Enabled = True
        ' Starting RcvDataTimer begins polling for a barcode; shot and save stay off until one
        ' arrives.
        RcvDataTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' 切断ボタン押下時処理
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks></remarks>
    Private Sub btnDisConnect_Click(sender As Object, e As EventArgs) Handles btnDisConnect.Click
        ' Receives the device response drained below; its contents are not used.
        Dim StrDat As String = ""

        '--- ユーザによる終了 ---
        gBoolEndFlg = True

        '--- 各タイマー停止 ---
        RcvDataTimer.Enabled = False
        RcvComdTimer.Enabled = False
        RcvSNPTimer.Enabled = False
        ImageTimer.Enabled = False
        MailTimer.Enabled = False

        tsLabel.Visible = False
        tsProgBar.Visible = False

        ' This case is method 1 with a shot already under way (shot button off, progress timer
        ' running). The user is asked to press the trigger, then one response is read so the
        ' device ends its capture before the port is cancelled.
        If gSetImage.ImgShotMethod = 1 And btnPhotoShot.Enabled = False And RcvImageTimer.Enabled = True Then
            ' 画像受信タイマー停止
            RcvImageTimer.Enabled = False

            'コントローラの「トリガボタン押下」後の「キャンセル」相当を行い、終了状態にする
            MessageBox.Show("トリガボタンを押下し、終了させて下さい。", "終了処理", MessageBoxButtons.OK, MessageBoxIcon.Information)
            vbWelHwCom_ResponseRecv(gIntPortNum, StrDat, 2048)
        End If

        '--- 接続・通信・バッファをキャンセル/クリア ---
        WelHwCom_ComCancel(gIntPortNum)
        ' Cancel, clear and close run in this order on the same handle, with the display cleared
        ' before the port closes.
        WelHwCom_ComClear(gIntPortNum)
        picGetImage.ImageLocation = ""
        txtGetBarcode.Text = ""

        '--- 接続切断 ---
        WelHwCom_PortClose(gIntPortNum)

        '--- ファイル削除 ---
        DeleteTempFile()

        '--- ボタン有効無効設定 ---
        btnConnect.Enabled = True
        ' Back to the disconnected state; shot and save stay off until the next barcode.
        btnDisConnect.Enabled = False
        btnPhotoShot.Enabled = False
        btnPhotoSave.Enabled = False
    End Sub

    ''' <summary>
    ''' 撮影ボタン押下時処理
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks></remarks>
    Private Sub btnPhotoShot_Click(sender As Object, e As EventArgs) Handles btnPhotoShot.Click
        Dim StrSnd As String
        Dim IntRet As Integer

        '--- ボタン無効化・タイマー停止 ---
        btnPhotoShot.Enabled = False
        btnPhotoSave.Enabled = False
        RcvComdTimer.Enabled = False
        RcvSNPTimer.Enabled = False
        RcvImageTimer.Enabled = False
        ImageTimer.Enabled = False

        ' Starts the shot sequence by sending the image-size command; RcvComdTimer then waits for
        ' its acknowledgement.
        StrSnd = MakeSendIMGSize()
        IntRet = vbWelHwCom_CmndSend(gIntPortNum, StrSnd)

        ' A disconnect during the send ends the handler without arming any timer.
        If gBoolEndFlg Then Return

        ' On send failure only disconnect is re-enabled, so the user must disconnect and reconnect
        ' to go on.
        If IntRet < 0 Then
            Error_Message(IntRet)
            btnDisConnect.Enabled = True
            Exit Sub
        End If

        '--- タイマーを起動 ---
        RcvComdTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' 保存ボタン押下処理
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks></remarks>
    Private Sub btnPhotoSave_Click(sender As Object, e As EventArgs) Handles btnPhotoSave.Click
        Dim StrLogDat(1) As String

        '--- 画像保存 ---
        If gSetImage.ImgSaveResult = True Then
            ' When results are confirmed first, the image was received under a temporary name and
            ' ChangeFileName with the auto ID and barcode supplies the final path. Otherwise
            ' gStrImgData was already set in ImageTimer_Tick.
            gStrImgData = ChangeFileName(gIntAutoID, gStrBcdData)
        End If

        '--- ボタン無効化 ---
        btnPhotoSave.Enabled = False
        btnPhotoShot.Enabled = False

        '--- 収集一覧件数インクリメント・表示 ---
        gIntCollNum += 1
        ' A save completes a cycle: count and auto ID rise by one, the record is logged, and
        ' RcvDataTimer is re-armed to wait for the next barcode.
        lblImageNum.Text = gIntCollNum.ToString

        '--- オートID インクリメント ---
        gIntAutoID += 1

        '--- LOG データ作成 ---
        StrLogDat(0) = gStrBcdData
        ' The record has two fields, the barcode and the image file name without its folder. It is
        ' written as type "02" into the last entry of gSetLogFile, so the list must hold at least
        ' one entry.
        StrLogDat(1) = System.IO.Path.GetFileName(gStrImgData)

        '--- LOG データ セット ---
        ' Log_R情報(最後の1 レコード)に対し、Log_Data情報を書き込む
        SetLogData(gSetLogFile(gSetLogFile.Count - 1).ToString, "02", StrLogDat)

        ' コード読取・撮影時に送信なら、ここでメールの送信を行う
        If gSetMail.SendTiming = SetEnum.SEND_TIMING_ONE Then
            ' With per-read mail timing each saved record is mailed at once, and the list is reset
            ' to one new log entry for the next record.
            Send_Mail_Process(gSetLogFile)
            gSetLogFile.Clear()
            gSetLogFile.Add(SetLogFile(gSetLogFile))   '次の記録の保存先
        End If

        '--- タイマー開始 ---
        RcvDataTimer.Enabled = True
    End Sub


#End Region

#Region "関数処理"
    ''' <summary>
    ''' 初期化処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Initialize()
        '--- ボタン有効無効設定 ---
        btnConnect.Enabled = True
        btnDisConnect.Enabled = False
        btnPhotoShot.Enabled = False
        btnPhotoSave.Enabled = False

        '--- 収集一覧件数表示 ---
        gIntCollNum = 0
        ' The count starts at zero for this form instance. The log entry added next is the one the
        ' first save writes into.
        lblImageNum.Text = gIntCollNum.ToString

        '--- LOGフォルダファイル生成 ---
        gSetLogFile.Add(SetLogFile(gSetLogFile))

        '--- 設定にて指定されているサイズで表示を初期化 ---
        If gSetImage.ImageSize Then
            ' The image box starts at scale 1, using the same size choice as the resize handler.
            picGetImage.Width = IMAGE_DEFAULT_WIDTH
            picGetImage.Height = IMAGE_DEFAULT_HEIGHT
        Else
            picGetImage.Width = IMAGE_DEFAULT_VGA_WIDTH
            picGetImage.Height = IMAGE_DEFAULT_VGA_HEIGHT
        End If

        ' 時間指定の場合のみ、指定時間間隔毎に送信処理を行うタイマーを設定
        If gSetMail.SendTiming = SetEnum.SEND_TIMING_TIME Then
            ' 時間指定値 [時] ⇒ Mill秒 に変換してタイマーの時間にセット
            MailTimer.Interval = CInt(gSetMail.SpecifiedTime * 60 * 60 * 1000)
            ' Hours to milliseconds, e.g. 2 hours gives 2 * 60 * 60 * 1000 = 7,200,000. CInt
            ' overflows beyond Integer range, about 596 hours. This timer runs only with the
            ' by-time mail setting.
            MailTimer.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' データ受信タイマー
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks></remarks>
    Private Sub RcvDataTimer_Tick(sender As Object, e As EventArgs) Handles RcvDataTimer.Tick
        Dim RcvDat As String = ""
        Dim SndCmndDat As String = ""
        Dim IntRet As Integer = 0

        '--- タイマ停止 ---
        RcvDataTimer.Enabled = False

        ' The timer stays off during this call, so ticks cannot overlap.
        IntRet = vbWelHwCom_DataRecv(gIntPortNum, RcvDat, 2048, "", "")

        If gBoolEndFlg Then Return

        ' -3 is handled as no data yet: polling resumes and disconnect stays available. Any other
        ' zero or negative result shows an error and stops polling, leaving only disconnect.
        If IntRet = -3 Then
            RcvDataTimer.Enabled = True
            btnDisConnect.Enabled = True
        ElseIf IntRet <= 0 Then
            Error_Message(IntRet)
            btnDisConnect.Enabled = True
            Return
        Else
            ' The text box shows ChangeCharString of the raw data, while gStrBcdData keeps the
            ' ChangeCharDelete form used for names and logs.
            txtGetBarcode.Text = ChangeCharString(RcvDat)

            '--- バーコードデータ作成 ---
            gStrBcdData = ChangeCharDelete(RcvDat)

            '--- 画像表示を消去 ---
            picGetImage.ImageLocation = ""

            '--- 撮影方法による分岐 ---
            If gSetImage.ImgShotMethod = 0 Then
                ' Method 0 waits for the user to press shot. Method 1 presses it automatically.
                ' Any other value skips the size and shot commands and asks for the image at once.
                btnPhotoShot.Enabled = True
            ElseIf gSetImage.ImgShotMethod = 1 Then
                btnPhotoShot.Enabled = True
                btnPhotoShot.PerformClick()
            Else
                '--- プログレスバー構成 ---
                RcvImageTimer.Enabled = True
                tsLabel.Text = "画像受信中"
                tsLabel.Visible = True
                tsProgBar.Visible = True
                tsProgBar.Value = 0

                '--- 画像送信要求コマンド作成&送信 ---
                SndCmndDat = MakeSendIMGSHP()
                ' ImageTimer_Tick then receives the image while RcvImageTimer animates the
                ' progress bar.
                vbWelHwCom_CmndSend(gIntPortNum, SndCmndDat)

                '--- データ受信タイマー起動 ---
                ImageTimer.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Waits for the acknowledgement to the image-size command from btnPhotoShot_Click, then sends
    ''' the shot command and hands over to RcvSNPTimer.
    ''' </summary>
    Private Sub RcvComdTimer_Tick(sender As Object, e As EventArgs) Handles RcvComdTimer.Tick
        Dim RcvDat As String = ""
        Dim SndCmndDat As String = ""
        Dim IntRet1 As Integer = 0
        Dim IntRet2 As Integer = 0

        '--- タイマーを停止 ---
        RcvComdTimer.Enabled = False

        IntRet1 = vbWelHwCom_ResponseRecv(gIntPortNum, RcvDat, 2048)

        If gBoolEndFlg Then Return

        ' Unlike the other polls, every zero or negative result here, -3 included, is treated as
        ' an error.
        If IntRet1 <= 0 Then
            Error_Message(IntRet1)
            btnDisConnect.Enabled = True
            Exit Sub
        End If

        ' The reply counts as acknowledged when Chr(6) appears after its first character;
        ' otherwise the timer is re-armed to read again.
        If RcvDat.IndexOf(Chr(6)) > 0 Then
            ' 画像送信要求コマンド作成&送信
            SndCmndDat = MakeSendIMGSNP()
            IntRet2 = vbWelHwCom_CmndSend(gIntPortNum, SndCmndDat)

            '--- コマンド送信失敗時 ---
            If IntRet2 < 0 Then
                Error_Message(IntRet2)
                btnDisConnect.Enabled = True
                Exit Sub
            End If

            '--- タイマー開始 ---
            RcvSNPTimer.Enabled = True
            ' RcvImageTimer only animates the progress bar while capture and transfer run.
            RcvImageTimer.Enabled = True
            tsLabel.Text = "画像受信中"
            tsLabel.Visible = True
            tsProgBar.Visible = True
            tsProgBar.Value = 0
            Exit Sub
        Else
            RcvComdTimer.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Waits for the acknowledgement to the shot command, then requests the image data and hands
    ''' over to ImageTimer.
    ''' </summary>
    Private Sub RcvSNPTimer_Tick(sender As Object, e As EventArgs) Handles RcvSNPTimer.Tick
        Dim RcvDat As String = ""
        Dim SndCmndDat As String = ""
        Dim IntRet1 As Integer = 0
        Dim IntRet2 As Integer = 0

        '--- タイマー停止 ---
        RcvSNPTimer.Enabled = False

        IntRet1 = vbWelHwCom_ResponseRecv(gIntPortNum, RcvDat, 2048)

        If gBoolEndFlg Then Return

        ' -3 re-arms the timer to read again, as in RcvDataTimer_Tick.
        If IntRet1 = -3 Then
            RcvSNPTimer.Enabled = True
        ElseIf IntRet1 <= 0 Then
            Error_Message(IntRet1)
            btnDisConnect.Enabled = True
            Exit Sub
        Else
            If RcvDat.IndexOf(Chr(6)) > 0 Then
                ' Disconnect is blocked from here until the image arrives or a send error
                ' re-enables it.
                btnDisConnect.Enabled = False

                ' 画像データ要求コマンド作成&送信
                SndCmndDat = MakeSendIMGSHP()
                IntRet2 = vbWelHwCom_CmndSend(gIntPortNum, SndCmndDat)

                If IntRet2 < 0 Then
                    Error_Message(IntRet2)
                    btnDisConnect.Enabled = True
                    Exit Sub
                End If

                '--- データ受信タイマー起動 ---
                ImageTimer.Enabled = True
                Exit Sub
            Else
                RcvSNPTimer.Enabled = True
                Exit Sub
            End If
        End If
    End Sub


    ''' <summary>
    ''' イメージ表示タイマー
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks></remarks>
    Private Sub RcvImageTimer_Tick(sender As Object, e As EventArgs) Handles RcvImageTimer.Tick
        Dim IntVal As Integer = 0

        '--- タイマーを停止 ---
        RcvImageTimer.Enabled = False

        '--- プログレスバーセット ---
        IntVal = tsProgBar.Value
        ' The bar steps 0, 10, ..., 150 and wraps to 0, one step per tick, a 16-tick cycle.
        If IntVal = 150 Then
            IntVal = 0
        Else
            IntVal = IntVal + 10
        End If
        tsProgBar.Value = IntVal

        '--- タイマーを再開 ---
        RcvImageTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' 画像データ受信タイマー
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks></remarks>
    Private Sub ImageTimer_Tick(sender As Object, e As EventArgs) Handles ImageTimer.Tick
        Dim StrLogDat(1) As String
        Dim RcvDat As String = ""
        Dim ImgPath As String = ""
        Dim IntRet As Integer = 0


        '--- タイマーを停止 ---
        ImageTimer.Enabled = False

        ' With save confirmation the image goes to a temporary file, renamed only if the user
        ' saves. Otherwise it is written straight to its final name built from auto ID and
        ' barcode.
        If gSetImage.ImgSaveResult = True Then
            ImgPath = MakeTmpFileName()
        Else
            ImgPath = MakeFileName(gIntAutoID, gStrBcdData)
            gStrImgData = ImgPath
        End If

        '--- 画像データ受信 ---
        IntRet = vbWelHwCom_ImageRecv(gIntPortNum, ImgPath, RcvDat, 2048, 2)

        If gBoolEndFlg Then Return

        ' On failure only disconnect is re-enabled; shot and save stay off.
        If IntRet <= 0 Then
            Error_Message(IntRet)
            btnDisConnect.Enabled = True
            Exit Sub
        Else
            '--- タイマー停止 & プログレスバー非表示 ---
            RcvImageTimer.Enabled = False
            tsLabel.Text = "画像受信完了"
            tsLabel.Visible = True
            tsProgBar.Visible = False

            '--- イメージ表示 ---
            picGetImage.ImageLocation = ImgPath
            ' Save is offered in both modes; re-shooting is offered only when results are
            ' confirmed.
            btnDisConnect.Enabled = True
            btnPhotoSave.Enabled = True

            '--- 保存確認するなら再撮影可能、しないならそのまま保存 ---
            If gSetImage.ImgSaveResult = True Then
                btnPhotoShot.Enabled = True
            Else
                ' Without confirmation, save runs at once, which logs the record and re-arms
                ' RcvDataTimer for the next barcode.
                btnPhotoSave.PerformClick()
            End If

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' メール定期送信用タイマー
    ''' </summary>
    ''' <param name="sender">イベント発生をしたオブジェクト</param>
    ''' <param name="e">イベントの情報</param>
    ''' <remarks></remarks>
    Private Sub MailTimer_Tick(sender As Object, e As EventArgs) Handles MailTimer.Tick
        ' タイマーを一旦停止（間隔を空けるため）
        MailTimer.Enabled = False

        ' メール送信 ＆ Log_R情報クリア
        Send_Mail_Process(gSetLogFile)
        ' The list is cleared after the send, and the screen's own log file put back for the next
        ' record.
        gSetLogFile.Clear()
        ' Re-adding keeps the list non-empty for btnPhotoSave_Click, which writes into its last
        ' entry.
        gSetLogFile.Add(SetLogFile(gSetLogFile))   '次の記録の保存先

        ' タイマー再開
        MailTimer.Enabled = True
    End Sub

#End Region

End Class
