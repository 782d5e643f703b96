''' <summary>
''' About dialog that fills the notes box and version labels on load, and opens web pages when the
''' link label or pictures are clicked.
''' </summary>
Public Class frmVersion
    Private Sub frmVersion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The CrLf-joined text holds a leading blank line, a description of collecting data and
        ' images over RS232C or VCOM, then a rights notice and four usage restrictions.
        txtNotes.Text =
        ControlChars.CrLf &
        "RS232C、またはVCOM経由で、データと画像の収集を行うプログラムです。" &
        ControlChars.CrLf & ControlChars.CrLf & ControlChars.CrLf &
        "本製品の著作権およびその他一切の権利はサンプル株式会社に帰属します。" &
        ControlChars.CrLf & ControlChars.CrLf &
        "  ･お客様はいかなる事由によっても本製品を譲渡、販売、転貸することはできません。" & ControlChars.CrLf &
        "  ･お客様はいかなる方法であっても本製品を第三者に使用させることはできません。" & ControlChars.CrLf &
        "  ･お客様はバックアップを目的とする以外に本製品を複製することはできません。" & ControlChars.CrLf &
        "  ･お客様は本製品をリバースエンジニアリング、逆コンパイル、または逆アセンブルすることはできません。"

        lblMajor.Text = My.Application.Info.Version.Major
        lblMinor.Text = My.Application.Info.Version.Minor
        lblRevision.Text = My.Application.Info.Version.Revision

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Close()
    End Sub

    Private Sub lblNorrariaURL_Click(sender As Object, e As EventArgs) Handles lblNorrariaURL.Click
        Process.Start("http://www.vendor.example/")
    End Sub

    Private Sub picNorraria_Click(sender As Object, e As EventArgs) Handles picNorraria.Click
        ' Same address as the label click, so the label and this picture act as one link.
        Process.Start("http://www.vendor.example/")
    End Sub

    Private Sub picBraraVex_Click(sender As Object, e As EventArgs) Handles picBraraVex.Click
        Process.Start("http://www.distributor.example/")
    End Sub

End Class
