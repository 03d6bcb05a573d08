''' <summary>
''' Start form that opens two web pages in the default browser from its link labels and, when
''' closed, hands over to the main form.
''' </summary>
Public Class F_スタート

    Private Sub Link_利用規約_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_利用規約.LinkClicked
        'クリックしたリンクの色を変える
        Link_利用規約.LinkVisited = True
        'リンク先のホームページを開く
        System.Diagnostics.Process.Start("http://www.gsi.go.jp/LAW/2930-index.html")
    End Sub

    Private Sub Link_コンテンツ利用_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_コンテンツ利用.LinkClicked
        Link_コンテンツ利用.LinkVisited = True
        System.Diagnostics.Process.Start("http://www.gsi.go.jp/kikakuchousei/kikakuchousei40182.html")
    End Sub

    Private Sub Butt_閉じる_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_閉じる.Click
        ' Shows F_メイン before hiding this form; hiding rather than closing keeps this instance
        ' alive.
        F_メイン.Show()
        Me.Hide()
    End Sub
End Class
