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

Public Class StartAndCloseTests
    <Fact>
    Sub FirstStart_CreatesSettingsFillsDefaultsAndLoadsTheGrid()
        Run(Sub()
                Dim m = Start("1,2" & vbCrLf & "3,4" & vbCrLf)
                Assert.True(File.Exists(Setting & "Setting.config"))
                Assert.StartsWith("GeopapaOfflineTile <Ver:", m.Text)
                Assert.Equal({"10", "8", "17", "10", "保存する地図の名前", "C:\", "35.7", "139.8"}, Fields(m))
                Assert.Equal(3, m.DG_XY.Rows.Count)
                Assert.Equal("3", m.DG_XY.Item("col_X", 1).Value)
                Assert.Equal("4", m.DG_XY.Item("col_Y", 1).Value)
                Assert.Empty(Texts)
            End Sub)
    End Sub

    <Fact>
    Sub Close_YesSavesFieldsAndGrid_AnEmptyElementLosesNoOtherField()
        Run(Sub()
                Dim m = Start("1,2" & vbCrLf)
                AddHandler m.FormClosing, Sub(s, e) e.Cancel = True
                m.cmb_MinZoom.Text = "12"
                m.txt_名前.Text = ""
                m.txt_保存フォルダ.Text = "/tmp"
                m.txt_経度.Text = "141.3"
                m.DG_XY.Rows.Add("5", "6")
                m.Close()
                Assert.Equal({"現在の設定を保存しますか？"}, Texts)
                Assert.Equal("1,2" & vbCrLf & "5,6" & vbCrLf, File.ReadAllText(Setting & "XY.csv"))
                ' What .NET writes for a value saved empty (Mono puts a line break inside).
                Dim sjis = Text.Encoding.GetEncoding("Shift_JIS")
                Dim config = Text.RegularExpressions.Regex.Replace(File.ReadAllText(Setting & "Setting.config", sjis), "<保存名>\s*</保存名>", "<保存名></保存名>")
                File.WriteAllText(Setting & "Setting.config", config, sjis)
                m.Dispose()
                Main.Show()
                Application.DoEvents()
                Assert.Equal({"12", "8", "17", "10", "", "/tmp", "35.7", "141.3"}, Fields(Main))
                Assert.Equal(3, Main.DG_XY.Rows.Count)
            End Sub)
    End Sub

    Private Function Fields(ByVal m As F_メイン) As String()
        Return {m.cmb_MinZoom.Text, m.cmb_最小ズームレベル.Text, m.cmb_最大ズームレベル.Text, m.cmb_デフォズームレベル.Text,
                m.txt_名前.Text, m.txt_保存フォルダ.Text, m.txt_緯度.Text, m.txt_経度.Text}
    End Function
End Class
