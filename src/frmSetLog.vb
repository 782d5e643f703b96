''' <summary>
''' A dialog that edits the global gSetLog logging settings. On load, IniSetting copies gSetLog into
''' the radio buttons, check boxes, text boxes and the folder label. The OK button copies those
''' controls back with SettingData and closes with DialogResult.OK. Cancel closes without writing,
''' so gSetLog keeps its old values. The radio handlers keep dependent controls in step: the
''' save/no-save pair turns GroupBox2–6 on or off through Initialize, and the delimiter group
''' enables txtDivOther only for the "other" choice.
''' </summary>
Public Class frmSetLog
    Private Sub frmSetLog_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call IniSetting()       '初期設定
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Runs before Close, so gSetLog already holds the new values when the caller sees
        ' DialogResult.OK.
        Call SettingData()      '設定データのコピー
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnLogFolder_Click(sender As Object, e As EventArgs) Handles btnLogFolder.Click
        '設定フォームのフォルダ選択ダイアログの表示場所と設定
        dlgFolderBrowser.SelectedPath = lblLogFolder.Text
        dlgFolderBrowser.Description = "ログフォルダを選択してください。"

        If dlgFolderBrowser.ShowDialog() = DialogResult.OK Then
            ' SelectedPath has no trailing separator, so one is appended; "C:\Logs" becomes
            ' "C:\Logs\", and that form is what SettingData stores in FolderPath.
            lblLogFolder.Text = dlgFolderBrowser.SelectedPath & "\"
        End If
    End Sub

    ''' <summary>
    ''' Fires both for the button being checked and for the one being unchecked. Each branch looks
    ''' only at the sender's own Checked state.
    ''' </summary>
    Private Sub rdoGSaveSet_CheckedChanged(sender As Object, e As EventArgs) Handles rdoSaveSet.CheckedChanged, rdoNoSaveSet.CheckedChanged
        Dim rdo As RadioButton

        rdo = CType(sender, RadioButton)

        If rdo.Name = "rdoNoSaveSet" And rdo.Checked = True Then
            'ログを保存しない
            Call Initialize(False)
        ElseIf rdo.Name = "rdoSaveSet" And rdo.Checked = True Then
            'ログを保存する
            Call Initialize(True)
        Else
            ' An unchecked sender lands here and disables the groups.
            Call Initialize(False)
        End If
    End Sub

    Private Sub rdoGDataDiv_CheckedChanged(sender As Object, e As EventArgs) Handles rdoDivComma.CheckedChanged, rdoDivOther.CheckedChanged, rdoDivTab.CheckedChanged
        Dim rdo As RadioButton

        rdo = CType(sender, RadioButton)

        ' The same sender-based logic as the save handler: only a checked "other" button enables
        ' the text box.
        If (rdo.Name = "rdoDivComma" Or rdo.Name = "rdoDivTab") And rdo.Checked = True Then
            txtDivOther.Enabled = False
        ElseIf rdo.Name = "rdoDivOther" And rdo.Checked = True Then
            txtDivOther.Enabled = True
        Else
            txtDivOther.Enabled = False
        End If
    End Sub

    Private Sub txtDivOther_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDivOther.KeyPress
        ' Accepts only hexadecimal digits (0–9, A–F, a–f), backspace and Chr(127). For example,
        ' "1F" can be typed, while "G", "," or a space are rejected.
        If (e.KeyChar < "A" Or e.KeyChar > "F") And (e.KeyChar < "0" Or e.KeyChar > "9") And _
                (e.KeyChar < "a" Or e.KeyChar > "f") And e.KeyChar <> ControlChars.Back And _
                e.KeyChar <> Chr(127) Then
            '半角英数字、バックスペース、Delete以外の時
            e.Handled = True  'イベントをキャンセルする
        End If
    End Sub

    ''' <summary>
    ''' True enables and False disables the same five group boxes together.
    ''' </summary>
    Private Sub Initialize(Set_Value As Boolean)
        If Set_Value = True Then
            'データを保存する
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            GroupBox6.Enabled = True
        Else
            'データを保存しない
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox6.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Setting a radio button's Checked property here raises its CheckedChanged handler, so the
    ''' group boxes and txtDivOther end up enabled to match the loaded values. Check boxes are set
    ''' only when their flag is True; a False flag leaves the box as it was.
    ''' </summary>
    Private Sub IniSetting()
        '記録するかの設定
        If gSetLog.SetFlg = True Then
            rdoSaveSet.Checked = True
        Else
            rdoNoSaveSet.Checked = True
        End If

        '記録方法の設定
        If gSetLog.MakeMethod = True Then
            rdoMakeFile.Checked = True
        Else
            rdoAddFile.Checked = True
        End If

        'データの区切り
        Select Case gSetLog.DataDivision
            Case LogDataDivision.CommaDivision
                rdoDivComma.Checked = True

            Case LogDataDivision.TabDivision
                rdoDivTab.Checked = True

            ' Any DataDivision value other than comma or tab selects "other" and loads DivString.
            Case Else   'その他の設定
                rdoDivOther.Checked = True
                'データ
                txtDivOther.Text = gSetLog.DivString
        End Select

        '記録するデータ/メニュー番号
        If gSetLog.AddMenuNum = True Then
            chkMenuNum.Checked = True
        End If

        '記録するデータ/日付
        If gSetLog.AddDateSet = True Then
            chkDate.Checked = True
        End If

        '記録するデータ/時刻
        If gSetLog.AddTimeSet = True Then
            chkTime.Checked = True
        End If

        'フォルダパス
        lblLogFolder.Text = gSetLog.FolderPath

        '記録フォルダ名選択とその他の設定
        'フォルダ先
        txtLogFolder.Text = gSetLog.FolderName

        If gSetLog.FolderDate = True Then
            chkFolderDate.Checked = True
        End If

        If gSetLog.FolderTime = True Then
            chkFolderTime.Checked = True
        End If

        txtLogFile.Text = gSetLog.FileName

        If gSetLog.FileDate = True Then
            chkFileDate.Checked = True
        End If

        If gSetLog.FileTime = True Then
            chkFileTime.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors IniSetting. Each flag is written back as True or False from the current control
    ''' state, even when the groups are disabled.
    ''' </summary>
    Private Sub SettingData()
        'ログ記録
        If rdoSaveSet.Checked = True Then
            gSetLog.SetFlg = True
        Else
            gSetLog.SetFlg = False
        End If
        '記録方法
        If rdoMakeFile.Checked = True Then
            gSetLog.MakeMethod = True
        Else
            gSetLog.MakeMethod = False
        End If

        'データの区切り
        If rdoDivComma.Checked = True Then
            gSetLog.DataDivision = LogDataDivision.CommaDivision
        ElseIf rdoDivTab.Checked = True Then
            gSetLog.DataDivision = LogDataDivision.TabDivision
        Else
            ' DivString is written only in this branch. When comma or tab is chosen, the previous
            ' DivString stays unchanged.
            gSetLog.DataDivision = LogDataDivision.OtherDivision
            gSetLog.DivString = txtDivOther.Text
        End If

        'メニュー番号
        If chkMenuNum.Checked = True Then
            gSetLog.AddMenuNum = True
        Else
            gSetLog.AddMenuNum = False
        End If

        '日付データの記録
        If chkDate.Checked = True Then
            gSetLog.AddDateSet = True
        Else
            gSetLog.AddDateSet = False
        End If

        '時刻データの記録
        If chkTime.Checked = True Then
            gSetLog.AddTimeSet = True
        Else
            gSetLog.AddTimeSet = False
        End If

        'フォルダパス
        gSetLog.FolderPath = lblLogFolder.Text

        '記録フォルダ名選択とその他の設定
        'フォルダ名
        gSetLog.FolderName = txtLogFolder.Text

        '日付データの記録
        If chkFolderDate.Checked = True Then
            gSetLog.FolderDate = True
        Else
            gSetLog.FolderDate = False
        End If

        '時刻データの記録
        If chkFolderTime.Checked = True Then
            gSetLog.FolderTime = True
        Else
            gSetLog.FolderTime = False
        End If

        'ファイル名
        gSetLog.FileName = txtLogFile.Text

        '日付データの記録
        If chkFileDate.Checked = True Then
            gSetLog.FileDate = True
        Else
            gSetLog.FileDate = False
        End If

        '時刻データの記録
        If chkFileTime.Checked = True Then
            gSetLog.FileTime = True
        Else
            gSetLog.FileTime = False
        End If
    End Sub
End Class
