''' <summary>
''' These tests exercise the settings helpers directly. A grid is written to CSV and read back. The
''' XML config is rewritten, extended with an element and read back. Captions from a constants XML
''' are applied to nested controls by their Tag.
''' </summary>
Public Class SettingTests
    <Fact>
    Sub Csv_WrittenRowsReadBack()
        Run(Sub()
                Dim m = Start("")
                Dim csv = Path.GetTempFileName()
                m.DG_XY.Rows.Add("1", "2")
                m.DG_XY.Rows.Add("3", "4")
                m.sub_csv書き込み(csv)
                m.DG_XY.Rows.Clear()
                ' Reading the CSV back restores both rows. The count of 3 includes the grid's
                ' extra row.
                m.sub_CSV読み込み(csv)
                Assert.Equal(3, m.DG_XY.Rows.Count)
                Assert.Equal({"1", "2", "3", "4"}, {m.DG_XY.Item(0, 0).Value, m.DG_XY.Item(1, 0).Value, m.DG_XY.Item(0, 1).Value, m.DG_XY.Item(1, 1).Value})
            End Sub)
    End Sub

    <Fact>
    Sub Xml_RewriteAddsAMissingElementAndReadsDoubleQuotes()
        Directory.CreateDirectory(Setting)
        sub_xml設定ファイル作成(Application.StartupPath)
        sub_設定xml書き換え("/設定/基本設定", "保存名", "a'b""c")
        ' Rewriting an element that does not exist adds it, so reading it back finds v.
        sub_設定xml書き換え("/設定/基本設定", "新項目", "v")
        Assert.Equal("v", sub_設定xml読み込み("/設定/基本設定/新項目"))
        ' sub_XML設定参照 returns the value with each ' and each " doubled, so a'b"c comes back as
        ' a''b""c.
        Assert.Equal("a''b""""c", sub_XML設定参照(Setting & "Setting.config", "保存名"))
        ' A missing element reads as an empty string.
        Assert.Equal("", sub_XML設定参照(Setting & "Setting.config", "無い項目"))
    End Sub

    <Fact>
    Sub Xml_AllControlTagCaptionsNestedControlsAndLeavesUnmatched()
        Dim doc As New XmlDocument()
        doc.LoadXml("<constdata><見出し>地図</見出し></constdata>")
        Dim outer As New Panel(), inner As New GroupBox()
        Dim matched As New Label With {.Tag = "見出し"}, unmatched As New Label With {.Tag = "無い", .Text = "元"}
        inner.Controls.AddRange({matched, unmatched})
        outer.Controls.Add(inner)
        ' sub_AllControlTag descends through the Panel and the GroupBox and sets Text from the
        ' element named by each Tag. A label whose Tag matches no element keeps its own text.
        sub_AllControlTag(outer, doc, Nothing)
        Assert.Equal({"地図", "元"}, {matched.Text, unmatched.Text})
    End Sub
End Class
