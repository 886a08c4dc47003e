Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents HelpLabel As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.HelpLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'HelpLabel
        '
        Me.HelpLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HelpLabel.Name = "HelpLabel"
        Me.HelpLabel.Padding = New System.Windows.Forms.Padding(8)
        Me.HelpLabel.TabIndex = 0
        Me.HelpLabel.Text = "しらべもんの使いかたを教えちゃうよ！" & vbCrLf & vbCrLf & _
            "・「きーわーど」に調べたい言葉を入れて、Google、Wikipedia、はてな、英辞郎、Yahoo!ニュースのボタンのどれかを押してね。" & vbCrLf & _
            "・「→URL」に見たいページのURLを入れて「上記URLへ」を押すと、そのページを開くよ。" & vbCrLf & _
            "・上のツールバーのボタンは、左から戻る、進む、中止、更新だよ。" & vbCrLf & _
            "・「ふぁいる」メニューで、ページの保存、印刷、印刷プレビューができるよ。終了もここからね。"
        '
        'Form2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(600, 240)
        Me.Controls.Add(Me.HelpLabel)
        Me.Name = "Form2"
        Me.Text = "へるぷだよ～"
        Me.ResumeLayout(False)

    End Sub

End Class
