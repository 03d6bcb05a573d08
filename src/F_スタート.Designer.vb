<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_スタート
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_スタート))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Link_利用規約 = New System.Windows.Forms.LinkLabel()
        Me.Link_コンテンツ利用 = New System.Windows.Forms.LinkLabel()
        Me.Butt_閉じる = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(521, 43)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "このソフトウエアは、Android用の地図アプリ「Geopaparazzi」で使用できるタイル地図を、ダウ" & _
    "ンロードするためのソフトウエアです。"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(521, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "タイル地図をダウンロードすると、オフラインでも地図を利用することができます。"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(521, 154)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'Link_利用規約
        '
        Me.Link_利用規約.AutoSize = True
        Me.Link_利用規約.Location = New System.Drawing.Point(12, 243)
        Me.Link_利用規約.Name = "Link_利用規約"
        Me.Link_利用規約.Size = New System.Drawing.Size(164, 18)
        Me.Link_利用規約.TabIndex = 3
        Me.Link_利用規約.TabStop = True
        Me.Link_利用規約.Text = "国土地理院の地図の利用手続"
        '
        'Link_コンテンツ利用
        '
        Me.Link_コンテンツ利用.AutoSize = True
        Me.Link_コンテンツ利用.Location = New System.Drawing.Point(12, 270)
        Me.Link_コンテンツ利用.Name = "Link_コンテンツ利用"
        Me.Link_コンテンツ利用.Size = New System.Drawing.Size(176, 18)
        Me.Link_コンテンツ利用.TabIndex = 4
        Me.Link_コンテンツ利用.TabStop = True
        Me.Link_コンテンツ利用.Text = "国土地理院コンテンツ利用規約"
        '
        'Butt_閉じる
        '
        Me.Butt_閉じる.Location = New System.Drawing.Point(446, 301)
        Me.Butt_閉じる.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Butt_閉じる.Name = "Butt_閉じる"
        Me.Butt_閉じる.Size = New System.Drawing.Size(83, 35)
        Me.Butt_閉じる.TabIndex = 8
        Me.Butt_閉じる.Text = "閉じる"
        Me.Butt_閉じる.UseVisualStyleBackColor = True
        '
        'F_スタート
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 349)
        Me.ControlBox = False
        Me.Controls.Add(Me.Butt_閉じる)
        Me.Controls.Add(Me.Link_コンテンツ利用)
        Me.Controls.Add(Me.Link_利用規約)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "F_スタート"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GeopapaOfflineTileについて"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Link_利用規約 As System.Windows.Forms.LinkLabel
    Friend WithEvents Link_コンテンツ利用 As System.Windows.Forms.LinkLabel
    Friend WithEvents Butt_閉じる As System.Windows.Forms.Button
End Class
