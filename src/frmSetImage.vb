''' <summary>
''' Lets the user view and edit the image-capture settings held in the shared gSetImage object. On
''' load, IniSetting copies each stored value into its control, putting in a default wherever a
''' stored string is empty or a stored code is unknown. OK runs SettingData to write every control
''' back into gSetImage and then closes with DialogResult.OK. Cancel closes without writing
''' anything, so gSetImage keeps its earlier values. The integer codes for shot method, format, gain
''' and rotation must match between IniSetting's Select Case blocks and SettingData's If chains.
''' Numeric values are assigned straight to NumericUpDown controls, which throw if a stored value
''' lies outside a control's Minimum to Maximum range.
''' </summary>
Public Class frmSetImage
    ''' <summary>
    ''' 読み込み処理
    ''' </summary>
    Private Sub frmSetImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The controls are filled from gSetImage before the form is shown. Edits reach gSetImage
        ' only through SettingData, so a dialog that is cancelled leaves the stored settings
        ' untouched.
        Call IniSetting()       '初期値を設定
    End Sub

    ''' <summary>
    ''' OKボタン処理
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' gSetImage is updated before the form closes, so code that checks for DialogResult.OK
        ' afterwards already sees the new values.
        Call SettingData()      '設定値を取得する

        '画面を閉じる
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' キャンセルボタン処理
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        '画面を閉じる
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' No call to SettingData here, so any edits in the controls, including those made by the
        ' initialise button, are thrown away.
        Me.Close()
    End Sub


    ''' <summary>
    ''' 初期化ボタン処理
    ''' </summary>
    Private Sub btnInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInit.Click
        '保管前確認する
        chkSaveResult.Checked = False

        '撮影方法
        rdoShotButton.Checked = True

        '画像サイズ
        rdoSizeNormal.Checked = True

        'ファイルフォーマット
        rdoFmtJpeg.Checked = True

        'ビープ鳴動を行う
        chkSound.Checked = False

        'LED照明をオンにする
        chkLED.Checked = False

        'ゲイン
        rdoGainNon.Checked = True

        '露出（光）時間
        nudExposureTime.Value = 999

        'ホワイト値
        nudWhite.Value = 125

        'グレースケール
        rdoGrayScale.Checked = True

        'ヒストグラムストレッチ
        rdoHistogramOFF.Checked = True

        'ノイズを除去する
        chkNoise.Checked = False

        'JPEG品質
        nudJPEGQuality.Value = 50

        'イメージ回転
        rdoRotation0.Checked = True

        '複数読み取り初期値（バーコード）
        nudBarCodeNum.Value = 2

        '複数読み取り初期値（画像）
        nudImageNum.Value = 2

    End Sub

    ''' <summary>
    ''' 画像フォルダ参照処理
    ''' </summary>
    Private Sub btnImageFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImageFolder.Click
        '初期に表示される場所
        dlgFolderBrowser.SelectedPath = lblImageFolder.Text
        'ダイアログタイトル
        dlgFolderBrowser.Description = "ログフォルダを選択してください。"

        'フォルダ選択ダイアログの表示
        If dlgFolderBrowser.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            '選択したフォルダの表示
            lblImageFolder.Text = dlgFolderBrowser.SelectedPath & "\"
        End If
    End Sub

    ''' <summary>
    ''' バーコード名を使用するチェック処理
    ''' </summary>
    Private Sub chkNameBarCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNameBarCode.CheckedChanged
        'バーコード名使用チェック時
        If chkNameBarCode.Checked = True Then
            ' The file-name box is disabled because the name is taken from barcode data. Its text
            ' is kept and is still saved by SettingData. IniSetting also sets chkNameBarCode, so
            ' this handler runs during load whenever that changes the check state.
            txtImageFile.Enabled = False
        Else
            ' Unchecking re-enables manual file-name entry.
            txtImageFile.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' 初期化処理
    ''' </summary>
    Private Sub IniSetting()

        'フォルダパス
        If gSetImage.ImgFolderPath <> "" Then
            ' The stored path is shown as it is. The folder browser appends a trailing backslash,
            ' so paths saved through this form end with one.
            lblImageFolder.Text = gSetImage.ImgFolderPath
        Else
            ' An empty path falls back to the user's Pictures folder, with the same trailing
            ' backslash the browser adds. On OK, SettingData saves whatever the label shows, so
            ' this default becomes the stored path.
            lblImageFolder.Text = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyPictures) + "\"
        End If

        'フォルダ名
        If gSetImage.ImgFolderName <> "" Then
            txtImageFolder.Text = gSetImage.ImgFolderName
        Else
            ' An empty stored folder name is replaced by APP_FOLDER, which SettingData will then
            ' save on OK.
            txtImageFolder.Text = APP_FOLDER
        End If

        'フォルダ用日付
        If gSetImage.ImgFolderDate = True Then
            chkFolderDate.Checked = True
        Else
            chkFolderDate.Checked = False
        End If

        'フォルダ用時刻
        If gSetImage.ImgFolderTime = True Then
            chkFolderTime.Checked = True
        Else
            chkFolderTime.Checked = False
        End If

        '連番
        If gSetImage.ImgFileAutoID = True Then
            chkFileNum.Checked = True
        Else
            chkFileNum.Checked = False
        End If

        'ファイル名
        txtImageFile.Text = gSetImage.ImgFileName

        'ファイル用日付
        If gSetImage.ImgFileDate = True Then
            chkFileDate.Checked = True
        Else
            chkFileDate.Checked = False
        End If

        'ファイル用時刻
        If gSetImage.ImgFileTime = True Then
            chkFileTime.Checked = True
        Else
            chkFileTime.Checked = False
        End If

        'ファイル名をバーコードデータにする
        If gSetImage.ImgFileBarCode = True Then
            ' Setting this box can raise chkNameBarCode_CheckedChanged, which enables or disables
            ' txtImageFile to match.
            chkNameBarCode.Checked = True
        Else
            chkNameBarCode.Checked = False
        End If

        '抽出開始位置
        nudStartPos.Value = gSetImage.ImgFileStartPos

        '抽出桁数
        nudGetDigit.Value = gSetImage.ImgFileGetDigit

        '保存前確認する
        If gSetImage.ImgSaveResult = True Then
            chkSaveResult.Checked = True
        Else
            chkSaveResult.Checked = False
        End If

        '撮影方法
        Select Case gSetImage.ImgShotMethod
            ' Shot method codes: 0 is button, 1 is trigger and 2 is shooting together with the
            ' barcode. SettingData writes the same codes back.
            Case 0
                'ボタンで撮影
                rdoShotButton.Checked = True

            Case 1
                'トリガで撮影
                rdoShotTrigger.Checked = True

            Case 2
                'バーコードと同時に撮影
                rdoShotBarCode.Checked = True

            ' An unknown code checks the button radio, so pressing OK stores 0 and the bad value
            ' is replaced.
            Case Else
                rdoShotButton.Checked = True
        End Select

        '画像サイズ
        If gSetImage.ImageSize = True Then
            ' True means normal size and False means VGA. SettingData uses the same mapping.
            rdoSizeNormal.Checked = True
        Else
            rdoSizeVGA.Checked = True
        End If

        'ファイルフォーマット
        Select Case gSetImage.ImageFormat
            ' Format codes 0 to 3 are JPEG, BMP, colour JPEG and colour BMP, in the same order
            ' SettingData uses.
            Case 0 'JPEG
                rdoFmtJpeg.Checked = True

            Case 1 'BMP
                rdoFmtBmp.Checked = True

            Case 2 'JPEGカラー
                rdoFmtColorJpeg.Checked = True

            Case 3 'BMPカラー
                rdoFmtColorBmp.Checked = True

            ' Any other code shows JPEG, and OK then saves 0.
            Case Else
                rdoFmtJpeg.Checked = True

        End Select

        'ビープ鳴動を行う
        If gSetImage.ImgCollBeep = True Then
            chkSound.Checked = True
        Else
            chkSound.Checked = False
        End If

        'LED照明をオンにする
        If gSetImage.ImgCollLED = True Then
            chkLED.Checked = True
        Else
            chkLED.Checked = False
        End If

        'ゲイン
        Select Case gSetImage.ImgCollGein
            ' Gain is stored as 1, 2, 4 or 8, not as an index. For example, a stored 4 checks
            ' rdoGainLarge, and SettingData writes 4 back.
            Case 1
                '無し
                rdoGainNon.Checked = True

            Case 2
                '中
                rdoGainMiddle.Checked = True

            Case 4
                '大
                rdoGainLarge.Checked = True

            Case 8
                '特大
                rdoGainExtraLarge.Checked = True

            ' A stored 0 or any other value shows "none", and OK then saves it as 1.
            Case Else
                'Defalut 無し
                rdoGainNon.Checked = True

        End Select


        '露出（光）時間
        nudExposureTime.Value = gSetImage.ImgExposureTime

        'ホワイト値
        nudWhite.Value = gSetImage.ImageWhite

        'グレースケール
        If gSetImage.ImgGrayScale = True Then
            rdoGrayScale.Checked = True
        Else
            rdoWhiteBlack.Checked = True
        End If

        'ヒストグラムストレッチ
        If gSetImage.ImgHistoGram = False Then
            ' The test is on False, but the mapping matches the other settings: False shows OFF,
            ' and True shows ON.
            rdoHistogramOFF.Checked = True
        Else
            rdoHistogramON.Checked = True
        End If

        'ノイズを除去する
        If gSetImage.ImgNoiseRemove = True Then
            chkNoise.Checked = True
        Else
            chkNoise.Checked = False
        End If

        'JPEG品質
        nudJPEGQuality.Value = gSetImage.ImgJPEGQuality

        'イメージ回転
        Select Case gSetImage.ImageRotation
            ' Rotation codes 0 to 3 stand for 0, 90, 180 and 270 degrees.
            Case 0
                rdoRotation0.Checked = True

            Case 1
                rdoRotation90.Checked = True

            Case 2
                rdoRotation180.Checked = True

            Case 3
                rdoRotation270.Checked = True

            ' An unknown rotation shows 0 degrees, and OK saves it as 0.
            Case Else
                rdoRotation0.Checked = True

        End Select

        '複数読み取り初期値（バーコード）
        nudBarCodeNum.Value = gSetImage.MultiBcdNum

        '複数読み取り初期値（画像）
        nudImageNum.Value = gSetImage.MultiImgNum

    End Sub

    ''' <summary>
    ''' 設定値を取得する
    ''' </summary>
    Private Sub SettingData()
        'フォルダパス
        gSetImage.ImgFolderPath = lblImageFolder.Text

        'フォルダ名
        gSetImage.ImgFolderName = txtImageFolder.Text

        'フォルダ用日付
        If chkFolderDate.Checked = True Then
            ' Each boolean setting is copied straight from its check box or radio state.
            gSetImage.ImgFolderDate = True
        Else
            gSetImage.ImgFolderDate = False
        End If

        'フォルダ用時刻
        If chkFolderTime.Checked = True Then
            gSetImage.ImgFolderTime = True
        Else
            gSetImage.ImgFolderTime = False
        End If

        '連番
        If chkFileNum.Checked = True Then
            gSetImage.ImgFileAutoID = True
        Else
            gSetImage.ImgFileAutoID = False
        End If

        'ファイル名
        gSetImage.ImgFileName = txtImageFile.Text

        'ファイル用日付
        If chkFileDate.Checked = True Then
            gSetImage.ImgFileDate = True
        Else
            gSetImage.ImgFileDate = False
        End If

        'ファイル用時刻
        If chkFileTime.Checked = True Then
            gSetImage.ImgFileTime = True
        Else
            gSetImage.ImgFileTime = False
        End If

        'ファイル名をバーコードデータにする
        If chkNameBarCode.Checked = True Then
            gSetImage.ImgFileBarCode = True
        Else
            gSetImage.ImgFileBarCode = False
        End If

        '抽出開始位置
        gSetImage.ImgFileStartPos = CUInt(nudStartPos.Value)

        '抽出桁数
        gSetImage.ImgFileGetDigit = CUInt(nudGetDigit.Value)

        '保存前確認する
        If chkSaveResult.Checked = True Then
            gSetImage.ImgSaveResult = True
        Else
            gSetImage.ImgSaveResult = False
        End If

        '撮影方法
        If rdoShotButton.Checked = True Then
            ' The three codes match the cases read in IniSetting.
            gSetImage.ImgShotMethod = 0

        ElseIf rdoShotTrigger.Checked = True Then
            gSetImage.ImgShotMethod = 1

        ElseIf rdoShotBarCode.Checked = True Then
            ' There is no Else here, unlike format and rotation. If none of the three radios is
            ' checked, ImgShotMethod keeps its earlier value.
            gSetImage.ImgShotMethod = 2

        End If

        '画像サイズ
        If rdoSizeNormal.Checked = True Then
            ' Only the normal-size radio gives True, and any other state gives False (VGA).
            gSetImage.ImageSize = True
        Else
            gSetImage.ImageSize = False
        End If

        'ファイルフォーマット
        If rdoFmtJpeg.Checked = True Then
            gSetImage.ImageFormat = 0  'JPEG

        ElseIf rdoFmtBmp.Checked = True Then
            gSetImage.ImageFormat = 1  'BMP

        ElseIf rdoFmtColorJpeg.Checked = True Then
            gSetImage.ImageFormat = 2  'JPEGカラー

        ElseIf rdoFmtColorBmp.Checked = True Then
            gSetImage.ImageFormat = 3  'BMPカラー

        Else
            ' If no format radio is checked, JPEG (0) is stored.
            gSetImage.ImageFormat = 0

        End If

        'ビープ鳴動を行う
        If chkSound.Checked = True Then
            gSetImage.ImgCollBeep = True
        Else
            gSetImage.ImgCollBeep = False
        End If

        'LED照明をオンにする
        If chkLED.Checked = True Then
            gSetImage.ImgCollLED = True
        Else
            gSetImage.ImgCollLED = False
        End If


        'ゲイン
        If rdoGainNon.Checked = True Then
            ' The values 1, 2, 4 and 8 must stay in step with the cases in IniSetting.
            gSetImage.ImgCollGein = 1
        ElseIf rdoGainMiddle.Checked = True Then
            gSetImage.ImgCollGein = 2
        ElseIf rdoGainLarge.Checked = True Then
            gSetImage.ImgCollGein = 4
        ElseIf rdoGainExtraLarge.Checked = True Then
            gSetImage.ImgCollGein = 8
        Else
            ' With no gain radio checked, 0 is stored. IniSetting shows that value as "none", so a
            ' stored 0 and a stored 1 look the same on the form.
            gSetImage.ImgCollGein = 0

        End If

        '露出（光）時間
        gSetImage.ImgExposureTime = CUInt(nudExposureTime.Value)

        'ホワイト値
        gSetImage.ImageWhite = CUInt(nudWhite.Value)

        'グレースケール
        If rdoGrayScale.Checked = True Then
            ' Only rdoGrayScale gives True. Every other state, including no radio checked, stores
            ' False, which IniSetting shows as black and white.
            gSetImage.ImgGrayScale = True
        Else
            gSetImage.ImgGrayScale = False
        End If

        'ヒストグラムストレッチ
        If rdoHistogramON.Checked = True Then
            ' Only the ON radio gives True, so a state with neither radio checked stores False.
            gSetImage.ImgHistoGram = True
        Else
            gSetImage.ImgHistoGram = False
        End If


        'ノイズを除去する
        If chkNoise.Checked = True Then
            gSetImage.ImgNoiseRemove = True
        Else
            gSetImage.ImgNoiseRemove = False
        End If

        'JPEG品質
        gSetImage.ImgJPEGQuality = CUInt(nudJPEGQuality.Value)

        'イメージ回転
        If rdoRotation0.Checked = True Then
            gSetImage.ImageRotation = 0

        ElseIf rdoRotation90.Checked = True Then
            gSetImage.ImageRotation = 1

        ElseIf rdoRotation180.Checked = True Then
            gSetImage.ImageRotation = 2

        ElseIf rdoRotation270.Checked = True Then
            gSetImage.ImageRotation = 3


        Else
            ' If no rotation radio is checked, 0 degrees is stored.
            gSetImage.ImageRotation = 0

        End If

        '複数読み取り初期値（バーコード）
        gSetImage.MultiBcdNum = CUInt(nudBarCodeNum.Value)

        '複数読み取り初期値（画像）
        gSetImage.MultiImgNum = CUInt(nudImageNum.Value)

    End Sub

End Class
