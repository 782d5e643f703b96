<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetLog))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkMenuNum = New System.Windows.Forms.CheckBox()
        Me.chkTime = New System.Windows.Forms.CheckBox()
        Me.chkDate = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtDivOther = New System.Windows.Forms.TextBox()
        Me.rdoDivComma = New System.Windows.Forms.RadioButton()
        Me.rdoDivOther = New System.Windows.Forms.RadioButton()
        Me.rdoDivTab = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoNoSaveSet = New System.Windows.Forms.RadioButton()
        Me.rdoSaveSet = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoMakeFile = New System.Windows.Forms.RadioButton()
        Me.rdoAddFile = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkFolderTime = New System.Windows.Forms.CheckBox()
        Me.txtLogFolder = New System.Windows.Forms.TextBox()
        Me.chkFolderDate = New System.Windows.Forms.CheckBox()
        Me.lblLogFolder = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnLogFolder = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.dlgFolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkFileDate = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLogFile = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkFileTime = New System.Windows.Forms.CheckBox()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkMenuNum)
        Me.GroupBox4.Controls.Add(Me.chkTime)
        Me.GroupBox4.Controls.Add(Me.chkDate)
        Me.GroupBox4.Location = New System.Drawing.Point(349, 68)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(259, 50)
        Me.GroupBox4.TabIndex = 37
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "記録するデータ"
        '
        'chkMenuNum
        '
        Me.chkMenuNum.AutoSize = True
        Me.chkMenuNum.Location = New System.Drawing.Point(12, 21)
        Me.chkMenuNum.Name = "chkMenuNum"
        Me.chkMenuNum.Size = New System.Drawing.Size(83, 16)
        Me.chkMenuNum.TabIndex = 8
        Me.chkMenuNum.Text = "メニュー番号"
        Me.chkMenuNum.UseVisualStyleBackColor = True
        '
        'chkTime
        '
        Me.chkTime.AutoSize = True
        Me.chkTime.Location = New System.Drawing.Point(195, 21)
        Me.chkTime.Name = "chkTime"
        Me.chkTime.Size = New System.Drawing.Size(48, 16)
        Me.chkTime.TabIndex = 10
        Me.chkTime.Text = "時刻"
        Me.chkTime.UseVisualStyleBackColor = True
        '
        'chkDate
        '
        Me.chkDate.AutoSize = True
        Me.chkDate.Location = New System.Drawing.Point(126, 21)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.Size = New System.Drawing.Size(48, 16)
        Me.chkDate.TabIndex = 9
        Me.chkDate.Text = "日付"
        Me.chkDate.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtDivOther)
        Me.GroupBox3.Controls.Add(Me.rdoDivComma)
        Me.GroupBox3.Controls.Add(Me.rdoDivOther)
        Me.GroupBox3.Controls.Add(Me.rdoDivTab)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 68)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(331, 50)
        Me.GroupBox3.TabIndex = 36
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "データの区切り文字"
        '
        'txtDivOther
        '
        Me.txtDivOther.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDivOther.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDivOther.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDivOther.Location = New System.Drawing.Point(284, 17)
        Me.txtDivOther.MaxLength = 2
        Me.txtDivOther.Name = "txtDivOther"
        Me.txtDivOther.Size = New System.Drawing.Size(34, 22)
        Me.txtDivOther.TabIndex = 7
        '
        'rdoDivComma
        '
        Me.rdoDivComma.AutoSize = True
        Me.rdoDivComma.Checked = True
        Me.rdoDivComma.Location = New System.Drawing.Point(15, 20)
        Me.rdoDivComma.Name = "rdoDivComma"
        Me.rdoDivComma.Size = New System.Drawing.Size(82, 16)
        Me.rdoDivComma.TabIndex = 4
        Me.rdoDivComma.TabStop = True
        Me.rdoDivComma.Text = "カンマ区切り"
        Me.rdoDivComma.UseVisualStyleBackColor = True
        '
        'rdoDivOther
        '
        Me.rdoDivOther.AutoSize = True
        Me.rdoDivOther.Location = New System.Drawing.Point(223, 20)
        Me.rdoDivOther.Name = "rdoDivOther"
        Me.rdoDivOther.Size = New System.Drawing.Size(54, 16)
        Me.rdoDivOther.TabIndex = 6
        Me.rdoDivOther.Text = "その他"
        Me.rdoDivOther.UseVisualStyleBackColor = True
        '
        'rdoDivTab
        '
        Me.rdoDivTab.AutoSize = True
        Me.rdoDivTab.Location = New System.Drawing.Point(125, 20)
        Me.rdoDivTab.Name = "rdoDivTab"
        Me.rdoDivTab.Size = New System.Drawing.Size(72, 16)
        Me.rdoDivTab.TabIndex = 5
        Me.rdoDivTab.Text = "タブ区切り"
        Me.rdoDivTab.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoNoSaveSet)
        Me.GroupBox1.Controls.Add(Me.rdoSaveSet)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(230, 50)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "データの記録"
        '
        'rdoNoSaveSet
        '
        Me.rdoNoSaveSet.AutoSize = True
        Me.rdoNoSaveSet.Checked = True
        Me.rdoNoSaveSet.Location = New System.Drawing.Point(15, 20)
        Me.rdoNoSaveSet.Name = "rdoNoSaveSet"
        Me.rdoNoSaveSet.Size = New System.Drawing.Size(76, 16)
        Me.rdoNoSaveSet.TabIndex = 0
        Me.rdoNoSaveSet.TabStop = True
        Me.rdoNoSaveSet.Text = "記録しない"
        Me.rdoNoSaveSet.UseVisualStyleBackColor = True
        '
        'rdoSaveSet
        '
        Me.rdoSaveSet.AutoSize = True
        Me.rdoSaveSet.Location = New System.Drawing.Point(125, 20)
        Me.rdoSaveSet.Name = "rdoSaveSet"
        Me.rdoSaveSet.Size = New System.Drawing.Size(66, 16)
        Me.rdoSaveSet.TabIndex = 1
        Me.rdoSaveSet.Text = "記録する"
        Me.rdoSaveSet.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoMakeFile)
        Me.GroupBox2.Controls.Add(Me.rdoAddFile)
        Me.GroupBox2.Location = New System.Drawing.Point(248, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(234, 50)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ファイル作成方法"
        '
        'rdoMakeFile
        '
        Me.rdoMakeFile.AutoSize = True
        Me.rdoMakeFile.Checked = True
        Me.rdoMakeFile.Location = New System.Drawing.Point(15, 20)
        Me.rdoMakeFile.Name = "rdoMakeFile"
        Me.rdoMakeFile.Size = New System.Drawing.Size(71, 16)
        Me.rdoMakeFile.TabIndex = 2
        Me.rdoMakeFile.TabStop = True
        Me.rdoMakeFile.Text = "新規追加"
        Me.rdoMakeFile.UseVisualStyleBackColor = True
        '
        'rdoAddFile
        '
        Me.rdoAddFile.AutoSize = True
        Me.rdoAddFile.Location = New System.Drawing.Point(127, 20)
        Me.rdoAddFile.Name = "rdoAddFile"
        Me.rdoAddFile.Size = New System.Drawing.Size(71, 16)
        Me.rdoAddFile.TabIndex = 3
        Me.rdoAddFile.Text = "追加書込"
        Me.rdoAddFile.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.chkFolderTime)
        Me.GroupBox5.Controls.Add(Me.txtLogFolder)
        Me.GroupBox5.Controls.Add(Me.chkFolderDate)
        Me.GroupBox5.Controls.Add(Me.lblLogFolder)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.btnLogFolder)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 124)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(596, 100)
        Me.GroupBox5.TabIndex = 38
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "フォルダ設定"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(455, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 19)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "+"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(345, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 19)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "+"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "フォルダ名"
        '
        'chkFolderTime
        '
        Me.chkFolderTime.AutoSize = True
        Me.chkFolderTime.Location = New System.Drawing.Point(498, 61)
        Me.chkFolderTime.Name = "chkFolderTime"
        Me.chkFolderTime.Size = New System.Drawing.Size(48, 16)
        Me.chkFolderTime.TabIndex = 10
        Me.chkFolderTime.Text = "時刻"
        Me.chkFolderTime.UseVisualStyleBackColor = True
        '
        'txtLogFolder
        '
        Me.txtLogFolder.Location = New System.Drawing.Point(90, 60)
        Me.txtLogFolder.Name = "txtLogFolder"
        Me.txtLogFolder.Size = New System.Drawing.Size(228, 19)
        Me.txtLogFolder.TabIndex = 12
        '
        'chkFolderDate
        '
        Me.chkFolderDate.AutoSize = True
        Me.chkFolderDate.Location = New System.Drawing.Point(384, 61)
        Me.chkFolderDate.Name = "chkFolderDate"
        Me.chkFolderDate.Size = New System.Drawing.Size(48, 16)
        Me.chkFolderDate.TabIndex = 9
        Me.chkFolderDate.Text = "日付"
        Me.chkFolderDate.UseVisualStyleBackColor = True
        '
        'lblLogFolder
        '
        Me.lblLogFolder.BackColor = System.Drawing.Color.GhostWhite
        Me.lblLogFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLogFolder.Location = New System.Drawing.Point(90, 20)
        Me.lblLogFolder.Name = "lblLogFolder"
        Me.lblLogFolder.Size = New System.Drawing.Size(440, 20)
        Me.lblLogFolder.TabIndex = 34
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
        'btnLogFolder
        '
        Me.btnLogFolder.Location = New System.Drawing.Point(536, 15)
        Me.btnLogFolder.Name = "btnLogFolder"
        Me.btnLogFolder.Size = New System.Drawing.Size(55, 30)
        Me.btnLogFolder.TabIndex = 11
        Me.btnLogFolder.Text = "参照"
        Me.btnLogFolder.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(511, 309)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 30)
        Me.btnCancel.TabIndex = 33
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(408, 309)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 30)
        Me.btnOK.TabIndex = 32
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.chkFileTime)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.chkFileDate)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.txtLogFile)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 230)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(596, 73)
        Me.GroupBox6.TabIndex = 38
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ファイル設定"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(345, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 19)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "+"
        '
        'chkFileDate
        '
        Me.chkFileDate.AutoSize = True
        Me.chkFileDate.Location = New System.Drawing.Point(384, 34)
        Me.chkFileDate.Name = "chkFileDate"
        Me.chkFileDate.Size = New System.Drawing.Size(48, 16)
        Me.chkFileDate.TabIndex = 37
        Me.chkFileDate.Text = "日付"
        Me.chkFileDate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "ファイル名"
        '
        'txtLogFile
        '
        Me.txtLogFile.Location = New System.Drawing.Point(90, 32)
        Me.txtLogFile.Name = "txtLogFile"
        Me.txtLogFile.Size = New System.Drawing.Size(228, 19)
        Me.txtLogFile.TabIndex = 35
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(455, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 19)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "+"
        '
        'chkFileTime
        '
        Me.chkFileTime.AutoSize = True
        Me.chkFileTime.Location = New System.Drawing.Point(498, 34)
        Me.chkFileTime.Name = "chkFileTime"
        Me.chkFileTime.Size = New System.Drawing.Size(48, 16)
        Me.chkFileTime.TabIndex = 41
        Me.chkFileTime.Text = "時刻"
        Me.chkFileTime.UseVisualStyleBackColor = True
        '
        'frmSetLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 353)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSetLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "収集設定"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMenuNum As System.Windows.Forms.CheckBox
    Friend WithEvents chkTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkDate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDivOther As System.Windows.Forms.TextBox
    Friend WithEvents rdoDivComma As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDivOther As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDivTab As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoNoSaveSet As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSaveSet As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoMakeFile As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAddFile As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLogFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblLogFolder As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnLogFolder As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents dlgFolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLogFile As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkFolderTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkFolderDate As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkFileDate As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkFileTime As System.Windows.Forms.CheckBox
End Class
