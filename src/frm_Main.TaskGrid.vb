' Drives the main form's task grid. It filters keystrokes in the ID and alarm columns, and records
' each cell's value on entry so that a changed value on leave marks the row "修正". It validates
' TaskID, TaskName and alarm cells, and handles the context menus that add, mark-delete and
' restore rows and pause or resume the stopwatch. The handlers share dgv_myRow, dgv_myCol and
' str_Enter. is_RowStateChanged_Ignore silences CellEnter and CellLeave while rows are inserted or
' removed. is_Error_Exist is cleared on each cell leave and set by the check routines. Option
' Compare Text makes this file's string comparisons textual and case-insensitive.
Option Compare Text

Imports System.ComponentModel

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form


    '-------------------------------- DataGridViewイベント ----------------------------------------------------

    ' タスクセル内で、入力制限を掛ける

    Private Sub dgv_Task_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgv_Task.EditingControlShowing
        'キーが押されたときのイベントハンドラを追加
        'イベントハンドラが複数回追加されないように、最初に削除しておく
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then

            Dim tb As DataGridViewTextBoxEditingControl = CType(e.Control, DataGridViewTextBoxEditingControl)
            Dim dgv As DataGridView = CType(sender, DataGridView)

            ' The grid can hand back the same TextBox editing control for later edits, so the
            ' handler is detached first. Otherwise it would stack on each edit, and a filter would
            ' stay attached when editing moves to a column that should not be filtered.
            RemoveHandler tb.KeyPress, AddressOf dgv_Task_KeyPress

            'イベントハンドラを追加
            If dgv.CurrentCell.OwningColumn.Name = "TaskID" OrElse dgv.CurrentCell.OwningColumn.Name = "Alarm_Minutes" _
                    OrElse dgv.CurrentCell.OwningColumn.Name = "Alarm_Time" OrElse dgv.CurrentCell.OwningColumn.Name = "Alarm_Interval" Then
                ' Only these four columns are filtered; TaskName and Comment accept any character.
                AddHandler tb.KeyPress, AddressOf dgv_Task_KeyPress
            End If
        End If


    End Sub


    ''' <summary>
    ''' Setting e.Handled to True discards the typed character. The column comes from dgv_myCol,
    ''' which CellEnter stored, rather than from the event.
    ''' </summary>
    Private Sub dgv_Task_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        dgv_myRow = dgv_Task.CurrentCell.RowIndex
        Select Case dgv_Task.Columns(dgv_myCol).Name
            Case "TaskID"
                ' TaskID rejects only the space character.
                If e.KeyChar = ChrW(Keys.Space) Then e.Handled = True
                Exit Select
            Case "Alarm_Minutes"
                ' A digit passes the first test. For any other character the second test is true
                ' except for Backspace, so only digits and Backspace get through; for example "a"
                ' is dropped.
                If (e.KeyChar < "0"c Or e.KeyChar > "9"c) AndAlso (e.KeyChar = " "c Or e.KeyChar <> ChrW(Keys.Back)) Then e.Handled = True
                Exit Select
            Case "Alarm_Time"
                ' Same as Alarm_Minutes, but the colon is also let through so "12:30" can be
                ' typed; prc_Alarm_Time_Check checks the format on leave.
                If (e.KeyChar < "0"c Or e.KeyChar > "9"c) AndAlso e.KeyChar <> ":"c AndAlso (e.KeyChar = " "c Or e.KeyChar <> ChrW(Keys.Back)) Then e.Handled = True
                Exit Select
            Case "Alarm_Interval"
                If (e.KeyChar < "0"c Or e.KeyChar > "9"c) AndAlso (e.KeyChar = " "c Or e.KeyChar <> ChrW(Keys.Back)) Then e.Handled = True
                Exit Select
        End Select
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab keystroke so the cursor moves to the next cell in the row instead
    ''' of down, and Up/Down are swallowed so the arrow keys cannot change rows.
    ''' </summary>
    Private Sub dgv_Task_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgv_Task.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
        If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
            e.Handled = True
        End If
    End Sub

    Private Sub dgv_Task_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Task.CellEnter
        ' Set while the context menu handlers insert or remove rows, when the current cell is
        ' shifting.
        If is_RowStateChanged_Ignore Then Exit Sub

        dgv_myRow = dgv_Task.CurrentCell.RowIndex
        dgv_myCol = dgv_Task.CurrentCell.ColumnIndex
        ' The value on entry is kept for comparison in CellLeave and prc_cmb_Modify_Check.
        str_Enter = dgv_Task(dgv_myCol, dgv_myRow).Value

        ' Free-text columns switch the IME to Hiragana for Japanese input, and ID and alarm
        ' columns use NoControl; MyWatch, Elapse and Status leave the mode as it was.
        Select Case dgv_Task.Columns(dgv_myCol).Name
            Case "TaskID"
                dgv_Task.ImeMode = ImeMode.NoControl
                Exit Select
            Case "TaskName"
                dgv_Task.ImeMode = ImeMode.Hiragana
                Exit Select
            Case "MyWatch"
                Exit Select
            Case "Elapse"
                Exit Select
            Case "Alarm_Minutes"
                dgv_Task.ImeMode = ImeMode.NoControl
                Exit Select
            Case "Alarm_Time"
                dgv_Task.ImeMode = ImeMode.NoControl
                Exit Select
            Case "Alarm_Interval"
                dgv_Task.ImeMode = ImeMode.NoControl
                Exit Select
            Case "Comment"
                dgv_Task.ImeMode = ImeMode.Hiragana
                Exit Select
            Case "Status"
                Exit Select
        End Select
    End Sub

    Private Sub dgv_Task_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv_Task.CellLeave
        If is_RowStateChanged_Ignore Then Exit Sub

        ' The position is read from CurrentCell rather than from e, and it is stored back into the
        ' shared dgv_myRow and dgv_myCol that the check routines use.
        dgv_myRow = dgv_Task.CurrentCell.RowIndex
        dgv_myCol = dgv_Task.CurrentCell.ColumnIndex
        If dgv_Task.Columns(dgv_myCol).Name = "MyWatch" Then Exit Sub    ' MyWatch　は特殊タスクなので処理除外

        ' Validation runs before the leave value is read, so the comparison uses the value as it
        ' stands after validation.
        Me.Validate()
        str_Leave = dgv_Task(dgv_myCol, dgv_myRow).Value
        ' A row already marked "追加" stays "追加" however it is edited. Other rows whose cell value
        ' changed become "修正", with the edited cell in red text and the whole row in MistyRose.
        If dgv_Task("Status", dgv_myRow).Value <> "追加" AndAlso str_Enter <> str_Leave Then    ' 追加は修正対象としない
            dgv_Task("Status", dgv_myRow).Value = "修正"
            dgv_Task(dgv_myCol, dgv_myRow).Style.ForeColor = Color.Red
            For i = 0 To dgv_Task.Columns.Count - 1
                dgv_Task(i, dgv_myRow).Style.BackColor = Color.MistyRose
            Next
        End If

        ' Cleared here so that only the checks run for this leave decide whether the highlighting
        ' is reset.
        is_Error_Exist = False
        Select Case dgv_Task.Columns(dgv_myCol).Name
            Case "TaskID"
                prc_TaskID_check(dgv_myRow)
                ' The duplicate check runs only when TaskID is not blank, so an empty ID shows a
                ' single message.
                If is_Error_Exist = False Then prc_TaskID_Duplicate_Check()
                Exit Select
            Case "TaskName"
                prc_TaskName_Check(dgv_myRow)
                Exit Select
            Case "Alarm_Minutes"
                ' Blank alarm cells mean no alarm and skip their checks.
                If dgv_Task(dgv_myCol, dgv_myRow).Value <> "" Then prc_Alarm_Minutes_Zero_Blank(dgv_myRow)
                Exit Select
            Case "Alarm_Time"
                If dgv_Task(dgv_myCol, dgv_myRow).Value <> "" Then prc_Alarm_Time_Check(dgv_myRow)
                Exit Select
        End Select

        ' Yellow error marks are cleared only when no check failed during this leave.
        If is_Error_Exist = False Then prc_Reset_Error_Color()

    End Sub

    ' cmb_Minutes_ComboBox の処理

    Private Sub cmb_Minutes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Minutes.SelectedIndexChanged
        ' KeyDown sets is_Key_UpDown for arrow keys. The selection change that the arrow causes is
        ' consumed here and ignored, so browsing the list does not commit; the next selection
        ' change commits.
        If Me.is_Key_UpDown Then
            Me.is_Key_UpDown = False
        Else
            ' When the typed text equals the selected item, the item is written; otherwise the
            ' typed text is written, so values not in the list are accepted.
            If cmb_Minutes.Text = cmb_Minutes.SelectedItem Then
                dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Minutes.SelectedItem
            Else
                dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Minutes.Text
            End If
            ' Marks the row modified if needed, then hides the combo and clears the shared
            ' visibility flag.
            prc_cmb_Modify_Check()
            cmb_Minutes.Visible = False
            Me.is_ComboBox_Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Enter commits the value the same way as a selection change; arrow keys only raise the flag
    ''' that suppresses the next SelectedIndexChanged.
    ''' </summary>
    Private Sub cmb_Minutes_KeyDown(sender As Object, e As KeyEventArgs) Handles cmb_Minutes.KeyDown
        If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
            Me.is_Key_UpDown = True
        Else
            If e.KeyCode = Keys.Enter Then
                If cmb_Minutes.Text = cmb_Minutes.SelectedItem Then
                    dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Minutes.SelectedItem
                Else
                    dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Minutes.Text
                End If
                prc_cmb_Modify_Check()
                cmb_Minutes.Visible = False
                Me.is_ComboBox_Visible = False
            End If
        End If
    End Sub

    ' cmb_Time_ComboBox の処理

    Private Sub cmb_Time_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Time.SelectedIndexChanged
        ' Same commit flow as cmb_Minutes, writing into the cell at dgv_myRow and dgv_myCol.
        If Me.is_Key_UpDown Then
            Me.is_Key_UpDown = False
        Else
            If cmb_Time.Text = cmb_Time.SelectedItem Then
                dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Time.SelectedItem
            Else
                dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Time.Text
            End If
            prc_cmb_Modify_Check()
            cmb_Time.Visible = False
            Me.is_ComboBox_Visible = False
        End If
    End Sub

    Private Sub cmb_Time_KeyDown(sender As Object, e As KeyEventArgs) Handles cmb_Time.KeyDown
        If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
            Me.is_Key_UpDown = True
        Else
            If e.KeyCode = Keys.Enter Then
                If cmb_Time.Text = cmb_Time.SelectedItem Then
                    dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Time.SelectedItem
                Else
                    dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Time.Text
                End If
                prc_cmb_Modify_Check()
                cmb_Time.Visible = False
                Me.is_ComboBox_Visible = False
            End If
        End If
    End Sub

    ' cmb_Interval_ComboBox の処理

    Private Sub cmb_Interval_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Interval.SelectedIndexChanged
        ' Same commit flow as cmb_Minutes, for the interval column.
        If Me.is_Key_UpDown Then
            Me.is_Key_UpDown = False
        Else
            If cmb_Interval.Text = cmb_Interval.SelectedItem Then
                dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Interval.SelectedItem
            Else
                dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Interval.Text
            End If
            prc_cmb_Modify_Check()
            cmb_Interval.Visible = False
            Me.is_ComboBox_Visible = False
        End If
    End Sub

    Private Sub cmb_Interval_KeyDown(sender As Object, e As KeyEventArgs) Handles cmb_Interval.KeyDown
        If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
            Me.is_Key_UpDown = True
        Else
            If e.KeyCode = Keys.Enter Then
                If cmb_Interval.Text = cmb_Interval.SelectedItem Then
                    dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Interval.SelectedItem
                Else
                    dgv_Task(dgv_myCol, dgv_myRow).Value = cmb_Interval.Text
                End If
                prc_cmb_Modify_Check()
                cmb_Interval.Visible = False
                Me.is_ComboBox_Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' When is_ContextMenu_Task_Show is set, the flag is consumed and this commit is not treated as
    ''' an edit.
    ''' </summary>
    Private Sub prc_cmb_Modify_Check()
        If Me.is_ContextMenu_Task_Show Then
            Me.is_ContextMenu_Task_Show = False

        Else
            ' Same rule as CellLeave: the committed value is compared with str_Enter, and rows
            ' marked "追加" are never turned into "修正".
            If dgv_Task("Status", dgv_myRow).Value <> "追加" AndAlso dgv_Task(dgv_myCol, dgv_myRow).Value <> str_Enter Then ' 追加は修正対象としない
                dgv_Task("Status", dgv_myRow).Value = "修正"
                dgv_Task(dgv_myCol, dgv_myRow).Style.ForeColor = Color.Red
                For i = 0 To dgv_Task.Columns.Count - 1
                    dgv_Task(i, dgv_myRow).Style.BackColor = Color.MistyRose
                Next
            End If
        End If
    End Sub


    '-------------------------------- タイマーインターバルイベント ----------------------------------------------------

    Private Sub prc_Get_Near_Time()   ' 時刻が過ぎた次の時にアラームセットするため最も近い時刻を探し、Time Index を求める
        ' "HH:mm" is zero-padded 24-hour time, so string order matches time order. At 09:47 the
        ' first item later than "09:47" (say "10:00") gives the index. If no item is later, such
        ' as at 23:59, cmb_Time_Index keeps its old value. The result is the nearest later time
        ' only when the list is ascending.
        Dim time As String = Format(DateTime.Now, "HH:mm")
        For i = 0 To cmb_Time.Items.Count - 1
            If cmb_Time.Items(i) > time Then
                cmb_Time_Index = i
                Exit For
            End If
        Next
    End Sub


    '-------------------------------- コンテキストメニューイベント ----------------------------------------------------

    Private Sub ContextMenu_Task_Opened() Handles ContextMenu_Task.Opened
        ' タスクのステータスに応じたメニュー項目の有効設定

        If dgv_Task("MyWatch", dgv_myRow).Value = "■" OrElse dgv_Task("MyWatch", dgv_myRow).Value = "△" Then   ' 計測中・一時停止中のタスクは削除しない
            ' A row whose MyWatch shows "■" or "△" can be added above but not deleted.
            ContextMenu_タスクの追加.Enabled = True
            ContextMenu_タスクの削除.Enabled = False
            ContextMenu_削除の取り消し.Enabled = False
            Exit Sub
        End If

        ' Deletion is offered for unchanged, added and modified rows, and only a "削除" row can be
        ' restored. Other Status values leave the items as they were.
        Select Case dgv_Task("Status", dgv_myRow).Value
            Case String.Empty
                ContextMenu_タスクの追加.Enabled = True
                ContextMenu_タスクの削除.Enabled = True
                ContextMenu_削除の取り消し.Enabled = False
                Exit Select
            Case "追加"
                ContextMenu_タスクの追加.Enabled = True
                ContextMenu_タスクの削除.Enabled = True
                ContextMenu_削除の取り消し.Enabled = False
                Exit Select
            Case "修正"
                ContextMenu_タスクの追加.Enabled = True
                ContextMenu_タスクの削除.Enabled = True
                ContextMenu_削除の取り消し.Enabled = False
                Exit Select
            Case "削除"
                ContextMenu_タスクの追加.Enabled = True
                ContextMenu_タスクの削除.Enabled = False
                ContextMenu_削除の取り消し.Enabled = True
                Exit Select
        End Select
    End Sub


    Private Sub ContextMenu_タスクの追加_Click(sender As Object, e As EventArgs) Handles ContextMenu_タスクの追加.Click
        ' Suppresses CellEnter and CellLeave while the insert moves the current cell.
        is_RowStateChanged_Ignore = True

        ' The new row takes the current row's index, and the existing row moves down by one.
        dgv_Task.Rows.Insert(dgv_myRow)
        Me.Validate()

        prc_MAX_ID_取得()   ' 追加後に呼ぶ！（最後に追加した ID を取るのを防ぐ）

        ' 1.ToString yields "1", which VB converts back to a number when it is added to
        ' int_Max_ID. Highest IDs 3 and 7 therefore give 8, and an empty grid gives 1.
        dgv_Task("ID", dgv_myRow).Value = int_Max_ID + 1.ToString
        dgv_Task("UserID", dgv_myRow).Value = str_UserID
        dgv_Task("TaskID", dgv_myRow).Value = ""
        dgv_Task("TaskName", dgv_myRow).Value = ""
        dgv_Task("Alarm_Minutes", dgv_myRow).Value = ""
        dgv_Task("Alarm_Time", dgv_myRow).Value = ""
        dgv_Task("Alarm_Time", dgv_myRow).Value = ""    ' dbNull にならぬよう
        dgv_Task("Alarm_Interval", dgv_myRow).Value = ""
        dgv_Task("Comment", dgv_myRow).Value = ""
        dgv_Task("Status", dgv_myRow).Value = "追加"
        ' Starts with "▶", which is neither running ("■") nor paused ("△"), so the task menu still
        ' allows deleting the row.
        dgv_Task("MyWatch", dgv_myRow).Value = "▶"
        ' LightCyan marks an added row; as the ID cell's color it is also what
        ' prc_Reset_Error_Color restores to.
        For i = 0 To dgv_Task.Columns.Count - 1
            dgv_Task(i, dgv_myRow).Style.BackColor = Color.LightCyan
        Next
        ' The row is editable except Elapse and Status, which are kept read-only.
        dgv_Task.Rows(dgv_myRow).ReadOnly = False
        dgv_Task("Elapse", dgv_myRow).ReadOnly = True
        dgv_Task("Status", dgv_myRow).ReadOnly = True

        ' 経過時間を動かしていた場合
        If is_Running Then
            ' An insert at or above the timed row pushes it down one index, so the tracked row
            ' indexes follow. For example, stopwatch row 4 with an insert at 2 becomes 5.
            If dgv_myRow <= dgv_MyWatch_Clicked_Row Then
                dgv_Task("Elapse", dgv_MyWatch_Clicked_Row).Value = ""     ' 最終計測を消す
                dgv_MyWatch_Clicked_Row += 1
                int_Prior_Row += 1
            End If
        End If

        dgv_Task.ClearSelection()       ' セルの選択を解除

        is_RowStateChanged_Ignore = False
    End Sub


    Private Sub ContextMenu_タスクの削除_Click(sender As Object, e As EventArgs) Handles ContextMenu_タスクの削除.Click
        is_RowStateChanged_Ignore = True
        ' A row marked "追加" is removed outright. Any other row is kept, marked "削除", greyed and
        ' made read-only so the restore menu can bring it back.
        If dgv_Task("Status", dgv_myRow).Value = "追加" Then
            dgv_Task.Rows.RemoveAt(dgv_myRow)
            Me.Validate()

            ' 経過時間を動かしていた場合
            If is_Running Then
                ' A removal at or above the timed row moves it up one index. For example,
                ' stopwatch row 5 with row 2 removed becomes 4.
                If dgv_myRow <= dgv_MyWatch_Clicked_Row Then
                    dgv_Task("Elapse", dgv_MyWatch_Clicked_Row).Value = ""   ' 最終計測を消す
                    dgv_MyWatch_Clicked_Row -= 1
                    int_Prior_Row -= 1
                End If
            End If

        Else
            dgv_Task("Status", dgv_myRow).Value = "削除"
            For i = 0 To dgv_Task.Columns.Count - 1
                dgv_Task(i, dgv_myRow).Style.BackColor = Color.LightGray
            Next
            dgv_Task.Rows(dgv_myRow).ReadOnly = True
            prc_Task_Zero_Protect()         ' dbNull値保護
            dgv_Task.ClearSelection()       ' セルの選択を解除
        End If
        is_RowStateChanged_Ignore = False
    End Sub

    Private Sub ContextMenu_削除の取り消し_Click(sender As Object, e As EventArgs) Handles ContextMenu_削除の取り消し.Click
        ' Only "削除" rows are restored; the menu item is also disabled for other rows.
        If dgv_Task("Status", dgv_myRow).Value <> "削除" Then Exit Sub   ' 多重削除を防ぐ
        is_RowStateChanged_Ignore = True
        ' The status goes back to empty, so a row that was "修正" before deletion comes back as
        ' unchanged.
        dgv_Task("Status", dgv_myRow).Value = String.Empty
        For i = 0 To dgv_Task.Columns.Count - 1 ' 背景色を戻す
            ' White becomes the ID cell's color that error resets restore to. Elapse and Status
            ' then get Gainsboro to show they are read-only.
            dgv_Task(i, dgv_myRow).Style.BackColor = Color.White
        Next

        dgv_Task("Elapse", dgv_myRow).Style.BackColor = Color.Gainsboro
        dgv_Task("Status", dgv_myRow).Style.BackColor = Color.Gainsboro

        dgv_Task.Rows(dgv_myRow).ReadOnly = False
        dgv_Task("Elapse", dgv_myRow).ReadOnly = True   ' Elapse は入力不可
        dgv_Task("Status", dgv_myRow).ReadOnly = True
        dgv_Task.ClearSelection()                       ' セルの選択を解除
        is_RowStateChanged_Ignore = False
    End Sub

    Private Sub ContextMenu_MyWatch_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_MyWatch.Opening
        ' Pause is offered only while the row is running ("■"), and Resume only while it is paused
        ' ("△").
        ContextMenu_Watch_Pause.Enabled = (dgv_Task("MyWatch", dgv_MyWatch_Clicked_Row).Value = "■")
        ContextMenu_Watch_Resume.Enabled = (dgv_Task("MyWatch", dgv_MyWatch_Clicked_Row).Value = "△")
    End Sub

    Private Sub ContextMenu_Watch_Pause_Click(sender As Object, e As EventArgs) Handles ContextMenu_Watch_Pause.Click
        ' is_Running stays True while paused, so the row-shift handling in add and delete still
        ' applies to a paused task.
        dt_Pause_DateTime = DateTime.Now ' 中断時刻
        is_Running = True

        dgv_Task("MyWatch", dgv_MyWatch_Clicked_Row).Value = "△"

        dgv_Task("MyWatch", dgv_MyWatch_Clicked_Row).Style.BackColor = Color.Black
    End Sub

    Private Sub ContextMenu_Watch_Resume_Click(sender As Object, e As EventArgs) Handles ContextMenu_Watch_Resume.Click

        dt_Resume_DateTime = DateTime.Now   ' 再開時刻
        ' Adds the whole seconds of this pause to the running total. For example, a pause at
        ' 10:00:05 and a resume at 10:02:35 adds 150.
        lng_Pause_Seconds += DateDiff(DateInterval.Second, dt_Pause_DateTime, dt_Resume_DateTime)
        is_Running = True

        dgv_Task("MyWatch", dgv_MyWatch_Clicked_Row).Value = "■"

        dgv_Task("MyWatch", dgv_MyWatch_Clicked_Row).Style.BackColor = Color.Red
    End Sub

    '-------------------------------- Function ----------------------------------------------------
    Private Sub prc_TaskID_check(ByVal prm_Row As Integer)
        ' 未入力なら入力を促す
        If IsDBNull(dgv_Task("TaskID", prm_Row).Value) OrElse dgv_Task("TaskID", prm_Row).Value = "" Then
            ' TaskID is required; a DBNull or blank value is flagged and the cell turns yellow.
            is_Error_Exist = True
            MessageBox.Show("TaskID は必須入力です。TaskID を入力してください。", "Task Clock")
            dgv_Task("TaskID", prm_Row).Style.BackColor = Color.Yellow
            dgv_Task.ClearSelection()                                       ' セルの選択を解除
        End If
    End Sub

    Private Sub prc_TaskName_Check(ByVal prm_Row As Integer)
        'タスク名未入力またはスペースのみなら入力を促す
        If IsDBNull(dgv_Task("TaskName", prm_Row).Value) OrElse dgv_Task("TaskName", prm_Row).Value = "" Then
            is_Error_Exist = True
            MessageBox.Show("タスク名が未入力です。" & vbCr & "タスク名を入力してください。", "Task Clock")
            dgv_Task("TaskName", prm_Row).Style.BackColor = Color.Yellow
            dgv_Task.ClearSelection()   ' セルの選択を解除
        Else
            str_Temp = dgv_Task("TaskName", prm_Row).Value       ' 半角スペース・全角スペースを取り除いた時の処理
            str_Temp = str_Temp.Replace(" ", "")
            str_Temp = str_Temp.Replace("　", "")
            If str_Temp = "" Then
                is_Error_Exist = True
                MessageBox.Show("タスク名がスペースだけになっています。" & vbCr & "有効なタスク名を入力してください。", "Task Clock")
                dgv_Task("TaskName", prm_Row).Style.BackColor = Color.Yellow
                dgv_Task.ClearSelection()       ' セルの選択を解除
            End If
        End If
    End Sub

    Private Sub prc_Alarm_Minutes_Zero_Blank(ByVal prm_Row As Integer)
        ' Zero written as one, two or three digits is cleared to blank, meaning no alarm; "0000"
        ' is left as typed.
        If dgv_Task("Alarm_Minutes", prm_Row).Value = "0" OrElse dgv_Task("Alarm_Minutes", prm_Row).Value = "00" OrElse dgv_Task("Alarm_Minutes", prm_Row).Value = "000" Then
            dgv_Task("Alarm_Minutes", prm_Row).Value = ""
        End If
    End Sub

    Private Sub prc_Alarm_Time_Check(ByVal prm_Row As Integer)
        Dim dt_Temp As DateTime
        If dgv_Task("Alarm_Time", prm_Row).Value <> "" Then             ' 入力があったとき
            ' The length is tested first, and OrElse stops there, so Substring is never called on
            ' a string shorter than three characters. "9:30" fails on length, and "25:00" passes
            ' the length and colon tests but fails TryParse.
            If Len(dgv_Task("Alarm_Time", prm_Row).Value) <> 5 OrElse
                dgv_Task("Alarm_Time", prm_Row).Value.substring(2, 1) <> ":" OrElse
                Not DateTime.TryParse(dgv_Task("Alarm_Time", prm_Row).Value, dt_Temp) Then
                is_Error_Exist = True
                MessageBox.Show("HH:mm  の形式（コロンを含み５桁）にしてください。" & vbCr & "有効範囲は 00:00 ～ 23:59 です。", "Task Clock")
                dgv_Task("Alarm_Time", prm_Row).Style.BackColor = Color.Yellow
                dgv_Task.ClearSelection()       ' セルの選択を解除
            End If
        End If
    End Sub

    Private Sub prc_Alarm_関連_Check(ByVal prm_Row As Integer)
        ' アラーム「何分後」と「時刻」を同時に指定することはできません
        If dgv_Task("Alarm_Minutes", prm_Row).Value <> "" And dgv_Task("Alarm_Time", prm_Row).Value <> "" Then
            MessageBox.Show("アラーム「何分後」と「時刻」を同時に指定することはできません。" & vbCr & "「何分後」または「時刻」のどちらか一方にしてください。", "Task Clock")
            is_Error_Exist = True
            dgv_Task("Alarm_Minutes", prm_Row).Style.BackColor = Color.Yellow
            dgv_Task("Alarm_Time", prm_Row).Style.BackColor = Color.Yellow
            dgv_Task.ClearSelection()   ' セルの選択を解除
        End If

    End Sub

    Private Sub prc_TaskID_Duplicate_Check()
        ' 他の行と同じ TaskID は登録できない
        For i = 0 To dgv_Task.RowCount - 1
            ' The comparison runs against every other row, including rows marked "削除", and is
            ' case-insensitive under Option Compare Text, so "abc" duplicates "ABC". The loop
            ' stops at the first match.
            If i <> dgv_myRow AndAlso dgv_Task("TaskID", i).Value = dgv_Task("TaskID", dgv_myRow).Value Then
                is_Error_Exist = True
                MessageBox.Show("TaskID 「" & dgv_Task("TaskID", dgv_myRow).Value & "」 は既に使われています。" & vbCr & "別の TaskID を入力してください。", "Task Clock")
                dgv_Task("TaskID", dgv_myRow).Style.BackColor = Color.Yellow
                dgv_Task.ClearSelection()       ' セルの選択を解除
                Exit For
            End If
        Next
    End Sub

    Private Sub prc_Reset_Error_Color()
        ' チェックで黄色にしたセルを行の色（ID 列の色）に戻す
        For i = 0 To dgv_Task.Columns.Count - 1
            ' Yellow cells in the current row take the ID cell's color, which is LightCyan for
            ' added, LightGray for deleted and White for restored rows.
            If dgv_Task(i, dgv_myRow).Style.BackColor = Color.Yellow Then
                dgv_Task(i, dgv_myRow).Style.BackColor = dgv_Task("ID", dgv_myRow).Style.BackColor
            End If
        Next
    End Sub

    Private Sub prc_MAX_ID_取得()
        ' Val of the value joined with "" turns DBNull or non-numeric IDs into 0, so such rows
        ' never raise the maximum.
        int_Max_ID = 0
        For i = 0 To dgv_Task.RowCount - 1
            If Val(dgv_Task("ID", i).Value & "") > int_Max_ID Then int_Max_ID = Val(dgv_Task("ID", i).Value & "")
        Next
    End Sub

End Class    '  frm_Main
