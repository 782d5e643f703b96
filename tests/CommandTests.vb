''' <summary>
''' The command frames built from gSetImage, and the received code as written to files and as
''' shown on screen.
''' </summary>
Public Class CommandTests
    ''' <summary>
    ''' Every command is framed by these two control characters, so each expected string below is
    ''' its comma-separated fields between them.
    ''' </summary>
    Private Const STX As Char = ChrW(2)
    Private Const ETX As Char = ChrW(3)

    Public Sub New()
        ' xUnit makes a new instance for each test, so every test starts from the defaults an
        ' empty INI yields; the first three assertions rest on that.
        Settings.Fresh("")
    End Sub

    <Fact>
    Public Sub CommandsCarryTheImageSettings()
        Assert.Equal(STX & "IMGSIZE,844,640" & ETX, MakeSendIMGSize())
        Assert.Equal(STX & "IMGSNP,0,0,0,1,999" & ETX, MakeSendIMGSNP())
        Assert.Equal(STX & "IMGSHP,0,50,0,1,125,1,0" & ETX, MakeSendIMGSHP())

        gSetImage.ImageSize = False
        gSetImage.ImgShotMethod = 1
        gSetImage.ImgCollBeep = True
        gSetImage.ImgCollLED = True
        gSetImage.ImgCollGein = 8
        gSetImage.ImgExposureTime = 20
        gSetImage.ImageFormat = 3
        gSetImage.ImgJPEGQuality = 90
        gSetImage.ImageRotation = 2
        gSetImage.ImgGrayScale = False
        gSetImage.ImageWhite = 200
        gSetImage.ImgHistoGram = False
        gSetImage.ImgNoiseRemove = True
        Assert.Equal(STX & "IMGSIZE,640,480" & ETX, MakeSendIMGSize())
        ' The IMGSNP fields follow shot method, beep, LED, gain and exposure: method 1 gives 1,
        ' each True flag gives 1, and 8 and 20 pass unchanged.
        Assert.Equal(STX & "IMGSNP,1,1,1,8,20" & ETX, MakeSendIMGSNP())
        Assert.Equal(STX & "IMGSHP,3,90,2,0,200,0,1" & ETX, MakeSendIMGSHP())
        ' only the trigger method waits for the trigger
        gSetImage.ImgShotMethod = 2
        Assert.StartsWith(STX & "IMGSNP,0,", MakeSendIMGSNP())
    End Sub

    <Fact>
    Public Sub ControlCharactersAreDroppedForFilesAndNamedOnScreen()
        Dim strCode As String = STX & "AB" & vbTab & "12" & ChrW(&H7F) & vbCr & vbLf & ETX
        Assert.Equal("AB12", ChangeCharDelete(strCode))
        Assert.Equal("<STX>AB<HT>12<DEL><CR><LF><ETX>", ChangeCharString(strCode))
        ' NUL and US at the low end are named, while the space and the non-ASCII character pass
        ' through unchanged.
        Assert.Equal("<NUL><US> 撮", ChangeCharString(ChrW(0) & ChrW(&H1F) & " 撮"))
        Assert.Equal(" 撮", ChangeCharDelete(ChrW(0) & ChrW(&H1F) & " 撮"))
    End Sub
End Class
