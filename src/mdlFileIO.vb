' Loads and saves the application's settings in an INI file at Documents\撮っと君\撮っと君.ini through
' GetPrivateProfileString and WritePrivateProfileString, and builds the paths for captured images,
' the temporary image and the log files. GetGlobalData fills the shared gSetComm, gSetLog,
' gSetMail and gSetImage structures, and the four Set* routines write each section back. The
' routines that build paths, write log lines and send mail all read those structures, so they act
' on whatever was last loaded or assigned. An image is first written to the fixed temporary path
' from MakeTmpFileName and then renamed by ChangeFileName to the name MakeFileName builds. Log
' lines go through SetLogData to the path from SetLogFile, and Send_Mail_Process mails the listed
' log files and can delete them afterwards.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Net
Imports System.Net.Mail

''' <summary>
''' Every routine rebuilds the INI path from the Documents folder on each call, so the file is never
''' held open between calls and nothing is cached here.
''' </summary>
Module mdlFileIO
    ' アプリケーション格納フォルダ名
    Public Const APP_FOLDER As String = "撮っと君"
    '設定内容格納ファイル名
    Private Const APP_INIFILE As String = "撮っと君.ini"
    'セクション名
    Private Const INI_SECTION_COM As String = "COMSET"
    ''' <summary>
    ''' Section and key names are the literal text stored in the INI file. Renaming one leaves
    ''' values saved under the old name unread, so GetGlobalData silently falls back to its default
    ''' for them.
    ''' </summary>
    Private Const INI_SECTION_LOG As String = "LOGSET"
    Private Const INI_SECTION_MAIL As String = "MAILSET"
    Private Const INI_SECTION_IMG As String = "IMGSET"
    'キー名
    Private Const INI_KEY_PORTNUM As String = "PORTNUM"
    Private Const INI_KEY_BAUD As String = "BAUD"
    Private Const INI_KEY_DATABITS As String = "DATABITS"
    Private Const INI_KEY_STOPBITS As String = "STOPBITS"
    Private Const INI_KEY_PARITY As String = "PARITY"
    Private Const INI_KEY_FLOWCNTRL As String = "FLOWCNTRL"
    Private Const INI_KEY_SETFLG As String = "SETFLG"
    Private Const INI_KEY_MKMETHOD As String = "MKMETHOD"
    Private Const INI_KEY_DATADIV As String = "DATADIV"
    Private Const INI_KEY_DIVSTR As String = "DIVSTR"
    Private Const INI_KEY_ADDMENU As String = "ADDMENU"
    Private Const INI_KEY_ADDDATE As String = "ADDDATE"
    Private Const INI_KEY_ADDTIME As String = "ADDTIME"
    Private Const INI_KEY_FDPATH As String = "FDPATH"
    Private Const INI_KEY_FDNAME As String = "FDNAME"
    Private Const INI_KEY_FDDATE As String = "FDDATE"
    Private Const INI_KEY_FDTIME As String = "FDTIME"
    Private Const INI_KEY_FLNAME As String = "FLNAME"
    Private Const INI_KEY_FLDATE As String = "FLDATE"
    Private Const INI_KEY_FLTIME As String = "FLTIME"
    Private Const INI_KEY_SDTIMING As String = "SDTIMING"
    Private Const INI_KEY_SPTIME As String = "SPTIME"
    Private Const INI_KEY_AFDEL As String = "AFDEL"
    Private Const INI_KEY_MLSMTP As String = "MLSMTP"
    Private Const INI_KEY_MLSSL As String = "MLSSL"
    Private Const INI_KEY_MLPORT As String = "MLPORT"
    Private Const INI_KEY_MLUSER As String = "MLUSER"
    Private Const INI_KEY_MLPASS As String = "MLPASS"
    Private Const INI_KEY_MLADD As String = "MLADD"
    Private Const INI_KEY_MLSENDADD As String = "MLSENDADD"
    Private Const INI_KEY_MLSUBJECT As String = "MLSUBJECT"
    Private Const INI_KEY_IMGFDPATH As String = "IMGFDPATH"
    Private Const INI_KEY_IMGFDNAME As String = "IMGFDNAME"
    Private Const INI_KEY_IMGFDDATE As String = "IMGFDDATE"
    Private Const INI_KEY_IMGFDTIME As String = "IMGFDTIME"
    Private Const INI_KEY_IMGFLID As String = "IMGFLID"
    Private Const INI_KEY_IMGFLNAME As String = "IMGFLNAME"
    Private Const INI_KEY_IMGFLDATE As String = "IMGFLDATE"
    Private Const INI_KEY_IMGFLTIME As String = "IMGFLTIME"
    Private Const INI_KEY_IMGFLBCD As String = "IMGFLBCD"
    Private Const INI_KEY_IMGFLPOS As String = "IMGFLPOS"
    Private Const INI_KEY_IMGFLDGT As String = "IMGFLDGT"
    Private Const INI_KEY_IMGRESULT As String = "IMGRESULT"
    Private Const INI_KEY_IMGSTMTD As String = "IMGSTMTD"
    Private Const INI_KEY_IMGSIZE As String = "IMGSIZE"
    Private Const INI_KEY_IMGFORMAT As String = "IMGFORMAT"
    Private Const INI_KEY_IMGBEEP As String = "IMGBEEP"
    Private Const INI_KEY_IMGLED As String = "IMGLED"
    Private Const INI_KEY_IMGGEIN As String = "IMGGEIN"
    Private Const INI_KEY_IMGTIME As String = "IMGTIME"
    Private Const INI_KEY_IMGWHITE As String = "IMGWHITE"
    Private Const INI_KEY_IMGGLAY As String = "IMGGLAY"
    Private Const INI_KEY_IMGHISTO As String = "IMGHISTO"
    Private Const INI_KEY_IMGNOISE As String = "IMGNOISE"
    Private Const INI_KEY_IMGJPEGQT As String = "IMGJPEGQT"
    Private Const INI_KEY_IMGROCATE As String = "IMGROCATE"
    Private Const INI_KEY_MULTIBCD As String = "MULTIBCD"
    Private Const INI_KEY_MULTIIMG As String = "MULTIIMG"

    '
    ' 関数名　　：GetGlobalData
    ' 機能概要　：構造体にグローバル変数を格納
    ' 引数　　　：
    ' 戻り値　　：
    '
    Public Sub GetGlobalData()
        ' COM設定情報
        gSetComm.PortNum = GetINIValue(INI_KEY_PORTNUM, INI_SECTION_COM, "COM1")
        ' The PortNum read just above uses the String overload of GetINIValue, the only overload
        ' that creates the folder and an empty INI file. It therefore has to stay the first read
        ' on a fresh machine. Numeric reads go through UInteger.Parse and Boolean reads through
        ' Boolean.Parse, and neither is caught here. A stored value such as "-1" or "abc" throws
        ' and stops GetGlobalData partway, leaving every later field unchanged.
        gSetComm.BaudRate = GetINIValue(INI_KEY_BAUD, INI_SECTION_COM, 5)
        gSetComm.DataBit = GetINIValue(INI_KEY_DATABITS, INI_SECTION_COM, 1)
        gSetComm.StopBit = GetINIValue(INI_KEY_STOPBITS, INI_SECTION_COM, 0)
        gSetComm.ParityNum = GetINIValue(INI_KEY_PARITY, INI_SECTION_COM, 0)
        gSetComm.FlowCtrl = GetINIValue(INI_KEY_FLOWCNTRL, INI_SECTION_COM, 0)

        ' ログ設定情報
        gSetLog.SetFlg = GetINIValue(INI_KEY_SETFLG, INI_SECTION_LOG, False)
        ' MakeMethod defaults to True, which makes SetLogData overwrite the log file on each call
        ' instead of appending.
        gSetLog.MakeMethod = GetINIValue(INI_KEY_MKMETHOD, INI_SECTION_LOG, True)
        gSetLog.DataDivision = GetINIValue(INI_KEY_DATADIV, INI_SECTION_LOG, 0)
        gSetLog.DivString = GetINIValue(INI_KEY_DIVSTR, INI_SECTION_LOG, "")
        gSetLog.AddMenuNum = GetINIValue(INI_KEY_ADDMENU, INI_SECTION_LOG, False)
        gSetLog.AddDateSet = GetINIValue(INI_KEY_ADDDATE, INI_SECTION_LOG, False)  '追加
        gSetLog.AddTimeSet = GetINIValue(INI_KEY_ADDTIME, INI_SECTION_LOG, False)  '追加
        gSetLog.FolderPath = GetINIValue(INI_KEY_FDPATH, INI_SECTION_LOG, "")      '追加
        gSetLog.FolderName = GetINIValue(INI_KEY_FDNAME, INI_SECTION_LOG, "")
        gSetLog.FolderDate = GetINIValue(INI_KEY_FDDATE, INI_SECTION_LOG, False)
        gSetLog.FolderTime = GetINIValue(INI_KEY_FDTIME, INI_SECTION_LOG, False)
        gSetLog.FileName = GetINIValue(INI_KEY_FLNAME, INI_SECTION_LOG, "")
        gSetLog.FileDate = GetINIValue(INI_KEY_FLDATE, INI_SECTION_LOG, False)
        gSetLog.FileTime = GetINIValue(INI_KEY_FLTIME, INI_SECTION_LOG, False)

        'メール送信設定情報
        gSetMail.SendTiming = GetINIValue(INI_KEY_SDTIMING, INI_SECTION_MAIL, 0)
        gSetMail.SpecifiedTime = GetINIValue(INI_KEY_SPTIME, INI_SECTION_MAIL, 0)
        gSetMail.AfterDelete = GetINIValue(INI_KEY_AFDEL, INI_SECTION_MAIL, False)
        gSetMail.MailSMTP = GetINIValue(INI_KEY_MLSMTP, INI_SECTION_MAIL, "")
        gSetMail.MailSSL = GetINIValue(INI_KEY_MLSSL, INI_SECTION_MAIL, False)
        gSetMail.MailPortNum = GetINIValue(INI_KEY_MLPORT, INI_SECTION_MAIL, 25)
        gSetMail.MailUser = GetINIValue(INI_KEY_MLUSER, INI_SECTION_MAIL, "")
        gSetMail.MailPass = GetINIValue(INI_KEY_MLPASS, INI_SECTION_MAIL, "")
        gSetMail.MailAddress = GetINIValue(INI_KEY_MLADD, INI_SECTION_MAIL, "")
        gSetMail.MailSendAddr = GetINIValue(INI_KEY_MLSENDADD, INI_SECTION_MAIL, "")
        gSetMail.MailSubject = GetINIValue(INI_KEY_MLSUBJECT, INI_SECTION_MAIL, "")

        '画像設定情報
        gSetImage.ImgFolderPath = GetINIValue(INI_KEY_IMGFDPATH, INI_SECTION_IMG, "")  '追加
        ' GetINIValue treats an empty stored value like a missing one. An empty ImgFolderName
        ' saved by SetGlobalImageData therefore comes back as APP_FOLDER on the next load. With
        ' the default empty ImgFolderPath, MakeFileName then combines them into the bare relative
        ' name "撮っと君", which is resolved against the current directory.
        gSetImage.ImgFolderName = GetINIValue(INI_KEY_IMGFDNAME, INI_SECTION_IMG, APP_FOLDER)
        gSetImage.ImgFolderDate = GetINIValue(INI_KEY_IMGFDDATE, INI_SECTION_IMG, False)
        gSetImage.ImgFolderTime = GetINIValue(INI_KEY_IMGFDTIME, INI_SECTION_IMG, False)

        gSetImage.ImgFileAutoID = GetINIValue(INI_KEY_IMGFLID, INI_SECTION_IMG, False)   '追加
        gSetImage.ImgFileName = GetINIValue(INI_KEY_IMGFLNAME, INI_SECTION_IMG, "")
        gSetImage.ImgFileDate = GetINIValue(INI_KEY_IMGFLDATE, INI_SECTION_IMG, False)
        gSetImage.ImgFileTime = GetINIValue(INI_KEY_IMGFLTIME, INI_SECTION_IMG, False)
        gSetImage.ImgFileBarCode = GetINIValue(INI_KEY_IMGFLBCD, INI_SECTION_IMG, False) '追加
        ' ImgFileStartPos is passed to Mid as a 1-based start, so the default of 1 means the first
        ' barcode character. A stored 0 makes Mid throw in MakeFileName.
        gSetImage.ImgFileStartPos = GetINIValue(INI_KEY_IMGFLPOS, INI_SECTION_IMG, 1)    '追加
        gSetImage.ImgFileGetDigit = GetINIValue(INI_KEY_IMGFLDGT, INI_SECTION_IMG, 10)    '追加

        gSetImage.ImgSaveResult = GetINIValue(INI_KEY_IMGRESULT, INI_SECTION_IMG, False)
        gSetImage.ImgShotMethod = GetINIValue(INI_KEY_IMGSTMTD, INI_SECTION_IMG, 0)      '追加
        gSetImage.ImageSize = GetINIValue(INI_KEY_IMGSIZE, INI_SECTION_IMG, True)

        ' In MakeFileName and MakeTmpFileName, values 1 and 3 give ".bmp" and every other value
        ' gives ".jpg".
        gSetImage.ImageFormat = GetINIValue(INI_KEY_IMGFORMAT, INI_SECTION_IMG, 0)
        gSetImage.ImgCollBeep = GetINIValue(INI_KEY_IMGBEEP, INI_SECTION_IMG, False)     '追加
        gSetImage.ImgCollLED = GetINIValue(INI_KEY_IMGLED, INI_SECTION_IMG, False)       '追加
        gSetImage.ImgCollGein = GetINIValue(INI_KEY_IMGGEIN, INI_SECTION_IMG, 1)         '追加
        gSetImage.ImgExposureTime = GetINIValue(INI_KEY_IMGTIME, INI_SECTION_IMG, 999)

        gSetImage.ImageWhite = GetINIValue(INI_KEY_IMGWHITE, INI_SECTION_IMG, 125)
        gSetImage.ImgGrayScale = GetINIValue(INI_KEY_IMGGLAY, INI_SECTION_IMG, True)
        gSetImage.ImgHistoGram = GetINIValue(INI_KEY_IMGHISTO, INI_SECTION_IMG, True)    '追加
        gSetImage.ImgNoiseRemove = GetINIValue(INI_KEY_IMGNOISE, INI_SECTION_IMG, False)

        gSetImage.ImgJPEGQuality = GetINIValue(INI_KEY_IMGJPEGQT, INI_SECTION_IMG, 50)
        gSetImage.ImageRotation = GetINIValue(INI_KEY_IMGROCATE, INI_SECTION_IMG, 0)     '追加
        gSetImage.MultiBcdNum = GetINIValue(INI_KEY_MULTIBCD, INI_SECTION_IMG, 2)       '追加
        gSetImage.MultiImgNum = GetINIValue(INI_KEY_MULTIIMG, INI_SECTION_IMG, 2)       '追加
    End Sub
    '
    ' 関数名　　：SetGlobalComData
    ' 機能概要　：COM設定情報をINIファイルに書き込み
    ' 引数　　　：
    ' 戻り値　　：
    '
    Public Sub SetGlobalComData()
        ' COM設定情報
        SetINIValue(gSetComm.PortNum, INI_KEY_PORTNUM, INI_SECTION_COM)
        ' Each Set* routine writes one section back under the same key constants GetGlobalData
        ' reads, so a saved value round-trips. Numbers are written by ToString in decimal and
        ' Booleans as "True"/"False", which UInteger.Parse and Boolean.Parse accept. The Boolean
        ' result of each write is discarded here.
        SetINIValue(gSetComm.BaudRate, INI_KEY_BAUD, INI_SECTION_COM)
        SetINIValue(gSetComm.DataBit, INI_KEY_DATABITS, INI_SECTION_COM)
        SetINIValue(gSetComm.StopBit, INI_KEY_STOPBITS, INI_SECTION_COM)
        SetINIValue(gSetComm.ParityNum, INI_KEY_PARITY, INI_SECTION_COM)
        SetINIValue(gSetComm.FlowCtrl, INI_KEY_FLOWCNTRL, INI_SECTION_COM)
    End Sub
    '
    ' 関数名　　：SetGlobalLogData
    ' 機能概要　：ログ設定情報をINIファイルに書き込み
    ' 引数　　　：
    ' 戻り値　　：
    '
    Public Sub SetGlobalLogData()
        SetINIValue(gSetLog.SetFlg, INI_KEY_SETFLG, INI_SECTION_LOG)
        SetINIValue(gSetLog.MakeMethod, INI_KEY_MKMETHOD, INI_SECTION_LOG)
        SetINIValue(gSetLog.DataDivision, INI_KEY_DATADIV, INI_SECTION_LOG)
        SetINIValue(gSetLog.DivString, INI_KEY_DIVSTR, INI_SECTION_LOG)
        SetINIValue(gSetLog.AddMenuNum, INI_KEY_ADDMENU, INI_SECTION_LOG)
        SetINIValue(gSetLog.AddDateSet, INI_KEY_ADDDATE, INI_SECTION_LOG)
        SetINIValue(gSetLog.AddTimeSet, INI_KEY_ADDTIME, INI_SECTION_LOG)
        SetINIValue(gSetLog.FolderPath, INI_KEY_FDPATH, INI_SECTION_LOG)
        SetINIValue(gSetLog.FolderName, INI_KEY_FDNAME, INI_SECTION_LOG)
        SetINIValue(gSetLog.FolderDate, INI_KEY_FDDATE, INI_SECTION_LOG)
        SetINIValue(gSetLog.FolderTime, INI_KEY_FDTIME, INI_SECTION_LOG)
        SetINIValue(gSetLog.FileName, INI_KEY_FLNAME, INI_SECTION_LOG)
        SetINIValue(gSetLog.FileDate, INI_KEY_FLDATE, INI_SECTION_LOG)
        SetINIValue(gSetLog.FileTime, INI_KEY_FLTIME, INI_SECTION_LOG)
    End Sub
    '
    ' 関数名　　：SetGlobalMailData
    ' 機能概要　：メール設定情報をINIファイルに書き込み
    ' 引数　　　：
    ' 戻り値　　：
    '
    Public Sub SetGlobalMailData()
        SetINIValue(gSetMail.SendTiming, INI_KEY_SDTIMING, INI_SECTION_MAIL)
        SetINIValue(gSetMail.SpecifiedTime, INI_KEY_SPTIME, INI_SECTION_MAIL)
        SetINIValue(gSetMail.AfterDelete, INI_KEY_AFDEL, INI_SECTION_MAIL)
        SetINIValue(gSetMail.MailSMTP, INI_KEY_MLSMTP, INI_SECTION_MAIL)
        SetINIValue(gSetMail.MailSSL, INI_KEY_MLSSL, INI_SECTION_MAIL)
        SetINIValue(gSetMail.MailPortNum, INI_KEY_MLPORT, INI_SECTION_MAIL)
        SetINIValue(gSetMail.MailUser, INI_KEY_MLUSER, INI_SECTION_MAIL)
        SetINIValue(gSetMail.MailPass, INI_KEY_MLPASS, INI_SECTION_MAIL)
        SetINIValue(gSetMail.MailAddress, INI_KEY_MLADD, INI_SECTION_MAIL)
        SetINIValue(gSetMail.MailSendAddr, INI_KEY_MLSENDADD, INI_SECTION_MAIL)
        SetINIValue(gSetMail.MailSubject, INI_KEY_MLSUBJECT, INI_SECTION_MAIL)
    End Sub
    '
    ' 関数名　　：SetGlobalImageData
    ' 機能概要　：画像・保存設定をINIファイルに書き込み
    ' 引数　　　：
    ' 戻り値　　：
    '
    Public Sub SetGlobalImageData()
        ' These 27 writes mirror the 27 IMGSET reads in GetGlobalData. A key added to one list and
        ' not the other is either never saved or never loaded.
        SetINIValue(gSetImage.ImgFolderPath, INI_KEY_IMGFDPATH, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgFolderName, INI_KEY_IMGFDNAME, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgFolderDate, INI_KEY_IMGFDDATE, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgFolderTime, INI_KEY_IMGFDTIME, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgFileAutoID, INI_KEY_IMGFLID, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgFileName, INI_KEY_IMGFLNAME, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgFileDate, INI_KEY_IMGFLDATE, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgFileTime, INI_KEY_IMGFLTIME, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgFileBarCode, INI_KEY_IMGFLBCD, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgFileStartPos, INI_KEY_IMGFLPOS, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgFileGetDigit, INI_KEY_IMGFLDGT, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgSaveResult, INI_KEY_IMGRESULT, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgShotMethod, INI_KEY_IMGSTMTD, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImageSize, INI_KEY_IMGSIZE, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImageFormat, INI_KEY_IMGFORMAT, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgCollBeep, INI_KEY_IMGBEEP, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgCollLED, INI_KEY_IMGLED, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgCollGein, INI_KEY_IMGGEIN, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgExposureTime, INI_KEY_IMGTIME, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImageWhite, INI_KEY_IMGWHITE, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgGrayScale, INI_KEY_IMGGLAY, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgHistoGram, INI_KEY_IMGHISTO, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgNoiseRemove, INI_KEY_IMGNOISE, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImgJPEGQuality, INI_KEY_IMGJPEGQT, INI_SECTION_IMG)
        SetINIValue(gSetImage.ImageRotation, INI_KEY_IMGROCATE, INI_SECTION_IMG)
        SetINIValue(gSetImage.MultiBcdNum, INI_KEY_MULTIBCD, INI_SECTION_IMG)
        SetINIValue(gSetImage.MultiImgNum, INI_KEY_MULTIIMG, INI_SECTION_IMG)
    End Sub
    '
    ' 関数名　　：GetINIValue
    ' 機能概要　：INIファイルから文字列を取得
    ' 引数　　　：キー名、セクション名、既定値
    ' 戻り値　　：取得した値
    '
    Private Function GetINIValue(ByVal strKey As String, ByVal strSection As String, ByVal strDefault As String) As String
        Dim strResult As String
        ' GetPrivateProfileString fills at most the buffer length minus one characters plus a
        ' terminating null. A stored value longer than 254 characters therefore comes back cut to
        ' 254.
        Dim strBuffer As String = Space(255)
        Dim strValue As String
        Dim strFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), APP_FOLDER)

        ' The folder and an empty INI file are created only when the folder itself is missing. If
        ' the folder exists but the file does not, nothing is created here, and the read simply
        ' yields the default.
        If Not Directory.Exists(strFolder) Then
            Directory.CreateDirectory(strFolder)
            File.Create(Path.Combine(strFolder, APP_INIFILE)).Close()
        End If

        ' A missing section or key copies the empty default into the buffer, which the check below
        ' turns into strDefault.
        GetPrivateProfileString(strSection, strKey, String.Empty, strBuffer, strBuffer.Length, Path.Combine(strFolder, APP_INIFILE))
        strValue = NullTrim(strBuffer, True)

        ' An explicitly empty entry such as "FDNAME=" also falls back to strDefault, so an empty
        ' string cannot be stored for a key whose default is not empty.
        If strValue = String.Empty Or strValue = "" Then
            strResult = strDefault
        Else
            strResult = strValue
        End If
        Return strResult
    End Function
    '
    ' 関数名　　：GetINIValue
    ' 機能概要　：INIファイルから数値を取得
    ' 引数　　　：キー名、セクション名、既定値
    ' 戻り値　　：取得した値
    '
    Private Function GetINIValue(ByVal strKey As String, ByVal strSection As String, ByVal intDefault As Integer) As UInteger
        Dim intResult As UInteger
        Dim strBuffer As String = Space(255)
        Dim strValue As String
        ' Unlike the String overload, this does not create the folder or file. It relies on an
        ' earlier String read, or on the file already being there.
        Dim strFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), APP_FOLDER, APP_INIFILE)

        GetPrivateProfileString(strSection, strKey, String.Empty, strBuffer, strBuffer.Length, strFile)
        strValue = NullTrim(strBuffer, True)

        If strValue = String.Empty Or strValue = "" Then
            ' CUInt would throw for a negative default. Every Integer default passed in
            ' GetGlobalData is zero or positive.
            intResult = CUInt(intDefault)
        Else
            ' UInteger.Parse accepts digits with surrounding whitespace. A sign, decimal point or
            ' any text throws FormatException or OverflowException, for example on "-1", "1.5" or
            ' "abc".
            intResult = UInteger.Parse(strValue)
        End If
        Return intResult
    End Function
    '
    ' 関数名　　：GetINIValue
    ' 機能概要　：INIファイルから真偽値を取得
    ' 引数　　　：キー名、セクション名、既定値
    ' 戻り値　　：取得した値
    '
    Private Function GetINIValue(ByVal strKey As String, ByVal strSection As String, ByVal boolDefault As Boolean) As Boolean
        Dim boolResult As Boolean
        Dim strBuffer As String = Space(255)
        Dim strValue As String
        Dim strFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), APP_FOLDER, APP_INIFILE)

        GetPrivateProfileString(strSection, strKey, String.Empty, strBuffer, strBuffer.Length, strFile)
        strValue = NullTrim(strBuffer, True)

        If strValue = String.Empty Or strValue = "" Then
            boolResult = boolDefault
        Else
            ' Boolean.Parse accepts "True" or "False" in any case, with surrounding whitespace.
            ' Values such as "1" or "yes" throw FormatException, which reaches the caller.
            boolResult = Boolean.Parse(strValue)
        End If
        Return boolResult
    End Function
    '
    ' 関数名　　：SetINIValue
    ' 機能概要　：INIファイルに文字列を書き込み
    ' 引数　　　：値、キー名、セクション名
    ' 戻り値　　：成功したらTrue
    '
    Private Function SetINIValue(ByVal strValue As String, ByRef strKey As String, ByRef strSection As String) As Boolean
        Dim boolResult As Boolean
        Dim strFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), APP_FOLDER, APP_INIFILE)
        ' WritePrivateProfileString returns nonzero on success. It needs the Documents\撮っと君 folder
        ' to exist already, which the String GetINIValue ensures on first load.
        boolResult = WritePrivateProfileString(strSection, strKey, strValue, strFile) <> 0
        Return boolResult
    End Function
    '
    ' 関数名　　：SetINIValue
    ' 機能概要　：INIファイルに数値を書き込み
    ' 引数　　　：値、キー名、セクション名
    ' 戻り値　　：成功したらTrue
    '
    Private Function SetINIValue(ByVal intValue As UInteger, ByRef strKey As String, ByRef strSection As String) As Boolean
        Dim boolResult As Boolean
        Dim strFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), APP_FOLDER, APP_INIFILE)
        ' Written in plain decimal, the only form the UInteger GetINIValue reads back.
        boolResult = WritePrivateProfileString(strSection, strKey, intValue.ToString(), strFile) <> 0
        Return boolResult
    End Function
    '
    ' 関数名　　：SetINIValue
    ' 機能概要　：INIファイルに真偽値を書き込み
    ' 引数　　　：値、キー名、セクション名
    ' 戻り値　　：成功したらTrue
    '
    Private Function SetINIValue(ByVal boolValue As Boolean, ByRef strKey As String, ByRef strSection As String) As Boolean
        Dim boolResult As Boolean
        Dim strFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), APP_FOLDER, APP_INIFILE)
        ' Boolean.ToString gives "True" or "False", exactly what Boolean.Parse in GetINIValue
        ' expects.
        boolResult = WritePrivateProfileString(strSection, strKey, boolValue.ToString(), strFile) <> 0
        Return boolResult
    End Function
    '
    ' 関数名　　：MakeFileName
    ' 機能概要　：画像の保存ファイル名を作成
    ' 引数　　　：連番、バーコードデータ
    ' 戻り値　　：保存ファイルのフルパス
    '
    Public Function MakeFileName(ByVal aIntNum As Integer, ByVal aStrBcd As String) As String
        Dim strResult As String
        Dim strFolder As String = ""
        Dim strFile As String = ""
        Dim strDate As String = ""
        Dim strTime As String = ""

        ' Each stamp is taken once here and reused, so the folder and file suffixes built in this
        ' call carry the same values, for example folder Shots_yyyyMMdd and file
        ' 7_IMG_yyyyMMdd.jpg.
        strDate = DateTime.Now.ToString("yyyyMMdd")
        strTime = DateTime.Now.ToString("HHmmss")

        'フォルダ名
        strFolder = Path.Combine(gSetImage.ImgFolderPath, gSetImage.ImgFolderName)
        ' When path and name are both empty, the pictures folder is used, and the date and time
        ' suffixes below still apply to it.
        If strFolder = "" Then
            strFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyPictures), APP_FOLDER)
        End If
        ' Suffixes are appended to the last folder name itself. Base\Shots with both flags on
        ' becomes Base\Shots_yyyyMMdd_HHmmss, so with the time flag on, a call in a new second
        ' creates a new folder.
        If gSetImage.ImgFolderDate Then
            strFolder = strFolder & "_" & strDate
        End If
        If gSetImage.ImgFolderTime Then
            strFolder = strFolder & "_" & strTime
        End If
        ' CreateDirectory also creates any missing parent folders, so a deep ImgFolderPath works
        ' on first use.
        If Not Directory.Exists(strFolder) Then
            Directory.CreateDirectory(strFolder)
        End If

        'ファイル名
        If gSetImage.ImgFileAutoID Then
            ' The ID always brings its trailing "_", even when nothing follows. For example, ID 7
            ' with no name, barcode or stamps gives "7_.jpg".
            strFile = aIntNum.ToString() & "_"
        End If
        ' With barcode naming on but an empty barcode, neither the barcode nor ImgFileName is
        ' used. With ID and stamps also off, the name is only the extension, ".jpg"; with only the
        ' date on, it is "_yyyyMMdd.jpg".
        If gSetImage.ImgFileBarCode Then
            If aStrBcd <> "" Then
                ' The comparison uses the whole barcode length, not the length left after
                ' ImgFileStartPos. Mid throws ArgumentException when ImgFileStartPos is 0, so the
                ' stored start must be at least 1.
                If aStrBcd.Length <= gSetImage.ImgFileGetDigit Then
                    ' ImgFileStartPos is 1-based. When the barcode is no longer than
                    ' ImgFileGetDigit, everything from the start position to the end is kept. For
                    ' example, "ABCDE" with start 2 and 10 digits gives "BCDE". A start past the
                    ' end of the barcode gives nothing.
                    strFile &= ToFileNamePart(Mid(aStrBcd, CInt(gSetImage.ImgFileStartPos)))
                Else
                    ' Otherwise ImgFileGetDigit characters are taken, or those up to the end. For
                    ' example, "ABCDEFGHIJKL" with start 3 and 5 digits gives "CDEFG", and with
                    ' start 9 gives "IJKL".
                    strFile &= ToFileNamePart(Mid(aStrBcd, CInt(gSetImage.ImgFileStartPos), CInt(gSetImage.ImgFileGetDigit)))
                End If
            End If
        Else
            ' ImgFileName is appended as typed, without the character replacement that
            ' ToFileNamePart applies to barcode text.
            strFile &= gSetImage.ImgFileName
        End If
        ' Each stamp is joined with "_". For example, name IMG with ID 7 and both stamps gives
        ' "7_IMG_yyyyMMdd_HHmmss".
        If gSetImage.ImgFileDate Then
            strFile = strFile & "_" & strDate
        End If
        If gSetImage.ImgFileTime Then
            strFile = strFile & "_" & strTime
        End If

        '拡張子
        Select Case gSetImage.ImageFormat
            ' This mapping must match the one in MakeTmpFileName, so the renamed file keeps the
            ' extension the temporary file was written with.
            Case 0
                strFile &= ".jpg"
            Case 1
                strFile &= ".bmp"
            Case 2
                strFile &= ".jpg"
            Case 3
                strFile &= ".bmp"
            Case Else
                strFile &= ".jpg"
        End Select

        ' The result is a full path only when strFolder is rooted. With the relative default
        ' folder it stays relative to the current directory.
        strResult = Path.Combine(strFolder, strFile)
        Return strResult
    End Function
    '
    ' 関数名　　：ToFileNamePart
    ' 機能概要　：ファイル名に使えない文字を置き換え
    ' 引数　　　：文字列
    ' 戻り値　　：置き換え後の文字列
    '
    Private Function ToFileNamePart(ByVal aStr As String) As String
        ' Every character from Path.GetInvalidFileNameChars, including both slash characters, the
        ' colon, "*", "?" and control characters, becomes "_". For example, "AB/12:3" gives
        ' "AB_12_3", so barcode text can never add a folder level. The length is unchanged.
        Dim sb As New StringBuilder(aStr)
        For Each c As Char In Path.GetInvalidFileNameChars()
            sb.Replace(c, "_"c)
        Next
        Return sb.ToString()
    End Function
    '
    ' 関数名　　：MakeTmpFileName
    ' 機能概要　：一時ファイル名を作成
    ' 引数　　　：
    ' 戻り値　　：一時ファイルのフルパス
    '
    Public Function MakeTmpFileName() As String
        Dim strResult As String
        Dim strFile As String = ""
        ' The temporary file sits beside the INI file under a fixed name. There is one temporary
        ' path per extension, and each capture reuses it.
        Dim strFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), APP_FOLDER)

        strFile = "TEMP"
        ' The extension is chosen from ImageFormat at each call. If ImageFormat changes between
        ' writing the temporary image and calling ChangeFileName or DeleteTempFile, they look for
        ' the other extension and miss the file.
        Select Case gSetImage.ImageFormat
            Case 0
                strFile &= ".jpg"
            Case 1
                strFile &= ".bmp"
            Case 2
                strFile &= ".jpg"
            Case 3
                strFile &= ".bmp"
            Case Else
                strFile &= ".jpg"
        End Select

        strResult = Path.Combine(strFolder, strFile)
        Return strResult
    End Function
    '
    ' 関数名　　：ChangeFileName
    ' 機能概要　：一時ファイルを保存ファイル名に変更
    ' 引数　　　：連番、バーコードデータ
    ' 戻り値　　：保存ファイルのフルパス
    '
    Public Function ChangeFileName(ByVal aIntNum As Integer, ByVal aStrBcd As String) As String
        Dim strNewFile As String = ""
        Dim strTmpFile As String = MakeTmpFileName()

        ' MakeFileName also creates the target folder, which File.Move needs because it does not
        ' create folders.
        strNewFile = MakeFileName(aIntNum, aStrBcd)
        ' File.Move throws when the temporary file is missing or a file with the new name already
        ' exists, and nothing here catches it. For example, two captures of the same barcode
        ' within one second, with no ID, produce the same name.
        File.Move(strTmpFile, strNewFile)

        Return strNewFile
    End Function
    '
    ' 関数名　　：DeleteTempFile
    ' 機能概要　：一時ファイルを削除
    ' 引数　　　：
    ' 戻り値　　：
    '
    Public Sub DeleteTempFile()
        Dim strTmpFile As String = ""
        strTmpFile = MakeTmpFileName()
        ' Does nothing when no temporary file exists, so it can be called at any time.
        If File.Exists(strTmpFile) Then
            File.Delete(strTmpFile)
        End If
    End Sub
    '
    ' 関数名　　：SetLogFile
    ' 機能概要　：ログファイル名を作成
    ' 引数　　　：ログファイル名のリスト
    ' 戻り値　　：ログファイルのフルパス
    '
    Public Function SetLogFile(ByVal lStrFileName As ArrayList) As String
        Dim strFolder As String = ""
        Dim strFile As String = ""
        Dim strPath As String = ""
        Dim strDate As String = ""
        Dim strTime As String = ""

        ' With logging off, strFolder and strFile stay empty. Path.Combine("", "") returns "", so
        ' the method returns an empty path and searches the list for "".
        If gSetLog.SetFlg Then
            strDate = DateTime.Now.ToString("yyyyMMdd")
            strTime = DateTime.Now.ToString("HHmmss")

            'フォルダ名
            strFolder = Path.Combine(gSetLog.FolderPath, gSetLog.FolderName)
            ' As for the image folder, this fallback runs before the suffixes, so date and time
            ' still apply to it, giving Documents\APP_FOLDER_yyyyMMdd. With no suffix, it is the
            ' same folder that holds the INI file.
            If strFolder = "" Then
                ' Because an empty name read from the INI file stays empty, this fallback is
                ' reached whenever both log path and log name are blank.
                strFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), APP_FOLDER)
            End If
            If gSetLog.FolderDate Then
                strFolder = strFolder & "_" & strDate
            End If
            If gSetLog.FolderTime Then
                strFolder = strFolder & "_" & strTime
            End If
            If Not Directory.Exists(strFolder) Then
                Directory.CreateDirectory(strFolder)
            End If

            'ファイル名
            strFile &= gSetLog.FileName
            ' For example, FileName "log" with the date flag on gives "log_yyyyMMdd.txt". An empty
            ' name with no stamps gives just ".txt".
            If gSetLog.FileDate Then
                strFile = strFile & "_" & strDate
            End If
            If gSetLog.FileTime Then
                strFile = strFile & "_" & strTime
            End If
            strFile &= ".txt"
        End If

        strPath = Path.Combine(strFolder, strFile)

        Dim intCnt As Integer
        ' Only the first entry equal to strPath (ordinal, case-sensitive) is removed, and later
        ' duplicates stay. Exit For is required: the loop bound is fixed at the start, and after
        ' RemoveAt shifts the list, continuing would index past its end. A Nothing entry makes
        ' ToString throw.
        For intCnt = 0 To lStrFileName.Count - 1
            If lStrFileName(intCnt).ToString().Equals(strPath) Then
                lStrFileName.RemoveAt(intCnt)
                Exit For
            End If
        Next

        Return strPath
    End Function
    '
    ' 関数名　　：SetLogData
    ' 機能概要　：ログファイルにデータを書き込み
    ' 引数　　　：ログファイル名、メニュー番号、データ
    ' 戻り値　　：
    '
    Public Sub SetLogData(ByVal aStrFLName As String, ByVal aStrMenuNum As String, ByVal aStrData As String())
        Dim sw As StreamWriter
        Dim sb As New StringBuilder()
        Dim strDiv As String = ""
        Dim strDate As String = ""
        Dim strTime As String = ""
        Dim intCnt As Integer = 0

        If gSetLog.SetFlg Then
            ' In a custom format, "/" and ":" are replaced by the current culture's date and time
            ' separators, so the written text follows the system culture.
            strDate = DateTime.Now.ToString("yyyy/MM/dd")
            strTime = DateTime.Now.ToString("HH:mm:ss")

            '区切り文字
            Select Case gSetLog.DataDivision
                Case LogDataDivision.CommaDivision
                    strDiv = ","
                Case LogDataDivision.TabDivision
                    strDiv = vbTab
                Case Else
                    strDiv = gSetLog.DivString
            End Select

            '作成方法（上書き／追記）
            If gSetLog.MakeMethod Then
                ' Passing False for append replaces the file with this single line on every call,
                ' and True appends. Encoding.Default is the system code page on .NET Framework, so
                ' readers of the log must use the same encoding. StreamWriter creates the file but
                ' not its folder, which SetLogFile creates.
                sw = New StreamWriter(aStrFLName, False, Encoding.Default)
            Else
                sw = New StreamWriter(aStrFLName, True, Encoding.Default)
            End If

            ' Each enabled prefix is followed by the divider. For example, with a comma, menu "3"
            ' and the date on, the data {"A","B"} gives "3,yyyy/MM/dd,A,B".
            If gSetLog.AddMenuNum Then
                sb.Append(aStrMenuNum & strDiv)
            End If
            If gSetLog.AddDateSet Then
                sb.Append(strDate & strDiv)
            End If
            If gSetLog.AddTimeSet Then
                sb.Append(strTime & strDiv)
            End If

            ' Data fields are joined with no trailing divider. An empty array leaves only the
            ' prefixes, e.g. "3,", and a Nothing element makes ToString throw.
            For intCnt = 0 To aStrData.Length - 1
                If intCnt <> 0 Then
                    sb.Append(strDiv)
                End If
                sb.Append(aStrData(intCnt).ToString())
            Next
            sw.WriteLine(sb)
            sw.Flush()
            sb.Remove(0, sb.Length)
            sw.Close()
            sw.Dispose()
        End If
    End Sub
    '
    ' 関数名　　：Send_Mail_Process
    ' 機能概要　：ログファイルをメールで送信
    ' 引数　　　：ログファイル名のリスト
    ' 戻り値　　：
    '
    Public Sub Send_Mail_Process(ByVal lStrFileName As ArrayList)
        Dim intCnt As Integer
        Dim smtp As SmtpClient
        Dim msg As MailMessage

        ' Each file is checked before anything is built. A missing file shows a warning and stops.
        ' Logging off, no send timing, no SMTP host or any empty file stops silently. Because
        ' these checks sit inside the loop, an empty list runs none of them and goes on to build a
        ' message with no attachments.
        For intCnt = 0 To lStrFileName.Count - 1
            Dim fi As New FileInfo(lStrFileName(intCnt).ToString())
            If Not fi.Exists Then
                MsgBox("ログファイルがありません", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If Not gSetLog.SetFlg Or gSetMail.SendTiming = SetEnum.SEND_TIMING_NONE Or gSetMail.MailSMTP.Length = 0 Or fi.Length = 0 Then
                Exit Sub
            End If
        Next

        smtp = New SmtpClient()
        msg = New MailMessage()
        Try
            ' MailAddress throws FormatException for an empty or malformed address, which lands in
            ' the Catch below. Exactly one recipient is added.
            msg.From = New MailAddress(gSetMail.MailAddress)
            msg.To.Add(New MailAddress(gSetMail.MailSendAddr))
            msg.Subject = gSetMail.MailSubject
            msg.Body = "撮っと君 - メール送信" & vbCrLf & vbCrLf & "---"
            msg.Priority = MailPriority.Normal

            Thread.Sleep(1000)

            '添付ファイル
            For intCnt = 0 To lStrFileName.Count - 1
                Dim attach As New Attachment(lStrFileName(intCnt).ToString())
                msg.Attachments.Add(attach)
            Next

            ' The port comes from MailPortNum, default 25. Credentials are set even when MailUser
            ' and MailPass are empty.
            smtp.Host = gSetMail.MailSMTP
            smtp.Port = CInt(gSetMail.MailPortNum)
            smtp.Credentials = New NetworkCredential(gSetMail.MailUser, gSetMail.MailPass)
            ' SSL is switched on only when MailSSL is set; otherwise the connection is made
            ' without it.
            If gSetMail.MailSSL Then
                smtp.EnableSsl = True
                smtp.Timeout = 100000
            End If

            ' Send is synchronous and blocks the calling thread until the server answers or the
            ' timeout passes.
            smtp.Send(msg)
            ' Disposing the attachments releases the log file streams (under Mono, disposing the
            ' message alone does not). The files stay open until then, so deleting them or writing
            ' the next record has to come after this line.
            msg.Attachments.Dispose()
            msg.Dispose()
            smtp.Dispose()

            '送信後削除
            If gSetMail.AfterDelete Then
                For intCnt = 0 To lStrFileName.Count - 1
                    Call New FileInfo(lStrFileName(intCnt).ToString()).Delete()
                Next
            End If
        Catch ex As Exception
            ' Disposing here releases the log files even after a failed send. The files are kept,
            ' and only the error box is shown.
            msg.Attachments.Dispose()
            msg.Dispose()
            smtp.Dispose()
            MessageBox.Show("メール送信に失敗しました", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

End Module
