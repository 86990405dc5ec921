''' <summary>
''' Checks that a start fills frm_Main's task grid, its setting fields, title and status bar from
''' the database, and that the Log menu opens frm_Log_Display listing the user's TC_Log rows. Both
''' tests seed extra SQL through StartApp.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_fills_the_grid_and_settings_from_the_database()
        RunUI(Sub()
                  ' The alarm hour and minute are stored in two columns and must show joined as
                  ' 09:30; task ID 2 is the second grid row.
                  Dim main = StartApp("UPDATE TC_Setting SET Set_YesNo = '1', Set_Integer1 = 30 WHERE Set_Name = 'Minimum_Rec';" &
                                      "UPDATE TC_Setting SET Set_YesNo = '1', Set_Integer1 = 20 WHERE Set_Name = 'Log_Delete';" &
                                      "UPDATE TC_Task SET AlarmTime_HH = '09', AlarmTime_mm = '30' WHERE ID = 2;")
                  Assert.Equal(2, main.dgv_Task.RowCount)
                  Assert.Equal("資料作成", main.dgv_Task("TaskName", 1).Value)
                  Assert.Equal("09:30", main.dgv_Task("Alarm_Time", 1).Value)
                  ' ▶ marks a task that is not being timed; StopwatchTests shows ■ while timed and
                  ' △ while paused.
                  Assert.Equal("▶", main.dgv_Task("MyWatch", 0).Value)
                  Assert.True(main.bln_Minimum_Rec)
                  Assert.Equal(30, main.int_Minimum_Rec_Seconds)
                  Assert.True(main.bln_Log_Delete_Yes)
                  Assert.Equal(20, main.int_Elapse_Days)
                  Assert.Equal("TC_Ringin.wav", main.str_Alarm_File)
                  Assert.StartsWith("試用者 さんの TaskClock   ver. ", main.Text)
                  Assert.Equal(Date.Now.ToString("yyyy/MM/dd"), main.slbl_Today.Text)
                  Assert.NotNull(main.NotifyIcon1.Icon)                  ' the tray icon can show and be clicked
                  Dim grid_Width = main.dgv_Task.Width
                  main.Width += 200
                  ' DoEvents lets the layout run before the widths are compared.
                  Application.DoEvents()
                  Assert.Equal(grid_Width + 200, main.dgv_Task.Width)    ' the grid follows the window
              End Sub)
    End Sub

    <Fact>
    Public Sub Log_menu_lists_the_users_log_rows()
        RunUI(Sub()
                  ' One log row for user '1' with an elapsed time of 00:30:00.
                  Dim main = StartApp("INSERT INTO TC_Log VALUES ('1', '', '001', '会議', '2026/12/14', '09:00', '2026/12/14', '09:30', '00:30:00', '');")
                  main.Menu_Log.PerformClick()
                  Dim log = Global.TaskClock.My.MyProject.Forms.frm_Log_Display
                  Assert.True(log.Visible)
                  Assert.Equal(1, log.dgv_Log.RowCount)
                  Assert.Equal("会議", log.dgv_Log("TaskName", 0).Value)
                  Assert.Equal("00:30:00", log.dgv_Log("Elapse", 0).Value)
              End Sub)
    End Sub

End Class
