<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.メニューToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.通信ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.画像ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.収集ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.メールToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnImage = New System.Windows.Forms.Button()
        Me.BtnCodeImage = New System.Windows.Forms.Button()
        Me.BtnMultiCodeImage = New System.Windows.Forms.Button()
        Me.BtnEnd = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.メニューToolStripMenuItem, Me.設定ToolStripMenuItem, Me.ヘルプToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(263, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'メニューToolStripMenuItem
        '
        Me.メニューToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.終了ToolStripMenuItem})
        Me.メニューToolStripMenuItem.Name = "メニューToolStripMenuItem"
        Me.メニューToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.メニューToolStripMenuItem.Text = "ファイル(&F)"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&X)"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.通信ToolStripMenuItem, Me.画像ToolStripMenuItem, Me.収集ToolStripMenuItem, Me.メールToolStripMenuItem})
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.設定ToolStripMenuItem.Text = "設定(&S)"
        '
        '通信ToolStripMenuItem
        '
        Me.通信ToolStripMenuItem.Name = "通信ToolStripMenuItem"
        Me.通信ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.通信ToolStripMenuItem.Text = "通信(&C)"
        '
        '画像ToolStripMenuItem
        '
        Me.画像ToolStripMenuItem.Name = "画像ToolStripMenuItem"
        Me.画像ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.画像ToolStripMenuItem.Text = "画像(&I)"
        '
        '収集ToolStripMenuItem
        '
        Me.収集ToolStripMenuItem.Name = "収集ToolStripMenuItem"
        Me.収集ToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.収集ToolStripMenuItem.Text = "収集(&D)"
        '
        'メールToolStripMenuItem
        '
        Me.メールToolStripMenuItem.Name = "メールToolStripMenuItem"
        Me.メールToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.メールToolStripMenuItem.Text = "メール(&M)"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バージョン情報ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報(&V)"
        '
        'BtnImage
        '
        Me.BtnImage.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnImage.Location = New System.Drawing.Point(23, 39)
        Me.BtnImage.Name = "BtnImage"
        Me.BtnImage.Size = New System.Drawing.Size(219, 54)
        Me.BtnImage.TabIndex = 1
        Me.BtnImage.Text = "画像"
        Me.BtnImage.UseVisualStyleBackColor = True
        '
        'BtnCodeImage
        '
        Me.BtnCodeImage.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnCodeImage.Location = New System.Drawing.Point(23, 115)
        Me.BtnCodeImage.Name = "BtnCodeImage"
        Me.BtnCodeImage.Size = New System.Drawing.Size(219, 73)
        Me.BtnCodeImage.TabIndex = 2
        Me.BtnCodeImage.Text = "  コード && 画像   <1件>"
        Me.BtnCodeImage.UseVisualStyleBackColor = True
        '
        'BtnMultiCodeImage
        '
        Me.BtnMultiCodeImage.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnMultiCodeImage.Location = New System.Drawing.Point(23, 210)
        Me.BtnMultiCodeImage.Name = "BtnMultiCodeImage"
        Me.BtnMultiCodeImage.Size = New System.Drawing.Size(219, 73)
        Me.BtnMultiCodeImage.TabIndex = 3
        Me.BtnMultiCodeImage.Text = "  コード && 画像   <複数>"
        Me.BtnMultiCodeImage.UseVisualStyleBackColor = True
        '
        'BtnEnd
        '
        Me.BtnEnd.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnEnd.Location = New System.Drawing.Point(23, 305)
        Me.BtnEnd.Name = "BtnEnd"
        Me.BtnEnd.Size = New System.Drawing.Size(219, 54)
        Me.BtnEnd.TabIndex = 4
        Me.BtnEnd.Text = "終了"
        Me.BtnEnd.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(263, 380)
        Me.Controls.Add(Me.BtnMultiCodeImage)
        Me.Controls.Add(Me.BtnCodeImage)
        Me.Controls.Add(Me.BtnImage)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.BtnEnd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "撮っと君"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents メニューToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 通信ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 画像ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 収集ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents メールToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BtnImage As Button
    Friend WithEvents BtnCodeImage As Button
    Friend WithEvents BtnMultiCodeImage As Button
    Friend WithEvents BtnEnd As Button
End Class
