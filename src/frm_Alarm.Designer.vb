<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Alarm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Alarm))
        Me.lbl_AlarmMsg = New System.Windows.Forms.Label()
        Me.lbl_StartTime = New System.Windows.Forms.Label()
        Me.lbl_TaskName = New System.Windows.Forms.Label()
        Me.cmd_OK = New System.Windows.Forms.Button()
        Me.lbl_Seconds = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Close_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_TimeNow = New System.Windows.Forms.Label()
        Me.Now_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.cmd_NoAlarm = New System.Windows.Forms.Button()
        Me.FadeOut_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lbl_AlarmMsg
        '
        Me.lbl_AlarmMsg.AutoSize = True
        Me.lbl_AlarmMsg.Font = New System.Drawing.Font("メイリオ", 8.0!)
        Me.lbl_AlarmMsg.ForeColor = System.Drawing.Color.Red
        Me.lbl_AlarmMsg.Location = New System.Drawing.Point(16, 35)
        Me.lbl_AlarmMsg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_AlarmMsg.Name = "lbl_AlarmMsg"
        Me.lbl_AlarmMsg.Size = New System.Drawing.Size(81, 17)
        Me.lbl_AlarmMsg.TabIndex = 1
        Me.lbl_AlarmMsg.Text = "lbl_AlarmMsg"
        '
        'lbl_StartTime
        '
        Me.lbl_StartTime.AutoSize = True
        Me.lbl_StartTime.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lbl_StartTime.Font = New System.Drawing.Font("メイリオ", 8.0!)
        Me.lbl_StartTime.Location = New System.Drawing.Point(78, 64)
        Me.lbl_StartTime.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_StartTime.MinimumSize = New System.Drawing.Size(64, 14)
        Me.lbl_StartTime.Name = "lbl_StartTime"
        Me.lbl_StartTime.Size = New System.Drawing.Size(64, 17)
        Me.lbl_StartTime.TabIndex = 3
        Me.lbl_StartTime.Text = "hh:mm:ss"
        '
        'lbl_TaskName
        '
        Me.lbl_TaskName.AutoSize = True
        Me.lbl_TaskName.BackColor = System.Drawing.Color.GreenYellow
        Me.lbl_TaskName.Font = New System.Drawing.Font("メイリオ", 8.0!)
        Me.lbl_TaskName.Location = New System.Drawing.Point(16, 14)
        Me.lbl_TaskName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_TaskName.Name = "lbl_TaskName"
        Me.lbl_TaskName.Size = New System.Drawing.Size(62, 17)
        Me.lbl_TaskName.TabIndex = 0
        Me.lbl_TaskName.Text = "TaskName"
        '
        'cmd_OK
        '
        Me.cmd_OK.AutoSize = True
        Me.cmd_OK.BackColor = System.Drawing.Color.PaleGreen
        Me.cmd_OK.Font = New System.Drawing.Font("メイリオ", 8.0!)
        Me.cmd_OK.Location = New System.Drawing.Point(173, 87)
        Me.cmd_OK.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(53, 27)
        Me.cmd_OK.TabIndex = 7
        Me.cmd_OK.Text = "OK"
        Me.cmd_OK.UseVisualStyleBackColor = False
        '
        'lbl_Seconds
        '
        Me.lbl_Seconds.AutoSize = True
        Me.lbl_Seconds.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Seconds.ForeColor = System.Drawing.Color.Maroon
        Me.lbl_Seconds.Location = New System.Drawing.Point(146, 3)
        Me.lbl_Seconds.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Seconds.Name = "lbl_Seconds"
        Me.lbl_Seconds.Size = New System.Drawing.Size(47, 15)
        Me.lbl_Seconds.TabIndex = 6
        Me.lbl_Seconds.Text = "second"
        Me.lbl_Seconds.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 8.0!)
        Me.Label1.Location = New System.Drawing.Point(16, 64)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "開始時刻："
        '
        'Close_Timer
        '
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 8.0!)
        Me.Label2.Location = New System.Drawing.Point(16, 86)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "現在時刻："
        '
        'lbl_TimeNow
        '
        Me.lbl_TimeNow.AutoSize = True
        Me.lbl_TimeNow.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.lbl_TimeNow.Location = New System.Drawing.Point(78, 86)
        Me.lbl_TimeNow.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_TimeNow.Name = "lbl_TimeNow"
        Me.lbl_TimeNow.Size = New System.Drawing.Size(67, 15)
        Me.lbl_TimeNow.TabIndex = 5
        Me.lbl_TimeNow.Text = "hh:mm:ss"
        '
        'Now_Timer
        '
        '
        'cmd_NoAlarm
        '
        Me.cmd_NoAlarm.AutoSize = True
        Me.cmd_NoAlarm.BackColor = System.Drawing.Color.MistyRose
        Me.cmd_NoAlarm.Font = New System.Drawing.Font("メイリオ", 8.0!)
        Me.cmd_NoAlarm.Location = New System.Drawing.Point(173, 59)
        Me.cmd_NoAlarm.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.cmd_NoAlarm.Name = "cmd_NoAlarm"
        Me.cmd_NoAlarm.Size = New System.Drawing.Size(62, 27)
        Me.cmd_NoAlarm.TabIndex = 8
        Me.cmd_NoAlarm.Text = "通知不要"
        Me.ToolTip1.SetToolTip(Me.cmd_NoAlarm, "アラーム通知を表示しません。")
        Me.cmd_NoAlarm.UseVisualStyleBackColor = False
        '
        'FadeOut_Timer
        '
        '
        'frm_Alarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(283, 137)
        Me.Controls.Add(Me.cmd_NoAlarm)
        Me.Controls.Add(Me.lbl_TimeNow)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Seconds)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.lbl_TaskName)
        Me.Controls.Add(Me.lbl_StartTime)
        Me.Controls.Add(Me.lbl_AlarmMsg)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Alarm"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " アラーム通知"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_AlarmMsg As System.Windows.Forms.Label
    Friend WithEvents lbl_StartTime As System.Windows.Forms.Label
    Friend WithEvents lbl_TaskName As System.Windows.Forms.Label
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents lbl_Seconds As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Close_Timer As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_TimeNow As System.Windows.Forms.Label
    Friend WithEvents Now_Timer As System.Windows.Forms.Timer
    Friend WithEvents cmd_NoAlarm As System.Windows.Forms.Button
    Friend WithEvents FadeOut_Timer As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
