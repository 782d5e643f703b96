<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVersion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVersion))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblNorrariaURL = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.picNorraria = New System.Windows.Forms.PictureBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblMinor = New System.Windows.Forms.Label()
        Me.lblMajor = New System.Windows.Forms.Label()
        Me.lblRevision = New System.Windows.Forms.Label()
        Me.picBraraVex = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.picNorraria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBraraVex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(172, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "撮っと君"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(261, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(167, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Version.       .       ."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(172, 84)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(346, 19)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "Copyright(c) 2017, Sample Corp."
        '
        'lblNorrariaURL
        '
        Me.lblNorrariaURL.AutoSize = True
        Me.lblNorrariaURL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNorrariaURL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNorrariaURL.ForeColor = System.Drawing.Color.Blue
        Me.lblNorrariaURL.Location = New System.Drawing.Point(262, 51)
        Me.lblNorrariaURL.Name = "lblNorrariaURL"
        Me.lblNorrariaURL.Size = New System.Drawing.Size(224, 19)
        Me.lblNorrariaURL.TabIndex = 53
        Me.lblNorrariaURL.Text = "http://www.vendor.example"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(172, 51)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 19)
        Me.Label20.TabIndex = 52
        Me.Label20.Text = "URL："
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotes.Location = New System.Drawing.Point(12, 115)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.Size = New System.Drawing.Size(506, 150)
        Me.txtNotes.TabIndex = 51
        '
        'picNorraria
        '
        Me.picNorraria.BackColor = System.Drawing.Color.White
        Me.picNorraria.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picNorraria.Image = Global.Tottokun.My.Resources.Resources.Logo_WEL
        Me.picNorraria.Location = New System.Drawing.Point(12, 272)
        Me.picNorraria.Name = "picNorraria"
        Me.picNorraria.Size = New System.Drawing.Size(176, 45)
        Me.picNorraria.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picNorraria.TabIndex = 50
        Me.picNorraria.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(420, 287)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 30)
        Me.btnOK.TabIndex = 48
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblMinor
        '
        Me.lblMinor.AutoSize = True
        Me.lblMinor.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMinor.Location = New System.Drawing.Point(383, 17)
        Me.lblMinor.Name = "lblMinor"
        Me.lblMinor.Size = New System.Drawing.Size(29, 19)
        Me.lblMinor.TabIndex = 54
        Me.lblMinor.Text = "01"
        '
        'lblMajor
        '
        Me.lblMajor.AutoSize = True
        Me.lblMajor.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMajor.Location = New System.Drawing.Point(339, 17)
        Me.lblMajor.Name = "lblMajor"
        Me.lblMajor.Size = New System.Drawing.Size(29, 19)
        Me.lblMajor.TabIndex = 55
        Me.lblMajor.Text = "01"
        '
        'lblRevision
        '
        Me.lblRevision.AutoSize = True
        Me.lblRevision.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRevision.Location = New System.Drawing.Point(432, 17)
        Me.lblRevision.Name = "lblRevision"
        Me.lblRevision.Size = New System.Drawing.Size(29, 19)
        Me.lblRevision.TabIndex = 56
        Me.lblRevision.Text = "01"
        '
        'picBraraVex
        '
        Me.picBraraVex.BackColor = System.Drawing.Color.White
        Me.picBraraVex.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBraraVex.Image = Global.Tottokun.My.Resources.Resources.Logo_AW
        Me.picBraraVex.Location = New System.Drawing.Point(216, 272)
        Me.picBraraVex.Name = "picBraraVex"
        Me.picBraraVex.Size = New System.Drawing.Size(176, 45)
        Me.picBraraVex.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBraraVex.TabIndex = 57
        Me.picBraraVex.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.Tottokun.My.Resources.Resources.Tottokun
        Me.PictureBox1.Location = New System.Drawing.Point(12, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(150, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 58
        Me.PictureBox1.TabStop = False
        '
        'frmVersion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 325)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.picBraraVex)
        Me.Controls.Add(Me.lblRevision)
        Me.Controls.Add(Me.lblMajor)
        Me.Controls.Add(Me.lblMinor)
        Me.Controls.Add(Me.lblNorrariaURL)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.picNorraria)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVersion"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "バージョン情報"
        CType(Me.picNorraria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBraraVex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents lblNorrariaURL As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents picNorraria As PictureBox
    Friend WithEvents btnOK As Button
    Friend WithEvents lblMinor As Label
    Friend WithEvents lblMajor As Label
    Friend WithEvents lblRevision As Label
    Friend WithEvents picBraraVex As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
End Class
