Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' The rules the collection screens rest on: where the log goes (SetLogFile), how a record is
''' written (SetLogData) and how an image is named (MakeFileName).
''' </summary>
Public Class FileIOTests
    Private Shared ReadOnly Today As String = DateTime.Now.ToString("yyyyMMdd")

    Public Sub New()
        Settings.Fresh("[LOGSET]" & vbCrLf & "SETFLG=True" & vbCrLf)
    End Sub

    <Fact>
    Public Sub LogFilePathTakesFolderAndFileWithDateAndTime()
        gSetLog.FolderPath = Home
        gSetLog.FolderName = "logs"
        gSetLog.FolderDate = True
        gSetLog.FolderTime = True
        gSetLog.FileName = "log"
        gSetLog.FileDate = True
        Dim strPath As String = SetLogFile(New ArrayList())
        Assert.Matches("^" & Regex.Escape(Path.Combine(Home, "logs_" & Today)) & "_\d{6}/log_" & Today & "\.txt$", strPath)
        Assert.True(Directory.Exists(Path.GetDirectoryName(strPath)))

        ' the file's time part follows its date part
        gSetLog.FolderDate = False
        gSetLog.FolderTime = False
        gSetLog.FileTime = True
        Assert.Matches("/logs/log_" & Today & "_\d{6}\.txt$", SetLogFile(New ArrayList()))
    End Sub

    <Fact>
    Public Sub LogFileFallsBackToTheSettingsFolderAndLeavesTheListWithoutIt()
        gSetLog.FolderPath = ""
        gSetLog.FolderName = ""
        gSetLog.FolderDate = True
        Dim strExpected As String = Path.Combine(Home, APP_FOLDER & "_" & Today, ".txt")
        Dim list As New ArrayList From {"other", strExpected, strExpected}
        Assert.Equal(strExpected, SetLogFile(list))
        ' only the first matching entry is taken out, so the screen's Add leaves one copy
        Assert.Equal(New Object() {"other", strExpected}, list.ToArray())

        gSetLog.SetFlg = False
        Assert.Equal("", SetLogFile(New ArrayList()))
    End Sub

    <Fact>
    Public Sub LogDataSeparatesFieldsAfterMenuDateAndTime()
        Dim strFile As String = Path.Combine(Home, APP_FOLDER, "rules.txt")
        gSetLog.MakeMethod = False
        gSetLog.DataDivision = LogDataDivision.CommaDivision
        gSetLog.AddMenuNum = True
        SetLogData(strFile, "02", {"A1", "1.jpg"})
        gSetLog.DataDivision = LogDataDivision.TabDivision
        gSetLog.AddMenuNum = False
        gSetLog.AddDateSet = True
        gSetLog.AddTimeSet = True
        SetLogData(strFile, "02", {"A1", "1.jpg"})
        gSetLog.DataDivision = LogDataDivision.OtherDivision
        gSetLog.DivString = ";"
        gSetLog.AddDateSet = False
        SetLogData(strFile, "03", {"A", "B", "C"})
        Dim lines As String() = File.ReadAllLines(strFile, Encoding.Default)
        Assert.Equal(3, lines.Length)
        Assert.Equal("02,A1,1.jpg", lines(0))
        Assert.Matches("^" & DateTime.Now.ToString("yyyy/MM/dd") & vbTab & "\d\d:\d\d:\d\d" & vbTab & "A1" & vbTab & "1.jpg$", lines(1))
        Assert.Matches("^\d\d:\d\d:\d\d;A;B;C$", lines(2))

        ' overwrite: each record replaces the file
        gSetLog.MakeMethod = True
        gSetLog.AddTimeSet = False
        SetLogData(strFile, "01", {"last.jpg"})
        Assert.Equal({"last.jpg"}, File.ReadAllLines(strFile, Encoding.Default))

        ' with logging off nothing is written
        gSetLog.SetFlg = False
        SetLogData(strFile, "01", {"none.jpg"})
        Assert.Equal({"last.jpg"}, File.ReadAllLines(strFile, Encoding.Default))
    End Sub

    <Fact>
    Public Sub ImageNameTakesAutoIdBarcodePartAndFormatExtension()
        gSetImage.ImgFolderPath = Home
        gSetImage.ImgFolderName = "img"
        gSetImage.ImgFileAutoID = True
        gSetImage.ImgFileBarCode = True
        gSetImage.ImgFileStartPos = 3
        gSetImage.ImgFileGetDigit = 5
        gSetImage.ImageFormat = 0
        ' longer than the digits: exactly the digits from the start position
        Assert.Equal(Path.Combine(Home, "img", "7_CDEFG.jpg"), MakeFileName(7, "ABCDEFGHIJKL"))
        Assert.True(Directory.Exists(Path.Combine(Home, "img")))
        ' longer than the digits, or not, with the digits running past the end: what is there
        Assert.Equal(Path.Combine(Home, "img", "8_CDEF.jpg"), MakeFileName(8, "ABCDEF"))
        Assert.Equal(Path.Combine(Home, "img", "9_.jpg"), MakeFileName(9, "A"))
        ' no longer than the digits: from the start position to the end, invalid characters replaced
        gSetImage.ImageFormat = 1
        Assert.Equal(Path.Combine(Home, "img", "2_C_D.bmp"), MakeFileName(2, "ABC/D"))
        ' no barcode adds nothing
        gSetImage.ImageFormat = 2
        Assert.Equal(Path.Combine(Home, "img", "3_.jpg"), MakeFileName(3, ""))

        ' the fixed name with date and time, no ID
        gSetImage.ImgFileAutoID = False
        gSetImage.ImgFileBarCode = False
        gSetImage.ImgFileName = "pic"
        gSetImage.ImgFileDate = True
        gSetImage.ImgFileTime = True
        gSetImage.ImageFormat = 3
        Assert.Matches("/img/pic_" & Today & "_\d{6}\.bmp$", MakeFileName(4, "ABC"))

        ' no folder path or name: the pictures folder
        gSetImage.ImgFolderPath = ""
        gSetImage.ImgFolderName = ""
        Assert.StartsWith(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyPictures), APP_FOLDER) & "/", MakeFileName(1, ""))
    End Sub
End Class
