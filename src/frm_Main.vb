Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing the components throws, so the
        ' form's own handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' may already be finalized, so components is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these items; Menu_DB_Restore is wired to
    ''' Menu_DB_Restore_Click further down.
    ''' </summary>
    Friend WithEvents ContextMenu_Watch_Pause As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Watch_Resume As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_DB_Restore As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Created on first use by prc_DB_Connect_Open and closed in frm_Main_FormClosing; every
    ''' command in this class runs on this one connection.
    ''' </summary>
    Public db_Connect As OleDbConnection      ' DBﾌﾟﾛﾊﾞｲﾀﾞ（パラメータには接続先を設定：DBのパス）

    ''' <summary>
    ''' db_Com and db_Read are reused by each query method, and each method closes db_Read before
    ''' returning, so the shared connection is free for the next command.
    ''' </summary>
    Dim db_Com As OleDbCommand                ' SQL文にDBの接続先情報を元に実行指示を送る
    Dim db_Read As OleDbDataReader            ' SQL文実行後の取得データを格納
    Dim str_SQL As String                     ' Select文（データ読み込み条件）
    ''' <summary>
    ''' Taken from the first row of TC_User and used as the filter for settings, tasks and logs, so
    ''' it must be loaded before any of those queries run.
    ''' </summary>
    Public str_UserID As String
    Public str_UserName As String
    Dim dAdp As OleDbDataAdapter              ' SQLの結果をoDS.Tablesに格納する
    Dim int_Log_件数 As Integer
    ''' <summary>
    ''' prc_TC_Task_Select replaces dSet and dTable on each call; prc_dgv_Task_Fill uses dRow as its
    ''' loop variable, so after filling it refers to the last task row.
    ''' </summary>
    Public dSet As DataSet
    Public dTable As DataTable
    Public dRow As DataRow                     ' タスク一覧レコード

    Dim str_TaskID As String
    Dim str_TaskName As String
    Dim str_Alarm As String
    Dim str_AlarmTime_HH As String
    Dim str_AlarmTime_mm As String
    Dim str_Comment As String
    Dim int_Max_ID As Integer

    Dim str_Enter As String
    Dim str_Leave As String

    ''' <summary>
    ''' dgv_myRow is the row of the latest click or of the row being saved, while
    ''' dgv_MyWatch_Clicked_Row stays fixed on the timed row from start until stop, and the stop,
    ''' tick and alarm code all read it.
    ''' </summary>
    Dim dgv_myRow As Integer
    Dim dgv_myCol As Integer
    Dim dgv_MyWatch_Clicked_Row As Integer
    ''' <summary>
    ''' Raised around bulk row adds and removals, so row-state events caused by code can be told
    ''' apart from user edits.
    ''' </summary>
    Dim is_RowStateChanged_Ignore As Boolean
    Dim int_Prior_Row As Integer
    Public is_Running As Boolean
    Dim is_ContextMenu_Task_Show As Boolean
    ''' <summary>
    ''' The click handler selects this index in cmb_Time after prc_Get_Near_Time has run.
    ''' </summary>
    Dim cmb_Time_Index As Integer
    Dim is_ComboBox_Visible As Boolean
    ''' <summary>
    ''' Set to True just before code changes the cmb_Time selection, so that change is not written
    ''' into the cell.
    ''' </summary>
    Dim is_Key_UpDown As Boolean

    ''' <summary>
    ''' Relative to dgv_Task, because the context menu is shown with the grid as its owner.
    ''' </summary>
    Dim clickPoint As Point                   ' 右クリック時のマウス座標を与える
    ''' <summary>
    ''' Declaring the field creates no instance; it stays Nothing until a hit test result is
    ''' assigned to it.
    ''' </summary>
    Dim HTI As DataGridView.HitTestInfo       ' DataGridView.HitTestInfoをインスタンス化

    ''' <summary>
    ''' Full dates are kept, so a task timed across midnight still gives a positive elapsed span.
    ''' </summary>
    Dim dt_Start_DateTime As DateTime         ' スタート時刻（年月日を含む）
    Dim dt_Stop_DateTime As DateTime          ' ストップ時刻（年月日を含む）
    Dim str_Elapse As String                  ' 経過時間（例：00:00:28）
    ''' <summary>
    ''' Read at stop time when the task is still paused, to add the unfinished pause to
    ''' lng_Pause_Seconds.
    ''' </summary>
    Dim dt_Pause_DateTime As DateTime         ' 一時停止開始時刻
    Dim dt_Resume_DateTime As DateTime        ' 一時停止終了時刻
    ''' <summary>
    ''' An Integer holds up to 2,147,483,647 seconds, about 68 years, so any single elapsed span
    ''' fits.
    ''' </summary>
    Dim int_Elapse_Seconds As Integer         ' カレンダー間秒数（経過時間）秒
    Dim lng_Seconds As Long

    ''' <summary>
    ''' These hold the hours, minutes and seconds split from a second count, for example 3725
    ''' seconds gives 1, 2 and 5, shown as 01:02:05.
    ''' </summary>
    Dim int_hh As Integer
    Dim int_mm As Integer
    Dim int_ss As Integer
    Dim str_hh As String
    Dim str_mm As String
    Dim str_ss As String                      ' 経過時間の秒部分

    ''' <summary>
    ''' Set when a task starts; Timer1_Tick then moves it forward in steps of ts_Interval_mm.
    ''' </summary>
    Dim dt_AlarmTime As DateTime              ' タスクのアラーム開始時刻

    ''' <summary>
    ''' Process.Start can return Nothing when the shell hands the file to a viewer that is already
    ''' running, so this field may not refer to a live process.
    ''' </summary>
    Friend WithEvents myProcess As Process

    ''' <summary>
    ''' Window bounds read from the registry; the Setting pair is loaded from TC_Setting instead and
    ''' updated after the settings dialog closes.
    ''' </summary>
    Public Log_Location_X As Integer
    Public Log_Location_Y As Integer
    Public Log_Size_W As Integer
    Public Log_Size_H As Integer
    Public Main_Location_X As Integer
    Public Main_Location_Y As Integer
    Public Main_Size_W As Integer
    Public Main_Size_H As Integer
    Public Schedule_Location_X As Integer
    Public Schedule_Location_Y As Integer
    Public Schedule_Size_W As Integer
    Public Schedule_Size_H As Integer
    Public Setting_Location_X As Integer
    Public Setting_Location_Y As Integer

    ''' <summary>
    ''' True while an alarm is pending for the timed task; Timer1_Tick also requires is_Running
    ''' before it rings.
    ''' </summary>
    Public is_Continue_Alarm As Boolean       ' アラームが鳴り続ける状態の真・偽
    ''' <summary>
    ''' This player has no window of its own, unlike AxWindowsMediaPlayer1, which sits on the form.
    ''' </summary>
    Public mediaPlayer As WMPLib.WindowsMediaPlayer

    ''' <summary>
    ''' An interval of 15 minutes is a span of 900 seconds, so adding it to a DateTime moves it 15
    ''' minutes ahead.
    ''' </summary>
    Dim ts_Interval_mm As TimeSpan            ' 間隔（単位：分）

    Dim int_Alarm As Integer                  ' アラーム設定中の変数
    Dim int_AlarmTime_HH As Integer           ' アラーム開始時刻時間帯(0 - 23)
    Dim int_AlarmTime_mm As Integer           ' アラーム開始時刻分帯(0 - 59)
    Dim str_Temp As String
    ''' <summary>
    ''' The check routines raise this flag; fnc_TC_Task_Save clears it before checking each row.
    ''' </summary>
    Public is_Error_Exist As Boolean          ' DBエラーが発生して処理を抜けた時Trueに設定 

    Dim str_Delete_Date As String             ' タスクを削除する最も古い日付
    Dim int_Delete_Cnt As Integer             ' バックアップ後タスクログを削除する処理の件数

    Dim Log_Elapsed_Days As Integer

    Public bln_Minimum_Rec As Boolean         ' 最小記録時間に満たないタスクは記録しない
    Public int_Minimum_Rec_Seconds As Integer ' 最小記録時間（秒）
    Public bln_Log_Delete_Yes As Boolean      ' 古いログを終了時に自動削除する
    Public int_Elapse_Days As Integer         ' 自動削除の基準日数
    Public str_Alarm_File As String           ' アラーム用サウンドファイル
    ''' <summary>
    ''' Reset to 0 at each start and subtracted in prc_Elapse_Set, so pauses in one run never reduce
    ''' another run's time.
    ''' </summary>
    Dim lng_Pause_Seconds As Long             ' 一時停止していた秒数（経過時間に含めない）

    '-------------------------------- 起動 ----------------------------------------------------

    Private Sub frm_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.AutoSize = False                     ' Mono は AutoSize のフォームでドッキングした子をレイアウトしない
        NotifyIcon1.Icon = Me.Icon              ' アイコンのない NotifyIcon はトレイに表示されない
        ' Set runs before Get so the keys that Get and later registry reads expect already exist.
        cls_Registry.prc_Set_Registry()         ' 初回はレジストリの既定値を作成
        cls_Registry.prc_Get_Registry()         ' ウィンドウ位置とタイトル

        ' The order matters: the connection must be open before any select, str_UserID must be
        ' read before the settings and task queries that filter by it, and dTable must be filled
        ' before the grid is built from it.
        prc_DB_Connect_Open()
        prc_TC_User_Select()
        prc_TC_Setting_Select()
        prc_TC_Task_Select()
        prc_dgv_Task_Fill()
        cmb_Minutes.Visible = False             ' アラーム選択はクリックしたセルの上に出す
        cmb_Time.Visible = False
        cmb_Interval.Visible = False
        ' The handler ignores sender and e, so Nothing is fine here; is_Running is still False at
        ' load, so only the clock labels are set.
        Timer1_Tick(Nothing, Nothing)           ' 時計をすぐに表示
        ' bln_Schedule_Display_Yes was just loaded by prc_TC_Setting_Select, which is why that
        ' call comes first.
        If frm_Setting.bln_Schedule_Display_Yes Then prc_Form_Show(frm_Schedule, "Schedule")  ' 今日のスケジュール
        prc_Trial_Check()
    End Sub

    ' 未登録ユーザーの試用期間（初回起動から14日）が過ぎていればライセンス登録へ。登録されなければ終了する
    Private Sub prc_Trial_Check()
        ' The key is opened read-only and closed once FirstRun is read; DateTime.Parse throws if
        ' the stored text is not a date in the current culture.
        With cls_Registry
            .regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(.regOpenSubKey, False)
            .str_FirstRunDate = .regkey.GetValue("FirstRun")
            .regkey.Close()
            ' AndAlso skips the date test for a registered copy; otherwise a first run at 09:00 on
            ' some day ends the trial at 09:00 fourteen days later.
            .is_Trial_Over = fnc_LicenseHold() <> "Genuine" AndAlso DateTime.Parse(.str_FirstRunDate).AddDays(14) < DateTime.Now
            If .is_Trial_Over Then
                frm_License_Regist.ShowDialog()
                ' ShowDialog returns only after the registration form closes, so the license is
                ' read again and the program stays open only if the registry now holds Genuine.
                If fnc_LicenseHold() <> "Genuine" Then Me.Close()
            End If
        End With
    End Sub

    ' レジストリのライセンス状態（"Trial" または登録後の "Genuine"）
    Private Function fnc_LicenseHold() As String
        ' A missing LicenseHold value comes back as Nothing, which VB compares as an empty string,
        ' so callers treat it as not registered.
        cls_Registry.regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cls_Registry.regOpenSubKey, False)
        cls_Registry.str_LicenseHold = cls_Registry.regkey.GetValue("LicenseHold")
        cls_Registry.regkey.Close()
        Return cls_Registry.str_LicenseHold
    End Function

    Public Sub prc_DB_Connect_Open()
        If db_Connect Is Nothing Then
            ' The relative file name resolves against the process's current directory, and the ACE
            ' OLE DB provider must be installed for Open to succeed.
            db_Connect = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=TC_DB.accdb")
        End If
        ' Opening only from the Closed state lets this be called again without error and reuses an
        ' open connection.
        If db_Connect.State = ConnectionState.Closed Then db_Connect.Open()
    End Sub

    Private Sub prc_TC_User_Select()
        ' Only the first row is read; with an empty table str_UserID keeps its earlier value and
        ' every user-filtered query uses that.
        db_Com = New OleDbCommand("SELECT UserID, UserName FROM TC_User", db_Connect)
        db_Read = db_Com.ExecuteReader
        If db_Read.Read Then
            str_UserID = db_Read.GetString(0)
            str_UserName = db_Read.GetString(1)
        End If
        db_Read.Close()
        lbl_UserID.Text = str_UserID
    End Sub

    ' ユーザーの TC_Setting を各フォームが参照する値に読み込む
    Private Sub prc_TC_Setting_Select()
        ' OleDb binds ? placeholders by position, so the parameter name is ignored and the order
        ' of Add calls is what matters.
        db_Com = New OleDbCommand("SELECT Set_Name, Set_YesNo, Set_Integer1, Set_Text1, Set_Integer2 FROM TC_Setting WHERE UserID = ?", db_Connect)
        db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = str_UserID
        db_Read = db_Com.ExecuteReader
        While db_Read.Read
            ' Each row holds one named setting; names not listed below are skipped. A Set_YesNo
            ' text of "0" means off and any other text means on.
            Select Case db_Read.GetString(0)
                Case "Minimum_Rec"
                    bln_Minimum_Rec = db_Read.GetString(1) <> "0"
                    int_Minimum_Rec_Seconds = CInt(db_Read.GetValue(2))
                Case "Log_Delete"
                    bln_Log_Delete_Yes = db_Read.GetString(1) <> "0"
                    int_Elapse_Days = CInt(db_Read.GetValue(2))
                Case "Alarm_File"
                    str_Alarm_File = db_Read.GetString(3)
                    ' An empty file name falls back to the default sound, which is also a relative
                    ' path.
                    If str_Alarm_File = "" Then str_Alarm_File = "TC_Ringin.wav"
                Case "Schedule_Display"
                    ' Written into the default frm_Setting instance so Load can read it before
                    ' that form has been shown.
                    frm_Setting.bln_Schedule_Display_Yes = db_Read.GetString(1) <> "0"
                Case "Setting_Location"
                    Setting_Location_X = CInt(db_Read.GetValue(2))
                    Setting_Location_Y = CInt(db_Read.GetValue(4))
            End Select
        End While
        db_Read.Close()
    End Sub

    Public Sub prc_TC_Task_Select()
        ' ORDER BY ID keeps the grid rows in ID order; because the connection is already open,
        ' Fill leaves it open.
        str_SQL = "SELECT * FROM TC_Task WHERE UserID = ? ORDER BY ID"
        dAdp = New OleDbDataAdapter(str_SQL, db_Connect)
        dAdp.SelectCommand.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = str_UserID
        dSet = New DataSet
        dAdp.Fill(dSet, "TC_Task")
        dTable = dSet.Tables("TC_Task")
    End Sub

    ' タスク一覧を dgv_Task に表示（列は初回のみ作成）
    Public Sub prc_dgv_Task_Fill()
        ' Held True until the end of this method so the row adds below are marked as coming from
        ' code.
        is_RowStateChanged_Ignore = True
        ' Columns are built on the first call only; later calls reuse them and add rows after any
        ' already in the grid.
        If dgv_Task.Columns.Count = 0 Then
            ' The two arrays are parallel: Columns.Add pairs each name with the header at the same
            ' index, and since the grid starts with no columns, index i is also the new column's
            ' index.
            Dim col_Name() As String = {"ID", "UserID", "MyWatch", "TaskID", "TaskName", "Elapse", "Alarm_Minutes", "Alarm_Time", "Alarm_Interval", "Comment", "Status"}
            Dim col_Header() As String = {"ID", "UserID", "計測", "コード", "タスク名", "経過時間", "何分後", "時刻", "間隔(分)", "コメント", "状態"}
            For i = 0 To col_Name.Length - 1
                dgv_Task.Columns.Add(col_Name(i), col_Header(i))
                dgv_Task.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            dgv_Task.Columns("ID").Visible = False
            dgv_Task.Columns("UserID").Visible = False
            ' The mark in this column changes only through clicks, never by typing.
            dgv_Task.Columns("MyWatch").ReadOnly = True
            dgv_Task.Columns("TaskName").Width = 180
            dgv_Task.Columns("Comment").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End If

        For Each dRow In dTable.Rows
            Dim i As Integer = dgv_Task.Rows.Add()
            dgv_Task("ID", i).Value = dRow("ID")
            dgv_Task("UserID", i).Value = dRow("UserID")
            ' "▶" marks a task that can be started; prc_Watch_Start sets "■" for the running task,
            ' and "△" marks a paused one when stopping.
            dgv_Task("MyWatch", i).Value = "▶"
            dgv_Task("TaskID", i).Value = dRow("TaskID")
            dgv_Task("TaskName", i).Value = dRow("TaskName")
            dgv_Task("Elapse", i).Value = ""
            dgv_Task("Alarm_Minutes", i).Value = dRow("Alarm")
            ' IsDBNull is tested first and OrElse stops there, because comparing DBNull with ""
            ' would throw; "09" and "30" become "09:30".
            If IsDBNull(dRow("AlarmTime_HH")) OrElse dRow("AlarmTime_HH") = "" Then
                dgv_Task("Alarm_Time", i).Value = ""
            Else
                dgv_Task("Alarm_Time", i).Value = dRow("AlarmTime_HH") & ":" & dRow("AlarmTime_mm")
            End If
            dgv_Task("Alarm_Interval", i).Value = dRow("Alarm_Interval")
            dgv_Task("Comment", i).Value = dRow("Comment")
            ' An empty status means unchanged; fnc_TC_Task_Save acts on "追加", "修正" and "削除".
            dgv_Task("Status", i).Value = String.Empty
            dgv_Task("Elapse", i).ReadOnly = True
            dgv_Task("Status", i).ReadOnly = True
            dgv_Task("Elapse", i).Style.BackColor = Color.Gainsboro
            dgv_Task("Status", i).Style.BackColor = Color.Gainsboro
        Next
        ' Run after all rows are added so later string tests such as = "▶" or <> "" never meet
        ' Nothing or DBNull.
        prc_Task_Zero_Protect()
        menu_Task_Cnt.Text = "タスク数 = " & dgv_Task.RowCount.ToString
        dgv_Task.ClearSelection()
        is_RowStateChanged_Ignore = False
    End Sub

    ' dbNull値保護：空のセルを "" にする
    Private Sub prc_Task_Zero_Protect()
        For Each row As DataGridViewRow In dgv_Task.Rows
            For Each cell As DataGridViewCell In row.Cells
                ' For example a Comment stored as DBNull becomes "", so Value <> "" tests behave
                ' as for an empty entry.
                If cell.Value Is Nothing OrElse IsDBNull(cell.Value) Then cell.Value = ""
            Next
        Next
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        slbl_Today.Text = Date.Now.ToShortDateString
        slbl_Time.Text = Format(Date.Now, "HH:mm:ss")

        ' アラーム：計測中のタスクのアラーム時刻になった
        If is_Running AndAlso is_Continue_Alarm AndAlso DateTime.Now >= dt_AlarmTime Then
            ' Loop mode is set before URL so the sound repeats from its first play.
            AxWindowsMediaPlayer1.settings.setMode("loop", True)
            AxWindowsMediaPlayer1.URL = str_Alarm_File
            ' The name comes from the timed row, not the clicked one, since the user may have
            ' clicked elsewhere since the start.
            frm_Alarm.lbl_TaskName.Text = dgv_Task("TaskName", dgv_MyWatch_Clicked_Row).Value
            frm_Alarm.lbl_StartTime.Text = Format(dt_Start_DateTime, "HH:mm:ss")
            frm_Alarm.lbl_AlarmMsg.Text = Format(dt_AlarmTime, "HH:mm") & " のアラーム時刻です"
            ' Show is not modal, so Timer1 keeps ticking while the alarm window is open.
            frm_Alarm.Show()
            If ts_Interval_mm > TimeSpan.Zero Then      ' 間隔の指定があれば次のアラーム（過ぎた時刻は飛ばす）
                ' Skips times already past: alarm 10:00, interval 15 minutes and now 10:32 step to
                ' 10:15, 10:30 and then 10:45, which becomes the next alarm; the loop ends because
                ' the interval is above zero.
                Do While dt_AlarmTime <= DateTime.Now
                    dt_AlarmTime = dt_AlarmTime + ts_Interval_mm
                Loop
                slbl_AlarmTime.Text = Format(dt_AlarmTime, "HH:mm:ss")
            Else
                ' Without an interval the alarm rings once per run.
                is_Continue_Alarm = False
            End If
        End If
    End Sub

    '-------------------------------- ストップウォッチ ----------------------------------------------------

    Private Sub prc_MyWatch_Click(e As MouseEventArgs)
        ' HTI was set by dgv_Task_MouseClick just before this call.
        dgv_myRow = HTI.RowIndex
        If e.Button = MouseButtons.Right Then          ' 計測中のタスクは一時停止・再開
            ' The pause and resume menu appears only on the running task's row; a right click
            ' never starts or stops timing.
            If is_Running AndAlso dgv_myRow = dgv_MyWatch_Clicked_Row Then ContextMenu_MyWatch.Show(dgv_Task, New Point(e.X, e.Y))
            Exit Sub
        End If
        ' Rows marked for deletion cannot be timed.
        If dgv_Task("Status", dgv_myRow).Value = "削除" Then Exit Sub

        ' A "▶" row starts; any other mark ("■" or "△") can only be on the timed row, so clicking
        ' it stops that task.
        If dgv_Task("MyWatch", dgv_myRow).Value = "▶" Then
            ' Stopping first writes the earlier task's log row before the start overwrites the
            ' shared start time and row.
            If is_Running Then prc_Watch_Stop() ' 別のタスクを計測中なら先に止める
            prc_Watch_Start()
        Else
            prc_Watch_Stop()
        End If
    End Sub

    Private Sub prc_Watch_Start()
        dt_Start_DateTime = DateTime.Now
        ' Clears pause time left from the previous run before any elapsed time is computed.
        lng_Pause_Seconds = 0
        dgv_MyWatch_Clicked_Row = dgv_myRow
        int_Prior_Row = dgv_myRow
        dgv_Task("MyWatch", dgv_myRow).Value = "■"
        dgv_Task("MyWatch", dgv_myRow).Style.BackColor = Color.Red
        slbl_TaskName.Text = dgv_Task("TaskName", dgv_myRow).Value
        slbl_StartTime.Text = Format(dt_Start_DateTime, "HH:mm:ss")

        ' アラーム時刻：何分後、または時刻（HH:mm）
        is_Continue_Alarm = True
        ' Minutes take precedence over a clock time: start 13:20 with "30" gives 13:50. A clock
        ' time is set on the start's date, so 09:00 after a 13:20 start is already due and the
        ' next tick rings.
        If dgv_Task("Alarm_Minutes", dgv_myRow).Value <> "" Then
            dt_AlarmTime = dt_Start_DateTime.AddMinutes(Val(dgv_Task("Alarm_Minutes", dgv_myRow).Value))
        ElseIf dgv_Task("Alarm_Time", dgv_myRow).Value <> "" Then
            dt_AlarmTime = DateTime.Parse(dt_Start_DateTime.ToShortDateString & " " & dgv_Task("Alarm_Time", dgv_myRow).Value)
        Else
            is_Continue_Alarm = False
        End If
        ' Val("") is 0, giving TimeSpan.Zero and no repeat; "15" gives a 15-minute step.
        ts_Interval_mm = TimeSpan.FromMinutes(Val(dgv_Task("Alarm_Interval", dgv_myRow).Value))
        slbl_AlarmTime.Text = If(is_Continue_Alarm, Format(dt_AlarmTime, "HH:mm:ss"), "")

        dgv_Task("Elapse", dgv_myRow).Value = "00:00:00"
        ' From here Stop_Watch_Tick refreshes the Elapse cell until prc_Watch_Stop.
        Stop_Watch.Start()
        is_Running = True
    End Sub

    Private Sub prc_Watch_Stop()
        ' The stop time is taken once so the elapsed time and the logged StopDate and StopTime
        ' agree.
        dt_Stop_DateTime = DateTime.Now
        Stop_Watch.Stop()
        If dgv_Task("MyWatch", dgv_MyWatch_Clicked_Row).Value = "△" Then   ' 一時停止中に止めた
            ' A pause begun at 10:10 and still active at a 10:25 stop adds 900 seconds, so that
            ' span is not counted as work.
            lng_Pause_Seconds += DateDiff(DateInterval.Second, dt_Pause_DateTime, dt_Stop_DateTime)
        End If
        ' Fills int_Elapse_Seconds and str_Elapse, which the minimum check and the INSERT below
        ' use.
        prc_Elapse_Set(dt_Stop_DateTime)
        dgv_Task("MyWatch", dgv_MyWatch_Clicked_Row).Value = "▶"
        ' The hidden ID cell of the same row is never colored, so copying its back color undoes
        ' the red running mark.
        dgv_Task("MyWatch", dgv_MyWatch_Clicked_Row).Style.BackColor = dgv_Task("ID", dgv_MyWatch_Clicked_Row).Style.BackColor
        is_Running = False
        ' Cleared here so Timer1_Tick cannot ring for a task that is no longer timed.
        is_Continue_Alarm = False

        ' 最小記録時間に満たないタスクは記録しない
        If bln_Minimum_Rec AndAlso int_Elapse_Seconds < int_Minimum_Rec_Seconds Then Exit Sub

        ' Parameters below are added in the same order as these placeholders; Target is stored as
        ' an empty string.
        str_SQL = "INSERT INTO TC_Log (UserID, Target, TaskID, TaskName, StartDate, StartTime, StopDate, StopTime, Elapse, Comment) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        db_Com = New OleDbCommand(str_SQL, db_Connect)
        db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = str_UserID
        db_Com.Parameters.Add("@Target", OleDbType.WChar, 10).Value = ""
        db_Com.Parameters.Add("@TaskID", OleDbType.WChar, 6).Value = dgv_Task("TaskID", dgv_MyWatch_Clicked_Row).Value
        db_Com.Parameters.Add("@TaskName", OleDbType.WChar, 255).Value = dgv_Task("TaskName", dgv_MyWatch_Clicked_Row).Value
        ' Dates are written year first in a fixed width, so text comparison orders them like
        ' dates, which prc_Log_Delete depends on.
        db_Com.Parameters.Add("@StartDate", OleDbType.WChar, 10).Value = Format(dt_Start_DateTime, "yyyy/MM/dd")
        db_Com.Parameters.Add("@StartTime", OleDbType.WChar, 10).Value = Format(dt_Start_DateTime, "HH:mm:ss")
        db_Com.Parameters.Add("@StopDate", OleDbType.WChar, 10).Value = Format(dt_Stop_DateTime, "yyyy/MM/dd")
        db_Com.Parameters.Add("@StopTime", OleDbType.WChar, 10).Value = Format(dt_Stop_DateTime, "HH:mm:ss")
        db_Com.Parameters.Add("@Elapse", OleDbType.WChar, 12).Value = str_Elapse
        db_Com.Parameters.Add("@Comment", OleDbType.WChar, 255).Value = dgv_Task("Comment", dgv_MyWatch_Clicked_Row).Value
        db_Com.ExecuteNonQuery()
    End Sub

    ' 開始から dt_Until までの秒数から一時停止を除き、hh:mm:ss にして経過時間のセルへ
    Private Sub prc_Elapse_Set(dt_Until As DateTime)
        ' Start 10:00:00, until 11:02:30 and 300 paused seconds give 3750 - 300 = 3450, which
        ' splits into 0 hours, 57 minutes and 30 seconds, shown as "00:57:30".
        int_Elapse_Seconds = DateDiff(DateInterval.Second, dt_Start_DateTime, dt_Until) - lng_Pause_Seconds
        ' Hours are not wrapped at 24, so 90000 seconds shows as "25:00:00".
        int_hh = int_Elapse_Seconds \ 3600
        int_mm = (int_Elapse_Seconds Mod 3600) \ 60
        int_ss = int_Elapse_Seconds Mod 60
        str_Elapse = Format(int_hh, "00") & ":" & Format(int_mm, "00") & ":" & Format(int_ss, "00")
        dgv_Task("Elapse", dgv_MyWatch_Clicked_Row).Value = str_Elapse
    End Sub

    Private Sub Stop_Watch_Tick(sender As Object, e As EventArgs) Handles Stop_Watch.Tick
        ' While paused the mark is "△", so the shown time stays frozen until timing resumes.
        If dgv_Task("MyWatch", dgv_MyWatch_Clicked_Row).Value = "■" Then prc_Elapse_Set(DateTime.Now)
    End Sub

    Private Sub Menu_Log_Click(sender As Object, e As EventArgs) Handles Menu_Log.Click
        ' A window that is already open has its list read again before it is brought to the front.
        If frm_Log_Display.Visible Then frm_Log_Display.prc_TC_Log_Select()     ' 開いている一覧は読み直す
        prc_Form_Show(frm_Log_Display, "Log")
    End Sub

    Private Sub Menu_Schedule_Click(sender As Object, e As EventArgs) Handles Menu_Display_Schedule.Click, Menu_Schedule_Today.Click
        ' Closing clears Visible, so prc_Form_Show reopens the default instance at its saved place
        ' and the schedule starts again at today.
        If sender Is Menu_Schedule_Today AndAlso frm_Schedule.Visible Then frm_Schedule.Close()   ' 開き直して今日を表示
        prc_Form_Show(frm_Schedule, "Schedule")
    End Sub

    ' 閉じていたウィンドウはレジストリの位置と大きさ（str_Name & "_Location_X" など）で開く
    Private Sub prc_Form_Show(frm As Form, str_Name As String)
        ' Placement is applied only to a hidden window, so an open one is not moved; a missing
        ' registry value converts to 0.
        If Not frm.Visible Then
            cls_Registry.regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cls_Registry.regOpenSubKey, False)
            ' Key names are built from str_Name, so "Log" reads Log_Location_X, Log_Location_Y,
            ' Log_Size_W and Log_Size_H.
            frm.Location = New Point(CInt(cls_Registry.regkey.GetValue(str_Name & "_Location_X")), CInt(cls_Registry.regkey.GetValue(str_Name & "_Location_Y")))
            frm.Size = New Size(CInt(cls_Registry.regkey.GetValue(str_Name & "_Size_W")), CInt(cls_Registry.regkey.GetValue(str_Name & "_Size_H")))
            cls_Registry.regkey.Close()
        End If
        frm.Show()
        frm.Activate()
    End Sub

    ' ウィンドウの位置と大きさをレジストリ（str_Name & "_Location_X" など）へ
    Public Sub prc_Form_Place_Save(frm As Form, str_Name As String)
        ' Opened writable here, unlike the read-only opens elsewhere; values are stored as text
        ' and read back with CInt.
        cls_Registry.regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cls_Registry.regOpenSubKey, True)
        cls_Registry.regkey.SetValue(str_Name & "_Location_X", frm.Location.X.ToString())
        cls_Registry.regkey.SetValue(str_Name & "_Location_Y", frm.Location.Y.ToString())
        cls_Registry.regkey.SetValue(str_Name & "_Size_W", frm.Size.Width.ToString())
        cls_Registry.regkey.SetValue(str_Name & "_Size_H", frm.Size.Height.ToString())
        cls_Registry.regkey.Close()
    End Sub

    Private Sub Menu_DB_Backup_Click(sender As Object, e As EventArgs) Handles Menu_DB_Backup.Click
        cls_DB_BackupRestore.prc_DB_Backup()
    End Sub

    Private Sub Menu_DB_Restore_Click(sender As Object, e As EventArgs) Handles Menu_DB_Restore.Click
        cls_DB_BackupRestore.prc_DB_Restore()
    End Sub

    ''' <summary>
    ''' Both the version and PC information items open the same dialog.
    ''' </summary>
    Private Sub Menu_TC_Version_Click(sender As Object, e As EventArgs) Handles Menu_TC_Version.Click, Menu_PC_Information.Click
        frm_Infomation.ShowDialog()
    End Sub

    Private Sub Menu_TC_Settings_Click(sender As Object, e As EventArgs) Handles Menu_TC_Settings.Click
        ' The saved place is applied before the modal dialog opens and read back after it closes.
        frm_Setting.Location = New Point(Setting_Location_X, Setting_Location_Y)
        frm_Setting.ShowDialog()
        Setting_Location_X = frm_Setting.Left
        Setting_Location_Y = frm_Setting.Top
        frm_Setting.Dispose()                   ' 次回は保存された設定を読み直す
    End Sub

    Private Sub Menu_License_Click(sender As Object, e As EventArgs) Handles Menu_License.Click
        frm_License_Info.ShowDialog()
    End Sub

    ' ライブアップデートはライセンスが登録されている場合のみ
    Private Sub Menu_LiveUpdate_Click(sender As Object, e As EventArgs) Handles Menu_LiveUpdate.Click
        ' The registry is read at click time, so a license registered during this session counts.
        If fnc_LicenseHold() <> "Genuine" Then
            MessageBox.Show("ライブアップデートは、ライセンスが登録されている場合のみ実行できます。", "Task Clock")
            Exit Sub
        End If
        ' IsBusy blocks a second run while the update dialog is still open.
        If Not BGWorker_LiveUpdate.IsBusy Then BGWorker_LiveUpdate.RunWorkerAsync()
    End Sub

    Private Sub BGWorker_LiveUpdate_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGWorker_LiveUpdate.DoWork
        ' DoWork runs on a worker thread; Invoke runs the dialog on the UI thread and blocks the
        ' worker until it closes, keeping IsBusy True meanwhile.
        Me.Invoke(New MethodInvoker(Sub() frm_Live_Update.ShowDialog(Me)))   ' 画面はメインウィンドウのスレッドで
    End Sub

    ' 操作マニュアル（プログラムと同じフォルダーの PDF）を既定のビューアーで開く
    Private Sub Menu_Manual_Click(sender As Object, e As EventArgs) Handles Menu_Manual.Click
        ' StartupPath is the folder of the executable, so the manual is found whatever the current
        ' directory is.
        Dim str_Manual As String = System.IO.Path.Combine(Application.StartupPath, "TaskClock_Manual.pdf")
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then    ' Windows 以外は xdg-open が既定のビューアーで開く
                ' The path is quoted so a folder name with spaces stays one argument.
                myProcess = Process.Start("xdg-open", """" & str_Manual & """")
            Else
                myProcess = Process.Start(str_Manual)
            End If
        Catch ex As Exception
            ' Covers a missing file or no program registered to open PDFs.
            MessageBox.Show("操作マニュアルを開けませんでした。" & vbCr & ex.Message, "Task Clock")
        End Try
    End Sub

    Private Sub Menu_Question_Click(sender As Object, e As EventArgs) Handles Menu_Question.Click
        MessageBox.Show("お問い合わせ先" & vbCr & vbCr & "サンプル工房" & vbCr & "http://www.sample-works.example", "Task Clock")
    End Sub

    '-------------------------------- タスク一覧のクリック ----------------------------------------------------

    Private Sub dgv_Task_MouseClick(sender As Object, e As MouseEventArgs) Handles dgv_Task.MouseClick
        ' The hit test uses grid client coordinates; clicks on headers or empty space are ignored.
        HTI = dgv_Task.HitTest(e.X, e.Y)
        If HTI.Type <> DataGridViewHitTestType.Cell Then Exit Sub
        ' Any open combo is hidden first, so at most one is visible at a time.
        If is_ComboBox_Visible Then prc_ComboBox_Hide()

        Select Case dgv_Task.Columns(HTI.ColumnIndex).Name
            Case "TaskID", "TaskName"
                If e.Button = MouseButtons.Right Then   ' 右クリックでタスクの追加・削除
                    ' A right click does not move the current cell by itself, so it is set here
                    ' for the menu actions.
                    dgv_Task.CurrentCell = dgv_Task(HTI.ColumnIndex, HTI.RowIndex)
                    dgv_myRow = HTI.RowIndex
                    clickPoint = New Point(e.X, e.Y)
                    ContextMenu_Task.Show(dgv_Task, clickPoint)
                End If
            Case "MyWatch"
                prc_MyWatch_Click(e)
            Case "Alarm_Minutes"
                fnc_ComboBox_Show(cmb_Minutes, e)
            Case "Alarm_Time"
                prc_Get_Near_Time()
                ' The combo appears only on a left click in an editable row; the flag is raised
                ' only when the index actually changes, because assigning the same index raises no
                ' SelectedIndexChanged.
                If fnc_ComboBox_Show(cmb_Time, e) AndAlso cmb_Time.SelectedIndex <> cmb_Time_Index Then
                    is_Key_UpDown = True                ' 項目の設定ではセルに書き込まない
                    cmb_Time.SelectedIndex = cmb_Time_Index
                End If
            Case "Alarm_Interval"
                fnc_ComboBox_Show(cmb_Interval, e)
        End Select
    End Sub

    ' 入力可能な行のアラームセルの上にコンボボックスを表示する
    Private Function fnc_ComboBox_Show(cmb As ComboBox, e As MouseEventArgs) As Boolean
        ' Returning False tells the caller nothing was shown, so it must not touch the combo.
        If e.Button <> MouseButtons.Left OrElse dgv_Task.Rows(HTI.RowIndex).ReadOnly Then Return False
        dgv_myRow = HTI.RowIndex
        dgv_myCol = HTI.ColumnIndex
        ' Keeps the cell's value as it was when the combo opened.
        str_Enter = dgv_Task(dgv_myCol, dgv_myRow).Value
        Dim rect As Rectangle = dgv_Task.GetCellDisplayRectangle(dgv_myCol, dgv_myRow, False)
        ' The cell rectangle is relative to the grid, so the grid's Left and Top are added; this
        ' fits when the combo shares the grid's container.
        cmb.Location = New Point(dgv_Task.Left + rect.X, dgv_Task.Top + rect.Y)
        cmb.Width = rect.Width
        cmb.Visible = True
        cmb.BringToFront()
        cmb.Focus()
        is_ComboBox_Visible = True
        Return True
    End Function

    Private Sub prc_ComboBox_Hide()
        cmb_Minutes.Visible = False
        cmb_Time.Visible = False
        cmb_Interval.Visible = False
        is_ComboBox_Visible = False
    End Sub

    '-------------------------------- 保存・終了 ----------------------------------------------------

    ' 追加・修正・削除の行を TC_Task に保存する（チェックで誤りのある行はそのまま残す）
    Private Function fnc_TC_Task_Save() As Boolean
        Dim is_Save_Error As Boolean = False
        ' The loop runs backwards so RemoveAt(i) shifts only rows already handled: deleting row 2
        ' of 5 renumbers rows 3 and 4, which were visited first.
        For i = dgv_Task.RowCount - 1 To 0 Step -1
            ' The current row is also kept in dgv_myRow, since prc_TaskID_Duplicate_Check takes no
            ' row argument.
            dgv_myRow = i
            Select Case dgv_Task("Status", i).Value
                Case "追加", "修正"
                    is_Error_Exist = False
                    prc_TaskID_check(i)
                    ' The duplicate check runs only when the code passed its own check, but every
                    ' other check runs, so one row can collect several errors.
                    If is_Error_Exist = False Then prc_TaskID_Duplicate_Check()
                    prc_TaskName_Check(i)
                    prc_Alarm_Time_Check(i)
                    prc_Alarm_関連_Check(i)
                    If is_Error_Exist Then
                        is_Save_Error = True
                        ' A failed row keeps its status and is tried again on the next save, while
                        ' later rows are still saved.
                        Continue For
                    End If

                    str_TaskID = dgv_Task("TaskID", i).Value
                    str_TaskName = dgv_Task("TaskName", i).Value
                    str_Alarm = dgv_Task("Alarm_Minutes", i).Value
                    ' "09:30" splits into "09" and "30"; an empty time gives two empty strings.
                    str_AlarmTime_HH = Strings.Left(dgv_Task("Alarm_Time", i).Value, 2)
                    str_AlarmTime_mm = Mid(dgv_Task("Alarm_Time", i).Value, 4, 2)
                    str_Comment = dgv_Task("Comment", i).Value
                    If dgv_Task("Status", i).Value = "追加" Then
                        ' Both statements take TaskID through Comment and then ID in the same
                        ' order, and INSERT adds UserID and Display last, so one parameter list
                        ' below serves both.
                        db_Com = New OleDbCommand("INSERT INTO TC_Task (TaskID, TaskName, Alarm, AlarmTime_HH, AlarmTime_mm, Alarm_Interval, Comment, ID, UserID, Display) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", db_Connect)
                    Else
                        db_Com = New OleDbCommand("UPDATE TC_Task SET TaskID = ?, TaskName = ?, Alarm = ?, AlarmTime_HH = ?, AlarmTime_mm = ?, Alarm_Interval = ?, Comment = ? WHERE ID = ?", db_Connect)
                    End If
                    db_Com.Parameters.Add("@TaskID", OleDbType.WChar, 6).Value = str_TaskID
                    db_Com.Parameters.Add("@TaskName", OleDbType.WChar, 255).Value = str_TaskName
                    db_Com.Parameters.Add("@Alarm", OleDbType.WChar, 10).Value = str_Alarm
                    db_Com.Parameters.Add("@AlarmTime_HH", OleDbType.WChar, 2).Value = str_AlarmTime_HH
                    db_Com.Parameters.Add("@AlarmTime_mm", OleDbType.WChar, 2).Value = str_AlarmTime_mm
                    db_Com.Parameters.Add("@Alarm_Interval", OleDbType.WChar, 2).Value = dgv_Task("Alarm_Interval", i).Value
                    db_Com.Parameters.Add("@Comment", OleDbType.WChar, 255).Value = str_Comment
                    ' For UPDATE this is the WHERE key; for a new row it is whatever the hidden ID
                    ' cell holds.
                    db_Com.Parameters.Add("@ID", OleDbType.Integer).Value = CInt(dgv_Task("ID", i).Value)
                    If dgv_Task("Status", i).Value = "追加" Then
                        db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = str_UserID
                        db_Com.Parameters.Add("@Display", OleDbType.Integer).Value = 1
                    End If
                    db_Com.ExecuteNonQuery()
                    ' Clearing the status stops a later save from writing the row again.
                    dgv_Task("Status", i).Value = String.Empty
                Case "削除"
                    db_Com = New OleDbCommand("DELETE FROM TC_Task WHERE ID = ?", db_Connect)
                    db_Com.Parameters.Add("@ID", OleDbType.Integer).Value = CInt(dgv_Task("ID", i).Value)
                    db_Com.ExecuteNonQuery()
                    ' Raised around RemoveAt so the removal is marked as coming from code.
                    is_RowStateChanged_Ignore = True
                    dgv_Task.Rows.RemoveAt(i)
                    is_RowStateChanged_Ignore = False
            End Select
        Next
        Return Not is_Save_Error
    End Function

    ' 基準日数より古いログを削除する
    Private Sub prc_Log_Delete()
        ' With int_Elapse_Days 30 the cutoff is the date 30 days ago; StartDate is compared as
        ' text, which matches date order because both use the same fixed format. A value of 0
        ' keeps only today's logs.
        str_Delete_Date = Format(Date.Now.AddDays(-int_Elapse_Days), "yyyy/MM/dd")
        db_Com = New OleDbCommand("DELETE FROM TC_Log WHERE UserID = ? AND StartDate < ?", db_Connect)
        db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = str_UserID
        db_Com.Parameters.Add("@StartDate", OleDbType.WChar, 10).Value = str_Delete_Date
        ' ExecuteNonQuery returns the number of rows deleted.
        int_Delete_Cnt = db_Com.ExecuteNonQuery()
        Debug.WriteLine("ログ削除件数 = " & int_Delete_Cnt.ToString)
    End Sub

    Private Sub Menu_終了_Click(sender As Object, e As EventArgs) Handles Menu_終了.Click
        Me.Close()
    End Sub

    Private Sub frm_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stopping first inserts the running task's log row while the connection is still open.
        If is_Running Then prc_Watch_Stop()     ' 計測中のタスクを止めて記録する
        If Not fnc_TC_Task_Save() Then         ' 誤りのある行を直せるよう終了しない
            ' Cancel keeps the window open so the marked rows can be corrected; the task stopped
            ' above stays stopped.
            e.Cancel = True
            Exit Sub
        End If
        If bln_Log_Delete_Yes Then prc_Log_Delete()

        ' Bounds are saved only in the normal state, so minimized or maximized sizes never become
        ' the next start's placement.
        If Me.WindowState = FormWindowState.Normal Then prc_Form_Place_Save(Me, "Main")
        db_Connect.Close()
    End Sub

    Private Sub NotifyIcon1_MouseClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseClick
        ' Visible is set before WindowState so a hidden or minimized window comes back at normal
        ' size and gets focus.
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
    End Sub

End Class
