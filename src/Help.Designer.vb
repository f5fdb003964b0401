<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.HelpText = New System.Windows.Forms.TextBox()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'HelpText
        '
        Me.HelpText.Location = New System.Drawing.Point(3, 3)
        Me.HelpText.Multiline = True
        Me.HelpText.Name = "HelpText"
        Me.HelpText.ReadOnly = True
        Me.HelpText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HelpText.Size = New System.Drawing.Size(274, 230)
        Me.HelpText.TabStop = False
        Me.HelpText.Text = "再生/一時停止は 4、停止は 5、次の曲へは 6 のキーでも操作できます。" & vbCrLf & vbCrLf & _
            "再生モード: REPEAT 1 は同じ曲を繰り返し、REPEAT ALL はフォルダの曲を順に、SHUFFLE ALL はすべての曲を、SHUFFLE 1 IN XX はキーワードを含む曲だけをランダムに再生します。" & vbCrLf & vbCrLf & _
            "設定: SHUFFLE 1 IN XX のキーワード (カンマ区切り) と、キーワードを含む曲をシャッフルで選ばれやすくする重みを決めます。" & vbCrLf & vbCrLf & _
            "歌詞: 曲と同じ名前の .txt ファイルに「秒;歌詞」の行を時間の順に書くと、その時間に表示されます。" & vbCrLf & vbCrLf & _
            "ボタンの下のバーをクリックすると曲の一覧が開き、曲を選ぶと再生します。" & vbCrLf & vbCrLf & _
            "設定はドキュメント フォルダの DPNX設定 フォルダに保存されます。"
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CloseButton.Location = New System.Drawing.Point(202, 239)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Text = "閉じる"
        '
        'Help
        '
        Me.AcceptButton = Me.CloseButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(280, 266)
        Me.Controls.Add(Me.HelpText)
        Me.Controls.Add(Me.CloseButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Help"
        Me.Text = "ヘルプ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpText As System.Windows.Forms.TextBox
    Friend WithEvents CloseButton As System.Windows.Forms.Button

End Class
