''' <summary>
''' Drives the schedule form through its grid, calendar, search menus and input dialog, on a fresh
''' database that StartApp seeds with TC_Schedule rows, then checks the grid, the message texts kept
''' by Answer and the stored rows read with Query. Answer and InDialog only register a timer handler
''' that acts once a modal form is open, so each is queued before the click that opens its box or
''' dialog. TypeName and DoubleClickCell stand in for the user's keyboard and mouse, so the grid's
''' own edit and double-click events run.
''' </summary>
Public Class ScheduleTests
    ''' <summary>
    ''' Formatted once for the whole class, in the yyyy/MM/dd text the seeded S_Date and E_Date
    ''' columns hold and the final queries compare against.
    ''' </summary>
    Private Shared ReadOnly today As String = Date.Now.ToString("yyyy/MM/dd")

    ''' <summary>
    ''' Goes through BeginEdit and the editing control rather than setting Cell.Value, so the grid
    ''' raises the same edit events as for typed text; EndEdit then commits the text to the cell.
    ''' </summary>
    Private Shared Sub TypeName(grid As DataGridView, row As Integer, name As String)
        grid.CurrentCell = grid("ScheduleName", row)
        grid.BeginEdit(True)
        ' EditingControl exists only after BeginEdit, which is why the order of these three calls
        ' matters.
        grid.EditingControl.Text = name
        grid.EndEdit()
    End Sub

    ' A double click on a cell as Mono gives it: the cell goes into editing, then CellDoubleClick.
    Private Shared Sub DoubleClickCell(grid As DataGridView, column As String, row As Integer)
        grid.CurrentCell = grid(column, row)
        grid.BeginEdit(True)
        ' OnCellDoubleClick is protected, so it is reached by reflection; the column index is
        ' looked up by name, and the event comes while the cell is already in edit mode.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns(column).Index, row)})
    End Sub

    ''' <summary>
    ''' Removes one entry from the first list and one from a date-only search, and renames a third;
    ''' by the final query, 定例 and 休暇 are gone, 朝会 became 朝礼, and 出張 is untouched.
    ''' </summary>
    <Fact>
    Public Sub Changed_and_deleted_entries_are_saved()
        RunUI(Sub()
                  ' Two entries dated today with start times, and two on fixed dates with no
                  ' times; the last two are the ones the date-only search lists.
                  Dim main = StartApp($"INSERT INTO TC_Schedule VALUES (1, '1', '朝会', '{today}', '09:00', '', '', '');" &
                                      $"INSERT INTO TC_Schedule VALUES (2, '1', '定例', '{today}', '15:00', '', '', '');" &
                                      "INSERT INTO TC_Schedule VALUES (3, '1', '休暇', '2026/01/05', '', '', '', '');" &
                                      "INSERT INTO TC_Schedule VALUES (4, '1', '出張', '2026/01/06', '', '', '', '');")
                  main.Menu_Display_Schedule.PerformClick()
                  ' The default instance from My.Forms; Restart clears every My.Forms property, so
                  ' each test gets a new form.
                  Dim schedule = Global.TaskClock.My.MyProject.Forms.frm_Schedule
                  Answer("Yes")
                  ' The left click on Delete raises the prompt that the Yes queued just before
                  ' answers.
                  ClickCell(schedule.dgv_Schedule, "Delete", 1)
                  ' Messages holds the text of each box that Answer answered, in order.
                  Assert.Equal("削除しますか？", Messages.Last())
                  TypeName(schedule.dgv_Schedule, 0, "朝礼")
                  ' This search reloads the grid, and the final query still shows the rename, so
                  ' it was kept through the reload.
                  schedule.Menu_検索_日付のみ.PerformClick()
                  Answer("Yes")
                  ClickCell(schedule.dgv_Schedule, "Delete", 0)          ' deleted from a search: the rest stay
                  ' Closing the form is the last step before the database is read, so the changes
                  ' have to be in TC_Schedule by then.
                  schedule.Close()
                  ' SQLite's default binary ordering puts 出張 before 朝礼.
                  Assert.Equal({"出張", "朝礼"}, Query("SELECT ScheduleName FROM TC_Schedule ORDER BY ScheduleName").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
              End Sub)
    End Sub

    ''' <summary>
    ''' Schedule_Display set to '1' makes the form open at start with today's entries; calendar
    ''' picks and the two searches change the list, and Menu_Schedule_Today brings today's list
    ''' back.
    ''' </summary>
    <Fact>
    Public Sub Todays_schedule_opens_at_the_start_and_picked_dates_and_searches_list_their_entries()
        ' day(n) is the date n days from today, in the stored text form.
        Dim day = Function(n As Integer) Date.Today.AddDays(n).ToString("yyyy/MM/dd")
        RunUI(Sub()
                  ' Seeds one entry with only a date, one with only times, one with both, a span
                  ' from day 1 to day 3, and one a week ahead.
                  Dim main = StartApp("UPDATE TC_Setting SET Set_YesNo = '1' WHERE Set_Name = 'Schedule_Display';" &
                                      $"INSERT INTO TC_Schedule VALUES (1, '1', '日付のみ', '{today}', '', '', '', '');" &
                                      "INSERT INTO TC_Schedule VALUES (2, '1', '時刻のみ', '', '12:00', '', '13:00', '');" &
                                      $"INSERT INTO TC_Schedule VALUES (3, '1', '両方', '{today}', '14:00', '', '', '');" &
                                      $"INSERT INTO TC_Schedule VALUES (4, '1', '連休', '{day(1)}', '09:00', '{day(3)}', '', '');" &
                                      $"INSERT INTO TC_Schedule VALUES (5, '1', '来週', '{day(7)}', '10:00', '', '', '');")
                  ' No menu click comes first here: the form is already open from the start.
                  Dim schedule = Global.TaskClock.My.MyProject.Forms.frm_Schedule
                  ' Drops the grid's last row, the blank row kept for new input, so only stored
                  ' entries are compared.
                  Dim names = Function() schedule.dgv_Schedule.Rows.Cast(Of DataGridViewRow).Take(schedule.dgv_Schedule.Rows.Count - 1).Select(Function(r) CStr(r.Cells("ScheduleName").Value)).ToArray()
                  ' Selects the range first-to-last days from today, then raises DateSelected
                  ' through the protected OnDateSelected with the same range.
                  Dim pick = Sub(first As Integer, last As Integer)
                                 schedule.MonthCalendar1.SetSelectionRange(Date.Today.AddDays(first), Date.Today.AddDays(last))
                                 GetType(MonthCalendar).GetMethod("OnDateSelected", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                     Invoke(schedule.MonthCalendar1, {New DateRangeEventArgs(Date.Today.AddDays(first), Date.Today.AddDays(last))})
                             End Sub
                  Assert.True(schedule.Visible)
                  ' The time-only entry has no date and is left out; 連休 and 来週 lie in later days.
                  Assert.Equal({"日付のみ", "両方"}, names())
                  ' Day 2 is neither end of 連休's day 1 to day 3 span, yet it is listed, so entries
                  ' match on their whole span.
                  pick(2, 2)
                  Assert.Equal({"連休"}, names())
                  ' Days 3 to 7 take in 連休's last day and 来週's start day.
                  pick(3, 7)
                  Assert.Equal({"連休", "来週"}, names())
                  ' 両方 has a date too but also a time, so only the date-only entry is listed.
                  schedule.Menu_検索_日付のみ.PerformClick()
                  Assert.Equal({"日付のみ"}, names())
                  schedule.Menu_検索_時刻のみ.PerformClick()
                  Assert.Equal({"時刻のみ"}, names())
                  main.Menu_Schedule_Today.PerformClick()
                  ' names() captures the variable schedule, so reassigning it here makes the next
                  ' check read whichever instance My.Forms now holds.
                  schedule = Global.TaskClock.My.MyProject.Forms.frm_Schedule
                  Assert.Equal({"日付のみ", "両方"}, names())
              End Sub)
    End Sub

    ''' <summary>
    ''' Types three names in turn into the blank last row, setting a start time for each through the
    ''' dialog, then deletes the third; only the first two new entries reach the table.
    ''' </summary>
    <Fact>
    Public Sub Entries_typed_one_after_another_into_the_new_row_are_saved_and_an_unsaved_one_can_be_deleted()
        RunUI(Sub()
                  ' With one stored entry, the new names land at rows 1, 2 and 3.
                  Dim main = StartApp($"INSERT INTO TC_Schedule VALUES (1, '1', '朝会', '{today}', '09:00', '', '', '');")
                  main.Menu_Display_Schedule.PerformClick()
                  Dim grid = Global.TaskClock.My.MyProject.Forms.frm_Schedule.dgv_Schedule
                  ' Committing a name adds a new blank row below it, so each pass finds the blank
                  ' row one index lower down.
                  For Each name In {"会議", "面談", "取消"}
                      Dim row = grid.Rows.Count - 1                         ' the blank row at the end
                      TypeName(grid, row, name)
                      ' The typed name is checked in the cell before the dialog opens.
                      Assert.Equal(name, grid("ScheduleName", row).Value)
                      ' Queued first: the handler runs once the modal dialog opened by
                      ' DoubleClickCell below appears, sets 13:00 and confirms.
                      InDialog(Of frm_Schedule_Input)(Sub(input)
                                                          input.cmb_S_Time.Text = "13:00"
                                                          input.btn_確定.PerformClick()
                                                      End Sub)
                      ' The dialog is modal, so this call returns only after the handler above has
                      ' confirmed and closed it.
                      DoubleClickCell(grid, "S_Time", row)
                  Next
                  Answer("Yes")
                  ' Row 3 is 取消, added in the last pass.
                  ClickCell(grid, "Delete", 3)
                  ' Cells(2) is reached by index; the blank row's DBNull becomes Nothing to match
                  ' the last expected item.
                  Assert.Equal({"朝会", "会議", "面談", Nothing}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) If(IsDBNull(r.Cells(2).Value), Nothing, r.Cells(2).Value)))
                  ' FindForm returns the grid's frm_Schedule; after it closes, the new entries are
                  ' expected in the table.
                  grid.FindForm().Close()
                  ' || joins text in SQLite, so each row reads "name|time" and names and times are
                  ' checked together; 取消 is absent.
                  Assert.Equal({"会議|13:00", "朝会|09:00", "面談|13:00"}, Query("SELECT ScheduleName || '|' || S_Time FROM TC_Schedule ORDER BY ScheduleName").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
              End Sub)
    End Sub

    ''' <summary>
    ''' Opens the input dialog on an entry from 09:00 to 10:00 today, is refused twice for an end
    ''' before the start and once for a blank name, then saves a valid change.
    ''' </summary>
    <Fact>
    Public Sub Input_dialog_saves_a_change_and_refuses_an_end_before_the_start_and_an_empty_name()
        RunUI(Sub()
                  Dim main = StartApp($"INSERT INTO TC_Schedule VALUES (1, '1', '会議', '{today}', '09:00', '{today}', '10:00', '');")
                  main.Menu_Display_Schedule.PerformClick()
                  Dim schedule = Global.TaskClock.My.MyProject.Forms.frm_Schedule
                  InDialog(Of frm_Schedule_Input)(Sub(input)
                                                      ' The dialog starts filled from the row; the weekday
                                                      ' label uses the current culture's full day name
                                                      ' inside full-width parentheses.
                                                      Assert.Equal({"会議", "09:00", "10:00", $"（{Date.Today:dddd}）"},
                                                                   {input.tbx_ScheduleName.Text, input.cmb_S_Time.Text, input.cmb_E_Time.Text, input.lbl_S_曜日.Text})
                                                      ' A start two days after the unchanged end date
                                                      ' gives the first refusal.
                                                      input.DTPicker_S_Date.Value = Date.Now.AddDays(2)
                                                      Answer("OK")
                                                      input.btn_確定.PerformClick()
                                                      ' Kept so it can be restored at the end of this step
                                                      ' and the rest of the test runs in the usual
                                                      ' culture.
                                                      Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                                                      Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")  ' 1/5/2027 sorts before 12/20/2026 as text
                                                      ' By date, 2027/1/5 comes after 2026/12/20, so this
                                                      ' must be refused although its en-US text sorts
                                                      ' first; the second refusal in Messages shows the
                                                      ' dates are compared as dates.
                                                      input.DTPicker_S_Date.Value = New Date(2027, 1, 5)
                                                      input.DTPicker_E_Date.Value = New Date(2026, 12, 20)
                                                      Answer("OK")
                                                      input.btn_確定.PerformClick()
                                                      Threading.Thread.CurrentThread.CurrentCulture = culture
                                                      ' Both dates equal now pass the date check, so the
                                                      ' next refusal can only come from the name.
                                                      input.DTPicker_E_Date.Value = Date.Now
                                                      input.DTPicker_S_Date.Value = Date.Now
                                                      ' A single full-width space counts as no name and
                                                      ' gives the third message.
                                                      input.tbx_ScheduleName.Text = "　"
                                                      Answer("OK")
                                                      input.btn_確定.PerformClick()
                                                      ' A refused save leaves the dialog open.
                                                      Assert.True(input.Visible)
                                                      input.tbx_ScheduleName.Text = "定例会議"
                                                      input.cmb_S_Time.Text = "09:30"
                                                      input.cmb_E_Time.Text = "11:30"
                                                      ' This save passes and closes the dialog, which lets
                                                      ' DoubleClickCell below return.
                                                      input.btn_確定.PerformClick()
                                                  End Sub)
                  ' The double click on S_Time opens the dialog that the handler queued above
                  ' works in.
                  DoubleClickCell(schedule.dgv_Schedule, "S_Time", 0)
                  ' Moves the current cell off S_Time, which DoubleClickCell left in edit mode.
                  schedule.dgv_Schedule.CurrentCell = schedule.dgv_Schedule("Remarks", 0)
                  ' Messages lists the boxes in the order they were answered; vbCr joins each
                  ' message's two lines.
                  Assert.Equal({"開始日が終了日より大きくなっています。" & vbCr & "日付を確認してください。",
                                "開始日が終了日より大きくなっています。" & vbCr & "日付を確認してください。",
                                "スケジュール名が入力されていません。" & vbCr & "スケジュール名は必須入力です。"}, Messages)
                  Answer("No")
                  ClickCell(schedule.dgv_Schedule, "Delete", 0)          ' a double click on 削除, its prompt cancelled
                  ' The second half of the double click opens the input dialog, closed here with
                  ' its cancel button, so the row is left as saved.
                  InDialog(Of frm_Schedule_Input)(Sub(input) input.btn_Cansel.PerformClick())
                  DoubleClickCell(schedule.dgv_Schedule, "Delete", 0)
                  schedule.Close()
                  ' Only the values from the accepted save are stored; none of the refused dates
                  ' reached the table.
                  Assert.Equal({"定例会議", today, "09:30", today, "11:30"}, Query("SELECT ScheduleName, S_Date, S_Time, E_Date, E_Time FROM TC_Schedule").Rows(0).ItemArray)
              End Sub)
    End Sub

End Class
