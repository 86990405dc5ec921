Imports System.IO

Public Class SettingTests

    ''' <summary>
    ''' The dialog shows the stored Minimum_Rec values; three out-of-range entries each give a
    ''' message and a tomato background, and closing by the X asks whether to save.
    ''' </summary>
    <Fact>
    Public Sub Dialog_opens_with_stored_values_refuses_bad_ones_and_asks_at_its_X()
        RunUI(Sub()
                  ' Minimum_Rec is on with 30 seconds, which the checkbox and textbox must show.
                  Dim main = StartApp("UPDATE TC_Setting SET Set_YesNo = '1', Set_Integer1 = 30 WHERE Set_Name = 'Minimum_Rec';")
                  ' Registered before Menu_TC_Settings below opens the dialog modally.
                  InDialog(Of frm_Setting)(Sub(setting)
                                               Assert.True(setting.cbx_ログ記録.Checked)
                                               Assert.Equal("30", setting.tbx_Minimum_Seconds.Text)
                                               Assert.False(setting.cbx_自動削除.Checked)
                                               ' 9 seconds and 5 days are below the minimums named
                                               ' in the messages, and the wav file does not exist
                                               ' in the test's new folder.
                                               setting.tbx_Minimum_Seconds.Text = "9"
                                               setting.cbx_自動削除.Checked = True
                                               setting.tbx_Elapse_Days.Text = "5"
                                               setting.tbx_Alarm_File.Text = "no_such.wav"
                                               ' One OK for each of the three message boxes the
                                               ' save shows, in field order.
                                               Answer("OK", "OK", "OK")
                                               setting.cmd_Save.PerformClick()
                                               Assert.Equal({"最小記録時間を 10秒以上にしてください。", "基準となる日数を 10日以上にしてください。", "指定されたアラーム用ファイルは存在しません。"}, Messages)
                                               For Each box In {setting.tbx_Minimum_Seconds, setting.tbx_Elapse_Days, setting.tbx_Alarm_File}
                                                   Assert.Equal(Color.Tomato, box.BackColor)
                                               Next
                                               ' Close first asks whether to save; Yes runs the
                                               ' same three checks, so three more OKs are queued.
                                               Answer("Yes", "OK", "OK", "OK")
                                               setting.Close()
                                               Assert.True(setting.Visible)          ' Yes with bad values keeps it open
                                               ' No closes without saving, so main still holds 30
                                               ' seconds afterwards.
                                               Answer("No")
                                               setting.Close()
                                           End Sub)
                  main.Menu_TC_Settings.PerformClick()
                  ' The last box answered was the save prompt from closing.
                  Assert.Equal("設定を保存しますか？", Messages.Last())
                  Assert.Equal(30, main.int_Minimum_Rec_Seconds)
              End Sub)
    End Sub

    <Fact>
    Public Sub Saved_settings_are_there_after_a_new_start_and_change_logging_and_the_shortcut()
        RunUI(Sub()
                  ' Moves every row to user 2 and deletes its Schedule_Display row, so only a save
                  ' can bring that row back.
                  Dim main = StartApp("UPDATE TC_User SET UserID = '2'; UPDATE TC_Setting SET UserID = '2'; UPDATE TC_Task SET UserID = '2';" &
                                      "DELETE FROM TC_Setting WHERE Set_Name = 'Schedule_Display';")     ' a user other than 1, without the row
                  InDialog(Of frm_Setting)(Sub(setting)
                                               setting.cbx_ログ記録.Checked = True
                                               setting.tbx_Minimum_Seconds.Text = "30"
                                               setting.cbx_自動削除.Checked = True
                                               setting.tbx_Elapse_Days.Text = "20"
                                               Answer("OK")
                                               setting.cbx_自動起動.Checked = True
                                               ' One box during this save is answered with the OK
                                               ' queued above.
                                               setting.cmd_Save.PerformClick()
                                           End Sub)
                  main.Menu_TC_Settings.PerformClick()
                  ' The shortcut is written to the current folder, the test's own; read as text
                  ' lines, it must name the program's executable.
                  Assert.Contains("TargetPath=" & Application.ExecutablePath, File.ReadAllLines("TaskClock.lnk"))

                  main.Menu_終了.PerformClick()
                  ' A new start on the same database and registry, so the values below come from
                  ' TC_Setting.
                  main = Restart()
                  Assert.True(main.bln_Minimum_Rec)
                  Assert.Equal(30, main.int_Minimum_Rec_Seconds)
                  Assert.True(main.bln_Log_Delete_Yes)
                  Assert.Equal(20, main.int_Elapse_Days)
                  ' Saving created the missing Schedule_Display row for user 2, with '0'.
                  Assert.Equal("0", Query("SELECT Set_YesNo FROM TC_Setting WHERE UserID = '2' AND Set_Name = 'Schedule_Display'").Rows(0)(0))
                  ClickCell(main.dgv_Task, "MyWatch", 0)
                  ' Started and stopped at once, well under the 30-second minimum now in force, so
                  ' TC_Log stays empty.
                  ClickCell(main.dgv_Task, "MyWatch", 0)
                  Assert.Equal(0, Query("SELECT * FROM TC_Log").Rows.Count)

                  InDialog(Of frm_Setting)(Sub(setting)
                                               ' The auto-start box comes back checked after the
                                               ' new start; clearing it and saving removes the
                                               ' shortcut.
                                               Assert.True(setting.cbx_自動起動.Checked)
                                               setting.cbx_自動起動.Checked = False
                                               setting.cmd_Save.PerformClick()
                                           End Sub)
                  main.Menu_TC_Settings.PerformClick()
                  Assert.False(File.Exists("TaskClock.lnk"))
              End Sub)
    End Sub

    <Fact>
    Public Sub Sound_test_toggles_its_button_and_the_player()
        RunUI(Sub()
                  Dim main = StartApp()
                  ' An empty file is enough for the existence check; the relative name resolves in
                  ' the test's own folder.
                  File.WriteAllText("alarm.wav", "")
                  InDialog(Of frm_Setting)(Sub(setting)
                                               setting.tbx_Alarm_File.Text = "alarm.wav"
                                               setting.cmd_Sound_Test.PerformClick()
                                               Assert.Equal("alarm.wav", setting.AxWindowsMediaPlayer1.URL)
                                               Assert.True(setting.AxWindowsMediaPlayer1.Ctlcontrols.IsPlaying)
                                               Assert.Equal("再生中のサウンドを停止します。", setting.ToolTip1.GetToolTip(setting.cmd_Sound_Test))
                                               ' Kept so the check after stopping can show that the
                                               ' button's image was replaced.
                                               Dim playing_Image = setting.cmd_Sound_Test.BackgroundImage
                                               setting.cmd_Sound_Test.PerformClick()
                                               Assert.False(setting.AxWindowsMediaPlayer1.Ctlcontrols.IsPlaying)
                                               Assert.Equal("選択されているサウンドファイルを再生します。", setting.ToolTip1.GetToolTip(setting.cmd_Sound_Test))
                                               Assert.NotSame(playing_Image, setting.cmd_Sound_Test.BackgroundImage)
                                               ' Cancel closes the dialog without saving.
                                               setting.cmd_Cansel.PerformClick()
                                           End Sub)
                  main.Menu_TC_Settings.PerformClick()
              End Sub)
    End Sub

End Class
