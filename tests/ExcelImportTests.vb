Imports System.IO
Imports System.Reflection

''' <summary>
''' Drives the Excel import dialog without a real mouse: the drag state the form keeps in private
''' fields is set through reflection, and the drop is raised by calling the protected OnDragDrop
''' directly.
''' </summary>
Public Class ExcelImportTests

    ' The file dialog: the file's name typed in, then Open; Cancel where no name is given.
    Private Shared Sub ChooseFile(path As String)
        ' Walks every control of the box, depth first, box itself first. It takes the first
        ' editable (DropDown) combo as the file name field and the button labelled Open, or Cancel
        ' when path is Nothing. When either is missing, the callback returns False and changes
        ' nothing.
        OnModal(Function(box)
                    Dim all As New List(Of Control)
                    ' The lambda calls itself through the captured variable, which already holds
                    ' the lambda by the time collect(box) runs.
                    Dim collect As Action(Of Control) = Sub(c)
                                                            all.Add(c)
                                                            For Each child As Control In c.Controls
                                                                collect(child)
                                                            Next
                                                        End Sub
                    collect(box)
                    Dim name = all.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                    Dim open = all.OfType(Of Button).FirstOrDefault(Function(b) b.Text = If(path Is Nothing, "Cancel", "Open"))
                    If name Is Nothing OrElse open Is Nothing Then Return False
                    ' With Nothing the typed name is left as it is and only Cancel is clicked.
                    If path IsNot Nothing Then name.Text = path
                    open.PerformClick()
                    Return True
                End Function)
    End Sub

    ''' <summary>
    ''' The drag fields and OnDragDrop are non-public instance members, so every reflection lookup
    ''' here needs both flags.
    ''' </summary>
    Private Shared ReadOnly flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' What a drag of an Excel cell onto a TaskClock column leaves: the drag's start (the mouse
    ' down on the cell, whose DoDragDrop waits for a real mouse) and its drop on the column.
    Private Shared Sub Drag(import As frm_Excel_Import, excel_Col As Integer, taskClock_Col As Integer)
        import.GetType().GetField("EX_Col", flags).SetValue(import, excel_Col)
        ' The dragged text is row 0 of the Excel column, so that cell must hold a value: ToString
        ' on a Nothing value throws.
        import.GetType().GetField("drag_Chr", flags).SetValue(import, import.dgv_Excel(excel_Col, 0).Value.ToString())
        Drop(import.dgv_TaskClock, MappingCell(import, taskClock_Col))
    End Sub

    ' What the mouse down on a TaskClock column's cell (-1: beside the cells) leaves: its drag
    ' carries the trash marker.
    Private Shared Sub Press(import As frm_Excel_Import, taskClock_Col As Integer)
        import.GetType().GetField("trash_Col", flags).SetValue(import, taskClock_Col)
        import.GetType().GetField("drag_Chr", flags).SetValue(import, "Trash")
    End Sub

    ''' <summary>
    ''' Takes the header rectangle (row -1) of the column and a point 3 px right of its left edge
    ''' and 1 px below its bottom, just inside the first row. For example, X = 100 and Bottom = 23
    ''' give the client point (103, 24). The point is converted to screen coordinates because
    ''' DragEventArgs carries screen X and Y.
    ''' </summary>
    Private Shared Function MappingCell(import As frm_Excel_Import, taskClock_Col As Integer) As Point
        Dim rect = import.dgv_TaskClock.GetCellDisplayRectangle(taskClock_Col, -1, False)
        Return import.dgv_TaskClock.PointToScreen(New Point(rect.X + 3, rect.Bottom + 1))
    End Function

    ''' <summary>
    ''' Key state 0 reports no buttons or modifier keys, and Copy is both the allowed and the chosen
    ''' effect.
    ''' </summary>
    Private Shared Sub Drop(target As Control, point As Point)
        GetType(Control).GetMethod("OnDragDrop", flags).Invoke(target,
            {New DragEventArgs(New DataObject("x"), 0, point.X, point.Y, DragDropEffects.Copy, DragDropEffects.Copy)})
    End Sub

    <Fact>
    Public Sub Sheet_rows_are_imported_into_TC_Log_with_the_derived_times()
        RunUI(Sub()
                  Dim main = StartApp()
                  main.Menu_Log.PerformClick()
                  Dim log = Global.TaskClock.My.MyProject.Forms.frm_Log_Display
                  ' The steps below run in the frm_Excel_Import that the Menu_Excel_Import click
                  ' at the end brings up, so they are registered before that click.
                  InDialog(Of frm_Excel_Import)(Sub(import)
                                                    ' The file dialog's answer is set up before the
                                                    ' click that brings it up.
                                                    ChooseFile(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "logs.xlsx"))
                                                    import.btn_ファイル選択.PerformClick()
                                                    ' Four grid rows: the header row and the three rows
                                                    ' that end up in TC_Log.
                                                    Assert.Equal(4, import.dgv_Excel.RowCount)
                                                    Assert.Equal("会議", import.dgv_Excel(1, 1).Value)
                                                    import.chk_Is_Header.Checked = True
                                                    ' Maps Excel columns 1, 2, 3, 4 and 6 onto TaskClock
                                                    ' columns 1, 2, 3, 5 and 7. The drags that follow
                                                    ' then remap some of them on purpose to provoke the
                                                    ' import errors.
                                                    For Each column In {1, 2, 3, 4, 6}
                                                        Drag(import, column, If(column = 4, 5, If(column = 6, 7, column)))
                                                    Next
                                                    Drag(import, 5, 6)
                                                    Drag(import, 6, 0)             ' the comment column: row 3 has none
                                                    Drag(import, 1, 3)             ' a name as the start time, though the elapsed time is empty
                                                    Answer("OK")
                                                    import.btn_Import.PerformClick()
                                                    Assert.Equal("2 行目：開始時刻がエラーです。", Messages.Last())
                                                    Drag(import, 1, 2)             ' and as the start date, with no stop date mapped
                                                    Answer("OK")
                                                    import.btn_Import.PerformClick()
                                                    Assert.Equal("2 行目：開始日がエラーです。", Messages.Last())
                                                    ' Puts the date and time columns back in place after
                                                    ' the two wrong mappings above.
                                                    Drag(import, 2, 2)
                                                    Drag(import, 3, 3)
                                                    ' The check reads row 0 of TaskClock column 1, which
                                                    ' still holds its label after the drop.
                                                    Press(import, 1)               ' a mapping cell dragged onto its own grid maps nothing
                                                    Drop(import.dgv_TaskClock, MappingCell(import, 1))
                                                    Assert.Equal("タスク名", import.dgv_TaskClock(1, 0).Value)
                                                    Press(import, -1)              ' a press beside the cells, dropped on the trash
                                                    ' After this drop, the import still stops with a row
                                                    ' 3 error, and no row at all reaches TC_Log.
                                                    Drop(import.pct_Trash, Point.Empty)
                                                    Answer("OK")
                                                    import.btn_Import.PerformClick()
                                                    Assert.StartsWith("3行目：", Messages.Last())
                                                    Assert.Equal(0, Query("SELECT * FROM TC_Log").Rows.Count)
                                                    ' Excel column 0 onto TaskClock column 0, where the
                                                    ' comment column was dropped earlier. No answer is
                                                    ' queued for this import, unlike the failing ones
                                                    ' above.
                                                    Drag(import, 0, 0)
                                                    import.btn_Import.PerformClick()
                                                    ' A second file in the same dialog still loads its
                                                    ' four rows. A cancelled third open then leaves
                                                    ' chk_Is_Header disabled.
                                                    ChooseFile(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "logs.xlsx"))
                                                    import.btn_ファイル選択.PerformClick()      ' a second file in the same dialog
                                                    Assert.Equal(4, import.dgv_Excel.RowCount)
                                                    ChooseFile(Nothing)
                                                    import.btn_ファイル選択.PerformClick()      ' the dialog again, cancelled
                                                    Assert.False(import.chk_Is_Header.Enabled)
                                                    import.Close()
                                                End Sub)
                  log.Menu_Excel_Import.PerformClick()

                  ' Read once the dialog is closed. The cells compare as strings, and each Elapse
                  ' is stop minus start: 10:30 − 09:00 = 01:30, 13:45 − 13:00 = 00:45, 23:59 −
                  ' 21:59 = 02:00.
                  Dim rows = Query("SELECT TaskID, TaskName, StartDate, StartTime, StopDate, StopTime, Elapse, Comment FROM TC_Log ORDER BY TaskID")
                  Assert.Equal({"101", "会議", "2026/12/10", "09:00", "2026/12/10", "10:30", "01:30", "朝会"}, rows.Rows(0).ItemArray)
                  Assert.Equal({"102", "資料作成", "2026/12/11", "13:00", "2026/12/11", "13:45", "00:45", ""}, rows.Rows(1).ItemArray)
                  Assert.Equal({"103", "設計", "2026/12/12", "21:59", "2026/12/12", "23:59", "02:00", ""}, rows.Rows(2).ItemArray)
                  Assert.Equal(3, log.dgv_Log.RowCount)
              End Sub)
    End Sub

End Class
