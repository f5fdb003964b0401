<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RandomUpvb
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
        Me.INXLabel = New System.Windows.Forms.Label()
        Me.INXTextBox = New System.Windows.Forms.TextBox()
        Me.UpLabel = New System.Windows.Forms.Label()
        Me.UpListBox = New System.Windows.Forms.ListBox()
        Me.KeywordTextBox = New System.Windows.Forms.TextBox()
        Me.WeightUpDown = New System.Windows.Forms.NumericUpDown()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        CType(Me.WeightUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'INXLabel
        '
        Me.INXLabel.Location = New System.Drawing.Point(3, 3)
        Me.INXLabel.Name = "INXLabel"
        Me.INXLabel.Size = New System.Drawing.Size(234, 17)
        Me.INXLabel.Text = "1 IN XX のキーワード (カンマ区切り)"
        '
        'INXTextBox
        '
        Me.INXTextBox.Location = New System.Drawing.Point(3, 22)
        Me.INXTextBox.Name = "INXTextBox"
        Me.INXTextBox.Size = New System.Drawing.Size(234, 21)
        Me.INXTextBox.TabIndex = 0
        '
        'UpLabel
        '
        Me.UpLabel.Location = New System.Drawing.Point(3, 50)
        Me.UpLabel.Name = "UpLabel"
        Me.UpLabel.Size = New System.Drawing.Size(234, 17)
        Me.UpLabel.Text = "シャッフルの重み (キーワード;重み)"
        '
        'UpListBox
        '
        Me.UpListBox.Location = New System.Drawing.Point(3, 69)
        Me.UpListBox.Name = "UpListBox"
        Me.UpListBox.Size = New System.Drawing.Size(234, 95)
        Me.UpListBox.TabIndex = 1
        '
        'KeywordTextBox
        '
        Me.KeywordTextBox.Location = New System.Drawing.Point(3, 170)
        Me.KeywordTextBox.Name = "KeywordTextBox"
        Me.KeywordTextBox.Size = New System.Drawing.Size(120, 21)
        Me.KeywordTextBox.TabIndex = 2
        '
        'WeightUpDown
        '
        Me.WeightUpDown.Location = New System.Drawing.Point(129, 170)
        Me.WeightUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WeightUpDown.Name = "WeightUpDown"
        Me.WeightUpDown.Size = New System.Drawing.Size(50, 21)
        Me.WeightUpDown.TabIndex = 3
        Me.WeightUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(185, 169)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(52, 23)
        Me.AddButton.TabIndex = 4
        Me.AddButton.Text = "追加"
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(185, 198)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(52, 23)
        Me.DeleteButton.TabIndex = 5
        Me.DeleteButton.Text = "削除"
        '
        'CloseButton
        '
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.CloseButton.Location = New System.Drawing.Point(3, 198)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.TabIndex = 6
        Me.CloseButton.Text = "閉じる"
        '
        'RandomUpvb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(240, 226)
        Me.Controls.Add(Me.INXLabel)
        Me.Controls.Add(Me.INXTextBox)
        Me.Controls.Add(Me.UpLabel)
        Me.Controls.Add(Me.UpListBox)
        Me.Controls.Add(Me.KeywordTextBox)
        Me.Controls.Add(Me.WeightUpDown)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.CloseButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RandomUpvb"
        Me.Text = "設定"
        CType(Me.WeightUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents INXLabel As System.Windows.Forms.Label
    Friend WithEvents INXTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UpLabel As System.Windows.Forms.Label
    Friend WithEvents UpListBox As System.Windows.Forms.ListBox
    Friend WithEvents KeywordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WeightUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button

End Class
