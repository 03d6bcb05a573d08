''' <summary>
''' A settings dialog that works on the eight elements under /設定/基本設定 of the settings XML. On load,
''' each text box shows its element's current value. OK first writes all eight values back, then
''' copies them onto the main form's controls, so the main form matches the file without reading it
''' again. Cancel closes without writing anything, so edits made in the dialog are dropped.
''' </summary>
Public Class F_設定

    Private Sub F_設定_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_ダウンロードzoom.Text = sub_設定xml読み込み("/設定/基本設定/ダウンロードzoom")
        txt_minzoom.Text = sub_設定xml読み込み("/設定/基本設定/minzoom")
        txt_maxzoom.Text = sub_設定xml読み込み("/設定/基本設定/maxzoom")
        txt_defaultzoom.Text = sub_設定xml読み込み("/設定/基本設定/defaultzoom")
        txt_保存名.Text = sub_設定xml読み込み("/設定/基本設定/保存名")
        txt_保存フォルダ.Text = sub_設定xml読み込み("/設定/基本設定/保存フォルダ")
        txt_緯度.Text = sub_設定xml読み込み("/設定/基本設定/緯度")
        txt_経度.Text = sub_設定xml読み込み("/設定/基本設定/経度")
    End Sub

    Private Sub Butt_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_OK.Click
        ' Each value is written exactly as typed, including empty or non-numeric text, because
        ' nothing here checks it.
        sub_設定xml書き換え("/設定/基本設定", "ダウンロードzoom", txt_ダウンロードzoom.Text)
        sub_設定xml書き換え("/設定/基本設定", "minzoom", txt_minzoom.Text)
        sub_設定xml書き換え("/設定/基本設定", "maxzoom", txt_maxzoom.Text)
        sub_設定xml書き換え("/設定/基本設定", "defaultzoom", txt_defaultzoom.Text)
        sub_設定xml書き換え("/設定/基本設定", "保存名", txt_保存名.Text)
        sub_設定xml書き換え("/設定/基本設定", "保存フォルダ", txt_保存フォルダ.Text)
        sub_設定xml書き換え("/設定/基本設定", "緯度", txt_緯度.Text)
        sub_設定xml書き換え("/設定/基本設定", "経度", txt_経度.Text)

        ' The download zoom goes into cmb_MinZoom. The other seven values map one to one onto the
        ' main form's like-named fields.
        F_メイン.cmb_MinZoom.Text = txt_ダウンロードzoom.Text
        F_メイン.cmb_最小ズームレベル.Text = txt_minzoom.Text
        F_メイン.cmb_最大ズームレベル.Text = txt_maxzoom.Text
        F_メイン.cmb_デフォズームレベル.Text = txt_defaultzoom.Text
        F_メイン.txt_名前.Text = txt_保存名.Text
        F_メイン.txt_保存フォルダ.Text = txt_保存フォルダ.Text
        F_メイン.txt_緯度.Text = txt_緯度.Text
        F_メイン.txt_経度.Text = txt_経度.Text
        Me.Close()
    End Sub

    Private Sub Butt_キャンセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_キャンセル.Click
        Me.Close()
    End Sub
End Class
