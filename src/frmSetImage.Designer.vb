<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetImage
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetImage))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkFolderTime = New System.Windows.Forms.CheckBox()
        Me.txtImageFolder = New System.Windows.Forms.TextBox()
        Me.chkFolderDate = New System.Windows.Forms.CheckBox()
        Me.lblImageFolder = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnImageFolder = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.nudGetDigit = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.nudStartPos = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkNameBarCode = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkFileNum = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkFileTime = New System.Windows.Forms.CheckBox()
        Me.chkFileDate = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtImageFile = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoSizeVGA = New System.Windows.Forms.RadioButton()
        Me.rdoSizeNormal = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rdoFmtColorBmp = New System.Windows.Forms.RadioButton()
        Me.rdoFmtColorJpeg = New System.Windows.Forms.RadioButton()
        Me.rdoFmtBmp = New System.Windows.Forms.RadioButton()
        Me.rdoFmtJpeg = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rdoGainExtraLarge = New System.Windows.Forms.RadioButton()
        Me.rdoGainLarge = New System.Windows.Forms.RadioButton()
        Me.rdoGainMiddle = New System.Windows.Forms.RadioButton()
        Me.rdoGainNon = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.nudExposureTime = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.nudWhite = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdoWhiteBlack = New System.Windows.Forms.RadioButton()
        Me.rdoGrayScale = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.rdoHistogramON = New System.Windows.Forms.RadioButton()
        Me.rdoHistogramOFF = New System.Windows.Forms.RadioButton()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.nudJPEGQuality = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.rdoRotation270 = New System.Windows.Forms.RadioButton()
        Me.rdoRotation180 = New System.Windows.Forms.RadioButton()
        Me.rdoRotation90 = New System.Windows.Forms.RadioButton()
        Me.rdoRotation0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.chkNoise = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.chkLED = New System.Windows.Forms.CheckBox()
        Me.chkSound = New System.Windows.Forms.CheckBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.dlgFolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.chkSaveResult = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.nudImageNum = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.nudBarCodeNum = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoShotBarCode = New System.Windows.Forms.RadioButton()
        Me.rdoShotTrigger = New System.Windows.Forms.RadioButton()
        Me.rdoShotButton = New System.Windows.Forms.RadioButton()
        Me.btnInit = New System.Windows.Forms.Button()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.nudGetDigit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStartPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.nudExposureTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.nudWhite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.nudJPEGQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.nudImageNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBarCodeNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.chkFolderTime)
        Me.GroupBox5.Controls.Add(Me.txtImageFolder)
        Me.GroupBox5.Controls.Add(Me.chkFolderDate)
        Me.GroupBox5.Controls.Add(Me.lblImageFolder)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.btnImageFolder)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(633, 100)
        Me.GroupBox5.TabIndex = 39
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "フォルダ設定"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(434, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 19)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "+"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(334, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 19)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "+"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "フォルダ名"
        '
        'chkFolderTime
        '
        Me.chkFolderTime.AutoSize = True
        Me.chkFolderTime.Location = New System.Drawing.Point(470, 61)
        Me.chkFolderTime.Name = "chkFolderTime"
        Me.chkFolderTime.Size = New System.Drawing.Size(48, 16)
        Me.chkFolderTime.TabIndex = 10
        Me.chkFolderTime.Text = "時刻"
        Me.chkFolderTime.UseVisualStyleBackColor = True
        '
        'txtImageFolder
        '
        Me.txtImageFolder.Location = New System.Drawing.Point(90, 60)
        Me.txtImageFolder.Name = "txtImageFolder"
        Me.txtImageFolder.Size = New System.Drawing.Size(228, 19)
        Me.txtImageFolder.TabIndex = 12
        '
        'chkFolderDate
        '
        Me.chkFolderDate.AutoSize = True
        Me.chkFolderDate.Location = New System.Drawing.Point(370, 61)
        Me.chkFolderDate.Name = "chkFolderDate"
        Me.chkFolderDate.Size = New System.Drawing.Size(48, 16)
        Me.chkFolderDate.TabIndex = 9
        Me.chkFolderDate.Text = "日付"
        Me.chkFolderDate.UseVisualStyleBackColor = True
        '
        'lblImageFolder
        '
        Me.lblImageFolder.BackColor = System.Drawing.Color.GhostWhite
        Me.lblImageFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblImageFolder.Location = New System.Drawing.Point(90, 20)
        Me.lblImageFolder.Name = "lblImageFolder"
        Me.lblImageFolder.Size = New System.Drawing.Size(464, 20)
        Me.lblImageFolder.TabIndex = 34
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "パス"
        '
        'btnImageFolder
        '
        Me.btnImageFolder.Location = New System.Drawing.Point(563, 15)
        Me.btnImageFolder.Name = "btnImageFolder"
        Me.btnImageFolder.Size = New System.Drawing.Size(55, 30)
        Me.btnImageFolder.TabIndex = 11
        Me.btnImageFolder.Text = "参照"
        Me.btnImageFolder.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.nudGetDigit)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.nudStartPos)
        Me.GroupBox6.Controls.Add(Me.PictureBox1)
        Me.GroupBox6.Controls.Add(Me.chkNameBarCode)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.chkFileNum)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.chkFileTime)
        Me.GroupBox6.Controls.Add(Me.chkFileDate)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.txtImageFile)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 118)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(633, 117)
        Me.GroupBox6.TabIndex = 39
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ファイル設定"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(478, 86)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "抽出桁数"
        '
        'nudGetDigit
        '
        Me.nudGetDigit.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.nudGetDigit.Location = New System.Drawing.Point(543, 83)
        Me.nudGetDigit.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudGetDigit.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudGetDigit.Name = "nudGetDigit"
        Me.nudGetDigit.Size = New System.Drawing.Size(63, 19)
        Me.nudGetDigit.TabIndex = 49
        Me.nudGetDigit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudGetDigit.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(299, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 12)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "抽出開始位置"
        '
        'nudStartPos
        '
        Me.nudStartPos.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.nudStartPos.Location = New System.Drawing.Point(382, 83)
        Me.nudStartPos.Maximum = New Decimal(New Integer() {19, 0, 0, 0})
        Me.nudStartPos.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStartPos.Name = "nudStartPos"
        Me.nudStartPos.Size = New System.Drawing.Size(63, 19)
        Me.nudStartPos.TabIndex = 47
        Me.nudStartPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudStartPos.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(89, 61)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(520, 3)
        Me.PictureBox1.TabIndex = 44
        Me.PictureBox1.TabStop = False
        '
        'chkNameBarCode
        '
        Me.chkNameBarCode.AutoSize = True
        Me.chkNameBarCode.Location = New System.Drawing.Point(91, 84)
        Me.chkNameBarCode.Name = "chkNameBarCode"
        Me.chkNameBarCode.Size = New System.Drawing.Size(182, 16)
        Me.chkNameBarCode.TabIndex = 43
        Me.chkNameBarCode.Text = "ファイル名をバーコードデータにする"
        Me.chkNameBarCode.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(152, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 19)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "+"
        '
        'chkFileNum
        '
        Me.chkFileNum.AutoSize = True
        Me.chkFileNum.Location = New System.Drawing.Point(90, 34)
        Me.chkFileNum.Name = "chkFileNum"
        Me.chkFileNum.Size = New System.Drawing.Size(48, 16)
        Me.chkFileNum.TabIndex = 41
        Me.chkFileNum.Text = "連番"
        Me.chkFileNum.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(524, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 19)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "+"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(428, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 19)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "+"
        '
        'chkFileTime
        '
        Me.chkFileTime.AutoSize = True
        Me.chkFileTime.Location = New System.Drawing.Point(558, 34)
        Me.chkFileTime.Name = "chkFileTime"
        Me.chkFileTime.Size = New System.Drawing.Size(48, 16)
        Me.chkFileTime.TabIndex = 38
        Me.chkFileTime.Text = "時刻"
        Me.chkFileTime.UseVisualStyleBackColor = True
        '
        'chkFileDate
        '
        Me.chkFileDate.AutoSize = True
        Me.chkFileDate.Location = New System.Drawing.Point(462, 34)
        Me.chkFileDate.Name = "chkFileDate"
        Me.chkFileDate.Size = New System.Drawing.Size(48, 16)
        Me.chkFileDate.TabIndex = 37
        Me.chkFileDate.Text = "日付"
        Me.chkFileDate.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "ファイル名"
        '
        'txtImageFile
        '
        Me.txtImageFile.Location = New System.Drawing.Point(186, 32)
        Me.txtImageFile.Name = "txtImageFile"
        Me.txtImageFile.Size = New System.Drawing.Size(228, 19)
        Me.txtImageFile.TabIndex = 35
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoSizeVGA)
        Me.GroupBox1.Controls.Add(Me.rdoSizeNormal)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 241)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(223, 53)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "画像サイズ"
        '
        'rdoSizeVGA
        '
        Me.rdoSizeVGA.AutoSize = True
        Me.rdoSizeVGA.Location = New System.Drawing.Point(125, 23)
        Me.rdoSizeVGA.Name = "rdoSizeVGA"
        Me.rdoSizeVGA.Size = New System.Drawing.Size(79, 16)
        Me.rdoSizeVGA.TabIndex = 2
        Me.rdoSizeVGA.Text = "640 × 480"
        Me.rdoSizeVGA.UseVisualStyleBackColor = True
        '
        'rdoSizeNormal
        '
        Me.rdoSizeNormal.AutoSize = True
        Me.rdoSizeNormal.Checked = True
        Me.rdoSizeNormal.Location = New System.Drawing.Point(15, 23)
        Me.rdoSizeNormal.Name = "rdoSizeNormal"
        Me.rdoSizeNormal.Size = New System.Drawing.Size(79, 16)
        Me.rdoSizeNormal.TabIndex = 1
        Me.rdoSizeNormal.TabStop = True
        Me.rdoSizeNormal.Text = "844 × 640"
        Me.rdoSizeNormal.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdoFmtColorBmp)
        Me.GroupBox4.Controls.Add(Me.rdoFmtColorJpeg)
        Me.GroupBox4.Controls.Add(Me.rdoFmtBmp)
        Me.GroupBox4.Controls.Add(Me.rdoFmtJpeg)
        Me.GroupBox4.Location = New System.Drawing.Point(253, 241)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(387, 53)
        Me.GroupBox4.TabIndex = 40
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ファイルフォーマット"
        '
        'rdoFmtColorBmp
        '
        Me.rdoFmtColorBmp.AutoSize = True
        Me.rdoFmtColorBmp.Location = New System.Drawing.Point(286, 23)
        Me.rdoFmtColorBmp.Name = "rdoFmtColorBmp"
        Me.rdoFmtColorBmp.Size = New System.Drawing.Size(74, 16)
        Me.rdoFmtColorBmp.TabIndex = 3
        Me.rdoFmtColorBmp.Text = "BMPカラー"
        Me.rdoFmtColorBmp.UseVisualStyleBackColor = True
        '
        'rdoFmtColorJpeg
        '
        Me.rdoFmtColorJpeg.AutoSize = True
        Me.rdoFmtColorJpeg.Location = New System.Drawing.Point(181, 23)
        Me.rdoFmtColorJpeg.Name = "rdoFmtColorJpeg"
        Me.rdoFmtColorJpeg.Size = New System.Drawing.Size(72, 16)
        Me.rdoFmtColorJpeg.TabIndex = 2
        Me.rdoFmtColorJpeg.Text = "JPGカラー"
        Me.rdoFmtColorJpeg.UseVisualStyleBackColor = True
        '
        'rdoFmtBmp
        '
        Me.rdoFmtBmp.AutoSize = True
        Me.rdoFmtBmp.Location = New System.Drawing.Point(101, 23)
        Me.rdoFmtBmp.Name = "rdoFmtBmp"
        Me.rdoFmtBmp.Size = New System.Drawing.Size(47, 16)
        Me.rdoFmtBmp.TabIndex = 1
        Me.rdoFmtBmp.Text = "BMP"
        Me.rdoFmtBmp.UseVisualStyleBackColor = True
        '
        'rdoFmtJpeg
        '
        Me.rdoFmtJpeg.AutoSize = True
        Me.rdoFmtJpeg.Checked = True
        Me.rdoFmtJpeg.Location = New System.Drawing.Point(16, 23)
        Me.rdoFmtJpeg.Name = "rdoFmtJpeg"
        Me.rdoFmtJpeg.Size = New System.Drawing.Size(52, 16)
        Me.rdoFmtJpeg.TabIndex = 0
        Me.rdoFmtJpeg.TabStop = True
        Me.rdoFmtJpeg.Text = "JPEG"
        Me.rdoFmtJpeg.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rdoGainExtraLarge)
        Me.GroupBox7.Controls.Add(Me.rdoGainLarge)
        Me.GroupBox7.Controls.Add(Me.rdoGainMiddle)
        Me.GroupBox7.Controls.Add(Me.rdoGainNon)
        Me.GroupBox7.Location = New System.Drawing.Point(163, 25)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(331, 53)
        Me.GroupBox7.TabIndex = 42
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "ゲイン"
        '
        'rdoGainExtraLarge
        '
        Me.rdoGainExtraLarge.AutoSize = True
        Me.rdoGainExtraLarge.Location = New System.Drawing.Point(248, 23)
        Me.rdoGainExtraLarge.Name = "rdoGainExtraLarge"
        Me.rdoGainExtraLarge.Size = New System.Drawing.Size(47, 16)
        Me.rdoGainExtraLarge.TabIndex = 3
        Me.rdoGainExtraLarge.Text = "特大"
        Me.rdoGainExtraLarge.UseVisualStyleBackColor = True
        '
        'rdoGainLarge
        '
        Me.rdoGainLarge.AutoSize = True
        Me.rdoGainLarge.Location = New System.Drawing.Point(164, 23)
        Me.rdoGainLarge.Name = "rdoGainLarge"
        Me.rdoGainLarge.Size = New System.Drawing.Size(35, 16)
        Me.rdoGainLarge.TabIndex = 2
        Me.rdoGainLarge.Text = "大"
        Me.rdoGainLarge.UseVisualStyleBackColor = True
        '
        'rdoGainMiddle
        '
        Me.rdoGainMiddle.AutoSize = True
        Me.rdoGainMiddle.Location = New System.Drawing.Point(92, 23)
        Me.rdoGainMiddle.Name = "rdoGainMiddle"
        Me.rdoGainMiddle.Size = New System.Drawing.Size(35, 16)
        Me.rdoGainMiddle.TabIndex = 1
        Me.rdoGainMiddle.Text = "中"
        Me.rdoGainMiddle.UseVisualStyleBackColor = True
        '
        'rdoGainNon
        '
        Me.rdoGainNon.AutoSize = True
        Me.rdoGainNon.Checked = True
        Me.rdoGainNon.Location = New System.Drawing.Point(16, 23)
        Me.rdoGainNon.Name = "rdoGainNon"
        Me.rdoGainNon.Size = New System.Drawing.Size(44, 16)
        Me.rdoGainNon.TabIndex = 0
        Me.rdoGainNon.TabStop = True
        Me.rdoGainNon.Text = "無し"
        Me.rdoGainNon.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.nudExposureTime)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Location = New System.Drawing.Point(518, 25)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(141, 53)
        Me.GroupBox8.TabIndex = 43
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "露出(光)時間"
        '
        'nudExposureTime
        '
        Me.nudExposureTime.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.nudExposureTime.Location = New System.Drawing.Point(17, 23)
        Me.nudExposureTime.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudExposureTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudExposureTime.Name = "nudExposureTime"
        Me.nudExposureTime.Size = New System.Drawing.Size(77, 19)
        Me.nudExposureTime.TabIndex = 45
        Me.nudExposureTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudExposureTime.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(97, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "( ms )"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.nudWhite)
        Me.GroupBox9.Location = New System.Drawing.Point(683, 25)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(105, 53)
        Me.GroupBox9.TabIndex = 44
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "ホワイト値"
        '
        'nudWhite
        '
        Me.nudWhite.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.nudWhite.Location = New System.Drawing.Point(17, 23)
        Me.nudWhite.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudWhite.Name = "nudWhite"
        Me.nudWhite.Size = New System.Drawing.Size(77, 19)
        Me.nudWhite.TabIndex = 46
        Me.nudWhite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudWhite.Value = New Decimal(New Integer() {125, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdoWhiteBlack)
        Me.GroupBox3.Controls.Add(Me.rdoGrayScale)
        Me.GroupBox3.Location = New System.Drawing.Point(154, 18)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(203, 53)
        Me.GroupBox3.TabIndex = 45
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "グレースケール"
        '
        'rdoWhiteBlack
        '
        Me.rdoWhiteBlack.AutoSize = True
        Me.rdoWhiteBlack.Location = New System.Drawing.Point(117, 23)
        Me.rdoWhiteBlack.Name = "rdoWhiteBlack"
        Me.rdoWhiteBlack.Size = New System.Drawing.Size(47, 16)
        Me.rdoWhiteBlack.TabIndex = 2
        Me.rdoWhiteBlack.Text = "白黒"
        Me.rdoWhiteBlack.UseVisualStyleBackColor = True
        '
        'rdoGrayScale
        '
        Me.rdoGrayScale.AutoSize = True
        Me.rdoGrayScale.Checked = True
        Me.rdoGrayScale.Location = New System.Drawing.Point(15, 23)
        Me.rdoGrayScale.Name = "rdoGrayScale"
        Me.rdoGrayScale.Size = New System.Drawing.Size(89, 16)
        Me.rdoGrayScale.TabIndex = 1
        Me.rdoGrayScale.TabStop = True
        Me.rdoGrayScale.Text = "グレースケール"
        Me.rdoGrayScale.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.rdoHistogramON)
        Me.GroupBox10.Controls.Add(Me.rdoHistogramOFF)
        Me.GroupBox10.Location = New System.Drawing.Point(393, 18)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(203, 53)
        Me.GroupBox10.TabIndex = 45
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "ヒストグラムストレッチ"
        '
        'rdoHistogramON
        '
        Me.rdoHistogramON.AutoSize = True
        Me.rdoHistogramON.Location = New System.Drawing.Point(108, 23)
        Me.rdoHistogramON.Name = "rdoHistogramON"
        Me.rdoHistogramON.Size = New System.Drawing.Size(66, 16)
        Me.rdoHistogramON.TabIndex = 2
        Me.rdoHistogramON.Text = "使用する"
        Me.rdoHistogramON.UseVisualStyleBackColor = True
        '
        'rdoHistogramOFF
        '
        Me.rdoHistogramOFF.AutoSize = True
        Me.rdoHistogramOFF.Checked = True
        Me.rdoHistogramOFF.Location = New System.Drawing.Point(15, 23)
        Me.rdoHistogramOFF.Name = "rdoHistogramOFF"
        Me.rdoHistogramOFF.Size = New System.Drawing.Size(76, 16)
        Me.rdoHistogramOFF.TabIndex = 1
        Me.rdoHistogramOFF.TabStop = True
        Me.rdoHistogramOFF.Text = "使用しない"
        Me.rdoHistogramOFF.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.nudJPEGQuality)
        Me.GroupBox12.Location = New System.Drawing.Point(15, 77)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(111, 53)
        Me.GroupBox12.TabIndex = 47
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "JPEG品質"
        '
        'nudJPEGQuality
        '
        Me.nudJPEGQuality.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.nudJPEGQuality.Location = New System.Drawing.Point(17, 22)
        Me.nudJPEGQuality.Name = "nudJPEGQuality"
        Me.nudJPEGQuality.Size = New System.Drawing.Size(77, 19)
        Me.nudJPEGQuality.TabIndex = 46
        Me.nudJPEGQuality.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudJPEGQuality.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.rdoRotation270)
        Me.GroupBox13.Controls.Add(Me.rdoRotation180)
        Me.GroupBox13.Controls.Add(Me.rdoRotation90)
        Me.GroupBox13.Controls.Add(Me.rdoRotation0)
        Me.GroupBox13.Location = New System.Drawing.Point(154, 77)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(374, 53)
        Me.GroupBox13.TabIndex = 48
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "イメージ回転"
        '
        'rdoRotation270
        '
        Me.rdoRotation270.AutoSize = True
        Me.rdoRotation270.Location = New System.Drawing.Point(305, 23)
        Me.rdoRotation270.Name = "rdoRotation270"
        Me.rdoRotation270.Size = New System.Drawing.Size(53, 16)
        Me.rdoRotation270.TabIndex = 3
        Me.rdoRotation270.Text = "270度"
        Me.rdoRotation270.UseVisualStyleBackColor = True
        '
        'rdoRotation180
        '
        Me.rdoRotation180.AutoSize = True
        Me.rdoRotation180.Location = New System.Drawing.Point(202, 22)
        Me.rdoRotation180.Name = "rdoRotation180"
        Me.rdoRotation180.Size = New System.Drawing.Size(53, 16)
        Me.rdoRotation180.TabIndex = 2
        Me.rdoRotation180.Text = "180度"
        Me.rdoRotation180.UseVisualStyleBackColor = True
        '
        'rdoRotation90
        '
        Me.rdoRotation90.AutoSize = True
        Me.rdoRotation90.Location = New System.Drawing.Point(117, 23)
        Me.rdoRotation90.Name = "rdoRotation90"
        Me.rdoRotation90.Size = New System.Drawing.Size(47, 16)
        Me.rdoRotation90.TabIndex = 1
        Me.rdoRotation90.Text = "90度"
        Me.rdoRotation90.UseVisualStyleBackColor = True
        '
        'rdoRotation0
        '
        Me.rdoRotation0.AutoSize = True
        Me.rdoRotation0.Checked = True
        Me.rdoRotation0.Location = New System.Drawing.Point(16, 23)
        Me.rdoRotation0.Name = "rdoRotation0"
        Me.rdoRotation0.Size = New System.Drawing.Size(41, 16)
        Me.rdoRotation0.TabIndex = 0
        Me.rdoRotation0.TabStop = True
        Me.rdoRotation0.Text = "0度"
        Me.rdoRotation0.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.chkNoise)
        Me.GroupBox14.Controls.Add(Me.GroupBox13)
        Me.GroupBox14.Controls.Add(Me.GroupBox12)
        Me.GroupBox14.Controls.Add(Me.GroupBox10)
        Me.GroupBox14.Controls.Add(Me.GroupBox3)
        Me.GroupBox14.Location = New System.Drawing.Point(12, 390)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(606, 141)
        Me.GroupBox14.TabIndex = 49
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "画像取得時の設定"
        '
        'chkNoise
        '
        Me.chkNoise.AutoSize = True
        Me.chkNoise.Location = New System.Drawing.Point(15, 30)
        Me.chkNoise.Name = "chkNoise"
        Me.chkNoise.Size = New System.Drawing.Size(103, 16)
        Me.chkNoise.TabIndex = 49
        Me.chkNoise.Text = "ノイズを除去する"
        Me.chkNoise.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.chkLED)
        Me.GroupBox15.Controls.Add(Me.chkSound)
        Me.GroupBox15.Controls.Add(Me.GroupBox9)
        Me.GroupBox15.Controls.Add(Me.GroupBox8)
        Me.GroupBox15.Controls.Add(Me.GroupBox7)
        Me.GroupBox15.Location = New System.Drawing.Point(12, 300)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(799, 84)
        Me.GroupBox15.TabIndex = 50
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "撮影時の設定"
        '
        'chkLED
        '
        Me.chkLED.AutoSize = True
        Me.chkLED.Location = New System.Drawing.Point(15, 52)
        Me.chkLED.Name = "chkLED"
        Me.chkLED.Size = New System.Drawing.Size(124, 16)
        Me.chkLED.TabIndex = 46
        Me.chkLED.Text = "LED照明をオンにする"
        Me.chkLED.UseVisualStyleBackColor = True
        '
        'chkSound
        '
        Me.chkSound.AutoSize = True
        Me.chkSound.Location = New System.Drawing.Point(15, 24)
        Me.chkSound.Name = "chkSound"
        Me.chkSound.Size = New System.Drawing.Size(103, 16)
        Me.chkSound.TabIndex = 45
        Me.chkSound.Text = "ビープ鳴動を行う"
        Me.chkSound.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(685, 56)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 30)
        Me.btnCancel.TabIndex = 52
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(685, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 30)
        Me.btnOK.TabIndex = 51
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'chkSaveResult
        '
        Me.chkSaveResult.AutoSize = True
        Me.chkSaveResult.Location = New System.Drawing.Point(681, 144)
        Me.chkSaveResult.Name = "chkSaveResult"
        Me.chkSaveResult.Size = New System.Drawing.Size(127, 16)
        Me.chkSaveResult.TabIndex = 3
        Me.chkSaveResult.Text = "画像保存前確認する"
        Me.chkSaveResult.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.nudImageNum)
        Me.GroupBox11.Controls.Add(Me.Label12)
        Me.GroupBox11.Controls.Add(Me.Label13)
        Me.GroupBox11.Controls.Add(Me.nudBarCodeNum)
        Me.GroupBox11.Controls.Add(Me.Label14)
        Me.GroupBox11.Controls.Add(Me.Label15)
        Me.GroupBox11.Location = New System.Drawing.Point(639, 390)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(172, 141)
        Me.GroupBox11.TabIndex = 60
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "複数読取初期値"
        '
        'nudImageNum
        '
        Me.nudImageNum.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudImageNum.Location = New System.Drawing.Point(70, 98)
        Me.nudImageNum.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudImageNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudImageNum.Name = "nudImageNum"
        Me.nudImageNum.Size = New System.Drawing.Size(68, 19)
        Me.nudImageNum.TabIndex = 65
        Me.nudImageNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudImageNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(144, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 63
        Me.Label12.Text = "件"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(23, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 12)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "画像"
        '
        'nudBarCodeNum
        '
        Me.nudBarCodeNum.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudBarCodeNum.Location = New System.Drawing.Point(70, 43)
        Me.nudBarCodeNum.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudBarCodeNum.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudBarCodeNum.Name = "nudBarCodeNum"
        Me.nudBarCodeNum.Size = New System.Drawing.Size(68, 19)
        Me.nudBarCodeNum.TabIndex = 64
        Me.nudBarCodeNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudBarCodeNum.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(144, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = "件"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(23, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 12)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "バーコード"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoShotBarCode)
        Me.GroupBox2.Controls.Add(Me.rdoShotTrigger)
        Me.GroupBox2.Controls.Add(Me.rdoShotButton)
        Me.GroupBox2.Location = New System.Drawing.Point(651, 169)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 125)
        Me.GroupBox2.TabIndex = 61
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "撮影方法"
        '
        'rdoShotBarCode
        '
        Me.rdoShotBarCode.AutoSize = True
        Me.rdoShotBarCode.Location = New System.Drawing.Point(15, 95)
        Me.rdoShotBarCode.Name = "rdoShotBarCode"
        Me.rdoShotBarCode.Size = New System.Drawing.Size(135, 16)
        Me.rdoShotBarCode.TabIndex = 3
        Me.rdoShotBarCode.Text = "バーコードと同時に撮影"
        Me.rdoShotBarCode.UseVisualStyleBackColor = True
        '
        'rdoShotTrigger
        '
        Me.rdoShotTrigger.AutoSize = True
        Me.rdoShotTrigger.Location = New System.Drawing.Point(15, 59)
        Me.rdoShotTrigger.Name = "rdoShotTrigger"
        Me.rdoShotTrigger.Size = New System.Drawing.Size(82, 16)
        Me.rdoShotTrigger.TabIndex = 2
        Me.rdoShotTrigger.Text = "トリガで撮影"
        Me.rdoShotTrigger.UseVisualStyleBackColor = True
        '
        'rdoShotButton
        '
        Me.rdoShotButton.AutoSize = True
        Me.rdoShotButton.Checked = True
        Me.rdoShotButton.Location = New System.Drawing.Point(15, 23)
        Me.rdoShotButton.Name = "rdoShotButton"
        Me.rdoShotButton.Size = New System.Drawing.Size(84, 16)
        Me.rdoShotButton.TabIndex = 1
        Me.rdoShotButton.TabStop = True
        Me.rdoShotButton.Text = "ボタンで撮影"
        Me.rdoShotButton.UseVisualStyleBackColor = True
        '
        'btnInit
        '
        Me.btnInit.Location = New System.Drawing.Point(685, 100)
        Me.btnInit.Name = "btnInit"
        Me.btnInit.Size = New System.Drawing.Size(97, 30)
        Me.btnInit.TabIndex = 52
        Me.btnInit.Text = "初期化"
        Me.btnInit.UseVisualStyleBackColor = True
        '
        'frmSetImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(822, 543)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.chkSaveResult)
        Me.Controls.Add(Me.btnInit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "画像設定"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.nudGetDigit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStartPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.nudExposureTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.nudWhite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        CType(Me.nudJPEGQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.nudImageNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBarCodeNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkFolderTime As System.Windows.Forms.CheckBox
    Friend WithEvents txtImageFolder As System.Windows.Forms.TextBox
    Friend WithEvents chkFolderDate As System.Windows.Forms.CheckBox
    Friend WithEvents lblImageFolder As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnImageFolder As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkFileNum As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkFileTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkFileDate As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtImageFile As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoSizeVGA As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSizeNormal As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoFmtColorBmp As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFmtColorJpeg As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFmtBmp As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFmtJpeg As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoGainExtraLarge As System.Windows.Forms.RadioButton
    Friend WithEvents rdoGainLarge As System.Windows.Forms.RadioButton
    Friend WithEvents rdoGainMiddle As System.Windows.Forms.RadioButton
    Friend WithEvents rdoGainNon As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents nudExposureTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents nudWhite As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoWhiteBlack As System.Windows.Forms.RadioButton
    Friend WithEvents rdoGrayScale As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoHistogramON As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHistogramOFF As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents nudJPEGQuality As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoRotation270 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRotation180 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRotation90 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRotation0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nudGetDigit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nudStartPos As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkNameBarCode As System.Windows.Forms.CheckBox
    Friend WithEvents dlgFolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkSaveResult As System.Windows.Forms.CheckBox
    Friend WithEvents chkLED As System.Windows.Forms.CheckBox
    Friend WithEvents chkSound As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoise As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents nudImageNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents nudBarCodeNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoShotBarCode As System.Windows.Forms.RadioButton
    Friend WithEvents rdoShotTrigger As System.Windows.Forms.RadioButton
    Friend WithEvents rdoShotButton As System.Windows.Forms.RadioButton
    Friend WithEvents btnInit As System.Windows.Forms.Button
End Class
