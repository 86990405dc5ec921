Imports System.IO

''' <summary>
''' Each test starts the application through StartApp and queues its message box answers with Answer
''' before the click that raises them. It then reads the last shown text from Messages.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub Backup_and_restore_bring_the_backed_up_tasks_back()
        RunUI(Sub()
                  Dim main = StartApp()
                  ' Restore before any backup only reports that none was made.
                  Answer("OK")
                  main.Menu_DB_Restore.PerformClick()
                  Assert.Equal("ＤＢバックアップは実施されていません。", Messages.Last())

                  ' The backup folder is chosen by presetting FolderBrowserDialog1, and backup
                  ' takes two OK answers.
                  Dim folder = Directory.CreateDirectory(Path.Combine(Environment.CurrentDirectory, "backup")).FullName
                  main.FolderBrowserDialog1.SelectedPath = folder
                  Answer("OK", "OK")
                  main.Menu_DB_Backup.PerformClick()
                  Assert.Equal("ＤＢをバックアップしました。", Messages.Last())
                  Assert.True(File.Exists(Path.Combine(folder, "TC_DB.accdb")))
                  ' The chosen folder is read back from the current user's registry under
                  ' Software\Microsoft\TC.
                  Assert.Equal(folder, Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\TC").GetValue("Backup_Path"))
                  ' With the database moved away, this backup has nothing to copy. The file from
                  ' the first backup must still be in the folder afterwards.
                  File.Move("TC_DB.accdb", "TC_DB.moved")             ' a copy that fails keeps the earlier backup
                  Answer("OK", "OK")
                  main.Menu_DB_Backup.PerformClick()
                  File.Move("TC_DB.moved", "TC_DB.accdb")
                  Assert.True(File.Exists(Path.Combine(folder, "TC_DB.accdb")))

                  ' The task is renamed after the backup, so the restore must bring back the
                  ' backed-up name 会議 and both tasks. TC_DB_old.accdb is expected beside the
                  ' database afterwards.
                  SQLite_NonQuery("UPDATE TC_Task SET TaskName = '変更後' WHERE ID = 1")
                  Answer("OK", "OK")
                  main.Menu_DB_Restore.PerformClick()
                  Assert.Equal("ＤＢをリストアしました。", Messages.Last())
                  Assert.Equal("会議", main.dgv_Task("TaskName", 0).Value)
                  Assert.Equal(2, main.dgv_Task.RowCount)
                  Assert.True(File.Exists("TC_DB_old.accdb"))

                  ' A backup file that is plain text makes restore report failure.
                  File.WriteAllText(Path.Combine(folder, "TC_DB.accdb"), "not a database")
                  Answer("OK", "OK")
                  main.Menu_DB_Restore.PerformClick()
                  Assert.StartsWith("ＤＢのリストアに失敗しました。", Messages.Last())
              End Sub)
    End Sub

    <Fact>
    Public Sub Version_and_PC_information_show_the_version_and_this_machine()
        RunUI(Sub()
                  Dim main = StartApp()
                  ' Both menu items open frm_Infomation. The callback keeps the box, closes it and
                  ' returns True only for that form, and info is cleared for each item.
                  For Each item In {main.Menu_TC_Version, main.Menu_PC_Information}
                      Dim info As frm_Infomation = Nothing
                      OnModal(Function(box)
                                  info = TryCast(box, frm_Infomation)
                                  If info IsNot Nothing Then box.Close()
                                  Return info IsNot Nothing
                              End Function)
                      item.PerformClick()
                      Assert.Equal("1.0.0", info.lbl_Local_Version.Text)
                      Assert.Equal("64-bit", info.dgv_OS(1, 3).Value)
                      ' The OS name comes from the PRETTY_NAME line of /etc/os-release, taken
                      ' after "=" and stripped of quotes. PRETTY_NAME="Some OS 1" gives Some OS 1,
                      ' which must appear in the grid's OS cell.
                      Assert.Contains(File.ReadAllText("/etc/os-release").Split(ChrW(10)).First(Function(l) l.StartsWith("PRETTY_NAME")).Split("="c)(1).Trim(""""c), CStr(info.dgv_OS(1, 0).Value))
                      Assert.Equal(Net.Dns.GetHostName(), info.dgv_Hardware(1, 2).Value)
                      Assert.Contains(" Core(s)", CStr(info.dgv_Hardware(1, 3).Value))
                  Next
              End Sub)
    End Sub

    <Fact>
    Public Sub Licence_dialog_shows_the_trial_and_refuses_a_wrong_key()
        RunUI(Sub()
                  Dim main = StartApp()
                  Dim info As frm_License_Info = Nothing
                  Dim regist As frm_License_Regist = Nothing
                  ' Nested handlers: the registration dialog is reached from the licence box's
                  ' cmd_InputKey. Its steps are registered before that click, and the licence
                  ' box's steps before the Menu_License click.
                  InDialog(Of frm_License_Info)(Sub(box)
                                                    info = box
                                                    InDialog(Of frm_License_Regist)(Sub(dialog)
                                                                                        regist = dialog
                                                                                        ' Four "ABCD" blocks make a full key that is
                                                                                        ' refused. The refusal shows in the label and in the
                                                                                        ' disabled register button.
                                                                                        For Each key In {dialog.tbx_Key_1, dialog.tbx_Key_2, dialog.tbx_Key_3, dialog.tbx_Key_4}
                                                                                            key.Text = "ABCD"
                                                                                        Next
                                                                                        Assert.Equal("ライセンスキーが正しくありません", dialog.lbl_msg.Text)
                                                                                        Assert.False(dialog.cmd_License_Regist.Enabled)
                                                                                        dialog.cmd_Cancel.PerformClick()
                                                                                    End Sub)
                                                    box.cmd_InputKey.PerformClick()
                                                    box.Close()
                                                End Sub)
                  main.Menu_License.PerformClick()
                  Assert.Equal("（未登録）", info.lbl_UserName.Text)
                  ' A fresh start records today as the first run and shows a trial end 14 days
                  ' later.
                  Assert.Equal(Date.Now.ToString("yyyy/MM/dd"), info.lbl_FirstRunDate.Text)
                  Assert.Equal(Date.Now.AddDays(14).ToString("yyyy/MM/dd"), info.lbl_TrialPeriod.Text)
                  Assert.NotNull(regist)
              End Sub)
    End Sub

    <Fact>
    Public Sub Trial_over_brings_up_the_registration_at_the_start_and_ends_unregistered()
        RunUI(Sub()
                  Dim shown As Boolean
                  ' The handler is set before StartApp because the registration form comes up
                  ' while the application starts.
                  OnModal(Function(box)
                              shown = TypeOf box Is frm_License_Regist
                              If shown Then box.Close()
                              Return shown
                          End Function)
                  ' The first run is set 15 days back, one day past the 14-day trial the licence
                  ' test shows. The main form is then expected to stay hidden.
                  Dim main = StartApp(firstRun:=Date.Now.AddDays(-15).ToString("yyyy/MM/dd HH:mm:ss"))
                  Assert.True(shown)
                  Assert.True(Global.TaskClock.My.MyProject.Forms.cls_Registry.is_Trial_Over)
                  Assert.False(main.Visible)
              End Sub)
    End Sub

    <Fact>
    Public Sub Manual_opens_in_the_viewer_and_contact_is_shown()
        RunUI(Sub()
                  Dim main = StartApp()
                  ' Stands in a fake xdg-open at the front of PATH. The script writes its first
                  ' argument to the file "opened", and chmod makes it executable.
                  Dim bin = Directory.CreateDirectory("viewer").FullName
                  File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & bin & "/opened""" & vbLf)
                  Diagnostics.Process.Start("chmod", "+x " & bin & "/xdg-open").WaitForExit()
                  Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
                  main.Menu_Manual.PerformClick()
                  ' Waiting for the viewer process lets the script finish writing before the file
                  ' is read. Trim drops the newline that echo adds.
                  main.myProcess.WaitForExit()
                  Assert.EndsWith("TaskClock_Manual.pdf", File.ReadAllText(Path.Combine(bin, "opened")).Trim())

                  Answer("OK")
                  main.Menu_Question.PerformClick()
                  Assert.StartsWith("お問い合わせ先", Messages.Last())
              End Sub)
    End Sub

    <Fact>
    Public Sub Live_update_is_refused_to_a_trial_user()
        RunUI(Sub()
                  Dim main = StartApp()
                  Answer("OK")
                  main.Menu_LiveUpdate.PerformClick()
                  Assert.Equal("ライブアップデートは、ライセンスが登録されている場合のみ実行できます。", Messages.Last())
                  ' The pause gives a live update form that would open late time to appear before
                  ' the check.
                  Wait(300)
                  Assert.Empty(Application.OpenForms.OfType(Of frm_Live_Update))
              End Sub)
    End Sub

End Class
