Public Class FormTests
    <Fact>
    Sub Start_CloseButtonShowsMainAndHidesItself()
        Run(Sub()
                Dim s = GeopapaOfflineTile.My.MyProject.Forms.F_スタート
                Start("")
                Main.Hide()
                s.Show()
                s.Butt_閉じる.PerformClick()
                Assert.True(Main.Visible)
                Assert.False(s.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub AddressDialog_OkFillsTheFieldAndCancelLeavesIt()
        Run(Sub()
                Dim m = Start("")
                OnDialog = Sub(d)
                               CType(d, F_地理院地図アドレス入力).txt_アドレス.Text = "http://a/{z}/{x}/{y}.png"
                               CType(d, F_地理院地図アドレス入力).Butt_OK.PerformClick()
                           End Sub
                m.rd_その他地理院地図.Checked = True
                Assert.Equal("http://a/{z}/{x}/{y}.png", m.txt_地理院地図アドレス.Text)
                Assert.True(m.txt_地理院地図アドレス.Visible)
                m.rd_地理院地図.Checked = True
                OnDialog = Sub(d)
                               CType(d, F_地理院地図アドレス入力).txt_アドレス.Text = "x"
                               CType(d, F_地理院地図アドレス入力).Butt_キャンセル.PerformClick()
                           End Sub
                m.rd_その他地理院地図.Checked = True
                Assert.Equal("http://a/{z}/{x}/{y}.png", m.txt_地理院地図アドレス.Text)
            End Sub)
    End Sub

    <Fact>
    Sub SettingsMenu_ShowsTheFileAndOkWritesItCancelDoesNot()
        Run(Sub()
                Dim m = Start("")
                Dim shown As String = Nothing
                OnDialog = Sub(d)
                               shown = CType(d, F_設定).txt_保存名.Text
                               CType(d, F_設定).txt_緯度.Text = "43.1"
                               CType(d, F_設定).Butt_OK.PerformClick()
                           End Sub
                m.menu_設定.PerformClick()
                Assert.Equal("保存する地図の名前", shown)
                Assert.Equal("43.1", m.txt_緯度.Text)
                Assert.Equal("43.1", sub_設定xml読み込み("/設定/基本設定/緯度"))
                OnDialog = Sub(d)
                               shown = CType(d, F_設定).txt_緯度.Text
                               CType(d, F_設定).txt_経度.Text = "1"
                               CType(d, F_設定).Butt_キャンセル.PerformClick()
                           End Sub
                m.menu_設定.PerformClick()
                Assert.Equal("43.1", shown)
                Assert.Equal("139.8", sub_設定xml読み込み("/設定/基本設定/経度"))
            End Sub)
    End Sub
End Class
