Imports System.IO
Imports System.Threading
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Starts the program as its user does, on one UI thread shared by all tests, on a fresh database
' made from TC_DB.sql and a fresh registry key; answers its message boxes and reads the database.
Public Module TestApp
    Private ui_Thread As Thread
    Private ui_Control As Control
    Public ReadOnly Messages As New List(Of String)     ' the texts of the boxes answered

    Public Sub RunUI(test As Action)
        If ui_Thread Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            ui_Thread = New Thread(Sub()
                                       ui_Control = New Control
                                       ui_Control.CreateControl()
                                       ready.Set()
                                       Application.Run()
                                   End Sub) With {.IsBackground = True}
            ui_Thread.Start()
            ready.WaitOne()
        End If
        Dim err As Exception = Nothing
        ui_Control.Invoke(Sub()
                              Try
                                  test()
                              Catch ex As Exception
                                  err = ex
                              End Try
                          End Sub)
        If dialog_Error IsNot Nothing Then err = dialog_Error     ' it came first
        dialog_Error = Nothing
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ' The start command: the program's folder with TC_DB.accdb made from TC_DB.sql (and the
    ' test's own rows), then frm_Main as the main form.
    Public Function StartApp(Optional sql As String = "", Optional firstRun As String = Nothing) As frm_Main
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "tc_" & Guid.NewGuid().ToString("N"))).FullName
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\TC", False)
        If firstRun IsNot Nothing Then Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\TC").SetValue("FirstRun", firstRun)
        SQLite_NonQuery(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TC_DB.sql")) & sql)
        Return Restart()
    End Function

    ' A new start on the same database and registry.
    Public Function Restart() As frm_Main
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        For Each p In GetType(Global.TaskClock.My.MyProject.MyForms).GetProperties()
            p.SetValue(Global.TaskClock.My.MyProject.Forms, Nothing)
        Next
        Messages.Clear()
        Dim main As frm_Main = Global.TaskClock.My.MyProject.Forms.frm_Main
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Public Sub SQLite_NonQuery(sql As String)
        Using con As New SqliteConnection("Data Source=TC_DB.accdb;Version=3")
            con.Open()
            Using cmd As New SqliteCommand(sql, con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Query(sql As String) As DataTable
        Dim table As New DataTable
        Using con As New SqliteConnection("Data Source=TC_DB.accdb;Version=3")
            Call New SqliteDataAdapter(sql, con).Fill(table)
        End Using
        Return table
    End Function

    ' Lets the program run (its timers tick) for a while.
    Public Sub Wait(milliseconds As Integer)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ' A mouse click on a cell of a grid, raised as the control raises it.
    Public Sub ClickCell(grid As DataGridView, column As String, row As Integer, Optional button As MouseButtons = MouseButtons.Left)
        grid.FirstDisplayedScrollingColumnIndex = grid.Columns(column).Index
        Dim rect = grid.GetCellDisplayRectangle(grid.Columns(column).Index, row, False)
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(grid, {New MouseEventArgs(button, 1, rect.X + 5, rect.Y + 5, 0)})
    End Sub

    ' Types a value into a cell and leaves it, as the user does.
    Public Sub EditCell(grid As DataGridView, column As String, row As Integer, value As String)
        grid.CurrentCell = grid(column, row)
        grid.CurrentCell.Value = value
        grid.CurrentCell = grid(If(column = "TaskName", "TaskID", "TaskName"), row)
    End Sub

    ' Hands each modal form that is open to the handler, until it returns True.
    Public Sub OnModal(handler As Func(Of Form, Boolean))
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                    If handler(box) Then
                        timer.Dispose()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    ' Works in the next modal form of type T once it is open, as its user does; a failure there
    ' closes it and fails the test.
    Private dialog_Error As Exception
    Public Sub InDialog(Of T As Form)(action As Action(Of T))
        OnModal(Function(box)
                    If Not TypeOf box Is T Then Return False
                    box.BeginInvoke(New MethodInvoker(
                        Sub()
                            Try
                                action(DirectCast(box, T))
                            Catch ex As Exception
                                dialog_Error = ex
                                box.Close()
                            End Try
                        End Sub))
                    Return True
                End Function)
    End Sub

    ' Answers the next modal boxes with these buttons, one each, in order, keeping their texts.
    Public Sub Answer(ParamArray buttons() As String)
        Dim queue As New Queue(Of String)(buttons)
        OnModal(Function(box)
                    Dim button = box.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = queue.Peek())
                    If button Is Nothing Then Return False
                    queue.Dequeue()
                    Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Messages.Add(If(text Is Nothing, box.Text, CStr(text.GetValue(box))))
                    button.PerformClick()
                    Return queue.Count = 0
                End Function)
    End Sub
End Module
