''' <summary>
''' Main form that loads the global settings at startup, clears the log in gSetLogFile, and launches
''' the other dialogs. Each settings menu item opens its settings dialog modally and copies that
''' area's settings into the globals only when the dialog returns OK. The collection buttons open
''' their dialogs modally and ignore the result. Exiting, from the menu or the end button, goes
''' through BtnEnd_Click, which may mail the log before closing.
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' グローバル・データの取り込み
        Call GetGlobalData()

        ' ログファイルのクリア
        gSetLogFile.Clear()

    End Sub

    Private Sub 終了ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 終了ToolStripMenuItem.Click

        ' Goes through BtnEnd instead of calling Close directly, so the menu exit also runs the
        ' mail check.
        Call BtnEnd.PerformClick()

    End Sub

    Private Sub 通信ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 通信ToolStripMenuItem.Click

        Dim Dlg As New frmSetCom

        If Dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' If the dialog is cancelled, the current global communication settings stay
            ' unchanged.
            Call SetGlobalComData()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after use.
        Call Dlg.Dispose()

    End Sub

    Private Sub 画像ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 画像ToolStripMenuItem.Click

        Dim Dlg As New frmSetImage

        If Dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Call SetGlobalImageData()
        End If
        Call Dlg.Dispose()

    End Sub

    Private Sub 収集ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 収集ToolStripMenuItem.Click

        Dim Dlg As New frmSetLog

        If Dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Call SetGlobalLogData()
        End If
        Call Dlg.Dispose()

    End Sub

    Private Sub メールToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles メールToolStripMenuItem.Click

        Dim Dlg As New frmSetMail

        If Dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Call SetGlobalMailData()
        End If
        Call Dlg.Dispose()

    End Sub

    Private Sub バージョン情報ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles バージョン情報ToolStripMenuItem.Click

        Dim Dlg As New frmVersion

        Call Dlg.ShowDialog(Me)

        Call Dlg.Dispose()

    End Sub

    Private Sub BtnImage_Click(sender As Object, e As EventArgs) Handles BtnImage.Click

        Dim Dlg As New frmCollectImage

        Call Dlg.ShowDialog(Me)

        Call Dlg.Dispose()

    End Sub

    Private Sub BtnCodeImage_Click(sender As Object, e As EventArgs) Handles BtnCodeImage.Click

        Dim Dlg As New frmCollectOne

        Call Dlg.ShowDialog(Me)

        Call Dlg.Dispose()

    End Sub

    Private Sub BtnMultiCodeImage_Click(sender As Object, e As EventArgs) Handles BtnMultiCodeImage.Click

        Dim Dlg As New frmCollectMulti

        Call Dlg.ShowDialog(Me)

        Call Dlg.Dispose()

    End Sub

    Private Sub BtnEnd_Click(sender As Object, e As EventArgs) Handles BtnEnd.Click

        ' The log is mailed here only when the send timing is set to application end.
        If gSetMail.SendTiming = SetEnum.SEND_TIMING_APPLICATION Then ' 終了時
            Call Send_Mail_Process(gSetLogFile)
        End If

        Me.Close()

    End Sub

End Class
