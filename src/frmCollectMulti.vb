' Collects records from a device on a serial port, each made of a configured number of barcodes
' and images, and logs every record with optional mail delivery. Connecting opens the port and
' starts RcvDataTimer, which polls for barcodes; images are fetched either right after each
' barcode (ImgShotMethod 2) or after all barcodes through the shot button, which chains
' RcvComdTimer, RcvSNPTimer and ImageTimer while RcvImageTimer animates the progress bar. Each
' tick stops its own timer first and re-arms itself or starts the next timer only when the
' sequence should go on. gIntBcdFocus and gIntImgFocus index the current slot in the work arrays
' and control arrays, and DataSave writes the record and resets both. Disconnect sets gBoolEndFlg
' so that ticks still in flight exit without acting.
Imports System
Imports System.IO
''' <summary>
''' The fields below are ordinary instance fields despite their constant-style names; gStrBcdData
''' and gStrImgData have upper bound 9, giving ten slots that match CONTROL_MAX_NUM and the ten text
''' and picture boxes gathered in Initialize.
''' </summary>
Public Class frmCollectMulti
    '#######################################################
    'コントロール定数宣言
    '#######################################################
    'フォーム幅(デフォルト)
    Dim FORM_DEFAULT_WIDTH As Integer = 880
    'フォーム高さ(デフォルト)
    Dim FORM_DEFAULT_HEIGHT As Integer = 625
    'テキスト幅(デフォルト)
    Dim TEXT_DEFAULT_WIDTH As Integer = 344
    'テキスト高さ(デフォルト)
    Dim TEXT_DEFAULT_HEIGHT As Integer = 26
    '画像幅(デフォルト)
    Dim IMAGE_DEFAULT_WIDTH As Integer = 168
    '画像高さ(デフォルト)
    Dim IMAGE_DEFAULT_HEIGHT As Integer = 120
    '画像幅(VGA) (デフォルト)
    Dim IMAGE_DEFAULT_VGA_WIDTH As Integer = 128
    '画像高さ(VGA)  (デフォルト)
    Dim IMAGE_DEFAULT_VGA_HEIGHT As Integer = 96

    '間隔(デフォルト)
    Dim CONTROL_INTERVAL_SPACE As Integer = 6
    'コントロ－ル幅(デフォルト)
    Dim CONTROL_DEFAULT_WIDTH As Integer = 160
    'コントロ－ル高さ(デフォルト)
    Dim CONTROL_DEFAULT_HEIGHT As Integer = 18
    'コントロ－ル数
    Dim CONTROL_MAX_NUM As Integer = 10
    '横並び数
    Dim IMAGE_CONTROL_WIDTH As Integer = 4

    '#######################################################
    'グローバル変数宣言
    '#######################################################
    '収集バーコードテキストコンテナ
    Dim gCollBarCode() As TextBox
    '収集イメージコンテナ
    Dim gCollImage() As PictureBox

    'ポート情報
    Dim gIntPortNum As Integer
    '収集数
    Dim gIntCollNum As Integer
    'オートID
    Dim gIntAutoID As Integer
    'バーコード格納ワーク
    Dim gStrBcdData(9) As String
    '画像格納ワーク
    Dim gStrImgData(9) As String
    'バーコード数
    Dim gIntBcdNum As Integer
    '画像枚数
    Dim gIntImgNum As Integer
    'バーコードフォーカス
    Dim gIntBcdFocus As Integer
    '画像フォーカス
    Dim gIntImgFocus As Integer
    '切断フラグ
    Dim gBoolEndFlg As Boolean

    '------------------------------------------------------------
    '処理名：フォームロード
    '内容　：フォームが読み込まれる際に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub frmCollectMulti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '初期化処理
        Initialize()

    End Sub

    '------------------------------------------------------------
    '処理名：フォーム閉じる
    '内容　：フォームが閉じられる前に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub frmCollectMulti_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        '以下の処理は別スレッドで制御している為、先に制御を返す

        'ポートが開かれていれば警告
        If Not btnConnect.Enabled Then
            ' btnConnect stays disabled from a successful connect until disconnect, so its Enabled
            ' state serves as the connected flag; closing is refused then, because the port and
            ' the polling timers are still live.
            MessageBox.Show("接続中に終了は出来ません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            '終了をキャンセル.
            e.Cancel = True
            Return
        End If

        'データ受信タイマ
        RcvDataTimer.Enabled = False

        'コマンドレスポンス受信用タイマ
        RcvComdTimer.Enabled = False

        'スナップショット完了用のタイマー
        RcvSNPTimer.Enabled = False

        '画像受信用タイマー
        RcvImageTimer.Enabled = False

        'イメージ保存用のタイマー
        ImageTimer.Enabled = False

        'メール送信用のタイマー
        MailTimer.Enabled = False

        ' All timers are stopped above first, so no tick touches these controls or the port while
        ' the form closes.
        Dim i As Integer
        '端末から取得したバーコード及び画像をV7クリアする
        For i = 0 To CONTROL_MAX_NUM - 1
            ' Ten slots are cleared, relying on Initialize having filled both control arrays
            ' during Load.
            gCollImage(i).ImageLocation = ""
            gCollBarCode(i).Text = ""
        Next i

        ' SEND_TIMING_MENU mails the log when the screen closes. SEND_TIMING_ONE mails after each
        ' record in DataSave, and SEND_TIMING_TIME uses MailTimer.
        If gSetMail.SendTiming = SetEnum.SEND_TIMING_MENU Then
            'ログファイルオブジェクトを送る
            Send_Mail_Process(gSetLogFile)
            ' The log list is emptied after sending, and no new entry is added because the screen
            ' is going away; Initialize adds a fresh one on the next load.
            gSetLogFile.Clear()
        End If

    End Sub

    '------------------------------------------------------------
    '処理名：接続ボタン押下
    '内容　：接続ボタンが押された際に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click

        'ポート番号、オートID、切断フラグ初期化
        gIntPortNum = 0
        ' The auto ID restarts at 1 on each connect and numbers the image files built by
        ' MakeFileName and ChangeFileName, so names repeat across sessions unless the barcode part
        ' differs.
        gIntAutoID = 1
        ' Clearing the end flag lets timer ticks act again after an earlier disconnect.
        gBoolEndFlg = False
        '****************************************
        'ポートオープン
        '戻り値で番号割り当て
        '****************************************
        btnConnect.Enabled = False
        ' Both buttons are locked before the open call so a second click cannot open the port
        ' twice.
        btnInitNum.Enabled = False
        ' The port number comes from the text after the first three characters, e.g. "COM3" gives
        ' 3; a non-numeric tail makes UInt32.Parse throw. A negative result is an error code,
        ' otherwise it is the handle every later port call uses.
        gIntPortNum = WelHwComDll.WelHwCom_PortOpen(CInt(UInt32.Parse(gSetComm.PortNum.Substring(3))), gSetComm.BaudRate, gSetComm.DataBit, _
                                                     gSetComm.StopBit, gSetComm.ParityNum, gSetComm.FlowCtrl, 50)
        'エラーコード取得
        If gIntPortNum < 0 Then
            'ポート開けない場合↓
            Error_Message(gIntPortNum)
            ' On failure the buttons come back so the user can change settings and retry.
            btnConnect.Enabled = True
            btnInitNum.Enabled = True
            Exit Sub
        End If

        'バーコード数 -> 数値コンバート
        gIntBcdNum = CInt(nudBarCodeNum.Value)
        '画像数 -> 数値コンバート
        gIntImgNum = CInt(nudImageNum.Value)
        'Numコントロールロック
        nudBarCodeNum.Enabled = False
        ' The counts stay frozen until disconnect, because the slot loops and DataSave's log array
        ' size are based on gIntBcdNum and gIntImgNum.
        nudImageNum.Enabled = False

        '----------------------------------------------------
        '画像サイズ設定大の場合
        If gSetImage.ImageSize = True Then
            ' ControlSet uses the chosen image height to space the picture rows, so large and
            ' small images get different layouts.
            ControlSet(IMAGE_DEFAULT_WIDTH, IMAGE_DEFAULT_HEIGHT)
            '画像サイズ設定小の場合
        Else
            ControlSet(IMAGE_DEFAULT_VGA_WIDTH, IMAGE_DEFAULT_VGA_HEIGHT)
        End If
        '----------------------------------------------------

        'フォーカス制御
        gCollBarCode(gIntBcdFocus).SelectAll()

        ' Disconnect is offered only once the port is open; RcvDataTimer then starts the barcode
        ' polling that drives the rest of the sequence.
        btnDisConnect.Enabled = True

        RcvDataTimer.Enabled = True

    End Sub

    '------------------------------------------------------------
    '処理名：切断ボタン押下
    '内容　：切断ボタンが押された場合に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub btnDisConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisConnect.Click

        ' Receives the single response read during disconnect; its content is not used.
        Dim strResData As String = ""
        '処理終了フラグ
        gBoolEndFlg = True

        'データ受信タイマ
        RcvDataTimer.Enabled = False

        'コマンドレスポンス受信用タイマ
        RcvComdTimer.Enabled = False

        'スナップショット完了用のタイマー
        RcvSNPTimer.Enabled = False

        'イメージ保存用のタイマー
        ImageTimer.Enabled = False

        'メール送信用のタイマー
        MailTimer.Enabled = False

        'ステータスを非表示にする
        tsLabel.Visible = False

        '----------------------------------------------------
        'ステータスラインの表示/非表示
        tsProgBar.Visible = False

        '----------------------------------------------------
        'トリガーボタン押下トリガーで画像を取得する場合
        If gSetImage.ImgShotMethod = 1 And _
           btnPhotoShot.Enabled = False And _
           RcvImageTimer.Enabled = True Then

            'タイマ停止
            RcvImageTimer.Enabled = False

            'メッセージボックス表示
            MessageBox.Show("トリガボタンを押下し、終了させて下さい。", "終了処理", MessageBoxButtons.OK, MessageBoxIcon.Information)
            'レスポンスリード用の対処
            WelHwComDll.vbWelHwCom_ResponseRecv(gIntPortNum, strResData, 2048)
        End If

        '----------------------------------------------------

        'COMボートクローズ用の対処
        WelHwComDll.WelHwCom_ComCancel(gIntPortNum)
        ' Pending I/O is cancelled and the queue cleared before the port is closed below.
        WelHwComDll.WelHwCom_ComClear(gIntPortNum)

        ' The timers are already stopped above, so no tick can refill these controls while they
        ' are cleared.
        Dim i As Integer
        '端末から取得したバーコード及び画像をV7クリアする
        For i = 0 To CONTROL_MAX_NUM - 1
            gCollImage(i).ImageLocation = ""
            gCollBarCode(i).Text = ""
        Next i

        'ポートクローズ
        WelHwComDll.WelHwCom_PortClose(gIntPortNum)

        'テンポラリーファイル削除
        DeleteTempFile()

        ' Restores the disconnected button state, the same one Initialize sets.
        btnConnect.Enabled = True
        btnInitNum.Enabled = True
        btnDisConnect.Enabled = False
        btnPhotoShot.Enabled = False
        btnPhotoSave.Enabled = False

        'Numコントロールロック解除
        nudBarCodeNum.Enabled = True
        ' Counts become editable again; the slot counters below reset so the next connect starts
        ' at the first box.
        nudImageNum.Enabled = True

        'バーコード回数初期化
        gIntBcdFocus = 0
        '画像回数初期化
        gIntImgFocus = 0

    End Sub

    '------------------------------------------------------------
    '処理名：数量初期化ボタン
    '内容　：数量初期化ボタンが押下された場合に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub btnInitNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInitNum.Click

        'ヌムコントロールを初期化する
        nudBarCodeNum.Value = gSetImage.MultiBcdNum
        ' Restores the default counts from settings, the same values Initialize loads.
        nudImageNum.Value = gSetImage.MultiImgNum

    End Sub

    '------------------------------------------------------------
    '処理名：撮影ボタン
    '内容　：撮影ボタンが押下された場合に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub btnPhotoShot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhotoShot.Click

        ' Both buttons stay disabled while a capture runs; ImageTimer_Tick enables them again when
        ' the image has arrived.
        btnPhotoShot.Enabled = False
        btnPhotoSave.Enabled = False

        'タイマー停止
        RcvComdTimer.Enabled = False
        RcvSNPTimer.Enabled = False
        RcvImageTimer.Enabled = False
        ImageTimer.Enabled = False

        'データ取得コマンド送信
        Dim SendData As String = ""
        ' The command built by MakeSendIMGSize starts the image sequence; its response is awaited
        ' by RcvComdTimer.
        SendData = MakeSendIMGSize()

        Dim SendResult As Integer
        SendResult = WelHwComDll.vbWelHwCom_CmndSend(gIntPortNum, SendData)

        ' If disconnect ran meanwhile, the sequence stops here without an error message and
        ' without starting the response timer.
        If gBoolEndFlg = True Then
            Exit Sub
        Else
            ' A negative send result is an error code; the response timer is not started, leaving
            ' only disconnect to recover.
            If SendResult < 0 Then
                Error_Message(SendResult)
                btnDisConnect.Enabled = True
                Exit Sub
            End If
        End If

        'タイマー開始
        RcvComdTimer.Enabled = True

    End Sub

    '------------------------------------------------------------
    '処理名：保存ボタン
    '内容　：保存ボタンが押下された場合に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub btnPhotoSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhotoSave.Click

        ' With ImgSaveResult True the image was received under a temporary name, so only now is
        ' the final name built from the auto ID and first barcode and stored in the slot;
        ' otherwise ImageTimer_Tick already stored it.
        If gSetImage.ImgSaveResult = True Then
            gStrImgData(gIntImgFocus) = ChangeFileName(gIntAutoID, gStrBcdData(0))
        End If

        btnPhotoShot.Enabled = False
        btnPhotoSave.Enabled = False

        ' Moving to the next image slot and auto ID gives the next image a new number even within
        ' one record.
        gIntImgFocus += 1
        gIntAutoID += 1

        'キューをクリアする
        WelHwComDll.WelHwCom_ComClear(gIntPortNum)

        '---------------------------------------------------------------------------
        'トリガーボタン押下トリガーの場合
        If gSetImage.ImgShotMethod = 2 Then
            ' Method 2 alternates barcode and image. Example with 2 barcodes and 3 images: barcode
            ' 1, image 1, back to polling; barcode 2, image 2; now barcodes are complete but 2 <
            ' 3, so the shot button is enabled; image 3 comes through the shot chain and the next
            ' save calls DataSave.
            If gIntBcdFocus < gIntBcdNum Then
                gCollBarCode(gIntBcdFocus).Focus()
                '指定バーコード数に達していない場合、データ取得タイマー再開
                RcvDataTimer.Enabled = True

            ElseIf gIntImgFocus < gIntImgNum Then
                '指定画像数に達していない場合、撮影可能にする
                btnPhotoShot.Enabled = True
            Else
                'データの保存処理
                DataSave()
            End If
        ElseIf gIntImgFocus = gIntImgNum Then
            'データの保存処理
            DataSave()
        Else
            ' More images are needed; method 1 takes the next one without waiting for the user.
            btnPhotoShot.Enabled = True
            'タイミングカウントポイントの場合
            If gSetImage.ImgShotMethod = 1 Then
                ' PerformClick only fires on an enabled button, which is why Enabled is set just
                ' above.
                btnPhotoShot.PerformClick()
            End If

        End If

    End Sub

    '------------------------------------------------------------
    '処理名：初期化処理
    '内容　：初期化処理を行います。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub Initialize()

        'バーコードテキストボックスコンテナ
        gCollBarCode = {txtGetBarcode1, txtGetBarcode2, txtGetBarcode3, _
                        txtGetBarcode4, txtGetBarcode5, txtGetBarcode6, _
                        txtGetBarcode7, txtGetBarcode8, txtGetBarcode9, txtGetBarcode10}

        '画像ピクチャボックスコンテナ
        gCollImage = {picGetImage1, picGetImage2, picGetImage3, _
                        picGetImage4, picGetImage5, picGetImage6, _
                        picGetImage7, picGetImage8, picGetImage9, picGetImage10}

        ' Starting state is disconnected: only connect and count reset are usable.
        btnConnect.Enabled = True
        btnInitNum.Enabled = True
        btnDisConnect.Enabled = False
        btnPhotoShot.Enabled = False
        btnPhotoSave.Enabled = False

        'Numコントロールロック解除
        nudBarCodeNum.Enabled = True
        nudImageNum.Enabled = True

        ' The record counter shown in the label starts at zero for each opening of the form and is
        ' increased by DataSave.
        gIntCollNum = 0
        lblImageNum.Text = gIntCollNum.ToString

        'ログファイル追加
        gSetLogFile.Add(SetLogFile(gSetLogFile))

        '-------------------------------------------------
        '画像サイズデフォルト初期化
        If gSetImage.ImageSize = True Then
            ' Only the first picture box is sized here, True choosing the larger default pair and
            ' False the smaller one.
            picGetImage1.Width = IMAGE_DEFAULT_WIDTH
            picGetImage1.Height = IMAGE_DEFAULT_HEIGHT
        Else
            picGetImage1.Width = IMAGE_DEFAULT_VGA_WIDTH
            picGetImage1.Height = IMAGE_DEFAULT_VGA_HEIGHT
        End If

        '数量初期化
        nudBarCodeNum.Value = gSetImage.MultiBcdNum
        ' Count controls start from the saved MultiBcdNum and MultiImgNum settings.
        nudImageNum.Value = gSetImage.MultiImgNum

        'メール送信用のタイマー
        If gSetMail.SendTiming = SetEnum.SEND_TIMING_TIME Then
            ' The interval is SpecifiedTime hours, e.g. 4 × 60 × 60 × 1000 = 14,400,000 ms for 4,
            ' which fits the Integer that Timer.Interval takes.
            MailTimer.Interval = CInt(gSetMail.SpecifiedTime * 60 * 60 * 1000)
            ' Timed mailing starts as soon as the form loads, independent of connecting.
            MailTimer.Enabled = True
        End If

        'バーコード回数初期化
        gIntBcdFocus = 0
        '画像回数初期化
        gIntImgFocus = 0

    End Sub

    '------------------------------------------------------------
    '処理名：コントロールのレイアウト調整
    '内容　：各コントロールのポジションを調整するために発生します。
    '：　　　基準点 TOP：バーコードの数と画像の数で上部のスぺースを決める
    '　　　　基準点 LEFT：横並びが４　なので
    '　　　　TOP -> バーコード数 + ３枚 / ２：上部にスぺースを設ける
    '
    '　　　　基準点 Image_Top = （バーコード数 x コントロール幅）＋ コントロールの幅 
    '
    '　　　　※アフェッドエリアの横4枚
    '　　　　Int((n - 1) / 4) 
    '引数　：画像の幅高さを設定する
    '戻り値：
    '------------------------------------------------------------
    Private Sub ControlSet(ByVal aImgWidth As Integer, ByVal aImgHeight As Integer)

        ' Image area top = (text height + spacing) × barcode rows + control height, e.g. 3 rows
        ' give (26 + 6) × 3 + 18 = 114.
        Dim tmpImageTop As Integer
        ' Barcode rows at two boxes per row: Fix((n - 1) / 2) + 1, so 5 barcodes give Fix(2) + 1 =
        ' 3 rows, 4 give Fix(1.5) + 1 = 2, and 1 gives 1.
        Dim tmpImageNum As Integer
        ' Only visibility and Top are changed here; widths and left positions keep their designer
        ' values.
        Dim i As Integer
        '------------------------
        'コントロール数回り
        '------------------------

        '------------------------
        'バーコードコントロール
        For i = 0 To CONTROL_MAX_NUM - 1
            ' Boxes beyond the configured barcode count are hidden so only slots that RcvDataTimer
            ' fills are shown.
            If i < gIntBcdNum Then
                gCollBarCode(i).Visible = True
            Else
                gCollBarCode(i).Visible = False
            End If

        Next

        '------------------------
        '画像コントロール
        For i = 0 To CONTROL_MAX_NUM - 1
            ' Likewise only the first gIntImgNum picture boxes are shown.
            If i < gIntImgNum Then
                gCollImage(i).Visible = True

            Else
                gCollImage(i).Visible = False
            End If
        Next

        '------------------------
        '縦数
        tmpImageNum = CInt(Fix((gIntBcdNum - 1) / 2) + 1)

        '------------------------
        '画像縦方向開始位置
        tmpImageTop = (TEXT_DEFAULT_HEIGHT + CONTROL_INTERVAL_SPACE) * tmpImageNum + CONTROL_DEFAULT_HEIGHT

        '------------------------
        '画像コントロールY軸調整(縦並び４件目を下にずらす処理)
        '　上段
        '　下段×
        For i = 0 To gIntImgNum - 1

            ' Images sit four to a row: row Fix(i / 4), so with large images and top 114, image
            ' index 5 lands on row 1 at 114 + (120 + 6) × 1 = 240.
            gCollImage(i).Top = CInt(tmpImageTop + (aImgHeight + CONTROL_INTERVAL_SPACE) * _
                                     Fix(i / IMAGE_CONTROL_WIDTH))

        Next

        End Sub

    '------------------------------------------------------------
    '処理名：データの保存処理
    '内容　：バーコードが取得されたら発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub DataSave()

        ' Cnt is the next free index, shared by both loops so images follow barcodes.
        Dim Cnt As Integer = 0
        Dim i As Integer
        ' Holds one entry per barcode and per image, e.g. 2 + 3 gives upper bound 4, five entries.
        Dim strLogData(gIntBcdNum + gIntImgNum - 1) As String

        'バーコードログを格納
        For i = 0 To gIntBcdNum - 1
            ' Barcodes come from the work array, stored there already stripped by
            ' ChangeCharDelete.
            strLogData(Cnt) = gStrBcdData(i).ToString
            Cnt += 1
        Next i

        '画像ログを格納
        For i = 0 To gIntImgNum - 1
            ' Only the file name of the image path is logged, not its folder.
            strLogData(Cnt) = Path.GetFileName(gStrImgData(i).ToString)
            '反転後にファイル名のみを格納する
            Cnt += 1
        Next

        'ログデータをセットする
        SetLogData(gSetLogFile(gSetLogFile.Count - 1).ToString, "03", strLogData)

        '取得数の増加処理
        gIntCollNum += 1
        ' One more complete record has been collected; the label shows the running total.
        lblImageNum.Text = gIntCollNum.ToString

        '------------------------------------------------------------
        'メール送信タイミングによる送信
        If gSetMail.SendTiming = SetEnum.SEND_TIMING_ONE Then
            'ログファイルオブジェクトを送る
            Send_Mail_Process(gSetLogFile)
            ' After mailing, the list is replaced with one fresh entry, because SetLogData always
            ' writes to the last entry of gSetLogFile.
            gSetLogFile.Clear()
            gSetLogFile.Add(SetLogFile(gSetLogFile))   '次の記録の保存先
        End If

        'バーコード回数初期化
        gIntBcdFocus = 0
        '画像回数初期化
        gIntImgFocus = 0

        ' With both counters back at zero, the next barcode goes to the first box and
        ' RcvDataTimer_Tick clears the previous record's boxes on arrival.
        gCollBarCode(gIntBcdFocus).Focus()
        'データ取得タイマー再開
        RcvDataTimer.Enabled = True

    End Sub

    '------------------------------------------------------------
    '処理名：データ取得用タイマー
    '内容　：データを要求して処理終了まで一定時間毎に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub RcvDataTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RcvDataTimer.Tick

        ' strResData receives the barcode text read from the port.
        Dim strResData As String = ""
        Dim SendData As String = ""
        Dim GetResult As Integer = 0

        'データ取得タイマー停止
        RcvDataTimer.Enabled = False

        'バーコードデータの取得
        GetResult = WelHwComDll.vbWelHwCom_DataRecv(gIntPortNum, strResData, 2048, "", "") 'データ受信MN

        ' After disconnect the tick ends without re-arming, so polling stops.
        If gBoolEndFlg = True Then
            Exit Sub
        Else
            'バッファー読込み中
            If GetResult = -3 Then
                'データ取得タイマー再開
                RcvDataTimer.Enabled = True
                ' -3 keeps polling; disconnect is enabled so the user can leave while no data is
                ' arriving.
                btnDisConnect.Enabled = True
                Exit Sub

                'リードコードなし
            ElseIf GetResult = -4 Then
                ' No code was read: the read is passed over and polling goes on.
                RcvDataTimer.Enabled = True
                ' Disconnect is not re-enabled in this case, keeping whatever state it had.
                Exit Sub

                'エラー
            ElseIf GetResult <= 0 Then
                ' Any other zero or negative result stops polling; only disconnect remains to
                ' recover.
                Error_Message(GetResult)
                btnDisConnect.Enabled = True
                Exit Sub
            End If
        End If

        ' A first barcode means a new record, so the previous record's images and extra barcodes
        ' are cleared before writing.
        Dim i As Integer
        '------------------------------
        '端末から取得したバーコードをV7クリアする
        If gIntBcdFocus = 0 Then
            ' All ten slots are cleared, not only the visible ones.
            For i = 0 To CONTROL_MAX_NUM - 1
                gCollImage(i).ImageLocation = ""
                ' Box 0 is skipped because it is overwritten with the new barcode right after this
                ' loop.
                If 0 < i Then
                    gCollBarCode(i).Text = ""
                End If
            Next i
        End If

        'バーコードデータをテキストボックスへ
        gCollBarCode(gIntBcdFocus).Text = ChangeCharString(strResData)
        'バーコード格納ワークへ
        gStrBcdData(gIntBcdFocus) = ChangeCharDelete(strResData)
        'バーコードカウントアップ
        gIntBcdFocus += 1

        '対項目数のbarcode取得ならば画像を取得

        '追加開始-----------------------------------------------------
        'トリガーボタン押下トリガーの場合
        If gSetImage.ImgShotMethod = 2 Then

            ' Method 2 requests one image after each barcode while images remain; the tick ends
            ' with RcvDataTimer stopped and btnPhotoSave_Click restarts it after the image is
            ' saved.
            If gIntImgFocus < gIntImgNum Then

                'データの取得image
                SendData = MakeSendIMGSHP()
                ' Unlike the shot path, this sends the image request directly, skipping the
                ' RcvComdTimer and RcvSNPTimer steps.
                WelHwComDll.vbWelHwCom_CmndSend(gIntPortNum, SendData)
                ' The progress animation runs until ImageTimer_Tick has received the image and
                ' stops it.
                RcvImageTimer.Enabled = True
                'ステータス
                tsLabel.Text = "画像受信中"
                tsLabel.Visible = True

                '----------------------------------------------------
                'ステータスラインの表示/非表示
                tsProgBar.Visible = True
                tsProgBar.Value = 0
                '----------------------------------------------------

                ImageTimer.Enabled = True
                Exit Sub

                '収集数(バーコード数)に達していない場合
            ElseIf gIntBcdFocus < gIntBcdNum Then
                ' All images for this record are taken, so barcode polling continues until the
                ' barcode count is reached.
                RcvDataTimer.Enabled = True
            Else
                'データの保存処理
                DataSave()
            End If
            'ファイル保存トリガーの場合
        Else

            ' Other methods read all barcodes first; focus moves to the next empty box.
            If gIntBcdFocus < gIntBcdNum Then
                gCollBarCode(gIntBcdFocus).Focus()
            End If

            ' Barcodes are complete; polling stays stopped and image taking begins from the shot
            ' button.
            If gIntBcdFocus = gIntBcdNum Then
                btnPhotoShot.Enabled = True

                'タイミングカウントポイントの場合
                If gSetImage.ImgShotMethod = 1 Then
                    ' Method 1 starts the shot at once; PerformClick needs the button enabled,
                    ' done on the line above.
                    btnPhotoShot.PerformClick()
                End If
            Else
                'データ取得タイマー再開
                RcvDataTimer.Enabled = True
            End If


        End If


    End Sub

    '------------------------------------------------------------
    '処理名：コマンドレスポンス受信用タイマー
    '内容　：スナップショット完了コマンドの送信を一定時間毎に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub RcvComdTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RcvComdTimer.Tick

        ' strResData holds the response to the command sent by btnPhotoShot_Click.
        Dim strResData As String = ""
        Dim SendData As String = ""
        Dim GetResult As Integer = 0
        Dim SendResult As Integer = 0

        'コマンドレスポンス受信タイマー停止
        RcvComdTimer.Enabled = False

        'レスポンスの読込み
        GetResult = WelHwComDll.vbWelHwCom_ResponseRecv(gIntPortNum, strResData, 2048)

        ' After disconnect the tick ends without re-arming.
        If gBoolEndFlg = True Then
            Exit Sub
        Else
            'レスポンス読込み中
            If GetResult = -3 Then
                'コマンドレスポンス受信タイマー再開
                RcvComdTimer.Enabled = True
                ' -3 keeps waiting for the response.
                Exit Sub
            ElseIf GetResult <= 0 Then
                ' Any other non-positive result ends the sequence; only disconnect stays
                ' available.
                Error_Message(GetResult)
                btnDisConnect.Enabled = True
                Exit Sub
            End If
        End If

        ' The response must contain an ACK (0x06) after its first character; IndexOf returns 0 for
        ' an ACK in first position, which is treated as not yet acknowledged and polling
        ' continues.
        If strResData.IndexOf(Chr(&H6)) > 0 Then
            'スナップショット完了コマンドの送信（直接）
            SendData = MakeSendIMGSNP()
            ' The command from MakeSendIMGSNP is sent, and its response is read by RcvSNPTimer.
            SendResult = WelHwComDll.vbWelHwCom_CmndSend(gIntPortNum, SendData)

            ' A failed send runs the full disconnect; the button is enabled first because
            ' PerformClick ignores disabled buttons.
            If SendResult < 0 Then
                Error_Message(SendResult)
                btnDisConnect.Enabled = True
                ' The lines after this repeat the state the disconnect handler already restores.
                btnDisConnect.PerformClick()
                btnConnect.Enabled = True
                btnInitNum.Enabled = True
                nudBarCodeNum.Enabled = True
                nudImageNum.Enabled = True
                Exit Sub
            End If

            'スナップショット完了用のタイマー開始
            RcvSNPTimer.Enabled = True
            'データimageのレスポンス読み込み
            RcvImageTimer.Enabled = True

            'ステータス
            tsLabel.Text = "画像受信中"
            tsLabel.Visible = True

            '----------------------------------------------------
            'ステータスラインの表示/非表示
            tsProgBar.Visible = True
            ' Progress restarts at 0 and RcvImageTimer advances it until ImageTimer_Tick finishes.
            tsProgBar.Value = 0
            '----------------------------------------------------

        Else
            'コマンドレスポンス受信タイマー再開
            RcvComdTimer.Enabled = True
        End If

    End Sub

    '------------------------------------------------------------
    '処理名：スナップショット完了用のタイマー
    '内容　：スナップショット完了コマンドのレスポンスで
    '　　　：データimageコマンドの送信を一定時間毎に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub RcvSNPTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RcvSNPTimer.Tick

        ' strResData holds the response to the command sent in RcvComdTimer_Tick.
        Dim strResData As String = ""
        Dim SendData As String = ""
        Dim GetResult As Integer = 0
        Dim SendResult As Integer = 0

        'スナップショット完了用のタイマー停止
        RcvSNPTimer.Enabled = False

        'レスポンスの読込み
        GetResult = WelHwComDll.vbWelHwCom_ResponseRecv(gIntPortNum, strResData, 2048)

        ' After disconnect the tick ends without re-arming.
        If gBoolEndFlg = True Then
            Exit Sub
        Else
            'レスポンス読込み中
            If GetResult = -3 Then
                'スナップショット完了用のタイマー再開
                RcvSNPTimer.Enabled = True
                ' -3 keeps waiting for the response.
                Exit Sub

            ElseIf GetResult <= 0 Then
                ' Any other non-positive result ends the sequence; only disconnect stays
                ' available.
                Error_Message(GetResult)
                btnDisConnect.Enabled = True
                Exit Sub
            End If
        End If

        ' Same ACK test as in RcvComdTimer_Tick: an ACK at index 0 is not counted.
        If strResData.IndexOf(Chr(&H6)) > 0 Then

            ' Disconnect is blocked while the image transfers; ImageTimer_Tick enables it again on
            ' success or on error.
            btnDisConnect.Enabled = False

            'データの取得image
            SendData = MakeSendIMGSHP()
            ' Requests the image data, which ImageTimer_Tick then receives into a file.
            SendResult = WelHwComDll.vbWelHwCom_CmndSend(gIntPortNum, SendData)

            ' On send failure ImageTimer is not started and the progress timer keeps running until
            ' disconnect stops it.
            If SendResult < 0 Then
                Error_Message(SendResult)
                btnDisConnect.Enabled = True
                Exit Sub
            End If

            'データimage受信タイマー開始
            ImageTimer.Enabled = True
        Else
            'レスポンス受信用のタイマー再開
            RcvSNPTimer.Enabled = True
        End If

    End Sub

    '------------------------------------------------------------
    '処理名：プログレスバー制御用タイマー
    '内容　：プログレスバーの表示を制御します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub RcvImageTimer_Tick(sender As System.Object, e As System.EventArgs) Handles RcvImageTimer.Tick


        ' Only animates the progress bar and never reads the port.
        Dim ProgIntVal As Integer = 0

        '画像受信完了用のタイマー停止
        RcvImageTimer.Enabled = False

        ' Steps 0, 10, …, 150 and then wraps to 0, so the bar's Maximum must be at least 150 or
        ' setting Value throws.
        ProgIntVal = tsProgBar.Value

        If ProgIntVal = 150 Then
            ProgIntVal = 0
        Else
            ProgIntVal = ProgIntVal + 10
        End If
        tsProgBar.Value = ProgIntVal

        '画像受信完了用のタイマー再開
        RcvImageTimer.Enabled = True

    End Sub

    '------------------------------------------------------------
    '処理名：データimage受信用のタイマー
    '内容　：データimageの受信を一定時間毎に発生します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub ImageTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageTimer.Tick


        ' ImageName is the file the received image is written to.
        Dim strResData As String = ""
        Dim GetResult As Integer = 0
        Dim ImageName As String = ""

        'データimage受信用のタイマー停止
        ImageTimer.Enabled = False

        'ファイルの読み込みオプション
        If gSetImage.ImgSaveResult = True Then
            'トリガータイミングごとに画像を上書き保存する場合
            ImageName = MakeTmpFileName()
        Else
            'トリガータイミングごとに画像を保存する場合
            'ここのバーコードは精査された後のバーコードなので、削除文字なし
            ImageName = MakeFileName(gIntAutoID, gStrBcdData(0))
            ' Stored in the slot right away, since with ImgSaveResult False no rename happens at
            ' save time.
            gStrImgData(gIntImgFocus) = ImageName
        End If

        'データimage受信
        GetResult = WelHwComDll.vbWelHwCom_ImageRecv(gIntPortNum, ImageName, strResData, 2048, 2)
        ' After disconnect the tick ends with buttons left as they are.
        If gBoolEndFlg = True Then
            Exit Sub
        Else
            '受信未受信
            If GetResult <= 0 Then
                ' Unlike the other receive ticks there is no -3 retry; any non-positive result
                ' stops the sequence.
                Error_Message(GetResult)
                btnDisConnect.Enabled = True
                Exit Sub
            End If
        End If

        'データimage受信完了用のタイマー停止
        RcvImageTimer.Enabled = False

        'ステータス
        tsLabel.Text = "画像受信完了"
        ' The label stays visible until the next capture or disconnect changes it.
        tsLabel.Visible = True

        '----------------------------------------------------
        'ステータスラインの表示/非表示
        tsProgBar.Visible = False
        '----------------------------------------------------

        '画像表示
        gCollImage(gIntImgFocus).ImageLocation = ImageName

        '終了ボタン.
        btnDisConnect.Enabled = True

        ' With ImgSaveResult True the user may retake (shot) or keep (save) the temporary image;
        ' otherwise save is clicked automatically to move to the next slot.
        If gSetImage.ImgSaveResult = True Then
            btnPhotoShot.Enabled = True
            btnPhotoSave.Enabled = True
        Else
            btnPhotoSave.Enabled = True
            ' PerformClick needs the button enabled, so Enabled is set on the line before.
            btnPhotoSave.PerformClick()
        End If

    End Sub
    '------------------------------------------------------------
    '処理名：メール送信タイマー 2014.03.02
    '内容　：関数Send_Mail_Processを指定された時間間隔で
    '       実行します。
    '引数　：
    '戻り値：
    '------------------------------------------------------------
    Private Sub MailTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles MailTimer.Tick

        '一旦、タイマーを止めます。
        MailTimer.Enabled = False

        'メール送信を行います。
        Send_Mail_Process(gSetLogFile)

        'ログファイルオブジェクトをクリア
        gSetLogFile.Clear()
        ' The sent entries are replaced by one fresh entry for later records; re-enabling the
        ' timer afterwards restarts the full interval from the end of sending.
        gSetLogFile.Add(SetLogFile(gSetLogFile))   '次の記録の保存先

        'タイマーを再始動します。
        MailTimer.Enabled = True

    End Sub

End Class
