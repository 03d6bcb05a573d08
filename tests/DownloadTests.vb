''' <summary>
''' These tests drive the main form's download the way a user would. Ready loads grid rows as zoom-5
''' tile coordinates, ticks the requested levels and points the source at the local tile server.
''' Clicking the start button then runs the download. Each test checks three things: the files under
''' Folder/t, the t.mapurl written beside them, and the message-box texts the timer collects. Run
''' gives every test fresh default forms.
''' </summary>
Public Class DownloadTests
    <Fact>
    Sub Download_EveryRowAtEveryTickedLevel_AndTheMapurl()
        Run(Sub()
                ' A row is taken at zoom 5 and scaled to each ticked level. Row 1,2 at level 5
                ' gives 5/1/2. At level 6 it covers x 2..3 and y 4..5, which is four tiles. Row
                ' 3,4 at level 6 gives x 6..7 and y 8..9.
                Ready("1,2" & vbCrLf & "3,4" & vbCrLf, 5, 6).Butt_ダウンロード開始.PerformClick()
                Assert.Equal({"5/1/2.png", "5/3/4.png", "6/2/4.png", "6/2/5.png", "6/3/4.png", "6/3/5.png",
                              "6/6/8.png", "6/6/9.png", "6/7/8.png", "6/7/9.png"}, Tiles())
                ' Only the first seven lines are compared. minzoom, maxzoom and defaultzoom are
                ' the first-start defaults 8, 17 and 10, and center puts longitude 139.8 before
                ' latitude 35.7.
                Assert.Equal({"url=t/ZZZ/XXX/YYY.png", "minzoom=8", "maxzoom=17", "center=139.8 35.7", "type=google", "format=png", "defaultzoom=10"},
                             File.ReadAllLines(Folder & "/t.mapurl").Take(7))
                ' The first collected text is not checked. The last two are the messages shown
                ' when the download ends.
                Assert.Equal({"ダウンロードが終了しました", "タイルを保存したフォルダと、mapurlファイルをAndroid端末の「maps」フォルダにコピーしてください。"}, Texts.Skip(1))
                Assert.False(Main.ProBer_01.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub InputChecks_ShowTheirMessageAndFetchNothing()
        Run(Sub()
                Dim m = Ready("1,2" & vbCrLf)
                ' Each case pairs a name and a level choice with the message it must produce. The
                ' ｔ here is full-width.
                For Each c In {({"", "5"}, "保存する名前が入力されていません。"), ({"ｔ", "5"}, "名前に全角文字は使用できません"), ({"t", ""}, "ダウンロードするズームレベルが選択されていません。")}
                    m.txt_名前.Text = c.Item1(0)
                    m.ck_05.Checked = c.Item1(1) <> ""
                    ' Texts is cleared so that Last refers to this case's message only.
                    Texts.Clear()
                    m.Butt_ダウンロード開始.PerformClick()
                    Assert.Equal(c.Item2, Texts.Last())
                    Assert.Empty(Tiles())
                Next
            End Sub)
    End Sub

    <Fact>
    Sub Download_SkipsATileTheServerDoesNotHave()
        Run(Sub()
                ' x = 40 is not below 2^5 = 32, so the server answers 404. The download still
                ' finishes and saves only 5/1/2.
                Ready("40,0" & vbCrLf & "1,2" & vbCrLf, 5).Butt_ダウンロード開始.PerformClick()
                Assert.Equal({"5/1/2.png"}, Tiles())
                Assert.Equal("ダウンロードが終了しました", Texts(1))
            End Sub)
    End Sub

    <Fact>
    Sub JpegConversion_SavesJpegAndSaysSoInTheMapurl()
        Run(Sub()
                Dim m = Ready("1,2" & vbCrLf, 5, 6)
                m.ck_Jpeg変換.Checked = True
                ' Ticking the conversion box shows one message box straight away, before any
                ' download starts.
                Assert.StartsWith("ダウンロードするファイルをJpegに変換します。", Texts.Single())
                m.Butt_ダウンロード開始.PerformClick()
                Assert.Equal({"5/1/2.jpg", "6/2/4.jpg", "6/2/5.jpg", "6/3/4.jpg", "6/3/5.jpg"}, Tiles())
                ' FF D8 is the JPEG start-of-image marker, which proves the file holds JPEG data
                ' and not just a .jpg name.
                Assert.Equal({&HFF, &HD8}, File.ReadAllBytes(Folder & "/t/6/3/5.jpg").Take(2).Select(Function(b) CInt(b)))
                Dim mapurl = File.ReadAllLines(Folder & "/t.mapurl")
                Assert.Equal({"url=t/ZZZ/XXX/YYY.jpg", "format=jpg"}, {mapurl(0), mapurl(5)})
                ' Tiles that come as Jpeg are named so too, without the conversion.
                m.ck_Jpeg変換.Checked = False
                m.txt_地理院地図アドレス.Text = Server & "/{z}/{x}/{y}.jpg"
                m.Butt_ダウンロード開始.PerformClick()
                mapurl = File.ReadAllLines(Folder & "/t.mapurl")
                Assert.Equal({"url=t/ZZZ/XXX/YYY.jpg", "format=jpg"}, {mapurl(0), mapurl(5)})
            End Sub)
    End Sub

    <Fact>
    Sub NoOverwrite_KeepsATileAlreadyOnDisk()
        Run(Sub()
                Dim m = Ready("1,2" & vbCrLf & "3,4" & vbCrLf, 5)
                Directory.CreateDirectory(Folder & "/t/5/1")
                File.WriteAllText(Folder & "/t/5/1/2.png", "old")
                m.ck_上書きしない.Checked = True
                m.Butt_ダウンロード開始.PerformClick()
                Assert.Equal("old", File.ReadAllText(Folder & "/t/5/1/2.png"))
                ' The two files are the untouched old one and the new 5/3/4.
                Assert.Equal(2, Tiles().Length)
            End Sub)
    End Sub

    <Fact>
    Sub Resume_AfterAStopInAColumn_FetchesEveryMissingTile()
        Run(Sub()
                Dim m = Ready("1,2" & vbCrLf & "3,4" & vbCrLf, 5, 6, 7)
                ' A folder where tile 6/7/9 (second row, second column, second tile) goes stops the run there.
                Directory.CreateDirectory(Folder & "/t/6/7/9.png")
                m.Butt_ダウンロード開始.PerformClick()
                Assert.StartsWith("エラー発生（sub_タイルダウンロード）", Texts.Last())
                Assert.True(m.Butt_ダウンロード再開.Visible)
                ' Nine tiles come before the stop: two at level 5, four from the first row at
                ' level 6, and 6/6/8, 6/6/9 and 6/7/8 from the second row.
                Assert.Equal(9, Tiles().Length)
                Directory.Delete(Folder & "/t/6/7/9.png")
                m.Butt_ダウンロード再開.PerformClick()
                Assert.Equal("タイルを保存したフォルダと、mapurlファイルをAndroid端末の「maps」フォルダにコピーしてください。", Texts.Last())
                ' A complete run gives two tiles per row at level 5 (one each), eight at level 6
                ' (four each) and thirty-two at level 7 (sixteen each).
                Assert.Equal(2 + 8 + 32, Tiles().Length)
                Assert.False(m.Butt_ダウンロード再開.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub FixedHttpSource_ThroughTheProxy()
        Run(Sub()
                Dim m = Ready("1,2" & vbCrLf, 5)
                ' This fixed http source is reached through the proxy that UI installs.
                m.rd_地理院淡色.Checked = True
                m.Butt_ダウンロード開始.PerformClick()
                Assert.Equal({"5/1/2.png"}, Tiles())
                ' t.mapurl is read as Shift_JIS here so that the Japanese description matches.
                Assert.Contains("description=地理院地図 - 国土地理院", File.ReadAllLines(Folder & "/t.mapurl", Text.Encoding.GetEncoding("Shift_JIS")))
            End Sub)
    End Sub

    <Fact>
    Sub PageCheck_StatusOfATileAndOfAMissingOne()
        Assert.Equal(Net.HttpStatusCode.OK, PageCheck.GetStatusCode(Server & "/1/1/0.png"))
        ' At zoom 1, x = 2 is outside 0..1, so the server answers 404 and GetURLCheck reports
        ' False.
        Assert.Equal(Net.HttpStatusCode.NotFound, PageCheck.GetStatusCode(Server & "/1/2/0.png"))
        Assert.False(PageCheck.GetURLCheck(Server & "/1/2/0.png"))
    End Sub
End Class
