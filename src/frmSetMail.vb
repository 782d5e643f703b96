''' <summary>
''' Dialog for editing the shared mail settings held in gSetMail. On load, IniSetting copies each
''' stored value into the controls, and checking the stored send-timing button raises the
''' CheckedChanged handler, which sets which inputs are enabled. OK runs SettingData to write the
''' controls back before closing, while Cancel closes without writing. The caller tells the two
''' outcomes apart by DialogResult.
''' </summary>
Public Class frmSetMail
    Private Sub frmSetMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IniSetting()
    End Sub

    ''' <summary>
    ''' Settings are stored before the dialog closes, so a caller that sees OK finds gSetMail
    ''' already updated.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SettingData()
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Nothing is written to gSetMail, so any edits made in the dialog are dropped.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' One handler serves all five timing buttons and tells them apart by control name, so a
    ''' renamed button would fall to Else. Unchecking also raises this event, and those calls reach
    ''' Else and disable both controls, so the final state comes from the newly checked button's own
    ''' call. For example, rdoTimeSend enables both the mail group and the time box.
    ''' </summary>
    Private Sub rdoGSend_CheckedChanged(sender As Object, e As EventArgs) Handles rdoNoSend.CheckedChanged, rdoOneSend.CheckedChanged,
            rdoMenuSend.CheckedChanged, rdoAppSend.CheckedChanged, rdoTimeSend.CheckedChanged
        Dim rdoGSend As RadioButton = CType(sender, RadioButton)
        If rdoGSend.Name = "rdoNoSend" And rdoGSend.Checked = True Then
            gboxMail.Enabled = False
            txtTime.Enabled = False
        ElseIf rdoGSend.Name = "rdoOneSend" And rdoGSend.Checked = True Then
            gboxMail.Enabled = True
            txtTime.Enabled = False
        ElseIf rdoGSend.Name = "rdoMenuSend" And rdoGSend.Checked = True Then
            gboxMail.Enabled = True
            txtTime.Enabled = False
        ElseIf rdoGSend.Name = "rdoAppSend" And rdoGSend.Checked = True Then
            gboxMail.Enabled = True
            txtTime.Enabled = False
        ElseIf rdoGSend.Name = "rdoTimeSend" And rdoGSend.Checked = True Then
            gboxMail.Enabled = True
            txtTime.Enabled = True
        Else
            gboxMail.Enabled = False
            txtTime.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' メール設定パラメータ初期設定
    ''' </summary>
    Private Sub IniSetting()
        '■送信タイミング
        If gSetMail.SendTiming = SetEnum.SEND_TIMING_NONE Then
            ' If the stored timing matches none of the five values, no button is checked, the
            ' handler never runs, and the mail group and time box keep their designer state.
            rdoNoSend.Checked = True
        ElseIf gSetMail.SendTiming = SetEnum.SEND_TIMING_ONE Then
            rdoOneSend.Checked = True
        ElseIf gSetMail.SendTiming = SetEnum.SEND_TIMING_MENU Then
            rdoMenuSend.Checked = True
        ElseIf gSetMail.SendTiming = SetEnum.SEND_TIMING_APPLICATION Then
            rdoAppSend.Checked = True
        ElseIf gSetMail.SendTiming = SetEnum.SEND_TIMING_TIME Then
            rdoTimeSend.Checked = True
        End If

        txtTime.Text = gSetMail.SpecifiedTime

        '■メール設定
        If gSetMail.AfterDelete = True Then
            chkSendAfDel.Checked = True
        Else
            chkSendAfDel.Checked = False
        End If
        txtSMTPServer.Text = gSetMail.MailSMTP '送信メールサーバー(SMTPサーバー)
        If gSetMail.MailSSL = True Then
            chkSSLSet.Checked = True
        Else
            chkSSLSet.Checked = False
        End If
        ' The port control's range is 0 to 65535, so a stored port outside it throws on
        ' assignment.
        nudPortNum.Value = gSetMail.MailPortNum
        txtUserName.Text = gSetMail.MailUser
        txtUserPass.Text = gSetMail.MailPass
        txtSendName.Text = gSetMail.MailAddress
        txtRecvName.Text = gSetMail.MailSendAddr
        txtSubject.Text = gSetMail.MailSubject
    End Sub
    ''' <summary>
    ''' 設定データ格納処理
    ''' </summary>
    Private Sub SettingData()
        '■送信タイミング
        If rdoNoSend.Checked = True Then
            gSetMail.SendTiming = SetEnum.SEND_TIMING_NONE
        ElseIf rdoOneSend.Checked = True Then
            gSetMail.SendTiming = SetEnum.SEND_TIMING_ONE
        ElseIf rdoMenuSend.Checked = True Then
            gSetMail.SendTiming = SetEnum.SEND_TIMING_MENU
        ElseIf rdoAppSend.Checked = True Then
            gSetMail.SendTiming = SetEnum.SEND_TIMING_APPLICATION
        ElseIf rdoTimeSend.Checked = True Then
            gSetMail.SendTiming = SetEnum.SEND_TIMING_TIME
            ' The time is saved only under timed sending, and any other timing leaves the earlier
            ' time in place. If no button is checked, SendTiming is left unchanged.
            gSetMail.SpecifiedTime = txtTime.Text
        End If
        '■メール設定
        If chkSendAfDel.Checked = True Then
            gSetMail.AfterDelete = True
        Else
            gSetMail.AfterDelete = False
        End If
        gSetMail.MailSMTP = txtSMTPServer.Text
        If chkSSLSet.Checked = True Then
            '■アプリで使わないが、記録はする
            gSetMail.MailSSL = True
        Else
            gSetMail.MailSSL = False
        End If
        gSetMail.MailPortNum = nudPortNum.Value
        gSetMail.MailUser = txtUserName.Text
        gSetMail.MailPass = txtUserPass.Text
        gSetMail.MailAddress = txtSendName.Text
        gSetMail.MailSendAddr = txtRecvName.Text
        gSetMail.MailSubject = txtSubject.Text
    End Sub
End Class
