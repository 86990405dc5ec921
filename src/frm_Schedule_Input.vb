' Lets the user enter or edit one schedule entry (name, optional start and end dates and times,
' remarks) and writes it back into the selected row of the schedule grid on frm_Schedule. The
' time-list interval is read from the current user's registry on load and saved again whenever it
' changes; each change rebuilds both time dropdowns. On confirm, prc_入力_Check runs first, then
' prc_日付時刻_大小チェック; each reports failure through the shared bln_Error_Exists flag, and the grid is
' written only if both pass. Option Compare Text makes the string comparisons used for the time
' checks text-based rather than binary.
Option Compare Text

Public Class frm_Schedule_Input
    Private is_Ignore_Event As Boolean
    ''' <summary>
    ''' Working buffer shared across procedures: prc_入力_Check puts the space-stripped text here, and
    ''' prc_Time_Check reads it from here rather than taking a parameter.
    ''' </summary>
    Dim str_Temp As String
    ''' <summary>
    ''' Declared without a type, so it is an Object holding a Boolean; the check procedures set it
    ''' to True and btn_確定_Click reads it after each call.
    ''' </summary>
    Dim bln_Error_Exists
    ''' <summary>
    ''' Receives a short-date string and converts it back to a Date, so any time of day from the
    ''' picker is dropped before the weekday is computed.
    ''' </summary>
    Dim dt_Date As Date
    Dim int_DayOfWeek As Integer
    Dim str_曜日 As String
    Private Sub frm_Schedule_Input_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '*****************************************************************************
        '*****************************************************************************
        '*　フォームロード時の処理
        '*****************************************************************************
        '*****************************************************************************

        is_Ignore_Event = True

        '時刻間隔の設定を読み込む

        cls_Registry.regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cls_Registry.regOpenSubKey, True)

        ' If the value is missing, 30 minutes is stored and shown as the default, so the registry
        ' always holds a value after the form loads.
        If cls_Registry.regkey.GetValue("Schedule_Time_Interval") Is Nothing Then
            cls_Registry.regkey.SetValue("Schedule_Time_Interval", "30")
            cmb_Time_Interval.Text = "30"
        Else
            cmb_Time_Interval.Text = cls_Registry.regkey.GetValue("Schedule_Time_Interval")
        End If

        cls_Registry.regkey.Close()

        is_Ignore_Event = False
    End Sub

    Private Sub btn_確定_Click(sender As Object, e As EventArgs) Handles btn_確定.Click

        '*****************************************************************************
        '*****************************************************************************
        '*　「確定」ボタンクリック時の処理
        '*****************************************************************************
        '*****************************************************************************

        bln_Error_Exists = False
        ' Order matters: the range check below compares times as text, which only works once this
        ' check has confirmed they are empty or in HH:mm form.
        Call prc_入力_Check()

        If bln_Error_Exists Then
            Exit Sub
        End If

        Call prc_日付時刻_大小チェック()

        If bln_Error_Exists Then
            Exit Sub
        End If

        'スケジュール入力画面に表示する
        '入力・編集されたレコードを dataGrid に保存

        frm_Schedule.dgv_Schedule.Item(1, frm_Schedule.sel_Row).Value = frm_Main.str_UserID
        ' Columns 1 to 7 of row sel_Row hold user ID, name, start date, start time, end date, end
        ' time and remarks; an unchecked date picker writes an empty string, not a date.
        frm_Schedule.dgv_Schedule.Item(2, frm_Schedule.sel_Row).Value = tbx_ScheduleName.Text
        If DTPicker_S_Date.Checked Then
            frm_Schedule.dgv_Schedule.Item(3, frm_Schedule.sel_Row).Value = DTPicker_S_Date.Value.ToShortDateString
        Else
            frm_Schedule.dgv_Schedule.Item(3, frm_Schedule.sel_Row).Value = ""
        End If
        frm_Schedule.dgv_Schedule.Item(4, frm_Schedule.sel_Row).Value = cmb_S_Time.Text
        If DTPicker_E_Date.Checked Then
            frm_Schedule.dgv_Schedule.Item(5, frm_Schedule.sel_Row).Value = DTPicker_E_Date.Value.ToShortDateString
        Else
            frm_Schedule.dgv_Schedule.Item(5, frm_Schedule.sel_Row).Value = ""
        End If
        frm_Schedule.dgv_Schedule.Item(6, frm_Schedule.sel_Row).Value = cmb_E_Time.Text
        frm_Schedule.dgv_Schedule.Item(7, frm_Schedule.sel_Row).Value = tbx_Remarks.Text
        Me.Close()

    End Sub

    Private Sub prc_入力_Check()

        '*****************************************************************************
        '*****************************************************************************
        '*　入力値のチェック
        '*****************************************************************************
        '*****************************************************************************

        str_Temp = tbx_ScheduleName.Text
        ' Half-width and full-width spaces are removed only for the emptiness test; the name keeps
        ' its inner spaces unless it is made up only of spaces.
        str_Temp = str_Temp.Replace(" ", "")
        str_Temp = str_Temp.Replace("　", "")

        '全スペース、または未入力かどうか
        If str_Temp.Length = 0 Then
            tbx_ScheduleName.Text = ""
            ' Chr(13) breaks the message onto a second line.
            MessageBox.Show("スケジュール名が入力されていません。" & Chr(13) & "スケジュール名は必須入力です。", "Task Clock")
            bln_Error_Exists = True
            Exit Sub
        End If

        '日付、時刻のいずれも入力されていない場合
        'チェックを外していれば それぞれ空になっているはず
        If DTPicker_S_Date.Checked = False AndAlso cmb_S_Time.Text = "" AndAlso DTPicker_E_Date.Checked = False AndAlso cmb_E_Time.Text = "" Then
            ' Rejects the entry only when all four of start date, start time, end date and end
            ' time are empty; any one of them is enough to continue.
            MessageBox.Show("日付、時刻が未入力です" & Chr(13) & "日付、時刻のいずれかを入力してください。", "Task Clock")
            bln_Error_Exists = True
            Exit Sub
        End If

        ' Only half-width spaces are stripped here; a time made up only of spaces is cleared in
        ' the combo box and counts as not entered.
        str_Temp = cmb_S_Time.Text
        str_Temp = str_Temp.Replace(" ", "")

        If str_Temp.Length = 0 Then
            cmb_S_Time.Text = ""
        Else
            Call prc_Time_Check()
            If bln_Error_Exists Then
                Exit Sub
            End If
        End If

        str_Temp = cmb_E_Time.Text
        str_Temp = str_Temp.Replace(" ", "")

        If str_Temp.Length = 0 Then
            cmb_E_Time.Text = ""
        Else
            Call prc_Time_Check()
            If bln_Error_Exists Then
                Exit Sub
            End If
        End If

    End Sub
    Private Sub prc_Time_Check()

        '*****************************************************************************
        '*****************************************************************************
        '*　時刻の形式のチェック
        '*****************************************************************************
        '*****************************************************************************

        Dim str_時
        ' For "09:45": hours "09" and minutes "45" are in range and index 2 is ":", so it passes.
        ' "9:45" fails the length test, and "24:00" fails because "24" sorts above "23".
        Dim str_分
        ' This empty branch accepts a blank time without an error; callers only get here with
        ' non-empty text.
        If str_Temp = "" Then                                       '全スペースの場合
        ElseIf str_Temp.Length <> 5 Then                            '５桁以外の場合
            MessageBox.Show("時刻は５桁で HH：MM の形式にしてください。" & Chr(13) & "（時は 00～23、分は 00～59）" & Chr(13) & "［例］ 09:45", "Task Clock")
            bln_Error_Exists = True
            Exit Sub
        Else
            str_時 = str_Temp.Substring(0, 2)
            str_分 = str_Temp.Substring(3, 2)
            ' The range test compares two-character strings, which matches numeric order because
            ' both sides are always two digits.
            If str_時 >= "00" AndAlso str_時 <= "23" AndAlso str_分 >= "00" AndAlso str_分 <= "59" AndAlso str_Temp.Substring(2, 1) = ":" Then
            Else
                MessageBox.Show("時刻は５桁で HH：MM の形式にしてください。" & Chr(13) & "（時は 00～23、分は 00～59）" & Chr(13) & "［例］ 09:45", "Task Clock")
                bln_Error_Exists = True
                Exit Sub
            End If
        End If

    End Sub
    Private Sub prc_日付時刻_大小チェック()

        '*****************************************************************************
        '*****************************************************************************
        '*　日付、時刻の大小関係のチェック
        '*****************************************************************************
        '*****************************************************************************

        '日付のいずれも入力されている 場合
        If DTPicker_S_Date.Checked = True AndAlso DTPicker_E_Date.Checked = True Then
            '開始日、終了日のチェック
            If DTPicker_S_Date.Value.Date > DTPicker_E_Date.Value.Date Then
                ' Only the date parts are compared, so the same day with different clock times
                ' still passes this step.
                MessageBox.Show("開始日が終了日より大きくなっています。" & Chr(13) & "日付を確認してください。", "Task Clock")
                bln_Error_Exists = True
                Exit Sub
            End If
        End If

        '同日の場合
        If DTPicker_S_Date.Text = DTPicker_E_Date.Text Then
            ' The times are compared only when the two pickers show the same text. HH:mm strings
            ' sort in time order, so "10:00" > "09:45" is flagged as start after end.
            If cmb_S_Time.Text <> "" AndAlso cmb_E_Time.Text <> "" Then     '両方に時刻が入力されている場合
                If cmb_S_Time.Text > cmb_E_Time.Text Then
                    MessageBox.Show("開始時刻が終了時刻より大きくなっています。" & Chr(13) & "時刻を確認してください。", "Task Clock")
                    bln_Error_Exists = True
                End If
            End If
        Else

        End If
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cansel.Click

        '*****************************************************************************
        '*****************************************************************************
        '*　「キャンセル」ボタンクリック時の処理
        '*****************************************************************************
        '*****************************************************************************

        Me.Close()
    End Sub

    Private Sub DTPicker_S_Date_ValueChanged(sender As Object, e As EventArgs) Handles DTPicker_S_Date.ValueChanged

        '*****************************************************************************
        '*****************************************************************************
        '*　開始日の日付が変更された場合の処理
        '*　曜日表示を更新
        '*****************************************************************************
        '*****************************************************************************

        If DTPicker_S_Date.Checked Then
            ' Weekday with vbSunday returns 1 for Sunday through 7 for Saturday, and WeekdayName
            ' with the same first day maps that number back to the full day name, e.g. a Wednesday
            ' gives 4.
            dt_Date = DTPicker_S_Date.Value.ToShortDateString
            str_曜日 = WeekdayName(Weekday(dt_Date, vbSunday), , vbSunday)
            ' Shown in full-width parentheses beside the picker; an unchecked picker clears the
            ' label.
            lbl_S_曜日.Text = "（" & str_曜日 & "）"
        Else
            lbl_S_曜日.Text = ""
        End If

    End Sub

    Private Sub DTPicker_E_Date_ValueChanged(sender As Object, e As EventArgs) Handles DTPicker_E_Date.ValueChanged

        '*****************************************************************************
        '*****************************************************************************
        '*　終了日の日付が変更された場合の処理
        '*　曜日表示を更新
        '*****************************************************************************
        '*****************************************************************************

        If DTPicker_E_Date.Checked Then
            ' Same conversion as for the start date, applied to the end date label.
            dt_Date = DTPicker_E_Date.Value.ToShortDateString
            str_曜日 = WeekdayName(Weekday(dt_Date, vbSunday), , vbSunday)
            lbl_E_曜日.Text = "（" & str_曜日 & "）"
        Else
            lbl_E_曜日.Text = ""
        End If

    End Sub

    Private Sub cmb_S_Time_Keypress(sender As Object, e As KeyPressEventArgs) Handles cmb_S_Time.KeyPress

        '*****************************************************************************
        '*****************************************************************************
        '*　時刻で入力してよい文字を 半角数字、：（コロン）に限定
        '*****************************************************************************
        '*****************************************************************************

        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            ' Every key outside '0'-'9' is first blocked; the next step re-allows backspace and
            ' ':', so a letter such as "a" stays blocked.
            e.Handled = True
        End If
        If e.KeyChar = vbBack OrElse e.KeyChar.ToString = ":" Then
            e.Handled = False
        End If

    End Sub

    Private Sub cmb_E_Time_Keypress(sender As Object, e As KeyPressEventArgs) Handles cmb_E_Time.KeyPress

        '*****************************************************************************
        '*****************************************************************************
        '*　時刻で入力してよい文字を 半角数字、：（コロン）に限定
        '*****************************************************************************
        '*****************************************************************************

        If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
            ' Same filter as for the start time: only digits, colon and backspace reach the combo
            ' box.
            e.Handled = True
        End If
        If e.KeyChar = vbBack OrElse e.KeyChar.ToString = ":" Then
            e.Handled = False
        End If

    End Sub

    Private Sub cmb_Time_Interval_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Time_Interval.SelectedIndexChanged

        '*****************************************************************************
        '*****************************************************************************
        '*　時刻表示間隔が変更された場合の処理
        '*****************************************************************************
        '*****************************************************************************

        cls_Registry.regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cls_Registry.regOpenSubKey, True)
        ' The new interval is saved before the list is rebuilt, so the next form load starts with
        ' it.
        cls_Registry.regkey.SetValue("Schedule_Time_Interval", cmb_Time_Interval.Text)
        cls_Registry.regkey.Close()

        Dim int_Hour As Integer
        Dim dt_Time As Date
        Dim int_Time_Interval As Integer
        Dim int_Minute As Integer

        '時刻リストを再作成（入力されている時刻は残す）
        Dim str_S_Time As String = cmb_S_Time.Text
        Dim str_E_Time As String = cmb_E_Time.Text

        For i = 0 To cmb_S_Time.Items.Count - 1     '開始時刻消去
            ' Each pass removes the first item of both lists, so both are emptied as long as they
            ' hold the same number of items, which the rebuild below keeps true.
            cmb_S_Time.Items.RemoveAt(0)
            cmb_E_Time.Items.RemoveAt(0)
        Next

        int_Hour = 0
        Do While int_Hour <= 23

            'hh:mm の時刻リストを作成
            int_Time_Interval = cmb_Time_Interval.Text
            ' The interval text is converted to an Integer step. With 15 the minutes are 0, 15, 30
            ' and 45, giving 96 entries from 00:00 to 23:45; with 30 the list has 48 entries.
            For int_Minute = 0 To 59 Step int_Time_Interval
                ' Builds text such as "9:5", parses it as a time, and formats it back as "09:05",
                ' so every entry is zero-padded HH:mm, the form prc_Time_Check accepts.
                dt_Time = CDate(int_Hour.ToString + ":" + int_Minute.ToString)
                cmb_S_Time.Items.Add(Format(dt_Time, "HH:mm"))
                cmb_E_Time.Items.Add(Format(dt_Time, "HH:mm"))
            Next

            int_Hour = int_Hour + 1
        Loop
        cmb_S_Time.Text = str_S_Time
        cmb_E_Time.Text = str_E_Time

    End Sub

End Class
