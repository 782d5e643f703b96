<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCollectMulti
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCollectMulti))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.nudImageNum = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudBarCodeNum = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblImageNum = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnPhotoSave = New System.Windows.Forms.Button()
        Me.btnInitNum = New System.Windows.Forms.Button()
        Me.btnPhotoShot = New System.Windows.Forms.Button()
        Me.btnDisConnect = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.picGetImage1 = New System.Windows.Forms.PictureBox()
        Me.txtGetBarcode1 = New System.Windows.Forms.TextBox()
        Me.txtGetBarcode2 = New System.Windows.Forms.TextBox()
        Me.txtGetBarcode3 = New System.Windows.Forms.TextBox()
        Me.txtGetBarcode4 = New System.Windows.Forms.TextBox()
        Me.txtGetBarcode5 = New System.Windows.Forms.TextBox()
        Me.txtGetBarcode6 = New System.Windows.Forms.TextBox()
        Me.txtGetBarcode7 = New System.Windows.Forms.TextBox()
        Me.txtGetBarcode8 = New System.Windows.Forms.TextBox()
        Me.txtGetBarcode9 = New System.Windows.Forms.TextBox()
        Me.txtGetBarcode10 = New System.Windows.Forms.TextBox()
        Me.picGetImage2 = New System.Windows.Forms.PictureBox()
        Me.picGetImage3 = New System.Windows.Forms.PictureBox()
        Me.picGetImage5 = New System.Windows.Forms.PictureBox()
        Me.picGetImage6 = New System.Windows.Forms.PictureBox()
        Me.picGetImage7 = New System.Windows.Forms.PictureBox()
        Me.picGetImage4 = New System.Windows.Forms.PictureBox()
        Me.picGetImage8 = New System.Windows.Forms.PictureBox()
        Me.picGetImage9 = New System.Windows.Forms.PictureBox()
        Me.picGetImage10 = New System.Windows.Forms.PictureBox()
        Me.ImageTimer = New System.Windows.Forms.Timer(Me.components)
        Me.statusStrip = New System.Windows.Forms.StatusStrip()
        Me.tsLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.RcvComdTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RcvImageTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RcvSNPTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MailTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RcvDataTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudImageNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBarCodeNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picGetImage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetImage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetImage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetImage5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetImage6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetImage7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetImage4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetImage8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetImage9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetImage10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.nudImageNum)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.nudBarCodeNum)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.btnPhotoSave)
        Me.GroupBox1.Controls.Add(Me.btnInitNum)
        Me.GroupBox1.Controls.Add(Me.btnPhotoShot)
        Me.GroupBox1.Controls.Add(Me.btnDisConnect)
        Me.GroupBox1.Controls.Add(Me.btnConnect)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Size = New System.Drawing.Size(145, 527)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'nudImageNum
        '
        Me.nudImageNum.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudImageNum.Location = New System.Drawing.Point(35, 225)
        Me.nudImageNum.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudImageNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudImageNum.Name = "nudImageNum"
        Me.nudImageNum.Size = New System.Drawing.Size(68, 23)
        Me.nudImageNum.TabIndex = 15
        Me.nudImageNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudImageNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(109, 227)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 16)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "件"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 206)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "画像"
        '
        'nudBarCodeNum
        '
        Me.nudBarCodeNum.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudBarCodeNum.Location = New System.Drawing.Point(35, 170)
        Me.nudBarCodeNum.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudBarCodeNum.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudBarCodeNum.Name = "nudBarCodeNum"
        Me.nudBarCodeNum.Size = New System.Drawing.Size(68, 23)
        Me.nudBarCodeNum.TabIndex = 14
        Me.nudBarCodeNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudBarCodeNum.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(109, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 16)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "件"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "バーコード"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblImageNum)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 456)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(145, 71)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'lblImageNum
        '
        Me.lblImageNum.BackColor = System.Drawing.Color.GhostWhite
        Me.lblImageNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblImageNum.Location = New System.Drawing.Point(26, 40)
        Me.lblImageNum.Name = "lblImageNum"
        Me.lblImageNum.Size = New System.Drawing.Size(85, 20)
        Me.lblImageNum.TabIndex = 35
        Me.lblImageNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(117, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "件"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "収集件数"
        '
        'btnPhotoSave
        '
        Me.btnPhotoSave.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPhotoSave.Location = New System.Drawing.Point(13, 386)
        Me.btnPhotoSave.Name = "btnPhotoSave"
        Me.btnPhotoSave.Size = New System.Drawing.Size(120, 53)
        Me.btnPhotoSave.TabIndex = 13
        Me.btnPhotoSave.Text = "保存"
        Me.btnPhotoSave.UseVisualStyleBackColor = True
        '
        'btnInitNum
        '
        Me.btnInitNum.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnInitNum.Location = New System.Drawing.Point(13, 258)
        Me.btnInitNum.Name = "btnInitNum"
        Me.btnInitNum.Size = New System.Drawing.Size(120, 31)
        Me.btnInitNum.TabIndex = 12
        Me.btnInitNum.Text = "初期値"
        Me.btnInitNum.UseVisualStyleBackColor = True
        '
        'btnPhotoShot
        '
        Me.btnPhotoShot.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPhotoShot.Location = New System.Drawing.Point(14, 327)
        Me.btnPhotoShot.Name = "btnPhotoShot"
        Me.btnPhotoShot.Size = New System.Drawing.Size(120, 53)
        Me.btnPhotoShot.TabIndex = 12
        Me.btnPhotoShot.Text = "撮影"
        Me.btnPhotoShot.UseVisualStyleBackColor = True
        '
        'btnDisConnect
        '
        Me.btnDisConnect.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDisConnect.Location = New System.Drawing.Point(13, 74)
        Me.btnDisConnect.Name = "btnDisConnect"
        Me.btnDisConnect.Size = New System.Drawing.Size(120, 53)
        Me.btnDisConnect.TabIndex = 11
        Me.btnDisConnect.Text = "切断"
        Me.btnDisConnect.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnConnect.Location = New System.Drawing.Point(13, 15)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(120, 53)
        Me.btnConnect.TabIndex = 0
        Me.btnConnect.Text = "開始"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'picGetImage1
        '
        Me.picGetImage1.BackColor = System.Drawing.SystemColors.Control
        Me.picGetImage1.Location = New System.Drawing.Point(160, 178)
        Me.picGetImage1.Name = "picGetImage1"
        Me.picGetImage1.Size = New System.Drawing.Size(168, 120)
        Me.picGetImage1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage1.TabIndex = 5
        Me.picGetImage1.TabStop = False
        '
        'txtGetBarcode1
        '
        Me.txtGetBarcode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGetBarcode1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGetBarcode1.Location = New System.Drawing.Point(160, 18)
        Me.txtGetBarcode1.Name = "txtGetBarcode1"
        Me.txtGetBarcode1.Size = New System.Drawing.Size(344, 26)
        Me.txtGetBarcode1.TabIndex = 1
        '
        'txtGetBarcode2
        '
        Me.txtGetBarcode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGetBarcode2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGetBarcode2.Location = New System.Drawing.Point(510, 18)
        Me.txtGetBarcode2.Name = "txtGetBarcode2"
        Me.txtGetBarcode2.Size = New System.Drawing.Size(344, 26)
        Me.txtGetBarcode2.TabIndex = 2
        '
        'txtGetBarcode3
        '
        Me.txtGetBarcode3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGetBarcode3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGetBarcode3.Location = New System.Drawing.Point(160, 50)
        Me.txtGetBarcode3.Name = "txtGetBarcode3"
        Me.txtGetBarcode3.Size = New System.Drawing.Size(344, 26)
        Me.txtGetBarcode3.TabIndex = 3
        '
        'txtGetBarcode4
        '
        Me.txtGetBarcode4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGetBarcode4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGetBarcode4.Location = New System.Drawing.Point(510, 50)
        Me.txtGetBarcode4.Name = "txtGetBarcode4"
        Me.txtGetBarcode4.Size = New System.Drawing.Size(344, 26)
        Me.txtGetBarcode4.TabIndex = 4
        '
        'txtGetBarcode5
        '
        Me.txtGetBarcode5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGetBarcode5.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGetBarcode5.Location = New System.Drawing.Point(160, 82)
        Me.txtGetBarcode5.Name = "txtGetBarcode5"
        Me.txtGetBarcode5.Size = New System.Drawing.Size(344, 26)
        Me.txtGetBarcode5.TabIndex = 5
        '
        'txtGetBarcode6
        '
        Me.txtGetBarcode6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGetBarcode6.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGetBarcode6.Location = New System.Drawing.Point(510, 82)
        Me.txtGetBarcode6.Name = "txtGetBarcode6"
        Me.txtGetBarcode6.Size = New System.Drawing.Size(344, 26)
        Me.txtGetBarcode6.TabIndex = 6
        '
        'txtGetBarcode7
        '
        Me.txtGetBarcode7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGetBarcode7.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGetBarcode7.Location = New System.Drawing.Point(160, 114)
        Me.txtGetBarcode7.Name = "txtGetBarcode7"
        Me.txtGetBarcode7.Size = New System.Drawing.Size(344, 26)
        Me.txtGetBarcode7.TabIndex = 7
        '
        'txtGetBarcode8
        '
        Me.txtGetBarcode8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGetBarcode8.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGetBarcode8.Location = New System.Drawing.Point(510, 114)
        Me.txtGetBarcode8.Name = "txtGetBarcode8"
        Me.txtGetBarcode8.Size = New System.Drawing.Size(344, 26)
        Me.txtGetBarcode8.TabIndex = 8
        '
        'txtGetBarcode9
        '
        Me.txtGetBarcode9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGetBarcode9.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGetBarcode9.Location = New System.Drawing.Point(160, 146)
        Me.txtGetBarcode9.Name = "txtGetBarcode9"
        Me.txtGetBarcode9.Size = New System.Drawing.Size(344, 26)
        Me.txtGetBarcode9.TabIndex = 9
        '
        'txtGetBarcode10
        '
        Me.txtGetBarcode10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGetBarcode10.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGetBarcode10.Location = New System.Drawing.Point(510, 146)
        Me.txtGetBarcode10.Name = "txtGetBarcode10"
        Me.txtGetBarcode10.Size = New System.Drawing.Size(344, 26)
        Me.txtGetBarcode10.TabIndex = 10
        '
        'picGetImage2
        '
        Me.picGetImage2.BackColor = System.Drawing.SystemColors.Control
        Me.picGetImage2.Location = New System.Drawing.Point(335, 178)
        Me.picGetImage2.Name = "picGetImage2"
        Me.picGetImage2.Size = New System.Drawing.Size(168, 120)
        Me.picGetImage2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage2.TabIndex = 5
        Me.picGetImage2.TabStop = False
        '
        'picGetImage3
        '
        Me.picGetImage3.BackColor = System.Drawing.SystemColors.Control
        Me.picGetImage3.Location = New System.Drawing.Point(510, 178)
        Me.picGetImage3.Name = "picGetImage3"
        Me.picGetImage3.Size = New System.Drawing.Size(168, 120)
        Me.picGetImage3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage3.TabIndex = 5
        Me.picGetImage3.TabStop = False
        '
        'picGetImage5
        '
        Me.picGetImage5.BackColor = System.Drawing.SystemColors.Control
        Me.picGetImage5.Location = New System.Drawing.Point(160, 304)
        Me.picGetImage5.Name = "picGetImage5"
        Me.picGetImage5.Size = New System.Drawing.Size(168, 120)
        Me.picGetImage5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage5.TabIndex = 5
        Me.picGetImage5.TabStop = False
        '
        'picGetImage6
        '
        Me.picGetImage6.BackColor = System.Drawing.SystemColors.Control
        Me.picGetImage6.Location = New System.Drawing.Point(335, 304)
        Me.picGetImage6.Name = "picGetImage6"
        Me.picGetImage6.Size = New System.Drawing.Size(168, 120)
        Me.picGetImage6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage6.TabIndex = 5
        Me.picGetImage6.TabStop = False
        '
        'picGetImage7
        '
        Me.picGetImage7.BackColor = System.Drawing.SystemColors.Control
        Me.picGetImage7.Location = New System.Drawing.Point(510, 304)
        Me.picGetImage7.Name = "picGetImage7"
        Me.picGetImage7.Size = New System.Drawing.Size(168, 120)
        Me.picGetImage7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage7.TabIndex = 5
        Me.picGetImage7.TabStop = False
        '
        'picGetImage4
        '
        Me.picGetImage4.BackColor = System.Drawing.SystemColors.Control
        Me.picGetImage4.Location = New System.Drawing.Point(685, 178)
        Me.picGetImage4.Name = "picGetImage4"
        Me.picGetImage4.Size = New System.Drawing.Size(168, 120)
        Me.picGetImage4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage4.TabIndex = 5
        Me.picGetImage4.TabStop = False
        '
        'picGetImage8
        '
        Me.picGetImage8.BackColor = System.Drawing.SystemColors.Control
        Me.picGetImage8.Location = New System.Drawing.Point(685, 304)
        Me.picGetImage8.Name = "picGetImage8"
        Me.picGetImage8.Size = New System.Drawing.Size(168, 120)
        Me.picGetImage8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage8.TabIndex = 5
        Me.picGetImage8.TabStop = False
        '
        'picGetImage9
        '
        Me.picGetImage9.BackColor = System.Drawing.SystemColors.Control
        Me.picGetImage9.Location = New System.Drawing.Point(160, 430)
        Me.picGetImage9.Name = "picGetImage9"
        Me.picGetImage9.Size = New System.Drawing.Size(168, 120)
        Me.picGetImage9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage9.TabIndex = 5
        Me.picGetImage9.TabStop = False
        '
        'picGetImage10
        '
        Me.picGetImage10.BackColor = System.Drawing.SystemColors.Control
        Me.picGetImage10.Location = New System.Drawing.Point(335, 430)
        Me.picGetImage10.Name = "picGetImage10"
        Me.picGetImage10.Size = New System.Drawing.Size(168, 120)
        Me.picGetImage10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage10.TabIndex = 5
        Me.picGetImage10.TabStop = False
        '
        'ImageTimer
        '
        '
        'statusStrip
        '
        Me.statusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsLabel, Me.tsProgBar})
        Me.statusStrip.Location = New System.Drawing.Point(0, 564)
        Me.statusStrip.Name = "statusStrip"
        Me.statusStrip.Size = New System.Drawing.Size(864, 22)
        Me.statusStrip.SizingGrip = False
        Me.statusStrip.TabIndex = 9
        '
        'tsLabel
        '
        Me.tsLabel.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.tsLabel.Name = "tsLabel"
        Me.tsLabel.Size = New System.Drawing.Size(67, 17)
        Me.tsLabel.Text = "画像受信中"
        Me.tsLabel.Visible = False
        '
        'tsProgBar
        '
        Me.tsProgBar.Margin = New System.Windows.Forms.Padding(20, 3, 1, 3)
        Me.tsProgBar.Maximum = 150
        Me.tsProgBar.Name = "tsProgBar"
        Me.tsProgBar.Size = New System.Drawing.Size(300, 16)
        Me.tsProgBar.Step = 1
        Me.tsProgBar.Visible = False
        '
        'RcvComdTimer
        '
        '
        'RcvImageTimer
        '
        Me.RcvImageTimer.Interval = 150
        '
        'RcvSNPTimer
        '
        '
        'MailTimer
        '
        '
        'RcvDataTimer
        '
        '
        'frmCollectMulti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(864, 586)
        Me.Controls.Add(Me.statusStrip)
        Me.Controls.Add(Me.txtGetBarcode10)
        Me.Controls.Add(Me.txtGetBarcode8)
        Me.Controls.Add(Me.txtGetBarcode6)
        Me.Controls.Add(Me.txtGetBarcode9)
        Me.Controls.Add(Me.txtGetBarcode4)
        Me.Controls.Add(Me.txtGetBarcode7)
        Me.Controls.Add(Me.txtGetBarcode2)
        Me.Controls.Add(Me.txtGetBarcode5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtGetBarcode3)
        Me.Controls.Add(Me.picGetImage8)
        Me.Controls.Add(Me.picGetImage4)
        Me.Controls.Add(Me.picGetImage7)
        Me.Controls.Add(Me.picGetImage10)
        Me.Controls.Add(Me.picGetImage6)
        Me.Controls.Add(Me.picGetImage9)
        Me.Controls.Add(Me.picGetImage5)
        Me.Controls.Add(Me.picGetImage3)
        Me.Controls.Add(Me.picGetImage2)
        Me.Controls.Add(Me.picGetImage1)
        Me.Controls.Add(Me.txtGetBarcode1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(880, 625)
        Me.MinimumSize = New System.Drawing.Size(880, 625)
        Me.Name = "frmCollectMulti"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "コード & 画像収集 <複数>"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudImageNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBarCodeNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picGetImage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetImage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetImage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetImage5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetImage6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetImage7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetImage4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetImage8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetImage9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetImage10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statusStrip.ResumeLayout(False)
        Me.statusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents nudImageNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nudBarCodeNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblImageNum As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPhotoSave As System.Windows.Forms.Button
    Friend WithEvents btnPhotoShot As System.Windows.Forms.Button
    Friend WithEvents btnDisConnect As System.Windows.Forms.Button
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents picGetImage1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtGetBarcode1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGetBarcode2 As System.Windows.Forms.TextBox
    Friend WithEvents txtGetBarcode3 As System.Windows.Forms.TextBox
    Friend WithEvents txtGetBarcode4 As System.Windows.Forms.TextBox
    Friend WithEvents txtGetBarcode5 As System.Windows.Forms.TextBox
    Friend WithEvents txtGetBarcode6 As System.Windows.Forms.TextBox
    Friend WithEvents txtGetBarcode7 As System.Windows.Forms.TextBox
    Friend WithEvents txtGetBarcode8 As System.Windows.Forms.TextBox
    Friend WithEvents txtGetBarcode9 As System.Windows.Forms.TextBox
    Friend WithEvents txtGetBarcode10 As System.Windows.Forms.TextBox
    Friend WithEvents picGetImage2 As System.Windows.Forms.PictureBox
    Friend WithEvents picGetImage3 As System.Windows.Forms.PictureBox
    Friend WithEvents picGetImage5 As System.Windows.Forms.PictureBox
    Friend WithEvents picGetImage6 As System.Windows.Forms.PictureBox
    Friend WithEvents picGetImage7 As System.Windows.Forms.PictureBox
    Friend WithEvents picGetImage4 As System.Windows.Forms.PictureBox
    Friend WithEvents picGetImage8 As System.Windows.Forms.PictureBox
    Friend WithEvents picGetImage9 As System.Windows.Forms.PictureBox
    Friend WithEvents picGetImage10 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageTimer As System.Windows.Forms.Timer
    Friend WithEvents statusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents tsLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsProgBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents RcvComdTimer As System.Windows.Forms.Timer
    Friend WithEvents RcvImageTimer As System.Windows.Forms.Timer
    Friend WithEvents RcvSNPTimer As System.Windows.Forms.Timer
    Friend WithEvents MailTimer As System.Windows.Forms.Timer
    Friend WithEvents RcvDataTimer As System.Windows.Forms.Timer
    Friend WithEvents btnInitNum As System.Windows.Forms.Button

End Class
