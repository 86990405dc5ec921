<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Schedule_Input
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Schedule_Input))
        Me.btn_確定 = New System.Windows.Forms.Button()
        Me.btn_Cansel = New System.Windows.Forms.Button()
        Me.Lablel1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DTPicker_E_Date = New System.Windows.Forms.DateTimePicker()
        Me.cmb_E_Time = New System.Windows.Forms.ComboBox()
        Me.cmb_S_Time = New System.Windows.Forms.ComboBox()
        Me.DTPicker_S_Date = New System.Windows.Forms.DateTimePicker()
        Me.tbx_ScheduleName = New System.Windows.Forms.TextBox()
        Me.tbx_Remarks = New System.Windows.Forms.TextBox()
        Me.cmb_Time_Interval = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_S_曜日 = New System.Windows.Forms.Label()
        Me.lbl_E_曜日 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_確定
        '
        Me.btn_確定.AutoSize = True
        Me.btn_確定.BackColor = System.Drawing.Color.PaleGreen
        Me.btn_確定.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_確定.Location = New System.Drawing.Point(293, 203)
        Me.btn_確定.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_確定.Name = "btn_確定"
        Me.btn_確定.Size = New System.Drawing.Size(64, 28)
        Me.btn_確定.TabIndex = 7
        Me.btn_確定.Text = "確定"
        Me.ToolTip1.SetToolTip(Me.btn_確定, "上に入力されているデータを確定します。")
        Me.btn_確定.UseVisualStyleBackColor = False
        '
        'btn_Cansel
        '
        Me.btn_Cansel.AutoSize = True
        Me.btn_Cansel.BackColor = System.Drawing.Color.LightGray
        Me.btn_Cansel.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Cansel.Location = New System.Drawing.Point(373, 203)
        Me.btn_Cansel.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Cansel.Name = "btn_Cansel"
        Me.btn_Cansel.Size = New System.Drawing.Size(80, 28)
        Me.btn_Cansel.TabIndex = 8
        Me.btn_Cansel.Text = "キャンセル"
        Me.ToolTip1.SetToolTip(Me.btn_Cansel, "上のデータは無視されます。")
        Me.btn_Cansel.UseVisualStyleBackColor = False
        '
        'Lablel1
        '
        Me.Lablel1.AutoSize = True
        Me.Lablel1.BackColor = System.Drawing.Color.Transparent
        Me.Lablel1.ForeColor = System.Drawing.Color.Black
        Me.Lablel1.Location = New System.Drawing.Point(18, 8)
        Me.Lablel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Lablel1.Name = "Lablel1"
        Me.Lablel1.Size = New System.Drawing.Size(63, 15)
        Me.Lablel1.TabIndex = 3
        Me.Lablel1.Text = "スケジュール"
        '
        'DTPicker_E_Date
        '
        Me.DTPicker_E_Date.CalendarFont = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DTPicker_E_Date.Location = New System.Drawing.Point(250, 116)
        Me.DTPicker_E_Date.Margin = New System.Windows.Forms.Padding(2)
        Me.DTPicker_E_Date.Name = "DTPicker_E_Date"
        Me.DTPicker_E_Date.ShowCheckBox = True
        Me.DTPicker_E_Date.Size = New System.Drawing.Size(137, 23)
        Me.DTPicker_E_Date.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.DTPicker_E_Date, "日付を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "日付を指定しない場合はチェックを外します。")
        '
        'cmb_E_Time
        '
        Me.cmb_E_Time.BackColor = System.Drawing.Color.SeaShell
        Me.cmb_E_Time.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_E_Time.FormattingEnabled = True
        Me.cmb_E_Time.Items.AddRange(New Object() {"", "00:00", "00:15", "00:30", "00:45", "01:00", "01:15", "01:30", "01:45", "02:00", "02:15", "02:30", "02:45", "03:00", "03:15", "03:30", "03:45", "04:00", "04:15", "04:30", "04:45", "05:00", "05:15", "05:30", "05:45", "06:00", "06:15", "06:30", "06:45", "07:00", "07:15", "07:30", "07:45", "08:00", "08:15", "08:30", "08:45", "09:00", "09:15", "09:30", "09:45", "10:00", "10:15", "10:30", "10:45", "11:00", "11:15", "11:30", "11:45", "12:00", "12:15", "12:30", "12:45", "13:00", "13:15", "13:30", "13:45", "14:00", "14:15", "14:30", "14:45", "15:00", "15:15", "15:30", "15:45", "16:00", "16:15", "16:30", "16:45", "17:00", "17:15", "17:30", "17:45", "18:00", "18:15", "18:30", "18:45", "19:00", "19:15", "19:30", "19:45", "20:00", "20:15", "20:30", "20:45", "21:00", "21:15", "21:30", "21:45", "22:00", "22:15", "22:30", "22:45", "23:00", "23:15", "23:30", "23:45"})
        Me.cmb_E_Time.Location = New System.Drawing.Point(388, 115)
        Me.cmb_E_Time.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_E_Time.Name = "cmb_E_Time"
        Me.cmb_E_Time.Size = New System.Drawing.Size(69, 26)
        Me.cmb_E_Time.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmb_E_Time, "時刻を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "時は 00～23、分は 00～59 の範囲です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定しない場合は、文字" &
        "を削除してください。")
        '
        'cmb_S_Time
        '
        Me.cmb_S_Time.BackColor = System.Drawing.Color.SeaShell
        Me.cmb_S_Time.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_S_Time.FormattingEnabled = True
        Me.cmb_S_Time.Items.AddRange(New Object() {"", "00:00", "00:15", "00:30", "00:45", "01:00", "01:15", "01:30", "01:45", "02:00", "02:15", "02:30", "02:45", "03:00", "03:15", "03:30", "03:45", "04:00", "04:15", "04:30", "04:45", "05:00", "05:15", "05:30", "05:45", "06:00", "06:15", "06:30", "06:45", "07:00", "07:15", "07:30", "07:45", "08:00", "08:15", "08:30", "08:45", "09:00", "09:15", "09:30", "09:45", "10:00", "10:15", "10:30", "10:45", "11:00", "11:15", "11:30", "11:45", "12:00", "12:15", "12:30", "12:45", "13:00", "13:15", "13:30", "13:45", "14:00", "14:15", "14:30", "14:45", "15:00", "15:15", "15:30", "15:45", "16:00", "16:15", "16:30", "16:45", "17:00", "17:15", "17:30", "17:45", "18:00", "18:15", "18:30", "18:45", "19:00", "19:15", "19:30", "19:45", "20:00", "20:15", "20:30", "20:45", "21:00", "21:15", "21:30", "21:45", "22:00", "22:15", "22:30", "22:45", "23:00", "23:15", "23:30", "23:45"})
        Me.cmb_S_Time.Location = New System.Drawing.Point(166, 115)
        Me.cmb_S_Time.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_S_Time.Name = "cmb_S_Time"
        Me.cmb_S_Time.Size = New System.Drawing.Size(58, 26)
        Me.cmb_S_Time.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmb_S_Time, "時刻を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "時は 00～23、分は 00～59 の範囲です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定しない場合は、文字" &
        "を削除してください。")
        '
        'DTPicker_S_Date
        '
        Me.DTPicker_S_Date.CalendarFont = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DTPicker_S_Date.CalendarTitleForeColor = System.Drawing.Color.Black
        Me.DTPicker_S_Date.Location = New System.Drawing.Point(27, 116)
        Me.DTPicker_S_Date.Margin = New System.Windows.Forms.Padding(2)
        Me.DTPicker_S_Date.Name = "DTPicker_S_Date"
        Me.DTPicker_S_Date.ShowCheckBox = True
        Me.DTPicker_S_Date.Size = New System.Drawing.Size(137, 23)
        Me.DTPicker_S_Date.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.DTPicker_S_Date, "日付を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "日付を指定しない場合はチェックを外します。")
        '
        'tbx_ScheduleName
        '
        Me.tbx_ScheduleName.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbx_ScheduleName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tbx_ScheduleName.Location = New System.Drawing.Point(17, 25)
        Me.tbx_ScheduleName.Margin = New System.Windows.Forms.Padding(2)
        Me.tbx_ScheduleName.MaxLength = 255
        Me.tbx_ScheduleName.Name = "tbx_ScheduleName"
        Me.tbx_ScheduleName.Size = New System.Drawing.Size(439, 25)
        Me.tbx_ScheduleName.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbx_ScheduleName, "予定・イベントの名称を入力します。")
        '
        'tbx_Remarks
        '
        Me.tbx_Remarks.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.tbx_Remarks.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tbx_Remarks.Location = New System.Drawing.Point(99, 168)
        Me.tbx_Remarks.Margin = New System.Windows.Forms.Padding(2)
        Me.tbx_Remarks.MaxLength = 255
        Me.tbx_Remarks.Name = "tbx_Remarks"
        Me.tbx_Remarks.Size = New System.Drawing.Size(354, 25)
        Me.tbx_Remarks.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbx_Remarks, "備考、コメントを入力します。")
        '
        'cmb_Time_Interval
        '
        Me.cmb_Time_Interval.BackColor = System.Drawing.Color.SeaShell
        Me.cmb_Time_Interval.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb_Time_Interval.FormattingEnabled = True
        Me.cmb_Time_Interval.Items.AddRange(New Object() {"5", "10", "15", "20", "30", "60"})
        Me.cmb_Time_Interval.Location = New System.Drawing.Point(166, 60)
        Me.cmb_Time_Interval.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_Time_Interval.Name = "cmb_Time_Interval"
        Me.cmb_Time_Interval.Size = New System.Drawing.Size(58, 26)
        Me.cmb_Time_Interval.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmb_Time_Interval, "時刻を入力する際に表示される時刻の間隔を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5分、10分、15分、20分、30分、60分刻みを指定できます。")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(395, 98)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 15)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "時刻"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(273, 98)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 15)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "終了日"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(228, 118)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 18)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "～"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(172, 98)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 15)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "時刻"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(50, 98)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 15)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "開始日"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(55, 171)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 15)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "備考："
        '
        'lbl_S_曜日
        '
        Me.lbl_S_曜日.AutoSize = True
        Me.lbl_S_曜日.Location = New System.Drawing.Point(79, 143)
        Me.lbl_S_曜日.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_S_曜日.Name = "lbl_S_曜日"
        Me.lbl_S_曜日.Size = New System.Drawing.Size(66, 15)
        Me.lbl_S_曜日.TabIndex = 20
        Me.lbl_S_曜日.Text = "lbl_S_曜日"
        Me.lbl_S_曜日.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_E_曜日
        '
        Me.lbl_E_曜日.AutoSize = True
        Me.lbl_E_曜日.Location = New System.Drawing.Point(302, 143)
        Me.lbl_E_曜日.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_E_曜日.Name = "lbl_E_曜日"
        Me.lbl_E_曜日.Size = New System.Drawing.Size(65, 15)
        Me.lbl_E_曜日.TabIndex = 21
        Me.lbl_E_曜日.Text = "lbl_E_曜日"
        Me.lbl_E_曜日.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(109, 66)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 15)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "時刻間隔"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(230, 66)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(178, 15)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "「時刻」の間隔・単位を指定できます"
        '
        'frm_Schedule_Input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(482, 237)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmb_Time_Interval)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbx_Remarks)
        Me.Controls.Add(Me.DTPicker_E_Date)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb_E_Time)
        Me.Controls.Add(Me.cmb_S_Time)
        Me.Controls.Add(Me.DTPicker_S_Date)
        Me.Controls.Add(Me.tbx_ScheduleName)
        Me.Controls.Add(Me.Lablel1)
        Me.Controls.Add(Me.btn_Cansel)
        Me.Controls.Add(Me.btn_確定)
        Me.Controls.Add(Me.lbl_E_曜日)
        Me.Controls.Add(Me.lbl_S_曜日)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Schedule_Input"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "　かんたん入力"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_確定 As System.Windows.Forms.Button
    Friend WithEvents btn_Cansel As System.Windows.Forms.Button
    Friend WithEvents Lablel1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tbx_ScheduleName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPicker_E_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_E_Time As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_S_Time As System.Windows.Forms.ComboBox
    Friend WithEvents DTPicker_S_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbx_Remarks As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_S_曜日 As System.Windows.Forms.Label
    Friend WithEvents lbl_E_曜日 As System.Windows.Forms.Label
    Friend WithEvents cmb_Time_Interval As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
