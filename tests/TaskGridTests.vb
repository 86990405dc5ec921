''' <summary>
''' Edits frm_Main's task grid through clicks, cell edits and context menus, and checks what TC_Task
''' holds after Menu_終了. Rows carry a Status text such as 追加, 修正 or 削除 until exit; field checks
''' refuse a bad cell with a message and a yellow background, and an exit that fails a check leaves
''' the window open and saves nothing.
''' </summary>
Public Class TaskGridTests

    <Fact>
    Public Sub Task_added_by_right_click_is_in_TC_Task_after_exit_and_a_new_start()
        RunUI(Sub()
                  Dim main = StartApp()
                  ' A right click on a cell shows ContextMenu_Task; the added row appears at index
                  ' 0.
                  ClickCell(main.dgv_Task, "TaskID", 0, MouseButtons.Right)
                  Assert.True(main.ContextMenu_Task.Visible)
                  main.ContextMenu_タスクの追加.PerformClick()
                  Assert.Equal("追加", main.dgv_Task("Status", 0).Value)
                  EditCell(main.dgv_Task, "TaskID", 0, "003")
                  EditCell(main.dgv_Task, "TaskName", 0, "設計")
                  ' A click on Alarm_Interval shows cmb_Interval over the cell, and choosing an
                  ' item writes it back into the cell.
                  ClickCell(main.dgv_Task, "Alarm_Interval", 0)
                  Assert.True(main.cmb_Interval.Visible)
                  main.cmb_Interval.SelectedItem = "15"
                  Assert.Equal("15", main.dgv_Task("Alarm_Interval", 0).Value)
                  ClickCell(main.dgv_Task, "MyWatch", 0)                ' timed, then paused: it can't be deleted
                  ClickCell(main.dgv_Task, "MyWatch", 0, MouseButtons.Right)
                  main.ContextMenu_Watch_Pause.PerformClick()
                  ClickCell(main.dgv_Task, "TaskName", 0, MouseButtons.Right)
                  Assert.False(main.ContextMenu_タスクの削除.Enabled)
                  main.Menu_終了.PerformClick()

                  Dim row = Query("SELECT * FROM TC_Task WHERE TaskID = '003'").Rows(0)
                  ' The new row takes ID 3, after the seeded 1 and 2; SQLite integers come back as
                  ' Long.
                  Assert.Equal(3L, row("ID"))
                  Assert.Equal("設計", row("TaskName"))
                  Assert.Equal("15", row("Alarm_Interval"))
                  main = Restart()
                  Assert.Equal(3, main.dgv_Task.RowCount)
              End Sub)
    End Sub

    <Fact>
    Public Sub Changed_row_turns_修正_and_deleted_row_goes_unless_undone()
        RunUI(Sub()
                  ' A third task, so rows 0 to 2 are IDs 1 to 3.
                  Dim main = StartApp("INSERT INTO TC_Task VALUES (3, '1', '003', '設計', 1, '', '', '', '', '');")
                  EditCell(main.dgv_Task, "TaskName", 1, "資料レビュー")
                  Assert.Equal("修正", main.dgv_Task("Status", 1).Value)
                  ClickCell(main.dgv_Task, "Alarm_Time", 1)
                  Assert.True(main.cmb_Time.Visible)
                  ' 17:30 is stored split, as AlarmTime_HH 17 and AlarmTime_mm 30.
                  main.cmb_Time.SelectedItem = "17:30"
                  ClickCell(main.dgv_Task, "TaskName", 0, MouseButtons.Right)
                  main.ContextMenu_タスクの削除.PerformClick()
                  Assert.Equal("削除", main.dgv_Task("Status", 0).Value)
                  ' A row marked 削除 turns read-only and is removed at exit, leaving 002 and 003.
                  Assert.True(main.dgv_Task.Rows(0).ReadOnly)
                  ClickCell(main.dgv_Task, "TaskName", 2, MouseButtons.Right)
                  main.ContextMenu_タスクの削除.PerformClick()
                  ClickCell(main.dgv_Task, "TaskName", 2, MouseButtons.Right)
                  ' A second right click on a marked row enables undo; undoing clears its Status,
                  ' so 003 is kept.
                  Assert.True(main.ContextMenu_削除の取り消し.Enabled)
                  main.ContextMenu_削除の取り消し.PerformClick()
                  Assert.Equal("", main.dgv_Task("Status", 2).Value)
                  main.Menu_終了.PerformClick()

                  Dim tasks = Query("SELECT TaskID, TaskName, AlarmTime_HH, AlarmTime_mm FROM TC_Task ORDER BY ID")
                  Assert.Equal({"002", "003"}, tasks.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TaskID"))))
                  Assert.Equal("資料レビュー", tasks.Rows(0)("TaskName"))
                  Assert.Equal("17", tasks.Rows(0)("AlarmTime_HH"))
                  Assert.Equal("30", tasks.Rows(0)("AlarmTime_mm"))
              End Sub)
    End Sub

    <Fact>
    Public Sub Field_checks_refuse_with_their_message_and_a_yellow_cell()
        RunUI(Sub()
                  Dim main = StartApp()
                  Dim grid = main.dgv_Task
                  ' Queues an OK, edits row 1, lets pending work run, then expects the message and
                  ' a yellow cell.
                  Dim refused = Sub(column As String, value As String, message As String)
                                    Answer("OK")
                                    EditCell(grid, column, 1, value)
                                    Application.DoEvents()
                                    Assert.StartsWith(message, Messages.Last())
                                    Assert.Equal(Color.Yellow, grid(column, 1).Style.BackColor)
                                End Sub
                  refused("TaskID", "", "TaskID は必須入力です。")
                  refused("TaskID", "001", "TaskID 「001」 は既に使われています。")
                  EditCell(grid, "TaskID", 1, "002")
                  ' 002 is the row's own ID, accepted, and the cell turns MistyRose rather than
                  ' yellow.
                  Assert.Equal(Color.MistyRose, grid("TaskID", 1).Style.BackColor)
                  refused("TaskName", "　 ", "タスク名がスペースだけになっています。")
                  ' 9:30 lacks the leading zero the HH:mm form needs.
                  refused("Alarm_Time", "9:30", "HH:mm  の形式")

                  ' Each value is valid alone, but an alarm time and a minute count together are
                  ' refused at exit; the window stays open and Alarm stays empty.
                  EditCell(grid, "TaskName", 1, "資料作成")
                  EditCell(grid, "Alarm_Time", 1, "09:30")
                  EditCell(grid, "Alarm_Minutes", 1, "15")
                  Answer("OK")
                  main.Menu_終了.PerformClick()
                  Assert.StartsWith("アラーム「何分後」と「時刻」を同時に指定することはできません。", Messages.Last())
                  Assert.True(main.Visible)
                  Assert.Equal(Color.Yellow, grid("Alarm_Minutes", 1).Style.BackColor)
                  Assert.Equal("", Query("SELECT Alarm FROM TC_Task WHERE ID = 2").Rows(0)(0))
              End Sub)
    End Sub

    <Fact>
    Public Sub Exit_deletes_logs_older_than_the_days_set_and_keeps_the_window_place()
        Dim old_Date = Date.Now.AddDays(-30).ToString("yyyy/MM/dd")
        Dim new_Date = Date.Now.AddDays(-5).ToString("yyyy/MM/dd")
        RunUI(Sub()
                  Dim main = StartApp("UPDATE TC_Setting SET Set_YesNo = '1', Set_Integer1 = 20 WHERE Set_Name = 'Log_Delete';" &
                                      $"INSERT INTO TC_Log VALUES ('1', '', '001', '会議', '{old_Date}', '09:00', '{old_Date}', '09:30', '00:30:00', '');" &
                                      $"INSERT INTO TC_Log VALUES ('1', '', '001', '会議', '{new_Date}', '09:00', '{new_Date}', '09:30', '00:30:00', '');")
                  main.Location = New Point(150, 120)
                  main.Menu_終了.PerformClick()
                  Assert.Equal({new_Date}, Query("SELECT StartDate FROM TC_Log").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
                  main = Restart()
                  Assert.Equal(New Point(150, 120), main.Location)
              End Sub)
    End Sub

End Class
