''' <summary>
''' Drives the stopwatch column of the main grid: a left click starts or stops timing, the
''' right-click menu pauses and resumes, and stopping or switching tasks writes a TC_Log row unless
''' the run is below the set minimum. Wait pumps messages so the program's timers tick between
''' clicks, and the alarm test checks frm_Alarm, the player and the next alarm time.
''' </summary>
Public Class StopwatchTests

    <Fact>
    Public Sub Stopping_or_switching_a_timed_task_writes_its_log_row()
        RunUI(Sub()
                  Dim main = StartApp()
                  main.Menu_Log.PerformClick()            ' the list stays open while the task is timed
                  ClickCell(main.dgv_Task, "MyWatch", 0)
                  ' ■ while the task is timed; the status bar shows its name.
                  Assert.Equal("■", main.dgv_Task("MyWatch", 0).Value)
                  Assert.Equal("会議", main.slbl_TaskName.Text)
                  Wait(1500)
                  ' After 1.5 s the elapsed cell shows whole seconds only.
                  Assert.Equal("00:00:01", main.dgv_Task("Elapse", 0).Value)
                  ClickCell(main.dgv_Task, "MyWatch", 0)
                  Assert.Equal("▶", main.dgv_Task("MyWatch", 0).Value)
                  ' Starting row 1 and then clicking row 0 stops row 1 and logs it, leaving row 0
                  ' timed and not yet logged, hence two rows.
                  ClickCell(main.dgv_Task, "MyWatch", 1)
                  ClickCell(main.dgv_Task, "MyWatch", 0)
                  Assert.Equal("▶", main.dgv_Task("MyWatch", 1).Value)

                  ' rowid keeps insertion order: task 001's run first, then 002's.
                  Dim log = Query("SELECT * FROM TC_Log ORDER BY rowid")
                  Assert.Equal(2, log.Rows.Count)
                  Dim row = log.Rows(0)
                  Assert.Equal({"1", "", "001", "会議", Date.Now.ToString("yyyy/MM/dd"), "00:00:01"},
                               {row("UserID"), row("Target"), row("TaskID"), row("TaskName"), row("StopDate"), row("Elapse")})
                  ' The start time is stored as HH:mm:ss.
                  Assert.Matches("^\d\d:\d\d:\d\d$", CStr(row("StartTime")))
                  Assert.Equal("002", log.Rows(1)("TaskID"))
                  main.Menu_Log.PerformClick()
                  ' The list opened at the start now shows both rows.
                  Assert.Equal(2, Global.TaskClock.My.MyProject.Forms.frm_Log_Display.dgv_Log.RowCount)
              End Sub)
    End Sub

    <Fact>
    Public Sub Pause_is_left_out_of_the_elapsed_time()
        RunUI(Sub()
                  Dim main = StartApp()
                  ClickCell(main.dgv_Task, "MyWatch", 0)
                  Wait(1500)
                  ClickCell(main.dgv_Task, "MyWatch", 0, MouseButtons.Right)
                  Assert.True(main.ContextMenu_MyWatch.Visible)
                  ' Resume is disabled while the task runs.
                  Assert.False(main.ContextMenu_Watch_Resume.Enabled)
                  main.ContextMenu_Watch_Pause.PerformClick()
                  Assert.Equal("△", main.dgv_Task("MyWatch", 0).Value)
                  Wait(2100)
                  main.ContextMenu_Watch_Resume.PerformClick()
                  ClickCell(main.dgv_Task, "MyWatch", 0)
                  Assert.Equal("00:00:01", Query("SELECT Elapse FROM TC_Log").Rows(0)(0))
              End Sub)
    End Sub

    <Fact>
    Public Sub Task_shorter_than_the_minimum_is_not_logged()
        RunUI(Sub()
                  ' With a 10-second minimum, a start and an immediate stop write nothing.
                  Dim main = StartApp("UPDATE TC_Setting SET Set_YesNo = '1', Set_Integer1 = 10 WHERE Set_Name = 'Minimum_Rec';")
                  ClickCell(main.dgv_Task, "MyWatch", 0)
                  ClickCell(main.dgv_Task, "MyWatch", 0)
                  Assert.Equal(0, Query("SELECT * FROM TC_Log").Rows.Count)
              End Sub)
    End Sub

    <Fact>
    Public Sub Alarm_opens_frm_Alarm_with_the_sound_and_通知不要_ends_the_repeats()
        RunUI(Sub()
                  Dim alarm_At = Date.Now.AddMinutes(-3)
                  Dim main = StartApp($"UPDATE TC_Task SET Alarm = '1' WHERE ID = 1; UPDATE TC_Task SET AlarmTime_HH = '{alarm_At:HH}', AlarmTime_mm = '{alarm_At:mm}', Alarm_Interval = '1' WHERE ID = 2;")
                  Dim started = Date.Now
                  ClickCell(main.dgv_Task, "MyWatch", 0)
                  ' The first five characters hold the next alarm time as HH:mm.
                  Assert.Equal(started.AddMinutes(1).ToString("HH:mm"), main.slbl_AlarmTime.Text.Substring(0, 5))
                  ClickCell(main.dgv_Task, "MyWatch", 1)
                  Wait(1200)
                  Dim alarm = Global.TaskClock.My.MyProject.Forms.frm_Alarm
                  Assert.True(alarm.Visible)
                  Assert.Equal({"資料作成", main.slbl_StartTime.Text, alarm_At.ToString("HH:mm") & " のアラーム時刻です"},
                               {alarm.lbl_TaskName.Text, alarm.lbl_StartTime.Text, alarm.lbl_AlarmMsg.Text})
                  Assert.Equal("TC_Ringin.wav", main.AxWindowsMediaPlayer1.URL)
                  Assert.True(main.AxWindowsMediaPlayer1.Ctlcontrols.IsPlaying)
                  Dim next_Alarm = Date.Parse(main.slbl_AlarmTime.Text)     ' 過ぎた時刻は一度だけ鳴り、次は先の時刻
                  ' After ringing for the past time, the next alarm lies within the one-minute
                  ' interval from now.
                  Assert.InRange(next_Alarm, Date.Now, Date.Now.AddMinutes(1))
                  Assert.True(main.is_Continue_Alarm)
                  ' 通知不要 ends the repeats, stops the sound and shows its text in the status bar.
                  alarm.cmd_NoAlarm.PerformClick()
                  Assert.False(main.is_Continue_Alarm)
                  Assert.Equal("通知不要", main.slbl_AlarmTime.Text)
                  Assert.False(main.AxWindowsMediaPlayer1.Ctlcontrols.IsPlaying)
              End Sub)
    End Sub

End Class
