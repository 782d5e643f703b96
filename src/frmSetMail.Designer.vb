<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetMail
    Inherits Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetMail))
        Me.gboxMail = New System.Windows.Forms.GroupBox()
        Me.chkSendAfDel = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkSSLSet = New System.Windows.Forms.CheckBox()
        Me.nudPortNum = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.txtRecvName = New System.Windows.Forms.TextBox()
        Me.txtSendName = New System.Windows.Forms.TextBox()
        Me.txtUserPass = New System.Windows.Forms.TextBox()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.txtSMTPServer = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.rdoTimeSend = New System.Windows.Forms.RadioButton()
        Me.rdoMenuSend = New System.Windows.Forms.RadioButton()
        Me.rdoOneSend = New System.Windows.Forms.RadioButton()
        Me.rdoNoSend = New System.Windows.Forms.RadioButton()
        Me.rdoAppSend = New System.Windows.Forms.RadioButton()
        Me.gboxMail.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPortNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gboxMail
        '
        Me.gboxMail.Controls.Add(Me.chkSendAfDel)
        Me.gboxMail.Controls.Add(Me.PictureBox1)
        Me.gboxMail.Controls.Add(Me.chkSSLSet)
        Me.gboxMail.Controls.Add(Me.nudPortNum)
        Me.gboxMail.Controls.Add(Me.Label13)
        Me.gboxMail.Controls.Add(Me.Label18)
        Me.gboxMail.Controls.Add(Me.Label16)
        Me.gboxMail.Controls.Add(Me.Label17)
        Me.gboxMail.Controls.Add(Me.Label15)
        Me.gboxMail.Controls.Add(Me.Label14)
        Me.gboxMail.Controls.Add(Me.Label12)
        Me.gboxMail.Controls.Add(Me.txtSubject)
        Me.gboxMail.Controls.Add(Me.txtRecvName)
        Me.gboxMail.Controls.Add(Me.txtSendName)
        Me.gboxMail.Controls.Add(Me.txtUserPass)
        Me.gboxMail.Controls.Add(Me.txtUserName)
        Me.gboxMail.Controls.Add(Me.txtSMTPServer)
        Me.gboxMail.Location = New System.Drawing.Point(12, 95)
        Me.gboxMail.Name = "gboxMail"
        Me.gboxMail.Size = New System.Drawing.Size(592, 264)
        Me.gboxMail.TabIndex = 15
        Me.gboxMail.TabStop = False
        Me.gboxMail.Text = "メール設定"
        '
        'chkSendAfDel
        '
        Me.chkSendAfDel.AutoSize = True
        Me.chkSendAfDel.Checked = True
        Me.chkSendAfDel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSendAfDel.Location = New System.Drawing.Point(17, 18)
        Me.chkSendAfDel.Name = "chkSendAfDel"
        Me.chkSendAfDel.Size = New System.Drawing.Size(192, 16)
        Me.chkSendAfDel.TabIndex = 1
        Me.chkSendAfDel.Text = "メール送信後ログファイルを削除する"
        Me.chkSendAfDel.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(17, 189)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(559, 3)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'chkSSLSet
        '
        Me.chkSSLSet.AutoSize = True
        Me.chkSSLSet.Location = New System.Drawing.Point(17, 75)
        Me.chkSSLSet.Name = "chkSSLSet"
        Me.chkSSLSet.Size = New System.Drawing.Size(68, 16)
        Me.chkSSLSet.TabIndex = 4
        Me.chkSSLSet.Text = "SSL有効"
        Me.chkSSLSet.UseVisualStyleBackColor = True
        '
        'nudPortNum
        '
        Me.nudPortNum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudPortNum.Location = New System.Drawing.Point(495, 74)
        Me.nudPortNum.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudPortNum.Name = "nudPortNum"
        Me.nudPortNum.Size = New System.Drawing.Size(80, 19)
        Me.nudPortNum.TabIndex = 3
        Me.nudPortNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPortNum.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(425, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 12)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "ポート番号"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(17, 236)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 12)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "件名"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(17, 157)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 12)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "送信元メールアドレス"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(17, 211)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(105, 12)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "送信先メールアドレス"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 132)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 12)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "パスワード(SMTP)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 12)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "ユーザ名(SMTP)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(125, 12)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "送信メールサーバ(SMTP)"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(160, 233)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(415, 19)
        Me.txtSubject.TabIndex = 9
        '
        'txtRecvName
        '
        Me.txtRecvName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.txtRecvName.Location = New System.Drawing.Point(160, 208)
        Me.txtRecvName.Name = "txtRecvName"
        Me.txtRecvName.Size = New System.Drawing.Size(415, 19)
        Me.txtRecvName.TabIndex = 8
        '
        'txtSendName
        '
        Me.txtSendName.Location = New System.Drawing.Point(160, 154)
        Me.txtSendName.Name = "txtSendName"
        Me.txtSendName.Size = New System.Drawing.Size(415, 19)
        Me.txtSendName.TabIndex = 7
        '
        'txtUserPass
        '
        Me.txtUserPass.Location = New System.Drawing.Point(160, 129)
        Me.txtUserPass.Name = "txtUserPass"
        Me.txtUserPass.Size = New System.Drawing.Size(415, 19)
        Me.txtUserPass.TabIndex = 6
        Me.txtUserPass.UseSystemPasswordChar = True
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(160, 104)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(415, 19)
        Me.txtUserName.TabIndex = 5
        '
        'txtSMTPServer
        '
        Me.txtSMTPServer.Location = New System.Drawing.Point(160, 49)
        Me.txtSMTPServer.Name = "txtSMTPServer"
        Me.txtSMTPServer.Size = New System.Drawing.Size(415, 19)
        Me.txtSMTPServer.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(507, 365)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 30)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(404, 365)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 30)
        Me.btnOK.TabIndex = 13
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoAppSend)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtTime)
        Me.GroupBox1.Controls.Add(Me.rdoTimeSend)
        Me.GroupBox1.Controls.Add(Me.rdoMenuSend)
        Me.GroupBox1.Controls.Add(Me.rdoOneSend)
        Me.GroupBox1.Controls.Add(Me.rdoNoSend)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(592, 67)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "送信タイミング"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(558, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "時間"
        '
        'txtTime
        '
        Me.txtTime.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTime.Location = New System.Drawing.Point(497, 29)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(54, 19)
        Me.txtTime.TabIndex = 6
        Me.txtTime.Text = "0"
        Me.txtTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rdoTimeSend
        '
        Me.rdoTimeSend.AutoSize = True
        Me.rdoTimeSend.Location = New System.Drawing.Point(406, 30)
        Me.rdoTimeSend.Name = "rdoTimeSend"
        Me.rdoTimeSend.Size = New System.Drawing.Size(83, 16)
        Me.rdoTimeSend.TabIndex = 5
        Me.rdoTimeSend.Text = "指定時間毎"
        Me.rdoTimeSend.UseVisualStyleBackColor = True
        '
        'rdoMenuSend
        '
        Me.rdoMenuSend.AutoSize = True
        Me.rdoMenuSend.Location = New System.Drawing.Point(194, 30)
        Me.rdoMenuSend.Name = "rdoMenuSend"
        Me.rdoMenuSend.Size = New System.Drawing.Size(94, 16)
        Me.rdoMenuSend.TabIndex = 4
        Me.rdoMenuSend.Text = "メニュー終了時"
        Me.rdoMenuSend.UseVisualStyleBackColor = True
        '
        'rdoOneSend
        '
        Me.rdoOneSend.AutoSize = True
        Me.rdoOneSend.Location = New System.Drawing.Point(100, 30)
        Me.rdoOneSend.Name = "rdoOneSend"
        Me.rdoOneSend.Size = New System.Drawing.Size(77, 16)
        Me.rdoOneSend.TabIndex = 3
        Me.rdoOneSend.Text = "1件収集時"
        Me.rdoOneSend.UseVisualStyleBackColor = True
        '
        'rdoNoSend
        '
        Me.rdoNoSend.AutoSize = True
        Me.rdoNoSend.Checked = True
        Me.rdoNoSend.Location = New System.Drawing.Point(17, 30)
        Me.rdoNoSend.Name = "rdoNoSend"
        Me.rdoNoSend.Size = New System.Drawing.Size(66, 16)
        Me.rdoNoSend.TabIndex = 2
        Me.rdoNoSend.TabStop = True
        Me.rdoNoSend.Text = "送信なし"
        Me.rdoNoSend.UseVisualStyleBackColor = True
        '
        'rdoAppSend
        '
        Me.rdoAppSend.AutoSize = True
        Me.rdoAppSend.Location = New System.Drawing.Point(305, 30)
        Me.rdoAppSend.Name = "rdoAppSend"
        Me.rdoAppSend.Size = New System.Drawing.Size(84, 16)
        Me.rdoAppSend.TabIndex = 9
        Me.rdoAppSend.Text = "アプリ終了時"
        Me.rdoAppSend.UseVisualStyleBackColor = True
        '
        'frmSetMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 403)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gboxMail)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetMail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "メール設定"
        Me.gboxMail.ResumeLayout(False)
        Me.gboxMail.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPortNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gboxMail As GroupBox
    Friend WithEvents chkSendAfDel As CheckBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents chkSSLSet As CheckBox
    Friend WithEvents nudPortNum As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents txtSubject As TextBox
    Friend WithEvents txtRecvName As TextBox
    Friend WithEvents txtSendName As TextBox
    Friend WithEvents txtUserPass As TextBox
    Friend WithEvents txtUserName As TextBox
    Friend WithEvents txtSMTPServer As TextBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtTime As TextBox
    Friend WithEvents rdoTimeSend As RadioButton
    Friend WithEvents rdoMenuSend As RadioButton
    Friend WithEvents rdoOneSend As RadioButton
    Friend WithEvents rdoNoSend As RadioButton
    Friend WithEvents rdoAppSend As RadioButton
End Class
