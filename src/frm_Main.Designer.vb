Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.menu_ファイル = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Log = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_DB_Backup = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_DB_Restore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_終了 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_スケジュール = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Schedule_Today = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Display_Schedule = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_TC_Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_option = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Manual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_TC_Version = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_PC_Information = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_License = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_LiveUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Menu_Question = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_Task_Cnt = New System.Windows.Forms.ToolStripMenuItem()
        Me.Msg_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmb_Minutes = New System.Windows.Forms.ComboBox()
        Me.cmb_Interval = New System.Windows.Forms.ComboBox()
        Me.cmb_Time = New System.Windows.Forms.ComboBox()
        Me.BGWorker_Log_Display = New System.ComponentModel.BackgroundWorker()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Stop_Watch = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.BGWorker_LiveUpdate = New System.ComponentModel.BackgroundWorker()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.slbl_Today = New System.Windows.Forms.ToolStripStatusLabel()
        Me.slbl_Time = New System.Windows.Forms.ToolStripStatusLabel()
        Me.slbl_TaskName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.slbl_Title_Start = New System.Windows.Forms.ToolStripStatusLabel()
        Me.slbl_StartTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.slbl_AlarmTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.slbl_Title_Alarm = New System.Windows.Forms.ToolStripStatusLabel()
        Me.slbl_Msg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.dgv_Task = New System.Windows.Forms.DataGridView()
        Me.lbl_UserID = New System.Windows.Forms.Label()
        Me.ContextMenu_Task = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenu_タスクの追加 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_タスクの削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_削除の取り消し = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_MyWatch = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenu_Watch_Pause = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_Watch_Resume = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Task, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenu_Task.SuspendLayout()
        Me.ContextMenu_MyWatch.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_ファイル, Me.menu_スケジュール, Me.menu_設定, Me.menu_option, Me.menu_Task_Cnt})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(684, 32)
        Me.MenuStrip1.Stretch = False
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'menu_ファイル
        '
        Me.menu_ファイル.AutoToolTip = True
        Me.menu_ファイル.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Log, Me.ToolStripSeparator4, Me.Menu_DB_Backup, Me.Menu_DB_Restore, Me.ToolStripSeparator3, Me.Menu_終了})
        Me.menu_ファイル.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.menu_ファイル.Name = "menu_ファイル"
        Me.menu_ファイル.Size = New System.Drawing.Size(85, 28)
        Me.menu_ファイル.Text = "ファイル(&F)"
        Me.menu_ファイル.ToolTipText = "ログの表示、タスクの管理を行います。"
        '
        'Menu_Log
        '
        Me.Menu_Log.AutoToolTip = True
        Me.Menu_Log.Image = CType(resources.GetObject("Menu_Log.Image"), System.Drawing.Image)
        Me.Menu_Log.Name = "Menu_Log"
        Me.Menu_Log.Size = New System.Drawing.Size(191, 26)
        Me.Menu_Log.Text = "ログ(&L)"
        Me.Menu_Log.ToolTipText = "ログの表示、削除、エクスポートを行います。"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(188, 6)
        '
        'Menu_DB_Backup
        '
        Me.Menu_DB_Backup.Image = CType(resources.GetObject("Menu_DB_Backup.Image"), System.Drawing.Image)
        Me.Menu_DB_Backup.Name = "Menu_DB_Backup"
        Me.Menu_DB_Backup.Size = New System.Drawing.Size(191, 26)
        Me.Menu_DB_Backup.Text = "DB バックアップ(&B)"
        '
        'Menu_DB_Restore
        '
        Me.Menu_DB_Restore.Image = CType(resources.GetObject("Menu_DB_Restore.Image"), System.Drawing.Image)
        Me.Menu_DB_Restore.Name = "Menu_DB_Restore"
        Me.Menu_DB_Restore.Size = New System.Drawing.Size(191, 26)
        Me.Menu_DB_Restore.Text = "DB リストア(&R)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(188, 6)
        '
        'Menu_終了
        '
        Me.Menu_終了.AutoToolTip = True
        Me.Menu_終了.Image = CType(resources.GetObject("Menu_終了.Image"), System.Drawing.Image)
        Me.Menu_終了.Name = "Menu_終了"
        Me.Menu_終了.Size = New System.Drawing.Size(191, 26)
        Me.Menu_終了.Text = "終了(&X)"
        Me.Menu_終了.ToolTipText = "Task Clock を終了します。"
        '
        'menu_スケジュール
        '
        Me.menu_スケジュール.AutoToolTip = True
        Me.menu_スケジュール.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Schedule_Today, Me.Menu_Display_Schedule})
        Me.menu_スケジュール.Name = "menu_スケジュール"
        Me.menu_スケジュール.Size = New System.Drawing.Size(109, 28)
        Me.menu_スケジュール.Text = "スケジュール(&P)"
        Me.menu_スケジュール.ToolTipText = "スケジュールの表示／更新を行います。"
        '
        'Menu_Schedule_Today
        '
        Me.Menu_Schedule_Today.Image = My.Resources.Resources.Clock_01
        Me.Menu_Schedule_Today.Name = "Menu_Schedule_Today"
        Me.Menu_Schedule_Today.Size = New System.Drawing.Size(188, 26)
        Me.Menu_Schedule_Today.Text = "今日のスケジュール"
        '
        'Menu_Display_Schedule
        '
        Me.Menu_Display_Schedule.Image = CType(resources.GetObject("Menu_Display_Schedule.Image"), System.Drawing.Image)
        Me.Menu_Display_Schedule.Name = "Menu_Display_Schedule"
        Me.Menu_Display_Schedule.Size = New System.Drawing.Size(188, 26)
        Me.Menu_Display_Schedule.Text = "表示・更新(&D)"
        Me.Menu_Display_Schedule.ToolTipText = "スケジュールの表示、更新（追加／修正／削除）を行います。"
        '
        'menu_設定
        '
        Me.menu_設定.AutoToolTip = True
        Me.menu_設定.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_TC_Settings})
        Me.menu_設定.Name = "menu_設定"
        Me.menu_設定.Padding = New System.Windows.Forms.Padding(8, 0, 4, 0)
        Me.menu_設定.Size = New System.Drawing.Size(66, 28)
        Me.menu_設定.Text = "設定(&S)"
        Me.menu_設定.ToolTipText = "Task Clock の各種設定を行います。"
        '
        'Menu_TC_Settings
        '
        Me.Menu_TC_Settings.AutoToolTip = True
        Me.Menu_TC_Settings.Image = My.Resources.Resources.Settings
        Me.Menu_TC_Settings.Name = "Menu_TC_Settings"
        Me.Menu_TC_Settings.Size = New System.Drawing.Size(200, 26)
        Me.Menu_TC_Settings.Text = "Task Clock の設定(&S)"
        Me.Menu_TC_Settings.ToolTipText = "Task Clock の各種設定を行います。"
        '
        'menu_option
        '
        Me.menu_option.AutoToolTip = True
        Me.menu_option.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_Manual, Me.ToolStripSeparator1, Me.Menu_TC_Version, Me.Menu_PC_Information, Me.ToolStripSeparator2, Me.Menu_License, Me.ToolStripSeparator6, Me.Menu_LiveUpdate, Me.ToolStripSeparator5, Me.Menu_Question})
        Me.menu_option.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.menu_option.Name = "menu_option"
        Me.menu_option.Padding = New System.Windows.Forms.Padding(8, 0, 4, 0)
        Me.menu_option.Size = New System.Drawing.Size(103, 28)
        Me.menu_option.Text = "オプション(&O)"
        Me.menu_option.ToolTipText = "操作マニュアル、バージョン、ライセンス情報などを表示したり、ライブアップデートな" &
    "どを行います。"
        '
        'Menu_Manual
        '
        Me.Menu_Manual.AutoToolTip = True
        Me.Menu_Manual.Image = My.Resources.Resources.PDF
        Me.Menu_Manual.Name = "Menu_Manual"
        Me.Menu_Manual.Size = New System.Drawing.Size(228, 22)
        Me.Menu_Manual.Text = "操作マニュアル(&M)"
        Me.Menu_Manual.ToolTipText = "操作マニュアルを表示します。"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(225, 6)
        '
        'Menu_TC_Version
        '
        Me.Menu_TC_Version.AutoToolTip = True
        Me.Menu_TC_Version.Image = My.Resources.Resources.Clock_01
        Me.Menu_TC_Version.Name = "Menu_TC_Version"
        Me.Menu_TC_Version.Size = New System.Drawing.Size(228, 22)
        Me.Menu_TC_Version.Text = "TaskClock のバージョン(&T)"
        Me.Menu_TC_Version.ToolTipText = "Task Clock のバージョンを表示します。"
        '
        'Menu_PC_Information
        '
        Me.Menu_PC_Information.AutoToolTip = True
        Me.Menu_PC_Information.Image = CType(resources.GetObject("Menu_PC_Information.Image"), System.Drawing.Image)
        Me.Menu_PC_Information.Name = "Menu_PC_Information"
        Me.Menu_PC_Information.Size = New System.Drawing.Size(228, 22)
        Me.Menu_PC_Information.Text = "PC 情報(&I)"
        Me.Menu_PC_Information.ToolTipText = "Windows のバージョンを表示します。"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(225, 6)
        '
        'Menu_License
        '
        Me.Menu_License.AutoToolTip = True
        Me.Menu_License.Image = CType(resources.GetObject("Menu_License.Image"), System.Drawing.Image)
        Me.Menu_License.Name = "Menu_License"
        Me.Menu_License.Size = New System.Drawing.Size(228, 22)
        Me.Menu_License.Text = "ライセンス情報(&L)"
        Me.Menu_License.ToolTipText = "ライセンスの状況を表示します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ライセンスキーの登録もここから行います。"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(225, 6)
        '
        'Menu_LiveUpdate
        '
        Me.Menu_LiveUpdate.Image = CType(resources.GetObject("Menu_LiveUpdate.Image"), System.Drawing.Image)
        Me.Menu_LiveUpdate.Name = "Menu_LiveUpdate"
        Me.Menu_LiveUpdate.Size = New System.Drawing.Size(228, 22)
        Me.Menu_LiveUpdate.Text = "ライブアップデート(&U)"
        Me.Menu_LiveUpdate.ToolTipText = "Task Clock を自動バージョンアップできます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ライセンスが登録されている場合のみ実行できます。"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(225, 6)
        '
        'Menu_Question
        '
        Me.Menu_Question.AutoToolTip = True
        Me.Menu_Question.Image = CType(resources.GetObject("Menu_Question.Image"), System.Drawing.Image)
        Me.Menu_Question.Name = "Menu_Question"
        Me.Menu_Question.ShowShortcutKeys = False
        Me.Menu_Question.Size = New System.Drawing.Size(228, 22)
        Me.Menu_Question.Text = "お問い合わせ(&Q)"
        Me.Menu_Question.ToolTipText = "サンプル工房のお問い合わせ先を表示します。"
        '
        'menu_Task_Cnt
        '
        Me.menu_Task_Cnt.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.menu_Task_Cnt.Margin = New System.Windows.Forms.Padding(150, 0, 0, 0)
        Me.menu_Task_Cnt.Name = "menu_Task_Cnt"
        Me.menu_Task_Cnt.Size = New System.Drawing.Size(64, 28)
        Me.menu_Task_Cnt.Text = "タスク数"
        '
        'cmb_Minutes
        '
        Me.cmb_Minutes.BackColor = System.Drawing.Color.Wheat
        Me.cmb_Minutes.DropDownWidth = 60
        Me.cmb_Minutes.FormattingEnabled = True
        Me.cmb_Minutes.IntegralHeight = False
        Me.cmb_Minutes.Items.AddRange(New Object() {"", "5", "10", "15", "20", "30", "45", "60", "90", "120", "240"})
        Me.cmb_Minutes.Location = New System.Drawing.Point(16, 22)
        Me.cmb_Minutes.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_Minutes.Name = "cmb_Minutes"
        Me.cmb_Minutes.Size = New System.Drawing.Size(53, 23)
        Me.cmb_Minutes.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmb_Minutes, "時刻を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "時は 00～23、分は 00～59 の範囲です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定しない場合は、文字を削除してください。")
        '
        'cmb_Interval
        '
        Me.cmb_Interval.BackColor = System.Drawing.Color.Wheat
        Me.cmb_Interval.DropDownWidth = 60
        Me.cmb_Interval.FormattingEnabled = True
        Me.cmb_Interval.IntegralHeight = False
        Me.cmb_Interval.Items.AddRange(New Object() {"", "1", "2", "3", "5", "10", "15", "20", "30", "45", "60"})
        Me.cmb_Interval.Location = New System.Drawing.Point(144, 22)
        Me.cmb_Interval.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_Interval.Name = "cmb_Interval"
        Me.cmb_Interval.Size = New System.Drawing.Size(53, 23)
        Me.cmb_Interval.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmb_Interval, "時刻を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "時は 00～23、分は 00～59 の範囲です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定しない場合は、文字を削除してください。")
        '
        'cmb_Time
        '
        Me.cmb_Time.BackColor = System.Drawing.Color.Wheat
        Me.cmb_Time.DropDownWidth = 70
        Me.cmb_Time.FormattingEnabled = True
        Me.cmb_Time.IntegralHeight = False
        Me.cmb_Time.Items.AddRange(New Object() {"", "00:00", "00:15", "00:30", "00:45", "01:00", "01:15", "01:30", "01:45", "02:00", "02:15", "02:30", "02:45", "03:00", "03:15", "03:30", "03:45", "04:00", "04:15", "04:30", "04:45", "05:00", "05:15", "05:30", "05:45", "06:00", "06:15", "06:30", "06:45", "07:00", "07:15", "07:30", "07:45", "08:00", "08:15", "08:30", "08:45", "09:00", "09:15", "09:30", "09:45", "10:00", "10:15", "10:30", "10:45", "11:00", "11:15", "11:30", "11:45", "12:00", "12:15", "12:30", "12:45", "13:00", "13:15", "13:30", "13:45", "14:00", "14:15", "14:30", "14:45", "15:00", "15:15", "15:30", "15:45", "16:00", "16:15", "16:30", "16:45", "17:00", "17:15", "17:30", "17:45", "18:00", "18:15", "18:30", "18:45", "19:00", "19:15", "19:30", "19:45", "20:00", "20:15", "20:30", "20:45", "21:00", "21:15", "21:30", "21:45", "22:00", "22:15", "22:30", "22:45", "23:00", "23:15", "23:30", "23:45"})
        Me.cmb_Time.Location = New System.Drawing.Point(74, 22)
        Me.cmb_Time.Margin = New System.Windows.Forms.Padding(2)
        Me.cmb_Time.MaxDropDownItems = 10
        Me.cmb_Time.Name = "cmb_Time"
        Me.cmb_Time.Size = New System.Drawing.Size(59, 23)
        Me.cmb_Time.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmb_Time, "時刻を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "時は 00～23、分は 00～59 の範囲です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定しない場合は、文字を削除してください。")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Stop_Watch
        '
        Me.Stop_Watch.Interval = 1000
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.slbl_Today, Me.slbl_Time, Me.slbl_TaskName, Me.slbl_Title_Start, Me.slbl_StartTime, Me.slbl_AlarmTime, Me.slbl_Title_Alarm, Me.slbl_Msg})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 237)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 10, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(684, 24)
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'slbl_Today
        '
        Me.slbl_Today.AutoToolTip = True
        Me.slbl_Today.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.slbl_Today.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.slbl_Today.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.slbl_Today.Name = "slbl_Today"
        Me.slbl_Today.Size = New System.Drawing.Size(32, 19)
        Me.slbl_Today.Text = "日付"
        Me.slbl_Today.ToolTipText = "今日の日付"
        '
        'slbl_Time
        '
        Me.slbl_Time.AutoToolTip = True
        Me.slbl_Time.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.slbl_Time.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.slbl_Time.ForeColor = System.Drawing.Color.Black
        Me.slbl_Time.Name = "slbl_Time"
        Me.slbl_Time.Size = New System.Drawing.Size(72, 19)
        Me.slbl_Time.Text = "HH:mm:ss"
        Me.slbl_Time.ToolTipText = "現在時刻"
        '
        'slbl_TaskName
        '
        Me.slbl_TaskName.BackColor = System.Drawing.Color.GreenYellow
        Me.slbl_TaskName.Font = New System.Drawing.Font("メイリオ", 8.0!)
        Me.slbl_TaskName.Margin = New System.Windows.Forms.Padding(20, 3, 0, 2)
        Me.slbl_TaskName.Name = "slbl_TaskName"
        Me.slbl_TaskName.Size = New System.Drawing.Size(62, 19)
        Me.slbl_TaskName.Text = "TaskName"
        Me.slbl_TaskName.ToolTipText = "Start しているタスク名"
        '
        'slbl_Title_Start
        '
        Me.slbl_Title_Start.AutoToolTip = True
        Me.slbl_Title_Start.BackColor = System.Drawing.Color.White
        Me.slbl_Title_Start.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.slbl_Title_Start.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.slbl_Title_Start.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.slbl_Title_Start.Name = "slbl_Title_Start"
        Me.slbl_Title_Start.Size = New System.Drawing.Size(50, 19)
        Me.slbl_Title_Start.Text = "開始 = "
        '
        'slbl_StartTime
        '
        Me.slbl_StartTime.AutoToolTip = True
        Me.slbl_StartTime.BackColor = System.Drawing.Color.White
        Me.slbl_StartTime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.slbl_StartTime.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.slbl_StartTime.ForeColor = System.Drawing.Color.Blue
        Me.slbl_StartTime.Name = "slbl_StartTime"
        Me.slbl_StartTime.Size = New System.Drawing.Size(72, 19)
        Me.slbl_StartTime.Text = "HH:mm:ss"
        Me.slbl_StartTime.ToolTipText = "タスクが Start した時刻"
        '
        'slbl_AlarmTime
        '
        Me.slbl_AlarmTime.ActiveLinkColor = System.Drawing.Color.Blue
        Me.slbl_AlarmTime.AutoToolTip = True
        Me.slbl_AlarmTime.BackColor = System.Drawing.Color.White
        Me.slbl_AlarmTime.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.slbl_AlarmTime.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.slbl_AlarmTime.ForeColor = System.Drawing.Color.Red
        Me.slbl_AlarmTime.Name = "slbl_AlarmTime"
        Me.slbl_AlarmTime.Size = New System.Drawing.Size(72, 19)
        Me.slbl_AlarmTime.Text = "HH:mm:ss"
        Me.slbl_AlarmTime.ToolTipText = "アラーム予定時刻"
        '
        'slbl_Title_Alarm
        '
        Me.slbl_Title_Alarm.AutoToolTip = True
        Me.slbl_Title_Alarm.BackColor = System.Drawing.Color.Transparent
        Me.slbl_Title_Alarm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.slbl_Title_Alarm.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.slbl_Title_Alarm.ForeColor = System.Drawing.Color.Red
        Me.slbl_Title_Alarm.Margin = New System.Windows.Forms.Padding(6, 3, 0, 2)
        Me.slbl_Title_Alarm.Name = "slbl_Title_Alarm"
        Me.slbl_Title_Alarm.Size = New System.Drawing.Size(104, 19)
        Me.slbl_Title_Alarm.Text = "（アラーム時刻）"
        '
        'slbl_Msg
        '
        Me.slbl_Msg.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.slbl_Msg.Name = "slbl_Msg"
        Me.slbl_Msg.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.slbl_Msg.RightToLeftAutoMirrorImage = True
        Me.slbl_Msg.Size = New System.Drawing.Size(380, 17)
        Me.slbl_Msg.Text = "コード、タスク名の「右」クリックでタスクの追加・削除ができます。"
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(602, 2)
        Me.AxWindowsMediaPlayer1.Margin = New System.Windows.Forms.Padding(2)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(48, 20)
        Me.AxWindowsMediaPlayer1.TabIndex = 5
        '
        'dgv_Task
        '
        Me.dgv_Task.AllowUserToAddRows = False
        Me.dgv_Task.AllowUserToDeleteRows = False
        Me.dgv_Task.AllowUserToResizeColumns = False
        Me.dgv_Task.AllowUserToResizeRows = False
        Me.dgv_Task.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgv_Task.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv_Task.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Task.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Task.Location = New System.Drawing.Point(0, 32)
        Me.dgv_Task.Margin = New System.Windows.Forms.Padding(2)
        Me.dgv_Task.MultiSelect = False
        Me.dgv_Task.Name = "dgv_Task"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        Me.dgv_Task.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgv_Task.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_Task.RowTemplate.Height = 21
        Me.dgv_Task.Size = New System.Drawing.Size(684, 205)
        Me.dgv_Task.TabIndex = 0
        '
        'lbl_UserID
        '
        Me.lbl_UserID.AutoSize = True
        Me.lbl_UserID.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_UserID.Font = New System.Drawing.Font("メイリオ", 8.0!)
        Me.lbl_UserID.ForeColor = System.Drawing.Color.Maroon
        Me.lbl_UserID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_UserID.Location = New System.Drawing.Point(370, 2)
        Me.lbl_UserID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_UserID.MinimumSize = New System.Drawing.Size(30, 10)
        Me.lbl_UserID.Name = "lbl_UserID"
        Me.lbl_UserID.Size = New System.Drawing.Size(44, 17)
        Me.lbl_UserID.TabIndex = 7
        Me.lbl_UserID.Text = "UserID"
        Me.lbl_UserID.Visible = False
        '
        'ContextMenu_Task
        '
        Me.ContextMenu_Task.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenu_Task.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenu_タスクの追加, Me.ContextMenu_タスクの削除, Me.ContextMenu_削除の取り消し})
        Me.ContextMenu_Task.Name = "ContextMenuStrip1"
        Me.ContextMenu_Task.Size = New System.Drawing.Size(154, 82)
        '
        'ContextMenu_タスクの追加
        '
        Me.ContextMenu_タスクの追加.Image = CType(resources.GetObject("ContextMenu_タスクの追加.Image"), System.Drawing.Image)
        Me.ContextMenu_タスクの追加.Name = "ContextMenu_タスクの追加"
        Me.ContextMenu_タスクの追加.Size = New System.Drawing.Size(153, 26)
        Me.ContextMenu_タスクの追加.Text = "タスクの追加"
        '
        'ContextMenu_タスクの削除
        '
        Me.ContextMenu_タスクの削除.Image = CType(resources.GetObject("ContextMenu_タスクの削除.Image"), System.Drawing.Image)
        Me.ContextMenu_タスクの削除.Name = "ContextMenu_タスクの削除"
        Me.ContextMenu_タスクの削除.Size = New System.Drawing.Size(153, 26)
        Me.ContextMenu_タスクの削除.Text = "タスクの削除"
        '
        'ContextMenu_削除の取り消し
        '
        Me.ContextMenu_削除の取り消し.Image = CType(resources.GetObject("ContextMenu_削除の取り消し.Image"), System.Drawing.Image)
        Me.ContextMenu_削除の取り消し.Name = "ContextMenu_削除の取り消し"
        Me.ContextMenu_削除の取り消し.Size = New System.Drawing.Size(153, 26)
        Me.ContextMenu_削除の取り消し.Text = "削除の取り消し"
        '
        'ContextMenu_MyWatch
        '
        Me.ContextMenu_MyWatch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenu_Watch_Pause, Me.ContextMenu_Watch_Resume})
        Me.ContextMenu_MyWatch.Name = "ContextMenu_MyWatch"
        Me.ContextMenu_MyWatch.Size = New System.Drawing.Size(123, 48)
        '
        'ContextMenu_Watch_Pause
        '
        Me.ContextMenu_Watch_Pause.Name = "ContextMenu_Watch_Pause"
        Me.ContextMenu_Watch_Pause.Size = New System.Drawing.Size(122, 22)
        Me.ContextMenu_Watch_Pause.Text = "一時停止"
        '
        'ContextMenu_Watch_Resume
        '
        Me.ContextMenu_Watch_Resume.Name = "ContextMenu_Watch_Resume"
        Me.ContextMenu_Watch_Resume.Size = New System.Drawing.Size(122, 22)
        Me.ContextMenu_Watch_Resume.Text = "再開"
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(684, 261)
        Me.Controls.Add(Me.dgv_Task)
        Me.Controls.Add(Me.cmb_Time)
        Me.Controls.Add(Me.cmb_Interval)
        Me.Controls.Add(Me.cmb_Minutes)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lbl_UserID)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MinimumSize = New System.Drawing.Size(700, 300)
        Me.Name = "frm_Main"
        Me.Text = "frm_Main"
        Me.ToolTip1.SetToolTip(Me, "「右」クリックでタスクの追加／削除します。")
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Task, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenu_Task.ResumeLayout(False)
        Me.ContextMenu_MyWatch.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
