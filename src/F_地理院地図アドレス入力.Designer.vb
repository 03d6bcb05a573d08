<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_地理院地図アドレス入力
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
        Me.txt_アドレス = New System.Windows.Forms.TextBox()
        Me.Butt_OK = New System.Windows.Forms.Button()
        Me.Butt_キャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(521, 43)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "地理院地図のタイルのアドレスを入力してください。" & _
    "（例）http://cyberjapandata.gsi.go.jp/xyz/ort/{z}/{x}/{y}.jpg"
        '
        'txt_アドレス
        '
        Me.txt_アドレス.Location = New System.Drawing.Point(12, 55)
        Me.txt_アドレス.Name = "txt_アドレス"
        Me.txt_アドレス.Size = New System.Drawing.Size(521, 25)
        Me.txt_アドレス.TabIndex = 1
        '
        'Butt_OK
        '
        Me.Butt_OK.Location = New System.Drawing.Point(357, 92)
        Me.Butt_OK.Name = "Butt_OK"
        Me.Butt_OK.Size = New System.Drawing.Size(83, 35)
        Me.Butt_OK.TabIndex = 2
        Me.Butt_OK.Text = "OK"
        Me.Butt_OK.UseVisualStyleBackColor = True
        '
        'Butt_キャンセル
        '
        Me.Butt_キャンセル.Location = New System.Drawing.Point(450, 92)
        Me.Butt_キャンセル.Name = "Butt_キャンセル"
        Me.Butt_キャンセル.Size = New System.Drawing.Size(83, 35)
        Me.Butt_キャンセル.TabIndex = 3
        Me.Butt_キャンセル.Text = "キャンセル"
        Me.Butt_キャンセル.UseVisualStyleBackColor = True
        '
        'F_地理院地図アドレス入力
        '
        Me.AcceptButton = Me.Butt_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Butt_キャンセル
        Me.ClientSize = New System.Drawing.Size(545, 139)
        Me.Controls.Add(Me.Butt_キャンセル)
        Me.Controls.Add(Me.Butt_OK)
        Me.Controls.Add(Me.txt_アドレス)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_地理院地図アドレス入力"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "地理院地図アドレス入力"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_アドレス As System.Windows.Forms.TextBox
    Friend WithEvents Butt_OK As System.Windows.Forms.Button
    Friend WithEvents Butt_キャンセル As System.Windows.Forms.Button
End Class
