''' <summary>
''' A dialog for entering a tile address. OK copies the typed address into the main form's 地理院地図アドレス
''' field and closes. Cancel only closes.
''' </summary>
Public Class F_地理院地図アドレス入力

    Private Sub Butt_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_OK.Click
        F_メイン.txt_地理院地図アドレス.Text = txt_アドレス.Text
        Me.Close()
    End Sub

    Private Sub Butt_キャンセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_キャンセル.Click
        Me.Close()
    End Sub
End Class
