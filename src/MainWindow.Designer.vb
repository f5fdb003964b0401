<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.Info = New System.Windows.Forms.Label()
        Me.PlayOption = New System.Windows.Forms.ComboBox()
        Me.TimeLabel = New System.Windows.Forms.Label()
        Me.NEXTBtn = New System.Windows.Forms.PictureBox()
        Me.StopBtn = New System.Windows.Forms.PictureBox()
        Me.PlayBtn = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer()
        Me.LyricTimer = New System.Windows.Forms.Timer()
        Me.UnderTracker = New System.Windows.Forms.PictureBox()
        Me.OverTracker = New System.Windows.Forms.PictureBox()
        Me.VerLabel = New System.Windows.Forms.Label()
        Me.FloatCombo = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem6)
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.Add(Me.MenuItem13)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem7)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem2)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem1.Text = "ファイル"
        '
        'MenuItem13
        '
        Me.MenuItem13.MenuItems.Add(Me.MenuItem14)
        Me.MenuItem13.MenuItems.Add(Me.MenuItem15)
        Me.MenuItem13.MenuItems.Add(Me.MenuItem16)
        Me.MenuItem13.Text = "再生コマンド"
        '
        'MenuItem14
        '
        Me.MenuItem14.Text = "再生/一時停止(4)"
        '
        'MenuItem15
        '
        Me.MenuItem15.Text = "停止(5)"
        '
        'MenuItem16
        '
        Me.MenuItem16.Text = "次の曲へ(6)"
        '
        'MenuItem7
        '
        Me.MenuItem7.Text = "フォルダを開く"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "再検索"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "終了"
        '
        'MenuItem6
        '
        Me.MenuItem6.MenuItems.Add(Me.MenuItem8)
        Me.MenuItem6.MenuItems.Add(Me.MenuItem11)
        Me.MenuItem6.MenuItems.Add(Me.MenuItem10)
        Me.MenuItem6.MenuItems.Add(Me.MenuItem9)
        Me.MenuItem6.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem6.Text = "設定と機能"
        '
        'MenuItem8
        '
        Me.MenuItem8.Text = "設定"
        '
        'MenuItem11
        '
        Me.MenuItem11.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Text = "ヘルプ"
        '
        'MenuItem9
        '
        Me.MenuItem9.Text = "-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "QUATAREL-M111"
        '
        'Info
        '
        Me.Info.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Info.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Info.ForeColor = System.Drawing.Color.Yellow
        Me.Info.Location = New System.Drawing.Point(3, 92)
        Me.Info.Name = "Info"
        Me.Info.Size = New System.Drawing.Size(234, 155)
        Me.Info.Text = "QUATAREL-M1X Information and Lyric"
        '
        'PlayOption
        '
        Me.PlayOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PlayOption.BackColor = System.Drawing.Color.Lime
        Me.PlayOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PlayOption.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.PlayOption.ForeColor = System.Drawing.Color.Black
        Me.PlayOption.Items.Add("REPEAT 1")
        Me.PlayOption.Items.Add("REPEAT ALL")
        Me.PlayOption.Items.Add("SHUFFLE ALL")
        Me.PlayOption.Items.Add("SHUFFLE 1 IN XX")
        Me.PlayOption.Location = New System.Drawing.Point(95, 19)
        Me.PlayOption.Name = "PlayOption"
        Me.PlayOption.Size = New System.Drawing.Size(142, 24)
        Me.PlayOption.TabIndex = 7
        '
        'TimeLabel
        '
        Me.TimeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TimeLabel.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular)
        Me.TimeLabel.ForeColor = System.Drawing.Color.Yellow
        Me.TimeLabel.Location = New System.Drawing.Point(95, 0)
        Me.TimeLabel.Name = "TimeLabel"
        Me.TimeLabel.Size = New System.Drawing.Size(56, 20)
        Me.TimeLabel.Text = "0:00"
        '
        'NEXTBtn
        '
        Me.NEXTBtn.Image = CType(resources.GetObject("NEXTBtn.Image"), System.Drawing.Image)
        Me.NEXTBtn.Location = New System.Drawing.Point(49, 3)
        Me.NEXTBtn.Name = "NEXTBtn"
        Me.NEXTBtn.Size = New System.Drawing.Size(40, 40)
        Me.NEXTBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'StopBtn
        '
        Me.StopBtn.Image = CType(resources.GetObject("StopBtn.Image"), System.Drawing.Image)
        Me.StopBtn.Location = New System.Drawing.Point(3, 49)
        Me.StopBtn.Name = "StopBtn"
        Me.StopBtn.Size = New System.Drawing.Size(40, 40)
        Me.StopBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PlayBtn
        '
        Me.PlayBtn.Image = CType(resources.GetObject("PlayBtn.Image"), System.Drawing.Image)
        Me.PlayBtn.Location = New System.Drawing.Point(3, 3)
        Me.PlayBtn.Name = "PlayBtn"
        Me.PlayBtn.Size = New System.Drawing.Size(40, 40)
        Me.PlayBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "MP3(*.mp3)|*.mp3"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'UnderTracker
        '
        Me.UnderTracker.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UnderTracker.BackColor = System.Drawing.Color.Transparent
        Me.UnderTracker.Image = CType(resources.GetObject("UnderTracker.Image"), System.Drawing.Image)
        Me.UnderTracker.Location = New System.Drawing.Point(3, 253)
        Me.UnderTracker.Name = "UnderTracker"
        Me.UnderTracker.Size = New System.Drawing.Size(234, 12)
        Me.UnderTracker.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'OverTracker
        '
        Me.OverTracker.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OverTracker.BackColor = System.Drawing.Color.Transparent
        Me.OverTracker.Image = CType(resources.GetObject("OverTracker.Image"), System.Drawing.Image)
        Me.OverTracker.Location = New System.Drawing.Point(3, 253)
        Me.OverTracker.Name = "OverTracker"
        Me.OverTracker.Size = New System.Drawing.Size(0, 12)
        Me.OverTracker.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'VerLabel
        '
        Me.VerLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerLabel.ForeColor = System.Drawing.Color.Yellow
        Me.VerLabel.Location = New System.Drawing.Point(157, 3)
        Me.VerLabel.Name = "VerLabel"
        Me.VerLabel.Size = New System.Drawing.Size(80, 17)
        Me.VerLabel.Text = "QUATAREL-M1X"
        Me.VerLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FloatCombo
        '
        Me.FloatCombo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FloatCombo.BackColor = System.Drawing.Color.Black
        Me.FloatCombo.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.FloatCombo.ForeColor = System.Drawing.Color.Lime
        Me.FloatCombo.Location = New System.Drawing.Point(56, 54)
        Me.FloatCombo.Name = "FloatCombo"
        Me.FloatCombo.Size = New System.Drawing.Size(174, 30)
        Me.FloatCombo.TabIndex = 16
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(49, 49)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(188, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.FloatCombo)
        Me.Controls.Add(Me.PlayOption)
        Me.Controls.Add(Me.VerLabel)
        Me.Controls.Add(Me.TimeLabel)
        Me.Controls.Add(Me.OverTracker)
        Me.Controls.Add(Me.NEXTBtn)
        Me.Controls.Add(Me.UnderTracker)
        Me.Controls.Add(Me.StopBtn)
        Me.Controls.Add(Me.PlayBtn)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Info)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "MainWindow"
        Me.Text = "QUATAREL-M1X"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Info As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents LyricTimer As System.Windows.Forms.Timer
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents UnderTracker As System.Windows.Forms.PictureBox
    Friend WithEvents OverTracker As System.Windows.Forms.PictureBox
    Friend WithEvents NEXTBtn As System.Windows.Forms.PictureBox
    Friend WithEvents StopBtn As System.Windows.Forms.PictureBox
    Friend WithEvents PlayBtn As System.Windows.Forms.PictureBox
    Friend WithEvents TimeLabel As System.Windows.Forms.Label
    Friend WithEvents PlayOption As System.Windows.Forms.ComboBox
    Friend WithEvents VerLabel As System.Windows.Forms.Label
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents FloatCombo As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
