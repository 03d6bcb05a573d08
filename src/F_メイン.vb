' Downloads map tiles for a list of base-zoom tile coordinates at each selected target zoom level,
' saves them under folder\name\zoom\x\y, and then writes a .mapurl file that describes the saved
' set. The start button checks the inputs, packs the checked zoom levels into zoomLevelArriay and
' calls sub_タイルダウンロード from the beginning. That routine writes its current zoom index, grid row, X
' offset and Y offset into four text boxes as it goes. After an error it swaps in the resume
' button, which passes those four values back in to carry on. Settings and the coordinate grid are
' loaded from the setting folder when the form is shown, and they are saved back on closing if the
' user agrees.
Imports System.IO
Imports System.IO.Directory
Imports System.ComponentModel
Imports System.Net
Imports Microsoft.VisualBasic.FileIO

Public Class F_メイン

    ''' <summary>
    ''' Selected target zoom levels in ascending order, packed from index 0. Only the first
    ''' myArriayCount entries count. The download loop and the resume position both refer to indexes
    ''' into this array, not to zoom values.
    ''' </summary>
    Private zoomLevelArriay(13) As Integer
    ''' <summary>
    ''' Number of filled entries in zoomLevelArriay, also used as the outer progress maximum. Only
    ''' the start button sets it, so resume refuses to run while it is still zero.
    ''' </summary>
    Private myArriayCount As Integer = 0
    ''' <summary>
    ''' Set to the zoom value of each level as its rows finish, so after the loop it holds the last
    ''' level processed.
    ''' </summary>
    Private myMaxZoomLavel As Integer = 0
    ''' <summary>
    ''' Grid X and Y of the last row whose tiles all finished. The error message reports them so the
    ''' user can see how far the download got.
    ''' </summary>
    Private myダウンロード済みX As Integer = 0
    Private myダウンロード済みY As Integer = 0

    ''' <summary>
    ''' Reporting handlers for an asynchronous WebClient transfer: one writes the percentage and
    ''' byte counts to the console, the other writes cancel, error or success.
    ''' </summary>
    Private downloadClient As WebClient = Nothing
    Private Sub downloadClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        Console.WriteLine("{0}% ({1}byte 中 {2}byte) ダウンロードが終了しました。", _
        e.ProgressPercentage, e.TotalBytesToReceive, e.BytesReceived)
    End Sub

    Private Sub downloadClient_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If e.Cancelled Then
            Console.WriteLine("キャンセルされました。")
        ElseIf e.Error IsNot Nothing Then
            Console.WriteLine("エラー:{0}", e.Error.Message)
        Else
            Console.WriteLine("ダウンロードが完了しました。")
        End If
    End Sub


    Private Sub Butt_閉じる_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_閉じる.Click
        Me.Close()
    End Sub

    Private Sub Butt_ダウンロード開始_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_ダウンロード開始.Click
        Try
            Dim myResult As DialogResult = DialogResult.None

            ' Answering No leaves everything unchanged. The checks below each stop at the first
            ' missing input.
            myResult = MessageBox.Show("地図タイルのダウンロードを開始します。ズームレベルによっては時間がかかります。いいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            If myResult = DialogResult.No Then
                Exit Sub
            End If

            'ダウンロードする座標のズームレベルが入力されているかのチェック
            If cmb_MinZoom.Text = "" Then
                MessageBox.Show("ダウンロードする座標のズームレベルが入力されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '座標が入力されているかのチェック
            If DG_XY.Rows.Count = 1 Then
                ' Reached when the grid holds only its blank new-entry row, which DataGridView
                ' keeps as the last row, so no coordinate has been typed or loaded.
                MessageBox.Show("座標が入力されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '保存する名前が入力されているかのチェック
            If txt_名前.Text = "" Then
                MessageBox.Show("保存する名前が入力されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'マルチバイトが入力されているかのチェック
            If IsZenkaku(txt_名前.Text) = True Then
                ' Uses the Shift_JIS byte-count test in IsZenkaku, so the name can be used in
                ' folder and file names and in the mapurl url line.
                MessageBox.Show("名前に全角文字は使用できません", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '保存するフォルダが指定されているかのチェック
            If txt_保存フォルダ.Text = "" Then
                MessageBox.Show("保存するフォルダが選択されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '地図の中心の緯度が入力されているかのチェック
            If txt_緯度.Text = "" Then
                MessageBox.Show("地図の中心の緯度が入力されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '地図の中心の経度が入力されているかのチェック
            If txt_経度.Text = "" Then
                MessageBox.Show("地図の中心の経度が入力されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'ダウンロードしたいズームレベルを配列に格納する
            myArriayCount = 0
            ' Clears old selections before repacking, so levels left from an earlier start do not
            ' linger past the new count.
            For i As Integer = 0 To 12
                zoomLevelArriay(i) = 0
            Next i

            ' Each checked box writes its level into the next free slot. For example, checking 10,
            ' 12 and 15 gives {10, 12, 15} with a count of 3, and the download then runs z = 0 to
            ' 2.
            If ck_05.Checked Then
                zoomLevelArriay(myArriayCount) = 5
                myArriayCount += 1
            End If

            If ck_06.Checked Then
                zoomLevelArriay(myArriayCount) = 6
                myArriayCount += 1
            End If

            If ck_07.Checked Then
                zoomLevelArriay(myArriayCount) = 7
                myArriayCount += 1
            End If

            If ck_08.Checked Then
                zoomLevelArriay(myArriayCount) = 8
                myArriayCount += 1
            End If

            If ck_09.Checked Then
                zoomLevelArriay(myArriayCount) = 9
                myArriayCount += 1
            End If

            If ck_10.Checked Then
                zoomLevelArriay(myArriayCount) = 10
                myArriayCount += 1
            End If
            If ck_11.Checked Then
                zoomLevelArriay(myArriayCount) = 11
                myArriayCount += 1
            End If
            If ck_12.Checked Then
                zoomLevelArriay(myArriayCount) = 12
                myArriayCount += 1
            End If

            If ck_13.Checked Then
                zoomLevelArriay(myArriayCount) = 13
                myArriayCount += 1
            End If
            If ck_14.Checked Then
                zoomLevelArriay(myArriayCount) = 14
                myArriayCount += 1
            End If

            If ck_15.Checked Then
                zoomLevelArriay(myArriayCount) = 15
                myArriayCount += 1
            End If

            If ck_16.Checked Then
                zoomLevelArriay(myArriayCount) = 16
                myArriayCount += 1
            End If

            If ck_17.Checked Then
                zoomLevelArriay(myArriayCount) = 17
                myArriayCount += 1
            End If

            'ダウンロードするズームレベルが選択されているかのチェック
            If myArriayCount = 0 Then
                MessageBox.Show("ダウンロードするズームレベルが選択されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The outer bar advances once per zoom level. The inner bar is sized per level inside
            ' the download routine.
            ProBer_01.Maximum = myArriayCount
            ProBer_01.Value = 0
            la_更新状況.Text = ""
            ProBer_01.Visible = True

            ProBer_02.Visible = True
            ProBer_02.Value = 0
            la_更新状況.Visible = True
            ' The download runs synchronously on the UI thread, so the buttons are disabled and
            ' the form is repainted by hand. The Finally block below re-enables them whether the
            ' download finishes or throws.
            Butt_ダウンロード開始.Enabled = False
            Butt_閉じる.Enabled = False
            Me.Refresh()

            'ダウンロード実行
            sub_タイルダウンロード(0, 0, 0, 0)

        Catch ex As Exception
            MessageBox.Show("エラー発生（Butt_ダウンロード開始_Click）" & vbCr & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs even after an early Exit Sub from a failed check, which is harmless because the
            ' buttons are still enabled at that point.
            Butt_ダウンロード開始.Enabled = True
            Butt_閉じる.Enabled = True
        End Try

    End Sub

    Private Sub Butt_ダウンロード再開_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_ダウンロード再開.Click
        Try
            Dim myResult As DialogResult = DialogResult.None

            ' Resume repeats the start checks but does not re-read the zoom checkboxes. It reuses
            ' the array packed by the last start.
            myResult = MessageBox.Show("地図タイルのダウンロードを再開します。いいですか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            If myResult = DialogResult.No Then
                Exit Sub
            End If

            'ダウンロードする座標のズームレベルが入力されているかのチェック
            If cmb_MinZoom.Text = "" Then
                MessageBox.Show("ダウンロードする座標のズームレベルが入力されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '座標が入力されているかのチェック
            If DG_XY.Rows.Count = 1 Then
                MessageBox.Show("座標が入力されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '保存する名前が入力されているかのチェック
            If txt_名前.Text = "" Then
                MessageBox.Show("保存する名前が入力されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'マルチバイトが入力されているかのチェック
            If IsZenkaku(txt_名前.Text) = True Then
                MessageBox.Show("名前に全角文字は使用できません", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '保存するフォルダが指定されているかのチェック
            If txt_保存フォルダ.Text = "" Then
                MessageBox.Show("保存するフォルダが選択されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '地図の中心の緯度が入力されているかのチェック
            If txt_緯度.Text = "" Then
                MessageBox.Show("地図の中心の緯度が入力されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            '地図の中心の経度が入力されているかのチェック
            If txt_経度.Text = "" Then
                MessageBox.Show("地図の中心の経度が入力されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'ダウンロードするズームレベルが選択されているかのチェック
            If myArriayCount = 0 Then
                ' Fires if start has not run in this session, because only start fills the zoom
                ' array.
                MessageBox.Show("ダウンロードするズームレベルが選択されていません。", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The download is then called with the four position boxes. CInt throws on a blank
            ' box, and the message below reports that.
            Butt_ダウンロード開始.Enabled = False
            Butt_閉じる.Enabled = False
            Me.Refresh()

            'ダウンロード実行
            sub_タイルダウンロード(CInt(txt_最小ZoomLevel.Text), CInt(txt_最小行番号.Text), CInt(txt_最小X.Text), CInt(txt_最小Y.Text))

        Catch ex As Exception
            MessageBox.Show("エラー発生（Butt_ダウンロード再開_Click）" & vbCr & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Butt_ダウンロード開始.Enabled = True
            Butt_閉じる.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Walks zoom index, grid row, X offset and Y offset in nested loops. The four parameters are
    ''' where to begin, and each one applies only to the first pass of its loop. Before each step
    ''' the current position is written to a text box, so after a failure resume restarts at the
    ''' tile that failed. When every level is done it writes the mapurl file and resets the form.
    ''' Any exception is caught here and switches the form to resume mode.
    ''' </summary>
    Sub sub_タイルダウンロード(ByVal minZoomLevel As Integer, ByVal min行番号 As Integer, ByVal minX As Integer, ByVal minY As Integer)
        Try
            Dim i As Integer
            Dim z As Integer
            Dim myX As Integer = 0
            Dim myY As Integer = 0
            Dim x As Integer
            Dim y As Integer
            Dim strExt As String = ""
            Dim mySw As StreamWriter
            Dim myLoopCount As Integer
            Dim myMaxArriay As Integer
            Dim myZoomLevel As Double

            ' z is an index into zoomLevelArriay. On resume it starts at the saved index.
            For z = minZoomLevel To myArriayCount - 1
                ' Guarded because on resume the outer bar keeps its earlier value and could
                ' otherwise pass its maximum.
                If ProBer_01.Value < ProBer_01.Maximum Then
                    ProBer_01.Value += 1
                End If
                ProBer_02.Value = 0
                ' Saves the current zoom index for a later resume.
                txt_最小ZoomLevel.Text = CStr(z)

                'タイルをダウンロードするフォルダを作成する
                Dim myDownloadPath As String = txt_保存フォルダ.Text & "\" & txt_名前.Text & "\" & zoomLevelArriay(z) & "\"
                System.IO.Directory.CreateDirectory(myDownloadPath)

                'ダウンロード範囲によって繰り返される回数を求める
                myLoopCount = CInt(zoomLevelArriay(z) - CDbl(cmb_MinZoom.Text))

                ' Each zoom step doubles the tile count per axis, so the scale is 2 raised to
                ' (target − base). With base 12: target 14 gives 4, so one base tile becomes 4×4 =
                ' 16 tiles; target 11 gives 0.5, so each base tile maps into a half-size parent
                ' tile.
                myZoomLevel = 2 ^ myLoopCount
                ' Expected tile count for this level is scale² × coordinate rows. With a scale of
                ' 0.5 and one row this rounds to 0, hence the floor of 1.
                ProBer_02.Maximum = CInt(myZoomLevel * myZoomLevel * (DG_XY.Rows.Count - 1))
                If ProBer_02.Maximum < 1 Then
                    ProBer_02.Maximum = 1
                End If

                '行
                For i = min行番号 To DG_XY.Rows.Count - 2
                    ' Rows.Count − 2 is the last real row, skipping the new-entry row. The row
                    ' index is saved for resume.
                    txt_最小行番号.Text = CStr(i)

                    Me.Refresh()
                    'x
                    myMaxArriay = CInt(myZoomLevel - 1)
                    If myZoomLevel < 1 Then
                        myMaxArriay = 0
                    End If

                    For x = minX To myMaxArriay
                        txt_最小X.Text = CStr(x)
                        ' Target X = floor(baseX × scale + offset). For example, base X 3638 at
                        ' scale 4 gives 14552 to 14555. At scale 0.5, base X values 3638 and 3639
                        ' both give 1819.
                        myX = CInt(Math.Floor(CInt(DG_XY.Item("col_X", i).Value) * myZoomLevel + x))

                        'X分のディレクトリの作成
                        System.IO.Directory.CreateDirectory(myDownloadPath & myX & "\")

                        'Y
                        For y = minY To myMaxArriay
                            ' Advances the inner bar once per tile visited, including tiles that
                            ' are skipped.
                            If ProBer_02.Value < ProBer_02.Maximum Then
                                ProBer_02.Value += 1
                                Me.Refresh()
                            End If
                            txt_最小Y.Text = CStr(y)
                            myY = CInt(Math.Floor(CInt(DG_XY.Item("col_Y", i).Value) * myZoomLevel + y))

                            'ファイルパスの生成
                            Dim myPath As String = ""

                            ' Chooses the URL template from the source radio buttons. The custom
                            ' option uses the typed address, which must contain the same {z}, {x}
                            ' and {y} placeholders to vary per tile.
                            If rd_OSM_mapnik.Checked = True Then
                                myPath = "https://a.tile.openstreetmap.org/{z}/{x}/{y}.png"
                            ElseIf rd_OSM_Cycle.Checked = True Then
                                myPath = "http://a.tile.opencyclemap.org/cycle/{z}/{x}/{y}.png"
                            ElseIf rd_地理院地図.Checked = True Then
                                myPath = "http://cyberjapandata.gsi.go.jp/xyz/std/{z}/{x}/{y}.png"
                            ElseIf rd_地理院淡色.Checked = True Then
                                myPath = "http://cyberjapandata.gsi.go.jp/xyz/pale/{z}/{x}/{y}.png"
                            ElseIf rd_その他地理院地図.Checked = True Then
                                myPath = txt_地理院地図アドレス.Text
                            End If
                            myPath = myPath.Replace("{z}", CStr(zoomLevelArriay(z)))
                            myPath = myPath.Replace("{x}", CStr(myX))
                            myPath = myPath.Replace("{y}", CStr(myY))
                            ' Uses the last four characters of the URL as the file extension, e.g.
                            ' ".png". The mapurl format choice later relies on its final value.
                            strExt = myPath.Substring(Len(myPath) - 4)

                            la_更新状況.Text = zoomLevelArriay(z) & "\" & myX & "\" & myY & strExt

                            'ファイルパスの生成
                            Dim myLocalPath As String
                            ' Local file: zoom folder, then X folder, then Y plus the extension,
                            ' e.g. ...\14\14552\6451.png.
                            myLocalPath = myDownloadPath & myX & "\" & myY & strExt

                            'ダウンロードをするかのチェック
                            Dim myDownloadFlg As Boolean = True

                            '保存後のファイル名
                            Dim myFilePath As String = myLocalPath
                            ' With conversion on, only the .jpg is kept, so the existence check
                            ' has to look for the .jpg name.
                            If ck_Jpeg変換.Checked Then
                                myFilePath = myFilePath.Replace(strExt, ".jpg")
                            End If

                            ' Missing file: download it. Existing file with "do not overwrite"
                            ' checked: skip it. Otherwise, skip when the target level is below the
                            ' base level, because several base coordinates share one parent tile
                            ' (3638 and 3639 both map to 1819 above) and would fetch it again. All
                            ' other existing files are overwritten.
                            If System.IO.File.Exists(myFilePath) Then
                                If ck_上書きしない.Checked = True Then
                                    'チェックが入っている場合は上書きしない
                                    myDownloadFlg = False
                                Else
                                    'チェックが入っていない場合
                                    If zoomLevelArriay(z) < CDbl(cmb_MinZoom.Text) Then
                                        '座標のズームレベルより小さい場合は上書きしない
                                        myDownloadFlg = False
                                    Else
                                        'それ以外の場合は上書きする
                                        myDownloadFlg = True
                                    End If
                                End If
                            Else
                                myDownloadFlg = True
                            End If


                            'ダウンロード実施
                            If myDownloadFlg = True Then
                                ' Downloads only when PageCheck.GetURLCheck returns True.
                                ' Otherwise the tile is passed over without an error.
                                If PageCheck.GetURLCheck(myPath) = True Then

                                    ' No credentials, no progress UI, a 30-second timeout and
                                    ' overwrite enabled. A failed transfer throws, which ends the
                                    ' run in the Catch below with the position boxes still
                                    ' pointing at this tile.
                                    My.Computer.Network.DownloadFile(myPath, myLocalPath, "", "", False, 30000, True, FileIO.UICancelOption.DoNothing)

                                    ' Converts only when the downloaded file is not already a
                                    ' JPEG, then deletes the downloaded original so just the .jpg
                                    ' remains.
                                    If ck_Jpeg変換.Checked = True Then
                                        If strExt <> ".jpg" Then
                                            'JPGに変換
                                            sub_PNGをJpegに変換(myLocalPath)
                                            'pngファイルを削除
                                            System.IO.File.Delete(myLocalPath)
                                        End If
                                    End If
                                End If
                            End If

                        Next y
                        ' The resume Y offset applies only to the first X column, and later
                        ' columns start from 0.
                        minY = 0
                    Next x
                    ' Likewise, the resume X offset applies only to the first row.
                    minX = 0

                    ' Recorded only after every tile of the row has been visited.
                    myダウンロード済みX = CInt(DG_XY.Item("col_X", i).Value)
                    myダウンロード済みY = CInt(DG_XY.Item("col_Y", i).Value)

                Next i
                ' The resume row applies only to the first zoom level, and later levels start from
                ' row 0.
                min行番号 = 0

                myMaxZoomLavel = zoomLevelArriay(z)

            Next z

            'mapurlファイルを作成する
            mySw = New StreamWriter(txt_保存フォルダ.Text & "\" & txt_名前.Text & ".mapurl", False, System.Text.Encoding.GetEncoding("shift_jis")) ' Shift JISで書き込む
            ' The mapurl file sits beside the name folder and is written in Shift JIS. Its url
            ' line uses ZZZ/XXX/YYY as placeholders relative to that file. JPEG is declared when
            ' conversion is on or the last tile URL ended in .jpg; otherwise, including when no
            ' tile was visited, PNG is declared.
            If ck_Jpeg変換.Checked Or strExt = ".jpg" Then
                mySw.WriteLine("url=" & txt_名前.Text & "/ZZZ/XXX/YYY.jpg")
            Else
                mySw.WriteLine("url=" & txt_名前.Text & "/ZZZ/XXX/YYY.png")
            End If

            ' Zoom range and default zoom come straight from the combo boxes. The center line is
            ' written as longitude then latitude.
            mySw.WriteLine("minzoom=" & cmb_最小ズームレベル.Text)
            mySw.WriteLine("maxzoom=" & cmb_最大ズームレベル.Text)
            mySw.WriteLine("center=" & txt_経度.Text & " " & txt_緯度.Text)
            mySw.WriteLine("type=google")
            If ck_Jpeg変換.Checked Or strExt = ".jpg" Then
                mySw.WriteLine("format=jpg")
            Else
                mySw.WriteLine("format=png")
            End If
            mySw.WriteLine("defaultzoom=" & cmb_デフォズームレベル.Text)
            ' Sets the mbtiles and description lines from the tile source. All three 地理院 options
            ' write the same pair.
            If rd_OSM_mapnik.Checked = True Then
                mySw.WriteLine("mbtiles=defaulttiles/_mapnik.mbtiles")
                mySw.WriteLine("description=Mapnik - Openstreetmap Slippy Map Tileserver")
            ElseIf rd_OSM_Cycle.Checked = True Then
                mySw.WriteLine("mbtiles=defaulttiles/_opencycle.mbtiles")
                mySw.WriteLine("description=OpenCycleMap - Cycle Routes")
            ElseIf rd_地理院地図.Checked = True Then
                mySw.WriteLine("mbtiles=defaulttiles/_chiriin.mbtiles")
                mySw.WriteLine("description=地理院地図 - 国土地理院")
            ElseIf rd_地理院淡色.Checked = True Then
                mySw.WriteLine("mbtiles=defaulttiles/_chiriin.mbtiles")
                mySw.WriteLine("description=地理院地図 - 国土地理院")
            ElseIf rd_その他地理院地図.Checked = True Then
                mySw.WriteLine("mbtiles=defaulttiles/_chiriin.mbtiles")
                mySw.WriteLine("description=地理院地図 - 国土地理院")
            End If
            mySw.Close()

            '終了メッセージを出す
            MessageBox.Show("ダウンロードが終了しました", "終了", MessageBoxButtons.OK, MessageBoxIcon.Information)

            MessageBox.Show("タイルを保存したフォルダと、mapurlファイルをAndroid端末の「maps」フォルダにコピーしてください。", "終了", MessageBoxButtons.OK, MessageBoxIcon.Information)

            '設定画面に戻す
            txt_最小ZoomLevel.Text = ""
            ' Clearing the position boxes and showing the start button again ends the resume
            ' state.
            txt_最小行番号.Text = ""
            txt_最小X.Text = ""
            txt_最小Y.Text = ""
            ProBer_01.Value = 0
            ProBer_02.Value = 0
            Butt_ダウンロード開始.Visible = True
            Butt_ダウンロード再開.Visible = False
            ProBer_01.Visible = False
            ProBer_02.Visible = False
            la_更新状況.Visible = False
        Catch ex As Exception
            ' Leaves the position boxes at the failing tile and shows the resume button, so the
            ' next run continues from there. The caller's Finally re-enables the buttons.
            MessageBox.Show("エラー発生（sub_タイルダウンロード）" & vbCr & ex.Message & vbCr & "ダウンロード済み：X=" & myダウンロード済みX & " , Y=" & myダウンロード済みY, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Butt_ダウンロード開始.Visible = False
            Butt_ダウンロード再開.Visible = True
        End Try
    End Sub

    Private Sub Butt_参照_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_参照.Click
        ' Starts browsing at My Computer. Cancelling keeps the current save folder.
        fbd_フォルダ選択.Description = "フォルダを指定してください。"

        'ルートフォルダを指定する
        fbd_フォルダ選択.RootFolder = Environment.SpecialFolder.MyComputer

        'ダイアログを表示する
        If fbd_フォルダ選択.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            'OKボタンがクリックされたとき、選択されたフォルダ名を表示する
            txt_保存フォルダ.Text = fbd_フォルダ選択.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Reads one grid row per CSV line, taking field 0 as X and field 1 as Y in code page 932.
    ''' Quoted fields and whitespace trimming are handled by TextFieldParser. A line with fewer than
    ''' two fields throws, so the rows read before it stay and the error is shown. A missing file
    ''' also ends up in that error message.
    ''' </summary>
    Sub sub_CSV読み込み(ByVal strFileName As String)
        Dim tfp As TextFieldParser = Nothing
        Try
            tfp = New TextFieldParser(strFileName, System.Text.Encoding.GetEncoding(932))
            tfp.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
            tfp.Delimiters = New String() {","}
            tfp.HasFieldsEnclosedInQuotes = True
            tfp.TrimWhiteSpace = True

            Dim myRow As Integer = 0

            Dim myColumn As String()
            ' Loading replaces the whole grid rather than appending.
            DG_XY.Rows.Clear()
            While Not tfp.EndOfData
                'フィールドを読み込む
                myColumn = tfp.ReadFields()

                DG_XY.Rows.Add()
                ' After each Add the blank new-entry row stays last, so the added row is at Count
                ' − 2. For example, the first Add makes Count 2 and the row index 0.
                myRow = DG_XY.Rows.Count - 2

                DG_XY.Item("col_X", myRow).Value = myColumn(0)
                DG_XY.Item("col_Y", myRow).Value = myColumn(1)
            End While
            'ファイルを閉じる
            tfp.Close()
        Catch ex As Exception
            ' Closes the parser here too so that a failed read does not leave the file open.
            If tfp IsNot Nothing Then tfp.Close()
            MessageBox.Show("エラー発生（sub_CSV読み込み）" & vbCr & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every column of each real row, with commas between columns and CRLF after each row,
    ''' in Shift_JIS. Values are written unquoted. The last grid row is skipped as the new-entry
    ''' row.
    ''' </summary>
    Sub sub_csv書き込み(ByVal mySaveFileName As String)
        Try
            Dim myEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
            Dim mySw As New StreamWriter(mySaveFileName, False, myEnc)
            Dim cnt As Integer = DG_XY.Columns.Count

            Dim x As Integer
            Dim y As Integer
            Dim val As String
            Dim col As Integer = cnt - 1

            '行を回す
            For y = 0 To DG_XY.Rows.Count - 2
                'カラムを回す
                For x = 0 To cnt - 1
                    'データグリッドのデータを読み込む
                    val = CStr(DG_XY.Item(x, y).Value)

                    'データグリッドの中身を書き込む
                    mySw.Write(val)
                    ' col is the last column index, so every field except the last is followed by
                    ' a comma.
                    If col > x Then
                        mySw.Write(","c)
                    End If

                Next
                mySw.Write(vbCrLf)
            Next
            mySw.Close()
        Catch ex As Exception
            MessageBox.Show("エラー発生（ssub_csv書き込み）" & vbCr & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Butt_CSV読み込み_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_CSV読み込み.Click
        'はじめに表示されるフォルダを指定する
        OpenFile_CSV.InitialDirectory = ""
        '[ファイルの種類]に表示される選択肢を指定する
        OpenFile_CSV.Filter = "CSVファイル(*.CSV)|*.CSV|すべてのファイル(*.*)|*.*"
        ' Selecting a file replaces the grid through sub_CSV読み込み. Cancelling only shows a notice.
        OpenFile_CSV.FilterIndex = 1
        'タイトルを設定する
        OpenFile_CSV.Title = "読み込むCSVファイルを選択してください"
        Dim myResult As DialogResult = OpenFile_CSV.ShowDialog()
        If myResult = DialogResult.OK Then
            sub_CSV読み込み(OpenFile_CSV.FileName)
        ElseIf myResult = DialogResult.Cancel Then
            MessageBox.Show("キャンセルされました。", "キャンセル", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
    End Sub

    Private Sub Butt_CSV書き込み_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_CSV書き込み.Click
        'はじめに表示されるファイル名を指定する
        SaveFile_CSV.FileName = "XY.csv"
        'はじめに表示されるフォルダを指定する
        SaveFile_CSV.InitialDirectory = ""
        '[ファイルの種類]に表示される選択肢を指定する
        SaveFile_CSV.Filter = "CSVファイル(*.CSV)|*.CSV|すべてのファイル(*.*)|*.*"
        ' Suggests XY.csv, the same name the form loads from the setting folder at start-up.
        SaveFile_CSV.FilterIndex = 1
        'タイトルを設定する
        SaveFile_CSV.Title = "保存先のファイルを選択してください"
        Dim myResult As DialogResult = SaveFile_CSV.ShowDialog()
        If myResult = DialogResult.OK Then
            sub_csv書き込み(SaveFile_CSV.FileName)
        ElseIf myResult = DialogResult.Cancel Then
            MessageBox.Show("キャンセルされました。", "キャンセル", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole application once this form has closed.
    ''' </summary>
    Private Sub F_メイン_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        End
    End Sub

    Private Sub F_メイン_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' On Yes, eight settings are saved under /設定/基本設定 through sub_設定xml書き換え, and the grid
            ' goes to setting\XY.csv, which the Shown handler reads back next time. On No nothing
            ' is saved. In both cases the form closes.
            If MessageBox.Show("現在の設定を保存しますか？", "保存確認", _
                 MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                     Windows.Forms.DialogResult.Yes Then
                sub_設定xml書き換え("/設定/基本設定", "ダウンロードzoom", cmb_MinZoom.Text)
                sub_設定xml書き換え("/設定/基本設定", "minzoom", cmb_最小ズームレベル.Text)
                sub_設定xml書き換え("/設定/基本設定", "maxzoom", cmb_最大ズームレベル.Text)
                sub_設定xml書き換え("/設定/基本設定", "defaultzoom", cmb_デフォズームレベル.Text)
                sub_設定xml書き換え("/設定/基本設定", "保存名", txt_名前.Text)
                sub_設定xml書き換え("/設定/基本設定", "保存フォルダ", txt_保存フォルダ.Text)
                sub_設定xml書き換え("/設定/基本設定", "緯度", txt_緯度.Text)
                sub_設定xml書き換え("/設定/基本設定", "経度", txt_経度.Text)

                sub_csv書き込み(Application.StartupPath & "\setting\XY.csv")
            End If
        Catch ex As Exception
            MessageBox.Show("エラー発生（F_メイン_FormClosing）" & vbCr & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub F_メイン_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' Only the Else branch acts: it creates the setting folder and a default config the
            ' first time. The values are then read from the config into the controls.
            If System.IO.File.Exists(Application.StartupPath & "\setting\Setting.config") Then
            Else
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\setting")
                sub_xml設定ファイル作成(Application.StartupPath)
            End If

            Dim XML_Path As String = Application.StartupPath & "\setting\Setting.config"
            cmb_MinZoom.Text = sub_XML設定参照(XML_Path, "ダウンロードzoom")
            cmb_最小ズームレベル.Text = sub_XML設定参照(XML_Path, "minzoom")
            cmb_最大ズームレベル.Text = sub_XML設定参照(XML_Path, "maxzoom")
            cmb_デフォズームレベル.Text = sub_XML設定参照(XML_Path, "defaultzoom")
            txt_緯度.Text = sub_XML設定参照(XML_Path, "緯度")
            txt_経度.Text = sub_XML設定参照(XML_Path, "経度")
            txt_名前.Text = sub_XML設定参照(XML_Path, "保存名")
            txt_保存フォルダ.Text = sub_XML設定参照(XML_Path, "保存フォルダ")

            ' The grid is reloaded from setting\XY.csv. If that file is absent, sub_CSV読み込み shows
            ' its own error and the grid stays empty.
            sub_CSV読み込み(Application.StartupPath & "\setting\XY.csv")

        Catch ex As Exception
            MessageBox.Show("エラー発生（F_メイン_Load）" & vbCr & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub F_メイン_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the product version in the title bar.
        Me.Text = "GeopapaOfflineTile <Ver:" & Application.ProductVersion & ">"
    End Sub

    Private Sub Butt_設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the settings dialog modally.
        F_設定.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shift_JIS stores half-width characters in one byte and full-width characters in two, so a
    ''' byte count larger than the character count means a full-width character is present. "map" is
    ''' 3 characters and 3 bytes, giving False; "地図" is 2 characters and 4 bytes, giving True.
    ''' Half-width katakana is one byte and passes.
    ''' </summary>
    Private Function IsZenkaku(ByVal Value As String) As Boolean
        'SJISで格納した時の文字数を調べる
        Dim count As Integer = System.Text.Encoding.GetEncoding("Shift_JIS"). _
        GetByteCount(Value)
        'Stringの文字数と一致しないときは、全角が混じっている
        Return (Len(Value) <> count)
    End Function


    Private Sub txt_名前_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_名前.LostFocus
        'マルチバイトが入力されているかのチェック
        If IsZenkaku(txt_名前.Text) = True Then
            MessageBox.Show("名前に全角文字は使用できません", "入力チェック", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Returns focus to the name box so the user fixes it before moving on.
            txt_名前.Select()
        End If
    End Sub

    Private Sub txt_名前_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_名前.TextChanged

    End Sub

    ''' <summary>
    ''' Reading the bytes into a MemoryStream before building the Bitmap keeps the source file
    ''' unlocked, so the caller can delete it right after. The output name replaces the last four
    ''' characters with .jpg, e.g. ...\6451.png becomes ...\6451.jpg.
    ''' </summary>
    Sub sub_PNGをJpegに変換(ByVal myFilePath As String)
        Dim Img As New System.Drawing.Bitmap(New MemoryStream(File.ReadAllBytes(myFilePath)))
        Dim myFilePath2 As String = myFilePath.Substring(0, Len(myFilePath) - 4) & ".jpg"
        Dim myStream As Stream = File.Create(myFilePath2)
        Img.Save(myStream, System.Drawing.Imaging.ImageFormat.Jpeg)
        myStream.Close()
        Img.Dispose()
    End Sub

    Private Sub ck_Jpeg変換_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_Jpeg変換.CheckedChanged
        ' The notice appears only when the box is turned on.
        If ck_Jpeg変換.Checked Then
            MessageBox.Show("ダウンロードするファイルをJpegに変換します。" & vbCrLf _
                            & "ファイルサイズが1/3ほどになりますが、ダウンロード時間が長くなります。", "確認メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub rd_その他地理院地図_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd_その他地理院地図.CheckedChanged
        ' Copies the current custom address into the input dialog's text box and shows the dialog
        ' modally. Unchecking just hides the address box.
        If rd_その他地理院地図.Checked = True Then
            txt_地理院地図アドレス.Visible = True
            F_地理院地図アドレス入力.txt_アドレス.Text = txt_地理院地図アドレス.Text
            F_地理院地図アドレス入力.ShowDialog()
        Else
            txt_地理院地図アドレス.Visible = False
        End If
    End Sub

    Private Sub menu_設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_設定.Click
        ' Opens the same settings dialog modally.
        F_設定.ShowDialog()
    End Sub

    Private Sub rd_OSM_mapnik_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd_OSM_mapnik.CheckedChanged
    End Sub

    Private Sub rd_OSM_mapnik_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd_OSM_mapnik.MouseHover
        ' Hover preview: the sample image is placed just left of GroupBox3, level with the hovered
        ' radio button. MouseLeave hides it.
        pic_OSM_mapnik.Left = GroupBox3.Left - pic_OSM_mapnik.Width
        pic_OSM_mapnik.Top = GroupBox3.Top + rd_OSM_mapnik.Top
        pic_OSM_mapnik.Visible = True
    End Sub

    Private Sub rd_OSM_mapnik_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd_OSM_mapnik.MouseLeave
        ' Hides the preview shown on hover.
        pic_OSM_mapnik.Visible = False
    End Sub

    Private Sub rd_OSM_Cycle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd_OSM_Cycle.CheckedChanged
    End Sub

    Private Sub rd_OSM_Cycle_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd_OSM_Cycle.MouseHover
        ' The same hover preview placement for the cycle map sample.
        pic_OSM_Cycle.Left = GroupBox3.Left - pic_OSM_Cycle.Width
        pic_OSM_Cycle.Top = GroupBox3.Top + rd_OSM_Cycle.Top
        pic_OSM_Cycle.Visible = True
    End Sub

    Private Sub rd_OSM_Cycle_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd_OSM_Cycle.MouseLeave
        ' Hides the cycle map preview.
        pic_OSM_Cycle.Visible = False
    End Sub

    Private Sub rd_地理院地図_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd_地理院地図.CheckedChanged
    End Sub

    Private Sub rd_地理院地図_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd_地理院地図.MouseHover
        ' The same hover preview placement for the standard 地理院 sample.
        pic_地理院標準.Left = GroupBox3.Left - pic_地理院標準.Width
        pic_地理院標準.Top = GroupBox3.Top + rd_地理院地図.Top
        pic_地理院標準.Visible = True
    End Sub

    Private Sub rd_地理院地図_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd_地理院地図.MouseLeave
        ' Hides the standard 地理院 preview.
        pic_地理院標準.Visible = False
    End Sub

    Private Sub rd_地理院淡色_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd_地理院淡色.CheckedChanged
    End Sub

    Private Sub rd_地理院淡色_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd_地理院淡色.MouseHover
        ' The same hover preview placement for the pale 地理院 sample.
        pic_地理院淡色.Left = GroupBox3.Left - pic_地理院淡色.Width
        pic_地理院淡色.Top = GroupBox3.Top + rd_地理院淡色.Top
        pic_地理院淡色.Visible = True
    End Sub

    Private Sub rd_地理院淡色_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd_地理院淡色.MouseLeave
        ' Hides the pale 地理院 preview.
        pic_地理院淡色.Visible = False
    End Sub
End Class
