' Shows one user's entries from the TC_Schedule table in a grid and writes edits back to the
' database. The rows shown are either the date range picked on the main calendar or the results of
' one of two search menus. Each load fills dSet_Schedule through an OleDbDataAdapter, records the
' loaded primary keys in dSet_PKY, binds the table to a grid with nine fixed columns and appends
' one blank row for new entries. Before the range changes, a search runs or the form closes,
' prc_Check_and_Update validates all rows in three passes; when the grid is marked changed, it
' deletes every remembered record and inserts all named grid rows again under fresh keys.
' Right-click popups, the double-click input form and the delete button use sel_Row, sel_Col and
' str_ColumnName to know which cell they act on. Option Compare Text makes the file's string
' comparisons, including the date and time order checks, use text sort order.
Option Compare Text

Imports System.Data.OleDb

''' <summary>
''' Column positions are fixed by prc_dgv_Schedule_列生成: 0 PKY, 1 UserID, 2 ScheduleName, 3 S_Date, 4
''' S_Time, 5 E_Date, 6 E_Time, 7 Remarks, 8 Delete. Most handlers and checks address cells by these
''' numbers, so reordering or inserting a column means updating every numeric index in the file.
''' </summary>
Public Class frm_Schedule
    Private db_Com As OleDbCommand              ' SQLデータベース操作用オブジェクト
    Private db_Read As OleDbDataReader          ' SQLレコードに検索読込みを行うデータリーダー

    Private str_SQL As String                   ' SELECT 文用
    Private dAdp As OleDbDataAdapter            ' 抽出したデータをローカルに保管するためのアダプター
    ''' <summary>
    ''' Replaced by a new DataSet on every load, so the grid's DataSource has to be assigned again
    ''' afterwards, as each loader does.
    ''' </summary>
    Public dSet_Schedule As DataSet             ' データッセットオブジェクト
    Private dRow As DataRow                     ' データロー型オブジェクト

    ''' <summary>
    ''' Primary keys of the rows as they were read from the database, filled by prc_PKY_保存 after
    ''' each load. prc_ＤＢから削除 deletes exactly these records before prc_ＤＢに追加 inserts the grid
    ''' contents again, so the list has to be rebuilt after every reload.
    ''' </summary>
    Private dSet_PKY As DataSet
    Private dTbl_PKY As DataTable
    Private dRow_PKY As DataRow
    ''' <summary>
    ''' Key handed to prc_ＤＢ_レコード削除 by its callers, and also the running counter that prc_ＤＢに追加
    ''' increments for each inserted row.
    ''' </summary>
    Private int_PKY As Integer
    ''' <summary>
    ''' Set by every grid selection change and cleared only after a save; prc_Check_and_Update
    ''' writes to the database only while it is True.
    ''' </summary>
    Private bln_Row_Changed As Boolean

    ''' <summary>
    ''' Bounds of the shown range as short date strings, bound as text parameters into the range
    ''' query; they start as today and then follow MonthCalendar1.
    ''' </summary>
    Public str_S_Date As String
    Public str_E_Date As String

    Private str_S_Time As String
    Private str_E_Time As String

    Private str_Enter時 As String
    Private str_Leave時 As String

    ''' <summary>
    ''' Scratch copy of the cell being checked in prc_フォーマットチェック, with half-width and full-width
    ''' spaces removed.
    ''' </summary>
    Private str_Temp As String
    ''' <summary>
    ''' Result of the last validation pass. Each check resets it to False on entry and sets it at
    ''' the first failing cell, so callers must test it right after the call.
    ''' </summary>
    Private bln_エラー有り As Boolean

    Private int_Row As Integer
    Private int_Col As Integer

    ''' <summary>
    ''' Row and column that the popups, the input form and the delete button act on. They are set by
    ''' mouse click, double-click and the key filter, and read back when a popup value is picked.
    ''' </summary>
    Public sel_Row As Integer
    Public sel_Col As Integer

    ''' <summary>
    ''' Column the open popup writes to (S_Date, E_Date, S_Time or E_Time); any other value sends
    ''' the picked value to the end column.
    ''' </summary>
    Private str_ColumnName As String

    ''' <summary>
    ''' Loads today's entries. The outer Try only reports the error; the inner one also closes the
    ''' shared connection and ends the application, so a failed first load or column build never
    ''' leaves a half-built form running.
    ''' </summary>
    Private Sub frm_Schedule_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Me.Text = frm_Main.str_UserName & "さんのスケジュール"
            lbl_Header_Msg.Text = "今日のスケジュール"

            ' Both bounds are today, so the range query returns entries that start, end or run
            ' through today.
            str_S_Date = Date.Now.ToShortDateString
            str_E_Date = Date.Now.ToShortDateString

            ' MonthCalendar に今日の日付を表示

            MonthCalendar1.SetDate(DateTime.Now)

            Try

                ' SQL コマンド実行
                prc_tbl_Schedule_データ取得()                 ' tbl_Schedule データ取得 準備

                ' DatagridView("dgv_Schedule") 設定
                prc_dgv_Schedule_全体設定()

                ' DataGridView 列生成
                prc_dgv_Schedule_列生成()

                ' DataSourceの指定
                dgv_Schedule.DataSource = dSet_Schedule.Tables("tbl_Schedule")
                ' The columns must exist and the DataSource must be set before the blank row is
                ' appended, because prc_新規行_追加 reads the table back from DataSource.
                prc_新規行_追加()

                ' DataGridView レイアウト調整
                prc_見易さ調整()

                ' Rowの選択状態 初期化
                dgv_Schedule.ClearSelection()

                ' 時刻のコンボボックスは初期値非表示
                cmb_Time.Visible = False

                ' The second calendar and the time list stay hidden until a right-click on a date
                ' or time cell; the display-format menus are hidden outright.
                MonthCalendar2.Visible = False

                menu_表示形式.Visible = False
                Menu_標準.Visible = False
                Menu_ガント.Visible = False

            Catch ex As Exception
                MessageBox.Show("例外発生" & Chr(13) & "（スケジュール）frm_Schedule_Load" & Chr(13) & ex.Message)
                frm_Main.db_Connect.Close()
                Application.Exit()

            End Try

        Catch ex As Exception
            MessageBox.Show("［frm_Schedule］フォームロード時：" & vbCr & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the date-range query from str_S_Date and str_E_Date, refills dSet_Schedule and then
    ''' records the loaded keys. OleDb binds ? placeholders by position, so the nine parameters
    ''' below must stay in the order of the question marks; their names play no part in matching.
    ''' </summary>
    Public Sub prc_tbl_Schedule_データ取得()

        ' tbl_Schedule データの取得

        Try

            ' An entry matches when its start lies in the range, its end lies in the range, or it
            ' straddles either bound. Example: for the range 2013/05/03–2013/05/05, an entry from
            ' 2013/05/01 to 2013/05/10 fails the first two tests but passes the third (start ≤
            ' 05/03, end ≥ 05/03). Dates are compared as text, which follows date order because
            ' the format check keeps them as fixed-width YYYY/MM/DD. Entries with blank start and
            ' end dates never match.
            str_SQL = _
                        "SELECT *  " & _
                        "FROM TC_Schedule  " & _
                        "WHERE  UserID = ? AND  " & _
                          "( (S_Date >= ? AND S_Date <= ?) " & _
                           " OR (E_Date >= ? AND E_Date <= ?) " & _
                           "   OR (S_Date <= ? AND E_Date >= ?) " & _
                           " OR (S_Date <= ? AND E_Date >= ?) ) " & _
                          "  " & _
                        "ORDER BY S_Date  ASC, S_Time  ASC "

            ' The adapter opens the shared connection for Fill if it is closed and leaves it as it
            ' found it.
            dAdp = New OleDbDataAdapter(str_SQL, frm_Main.db_Connect)

            ' UserID limits every result to the signed-in user's entries.
            dAdp.SelectCommand.Parameters.Add("@UserID", OleDbType.WChar).Value = frm_Main.str_UserID
            dAdp.SelectCommand.Parameters.Add("@Date1", OleDbType.WChar).Value = str_S_Date
            dAdp.SelectCommand.Parameters.Add("@Date2", OleDbType.WChar).Value = str_E_Date
            dAdp.SelectCommand.Parameters.Add("@Date3", OleDbType.WChar).Value = str_S_Date
            dAdp.SelectCommand.Parameters.Add("@Date4", OleDbType.WChar).Value = str_E_Date
            dAdp.SelectCommand.Parameters.Add("@Date5", OleDbType.WChar).Value = str_S_Date
            ' Parameters 5 and 6 both carry the range start and parameters 7 and 8 the range end,
            ' one pair for each straddle test.
            dAdp.SelectCommand.Parameters.Add("@Date6", OleDbType.WChar).Value = str_S_Date
            dAdp.SelectCommand.Parameters.Add("@Date7", OleDbType.WChar).Value = str_E_Date
            dAdp.SelectCommand.Parameters.Add("@Date8", OleDbType.WChar).Value = str_E_Date

            ' A new DataSet on each call, so the rows of the previous load are dropped, whether
            ' they were edited or not.
            dSet_Schedule = New DataSet("tbl_Schedule")

            dAdp.Fill(dSet_Schedule, "tbl_Schedule")

        Catch ex As Exception
            MessageBox.Show("例外発生：prc_tbl_Schedule_データ取得" & Chr(13) & "★ tbl_Schedule へのデータ取得" & Chr(13) & ex.Message)
        End Try

        ' Sits outside the Try, so the key list is rebuilt after every call, whether or not the
        ' fill succeeded.
        prc_PKY_保存()
    End Sub

    ''' <summary>
    ''' Copies column 0 of each loaded row into a fresh one-column table and discards the previous
    ''' list. Column 0 of SELECT * is PKY, as the positional insert in prc_ＤＢに追加 shows.
    ''' </summary>
    Private Sub prc_PKY_保存()

        Dim indx_Row As Integer

        Try

            dSet_PKY = New DataSet("tbl_PKY")
            dTbl_PKY = dSet_PKY.Tables.Add("tbl_PKY")
            dTbl_PKY.Columns.Add("PKY", Type.GetType("System.Int32"))

            ' An empty result gives an empty list, so a later save deletes nothing before it
            ' inserts.
            For indx_Row = 0 To dSet_Schedule.Tables("tbl_Schedule").Rows.Count - 1
                dRow_PKY = dSet_PKY.Tables("tbl_PKY").NewRow()
                dRow_PKY("PKY") = dSet_Schedule.Tables("tbl_Schedule").Rows.Item(indx_Row).Item(0)
                dSet_PKY.Tables("tbl_PKY").Rows.Add(dRow_PKY)
            Next

        Catch ex As Exception
            MessageBox.Show("例外発生：prc_PKY_Save" & Chr(13) & "★ tbl_PKY へのデータ取得" & Chr(13) & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Turning off AutoGenerateColumns before the DataSource is set limits the grid to the nine
    ''' columns built in prc_dgv_Schedule_列生成, instead of one column per table field.
    ''' </summary>
    Private Sub prc_dgv_Schedule_全体設定()

        With Me.dgv_Schedule
            .RowHeadersVisible = False          ' データ入力行を示す左側の列を非表示にする
            .Dock = DockStyle.Fill              ' DataGridView を親フォームサイズに適合
            .RowTemplate.Height = 26            ' 行の高さ (デフォルト＝２２）
            .ColumnHeadersHeight = 26              ' 列ヘッダーの高さ（デフォルト = 22)

            ' Header visual styles must be off, or the LightCyan header color is not drawn.
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.LightCyan
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .AlternatingRowsDefaultCellStyle.BackColor() = Color.PaleGoldenrod
        End With

        ' 列の自動生成を禁止
        Me.dgv_Schedule.AutoGenerateColumns = False

        ' 新規入力行は DataTable 末尾の空行とする（prc_新規行_追加）。Mono の新規行は AddNew を重ねて空の行を確定し、
        ' 入力のないまま同じ行の別のセルへ移ると例外で落ちる
        Me.dgv_Schedule.AllowUserToAddRows = False

    End Sub

    ''' <summary>
    ''' Adds the nine columns in the fixed order that the rest of the file indexes by number. PKY
    ''' and UserID are bound but hidden, so each row's key stays reachable without being shown. The
    ''' MaxInputLength values of 10 and 5 match the YYYY/MM/DD and HH:MM lengths that the format
    ''' check enforces.
    ''' </summary>
    Private Sub prc_dgv_Schedule_列生成()

        Dim col As DataGridViewColumn       ' 抽出した列数分の列型オブジェクト
        Dim indx_Col As Integer

        Dim PKY_Column As New DataGridViewTextBoxColumn
        With PKY_Column
            .DataPropertyName = "PKY"
            .Name = "PKY"
            .Visible = False
        End With
        Me.dgv_Schedule.Columns.Add(PKY_Column)

        Dim UserID_Column As New DataGridViewTextBoxColumn
        With UserID_Column
            .DataPropertyName = "UserID"
            .Name = "UserID"
            .Visible = False
        End With
        Me.dgv_Schedule.Columns.Add(UserID_Column)

        Dim ScheduleName_Column As New DataGridViewTextBoxColumn
        With ScheduleName_Column
            .DataPropertyName = "ScheduleName"
            .Name = "ScheduleName"
            .HeaderText = "スケジュール"
            ' With FillWeight 150 against 100 for Remarks, the name column takes half as much
            ' width again when columns share the remaining space.
            .FillWeight = 150

            ' 最大入力文字数を設定
            .MaxInputLength = 255

        End With
        Me.dgv_Schedule.Columns.Add(ScheduleName_Column)

        Dim S_Date_Column As New DataGridViewTextBoxColumn
        With S_Date_Column
            .DataPropertyName = "S_Date"
            .Name = "S_Date"
            .HeaderText = "開始日"

            ' 最大入力文字数を設定
            .MaxInputLength = 10

            .Width = 100
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        End With
        Me.dgv_Schedule.Columns.Add(S_Date_Column)


        ' TEXBOX Style

        Dim S_Time_Column As New DataGridViewTextBoxColumn
        With S_Time_Column
            .DataPropertyName = "S_Time"
            .Name = "S_Time"
            .HeaderText = "時刻"

            .Width = 70
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        End With
        Me.dgv_Schedule.Columns.Add(S_Time_Column)

        Dim E_Date_Column As New DataGridViewTextBoxColumn
        With E_Date_Column
            .DataPropertyName = "E_Date"
            .Name = "E_Date"
            .HeaderText = "終了日"

            ' 最大入力文字数を設定
            .MaxInputLength = 10

            .Width = 100
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        End With
        Me.dgv_Schedule.Columns.Add(E_Date_Column)

        ' TEXBOX Style
        Dim E_Time_Column As New DataGridViewTextBoxColumn
        With E_Time_Column
            .DataPropertyName = "E_Time"
            .Name = "E_Time"
            .HeaderText = "時刻"


            ' 最大入力文字数を設定
            .MaxInputLength = 5

            .Width = 70
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        End With
        Me.dgv_Schedule.Columns.Add(E_Time_Column)


        ' TEXBOX Style
        Dim Remarks_Column As New DataGridViewTextBoxColumn
        With Remarks_Column
            .DataPropertyName = "Remarks"
            .Name = "Remarks"
            .HeaderText = "備考"
            .FillWeight = 100

            ' 最大入力文字数を設定
            .MaxInputLength = 255

        End With
        Me.dgv_Schedule.Columns.Add(Remarks_Column)

        ' BUTTON Style
        Dim Button_Column As New DataGridViewButtonColumn
        With Button_Column
            .Name = "Delete"
            .HeaderText = ""
            ' UseColumnTextForButtonValue gives every row the same caption, the blank entry row
            ' included.
            .UseColumnTextForButtonValue = True ' OK
            .Text = "削除"

            .Width = 45
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        End With
        Me.dgv_Schedule.Columns.Add(Button_Column)

        ' CENTERを指定
        For indx_Col = 1 To 6
            Me.dgv_Schedule.Columns.Item(indx_Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        Me.dgv_Schedule.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' カラムヘッダーのソートマーク表示を禁止
        For Each col In Me.dgv_Schedule.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub


    Private Sub prc_見易さ調整()

        '===================================================
        ' Schedule 見易さ調整
        '===================================================


    End Sub

    ''' <summary>
    ''' Before switching range, the current grid is saved. A validation error cancels the switch and
    ''' keeps the old rows, even though the calendar already shows the new selection. On success the
    ''' grid is reloaded for the new range and the header label is rebuilt.
    ''' </summary>
    Private Sub MonthCalendar1_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected

        Dim S_データチェック As String
        Dim E_データチェック As String
        Dim S_Weekday_Num As Date
        Dim E_Weekday_Num As Date
        Dim S_Weekday As String
        Dim E_Weekday As String

        ' Rows.Count includes the blank new-entry row, so 1 means no real rows and nothing to
        ' save.
        If dgv_Schedule.Rows.Count > 1 Then
            prc_Check_and_Update()
            If bln_エラー有り = True Then
                Exit Sub
            End If
        End If

        ' Dragging over several days puts SelectionStart before SelectionEnd; a single click makes
        ' both the same day.
        str_S_Date = MonthCalendar1.SelectionStart.ToShortDateString
        str_E_Date = MonthCalendar1.SelectionEnd.ToShortDateString

        ' 日付の変更　カレンダー

        ' tbl_Schedule データの取得
        prc_tbl_Schedule_データ取得()

        ' DataSourceの指定
        dgv_Schedule.DataSource = dSet_Schedule.Tables("tbl_Schedule")
        prc_新規行_追加()

        ' DataGridView レイアウト調整
        prc_見易さ調整()

        ' Converting to the long date string and back drops the time part. The label shows only
        ' the first character of the weekday name in the system locale.
        S_Weekday_Num = Date.Parse(MonthCalendar1.SelectionStart.ToLongDateString)
        S_Weekday = WeekdayName(Weekday(S_Weekday_Num, vbSunday), False, vbUseSystem).Substring(0, 1)

        ' Equal bounds mean a single day, which is shown without the ～ range form.
        If str_S_Date <> str_E_Date Then
            E_Weekday_Num = Date.Parse(MonthCalendar1.SelectionEnd.ToLongDateString)
            E_Weekday = WeekdayName(Weekday(E_Weekday_Num, vbSunday), False, vbUseSystem).Substring(0, 1)
            lbl_Header_Msg.Text = MonthCalendar1.SelectionStart.ToLongDateString & "（" & S_Weekday & "）～ " & MonthCalendar1.SelectionEnd.ToLongDateString & "（" & E_Weekday & "）"
        Else
            lbl_Header_Msg.Text = MonthCalendar1.SelectionStart.ToLongDateString & "（" & S_Weekday & "）"
        End If


        ' Rowの選択状態 初期化
        dgv_Schedule.ClearSelection()

    End Sub

    ''' <summary>
    ''' Saves, then lists the user's entries on all dates that have a start or end date but neither
    ''' time. prc_ＤＢに追加 stores blank fields as empty strings, so the query compares against blank
    ''' parameters rather than testing for NULL.
    ''' </summary>
    Private Sub Menu_検索_日付のみ_Click(sender As Object, e As EventArgs) Handles Menu_検索_日付のみ.Click

        If dgv_Schedule.Rows.Count > 1 Then
            prc_Check_and_Update()
            If bln_エラー有り = True Then
                Exit Sub
            End If
        End If

        Try

            ' Example: an entry with S_Date 2013/05/03, a blank E_Date and both times blank
            ' matches; giving it an S_Time of 09:00 drops it.
            str_SQL = _
                        "SELECT *  " & _
                        "FROM TC_Schedule  " & _
                        "WHERE  UserID = ? AND  " & _
                          "(S_Date <> ? OR E_Date <> ?) AND (S_Time = ? AND E_Time = ?)  " & _
                        "ORDER BY S_Date  ASC, S_Time  ASC "

            dAdp = New OleDbDataAdapter(str_SQL, frm_Main.db_Connect)

            dAdp.SelectCommand.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = frm_Main.str_UserID
            dAdp.SelectCommand.Parameters.Add("@Date1", OleDbType.WChar, 10).Value = ""
            dAdp.SelectCommand.Parameters.Add("@Date2", OleDbType.WChar, 10).Value = ""
            dAdp.SelectCommand.Parameters.Add("@Time1", OleDbType.WChar, 5).Value = ""
            dAdp.SelectCommand.Parameters.Add("@Time2", OleDbType.WChar, 5).Value = ""

            ' Replaces the loaded set. The key list is rebuilt after the Try, so later saves
            ' delete and reinsert these search results rather than the calendar range.
            dSet_Schedule = New DataSet("tbl_Schedule")

            dAdp.Fill(dSet_Schedule, "tbl_Schedule")

            ' DataSourceの指定
            dgv_Schedule.DataSource = dSet_Schedule.Tables("tbl_Schedule")

            ' Rowの選択状態 初期化
            dgv_Schedule.ClearSelection()

            lbl_Header_Msg.Text = "★ 日付だけが入力されているスケジュール"

        Catch ex As Exception
            MessageBox.Show("例外発生：Menu_検索_日付のみ_Click" & Chr(13) & "★ tbl_Schedule へのデータ取得" & Chr(13) & ex.Message)
        End Try

        prc_PKY_保存()
        prc_新規行_追加()

    End Sub

    ''' <summary>
    ''' Counterpart of the date-only search: it lists entries whose start and end dates are both
    ''' blank but that have at least one time. The calendar range query can never return these
    ''' entries.
    ''' </summary>
    Private Sub Menu_検索_時刻のみ_Click(sender As Object, e As EventArgs) Handles Menu_検索_時刻のみ.Click

        If dgv_Schedule.Rows.Count > 1 Then
            prc_Check_and_Update()
            If bln_エラー有り = True Then
                Exit Sub
            End If
        End If

        Try

            str_SQL = _
                        "SELECT *  " & _
                        "FROM TC_Schedule  " & _
                        "WHERE  UserID = ? AND  " & _
                          "(S_Date = ? AND E_Date = ?) AND (S_Time <> ? OR E_Time <> ?)  " & _
                        "ORDER BY S_Date  ASC, S_Time  ASC "

            dAdp = New OleDbDataAdapter(str_SQL, frm_Main.db_Connect)

            dAdp.SelectCommand.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = frm_Main.str_UserID
            dAdp.SelectCommand.Parameters.Add("@Date1", OleDbType.WChar, 10).Value = ""
            dAdp.SelectCommand.Parameters.Add("@Date2", OleDbType.WChar, 10).Value = ""
            dAdp.SelectCommand.Parameters.Add("@Time1", OleDbType.WChar, 5).Value = ""
            dAdp.SelectCommand.Parameters.Add("@Time2", OleDbType.WChar, 5).Value = ""

            dSet_Schedule = New DataSet("tbl_Schedule")

            dAdp.Fill(dSet_Schedule, "tbl_Schedule")

            ' DataSourceの指定
            dgv_Schedule.DataSource = dSet_Schedule.Tables("tbl_Schedule")

            ' Rowの選択状態 初期化
            dgv_Schedule.ClearSelection()

            lbl_Header_Msg.Text = "★ 時刻だけが入力されているスケジュール"

        Catch ex As Exception
            MessageBox.Show("例外発生：Menu_検索_時刻のみ_Click" & Chr(13) & "★ tbl_Schedule へのデータ取得" & Chr(13) & ex.Message)
        End Try

        prc_PKY_保存()
        prc_新規行_追加()

    End Sub


    ''' <summary>
    ''' Opens the input form for the double-clicked row after validating the whole grid, because the
    ''' form is filled from the row's current cells. A click on the header (row -1) is ignored, and
    ''' a row without a name is refused with its name cell highlighted.
    ''' </summary>
    Private Sub dgv_Schedule_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Schedule.CellDoubleClick

        ' データ入力行以外をダブルクリックした場合
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        dgv_Schedule.EndEdit()      ' Mono はダブルクリックしたセルを編集し始め、その古い値が入力画面の値を上書きする

        ' フォーマットチェック
        prc_フォーマットチェック()
        If bln_エラー有り = True Then
            Exit Sub
        End If

        ' 日付、時刻関連の 大小チェック
        prc_日付時刻_大小チェック()
        If bln_エラー有り = True Then
            Exit Sub
        End If

        ' スケジュール名の入力済／未入力をチェックする 
        If Not IsDBNull(dgv_Schedule.CurrentRow.Cells(2)) AndAlso dgv_Schedule.CurrentRow.Cells(2).Value.ToString() <> "" Then
            'スケジュールが入力されている場合、処理なし
        Else
            MessageBox.Show("スケジュール名をあらかじめ入力しておいてください。" & vbCr & "スケジュール名の入力後に、日付、時刻をダブルクリックしてください。", "Task Clock")
            dgv_Schedule.CurrentRow.Cells(2).Style.BackColor = Color.Yellow
            dgv_Schedule.CurrentRow.Cells(2).Selected = True
            Exit Sub
        End If

        frm_Schedule_Input.tbx_ScheduleName.Text = dgv_Schedule.CurrentRow.Cells(2).Value ' 入力されているデータの取得！

        ' A blank start date still puts the selected calendar day into the picker, but unchecked,
        ' so the form can tell that no date was entered.
        If IsDBNull(dgv_Schedule.CurrentRow.Cells(3)) OrElse dgv_Schedule.CurrentRow.Cells(3).Value.ToString() = "" Then
            frm_Schedule_Input.DTPicker_S_Date.Value = MonthCalendar1.SelectionStart
            frm_Schedule_Input.DTPicker_S_Date.Checked = False

        Else
            frm_Schedule_Input.DTPicker_S_Date.Value = CDate(dgv_Schedule.CurrentRow.Cells(3).Value)   ' Mono の Text は表示形式でしか読めない
            frm_Schedule_Input.DTPicker_S_Date.Checked = True
        End If

        ' 「～」 in the start time is treated like a blank, matching prc_フォーマットチェック, which accepts it
        ' there without a format check.
        If (IsDBNull(dgv_Schedule.CurrentRow.Cells(4)) OrElse dgv_Schedule.CurrentRow.Cells(4).Value.ToString() = "") OrElse dgv_Schedule.CurrentRow.Cells(4).Value.ToString() = "～" Then
            frm_Schedule_Input.cmb_S_Time.Text = ""
        Else
            frm_Schedule_Input.cmb_S_Time.Text = dgv_Schedule.CurrentRow.Cells(4).Value
        End If

        ' 「～」 in the end date counts as no end date, as in the checks.
        If (IsDBNull(dgv_Schedule(5, e.RowIndex)) OrElse dgv_Schedule(5, e.RowIndex).Value.ToString() = "") OrElse dgv_Schedule(5, e.RowIndex).Value.ToString() = "～" Then
            frm_Schedule_Input.DTPicker_E_Date.Checked = False
            frm_Schedule_Input.DTPicker_E_Date.Value = Date.Now     ' 日付なし（Text = "" と同じ）
        Else
            frm_Schedule_Input.DTPicker_E_Date.Checked = True
            frm_Schedule_Input.DTPicker_E_Date.Value = CDate(dgv_Schedule(5, e.RowIndex).Value)
        End If

        If IsDBNull(dgv_Schedule.CurrentRow.Cells(6)) OrElse dgv_Schedule.CurrentRow.Cells(6).Value.ToString() = "" Then
            frm_Schedule_Input.cmb_E_Time.Text = ""
        Else
            frm_Schedule_Input.cmb_E_Time.Text = dgv_Schedule.CurrentRow.Cells(6).Value
        End If

        If IsDBNull(dgv_Schedule.CurrentRow.Cells(7)) OrElse dgv_Schedule.CurrentRow.Cells(7).Value.ToString() = "" Then
            frm_Schedule_Input.tbx_Remarks.Text = ""
        Else
            frm_Schedule_Input.tbx_Remarks.Text = dgv_Schedule.CurrentRow.Cells(7).Value
        End If

        ' Focuses the input control that matches the clicked column; the hidden columns and the
        ' Delete column leave the form's default focus.
        Select Case dgv_Schedule.CurrentCell.ColumnIndex
            Case 2
                frm_Schedule_Input.tbx_ScheduleName.Select()

            Case 3

                frm_Schedule_Input.DTPicker_S_Date.Select()
            Case 4
                frm_Schedule_Input.cmb_S_Time.Select()

            Case 5
                frm_Schedule_Input.DTPicker_E_Date.Select()
            Case 6
                frm_Schedule_Input.cmb_E_Time.Select()
            Case 7
                frm_Schedule_Input.tbx_Remarks.Select()
        End Select

        ' Stored before prc_位置調整, which derives the form's vertical offset from sel_Row.
        sel_Row = e.RowIndex    ' 選択されたRow (Y)
        sel_Col = e.ColumnIndex   ' 選択されたColumn (X)

        prc_位置調整()
        ' ShowDialog blocks, so the code below runs only after the input form is closed.
        frm_Schedule_Input.ShowDialog(Me)   ' Modalとして登録画面を起動

        prc_見易さ調整()

        ' 次の項目にCursorの移動
        If sel_Col >= 7 Then        ' 備考、削除ボタンの次はスケジュール名
            dgv_Schedule.Item(2, sel_Row).Selected = True
        Else
            dgv_Schedule.Item(sel_Col + 1, sel_Row).Selected = True
        End If

    End Sub

    ''' <summary>
    ''' Places the input form beside the clicked row. Example: row 3 gives (3 + 2) × 22 = 110
    ''' pixels. Rows 8 and up reach 220 and are clamped to 200. y_Area_Client holds the client
    ''' height. With a 1080-pixel screen and a 241-pixel client height, a form top below 584 puts
    ''' the input form at 720.
    ''' </summary>
    Private Sub prc_位置調整()

        ' 位置の調整

        Dim y_Area_Client As Integer
        Dim y_Area_Screen As Integer
        Dim x_Area_Input As Integer
        Dim y_Area_Input As Integer
        Dim y_Offset As Integer

        ' Start位置調整
        x_Area_Input = Me.Location.X + 234
        y_Offset = (sel_Row + 2) * 22

        If y_Offset > 200 Then
            y_Offset = 200
        End If

        ' 68 pixels below the form top plus the row offset places the input form level with the
        ' clicked row.
        y_Area_Input = Me.Location.Y + 68 + y_Offset

        y_Area_Screen = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        y_Area_Client = Me.ClientSize.Height

        ' Near the bottom of the primary screen, the row-based position is dropped and the form is
        ' pinned 360 pixels above the screen's lower edge.
        If Me.Location.Y > y_Area_Screen - y_Area_Client - 255 Then
            y_Area_Input = y_Area_Screen - 360
        End If

        frm_Schedule_Input.Location = New Point(x_Area_Input, y_Area_Input)

    End Sub

    ''' <summary>
    ''' A left click on the Delete column runs the delete flow; a right click on a date or time cell
    ''' opens the matching popup beside the cell. A click outside the name column on a row that has
    ''' no name is redirected to the name cell.
    ''' </summary>
    Private Sub dgv_Schedule_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv_Schedule.MouseClick
        ' ※ご注意※
        ' Scheduleフォームにドロップダウンされるコンボボックスを表示・配置する
        ' 環境依存を排除し、ColumnIndexにより、表示・配置する目的のため、
        ' なお、Dock, Location, Size 等は、配置などを含め極力 Codeにより
        ' おこなう

        Dim info As DataGridView.HitTestInfo
        Dim coordinates As New Point(e.X, e.Y)
        Dim coordinates_DGV As Point
        Dim val As Object

        Dim X_Offset As Integer
        Dim Y_Offset As Integer
        Dim Col_Name As String

        coordinates_DGV = dgv_Schedule.PointToClient(coordinates)

        ' HitTestInfo クラス
        ' DataGridVIew Controlの指定された座標に関する情報を表す抽象的な型
        info = DirectCast(sender, DataGridView).HitTest(e.X, e.Y)

        ' Y, X Set

        sel_Row = info.RowIndex
        sel_Col = info.ColumnIndex

        ' 行以外をクリックした場合は処理なし
        If sel_Row < 0 Then
            ' The header row and the empty area below the rows give a row index of -1.
            Exit Sub
        End If

        val = dgv_Schedule.Item("ScheduleName", sel_Row).Value

        ' The name column is always clickable. Any other cell requires the row to have a name
        ' first. Val is DBNull on the blank new-entry row.
        If dgv_Schedule.Columns(sel_Col).Name = "ScheduleName" _
            OrElse Not val Is Nothing AndAlso Not IsDBNull(dgv_Schedule.Item("ScheduleName", sel_Row).Value) Then
            ' 処理継続
        Else
            dgv_Schedule.CurrentCell = dgv_Schedule.Item("ScheduleName", sel_Row)
            MessageBox.Show("スケジュール名を入力／確定してください。", "Task Clock")
            Exit Sub
        End If

        ' 日付／時刻のコンボボックス 表示

        If e.Button = MouseButtons.Right Then
            ' The current cell moves first, so the popup's later write and cell move start from
            ' the clicked cell.
            dgv_Schedule.CurrentCell = dgv_Schedule.Item(sel_Col, sel_Row)
            X_Offset = 220              ' 要調整 - X方向 オフセット値 
            Y_Offset = 50               ' 要調整 - Y方向 オフセット値

            Col_Name = dgv_Schedule.Columns(sel_Col).Name

            ' Only the four date and time columns open a popup. str_ColumnName tells the popup's
            ' handler which cell to fill once a value is picked.
            If Col_Name = "S_Date" Then

                str_ColumnName = "S_Date"
                MonthCalendar2.Location = New Point(info.ColumnX + X_Offset, info.RowY + Y_Offset)
                MonthCalendar2.Visible = True

            ElseIf Col_Name = "E_Date" Then

                str_ColumnName = "E_Date"
                MonthCalendar2.Location = New Point(info.ColumnX + X_Offset, info.RowY + Y_Offset)
                MonthCalendar2.Visible = True

            ElseIf Col_Name = "S_Time" Then

                str_ColumnName = "S_Time"
                cmb_Time.Location = New Point(info.ColumnX + X_Offset, info.RowY + Y_Offset)

                ' DroppedDown opens the time list at once, so a single right-click shows the
                ' choices.
                cmb_Time.DroppedDown = True
                cmb_Time.Visible = True

            ElseIf Col_Name = "E_Time" Then

                str_ColumnName = "E_Time"
                cmb_Time.Location = New Point(info.ColumnX + X_Offset, info.RowY + Y_Offset)

                cmb_Time.DroppedDown = True
                cmb_Time.Visible = True

            End If

            ' A right click never reaches the delete check below.
            Exit Sub
        End If

        ' 削除ボタンの起動時
        If sel_Col = 8 AndAlso dgv_Schedule.Item("Delete", sel_Row).Value = "削除" Then


            ' 背景色を赤くする
            Dim i As Integer
            For i = 0 To dgv_Schedule.Columns.Count - 1
                dgv_Schedule.Item(i, sel_Row).Style.BackColor = Color.Tomato
            Next

            If MessageBox.Show("削除しますか？",
                           "Task Clock",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Exclamation,
                           MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                ' A row without a key was never saved (the blank entry row, or one typed since the
                ' last load), so removing it from the DataTable is enough.
                If IsDBNull(dgv_Schedule.Item("PKY", sel_Row).Value) Then
                    CType(dgv_Schedule.Rows(sel_Row).DataBoundItem, DataRowView).Delete()   ' Mono の Rows.RemoveAt は DataTable の行を残す
                Else
                    ' A saved record is deleted from the database at once. The range is then
                    ' reloaded so that the grid and the key list match the table again; unsaved
                    ' edits in other rows are replaced by the reloaded data.
                    int_PKY = Int(dgv_Schedule.Item("PKY", sel_Row).Value)
                    dgv_Schedule.Rows.RemoveAt(sel_Row)               ' DataGridViewから当該行を削除

                    prc_ＤＢ_レコード削除()

                    prc_tbl_Schedule_データ取得()
                    ' DataSourceの指定
                    dgv_Schedule.DataSource = dSet_Schedule.Tables("tbl_Schedule")
                    prc_新規行_追加()

                End If

            Else

                ' 削除をキャンセルされた場合　⇒　背景色を白に戻す
                For i = 0 To dgv_Schedule.Columns.Count - 1
                    dgv_Schedule.Item(i, sel_Row).Style.BackColor = Color.White
                Next

            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the chosen day as a short date string into the column recorded at the right-click,
    ''' moves on to the matching time cell, then hides the popup.
    ''' </summary>
    Private Sub MonthCalendar2_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar2.DateSelected

        If str_ColumnName = "S_Date" Then
            dgv_Schedule.Item("S_Date", sel_Row).Value = MonthCalendar2.SelectionStart.ToShortDateString
            dgv_Schedule.CurrentCell = dgv_Schedule.Item("S_Time", sel_Row)
        Else
            dgv_Schedule.Item("E_Date", sel_Row).Value = MonthCalendar2.SelectionStart.ToShortDateString
            dgv_Schedule.CurrentCell = dgv_Schedule.Item("E_Time", sel_Row)
        End If

        MonthCalendar2.Visible = False

    End Sub

    ''' <summary>
    ''' Writes the list text into the recorded time column and advances: a start time moves on to
    ''' the end date, an end time to the remarks.
    ''' </summary>
    Private Sub cmb_Time_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_Time.SelectedValueChanged

        If str_ColumnName = "S_Time" Then
            dgv_Schedule.Item("S_Time", sel_Row).Value = cmb_Time.Text
            dgv_Schedule.CurrentCell = dgv_Schedule.Item("E_Date", sel_Row)
        Else
            dgv_Schedule.Item("E_Time", sel_Row).Value = cmb_Time.Text
            dgv_Schedule.CurrentCell = dgv_Schedule.Item("Remarks", sel_Row)
        End If

        cmb_Time.Visible = False

    End Sub

    ''' <summary>
    ''' Any selection change, not only an edit, marks the grid as changed for prc_Check_and_Update.
    ''' </summary>
    Private Sub dgv_Schedule_SelectionChanged(sender As Object, e As EventArgs) Handles dgv_Schedule.SelectionChanged

        bln_Row_Changed = True

    End Sub

    Private Sub dgv_Schedule_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Schedule.CellClick

    End Sub

    ''' <summary>
    ''' Sets the IME to Hiragana for the two free-text columns and disables it elsewhere, so date
    ''' and time cells take direct input. Entering any column other than the popup's own closes the
    ''' calendar or the time list.
    ''' </summary>
    Private Sub dgv_Schedule_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Schedule.CellEnter

        Select Case dgv_Schedule.Columns(e.ColumnIndex).Name

            Case "ScheduleName"

                ' 初期IME Mode = Hiragana

                dgv_Schedule.ImeMode = ImeMode.Hiragana

            Case "Remarks"

                ' 初期IME Mode = Hiragana
                dgv_Schedule.ImeMode = ImeMode.Hiragana

            Case Else

                ' 初期IME Mode = Disabled

                dgv_Schedule.ImeMode = ImeMode.Disable

        End Select


        If dgv_Schedule.Columns(e.ColumnIndex).Name <> "S_Date" AndAlso dgv_Schedule.Columns(e.ColumnIndex).Name <> "E_Date" Then
            MonthCalendar2.Visible = False
        End If

        If dgv_Schedule.Columns(e.ColumnIndex).Name <> "S_Time" AndAlso dgv_Schedule.Columns(e.ColumnIndex).Name <> "E_Time" Then
            cmb_Time.Visible = False
        End If

    End Sub

    Private Sub dgv_Schedule_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Schedule.CellLeave

        ' フォーマットチェックのエラーなどで、黄色になったセルを白に戻す

        If Me.dgv_Schedule.Item(e.ColumnIndex, e.RowIndex).Style.BackColor = Color.Yellow Then
            Me.dgv_Schedule.Item(e.ColumnIndex, e.RowIndex).Style.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Keeps one blank row at the end: typing into the last row appends another. It then pushes a
    ''' pending edit through to the bound DataRowView, so the DataTable holds the value before any
    ''' save reads it.
    ''' </summary>
    Private Sub dgv_Schedule_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Schedule.CellValueChanged

        ' 新規行追加時、入力時、キー入力が何もなくて空、または表示されているだけのセルに対して

        Dim chk As Object                                           ' Nullなどのデータ型

        ' 末尾の空行（新規入力行）に値が入ったら、次の空行を足す
        If e.RowIndex = dgv_Schedule.Rows.Count - 1 Then
            prc_新規行_追加()
        End If

        ' The blank new-entry row and never-set cells give Nothing or DBNull, and there is nothing
        ' to commit.
        chk = dgv_Schedule.CurrentCell.Value
        If chk Is Nothing OrElse IsDBNull(dgv_Schedule.CurrentCell.Value) Then
            Exit Sub
        End If

        If dgv_Schedule.IsCurrentCellDirty() Then

            dgv_Schedule.CommitEdit(DataGridViewDataErrorContexts.Commit)

            dgv_Schedule.EndEdit()                                              ' 編集終了、Cell 枠脱出

            ' 行単位の編集モードを終了するために重要な記述
            CType(dgv_Schedule.CurrentRow.DataBoundItem, DataRowView).EndEdit()

        End If
    End Sub

    ''' <summary>
    ''' DataTable の末尾に空行を足し、新規入力行とする。保存（prc_ＤＢに追加）もチェックも最終行を除く。
    ''' 読み込みと PKY の控え（prc_PKY_保存）の後で呼ぶ。
    ''' </summary>
    Private Sub prc_新規行_追加()
        ' Throws if DataSource is not a DataTable, so it must run after the DataSource is
        ' assigned.
        Dim tbl As DataTable = CType(dgv_Schedule.DataSource, DataTable)
        tbl.Rows.Add(tbl.NewRow())
    End Sub

    ''' <summary>
    ''' The grid reuses one editing TextBox across cells. The key filter is therefore detached each
    ''' time editing starts and attached again only for the date and time columns (3 to 6). Without
    ''' the detach, handlers would pile up, and the name and remarks cells would also be filtered.
    ''' </summary>
    Private Sub dgv_Schedule_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgv_Schedule.EditingControlShowing

        If Not TypeOf e.Control Is DataGridViewTextBoxEditingControl Then
            Exit Sub
        End If

        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        Dim tb As DataGridViewTextBoxEditingControl = DirectCast(e.Control, DataGridViewTextBoxEditingControl)

        ' ハンドラが複数回登録されないように、前のハンドラを削除しておく
        RemoveHandler tb.KeyPress, AddressOf dgv_Schedule_TextBox_KeyPress

        Select Case dgv.CurrentCell.OwningColumn.Index
            Case 3, 4, 5, 6
                ' 日付／時刻 キー入力制限
                AddHandler tb.KeyPress, AddressOf dgv_Schedule_TextBox_KeyPress

        End Select

    End Sub


    ''' <summary>
    ''' Blocks every key that is not a digit, except backspace and the column's separator: '/' in
    ''' date cells, ':' in time cells. Example: 'a' or '-' typed into S_Date is dropped, while '/'
    ''' is let through again by the second test.
    ''' </summary>
    Private Sub dgv_Schedule_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' 日付／時刻関連の Keyチェック

        sel_Col = dgv_Schedule.CurrentCell.ColumnIndex

        Select Case sel_Col
            Case 3, 5
                '「0」から「9」、バックスペース、「/」キーの場合、入力を許可する
                If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
                    e.Handled = True
                End If

                If e.KeyChar = vbBack OrElse e.KeyChar.ToString() = "/" Then
                    e.Handled = False
                End If

            Case 4, 6
                '「0」から「9」、バックスペース、「：」キーの場合、入力を許可する
                If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
                    e.Handled = True
                End If

                If e.KeyChar = vbBack OrElse e.KeyChar.ToString() = ":" Then
                    e.Handled = False
                End If

        End Select

    End Sub


    ''' <summary>
    ''' Enter becomes Tab, so confirming a cell moves right along the row instead of down to the
    ''' next row.
    ''' </summary>
    Private Sub dgv_Schedule_KeyDown(sender As Object, e As KeyEventArgs) Handles dgv_Schedule.KeyDown

        ' Enter キーが入力されたときは、TAB を送って次のセルに移動する

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{TAB}")

        End If
    End Sub


    ''' <summary>
    ''' Handling this event, even with an empty body, stops the grid from showing its own error
    ''' dialog for values the bound table rejects.
    ''' </summary>
    Private Sub dgv_Schedule_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgv_Schedule.DataError

        ' DataError
        If e.Exception IsNot Nothing Then

            ' DivByZero.Exceptionを含む全ての例外を catches し、正常処理を続行

        End If

    End Sub

    ''' <summary>
    ''' Hover hints; these handlers only change the text of lbl_Status_MSG_1.
    ''' </summary>
    Private Sub MonthCalendar1_MouseHover(sender As Object, e As EventArgs) Handles MonthCalendar1.MouseHover

        lbl_Status_MSG_1.Text = "カレンダーの日付をクリックするとその日を含むスケジュールが表示されます" & vbCr &
                                "ドラッグすれば複数の日付（連続した日付）を選択できます。"

    End Sub

    Private Sub dgv_Schedule_MouseHover(sender As Object, e As EventArgs) Handles dgv_Schedule.MouseHover


        lbl_Status_MSG_1.Text = "日付／時刻のセルで「右」クリックするとカレンダー／プルダウンリストが表示されます。" & vbCr &
                                "スケジュールを入力してからダブルクリックすると「かんたん入力」画面になります。"

    End Sub

    Private Sub menu_検索_MouseHover(sender As Object, e As EventArgs) Handles menu_検索.MouseHover

        lbl_Status_MSG_1.Text = "日付だけのスケジュール、時刻だけのスケジュールなどを検索します。"

    End Sub


    Private Sub lbl_Header_Msg_MouseHover(sender As Object, e As EventArgs) Handles lbl_Header_Msg.MouseHover

        lbl_Status_MSG_1.Text = "スケジュールをダブルクリックすると「かんたん入力」ができます。" & vbCr &
                                "「かんたん入力」を使うと日付・時刻の入力が楽になります。"

    End Sub

    ''' <summary>
    ''' Validates in a fixed order (formats, then start and end order, then missing dates). Each
    ''' pass stops at its first error and leaves bln_エラー有り set for the caller. A successful save
    ''' replaces all records remembered in dSet_PKY with the current grid rows.
    ''' </summary>
    Private Sub prc_Check_and_Update()

        prc_フォーマットチェック()
        If bln_エラー有り = True Then
            Exit Sub
        End If

        ' 日付・時刻関連の大小値のチェック
        prc_日付時刻_大小チェック()     ' フォーマットチェック後の値を前提としているため、その後ろに記述
        If bln_エラー有り = True Then
            Exit Sub
        End If

        ' 未入力チェック
        prc_未入力チェック()
        If bln_エラー有り = True Then
            Exit Sub
        End If

        ' 変更有りの場合のみ更新
        If bln_Row_Changed = True Then

            ' ＤＢ 入力
            prc_ＤＢから削除()     ' 当該データを全削除した上で

            ' The insert must follow the delete: prc_ＤＢに追加 reads MAX(PKY) after the old records
            ' are gone and numbers the new rows from there.
            prc_ＤＢに追加()       ' 再登録

            bln_Row_Changed = False
        End If

    End Sub

    ''' <summary>
    ''' Walks every row except the last (the blank entry row) over columns 2 to 6. Blank or
    ''' whitespace-only cells are set to an empty string in the grid. The name is required, dates
    ''' must be YYYY/MM/DD and times HH:MM, and 「～」 is accepted in E_Date and S_Time. The first bad
    ''' cell gets a message, a yellow background and the selection, and the check stops there.
    ''' </summary>
    Private Sub prc_フォーマットチェック()

        ' フォーマットの妥当性

        ' 不正なキー入力のチェックを行う


        ' 日付(10桁) YYYY/MM/DD

        bln_エラー有り = False                  ' エラーの初期設定

        For int_Row As Integer = 0 To dgv_Schedule.Rows.Count - 2
            If dgv_Schedule.Rows(int_Row).IsNewRow Then
                Exit Sub
            End If

            For int_Col As Integer = 2 To 6

                ' Blank cells are rewritten as empty strings here, so the later passes and the
                ' insert see blanks in one form.
                If IsDBNull(dgv_Schedule.Item(int_Col, int_Row)) _
                   OrElse dgv_Schedule.Item(int_Col, int_Row).Value.ToString() = "" Then
                    ' 空白の場合

                    str_Temp = ""
                    dgv_Schedule.Item(int_Col, int_Row).Value = ""

                Else
                    str_Temp = dgv_Schedule.Item(int_Col, int_Row).Value.ToString()

                    ' Cell 内の 空白のみの場合、''として登録する

                    str_Temp = str_Temp.Replace(" ", "")  ' 半角スペース
                    str_Temp = str_Temp.Replace("　", "") ' 全角スペース

                    If str_Temp = "" Then
                        dgv_Schedule.Item(int_Col, int_Row).Value = ""
                    End If

                End If

                Select Case int_Col
                    Case 2
                        If str_Temp = "" Then
                            MessageBox.Show("スケジュール名が未入力／未確定です" & vbCr &
                                            "スケジュール名を入力／確定してください。", "Task Clock")
                            bln_エラー有り = True
                            dgv_Schedule.Item(int_Col, int_Row).Value = ""
                            dgv_Schedule.Item(int_Col, int_Row).Selected = True
                            dgv_Schedule.Item(int_Col, int_Row).Style.BackColor = Color.Yellow
                            Exit Sub
                        End If

                    Case 3, 5       ' 日付

                        ' 入力されていない場合は非対象  ⇒ ＯＫ
                        If int_Col = 5 AndAlso str_Temp = "～" Then       ' 「～」の場合は対象外
                            Exit Select
                        End If

                        If str_Temp = "" Then      ' ''の時は未入力チェックで行う
                            Exit Select
                        End If

                        ' 文字数をチェックする
                        If str_Temp.Length <> 10 Then      ' 書式は YYYY/MM/DD　の１０桁
                            ' Example: 2013/5/3 has 8 characters and fails here.
                            MessageBox.Show("日付は１０桁で YYYY／MM／DD の形式にしてください。" & vbCr &
                                            "［例］ 2013/05/03", "Task Clock")
                            bln_エラー有り = True
                            dgv_Schedule.Item(int_Col, int_Row).Selected = True
                            dgv_Schedule.Item(int_Col, int_Row).Style.BackColor = Color.Yellow
                            Exit Sub
                        End If

                        ' Format 確認
                        If IsDate(str_Temp) AndAlso str_Temp.Substring(4, 1) = "/" AndAlso str_Temp.Substring(7, 1) = "/" Then
                            ' OKの場合、処理継続
                        Else
                            ' Passes only with slashes at positions 4 and 7 and a real date:
                            ' 2013-05-03 fails the slash test and 2013/02/30 fails IsDate.
                            MessageBox.Show("日付は YYYY／MM／DD の形式で有効な年月日にしてください。" & vbCr &
                                            "［例］ 2013/05/03", "Task Clock")
                            bln_エラー有り = True
                            dgv_Schedule.Item(int_Col, int_Row).Selected = True
                            dgv_Schedule.Item(int_Col, int_Row).Style.BackColor = Color.Yellow
                            Exit Sub
                        End If

                    Case 4, 6   ' 時刻

                        ' 入力されていない場合は非対象　⇒　ＯＫ
                        If int_Col = 4 AndAlso str_Temp = "～" Then       ' 「～」の場合は対象外
                            Exit Select
                        End If

                        If str_Temp = "" Then      ' ''の時は未入力チェックで行う
                            Exit Select
                        End If

                        ' 文字数をチェックする
                        If str_Temp.Length <> 5 Then      ' 書式は HH:mm　の５桁
                            ' Example: 9:45 has 4 characters and is refused; 09:45 goes on to the
                            ' range test.
                            MessageBox.Show("時刻は５桁で HH：MM の形式にしてください。" & vbCr &
                                            "（時は 00～23、分は 00～59）" & vbCr &
                                            "［例］ 09:45", "Task Clock")
                            bln_エラー有り = True
                            dgv_Schedule.Item(int_Col, int_Row).Selected = True
                            dgv_Schedule.Item(int_Col, int_Row).Style.BackColor = Color.Yellow
                            Exit Sub
                        End If

                        ' Hours and minutes are compared as two-character strings. At fixed width,
                        ' text order matches number order, so 24:00 fails on the hour and 09:60 on
                        ' the minutes.
                        Dim H_Num = str_Temp.Substring(0, 2)
                        Dim M_Num = str_Temp.Substring(3, 2)

                        If H_Num >= "00" AndAlso H_Num <= "23" AndAlso M_Num >= "00" AndAlso M_Num <= "59" AndAlso str_Temp.Substring(2, 1) = ":" Then
                            ' OK 
                            ' 処理継続 
                        Else
                            bln_エラー有り = True
                            MessageBox.Show("時刻は HH：MM の形式にしてください。" & vbCr &
                                            "（時は 00～23、分は 00～59）" & vbCr &
                                            "［例］ 09:45", "Task Clock")
                            dgv_Schedule.Item(int_Col, int_Row).Selected = True
                            dgv_Schedule.Item(int_Col, int_Row).Style.BackColor = Color.Yellow
                            Exit Sub
                        End If

                End Select

            Next int_Col

        Next int_Row


    End Sub

    ''' <summary>
    ''' Checks each row's start date against its end date, then its start time against its end time
    ''' when both fall on the same day or a date is missing. Both comparisons work on text and rely
    ''' on the fixed widths that prc_フォーマットチェック enforces. Example: 2013/05/10 to 2013/05/03 is
    ''' flagged, and same-day 10:00 to 09:30 is flagged, but 23:00 on 05/03 to 01:00 on 05/04 is
    ''' not.
    ''' </summary>
    Private Sub prc_日付時刻_大小チェック()

        ' 日付／時刻の大小チェック

        bln_エラー有り = False                  ' エラーの初期設定

        For int_Row As Integer = 0 To dgv_Schedule.Rows.Count - 2        ' 新規行 手前まで

            ' 終了日が入力されている場合、開始日との大小をチェック
            If (Not IsDBNull(dgv_Schedule.Item(5, int_Row)) _
               AndAlso dgv_Schedule.Item(5, int_Row).Value.ToString() <> "") _
                AndAlso ((dgv_Schedule.Item(5, int_Row).Value.ToString() <> "～")) Then

                ' A blank start date sorts before any date, so a row with only an end date passes.
                If dgv_Schedule.Item(3, int_Row).Value.ToString() > dgv_Schedule.Item(5, int_Row).Value.ToString() Then
                    MessageBox.Show("開始日が終了日より大きくなっています。" & vbCr &
                                    "日付を確認してください。", "Task Clock")
                    bln_エラー有り = True
                    dgv_Schedule.Item(3, int_Row).Style.BackColor = Color.Yellow
                    dgv_Schedule.Item(5, int_Row).Style.BackColor = Color.Yellow
                    Exit Sub
                End If
            End If

            ' 開始時刻、終了時刻のいずれかが未入力の場合は、時刻の大小チェックは行わない

            If ((dgv_Schedule.Item(4, int_Row).Value.ToString() = "") OrElse IsDBNull(dgv_Schedule.Item(4, int_Row))) _
                OrElse ((dgv_Schedule.Item(6, int_Row).Value.ToString() = "") OrElse IsDBNull(dgv_Schedule.Item(6, int_Row))) Then

            Else

                ' 開始日と終了日が同じ、またはいずれかが未入力の場合に時刻をチェック
                If (dgv_Schedule.Item(3, int_Row).Value.ToString() = dgv_Schedule.Item(5, int_Row).Value.ToString() OrElse IsDBNull(dgv_Schedule.Item(3, int_Row))) _
                       OrElse IsDBNull(dgv_Schedule.Item(5, int_Row)) _
                       OrElse (dgv_Schedule.Item(3, int_Row).Value.ToString() = "" OrElse dgv_Schedule.Item(5, int_Row).Value.ToString() = "") Then

                    ' 「～」 as the start time skips the comparison.
                    If (dgv_Schedule.Item(4, int_Row).Value.ToString() <> "～") AndAlso (dgv_Schedule.Item(4, int_Row).Value.ToString() > dgv_Schedule.Item(6, int_Row).Value.ToString()) Then

                        MessageBox.Show("開始時刻が終了時刻よりも大きくなっています。" & vbCr &
                                        "時刻を確認してください。", "Task Clock")
                        bln_エラー有り = True
                        dgv_Schedule.Item(4, int_Row).Style.BackColor = Color.Yellow
                        dgv_Schedule.Item(6, int_Row).Style.BackColor = Color.Yellow
                        Exit Sub
                    End If
                End If
            End If
        Next int_Row

    End Sub


    ''' <summary>
    ''' A row passes when any one of its four date and time cells is filled; otherwise its start
    ''' date cell is highlighted. The format check has already required the name.
    ''' </summary>
    Private Sub prc_未入力チェック()

        ' 書式未入力

        bln_エラー有り = False                  ' エラーの初期設定

        For int_Row As Integer = 0 To dgv_Schedule.Rows.Count - 2        ' 新規行 手前まで

            If (Not IsDBNull(dgv_Schedule.Item(3, int_Row)) _
                        AndAlso dgv_Schedule.Item(3, int_Row).Value.ToString() <> "") _
                OrElse (Not IsDBNull(dgv_Schedule.Item(4, int_Row)) _
                        AndAlso dgv_Schedule.Item(4, int_Row).Value.ToString() <> "") _
                OrElse (Not IsDBNull(dgv_Schedule.Item(5, int_Row)) _
                        AndAlso dgv_Schedule.Item(5, int_Row).Value.ToString() <> "") _
                OrElse (Not IsDBNull(dgv_Schedule.Item(6, int_Row)) _
                        AndAlso dgv_Schedule.Item(6, int_Row).Value.ToString() <> "") Then
                ' OK

            Else
                MessageBox.Show("日付、時刻が未入力です" & vbCr &
                                "開始日、開始時刻のいずれかを入力してください。", "Task Clock")
                bln_エラー有り = True
                dgv_Schedule.Item(3, int_Row).Style.BackColor = Color.Yellow
                dgv_Schedule.Item(3, int_Row).Selected = True
                Exit Sub
            End If

        Next int_Row

    End Sub


#Region "ＤＢ更新"

    ''' <summary>
    ''' Deletes the single record whose key is in int_PKY. On failure it shows the key and ends the
    ''' process at once through Environment.Exit, so the form's Closing handler and any further
    ''' saves do not run.
    ''' </summary>
    Private Sub prc_ＤＢ_レコード削除()

        ' ＤＢ  データベースによるコネクトを前もって宣言し、Openしておく
        frm_Main.prc_DB_Connect_Open()

        Try

            ' SQL文指定
            str_SQL = _
                "DELETE  " & _
                "FROM TC_Schedule  " & _
                "WHERE  PKY = ? "

            ' SQL コマンド実行
            db_Com = New OleDbCommand(str_SQL, frm_Main.db_Connect)

            ' パラメータ指定
            db_Com.Parameters.Add("@PKY", OleDbType.Integer, 10).Value = int_PKY

            ' 削除実行
            db_Com.ExecuteNonQuery()

        Catch ex As Exception
            MessageBox.Show("例外発生： prc_ＤＢから削除" & Chr(13) & "int_PKY=" & int_PKY.ToString & Chr(13) & ex.Message)
            Environment.Exit(0)

        End Try

    End Sub

    ''' <summary>
    ''' Removes every record loaded into this view, one DELETE per remembered key. The user's
    ''' records outside the current range or search are untouched, because their keys are not in the
    ''' list.
    ''' </summary>
    Private Sub prc_ＤＢから削除()

        ' ＤＢ 当該データを一旦全削除

        ' ＤＢ  データベースによるコネクトを前もって宣言し、Openしておく
        frm_Main.prc_DB_Connect_Open()

        For int_Row As Integer = 0 To dSet_PKY.Tables("tbl_PKY").Rows.Count - 1

            int_PKY = dSet_PKY.Tables("tbl_PKY").Rows.Item(int_Row).Item(0)
            prc_ＤＢ_レコード削除()

        Next int_Row

    End Sub


    ''' <summary>
    ''' Numbers new keys from MAX(PKY) over the whole table, not just this user's rows. Example:
    ''' with a MAX of 41 and three named rows, the rows are inserted as 42, 43 and 44. The loop
    ''' leaves out the last grid row.
    ''' </summary>
    Private Sub prc_ＤＢに追加()

        ' ＤＢ　⇒　上記で全削除後　DataGridView からＤＢに再登録

        ' PKY の取得
        Try

            ' 更新後、MAX(PKY)の取得
            str_SQL = _
                    "SELECT  MAX(PKY)  " & _
                    "FROM TC_Schedule "

            db_Com = New OleDbCommand(str_SQL, frm_Main.db_Connect)

            ' On an empty table MAX returns DBNull, and int_PKY keeps the value it held before.
            Dim obj_Max As Object = db_Com.ExecuteScalar()
            If Not IsDBNull(obj_Max) Then int_PKY = obj_Max

        Catch ex As Exception
            MessageBox.Show("例外発生：prc_ＤＢに追加：PKY 最大値の取得" & Chr(13) & ex.Message)

        End Try


        Try

            ' 新規追加
            For int_Row As Integer = 0 To Me.dgv_Schedule.Rows.Count - 2
                ' 最低限のチェックとして、スケジュール名の入力があればＤＢに追加（新規データとし、PKYを＋１した値とする）
                If Not IsDBNull(dgv_Schedule.Item(2, int_Row)) AndAlso dgv_Schedule.Item(2, int_Row).Value.ToString() <> "" Then

                    ' Incremented only for rows that are actually inserted, so the keys stay
                    ' consecutive.
                    int_PKY += 1

                    '  PKY, UserID, ScheduleName, S_Date, S_Time, E_Date, E_Time, Remarks
                    str_SQL = _
                        "INSERT INTO TC_Schedule  " & _
                        "VALUES( ?, ?, ?, ?, ?, ?, ?, ? )"

                    ' VALUES without a column list binds by position, so the parameters below must
                    ' follow the table's column order given in the comment above.
                    db_Com = New OleDbCommand(str_SQL, frm_Main.db_Connect)

                    db_Com.Parameters.Add("@PKY", OleDbType.Integer, 10).Value = int_PKY
                    db_Com.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = frm_Main.str_UserID

                    ' Blank cells go to the database as empty strings, never NULL; the queries of
                    ' both search menus depend on this.
                    If IsDBNull(dgv_Schedule.Item(2, int_Row)) OrElse dgv_Schedule.Item(2, int_Row).Value.ToString() = "" Then
                        db_Com.Parameters.Add("@ScheduleName", OleDbType.WChar, 255).Value = ""
                    Else
                        db_Com.Parameters.Add("@ScheduleName", OleDbType.WChar, 255).Value = dgv_Schedule.Item(2, int_Row).Value.ToString
                    End If

                    If IsDBNull(dgv_Schedule.Item(3, int_Row)) OrElse dgv_Schedule.Item(3, int_Row).Value.ToString() = "" Then
                        db_Com.Parameters.Add("@S_Date", OleDbType.WChar, 10).Value = ""
                    Else
                        db_Com.Parameters.Add("@S_Date", OleDbType.WChar, 10).Value = dgv_Schedule.Item(3, int_Row).Value.ToString
                    End If

                    If IsDBNull(dgv_Schedule.Item(4, int_Row)) OrElse dgv_Schedule.Item(4, int_Row).Value.ToString() = "" Then
                        db_Com.Parameters.Add("@S_Time", OleDbType.WChar, 5).Value = ""
                    Else
                        db_Com.Parameters.Add("@S_Time", OleDbType.WChar, 5).Value = dgv_Schedule.Item(4, int_Row).Value.ToString
                    End If

                    If IsDBNull(dgv_Schedule.Item(5, int_Row)) OrElse dgv_Schedule.Item(5, int_Row).Value.ToString() = "" Then
                        db_Com.Parameters.Add("@E_Date", OleDbType.WChar, 10).Value = ""
                    Else
                        db_Com.Parameters.Add("@E_Date", OleDbType.WChar, 10).Value = dgv_Schedule.Item(5, int_Row).Value.ToString
                    End If

                    If IsDBNull(dgv_Schedule.Item(6, int_Row)) OrElse dgv_Schedule.Item(6, int_Row).Value.ToString() = "" Then
                        db_Com.Parameters.Add("@E_Time", OleDbType.WChar, 5).Value = ""
                    Else
                        db_Com.Parameters.Add("@E_Time", OleDbType.WChar, 5).Value = dgv_Schedule.Item(6, int_Row).Value.ToString
                    End If

                    If IsDBNull(dgv_Schedule.Item(7, int_Row)) OrElse dgv_Schedule.Item(7, int_Row).Value.ToString() = "" Then
                        db_Com.Parameters.Add("@Remarks", OleDbType.WChar, 255).Value = ""
                    Else
                        db_Com.Parameters.Add("@Remarks", OleDbType.WChar, 255).Value = dgv_Schedule.Item(7, int_Row).Value.ToString
                    End If

                    db_Com.ExecuteNonQuery()
                End If

            Next int_Row

        Catch ex As Exception
            ' A failure here ends the process after the old records have been deleted, and some
            ' rows may already have been inserted.
            MessageBox.Show("例外発生：prc_ＤＢに追加" & Chr(13) & "int_PKY=" & int_PKY.ToString & Chr(13) & ex.Message)
            Environment.Exit(0)

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Saves before closing; a validation error cancels the close so the user can fix the marked
    ''' cell. The window position is stored only after the check passes.
    ''' </summary>
    Private Sub frm_Schedule_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing     ' フォームが閉じる前に起こるイベント

        e.Cancel = False

        If dgv_Schedule.Rows.Count > 1 Then
            prc_Check_and_Update()
            If bln_エラー有り = True Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' 座標等、現在時よりレジストリへ登録

        prc_Schedule_Set_Registry()

    End Sub

    ''' <summary>
    ''' Opens the application's registry key under HKEY_CURRENT_USER for writing and stores the
    ''' form's location and size as strings.
    ''' </summary>
    Private Sub prc_Schedule_Set_Registry()

        ' スケジュールフォーム 座標等保存

        cls_Registry.regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cls_Registry.regOpenSubKey, True)

        ' Location.X 水平方向座標
        cls_Registry.regkey.SetValue("Schedule_Location_X", Me.Location.X.ToString())

        ' Location.Y 垂直方向座標
        cls_Registry.regkey.SetValue("Schedule_Location_Y", Me.Location.Y.ToString())

        ' Size.Width 水平方向の大きさ
        cls_Registry.regkey.SetValue("Schedule_Size_W", Me.Size.Width.ToString())

        ' Size.Height 垂直方向の大きさ
        cls_Registry.regkey.SetValue("Schedule_Size_H", Me.Size.Height.ToString())

        ' Releases the key handle opened above.
        cls_Registry.regkey.Close()

    End Sub


End Class
