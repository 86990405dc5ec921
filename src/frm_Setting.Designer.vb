<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Setting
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Setting))
        Me.cmd_Save = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbx_Elapse_Days = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_Cansel = New System.Windows.Forms.Button()
        Me.cmd_File_Browse = New System.Windows.Forms.Button()
        Me.cmd_Sound_Test = New System.Windows.Forms.Button()
        Me.tbx_Minimum_Seconds = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbx_Alarm_File = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbx_ログ記録 = New System.Windows.Forms.CheckBox()
        Me.cbx_自動起動 = New System.Windows.Forms.CheckBox()
        Me.cbx_自動削除 = New System.Windows.Forms.CheckBox()
        Me.cbx_スケジュール表示 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmd_Save
        '
        Me.cmd_Save.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmd_Save.Location = New System.Drawing.Point(229, 319)
        Me.cmd_Save.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmd_Save.Name = "cmd_Save"
        Me.cmd_Save.Size = New System.Drawing.Size(110, 26)
        Me.cmd_Save.TabIndex = 18
        Me.cmd_Save.Text = "設定を保存する"
        Me.ToolTip1.SetToolTip(Me.cmd_Save, "上記の設定を保存してメイン画面に戻ります。")
        Me.cmd_Save.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(135, 195)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 17)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "日以上前のログを"
        '
        'tbx_Elapse_Days
        '
        Me.tbx_Elapse_Days.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbx_Elapse_Days.Location = New System.Drawing.Point(82, 193)
        Me.tbx_Elapse_Days.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbx_Elapse_Days.MaxLength = 3
        Me.tbx_Elapse_Days.Name = "tbx_Elapse_Days"
        Me.tbx_Elapse_Days.Size = New System.Drawing.Size(46, 23)
        Me.tbx_Elapse_Days.TabIndex = 10
        Me.tbx_Elapse_Days.Text = "経過日"
        Me.tbx_Elapse_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 7000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'cmd_Cansel
        '
        Me.cmd_Cansel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmd_Cansel.Location = New System.Drawing.Point(360, 319)
        Me.cmd_Cansel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmd_Cansel.Name = "cmd_Cansel"
        Me.cmd_Cansel.Size = New System.Drawing.Size(100, 26)
        Me.cmd_Cansel.TabIndex = 19
        Me.cmd_Cansel.Text = "キャンセル"
        Me.ToolTip1.SetToolTip(Me.cmd_Cansel, "変更をキャンセルしてメイン画面に戻ります。")
        Me.cmd_Cansel.UseVisualStyleBackColor = False
        '
        'cmd_File_Browse
        '
        Me.cmd_File_Browse.BackColor = System.Drawing.Color.GreenYellow
        Me.cmd_File_Browse.Location = New System.Drawing.Point(308, 258)
        Me.cmd_File_Browse.Name = "cmd_File_Browse"
        Me.cmd_File_Browse.Size = New System.Drawing.Size(70, 26)
        Me.cmd_File_Browse.TabIndex = 15
        Me.cmd_File_Browse.Text = "参照"
        Me.ToolTip1.SetToolTip(Me.cmd_File_Browse, "サウンドファイルを参照します。")
        Me.cmd_File_Browse.UseVisualStyleBackColor = False
        '
        'cmd_Sound_Test
        '
        Me.cmd_Sound_Test.BackColor = System.Drawing.Color.GreenYellow
        Me.cmd_Sound_Test.BackgroundImage = My.Resources.Resources.Play
        Me.cmd_Sound_Test.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmd_Sound_Test.Location = New System.Drawing.Point(390, 255)
        Me.cmd_Sound_Test.Name = "cmd_Sound_Test"
        Me.cmd_Sound_Test.Size = New System.Drawing.Size(32, 32)
        Me.cmd_Sound_Test.TabIndex = 16
        Me.cmd_Sound_Test.UseVisualStyleBackColor = False
        '
        'tbx_Minimum_Seconds
        '
        Me.tbx_Minimum_Seconds.BackColor = System.Drawing.Color.White
        Me.tbx_Minimum_Seconds.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbx_Minimum_Seconds.Location = New System.Drawing.Point(82, 131)
        Me.tbx_Minimum_Seconds.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbx_Minimum_Seconds.MaxLength = 3
        Me.tbx_Minimum_Seconds.Name = "tbx_Minimum_Seconds"
        Me.tbx_Minimum_Seconds.Size = New System.Drawing.Size(46, 23)
        Me.tbx_Minimum_Seconds.TabIndex = 6
        Me.tbx_Minimum_Seconds.Text = "最小記録時間"
        Me.tbx_Minimum_Seconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(135, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "秒未満のタスクを"
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(28, 319)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(75, 23)
        Me.AxWindowsMediaPlayer1.TabIndex = 17
        Me.AxWindowsMediaPlayer1.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(60, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Windows 起動時に TaskClock を"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(25, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 17)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "最小記録時間"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(25, 171)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 17)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "ログの自動削除"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(25, 236)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(141, 17)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "アラーム用 WAV ファイル"
        '
        'tbx_Alarm_File
        '
        Me.tbx_Alarm_File.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbx_Alarm_File.Location = New System.Drawing.Point(45, 260)
        Me.tbx_Alarm_File.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbx_Alarm_File.MaxLength = 255
        Me.tbx_Alarm_File.Name = "tbx_Alarm_File"
        Me.tbx_Alarm_File.Size = New System.Drawing.Size(250, 23)
        Me.tbx_Alarm_File.TabIndex = 14
        Me.tbx_Alarm_File.Text = "   "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(25, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "スタートアップ"
        '
        'cbx_ログ記録
        '
        Me.cbx_ログ記録.Location = New System.Drawing.Point(247, 132)
        Me.cbx_ログ記録.Name = "cbx_ログ記録"
        Me.cbx_ログ記録.Size = New System.Drawing.Size(125, 21)
        Me.cbx_ログ記録.TabIndex = 8
        Me.cbx_ログ記録.Text = "ログに記録しない"
        Me.cbx_ログ記録.UseVisualStyleBackColor = True
        '
        'cbx_自動起動
        '
        Me.cbx_自動起動.Location = New System.Drawing.Point(247, 42)
        Me.cbx_自動起動.Name = "cbx_自動起動"
        Me.cbx_自動起動.Size = New System.Drawing.Size(125, 21)
        Me.cbx_自動起動.TabIndex = 2
        Me.cbx_自動起動.Text = "自動的に起動する"
        Me.cbx_自動起動.UseVisualStyleBackColor = True
        '
        'cbx_自動削除
        '
        Me.cbx_自動削除.Location = New System.Drawing.Point(247, 193)
        Me.cbx_自動削除.Name = "cbx_自動削除"
        Me.cbx_自動削除.Size = New System.Drawing.Size(152, 21)
        Me.cbx_自動削除.TabIndex = 12
        Me.cbx_自動削除.Text = "自動的に削除する"
        Me.cbx_自動削除.UseVisualStyleBackColor = True
        '
        'cbx_スケジュール表示
        '
        Me.cbx_スケジュール表示.Location = New System.Drawing.Point(247, 70)
        Me.cbx_スケジュール表示.Name = "cbx_スケジュール表示"
        Me.cbx_スケジュール表示.Size = New System.Drawing.Size(213, 21)
        Me.cbx_スケジュール表示.TabIndex = 4
        Me.cbx_スケジュール表示.Text = "今日のスケジュールを表示する"
        Me.cbx_スケジュール表示.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(60, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "TaskClock 起動時に"
        '
        'frm_Setting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.LemonChiffon
        Me.ClientSize = New System.Drawing.Size(484, 368)
        Me.Controls.Add(Me.cbx_スケジュール表示)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbx_自動削除)
        Me.Controls.Add(Me.cbx_自動起動)
        Me.Controls.Add(Me.cbx_ログ記録)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmd_File_Browse)
        Me.Controls.Add(Me.cmd_Sound_Test)
        Me.Controls.Add(Me.tbx_Alarm_File)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbx_Elapse_Days)
        Me.Controls.Add(Me.tbx_Minimum_Seconds)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.cmd_Cansel)
        Me.Controls.Add(Me.cmd_Save)
        Me.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " 各種設定"
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbx_Elapse_Days As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbx_Minimum_Seconds As System.Windows.Forms.TextBox
    Friend WithEvents cmd_Cansel As System.Windows.Forms.Button
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmd_File_Browse As System.Windows.Forms.Button
    Friend WithEvents cmd_Sound_Test As System.Windows.Forms.Button
    Friend WithEvents tbx_Alarm_File As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbx_ログ記録 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx_自動起動 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx_自動削除 As System.Windows.Forms.CheckBox
    Friend WithEvents cbx_スケジュール表示 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
