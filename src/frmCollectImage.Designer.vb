<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCollectImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCollectImage))
        Me.picGetImage = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblImageNum = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnPhotoSave = New System.Windows.Forms.Button()
        Me.btnPhotoShot = New System.Windows.Forms.Button()
        Me.btnDisConnect = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.ImageTimer = New System.Windows.Forms.Timer(Me.components)
        Me.statusStrip = New System.Windows.Forms.StatusStrip()
        Me.tsLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.RcvComdTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RcvImageTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RcvSNPTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MailTimer = New System.Windows.Forms.Timer(Me.components)
        Me.RcvDataTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picGetImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.statusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'picGetImage
        '
        Me.picGetImage.Location = New System.Drawing.Point(161, 14)
        Me.picGetImage.Name = "picGetImage"
        Me.picGetImage.Size = New System.Drawing.Size(640, 480)
        Me.picGetImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetImage.TabIndex = 0
        Me.picGetImage.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.btnPhotoSave)
        Me.GroupBox1.Controls.Add(Me.btnPhotoShot)
        Me.GroupBox1.Controls.Add(Me.btnDisConnect)
        Me.GroupBox1.Controls.Add(Me.btnConnect)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 9)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Size = New System.Drawing.Size(145, 527)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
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
        Me.btnPhotoSave.TabIndex = 4
        Me.btnPhotoSave.Text = "保存"
        Me.btnPhotoSave.UseVisualStyleBackColor = True
        '
        'btnPhotoShot
        '
        Me.btnPhotoShot.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPhotoShot.Location = New System.Drawing.Point(14, 327)
        Me.btnPhotoShot.Name = "btnPhotoShot"
        Me.btnPhotoShot.Size = New System.Drawing.Size(120, 53)
        Me.btnPhotoShot.TabIndex = 3
        Me.btnPhotoShot.Text = "撮影"
        Me.btnPhotoShot.UseVisualStyleBackColor = True
        '
        'btnDisConnect
        '
        Me.btnDisConnect.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDisConnect.Location = New System.Drawing.Point(13, 74)
        Me.btnDisConnect.Name = "btnDisConnect"
        Me.btnDisConnect.Size = New System.Drawing.Size(120, 53)
        Me.btnDisConnect.TabIndex = 1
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
        'ImageTimer
        '
        '
        'statusStrip
        '
        Me.statusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsLabel, Me.tsProgBar})
        Me.statusStrip.Location = New System.Drawing.Point(0, 539)
        Me.statusStrip.Name = "statusStrip"
        Me.statusStrip.Size = New System.Drawing.Size(829, 22)
        Me.statusStrip.TabIndex = 2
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
        'frmCollectImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 561)
        Me.Controls.Add(Me.statusStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.picGetImage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(845, 600)
        Me.Name = "frmCollectImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "画像収集"
        CType(Me.picGetImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.statusStrip.ResumeLayout(False)
        Me.statusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picGetImage As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btnPhotoSave As Button
    Friend WithEvents btnPhotoShot As Button
    Friend WithEvents btnDisConnect As Button
    Friend WithEvents btnConnect As Button
    Friend WithEvents lblImageNum As Label
    Friend WithEvents ImageTimer As Timer
    Friend WithEvents statusStrip As StatusStrip
    Friend WithEvents tsProgBar As ToolStripProgressBar
    Friend WithEvents tsLabel As ToolStripStatusLabel
    Friend WithEvents RcvComdTimer As Timer
    Friend WithEvents RcvImageTimer As Timer
    Friend WithEvents RcvSNPTimer As Timer
    Friend WithEvents MailTimer As Timer
    Friend WithEvents RcvDataTimer As Timer
End Class
