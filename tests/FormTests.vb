''' <summary>
''' These tests exercise the forms' smaller interactions by calling protected event methods through
''' Raise and by answering dialogs through OnDialog. They cover the start form, link labels, the
''' folder browser, hover previews, the name check, the address dialog and the settings menu.
''' StartAndCloseTests checks a first start with no Setting.config. It also checks that closing with
''' Yes saves fields and grid, and that a fresh main form loads them back.
''' </summary>
Public Class FormTests
    <Fact>
    Sub Start_CloseButtonShowsMainAndHidesItself()
        Run(Sub()
                ' This reads the start form's default instance, which is new on this test's
                ' thread.
                Dim s = GeopapaOfflineTile.My.MyProject.Forms.F_スタート
                Start("")
                Main.Hide()
                s.Show()
                s.Butt_閉じる.PerformClick()
                Assert.True(Main.Visible)
                Assert.False(s.Visible)
                Dim app As New GeopapaOfflineTile.My.MyApplication()
                ' OnCreateMainForm is protected, and MainForm is read through reflection. Together
                ' they show that the application starts with this same F_スタート instance.
                Raise(app, "OnCreateMainForm")
                Assert.Same(s, app.GetType().GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(app))
            End Sub)
    End Sub

    <Fact>
    Sub Links_AreMarkedVisitedAndAskForTheirPage()
        Run(Sub()
                Dim s = GeopapaOfflineTile.My.MyProject.Forms.F_スタート
                For Each link In {s.Link_利用規約, s.Link_コンテンツ利用}
                    ' Under Mono no page can be opened: Process.Start throws.
                    Dim ex = Record.Exception(Sub() Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0))))
                    ' Invoke through reflection wraps a thrown exception, so a failed page open
                    ' shows up as a Win32Exception in InnerException.
                    Assert.True(ex Is Nothing OrElse TypeOf ex.InnerException Is ComponentModel.Win32Exception)
                    ' The link must be marked visited whether or not the page opened.
                    Assert.True(link.LinkVisited)
                Next
            End Sub)
    End Sub

    <Fact>
    Sub Browse_PutsTheChosenFolderIntoTheField()
        Run(Sub()
                Dim m = Start("")
                ' GetTempPath ends in "/", so the trailing slash is trimmed to compare against the
                ' path the dialog hands back.
                m.fbd_フォルダ選択.SelectedPath = Path.GetTempPath().TrimEnd("/"c)
                ' The folder dialog is accepted through its AcceptButton, as though OK were
                ' clicked.
                OnDialog = Sub(d) d.AcceptButton.PerformClick()
                m.Butt_参照.PerformClick()
                Assert.Equal(Path.GetTempPath().TrimEnd("/"c), m.txt_保存フォルダ.Text)
            End Sub)
    End Sub

    <Fact>
    Sub Hover_ShowsThePreviewBesideTheSourcesAndLeavingHidesIt()
        Run(Sub()
                Dim m = Start("")
                For Each p In {(m.rd_OSM_mapnik, m.pic_OSM_mapnik), (m.rd_OSM_Cycle, m.pic_OSM_Cycle), (m.rd_地理院地図, m.pic_地理院標準), (m.rd_地理院淡色, m.pic_地理院淡色)}
                    Raise(p.Item1, "OnMouseHover", EventArgs.Empty)
                    Assert.True(p.Item2.Visible)
                    ' The preview sits flush against the left edge of GroupBox3, level with the
                    ' radio button's offset inside the group.
                    Assert.Equal({m.GroupBox3.Left - p.Item2.Width, m.GroupBox3.Top + p.Item1.Top}, {p.Item2.Left, p.Item2.Top})
                    Assert.NotNull(p.Item2.BackgroundImage)
                    Raise(p.Item1, "OnMouseLeave", EventArgs.Empty)
                    Assert.False(p.Item2.Visible)
                Next
            End Sub)
    End Sub

    <Fact>
    Sub NameField_LeavingWithFullWidthTextWarns()
        Run(Sub()
                Dim m = Start("")
                m.txt_名前.Text = "map1"
                ' A half-width name raises no message. Only the full-width 地図 that follows adds
                ' one, so Texts holds exactly one text.
                Raise(m.txt_名前, "OnLostFocus", EventArgs.Empty)
                m.txt_名前.Text = "地図"
                Raise(m.txt_名前, "OnLostFocus", EventArgs.Empty)
                Assert.Equal({"名前に全角文字は使用できません"}, Texts)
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
                ' Checking this radio button opens the address dialog, which OnDialog fills in and
                ' confirms.
                m.rd_その他地理院地図.Checked = True
                Assert.Equal("http://a/{z}/{x}/{y}.png", m.txt_地理院地図アドレス.Text)
                Assert.True(m.txt_地理院地図アドレス.Visible)
                ' Another source is checked first so that the next check changes state and opens
                ' the dialog again.
                m.rd_地理院地図.Checked = True
                OnDialog = Sub(d)
                               CType(d, F_地理院地図アドレス入力).txt_アドレス.Text = "x"
                               CType(d, F_地理院地図アドレス入力).Butt_キャンセル.PerformClick()
                           End Sub
                m.rd_その他地理院地図.Checked = True
                ' Cancel leaves the address from the earlier OK in place.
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
                ' The menu opens F_設定. Its 保存名 box must show the first-start default read from the
                ' file.
                m.menu_設定.PerformClick()
                Assert.Equal("保存する地図の名前", shown)
                Assert.Equal("43.1", m.txt_緯度.Text)
                ' OK updates both the main form and the file.
                Assert.Equal("43.1", sub_設定xml読み込み("/設定/基本設定/緯度"))
                OnDialog = Sub(d)
                               shown = CType(d, F_設定).txt_緯度.Text
                               CType(d, F_設定).txt_経度.Text = "1"
                               CType(d, F_設定).Butt_キャンセル.PerformClick()
                           End Sub
                m.menu_設定.PerformClick()
                ' Reopening the dialog shows the latitude that the previous OK saved.
                Assert.Equal("43.1", shown)
                ' Cancel writes nothing, so the longitude stays at its default 139.8.
                Assert.Equal("139.8", sub_設定xml読み込み("/設定/基本設定/経度"))
            End Sub)
    End Sub
End Class

''' <summary>
''' These tests start the main form with no Setting.config and with a chosen XY.csv. They close it
''' to check what is saved and what a new main form reads back.
''' </summary>
Public Class StartAndCloseTests
    <Fact>
    Sub FirstStart_CreatesSettingsFillsDefaultsAndLoadsTheGrid()
        Run(Sub()
                Dim m = Start("1,2" & vbCrLf & "3,4" & vbCrLf)
                Assert.True(File.Exists(Setting & "Setting.config"))
                Assert.StartsWith("GeopapaOfflineTile <Ver:", m.Text)
                ' These are the defaults written on a first start, in the order of Fields.
                Assert.Equal({"10", "8", "17", "10", "保存する地図の名前", "C:\", "35.7", "139.8"}, Fields(m))
                ' The count is two CSV rows plus one more grid row.
                Assert.Equal(3, m.DG_XY.Rows.Count)
                Assert.Equal("3", m.DG_XY.Item("col_X", 1).Value)
                Assert.Equal("4", m.DG_XY.Item("col_Y", 1).Value)
                ' A first start shows no message box.
                Assert.Empty(Texts)
            End Sub)
    End Sub

    <Fact>
    Sub Close_YesSavesFieldsAndGrid_AnEmptyElementLosesNoOtherField()
        Run(Sub()
                Dim m = Start("1,2" & vbCrLf)
                ' Cancelling FormClosing keeps the form open so the test disposes it itself. The
                ' save question and the saving still happen.
                AddHandler m.FormClosing, Sub(s, e) e.Cancel = True
                m.cmb_MinZoom.Text = "12"
                m.txt_名前.Text = ""
                m.txt_保存フォルダ.Text = "/tmp"
                m.txt_経度.Text = "141.3"
                m.DG_XY.Rows.Add("5", "6")
                m.Close()
                ' The only message is the save question, and the timer answers it Yes.
                Assert.Equal({"現在の設定を保存しますか？"}, Texts)
                ' The grid is saved as X,Y lines, each ending in CRLF, in row order.
                Assert.Equal("1,2" & vbCrLf & "5,6" & vbCrLf, File.ReadAllText(Setting & "XY.csv"))
                ' What .NET writes for a value saved empty (Mono puts a line break inside).
                Dim sjis = Text.Encoding.GetEncoding("Shift_JIS")
                Dim config = Text.RegularExpressions.Regex.Replace(File.ReadAllText(Setting & "Setting.config", sjis), "<保存名>\s*</保存名>", "<保存名></保存名>")
                File.WriteAllText(Setting & "Setting.config", config, sjis)
                ' After Dispose, Main returns a new default form, and showing it loads the saved
                ' file.
                m.Dispose()
                Main.Show()
                Application.DoEvents()
                ' The empty 保存名 comes back empty, and every other field keeps its saved value.
                Assert.Equal({"12", "8", "17", "10", "", "/tmp", "35.7", "141.3"}, Fields(Main))
                Assert.Equal(3, Main.DG_XY.Rows.Count)
            End Sub)
    End Sub

    ''' <summary>
    ''' The order is the download zoom, min, max and default zoom, name, folder, latitude and
    ''' longitude.
    ''' </summary>
    Private Function Fields(ByVal m As F_メイン) As String()
        Return {m.cmb_MinZoom.Text, m.cmb_最小ズームレベル.Text, m.cmb_最大ズームレベル.Text, m.cmb_デフォズームレベル.Text,
                m.txt_名前.Text, m.txt_保存フォルダ.Text, m.txt_緯度.Text, m.txt_経度.Text}
    End Function
End Class
