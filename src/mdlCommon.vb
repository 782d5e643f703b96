Imports System.Text

''' <summary>
''' Helpers shared by mdlFileIO and the collection screens: the INI buffer trim, the command
''' frames sent to the code reader (STX text ETX, fields separated by commas), the received code
''' as written to files and shown on screen, and the message for each library return code.
''' </summary>
Module mdlCommon
    Private Const STX As Char = ChrW(&H2)
    Private Const ETX As Char = ChrW(&H3)
    ' 制御文字(0x00～0x1F)の名称
    Private ReadOnly CONTROL_NAMES As String() = {"NUL", "SOH", "STX", "ETX", "EOT", "ENQ", "ACK", "BEL", "BS", "HT", "LF", "VT", "FF", "CR", "SO", "SI",
                                                 "DLE", "DC1", "DC2", "DC3", "DC4", "NAK", "SYN", "ETB", "CAN", "EM", "SUB", "ESC", "FS", "GS", "RS", "US"}
    '
    ' 関数名　　：NullTrim
    ' 機能概要　：INIファイル読み込みバッファから値を取り出す
    ' 引数　　　：バッファ、NUL以降を切り捨てるか（呼び出し元は常にTrue）
    ' 戻り値　　：最初のNULより前の文字列
    '
    Public Function NullTrim(ByVal aStrBuffer As String, ByVal aBoolCut As Boolean) As String
        Dim intPos As Integer = aStrBuffer.IndexOf(ControlChars.NullChar)
        If intPos < 0 Then
            Return aStrBuffer
        End If
        Return aStrBuffer.Substring(0, intPos)
    End Function
    '
    ' 関数名　　：MakeSendIMGSize
    ' 機能概要　：画像サイズコマンドを作成
    ' 引数　　　：
    ' 戻り値　　：コマンド（STX IMGSIZE,幅,高さ ETX）
    '
    Public Function MakeSendIMGSize() As String
        If gSetImage.ImageSize Then
            Return STX & "IMGSIZE,844,640" & ETX
        End If
        Return STX & "IMGSIZE,640,480" & ETX
    End Function
    '
    ' 関数名　　：MakeSendIMGSNP
    ' 機能概要　：撮影コマンドを作成
    ' 引数　　　：
    ' 戻り値　　：コマンド（STX IMGSNP,トリガ,ビープ,LED,ゲイン,露出時間 ETX）
    '
    Public Function MakeSendIMGSNP() As String
        Dim intTrigger As Integer = If(gSetImage.ImgShotMethod = 1, 1, 0)
        Return STX & String.Join(",", "IMGSNP", intTrigger, ToFlag(gSetImage.ImgCollBeep), ToFlag(gSetImage.ImgCollLED),
                                 gSetImage.ImgCollGein, gSetImage.ImgExposureTime) & ETX
    End Function
    '
    ' 関数名　　：MakeSendIMGSHP
    ' 機能概要　：画像送信要求コマンドを作成
    ' 引数　　　：
    ' 戻り値　　：コマンド（STX IMGSHP,形式,JPEG品質,回転,グレー,ホワイト,ヒストグラム,ノイズ除去 ETX）
    '
    Public Function MakeSendIMGSHP() As String
        Return STX & String.Join(",", "IMGSHP", gSetImage.ImageFormat, gSetImage.ImgJPEGQuality, gSetImage.ImageRotation,
                                 ToFlag(gSetImage.ImgGrayScale), gSetImage.ImageWhite, ToFlag(gSetImage.ImgHistoGram),
                                 ToFlag(gSetImage.ImgNoiseRemove)) & ETX
    End Function

    Private Function ToFlag(ByVal aBool As Boolean) As Integer
        Return If(aBool, 1, 0)
    End Function
    '
    ' 関数名　　：ChangeCharDelete
    ' 機能概要　：受信データから制御文字を取り除く（ファイル名・ログ用）
    ' 引数　　　：受信データ
    ' 戻り値　　：制御文字を除いた文字列
    '
    Public Function ChangeCharDelete(ByVal aStrData As String) As String
        Dim sb As New StringBuilder()
        For Each c As Char In aStrData
            If Not Char.IsControl(c) Then
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function
    '
    ' 関数名　　：ChangeCharString
    ' 機能概要　：受信データの制御文字を名称に置き換える（表示用）
    ' 引数　　　：受信データ
    ' 戻り値　　：例 STX,"A1",CR,ETX → "<STX>A1<CR><ETX>"
    '
    Public Function ChangeCharString(ByVal aStrData As String) As String
        Dim sb As New StringBuilder()
        For Each c As Char In aStrData
            If AscW(c) < CONTROL_NAMES.Length Then
                sb.Append("<" & CONTROL_NAMES(AscW(c)) & ">")
            ElseIf AscW(c) = &H7F Then
                sb.Append("<DEL>")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function
    '
    ' 関数名　　：Error_Message
    ' 機能概要　：通信制御DLLの戻り値に応じたエラーメッセージを表示
    ' 引数　　　：戻り値
    ' 戻り値　　：
    '
    Public Sub Error_Message(ByVal aIntCode As Integer)
        Dim strMsg As String
        Select Case aIntCode
            Case -1
                strMsg = "ポートを開けません。通信設定を確認して下さい。"
            Case -2
                strMsg = "通信が切断されました。"
            Case -3
                strMsg = "機器から応答がありません。"
            Case -4
                strMsg = "コードを読み取れませんでした。"
            Case -5
                strMsg = "画像ファイルを保存できません。"
            Case Else
                strMsg = "通信エラーが発生しました。(" & aIntCode.ToString() & ")"
        End Select
        MessageBox.Show(strMsg, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
End Module
