' Keeps the application's settings as string values under HKEY_CURRENT_USER\Software\Microsoft\TC
' and moves them between the registry, the settings form and the window layout. prc_Set_Registry
' opens or creates the key and writes a default only where a value is absent, so stored values are
' kept. prc_Get_Registry opens the key without creating it, so it relies on that earlier call. It
' reads the values into frm_Setting and the geometry fields here, then applies them to the main,
' log and schedule forms. Under Option Compare Text the tests against "True" ignore case.
Option Compare Text
Option Explicit On
Option Infer Off
Imports System.Data
Imports System.Data.OleDb

Public Class cls_Registry
    Inherits frm_Main
    ''' <summary>
    ''' Shared handle to the settings key. Each method that opens it also closes it before returning
    ''' normally, so it is reopened for every use.
    ''' </summary>
    Public regkey As Microsoft.Win32.RegistryKey
    Public regOpenSubKey As String = "Software\Microsoft\TC"
    Public str_RegValue As String
    Public str_FirstRunDate As String
    Public str_LicenseHold As String
    Public str_DateTime As String
    Public is_Trial_Over As Boolean
    Public str_Install_Path As String
    ''' <summary>
    ''' Taken from the running build at construction and compared by prc_Set_Registry with the
    ''' stored Version value.
    ''' </summary>
    Public str_TC_Version As String = System.Windows.Forms.Application.ProductVersion
    Public str_Reg_Version As String
    Public str_BackupPath As String
    ''' <summary>
    ''' Window geometry in pixels, filled by prc_Get_Registry from the registry strings and then
    ''' applied to the three forms.
    ''' </summary>
    Public int_Main_Location_X As Integer
    Public int_Main_Location_Y As Integer
    Public int_Main_Size_W As Integer
    Public int_Main_Size_H As Integer
    Public int_Log_Location_X As Integer
    Public int_Log_Location_Y As Integer
    Public int_Log_Size_W As Integer
    Public int_Log_Size_H As Integer
    Public int_Schedule_Location_X As Integer
    Public int_Schedule_Location_Y As Integer
    Public int_Schedule_Size_W As Integer
    Public int_Schedule_Size_H As Integer

    Sub prc_Set_Registry()
        Try
            ' In a .NET custom date format the slash is replaced by the current culture's date
            ' separator, so the stored FirstRun text follows the machine's culture.
            str_DateTime = Format(Date.Now, "yyyy/MM/dd HH:mm:ss")
            ' Install_Path keeps only the first location the program ran from, since it is written
            ' below only when absent.
            str_Install_Path = System.Reflection.Assembly.GetExecutingAssembly.Location
            With Me
                '　Key を開く
                .regkey = Microsoft.Win32.Registry.CurrentUser.
                        OpenSubKey _
                        (.regOpenSubKey, True)

                '　存在しなかったらは作成

                If .regkey Is Nothing Then
                    ' OpenSubKey returns Nothing when the key does not exist yet, as on a first
                    ' run. CreateSubKey then makes the key and returns it open for writing.
                    .regkey = Microsoft.Win32.Registry.CurrentUser.
                      CreateSubKey _
                      (.regOpenSubKey)
                End If

                If .regkey.GetValue("Install_Path") Is Nothing Then
                    .regkey.SetValue("Install_Path", .str_Install_Path)
                End If
                ' "Version" follows the running version, so the title shows it after an upgrade.
                If .regkey.GetValue("Version") <> .str_TC_Version Then
                    .regkey.SetValue("Version", .str_TC_Version)
                End If
                If .regkey.GetValue("FirstRun") Is Nothing Then
                    .regkey.SetValue("FirstRun", .str_DateTime)
                End If

                If .regkey.GetValue("LicenseHold") Is Nothing Then
                    .regkey.SetValue("LicenseHold", "Trial")
                End If

                If .regkey.GetValue("LicenseKey") Is Nothing Then
                    .regkey.SetValue("LicenseKey", "Trial")
                End If

                If .regkey.GetValue("UserName") Is Nothing Then
                    .regkey.SetValue("UserName", "試用者")
                End If

                ' Flags are stored as the string True rather than as numbers, which is the form
                ' prc_Get_Registry compares against.
                If .regkey.GetValue("is_Startup_TaskClock") Is Nothing Then
                    .regkey.SetValue("is_Startup_TaskClock", "True")
                End If

                If .regkey.GetValue("is_Display_Schedule") Is Nothing Then
                    .regkey.SetValue("is_Display_Schedule", "True")
                End If

                ' The value name is spelled is_Create_Shotrcut here and in prc_Get_Registry, so
                ' both must change together or the setting is no longer found.
                If .regkey.GetValue("is_Create_Shotrcut") Is Nothing Then
                    .regkey.SetValue("is_Create_Shotrcut", "True")
                End If

                If .regkey.GetValue("Minimum_Rec_Seconds") Is Nothing Then
                    .regkey.SetValue("Minimum_Rec_Seconds", "0")
                End If

                If .regkey.GetValue("Log_Delete_Days") Is Nothing Then
                    .regkey.SetValue("Log_Delete_Days", "0")
                End If

                If .regkey.GetValue("Alarm_File") Is Nothing Then
                    .regkey.SetValue("Alarm_File", "")
                End If

                ' Each geometry group is written together but tested only by its X value. If X
                ' exists, the other three values are left as they are.
                If .regkey.GetValue("Main_Location_X") Is Nothing Then
                    .regkey.SetValue("Main_Location_X", "100")
                    .regkey.SetValue("Main_Location_Y", "100")
                    .regkey.SetValue("Main_Size_W", "800")
                    .regkey.SetValue("Main_Size_H", "300")
                End If

                ' The default schedule window starts at Y 400, which is the main window's Y 100
                ' plus its height 300, so it sits directly beneath it.
                If .regkey.GetValue("Schedule_Location_X") Is Nothing Then
                    .regkey.SetValue("Schedule_Location_X", "100")
                    .regkey.SetValue("Schedule_Location_Y", "400")
                    .regkey.SetValue("Schedule_Size_W", "800")
                    .regkey.SetValue("Schedule_Size_H", "280")
                End If

                If .regkey.GetValue("Log_Location_X") Is Nothing Then
                    .regkey.SetValue("Log_Location_X", "100")
                    .regkey.SetValue("Log_Location_Y", "150")
                    .regkey.SetValue("Log_Size_W", "800")
                    .regkey.SetValue("Log_Size_H", "400")
                End If
                '　レジストリを閉じる
                .regkey.Close()
            End With

        Catch ex As Exception
            MessageBox.Show("［cls_Registry］prc_Set_Registry：" & Chr(13) & ex.Message)
        End Try
    End Sub

    Sub prc_Get_Registry()
        Try
            With Me

                '　Key を開く
                .regkey = Microsoft.Win32.Registry.CurrentUser.
                        OpenSubKey _
                        (.regOpenSubKey, False)

                ' Any other value sets the flag to False, and that includes a missing value.
                If .regkey.GetValue("is_Startup_TaskClock") = "True" Then
                    frm_Setting.is_Statup_TaskClock = True
                Else
                    frm_Setting.is_Statup_TaskClock = False
                End If

                If .regkey.GetValue("is_Display_Schedule") = "True" Then
                    frm_Setting.is_Display_Schedule = True
                Else
                    frm_Setting.is_Display_Schedule = False
                End If

                If .regkey.GetValue("is_Create_Shotrcut") = "True" Then
                    frm_Setting.is_Create_Shortcut = True
                Else
                    frm_Setting.is_Create_Shortcut = False
                End If

                ' CInt turns a missing value into 0. Text that is not a number raises
                ' InvalidCastException, which the ArgumentException handler below does not catch.
                frm_Setting.int_Minimum_Rec_Seconds = CInt(.regkey.GetValue("Minimum_Rec_Seconds"))

                frm_Setting.int_Log_Delete_Days = CInt(.regkey.GetValue("Log_Delete_Days"))

                frm_Setting.str_Alarm_File = CStr(.regkey.GetValue("Alarm_File"))

                int_Main_Location_X = CInt(.regkey.GetValue("Main_Location_X"))
                int_Main_Location_Y = CInt(.regkey.GetValue("Main_Location_Y"))
                int_Main_Size_W = CInt(.regkey.GetValue("Main_Size_W"))
                int_Main_Size_H = CInt(.regkey.GetValue("Main_Size_H"))

                int_Log_Location_X = CInt(.regkey.GetValue("Log_Location_X"))
                int_Log_Location_Y = CInt(.regkey.GetValue("Log_Location_Y"))
                int_Log_Size_W = CInt(.regkey.GetValue("Log_Size_W"))
                int_Log_Size_H = CInt(.regkey.GetValue("Log_Size_H"))

                int_Schedule_Location_X = CInt(.regkey.GetValue("Schedule_Location_X"))
                int_Schedule_Location_Y = CInt(.regkey.GetValue("Schedule_Location_Y"))
                int_Schedule_Size_W = CInt(.regkey.GetValue("Schedule_Size_W"))
                int_Schedule_Size_H = CInt(.regkey.GetValue("Schedule_Size_H"))


                ' The geometry goes to the My.Forms default instances, which My.Forms creates on
                ' first access.
                My.Forms.frm_Main.Location = New Point(int_Main_Location_X, int_Main_Location_Y)
                My.Forms.frm_Main.Size = New Size(int_Main_Size_W, int_Main_Size_H)
                My.Forms.frm_Log_Display.Location = New Point(int_Log_Location_X, int_Log_Location_Y)
                My.Forms.frm_Log_Display.Size = New Size(int_Log_Size_W, int_Log_Size_H)
                My.Forms.frm_Schedule.Location = New Point(int_Schedule_Location_X, int_Schedule_Location_Y)
                My.Forms.frm_Schedule.Size = New Size(int_Schedule_Size_W, int_Schedule_Size_H)

                ' With the default user name, the title reads 試用者 さんの TaskClock   ver. followed by
                ' the Version value that prc_Set_Registry last wrote.
                My.Forms.frm_Main.Text = .regkey.GetValue("UserName") & " さんの TaskClock   ver. " & .regkey.GetValue("Version")

                '　レジストリを閉じる
                .regkey.Close()

            End With
        Catch ex As System.ArgumentException
            ' Only ArgumentException is handled here. Any other exception, such as a failed
            ' conversion, passes to the caller.
            Debug.WriteLine("［cls_Registry］prc_Get_Registry：" & ex.Message)
        End Try
    End Sub

End Class
