''' <summary>
''' Global setting structures shared by the forms and mdlFileIO, and the list of log files to mail.
''' Numbers are UInteger, the type GetINIValue returns and SetINIValue takes.
''' </summary>
Module mdlGlobalSet
    ' メール送信タイミング
    Public Enum SetEnum
        SEND_TIMING_NONE = 0            '送信しない
        SEND_TIMING_ONE = 1             '1件ごと
        SEND_TIMING_MENU = 2            'メニュー終了時
        SEND_TIMING_APPLICATION = 3     'アプリケーション終了時
        SEND_TIMING_TIME = 4            '時間指定
    End Enum

    ' ログデータの区切り
    Public Enum LogDataDivision
        CommaDivision = 0               'カンマ
        TabDivision = 1                 'タブ
        OtherDivision = 2               'その他
    End Enum

    ' 通信設定
    Public Structure SetComm
        Public PortNum As String
        Public BaudRate As UInteger
        Public DataBit As UInteger
        Public StopBit As UInteger
        Public ParityNum As UInteger
        Public FlowCtrl As UInteger
    End Structure

    ' ログ設定
    Public Structure SetLog
        Public SetFlg As Boolean
        Public MakeMethod As Boolean
        Public DataDivision As UInteger
        Public DivString As String
        Public AddMenuNum As Boolean
        Public AddDateSet As Boolean
        Public AddTimeSet As Boolean
        Public FolderPath As String
        Public FolderName As String
        Public FolderDate As Boolean
        Public FolderTime As Boolean
        Public FileName As String
        Public FileDate As Boolean
        Public FileTime As Boolean
    End Structure

    ' メール送信設定
    Public Structure SetMail
        Public SendTiming As UInteger
        Public SpecifiedTime As UInteger
        Public AfterDelete As Boolean
        Public MailSMTP As String
        Public MailSSL As Boolean
        Public MailPortNum As UInteger
        Public MailUser As String
        Public MailPass As String
        Public MailAddress As String
        Public MailSendAddr As String
        Public MailSubject As String
    End Structure

    ' 画像・保存設定
    Public Structure SetImage
        Public ImgFolderPath As String
        Public ImgFolderName As String
        Public ImgFolderDate As Boolean
        Public ImgFolderTime As Boolean
        Public ImgFileAutoID As Boolean
        Public ImgFileName As String
        Public ImgFileDate As Boolean
        Public ImgFileTime As Boolean
        Public ImgFileBarCode As Boolean
        Public ImgFileStartPos As UInteger
        Public ImgFileGetDigit As UInteger
        Public ImgSaveResult As Boolean
        ''' <summary>
        ''' MakeSendIMGSNP sends trigger 1 only when this is 1, and the reader then waits for its
        ''' trigger button before its ACK. 0, 2 or any other value asks for the shot at once.
        ''' </summary>
        Public ImgShotMethod As UInteger
        ''' <summary>
        ''' True makes MakeSendIMGSize ask for 844 by 640 pixels, False for 640 by 480.
        ''' </summary>
        Public ImageSize As Boolean
        ''' <summary>
        ''' Sent unchanged as the first IMGSHP field. The CodeReader module answers 0 and 2 with
        ''' JPEG, 1 and 3 with BMP, and makes 0 and 1 grey.
        ''' </summary>
        Public ImageFormat As UInteger
        ''' <summary>
        ''' Each Boolean here that is sent to the reader goes through ToFlag as 1 or 0.
        ''' </summary>
        Public ImgCollBeep As Boolean
        Public ImgCollLED As Boolean
        ''' <summary>
        ''' Gain and exposure time go into the IMGSNP frame as decimal numbers, with no range check
        ''' in the command builder.
        ''' </summary>
        Public ImgCollGein As UInteger
        Public ImgExposureTime As UInteger
        Public ImageWhite As UInteger
        Public ImgGrayScale As Boolean
        Public ImgHistoGram As Boolean
        Public ImgNoiseRemove As Boolean
        Public ImgJPEGQuality As UInteger
        ''' <summary>
        ''' Third IMGSHP field. CodeReader turns its image by the value Mod 4 times 90 degrees.
        ''' </summary>
        Public ImageRotation As UInteger
        Public MultiBcdNum As UInteger
        Public MultiImgNum As UInteger
    End Structure

    ''' <summary>
    ''' These structures are value types, so assigning one to a local copies it. Changes to the copy
    ''' never reach the command builders in mdlCommon, which read these globals directly.
    ''' </summary>
    Public gSetComm As SetComm                      '通信設定
    Public gSetLog As SetLog                        'ログ設定
    Public gSetMail As SetMail                      'メール送信設定
    Public gSetImage As SetImage                    '画像・保存設定
    Public gSetLogFile As New ArrayList             'ログファイル名のリスト
End Module
