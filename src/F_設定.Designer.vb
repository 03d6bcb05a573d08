<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_設定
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_ダウンロードzoom = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_minzoom = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_maxzoom = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_defaultzoom = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_保存名 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_保存フォルダ = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_緯度 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_経度 = New System.Windows.Forms.TextBox()
        Me.Butt_OK = New System.Windows.Forms.Button()
        Me.Butt_キャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ダウンロードする座標のズームレベル"
        '
        'txt_ダウンロードzoom
        '
        Me.txt_ダウンロードzoom.Location = New System.Drawing.Point(230, 12)
        Me.txt_ダウンロードzoom.Name = "txt_ダウンロードzoom"
        Me.txt_ダウンロードzoom.Size = New System.Drawing.Size(300, 25)
        Me.txt_ダウンロードzoom.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "地図表示の最小ズームレベル"
        '
        'txt_minzoom
        '
        Me.txt_minzoom.Location = New System.Drawing.Point(230, 44)
        Me.txt_minzoom.Name = "txt_minzoom"
        Me.txt_minzoom.Size = New System.Drawing.Size(300, 25)
        Me.txt_minzoom.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "地図表示の最大ズームレベル"
        '
        'txt_maxzoom
        '
        Me.txt_maxzoom.Location = New System.Drawing.Point(230, 76)
        Me.txt_maxzoom.Name = "txt_maxzoom"
        Me.txt_maxzoom.Size = New System.Drawing.Size(300, 25)
        Me.txt_maxzoom.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "デフォルトのズームレベル"
        '
        'txt_defaultzoom
        '
        Me.txt_defaultzoom.Location = New System.Drawing.Point(230, 108)
        Me.txt_defaultzoom.Name = "txt_defaultzoom"
        Me.txt_defaultzoom.Size = New System.Drawing.Size(300, 25)
        Me.txt_defaultzoom.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "保存する名前"
        '
        'txt_保存名
        '
        Me.txt_保存名.Location = New System.Drawing.Point(230, 140)
        Me.txt_保存名.Name = "txt_保存名"
        Me.txt_保存名.Size = New System.Drawing.Size(300, 25)
        Me.txt_保存名.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "保存フォルダ"
        '
        'txt_保存フォルダ
        '
        Me.txt_保存フォルダ.Location = New System.Drawing.Point(230, 172)
        Me.txt_保存フォルダ.Name = "txt_保存フォルダ"
        Me.txt_保存フォルダ.Size = New System.Drawing.Size(300, 25)
        Me.txt_保存フォルダ.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 207)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "地図の中心の緯度"
        '
        'txt_緯度
        '
        Me.txt_緯度.Location = New System.Drawing.Point(230, 204)
        Me.txt_緯度.Name = "txt_緯度"
        Me.txt_緯度.Size = New System.Drawing.Size(300, 25)
        Me.txt_緯度.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 239)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "地図の中心の経度"
        '
        'txt_経度
        '
        Me.txt_経度.Location = New System.Drawing.Point(230, 236)
        Me.txt_経度.Name = "txt_経度"
        Me.txt_経度.Size = New System.Drawing.Size(300, 25)
        Me.txt_経度.TabIndex = 15
        '
        'Butt_OK
        '
        Me.Butt_OK.Location = New System.Drawing.Point(354, 274)
        Me.Butt_OK.Name = "Butt_OK"
        Me.Butt_OK.Size = New System.Drawing.Size(83, 35)
        Me.Butt_OK.TabIndex = 16
        Me.Butt_OK.Text = "OK"
        Me.Butt_OK.UseVisualStyleBackColor = True
        '
        'Butt_キャンセル
        '
        Me.Butt_キャンセル.Location = New System.Drawing.Point(447, 274)
        Me.Butt_キャンセル.Name = "Butt_キャンセル"
        Me.Butt_キャンセル.Size = New System.Drawing.Size(83, 35)
        Me.Butt_キャンセル.TabIndex = 17
        Me.Butt_キャンセル.Text = "キャンセル"
        Me.Butt_キャンセル.UseVisualStyleBackColor = True
        '
        'F_設定
        '
        Me.AcceptButton = Me.Butt_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Butt_キャンセル
        Me.ClientSize = New System.Drawing.Size(545, 321)
        Me.Controls.Add(Me.Butt_キャンセル)
        Me.Controls.Add(Me.Butt_OK)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_経度)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_緯度)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_保存フォルダ)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_保存名)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_defaultzoom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_maxzoom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_minzoom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_ダウンロードzoom)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_ダウンロードzoom As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_minzoom As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_maxzoom As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_defaultzoom As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_保存名 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_保存フォルダ As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_緯度 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_経度 As System.Windows.Forms.TextBox
    Friend WithEvents Butt_OK As System.Windows.Forms.Button
    Friend WithEvents Butt_キャンセル As System.Windows.Forms.Button
End Class
