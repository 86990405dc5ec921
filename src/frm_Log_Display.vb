Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting

' ログ一覧：ユーザーの TC_Log を表示する
Public Class frm_Log_Display
    Private dAdp As OleDbDataAdapter
    Public dSet_Log As DataSet
    ''' <summary>
    ''' Read by every frm_Chart_Setting handler except the two spin boxes; while it is False, combo
    ''' and check changes leave the chart untouched.
    ''' </summary>
    Public bln_ハンドラ_有効 As Boolean         ' frm_Chart_Setting の設定をグラフに反映する
    ''' <summary>
    ''' Set by prc_グラフ表示 after each redraw, so prc_Set_DrawingStyle styles only the series that
    ''' currently exist.
    ''' </summary>
    Public int_Series_Cnt As Integer            ' グラフの系列数
    ''' <summary>
    ''' Rebuilt from scratch by each TBL_作成 call and read by the matching グラフ表示 call, so the table
    ''' must be built first.
    ''' </summary>
    Private dTbl_Graph As DataTable             ' グラフ用の集計表（Label 列と系列ごとの分数）

    Private Sub frm_Log_Display_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = frm_Main.str_UserName & "さんのログ"
        prc_TC_Log_Select()
    End Sub

    Public Sub prc_TC_Log_Select()
        frm_Main.prc_DB_Connect_Open()
        ' OleDb binds the "?" by position, not by the parameter's name. The StartDate, StartTime
        ' order also fixes the row order of the chart tables built later.
        dAdp = New OleDbDataAdapter("SELECT * FROM TC_Log WHERE UserID = ? ORDER BY StartDate, StartTime", frm_Main.db_Connect)
        dAdp.SelectCommand.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = frm_Main.str_UserID
        dSet_Log = New DataSet
        dAdp.Fill(dSet_Log, "TC_Log")
        dgv_Log.DataSource = dSet_Log.Tables("TC_Log")
        dgv_Log.Columns("UserID").Visible = False
        dgv_Log.Columns("Target").Visible = False
        ' Headers go by position to columns 2 to 9, so TC_Log's column order must match these
        ' eight entries.
        Dim str_Header() As String = {"コード", "タスク名", "開始日", "開始時刻", "終了日", "終了時刻", "経過時間", "コメント"}
        For i = 0 To str_Header.Length - 1
            dgv_Log.Columns(i + 2).HeaderText = str_Header(i)
        Next
        lbl_header_msg.Text = "ログ件数 = " & dSet_Log.Tables("TC_Log").Rows.Count.ToString
    End Sub

    ' 位置と大きさをレジストリへ
    Private Sub frm_Log_Display_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frm_Main.prc_Form_Place_Save(Me, "Log")
    End Sub

    Private Sub Menu_Excel_Import_Click(sender As Object, e As EventArgs) Handles Menu_Excel_Import.Click
        frm_Excel_Import.ShowDialog(Me)
        ' ShowDialog blocks until the import window closes, so this reload sees the imported rows.
        prc_TC_Log_Select()                     ' 取り込んだログを一覧に表示
    End Sub

    '-------------------------------- グラフ ----------------------------------------------------

    Private Sub Menu_グラフ表示_Click(sender As Object, e As EventArgs) Handles Menu_グラフ表示.Click
        If Chart1.Visible Then                  ' 一覧に戻す
            Chart1.Visible = False
            dgv_Log.Visible = True
            Menu_グラフ表示.Text = "グラフ表示(&G)"
            Menu_グラフ設定.Enabled = False
        Else
            frm_Chart_Setting.prc_Set_グラフ()  ' 設定画面で選ばれているグラフ（既定は日付別・タスク別）
            Chart1.Visible = True
            dgv_Log.Visible = False
            Menu_グラフ表示.Text = "一覧表示(&G)"
            Menu_グラフ設定.Enabled = True
        End If
    End Sub

    Private Sub Menu_グラフ設定_Click(sender As Object, e As EventArgs) Handles Menu_グラフ設定.Click
        ' Load runs inside the first Show call, so its index assignments happen while the flag is
        ' False. Show returns at once because the window is modeless.
        bln_ハンドラ_有効 = False               ' Load が項目を設定する間はグラフを変えない
        frm_Chart_Setting.Show(Me)
        bln_ハンドラ_有効 = True
        Menu_グラフ設定.Enabled = False          ' 設定画面を閉じると有効に戻る
    End Sub

    ' 経過時間（hh:mm:ss、または hh:mm）を分に
    Private Function fnc_Minutes(str_Elapse As String) As Double
        ' Needs at least one colon. For example, "01:30:30" gives 60 + 30 + 30/60 = 90.5 and
        ' "02:15" gives 135. Val turns non-numeric parts into 0.
        Dim str_Part() As String = str_Elapse.Split(":"c)
        Return Val(str_Part(0)) * 60 + Val(str_Part(1)) + If(str_Part.Length > 2, Val(str_Part(2)) / 60, 0)
    End Function

    ' ログの経過時間を、str_Label 列の値ごと・str_Series 列の値（系列）ごとの分数に集計する
    Private Sub prc_TBL_作成(str_Label As String, str_Series As String)
        dTbl_Graph = New DataTable
        dTbl_Graph.Columns.Add("Label")
        dTbl_Graph.PrimaryKey = {dTbl_Graph.Columns("Label")}
        For Each dRow_Log As DataRow In dSet_Log.Tables("TC_Log").Rows
            ' An empty str_Series puts every log into the single column "時間（分）". Otherwise each
            ' distinct value becomes its own Double column, in order of first appearance.
            Dim str_Name As String = If(str_Series = "", "時間（分）", dRow_Log(str_Series).ToString)
            If Not dTbl_Graph.Columns.Contains(str_Name) Then dTbl_Graph.Columns.Add(str_Name, GetType(Double))
            Dim dRow_Graph As DataRow = dTbl_Graph.Rows.Find(dRow_Log(str_Label).ToString)
            If dRow_Graph Is Nothing Then dRow_Graph = dTbl_Graph.Rows.Add(dRow_Log(str_Label).ToString)
            ' Cells start as DBNull, so the first minutes added count from 0. For example, two
            ' logs for date D and task A, of 30 and 15 minutes, give D's A cell 45.
            dRow_Graph(str_Name) = If(IsDBNull(dRow_Graph(str_Name)), 0, dRow_Graph(str_Name)) + fnc_Minutes(dRow_Log("Elapse").ToString)
        Next
    End Sub

    ' 集計表の系列ごとに棒を描く（積み上げは 100% の指定に従う）
    Private Sub prc_グラフ表示(is_Stacked As Boolean)
        Chart1.Series.Clear()
        For int_Col = 1 To dTbl_Graph.Columns.Count - 1
            Dim series As Series = Chart1.Series.Add(dTbl_Graph.Columns(int_Col).ColumnName)
            If is_Stacked Then
                ' StackedColumn100 scales each label's stack to 100%, so it shows shares rather
                ' than minutes.
                series.ChartType = If(frm_Chart_Setting.chk_100P.Checked, SeriesChartType.StackedColumn100, SeriesChartType.StackedColumn)
            Else
                series.ChartType = SeriesChartType.Column
            End If
            For Each dRow_Graph As DataRow In dTbl_Graph.Rows
                ' Empty cells are plotted as 0, so every series has a point for every label and
                ' the stacks line up.
                series.Points.AddXY(dRow_Graph("Label"), If(IsDBNull(dRow_Graph(int_Col)), 0, dRow_Graph(int_Col)))  ' 全系列に全ラベル
            Next
        Next
        int_Series_Cnt = Chart1.Series.Count
        Chart1.Invalidate()
    End Sub

    ''' <summary>
    ''' Two-level views like this one pass True to stack. One-level views plot a single unstacked
    ''' series.
    ''' </summary>
    Public Sub prc_日付_タスク_TBL_作成()
        prc_TBL_作成("StartDate", "TaskName")
    End Sub

    Public Sub prc_日付_タスク_グラフ表示()
        prc_グラフ表示(True)
    End Sub

    Public Sub prc_日付_TBL_作成()
        prc_TBL_作成("StartDate", "")
    End Sub

    Public Sub prc_日付_グラフ表示()
        prc_グラフ表示(False)
    End Sub

    ''' <summary>
    ''' Swaps the roles, so tasks become labels and each start date becomes a series.
    ''' </summary>
    Public Sub prc_タスク_日付_TBL_作成()
        prc_TBL_作成("TaskName", "StartDate")
    End Sub

    Public Sub prc_タスク_日付_グラフ表示()
        prc_グラフ表示(True)
    End Sub

    Public Sub prc_タスク_TBL_作成()
        prc_TBL_作成("TaskName", "")
    End Sub

    Public Sub prc_タスク_グラフ表示()
        prc_グラフ表示(False)
    End Sub
End Class
