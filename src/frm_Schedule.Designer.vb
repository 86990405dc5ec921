<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Schedule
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Schedule))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.menu_表示形式 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_標準 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_ガント = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_検索 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_検索_日付のみ = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_検索_時刻のみ = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lbl_Status_MSG_1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmb_Time = New System.Windows.Forms.ComboBox()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.dgv_Schedule = New System.Windows.Forms.DataGridView()
        Me.lbl_Header_Msg = New System.Windows.Forms.Label()
        Me.MonthCalendar2 = New System.Windows.Forms.MonthCalendar()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgv_Schedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_表示形式, Me.menu_検索})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(744, 28)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'menu_表示形式
        '
        Me.menu_表示形式.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_標準, Me.Menu_ガント})
        Me.menu_表示形式.Margin = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.menu_表示形式.Name = "menu_表示形式"
        Me.menu_表示形式.Size = New System.Drawing.Size(84, 24)
        Me.menu_表示形式.Text = "表示形式(&P)"
        '
        'Menu_標準
        '
        Me.Menu_標準.Name = "Menu_標準"
        Me.Menu_標準.Size = New System.Drawing.Size(120, 22)
        Me.Menu_標準.Text = "標準(&S)"
        '
        'Menu_ガント
        '
        Me.Menu_ガント.Name = "Menu_ガント"
        Me.Menu_ガント.Size = New System.Drawing.Size(120, 22)
        Me.Menu_ガント.Text = "ガント(&G)"
        '
        'menu_検索
        '
        Me.menu_検索.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_検索_日付のみ, Me.Menu_検索_時刻のみ})
        Me.menu_検索.Image = CType(resources.GetObject("menu_検索.Image"), System.Drawing.Image)
        Me.menu_検索.Margin = New System.Windows.Forms.Padding(210, 0, 20, 0)
        Me.menu_検索.Name = "menu_検索"
        Me.menu_検索.Size = New System.Drawing.Size(81, 24)
        Me.menu_検索.Text = "検索(&S)"
        '
        'Menu_検索_日付のみ
        '
        Me.Menu_検索_日付のみ.Image = CType(resources.GetObject("Menu_検索_日付のみ.Image"), System.Drawing.Image)
        Me.Menu_検索_日付のみ.Name = "Menu_検索_日付のみ"
        Me.Menu_検索_日付のみ.Size = New System.Drawing.Size(209, 26)
        Me.Menu_検索_日付のみ.Text = "日付のみ（時刻なし）(&D)"
        Me.Menu_検索_日付のみ.ToolTipText = "誕生日など日付だけが入力されているデータを検索します。"
        '
        'Menu_検索_時刻のみ
        '
        Me.Menu_検索_時刻のみ.Image = CType(resources.GetObject("Menu_検索_時刻のみ.Image"), System.Drawing.Image)
        Me.Menu_検索_時刻のみ.Name = "Menu_検索_時刻のみ"
        Me.Menu_検索_時刻のみ.Size = New System.Drawing.Size(209, 26)
        Me.Menu_検索_時刻のみ.Text = "時刻のみ（日付なし）(&T)"
        Me.Menu_検索_時刻のみ.ToolTipText = "時刻だけが入力されているものを検索します。"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl_Status_MSG_1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 191)
        Me.StatusStrip1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.StatusStrip1.MinimumSize = New System.Drawing.Size(740, 50)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 11, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(744, 50)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lbl_Status_MSG_1
        '
        Me.lbl_Status_MSG_1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.lbl_Status_MSG_1.ForeColor = System.Drawing.Color.Black
        Me.lbl_Status_MSG_1.Margin = New System.Windows.Forms.Padding(10, 4, 0, 0)
        Me.lbl_Status_MSG_1.Name = "lbl_Status_MSG_1"
        Me.lbl_Status_MSG_1.Size = New System.Drawing.Size(548, 46)
        Me.lbl_Status_MSG_1.Text = "左のカレンダーで表示したい日付をクリックしてください（ドラッグによる範囲選択もでき" & _
    "ます）。"
        Me.lbl_Status_MSG_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'cmb_Time
        '
        Me.cmb_Time.FormattingEnabled = True
        Me.cmb_Time.Items.AddRange(New Object() {"", "00:00", "00:15", "00:30", "00:45", "01:00", "01:15", "01:30", "01:45", "02:00", "02:15", "02:30", "02:45", "03:00", "03:15", "03:30", "03:45", "04:00", "04:15", "04:30", "04:45", "05:00", "05:15", "05:30", "05:45", "06:00", "06:15", "06:30", "06:45", "07:00", "07:15", "07:30", "07:45", "08:00", "08:15", "08:30", "08:45", "09:00", "09:15", "09:30", "09:45", "10:00", "10:15", "10:30", "10:45", "11:00", "11:15", "11:30", "11:45", "12:00", "12:15", "12:30", "12:45", "13:00", "13:15", "13:30", "13:45", "14:00", "14:15", "14:30", "14:45", "15:00", "15:15", "15:30", "15:45", "16:00", "16:15", "16:30", "16:45", "17:00", "17:15", "17:30", "17:45", "18:00", "18:15", "18:30", "18:45", "19:00", "19:15", "19:30", "19:45", "20:00", "20:15", "20:30", "20:45", "21:00", "21:15", "21:30", "21:45", "22:00", "22:15", "22:30", "22:45", "23:00", "23:15", "23:30", "23:45"})
        Me.cmb_Time.Location = New System.Drawing.Point(588, 2)
        Me.cmb_Time.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_Time.Name = "cmb_Time"
        Me.cmb_Time.Size = New System.Drawing.Size(58, 23)
        Me.cmb_Time.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cmb_Time, "時刻を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "時は 00～23、分は 00～59 の範囲です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定しない場合は、文字を削除してくださ" &
        "い。")
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.BackColor = System.Drawing.Color.White
        Me.MonthCalendar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.MonthCalendar1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MonthCalendar1.Location = New System.Drawing.Point(0, 28)
        Me.MonthCalendar1.Margin = New System.Windows.Forms.Padding(0)
        Me.MonthCalendar1.MaxSelectionCount = 30
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 5
        Me.MonthCalendar1.TitleBackColor = System.Drawing.SystemColors.Control
        Me.MonthCalendar1.TrailingForeColor = System.Drawing.SystemColors.Control
        '
        'dgv_Schedule
        '
        Me.dgv_Schedule.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.dgv_Schedule.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_Schedule.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_Schedule.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Schedule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv_Schedule.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.dgv_Schedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Schedule.GridColor = System.Drawing.Color.Gainsboro
        Me.dgv_Schedule.Location = New System.Drawing.Point(220, 28)
        Me.dgv_Schedule.Margin = New System.Windows.Forms.Padding(0)
        Me.dgv_Schedule.MultiSelect = False
        Me.dgv_Schedule.Name = "dgv_Schedule"
        Me.dgv_Schedule.RowTemplate.Height = 21
        Me.dgv_Schedule.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv_Schedule.Size = New System.Drawing.Size(524, 163)
        Me.dgv_Schedule.TabIndex = 6
        '
        'lbl_Header_Msg
        '
        Me.lbl_Header_Msg.AutoSize = True
        Me.lbl_Header_Msg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Header_Msg.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Header_Msg.Location = New System.Drawing.Point(413, 7)
        Me.lbl_Header_Msg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Header_Msg.Name = "lbl_Header_Msg"
        Me.lbl_Header_Msg.Size = New System.Drawing.Size(99, 15)
        Me.lbl_Header_Msg.TabIndex = 7
        Me.lbl_Header_Msg.Text = "lbl_Header_Msg"
        '
        'MonthCalendar2
        '
        Me.MonthCalendar2.Location = New System.Drawing.Point(316, 82)
        Me.MonthCalendar2.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.MonthCalendar2.Name = "MonthCalendar2"
        Me.MonthCalendar2.TabIndex = 9
        '
        'frm_Schedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(744, 241)
        Me.Controls.Add(Me.lbl_Header_Msg)
        Me.Controls.Add(Me.MonthCalendar2)
        Me.Controls.Add(Me.dgv_Schedule)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cmb_Time)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(760, 280)
        Me.Name = "frm_Schedule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_Calendar"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgv_Schedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents dgv_Schedule As System.Windows.Forms.DataGridView
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents lbl_Status_MSG_1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents menu_表示形式 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_標準 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_ガント As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_検索 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_検索_日付のみ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_検索_時刻のみ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_Header_Msg As System.Windows.Forms.Label
    Friend WithEvents MonthCalendar2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents cmb_Time As System.Windows.Forms.ComboBox
End Class
