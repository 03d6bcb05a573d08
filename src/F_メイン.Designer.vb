<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_メイン
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_メイン))
        Me.cmb_MinZoom = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DG_XY = New System.Windows.Forms.DataGridView
        Me.col_X = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.col_Y = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Butt_閉じる = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Butt_CSV読み込み = New System.Windows.Forms.Button
        Me.Butt_CSV書き込み = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_名前 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_保存フォルダ = New System.Windows.Forms.TextBox
        Me.Butt_ダウンロード開始 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txt_地理院地図アドレス = New System.Windows.Forms.TextBox
        Me.rd_その他地理院地図 = New System.Windows.Forms.RadioButton
        Me.rd_地理院淡色 = New System.Windows.Forms.RadioButton
        Me.rd_地理院地図 = New System.Windows.Forms.RadioButton
        Me.rd_OSM_Cycle = New System.Windows.Forms.RadioButton
        Me.rd_OSM_mapnik = New System.Windows.Forms.RadioButton
        Me.Butt_参照 = New System.Windows.Forms.Button
        Me.fbd_フォルダ選択 = New System.Windows.Forms.FolderBrowserDialog
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_緯度 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_経度 = New System.Windows.Forms.TextBox
        Me.ProBer_01 = New System.Windows.Forms.ProgressBar
        Me.ProBer_02 = New System.Windows.Forms.ProgressBar
        Me.Label10 = New System.Windows.Forms.Label
        Me.la_更新状況 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ck_上書きしない = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ck_17 = New System.Windows.Forms.CheckBox
        Me.ck_16 = New System.Windows.Forms.CheckBox
        Me.ck_15 = New System.Windows.Forms.CheckBox
        Me.ck_14 = New System.Windows.Forms.CheckBox
        Me.ck_13 = New System.Windows.Forms.CheckBox
        Me.ck_12 = New System.Windows.Forms.CheckBox
        Me.ck_11 = New System.Windows.Forms.CheckBox
        Me.ck_10 = New System.Windows.Forms.CheckBox
        Me.ck_09 = New System.Windows.Forms.CheckBox
        Me.ck_08 = New System.Windows.Forms.CheckBox
        Me.ck_07 = New System.Windows.Forms.CheckBox
        Me.ck_06 = New System.Windows.Forms.CheckBox
        Me.ck_05 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ck_Jpeg変換 = New System.Windows.Forms.CheckBox
        Me.txt_最小ZoomLevel = New System.Windows.Forms.TextBox
        Me.txt_最小行番号 = New System.Windows.Forms.TextBox
        Me.txt_最小X = New System.Windows.Forms.TextBox
        Me.txt_最小Y = New System.Windows.Forms.TextBox
        Me.Butt_ダウンロード再開 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmb_デフォズームレベル = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmb_最大ズームレベル = New System.Windows.Forms.ComboBox
        Me.cmb_最小ズームレベル = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.OpenFile_CSV = New System.Windows.Forms.OpenFileDialog
        Me.SaveFile_CSV = New System.Windows.Forms.SaveFileDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.menu_設定 = New System.Windows.Forms.ToolStripMenuItem
        Me.pic_OSM_mapnik = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pic_OSM_Cycle = New System.Windows.Forms.PictureBox
        Me.pic_地理院標準 = New System.Windows.Forms.PictureBox
        Me.pic_地理院淡色 = New System.Windows.Forms.PictureBox
        CType(Me.DG_XY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.pic_OSM_mapnik, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_OSM_Cycle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_地理院標準, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_地理院淡色, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmb_MinZoom
        '
        Me.cmb_MinZoom.FormattingEnabled = True
        Me.cmb_MinZoom.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17"})
        Me.cmb_MinZoom.Location = New System.Drawing.Point(100, 26)
        Me.cmb_MinZoom.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmb_MinZoom.Name = "cmb_MinZoom"
        Me.cmb_MinZoom.Size = New System.Drawing.Size(49, 26)
        Me.cmb_MinZoom.TabIndex = 0
        Me.cmb_MinZoom.Text = "10"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ズームレベル"
        '
        'DG_XY
        '
        Me.DG_XY.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_XY.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_X, Me.col_Y})
        Me.DG_XY.Location = New System.Drawing.Point(100, 60)
        Me.DG_XY.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DG_XY.Name = "DG_XY"
        Me.DG_XY.RowTemplate.Height = 21
        Me.DG_XY.Size = New System.Drawing.Size(273, 296)
        Me.DG_XY.TabIndex = 2
        '
        'col_X
        '
        Me.col_X.HeaderText = "X"
        Me.col_X.Name = "col_X"
        '
        'col_Y
        '
        Me.col_Y.HeaderText = "Y"
        Me.col_Y.Name = "col_Y"
        '
        'Butt_閉じる
        '
        Me.Butt_閉じる.Location = New System.Drawing.Point(769, 485)
        Me.Butt_閉じる.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Butt_閉じる.Name = "Butt_閉じる"
        Me.Butt_閉じる.Size = New System.Drawing.Size(83, 51)
        Me.Butt_閉じる.TabIndex = 4
        Me.Butt_閉じる.Text = "閉じる"
        Me.Butt_閉じる.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Butt_CSV読み込み)
        Me.GroupBox1.Controls.Add(Me.Butt_CSV書き込み)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmb_MinZoom)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DG_XY)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 27)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(391, 480)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ダウンロードする範囲"
        '
        'Butt_CSV読み込み
        '
        Me.Butt_CSV読み込み.Location = New System.Drawing.Point(100, 363)
        Me.Butt_CSV読み込み.Name = "Butt_CSV読み込み"
        Me.Butt_CSV読み込み.Size = New System.Drawing.Size(75, 23)
        Me.Butt_CSV読み込み.TabIndex = 24
        Me.Butt_CSV読み込み.Text = "CSV読込"
        Me.Butt_CSV読み込み.UseVisualStyleBackColor = True
        '
        'Butt_CSV書き込み
        '
        Me.Butt_CSV書き込み.Location = New System.Drawing.Point(181, 363)
        Me.Butt_CSV書き込み.Name = "Butt_CSV書き込み"
        Me.Butt_CSV書き込み.Size = New System.Drawing.Size(75, 23)
        Me.Butt_CSV書き込み.TabIndex = 25
        Me.Butt_CSV書き込み.Text = "CSV保存"
        Me.Butt_CSV書き込み.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 398)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(379, 71)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "※座標は最小ズームレベル時のXY座標を入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　QGISのタイルレイヤプラグインを参考にしてください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※行を削除するときは、行を選択して「Delete」キーを押し" & _
            "てください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(62, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "座標"
        '
        'txt_名前
        '
        Me.txt_名前.Location = New System.Drawing.Point(506, 242)
        Me.txt_名前.Name = "txt_名前"
        Me.txt_名前.Size = New System.Drawing.Size(344, 25)
        Me.txt_名前.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(420, 245)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 18)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "保存する名前"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(418, 295)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 18)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "保存フォルダ"
        '
        'txt_保存フォルダ
        '
        Me.txt_保存フォルダ.Location = New System.Drawing.Point(504, 292)
        Me.txt_保存フォルダ.Multiline = True
        Me.txt_保存フォルダ.Name = "txt_保存フォルダ"
        Me.txt_保存フォルダ.Size = New System.Drawing.Size(344, 53)
        Me.txt_保存フォルダ.TabIndex = 10
        '
        'Butt_ダウンロード開始
        '
        Me.Butt_ダウンロード開始.ForeColor = System.Drawing.Color.Blue
        Me.Butt_ダウンロード開始.Location = New System.Drawing.Point(624, 485)
        Me.Butt_ダウンロード開始.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Butt_ダウンロード開始.Name = "Butt_ダウンロード開始"
        Me.Butt_ダウンロード開始.Size = New System.Drawing.Size(135, 51)
        Me.Butt_ダウンロード開始.TabIndex = 12
        Me.Butt_ダウンロード開始.Text = "ダウンロード開始"
        Me.Butt_ダウンロード開始.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt_地理院地図アドレス)
        Me.GroupBox3.Controls.Add(Me.rd_その他地理院地図)
        Me.GroupBox3.Controls.Add(Me.rd_地理院淡色)
        Me.GroupBox3.Controls.Add(Me.rd_地理院地図)
        Me.GroupBox3.Controls.Add(Me.rd_OSM_Cycle)
        Me.GroupBox3.Controls.Add(Me.rd_OSM_mapnik)
        Me.GroupBox3.Location = New System.Drawing.Point(413, 27)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(222, 202)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ダウンロードする地図"
        '
        'txt_地理院地図アドレス
        '
        Me.txt_地理院地図アドレス.Location = New System.Drawing.Point(6, 166)
        Me.txt_地理院地図アドレス.Name = "txt_地理院地図アドレス"
        Me.txt_地理院地図アドレス.Size = New System.Drawing.Size(210, 25)
        Me.txt_地理院地図アドレス.TabIndex = 35
        Me.txt_地理院地図アドレス.Visible = False
        '
        'rd_その他地理院地図
        '
        Me.rd_その他地理院地図.AutoSize = True
        Me.rd_その他地理院地図.Location = New System.Drawing.Point(23, 140)
        Me.rd_その他地理院地図.Name = "rd_その他地理院地図"
        Me.rd_その他地理院地図.Size = New System.Drawing.Size(134, 22)
        Me.rd_その他地理院地図.TabIndex = 4
        Me.rd_その他地理院地図.TabStop = True
        Me.rd_その他地理院地図.Text = "その他の地理院地図"
        Me.rd_その他地理院地図.UseVisualStyleBackColor = True
        '
        'rd_地理院淡色
        '
        Me.rd_地理院淡色.AutoSize = True
        Me.rd_地理院淡色.Location = New System.Drawing.Point(23, 112)
        Me.rd_地理院淡色.Name = "rd_地理院淡色"
        Me.rd_地理院淡色.Size = New System.Drawing.Size(158, 22)
        Me.rd_地理院淡色.TabIndex = 3
        Me.rd_地理院淡色.TabStop = True
        Me.rd_地理院淡色.Text = "地理院地図（淡色地図）"
        Me.rd_地理院淡色.UseVisualStyleBackColor = True
        '
        'rd_地理院地図
        '
        Me.rd_地理院地図.AutoSize = True
        Me.rd_地理院地図.Location = New System.Drawing.Point(23, 84)
        Me.rd_地理院地図.Name = "rd_地理院地図"
        Me.rd_地理院地図.Size = New System.Drawing.Size(158, 22)
        Me.rd_地理院地図.TabIndex = 2
        Me.rd_地理院地図.TabStop = True
        Me.rd_地理院地図.Text = "地理院地図（標準地図）"
        Me.rd_地理院地図.UseVisualStyleBackColor = True
        '
        'rd_OSM_Cycle
        '
        Me.rd_OSM_Cycle.AutoSize = True
        Me.rd_OSM_Cycle.Location = New System.Drawing.Point(23, 56)
        Me.rd_OSM_Cycle.Name = "rd_OSM_Cycle"
        Me.rd_OSM_Cycle.Size = New System.Drawing.Size(184, 22)
        Me.rd_OSM_Cycle.TabIndex = 1
        Me.rd_OSM_Cycle.TabStop = True
        Me.rd_OSM_Cycle.Text = "OpenStreetMap(Cyclemap)"
        Me.rd_OSM_Cycle.UseVisualStyleBackColor = True
        '
        'rd_OSM_mapnik
        '
        Me.rd_OSM_mapnik.AutoSize = True
        Me.rd_OSM_mapnik.Checked = True
        Me.rd_OSM_mapnik.Location = New System.Drawing.Point(23, 28)
        Me.rd_OSM_mapnik.Name = "rd_OSM_mapnik"
        Me.rd_OSM_mapnik.Size = New System.Drawing.Size(168, 22)
        Me.rd_OSM_mapnik.TabIndex = 0
        Me.rd_OSM_mapnik.TabStop = True
        Me.rd_OSM_mapnik.Text = "OpenStreetMap(Mapnik)"
        Me.rd_OSM_mapnik.UseVisualStyleBackColor = True
        '
        'Butt_参照
        '
        Me.Butt_参照.Location = New System.Drawing.Point(421, 316)
        Me.Butt_参照.Name = "Butt_参照"
        Me.Butt_参照.Size = New System.Drawing.Size(77, 29)
        Me.Butt_参照.TabIndex = 14
        Me.Butt_参照.Text = "参照"
        Me.Butt_参照.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 18)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "地図の中心"
        '
        'txt_緯度
        '
        Me.txt_緯度.Location = New System.Drawing.Point(141, 24)
        Me.txt_緯度.Name = "txt_緯度"
        Me.txt_緯度.Size = New System.Drawing.Size(79, 25)
        Me.txt_緯度.TabIndex = 15
        Me.txt_緯度.Text = "35.7"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(103, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 18)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "緯度"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(231, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 18)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "経度"
        '
        'txt_経度
        '
        Me.txt_経度.Location = New System.Drawing.Point(269, 24)
        Me.txt_経度.Name = "txt_経度"
        Me.txt_経度.Size = New System.Drawing.Size(79, 25)
        Me.txt_経度.TabIndex = 18
        Me.txt_経度.Text = "139.8"
        '
        'ProBer_01
        '
        Me.ProBer_01.Location = New System.Drawing.Point(424, 484)
        Me.ProBer_01.Name = "ProBer_01"
        Me.ProBer_01.Size = New System.Drawing.Size(183, 23)
        Me.ProBer_01.TabIndex = 20
        Me.ProBer_01.Visible = False
        '
        'ProBer_02
        '
        Me.ProBer_02.Location = New System.Drawing.Point(424, 513)
        Me.ProBer_02.Name = "ProBer_02"
        Me.ProBer_02.Size = New System.Drawing.Size(183, 23)
        Me.ProBer_02.TabIndex = 21
        Me.ProBer_02.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(410, 384)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 18)
        Me.Label10.TabIndex = 22
        '
        'la_更新状況
        '
        Me.la_更新状況.AutoSize = True
        Me.la_更新状況.Location = New System.Drawing.Point(426, 540)
        Me.la_更新状況.Name = "la_更新状況"
        Me.la_更新状況.Size = New System.Drawing.Size(53, 18)
        Me.la_更新状況.TabIndex = 23
        Me.la_更新状況.Text = "Label11"
        Me.la_更新状況.Visible = False
        '
        'ck_上書きしない
        '
        Me.ck_上書きしない.AutoSize = True
        Me.ck_上書きしない.Location = New System.Drawing.Point(657, 207)
        Me.ck_上書きしない.Name = "ck_上書きしない"
        Me.ck_上書きしない.Size = New System.Drawing.Size(159, 22)
        Me.ck_上書きしない.TabIndex = 28
        Me.ck_上書きしない.Text = "ファイルを上書きしない"
        Me.ToolTip1.SetToolTip(Me.ck_上書きしない, "ダウンロードが途中で止まった時にチェックを付けて再ダウンロードします")
        Me.ck_上書きしない.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ck_17)
        Me.GroupBox2.Controls.Add(Me.ck_16)
        Me.GroupBox2.Controls.Add(Me.ck_15)
        Me.GroupBox2.Controls.Add(Me.ck_14)
        Me.GroupBox2.Controls.Add(Me.ck_13)
        Me.GroupBox2.Controls.Add(Me.ck_12)
        Me.GroupBox2.Controls.Add(Me.ck_11)
        Me.GroupBox2.Controls.Add(Me.ck_10)
        Me.GroupBox2.Controls.Add(Me.ck_09)
        Me.GroupBox2.Controls.Add(Me.ck_08)
        Me.GroupBox2.Controls.Add(Me.ck_07)
        Me.GroupBox2.Controls.Add(Me.ck_06)
        Me.GroupBox2.Controls.Add(Me.ck_05)
        Me.GroupBox2.Location = New System.Drawing.Point(648, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(202, 134)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ダウンロードズームレベル"
        '
        'ck_17
        '
        Me.ck_17.AutoSize = True
        Me.ck_17.Location = New System.Drawing.Point(9, 108)
        Me.ck_17.Name = "ck_17"
        Me.ck_17.Size = New System.Drawing.Size(41, 22)
        Me.ck_17.TabIndex = 12
        Me.ck_17.Text = "17"
        Me.ck_17.UseVisualStyleBackColor = True
        '
        'ck_16
        '
        Me.ck_16.AutoSize = True
        Me.ck_16.Location = New System.Drawing.Point(140, 80)
        Me.ck_16.Name = "ck_16"
        Me.ck_16.Size = New System.Drawing.Size(41, 22)
        Me.ck_16.TabIndex = 11
        Me.ck_16.Text = "16"
        Me.ck_16.UseVisualStyleBackColor = True
        '
        'ck_15
        '
        Me.ck_15.AutoSize = True
        Me.ck_15.Location = New System.Drawing.Point(97, 80)
        Me.ck_15.Name = "ck_15"
        Me.ck_15.Size = New System.Drawing.Size(41, 22)
        Me.ck_15.TabIndex = 10
        Me.ck_15.Text = "15"
        Me.ck_15.UseVisualStyleBackColor = True
        '
        'ck_14
        '
        Me.ck_14.AutoSize = True
        Me.ck_14.Location = New System.Drawing.Point(54, 80)
        Me.ck_14.Name = "ck_14"
        Me.ck_14.Size = New System.Drawing.Size(41, 22)
        Me.ck_14.TabIndex = 9
        Me.ck_14.Text = "14"
        Me.ck_14.UseVisualStyleBackColor = True
        '
        'ck_13
        '
        Me.ck_13.AutoSize = True
        Me.ck_13.Location = New System.Drawing.Point(9, 80)
        Me.ck_13.Name = "ck_13"
        Me.ck_13.Size = New System.Drawing.Size(41, 22)
        Me.ck_13.TabIndex = 8
        Me.ck_13.Text = "13"
        Me.ck_13.UseVisualStyleBackColor = True
        '
        'ck_12
        '
        Me.ck_12.AutoSize = True
        Me.ck_12.Location = New System.Drawing.Point(140, 52)
        Me.ck_12.Name = "ck_12"
        Me.ck_12.Size = New System.Drawing.Size(41, 22)
        Me.ck_12.TabIndex = 7
        Me.ck_12.Text = "12"
        Me.ck_12.UseVisualStyleBackColor = True
        '
        'ck_11
        '
        Me.ck_11.AutoSize = True
        Me.ck_11.Location = New System.Drawing.Point(97, 52)
        Me.ck_11.Name = "ck_11"
        Me.ck_11.Size = New System.Drawing.Size(41, 22)
        Me.ck_11.TabIndex = 6
        Me.ck_11.Text = "11"
        Me.ck_11.UseVisualStyleBackColor = True
        '
        'ck_10
        '
        Me.ck_10.AutoSize = True
        Me.ck_10.Location = New System.Drawing.Point(54, 52)
        Me.ck_10.Name = "ck_10"
        Me.ck_10.Size = New System.Drawing.Size(41, 22)
        Me.ck_10.TabIndex = 5
        Me.ck_10.Text = "10"
        Me.ck_10.UseVisualStyleBackColor = True
        '
        'ck_09
        '
        Me.ck_09.AutoSize = True
        Me.ck_09.Location = New System.Drawing.Point(9, 52)
        Me.ck_09.Name = "ck_09"
        Me.ck_09.Size = New System.Drawing.Size(34, 22)
        Me.ck_09.TabIndex = 4
        Me.ck_09.Text = "9"
        Me.ck_09.UseVisualStyleBackColor = True
        '
        'ck_08
        '
        Me.ck_08.AutoSize = True
        Me.ck_08.Location = New System.Drawing.Point(140, 24)
        Me.ck_08.Name = "ck_08"
        Me.ck_08.Size = New System.Drawing.Size(34, 22)
        Me.ck_08.TabIndex = 3
        Me.ck_08.Text = "8"
        Me.ck_08.UseVisualStyleBackColor = True
        '
        'ck_07
        '
        Me.ck_07.AutoSize = True
        Me.ck_07.Location = New System.Drawing.Point(97, 24)
        Me.ck_07.Name = "ck_07"
        Me.ck_07.Size = New System.Drawing.Size(34, 22)
        Me.ck_07.TabIndex = 2
        Me.ck_07.Text = "7"
        Me.ck_07.UseVisualStyleBackColor = True
        '
        'ck_06
        '
        Me.ck_06.AutoSize = True
        Me.ck_06.Location = New System.Drawing.Point(54, 24)
        Me.ck_06.Name = "ck_06"
        Me.ck_06.Size = New System.Drawing.Size(34, 22)
        Me.ck_06.TabIndex = 1
        Me.ck_06.Text = "6"
        Me.ck_06.UseVisualStyleBackColor = True
        '
        'ck_05
        '
        Me.ck_05.AutoSize = True
        Me.ck_05.Location = New System.Drawing.Point(9, 24)
        Me.ck_05.Name = "ck_05"
        Me.ck_05.Size = New System.Drawing.Size(34, 22)
        Me.ck_05.TabIndex = 0
        Me.ck_05.Text = "5"
        Me.ck_05.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(510, 270)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(228, 17)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "※名前は、半角英数文字のみ使用可能です。"
        '
        'ck_Jpeg変換
        '
        Me.ck_Jpeg変換.AutoSize = True
        Me.ck_Jpeg変換.Location = New System.Drawing.Point(657, 179)
        Me.ck_Jpeg変換.Name = "ck_Jpeg変換"
        Me.ck_Jpeg変換.Size = New System.Drawing.Size(113, 22)
        Me.ck_Jpeg変換.TabIndex = 27
        Me.ck_Jpeg変換.Text = "Jpegに変換する"
        Me.ck_Jpeg変換.UseVisualStyleBackColor = True
        '
        'txt_最小ZoomLevel
        '
        Me.txt_最小ZoomLevel.BackColor = System.Drawing.Color.Yellow
        Me.txt_最小ZoomLevel.Location = New System.Drawing.Point(10, 514)
        Me.txt_最小ZoomLevel.Name = "txt_最小ZoomLevel"
        Me.txt_最小ZoomLevel.Size = New System.Drawing.Size(33, 25)
        Me.txt_最小ZoomLevel.TabIndex = 29
        Me.txt_最小ZoomLevel.Visible = False
        '
        'txt_最小行番号
        '
        Me.txt_最小行番号.BackColor = System.Drawing.Color.Yellow
        Me.txt_最小行番号.Location = New System.Drawing.Point(50, 514)
        Me.txt_最小行番号.Name = "txt_最小行番号"
        Me.txt_最小行番号.Size = New System.Drawing.Size(33, 25)
        Me.txt_最小行番号.TabIndex = 30
        Me.txt_最小行番号.Visible = False
        '
        'txt_最小X
        '
        Me.txt_最小X.BackColor = System.Drawing.Color.Yellow
        Me.txt_最小X.Location = New System.Drawing.Point(89, 514)
        Me.txt_最小X.Name = "txt_最小X"
        Me.txt_最小X.Size = New System.Drawing.Size(33, 25)
        Me.txt_最小X.TabIndex = 31
        Me.txt_最小X.Visible = False
        '
        'txt_最小Y
        '
        Me.txt_最小Y.BackColor = System.Drawing.Color.Yellow
        Me.txt_最小Y.Location = New System.Drawing.Point(128, 514)
        Me.txt_最小Y.Name = "txt_最小Y"
        Me.txt_最小Y.Size = New System.Drawing.Size(33, 25)
        Me.txt_最小Y.TabIndex = 32
        Me.txt_最小Y.Visible = False
        '
        'Butt_ダウンロード再開
        '
        Me.Butt_ダウンロード再開.ForeColor = System.Drawing.Color.Red
        Me.Butt_ダウンロード再開.Location = New System.Drawing.Point(624, 495)
        Me.Butt_ダウンロード再開.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Butt_ダウンロード再開.Name = "Butt_ダウンロード再開"
        Me.Butt_ダウンロード再開.Size = New System.Drawing.Size(135, 31)
        Me.Butt_ダウンロード再開.TabIndex = 33
        Me.Butt_ダウンロード再開.Text = "ダウンロード再開"
        Me.Butt_ダウンロード再開.UseVisualStyleBackColor = True
        Me.Butt_ダウンロード再開.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmb_デフォズームレベル)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.cmb_最大ズームレベル)
        Me.GroupBox4.Controls.Add(Me.cmb_最小ズームレベル)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.txt_緯度)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txt_経度)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(423, 351)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(428, 127)
        Me.GroupBox4.TabIndex = 34
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "mapurlファイルの設定"
        '
        'cmb_デフォズームレベル
        '
        Me.cmb_デフォズームレベル.FormattingEnabled = True
        Me.cmb_デフォズームレベル.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17"})
        Me.cmb_デフォズームレベル.Location = New System.Drawing.Point(190, 85)
        Me.cmb_デフォズームレベル.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmb_デフォズームレベル.Name = "cmb_デフォズームレベル"
        Me.cmb_デフォズームレベル.Size = New System.Drawing.Size(37, 26)
        Me.cmb_デフォズームレベル.TabIndex = 24
        Me.cmb_デフォズームレベル.Text = "10"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(152, 18)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "デフォルトのズームレベル"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(231, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 18)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "～"
        '
        'cmb_最大ズームレベル
        '
        Me.cmb_最大ズームレベル.FormattingEnabled = True
        Me.cmb_最大ズームレベル.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17"})
        Me.cmb_最大ズームレベル.Location = New System.Drawing.Point(257, 55)
        Me.cmb_最大ズームレベル.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmb_最大ズームレベル.Name = "cmb_最大ズームレベル"
        Me.cmb_最大ズームレベル.Size = New System.Drawing.Size(37, 26)
        Me.cmb_最大ズームレベル.TabIndex = 22
        Me.cmb_最大ズームレベル.Text = "17"
        '
        'cmb_最小ズームレベル
        '
        Me.cmb_最小ズームレベル.FormattingEnabled = True
        Me.cmb_最小ズームレベル.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17"})
        Me.cmb_最小ズームレベル.Location = New System.Drawing.Point(190, 55)
        Me.cmb_最小ズームレベル.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmb_最小ズームレベル.Name = "cmb_最小ズームレベル"
        Me.cmb_最小ズームレベル.Size = New System.Drawing.Size(37, 26)
        Me.cmb_最小ズームレベル.TabIndex = 20
        Me.cmb_最小ズームレベル.Text = "8"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(164, 18)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "地図表示ズームレベルの範囲"
        '
        'OpenFile_CSV
        '
        Me.OpenFile_CSV.FileName = "OpenFileDialog1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_設定})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(862, 26)
        Me.MenuStrip1.TabIndex = 35
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'menu_設定
        '
        Me.menu_設定.Image = CType(resources.GetObject("menu_設定.Image"), System.Drawing.Image)
        Me.menu_設定.Name = "menu_設定"
        Me.menu_設定.Size = New System.Drawing.Size(60, 22)
        Me.menu_設定.Text = "設定"
        '
        'pic_OSM_mapnik
        '
        Me.pic_OSM_mapnik.BackColor = System.Drawing.Color.White
        Me.pic_OSM_mapnik.BackgroundImage = CType(resources.GetObject("pic_OSM_mapnik.BackgroundImage"), System.Drawing.Image)
        Me.pic_OSM_mapnik.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_OSM_mapnik.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_OSM_mapnik.Location = New System.Drawing.Point(191, 439)
        Me.pic_OSM_mapnik.Name = "pic_OSM_mapnik"
        Me.pic_OSM_mapnik.Size = New System.Drawing.Size(134, 119)
        Me.pic_OSM_mapnik.TabIndex = 36
        Me.pic_OSM_mapnik.TabStop = False
        Me.pic_OSM_mapnik.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pic_OSM_Cycle
        '
        Me.pic_OSM_Cycle.BackColor = System.Drawing.Color.White
        Me.pic_OSM_Cycle.BackgroundImage = CType(resources.GetObject("pic_OSM_Cycle.BackgroundImage"), System.Drawing.Image)
        Me.pic_OSM_Cycle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_OSM_Cycle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_OSM_Cycle.Location = New System.Drawing.Point(211, 439)
        Me.pic_OSM_Cycle.Name = "pic_OSM_Cycle"
        Me.pic_OSM_Cycle.Size = New System.Drawing.Size(134, 119)
        Me.pic_OSM_Cycle.TabIndex = 37
        Me.pic_OSM_Cycle.TabStop = False
        Me.pic_OSM_Cycle.Visible = False
        '
        'pic_地理院標準
        '
        Me.pic_地理院標準.BackColor = System.Drawing.Color.White
        Me.pic_地理院標準.BackgroundImage = CType(resources.GetObject("pic_地理院標準.BackgroundImage"), System.Drawing.Image)
        Me.pic_地理院標準.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_地理院標準.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_地理院標準.Location = New System.Drawing.Point(232, 439)
        Me.pic_地理院標準.Name = "pic_地理院標準"
        Me.pic_地理院標準.Size = New System.Drawing.Size(134, 119)
        Me.pic_地理院標準.TabIndex = 38
        Me.pic_地理院標準.TabStop = False
        Me.pic_地理院標準.Visible = False
        '
        'pic_地理院淡色
        '
        Me.pic_地理院淡色.BackColor = System.Drawing.Color.White
        Me.pic_地理院淡色.BackgroundImage = CType(resources.GetObject("pic_地理院淡色.BackgroundImage"), System.Drawing.Image)
        Me.pic_地理院淡色.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_地理院淡色.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_地理院淡色.Location = New System.Drawing.Point(267, 439)
        Me.pic_地理院淡色.Name = "pic_地理院淡色"
        Me.pic_地理院淡色.Size = New System.Drawing.Size(134, 119)
        Me.pic_地理院淡色.TabIndex = 39
        Me.pic_地理院淡色.TabStop = False
        Me.pic_地理院淡色.Visible = False
        '
        'F_メイン
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 558)
        Me.Controls.Add(Me.pic_地理院淡色)
        Me.Controls.Add(Me.pic_地理院標準)
        Me.Controls.Add(Me.pic_OSM_Cycle)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.pic_OSM_mapnik)
        Me.Controls.Add(Me.Butt_ダウンロード再開)
        Me.Controls.Add(Me.txt_最小Y)
        Me.Controls.Add(Me.ck_上書きしない)
        Me.Controls.Add(Me.ck_Jpeg変換)
        Me.Controls.Add(Me.txt_最小X)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txt_最小行番号)
        Me.Controls.Add(Me.txt_最小ZoomLevel)
        Me.Controls.Add(Me.la_更新状況)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ProBer_02)
        Me.Controls.Add(Me.ProBer_01)
        Me.Controls.Add(Me.Butt_参照)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Butt_ダウンロード開始)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_保存フォルダ)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_名前)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Butt_閉じる)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "F_メイン"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GeopapaOfflineTile"
        CType(Me.DG_XY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.pic_OSM_mapnik, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_OSM_Cycle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_地理院標準, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_地理院淡色, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb_MinZoom As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DG_XY As System.Windows.Forms.DataGridView
    Friend WithEvents col_X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Butt_閉じる As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_名前 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_保存フォルダ As System.Windows.Forms.TextBox
    Friend WithEvents Butt_ダウンロード開始 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rd_地理院地図 As System.Windows.Forms.RadioButton
    Friend WithEvents rd_OSM_Cycle As System.Windows.Forms.RadioButton
    Friend WithEvents rd_OSM_mapnik As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Butt_参照 As System.Windows.Forms.Button
    Friend WithEvents fbd_フォルダ選択 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_緯度 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_経度 As System.Windows.Forms.TextBox
    Friend WithEvents ProBer_01 As System.Windows.Forms.ProgressBar
    Friend WithEvents ProBer_02 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents la_更新状況 As System.Windows.Forms.Label
    Friend WithEvents rd_地理院淡色 As System.Windows.Forms.RadioButton
    Friend WithEvents Butt_CSV読み込み As System.Windows.Forms.Button
    Friend WithEvents Butt_CSV書き込み As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ck_17 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_16 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_15 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_14 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_13 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_12 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_11 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_10 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_09 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_08 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_07 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_06 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_05 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ck_Jpeg変換 As System.Windows.Forms.CheckBox
    Friend WithEvents ck_上書きしない As System.Windows.Forms.CheckBox
    Friend WithEvents txt_最小ZoomLevel As System.Windows.Forms.TextBox
    Friend WithEvents txt_最小行番号 As System.Windows.Forms.TextBox
    Friend WithEvents txt_最小X As System.Windows.Forms.TextBox
    Friend WithEvents txt_最小Y As System.Windows.Forms.TextBox
    Friend WithEvents Butt_ダウンロード再開 As System.Windows.Forms.Button
    Friend WithEvents rd_その他地理院地図 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_デフォズームレベル As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmb_最大ズームレベル As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_最小ズームレベル As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_地理院地図アドレス As System.Windows.Forms.TextBox
    Friend WithEvents OpenFile_CSV As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFile_CSV As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents menu_設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pic_OSM_mapnik As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pic_OSM_Cycle As System.Windows.Forms.PictureBox
    Friend WithEvents pic_地理院標準 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_地理院淡色 As System.Windows.Forms.PictureBox
End Class
