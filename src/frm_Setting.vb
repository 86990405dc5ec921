' Loads the current user's rows from the TC_Setting table of an Access database into checkboxes
' and text boxes, validates them on save and writes them back, and also copies them to fields on
' frm_Main. Each row is keyed by UserID and Set_Name and holds a "0"/"1" flag, two integers and a
' text. Saving comes from the Save button or from a Yes answer when the window closes. It runs
' three checks that share bln_Error_Exist, then updates the startup shortcut, the table and the
' window position. bln_Setting_終了する marks a close started by Save or Cancel so the Closing handler
' skips its prompt.
Imports System.Data
Imports System.Data.OleDb

Imports Microsoft.Win32

Imports System.ComponentModel
Imports System.IO

Public Class frm_Setting

    ''' <summary>
    ''' The database path is relative, so which file opens depends on the process's current
    ''' directory.
    ''' </summary>
    Dim db_Connect As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=TC_DB.accdb")
    ''' <summary>
    ''' Shared command field reused by the update and position methods; Load and
    ''' prc_TC_Setting_Rec_Insert declare their own local commands instead.
    ''' </summary>
    Dim db_Com As OleDbCommand
    Dim db_Read As OleDbDataReader
    Dim str_SQL As String

    Dim regkey As RegistryKey
    Dim str_RegValue As String  ' Value 取得用
    Dim UserID As String
    ''' <summary>
    ''' Copied from the startup checkbox in prc_保存_終了 and read by prc_Set_Startup, so it must be set
    ''' before that call.
    ''' </summary>
    Dim bln_Statup_Yes As Boolean ' True or False
    ''' <summary>
    ''' Set both on load and on save from the Schedule_Display checkbox.
    ''' </summary>
    Public bln_Schedule_Display_Yes As Boolean ' True or False
    Dim str_Set_Name As String
    Dim str_Set_YesNo As String
    Dim str_Set_Text1 As String
    ''' <summary>
    ''' True while Load fills the checkboxes from the database, so the startup checkbox handler
    ''' shows no notice for stored values.
    ''' </summary>
    Dim bln_Ignore_CheckChanged As Boolean
    ''' <summary>
    ''' Full path of TaskClock.lnk, computed in prc_Set_Startup and then used by
    ''' prc_Create_ShortCut.
    ''' </summary>
    Dim str_TaskClock_ShortCut As String
    ''' <summary>
    ''' Selects between the play and stop branches of the sound test button.
    ''' </summary>
    Dim Is_Sound_Playing As Boolean = False
    ''' <summary>
    ''' Cleared at the start of each save and set True by any check that fails; read after the
    ''' checks and by the Closing handler to cancel the close.
    ''' </summary>
    Dim bln_Error_Exist As Boolean
    ''' <summary>
    ''' True once Save has finished or Cancel was clicked, so the Closing handler closes without
    ''' asking.
    ''' </summary>
    Public bln_Setting_終了する As Boolean = False

    ' レジストリの設定値（cls_Registry.prc_Get_Registry が設定する）
    Public is_Statup_TaskClock As Boolean
    Public is_Display_Schedule As Boolean
    Public is_Create_Shortcut As Boolean
    Public int_Minimum_Rec_Seconds As Integer
    Public int_Log_Delete_Days As Integer
    Public str_Alarm_File As String

    ''' <summary>
    ''' Column 1 is Set_Name, column 2 the flag, column 3 Set_Integer1 and column 5 Set_Text1,
    ''' matching the column order used by the INSERT in prc_TC_Setting_Rec_Insert. Any flag other
    ''' than "0" counts as on, and rows with an unknown Set_Name are skipped.
    ''' </summary>
    Public Sub frm_Setting_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        str_SQL = "Select * From TC_Setting Where UserID = ? "
        Dim db_Com As New OleDbCommand(str_SQL, db_Connect)
        ' OleDb binds "?" placeholders by position, so the parameter name is only a label.
        db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = frm_Main.str_UserID
        ' The connection is shared by the whole form and stays open until the form closes. It is
        ' opened only when currently closed.
        If db_Connect.State.ToString = "Closed" Then
            db_Connect.Open()
        End If
        db_Read = db_Com.ExecuteReader

        ' CheckedChanged fires whenever Checked changes value, so the flag must be set before any
        ' checkbox is assigned.
        bln_Ignore_CheckChanged = True
        Try
            While db_Read.Read = True
                str_Set_Name = db_Read.GetString(1)
                Select Case str_Set_Name
                    Case "StartUp"
                        If db_Read.GetString(2) = "0" Then
                            cbx_自動起動.Checked = False
                        Else
                            cbx_自動起動.Checked = True
                        End If
                    Case "Schedule_Display"
                        If db_Read.GetString(2) = "0" Then
                            cbx_スケジュール表示.Checked = False
                            bln_Schedule_Display_Yes = False
                        Else
                            cbx_スケジュール表示.Checked = True
                            bln_Schedule_Display_Yes = True
                        End If

                    Case "Minimum_Rec"
                        ' The stored seconds are shown even when the option is off; the gray
                        ' background only marks the box as inactive.
                        tbx_Minimum_Seconds.Text = db_Read.GetValue(3).ToString()
                        If db_Read.GetString(2) = "0" Then
                            cbx_ログ記録.Checked = False
                            tbx_Minimum_Seconds.BackColor = Color.LightGray
                        Else
                            cbx_ログ記録.Checked = True
                            tbx_Minimum_Seconds.BackColor = Color.White
                        End If

                    Case "Log_Delete"
                        tbx_Elapse_Days.Text = db_Read.GetValue(3).ToString()
                        If db_Read.GetString(2) = "0" Then
                            cbx_自動削除.Checked = False
                            ' Unlike the other settings, this one is also pushed to frm_Main
                            ' during load.
                            frm_Main.bln_Log_Delete_Yes = False
                            tbx_Elapse_Days.BackColor = Color.LightGray
                        Else
                            cbx_自動削除.Checked = True
                            frm_Main.bln_Log_Delete_Yes = True
                            tbx_Elapse_Days.BackColor = Color.White
                        End If

                    Case "Alarm_File"

                        tbx_Alarm_File.Text = db_Read.GetString(5)
                        ' An empty stored text leaves the box empty, while frm_Main falls back to
                        ' TC_Ringin.wav.
                        If tbx_Alarm_File.Text = "" Then
                            frm_Main.str_Alarm_File = "TC_Ringin.wav"
                        End If

                End Select
            End While
            ' Cleared only after every row has been read; on an exception the application exits
            ' instead.
            bln_Ignore_CheckChanged = False

            db_Read.Close()
        Catch ex As Exception
            MessageBox.Show("DB Read 例外発生" + vbCr + "場所：（frm_Setting）frm_Setting_Load" + vbCr + ex.Message + vbCr + "北窓舎にご連絡ください。")
            db_Connect.Close()
            Application.Exit()
        End Try

        '----------------------------------------------------------
        cmd_Sound_Test.BackgroundImage = My.Resources.Play
        Is_Sound_Playing = False

        ToolTip1.SetToolTip(cmd_Sound_Test, "選択されているサウンドファイルを再生します。")

        ' Attached only after loading, so filling the checkboxes does not trigger validation. The
        ' parameterless check methods are accepted through relaxed delegate conversion. Toggling a
        ' box runs its check immediately and may show a message.
        AddHandler cbx_ログ記録.CheckedChanged, AddressOf prc_Minimum_Rec_Check
        AddHandler cbx_自動削除.CheckedChanged, AddressOf prc_LogDelete_Check

        AddHandler tbx_Minimum_Seconds.MouseHover, AddressOf prc_MouseHover
        AddHandler tbx_Elapse_Days.MouseHover, AddressOf prc_MouseHover
        AddHandler cbx_自動起動.MouseHover, AddressOf prc_MouseHover
        AddHandler cbx_スケジュール表示.MouseHover, AddressOf prc_MouseHover
        AddHandler cbx_ログ記録.MouseHover, AddressOf prc_MouseHover
        AddHandler cbx_自動削除.MouseHover, AddressOf prc_MouseHover

        ' KeyPreview lets the form see KeyDown before the focused control, so Enter can move
        ' focus.
        Me.KeyPreview = True
        AddHandler Me.KeyDown, AddressOf frm_Setting_KeyDown

    End Sub

    ''' <summary>
    ''' Runs for every close, including the Me.Close calls made by Save and Cancel.
    ''' </summary>
    Private Sub frm_Setting_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If bln_Setting_終了する Then
            '_ コード、処理なし
        Else
            ' 保存するか確認する
            Dim result As DialogResult = MessageBox.Show("設定を保存しますか？",
                                         "Task Clock",
                                         MessageBoxButtons.YesNo,
                                         MessageBoxIcon.Question,
                                         MessageBoxDefaultButton.Button1)

            ' Answering No lets the window close with neither the settings nor the window position
            ' saved. Yes with a value that fails its check keeps the window open.
            If result = DialogResult.Yes Then
                '再生停止
                AxWindowsMediaPlayer1.Ctlcontrols.stop()
                ' A successful save sets bln_Setting_終了する and calls Me.Close itself. A failed
                ' check returns early with bln_Error_Exist True, which cancels this close.
                prc_保存_終了()
                e.Cancel = bln_Error_Exist
            End If

        End If
        ' The connection is closed only when the window really closes; a cancelled close leaves it
        ' open for the next save.
        If Not e.Cancel Then db_Connect.Close()
    End Sub

    Private Sub cmd_File_Browse_Click(sender As Object, e As EventArgs) Handles cmd_File_Browse.Click

        'WAV ファイルのカレントディレクトリを決める
        Dim strInitialDir As String = Environment.GetEnvironmentVariable("WINDIR") & "\Media"
        Dim btn_Result As Object

        With OpenFileDialog1 'OpenFileDialogを開く，カレント・ディレクトリに[WINDIR] & "\Media"
            .Title = "サウンド・ファイルの選択"
            .Filter = "WAVファイル|*.wav"
            .CheckFileExists = True
            ' RestoreDirectory puts the process's current directory back after the dialog, which
            ' keeps the relative database path resolving to the same file.
            .RestoreDirectory = True ' 現在のフォルダを指定
            ' The dialog starts in the Windows Media folder, built from the WINDIR environment
            ' variable.
            .InitialDirectory = strInitialDir
        End With

        btn_Result = OpenFileDialog1.ShowDialog()

        ' Cancelling the dialog leaves the current text unchanged and only shows a notice.
        If btn_Result = System.Windows.Forms.DialogResult.OK Then

            tbx_Alarm_File.Text = OpenFileDialog1.FileName
            ' White clears any Tomato mark left by prc_Alarm_Check.
            tbx_Alarm_File.BackColor = Color.White

        Else
            MessageBox.Show("ファイルは選択されませんでした", "Task Clock")
        End If

    End Sub

    Private Sub cmd_Sound_Test_Click(sender As Object, e As EventArgs) Handles cmd_Sound_Test.Click

        '存在チェック
        If System.IO.File.Exists(tbx_Alarm_File.Text) = False Then
            MessageBox.Show("ファイルが見つかりません。" & vbCr & "［参照］ボタンをクリックし、ファイルを選択してください。", "Task Clock")
            tbx_Alarm_File.Text = "［参照］をクリックしてください"
            Exit Sub
        End If

        ' Each click flips between stopping and starting playback and swaps the button image and
        ' tooltip to match.
        If Is_Sound_Playing = True Then
            '再生停止
            Is_Sound_Playing = False
            cmd_Sound_Test.BackgroundImage = My.Resources.Play
            AxWindowsMediaPlayer1.Ctlcontrols.stop()
            ToolTip1.SetToolTip(cmd_Sound_Test, "選択されているサウンドファイルを再生します。")
        Else
            ' サウンド再生
            Is_Sound_Playing = True
            cmd_Sound_Test.BackgroundImage = My.Resources.Pause
            AxWindowsMediaPlayer1.settings.setMode("loop", False) ' フラグをFalseにしておかないとループしてしまう
            ' Assigning URL is what starts playback; no explicit play call is made.
            AxWindowsMediaPlayer1.URL = tbx_Alarm_File.Text

            ToolTip1.SetToolTip(cmd_Sound_Test, "再生中のサウンドを停止します。")
        End If
    End Sub

    ''' <summary>
    ''' Runs the same save path as answering Yes in the close prompt.
    ''' </summary>
    Private Sub cmd_Save_Click(sender As Object, e As EventArgs) Handles cmd_Save.Click
        prc_保存_終了()

    End Sub

    ''' <summary>
    ''' Order matters: reset the error flag, run all three checks, stop if any failed, then apply
    ''' the settings. Applying means the startup shortcut, frm_Main fields, the database and the
    ''' window position, then stopping playback, marking the close and closing.
    ''' </summary>
    Private Sub prc_保存_終了()
        bln_Error_Exist = False
        ' All three checks run even after an earlier failure, so every bad field is marked and
        ' several messages can appear.
        prc_Minimum_Rec_Check()
        prc_LogDelete_Check()
        prc_Alarm_Check()

        If bln_Error_Exist Then
            Exit Sub
        End If

        ' TC_Setting テーブルを更新
        If cbx_自動起動.Checked = True Then
            bln_Statup_Yes = True
        Else
            bln_Statup_Yes = False
        End If

        prc_Set_Startup()

        If cbx_スケジュール表示.Checked = True Then
            bln_Schedule_Display_Yes = True
        Else
            bln_Schedule_Display_Yes = False
        End If

        If cbx_ログ記録.Checked Then
            frm_Main.bln_Minimum_Rec = True
            ' When the box is checked, the check above has already ensured the text is non-empty
            ' and at least 10, e.g. "25" gives 25.
            frm_Main.int_Minimum_Rec_Seconds = Int(tbx_Minimum_Seconds.Text)
        Else
            frm_Main.bln_Minimum_Rec = False
        End If

        If cbx_自動削除.Checked Then
            frm_Main.bln_Log_Delete_Yes = True
            frm_Main.int_Elapse_Days = Int(tbx_Elapse_Days.Text)
        Else
            frm_Main.bln_Log_Delete_Yes = False
        End If

        ' Stored as typed; an empty text is kept empty.
        frm_Main.str_Alarm_File = tbx_Alarm_File.Text

        ' The database update reads the checkbox states and text boxes directly rather than the
        ' fields set above.
        prc_TC_Setting_Update()    ' DB 更新

        '-----------------------------------------------------------------
        '------　TC_Setting_Location テーブルの更新
        prc_位置情報保存()

        '-----------------------------------------------------------------
        AxWindowsMediaPlayer1.Ctlcontrols.stop()

        ' The flag must be set before Close so the Closing handler skips its prompt and closes the
        ' connection.
        bln_Setting_終了する = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancel discards every edited setting but still saves the window position.
    ''' </summary>
    Private Sub cmd_Cansel_Click(sender As Object, e As EventArgs) Handles cmd_Cansel.Click
        tbx_Alarm_File.BackColor = Color.White
        '再生停止
        AxWindowsMediaPlayer1.Ctlcontrols.stop()

        prc_位置情報保存()

        bln_Setting_終了する = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only shows a notice when the box is checked by the user; nothing is written until save.
    ''' </summary>
    Private Sub cbx_自動起動_CheckedChanged(sender As Object, e As EventArgs) Handles cbx_自動起動.CheckedChanged

        If bln_Ignore_CheckChanged Then
            Exit Sub
        Else
            If cbx_自動起動.Checked Then
                MessageBox.Show("次回 Windows 起動時に Task Clock が自動的に起動します。", "Task Clock")
            Else
            End If
        End If
    End Sub

    Private Sub cbx_スケジュール表示_CheckedChanged(sender As Object, e As EventArgs) Handles cbx_スケジュール表示.CheckedChanged

    End Sub

    ''' <summary>
    ''' Serves both as a save-time check and as the CheckedChanged handler. When unchecked it only
    ''' grays the box. When checked, empty text or a value below 10 (e.g. "5") shows a message,
    ''' marks the box Tomato and sets bln_Error_Exist; "10" passes.
    ''' </summary>
    Private Sub prc_Minimum_Rec_Check()

        If cbx_ログ記録.Checked Then
            tbx_Minimum_Seconds.BackColor = Color.White ' 色をもとに戻す
        Else
            tbx_Minimum_Seconds.BackColor = Color.LightGray
            Exit Sub
        End If

        If tbx_Minimum_Seconds.Text = "" Then
            MessageBox.Show("最小記録時間に満たないタスクを記録しない場合は" + vbCr + "最小記録時間の秒数（10秒以上）を入力してください。", "Task Clock")
            tbx_Minimum_Seconds.BackColor = Color.Tomato
            bln_Error_Exist = True
            Exit Sub
        End If

        If Int(tbx_Minimum_Seconds.Text) < 10 Then
            MessageBox.Show("最小記録時間を 10秒以上にしてください。", "Task Clock")
            tbx_Minimum_Seconds.BackColor = Color.Tomato
            bln_Error_Exist = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as prc_Minimum_Rec_Check, applied to the log deletion days. An empty box or a
    ''' value below 10 days fails while the box is checked.
    ''' </summary>
    Private Sub prc_LogDelete_Check()

        If cbx_自動削除.Checked Then
            tbx_Elapse_Days.BackColor = Color.White ' 色をもとに戻す
        Else
            tbx_Elapse_Days.BackColor = Color.LightGray
            Exit Sub
        End If

        If tbx_Elapse_Days.Text = "" Then
            MessageBox.Show("ログの自動削除を行う場合は、基準となる日数を入力してください。", "Task Clock")
            tbx_Elapse_Days.BackColor = Color.Tomato
            bln_Error_Exist = True
            Exit Sub
        End If

        If Int(tbx_Elapse_Days.Text) < 10 Then
            MessageBox.Show("基準となる日数を 10日以上にしてください。", "Task Clock")
            tbx_Elapse_Days.BackColor = Color.Tomato
            bln_Error_Exist = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' An empty alarm file is accepted; any other text must name an existing file.
    ''' </summary>
    Private Sub prc_Alarm_Check()

        If tbx_Alarm_File.Text = "" Then
            tbx_Alarm_File.BackColor = Color.White
            Exit Sub
        End If

        If System.IO.File.Exists(tbx_Alarm_File.Text) = False Then
            MessageBox.Show("指定されたアラーム用ファイルは存在しません。", "Task Clock")
            tbx_Alarm_File.BackColor = Color.Tomato
            bln_Error_Exist = True
            Exit Sub

        Else
            tbx_Alarm_File.BackColor = Color.White
        End If


    End Sub

    ''' <summary>
    ''' Issues five UPDATEs, one per Set_Name, each keyed by UserID and Set_Name with parameters
    ''' added in placeholder order. An UPDATE that matches no row changes nothing and raises no
    ''' error. Any failure shows a message, closes the connection and exits the application.
    ''' </summary>
    Private Sub prc_TC_Setting_Update()

        prc_TC_Setting_Rec_Insert()
        ' 　ユーザー に対応した レコードがないと、Update できない
        ' 　Insert してから、Update する
        '-----------------------------------------------------------------
        '------　TC_Setting テーブルの更新

        str_SQL = "UPDATE TC_Setting  SET  Set_YesNo = ?  WHERE UserID = ? AND Set_Name = ? "
        db_Com = New OleDbCommand(str_SQL, db_Connect)
        db_Com.Parameters.Add("@Set_YesNo", OleDbType.WChar)
        db_Com.Parameters.Add("@UserID", OleDbType.WChar)
        db_Com.Parameters.Add("@Set_Name", OleDbType.WChar)
        If cbx_自動起動.Checked = True Then
            ' "1"/"0" matches the "0" test in Load.
            db_Com.Parameters("@Set_YesNo").Value = "1"
        Else
            db_Com.Parameters("@Set_YesNo").Value = "0"
        End If

        db_Com.Parameters("@UserID").Value = frm_Main.str_UserID
        db_Com.Parameters("@Set_Name").Value = "StartUp"

        Try
            db_Com.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("DB 更新失敗：prc_TC_Setting_Update" + vbCr + "場所：（frm_Setting）自動起動" + vbCr + ex.Message + vbCr + "北窓舎にご連絡ください。")
            db_Connect.Close()
            Application.Exit()
        End Try

        '-----------------------------------------------------------------
        '-----------------------------------------------------------------
        str_SQL = "UPDATE TC_Setting  SET  Set_YesNo = ?  WHERE UserID = ? AND Set_Name = ? "
        db_Com = New OleDbCommand(str_SQL, db_Connect)
        db_Com.Parameters.Add("@Set_YesNo", OleDbType.WChar)
        db_Com.Parameters.Add("@UserID", OleDbType.WChar)
        db_Com.Parameters.Add("@Set_Name", OleDbType.WChar)
        If cbx_スケジュール表示.Checked = True Then
            db_Com.Parameters("@Set_YesNo").Value = "1"
        Else
            db_Com.Parameters("@Set_YesNo").Value = "0"
        End If

        db_Com.Parameters("@UserID").Value = frm_Main.str_UserID
        db_Com.Parameters("@Set_Name").Value = "Schedule_Display"

        Try
            db_Com.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("DB 更新失敗：prc_TC_Setting_Update" + vbCr + "場所：（frm_Setting）今日のスケジュール表示" + vbCr + ex.Message + vbCr + "北窓舎にご連絡ください。")
            db_Connect.Close()
            Application.Exit()
        End Try

        '-----------------------------------------------------------------
        str_SQL = "UPDATE TC_Setting  SET  Set_Integer1 = ?, Set_YesNo = ?  WHERE UserID = ? AND Set_Name = ? "
        db_Com = New OleDbCommand(str_SQL, db_Connect)
        ' Added in the order of the placeholders: Set_Integer1, Set_YesNo, UserID, Set_Name.
        db_Com.Parameters.Add("@Set_Integer1", OleDbType.Integer, 10)
        db_Com.Parameters.Add("@Set_YesNo", OleDbType.WChar, 3)
        db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10)
        db_Com.Parameters.Add("@Set_Name", OleDbType.WChar, 50)

        If cbx_ログ記録.Checked = True Then
            db_Com.Parameters("@Set_Integer1").Value = CInt(tbx_Minimum_Seconds.Text)
            db_Com.Parameters("@Set_YesNo").Value = "1"

        Else
            ' When logging is off, an empty box stores 10, the minimum the check would require.
            ' Any other text is stored as typed, since the check is skipped while unchecked.
            If tbx_Minimum_Seconds.Text = "" Then
                db_Com.Parameters("@Set_Integer1").Value = 10
            Else
                db_Com.Parameters("@Set_Integer1").Value = CInt(tbx_Minimum_Seconds.Text)
            End If
            db_Com.Parameters("@Set_YesNo").Value = "0"
        End If

        db_Com.Parameters("@UserID").Value = frm_Main.str_UserID
        db_Com.Parameters("@Set_Name").Value = "Minimum_Rec"

        Try
            db_Com.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("DB 更新失敗：prc_TC_Setting_Update" + vbCr + "場所：（frm_Setting）最小記録時間" + vbCr + ex.Message + vbCr + "北窓舎にご連絡ください。")
            db_Connect.Close()
            Application.Exit()
        End Try
        '-----------------------------------------------------------------
        str_SQL = "UPDATE TC_Setting  SET  Set_Integer1 = ?, Set_YesNo = ?  WHERE UserID = ? AND Set_Name = ? "
        db_Com = New OleDbCommand(str_SQL, db_Connect)
        db_Com.Parameters.Add("@Set_Integer1", OleDbType.Integer, 10)
        db_Com.Parameters.Add("@Set_YesNo", OleDbType.WChar, 3)
        db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10)
        db_Com.Parameters.Add("@Set_Name", OleDbType.WChar, 50)

        If cbx_自動削除.Checked = True Then
            db_Com.Parameters("@Set_Integer1").Value = CInt(tbx_Elapse_Days.Text)
            db_Com.Parameters("@Set_YesNo").Value = "1"

        Else
            ' When deletion is off, an empty box stores 999.
            If tbx_Elapse_Days.Text = "" Then
                db_Com.Parameters("@Set_Integer1").Value = 999
            Else
                db_Com.Parameters("@Set_Integer1").Value = CInt(tbx_Elapse_Days.Text)
            End If
            db_Com.Parameters("@Set_YesNo").Value = "0"
        End If

        db_Com.Parameters("@UserID").Value = frm_Main.str_UserID
        db_Com.Parameters("@Set_Name").Value = "Log_Delete"

        Try
            db_Com.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("DB 更新失敗：prc_TC_Setting_Update" + vbCr + "場所：（frm_Setting）ログの自動削除" + vbCr + ex.Message + vbCr + "北窓舎にご連絡ください。")
            db_Connect.Close()
            Application.Exit()
        End Try
        '-----------------------------------------------------------------
        str_SQL = "UPDATE TC_Setting  SET  Set_Text1 = ?  WHERE UserID = ? AND Set_Name = ? "
        db_Com = New OleDbCommand(str_SQL, db_Connect)
        db_Com.Parameters.Add("@Set_Text1", OleDbType.WChar, 255)
        db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10)
        db_Com.Parameters.Add("@Set_Name", OleDbType.WChar, 50)
        db_Com.Parameters("@Set_Text1").Value = tbx_Alarm_File.Text

        db_Com.Parameters("@UserID").Value = frm_Main.str_UserID
        db_Com.Parameters("@Set_Name").Value = "Alarm_File"

        Try
            db_Com.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("DB 更新失敗：prc_TC_Setting_Update" + vbCr + "場所：（frm_Setting）アラーム用ファイル" + vbCr + ex.Message + vbCr + "北窓舎にご連絡ください。")
            db_Connect.Close()
            Application.Exit()
        End Try

        '-----------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Counts the current user's Schedule_Display row. If there is none, it inserts one with flag
    ''' "1", both integers 0 and empty texts. VALUES has no column list, so the eight values follow
    ''' the table's column order.
    ''' </summary>
    Private Sub prc_TC_Setting_Rec_Insert()
        ' TC_Setting に当該レコードがあるか否かをチェック
        str_SQL = "Select Count(*) From TC_Setting Where UserID = ? And  Set_Name = ? "
        Dim db_Com As New OleDbCommand(str_SQL, db_Connect)
        db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = frm_Main.str_UserID
        db_Com.Parameters.Add("@Set_Name", OleDbType.WChar, 30).Value = "Schedule_Display"
        ' ExecuteScalar returns an Object, which is converted implicitly to Integer here.
        Dim int_Count As Integer = db_Com.ExecuteScalar

        If int_Count < 1 Then
            ' INSERT
            str_SQL = "Insert Into TC_Setting VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
            db_Com = New OleDbCommand(str_SQL, db_Connect)
            db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = frm_Main.str_UserID
            db_Com.Parameters.Add("@Set_Name", OleDbType.WChar, 30).Value = "Schedule_Display"
            db_Com.Parameters.Add("@Set_YesNo", OleDbType.WChar, 3).Value = "1"
            db_Com.Parameters.Add("@Set_Integer1", OleDbType.SmallInt, 3).Value = 0
            db_Com.Parameters.Add("@Set_Integer2", OleDbType.SmallInt, 3).Value = 0
            db_Com.Parameters.Add("@Set_Text1", OleDbType.WChar, 10).Value = ""
            db_Com.Parameters.Add("@Set_Text2", OleDbType.WChar, 10).Value = ""
            db_Com.Parameters.Add("@Set_Comment", OleDbType.WChar, 10).Value = ""
            db_Com.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Checked creates or overwrites TaskClock.lnk in the user's Startup folder; unchecked deletes
    ''' it if present.
    ''' </summary>
    Private Sub prc_Set_Startup()
        ' TaskClock.lnk は上書きします
        'スタートアップフォルダを取得
        str_TaskClock_ShortCut = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), "TaskClock.lnk")

        'ショートカットリンクを作成する
        If bln_Statup_Yes Then
            prc_Create_ShortCut()
        Else
            If System.IO.File.Exists(str_TaskClock_ShortCut) Then
                System.IO.File.Delete(str_TaskClock_ShortCut)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the shortcut through the Windows Script Host COM library; Save writes the .lnk file
    ''' to str_TaskClock_ShortCut.
    ''' </summary>
    Private Sub prc_Create_ShortCut()

        Dim objShell As IWshRuntimeLibrary.WshShellClass
        Dim objShortcut As IWshRuntimeLibrary.IWshShortcut

        'アプリケーションへのフルパス
        Dim appPath As Object = Application.ExecutablePath
        objShell = New IWshRuntimeLibrary.WshShellClass
        'ショートカットオブジェクトを作成する
        objShortcut = objShell.CreateShortcut(str_TaskClock_ShortCut)

        'ショートカットが参照するアプリケーションを指定する
        With objShortcut
            .TargetPath = appPath
            'コメントを設定する
            .Description = "TaskClock（お仕事時計）"
            '作業フォルダを設定する
            .WorkingDirectory = Application.StartupPath
            'アイコンのあるファイルを設定する
            .IconLocation = Application.ExecutablePath & ",0"
        End With

        'ショートカットを作成する
        objShortcut.Save()
    End Sub

    ''' <summary>
    ''' Writes this form's Left and Top into Set_Integer1 and Set_Integer2 of the user's
    ''' Setting_Location row. The connection is reopened here if it was closed.
    ''' </summary>
    Private Sub prc_位置情報保存()
        ' MainForm の位置情報を保存する　
        If db_Connect.State.ToString = "Closed" Then
            db_Connect.Open()
        End If
        str_SQL = "UPDATE TC_Setting  SET Set_Integer1 = ?, Set_Integer2 = ? WHERE UserID = ? AND Set_Name = ? "
        db_Com = New OleDbCommand(str_SQL, db_Connect)
        db_Com.Parameters.Add("@Left", OleDbType.Integer, 10).Value = Me.Left
        db_Com.Parameters.Add("@Top", OleDbType.Integer, 10).Value = Me.Top
        db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = frm_Main.str_UserID
        db_Com.Parameters.Add("@Set_Name", OleDbType.WChar, 50).Value = "Setting_Location"
        Try
            db_Com.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("例外発生" + vbCr + "（frm_Setting）prc_位置情報保存" + vbCr + ex.Message)
            db_Connect.Close()
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Only digits and Backspace reach the box. Backspace exits early because its character code is
    ''' below "0"; any other key is swallowed by setting Handled.
    ''' </summary>
    Private Sub tbx_Minimum_Seconds_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbx_Minimum_Seconds.KeyPress
        If e.KeyChar = CChar(vbBack) Then
            Exit Sub
        ElseIf e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            '-----------------------------------------------
            e.Handled = True
        End If
    End Sub

    Private Sub tbx_Elapse_Days_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbx_Elapse_Days.KeyPress
        If e.KeyChar = CChar(vbBack) Then
            Exit Sub
        ElseIf e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            '-----------------------------------------------
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order and Shift+Enter to the previous one.
    ''' </summary>
    Private Sub frm_Setting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Enter キー
            Me.ProcessTabKey(Not e.Shift)
            e.Handled = True
        End If
    End Sub

    Private Sub prc_MouseHover(sender As Object, e As EventArgs)
        ' Each hover creates a new ToolTip, replaces the ToolTip1 field with it and sets the texts
        ' for all six settings controls again.
        Me.ToolTip1 = New ToolTip()

        ToolTip1.SetToolTip(Me.cbx_自動起動, "チェックを入れると Windows の起動時に TaskClock が自動的に起動します。")
        ToolTip1.SetToolTip(Me.cbx_スケジュール表示, "チェックを入れると TaskClock の起動時に 今日のスケジュールを表示します。")
        ToolTip1.SetToolTip(Me.tbx_Minimum_Seconds, "ログに記録しない場合は、基準となる秒数（10秒以上）を指定します。")
        ToolTip1.SetToolTip(Me.cbx_ログ記録, "チェックを入れると指定された秒数に満たないタスクはログに記録されません。" & vbCr & "10秒以上を指定します。")
        ToolTip1.SetToolTip(Me.tbx_Elapse_Days, "ログを自動的に削除する場合は、基準となる日数（10日以上）を指定します。")
        ToolTip1.SetToolTip(Me.cbx_自動削除, "チェックを入れると指定された日数よりも古いログは自動的に削除されます。" & vbCr &
                            "自動削除のタイミングは、TaskClock の終了時です" & vbCr & "自動削除を行う場合は 10日以上を指定します。")
    End Sub

End Class
