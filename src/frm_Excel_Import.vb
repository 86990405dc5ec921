' Imports the first worksheet of an Excel workbook as task log rows. The workbook is read into a
' ten-column grid. The user maps spreadsheet columns to eight log fields by dragging a cell onto a
' one-row mapping grid, and can drag a mapping onto the trash picture to clear it. On import, each
' spreadsheet row is copied into the mapping grid, dates and times are checked, missing time
' values are derived from a pattern number, and each row is inserted into TC_Log. The mapping
' indices, drag_Chr, EX_Col and the row cursor TC_Row are fields shared between the event handlers
' and the helper routines. Option Compare Text makes every = and < string comparison in the file
' text-based rather than binary.
Option Compare Text
Imports System.IO    '　ファイル操作のため
Imports System.Threading      '　スレッド（タイマー）用     
Imports System.Data.OleDb     '　データベースのために必要
Imports Microsoft.Office.Interop     ' Excel 
Imports System.ComponentModel       ' 「CancelEventArgs」クラスの参照に必要


Public Class frm_Excel_Import
    ''' <summary>
    ''' Set from the file dialog and read by prc_Excel_Read to open the workbook.
    ''' </summary>
    Private str_FileName As String
    ''' <summary>
    ''' When False, the drag handlers on both grids return at once, so no mapping can be made before
    ''' a file has been read.
    ''' </summary>
    Private bln_Is_Excel_Filled As Boolean      '　Excel DGV が入力されているかを示すフラグ
    Private bln_Is_TaskClock_Filled As Boolean      '　TaskClock DGV が入力されているかを示すフラグ
    Private Is_Excel_Reading As Boolean        ' Backgroundworker 2 の制御下に置かれる変数
    Private db_Connect As New OleDbConnection        '　データベースへの接続を受け持つオブジェクト
    Private db_Command As New OleDbCommand
    Private dAdp As New OleDbDataAdapter
    Private dSet As New DataSet
    Private str_SQL As String
    ''' <summary>
    ''' Holds the text of the pressed Excel cell during a mapping drag, or the marker "Trash" when
    ''' the drag began on the mapping grid. Both drop handlers test it to tell the two kinds of drag
    ''' apart.
    ''' </summary>
    Private drag_Chr As String

    '********判定に使用する列を取得するための変数*********
    Private EX_Col As Integer
    ''' <summary>
    ''' Column of the last Excel cell pressed. The drop handler copies it into the idx_ field for
    ''' the target column, so the drop relies on the preceding MouseDown and not on the dragged
    ''' data.
    ''' </summary>
    Private EX_Row As Integer
    ''' <summary>
    ''' Column of the mapping grid under the drop point, or -1 when the drop is outside the cells.
    ''' </summary>
    Private TC_Col As Integer
    ''' <summary>
    ''' Row cursor shared between routines. prc_dgv_TaskClock_Fill counts with it, and the For loops
    ''' in prc_dgv_TaskClock_Check and prc_DB_Insert use the field itself as the loop variable,
    ''' because prc_Patten_Compute and prc_Parameter_Set read the row they must work on from it.
    ''' </summary>
    Private TC_Row As Integer
    ''' <summary>
    ''' Mapping-grid column pressed when a trash drag starts. It is -1 when the press misses the
    ''' cells.
    ''' </summary>
    Private trash_Col As Integer

    '*********************************************************
    '********判定に使用するインデックス*********
    Private idx_TaskID As Integer
    ''' <summary>
    ''' Each idx_ field holds the zero-based Excel grid column mapped to one log field, or -1 when
    ''' the field is unmapped. prc_Excel_Read resets them all, a drop sets one, and a trash drop
    ''' clears one.
    ''' </summary>
    Private idx_TaskName As Integer
    Private idx_StartDate As Integer
    Private idx_StartTime As Integer
    Private idx_StopDate As Integer
    Private idx_StopTime As Integer
    Private idx_Elapse As Integer
    Private idx_Comment As Integer
    '*********************************************************

    Private str_UserID As String
    Private str_Target As String
    Private str_TaskID As String
    Private str_TaskName As String
    Private str_StartDate As String
    Private str_StartTime As String
    Private str_StopDate As String
    Private str_StopTime As String
    Private str_Elapse As String
    Private str_Comment As String
    ''' <summary>
    ''' Working values used only by prc_Parameter_Compute while it derives missing dates and times.
    ''' </summary>
    Private datetime_Start As DateTime
    Private datetime_Stop As DateTime
    Private datetime_Elapse As DateTime
    Private datetime_try As DateTime
    Private timespan_Start As TimeSpan
    Private timespan_Stop As TimeSpan
    Private timespan_Elapse As TimeSpan
    Private timespan_Try As TimeSpan
    ''' <summary>
    ''' Set by the fill and check steps when a row cannot be imported. btn_Import_Click stops before
    ''' the next step when it is set.
    ''' </summary>
    Private bln_Error_Exist As Boolean
    ''' <summary>
    ''' Counts rows whose INSERT ran without an exception. Disp_Complete_Msg shows it.
    ''' </summary>
    Private int_Insert_Cnt As Integer
    Private idx_Row As Integer
    ''' <summary>
    ''' Bit sum of the optional fields present in the current row: 1 for start time, 2 for stop
    ''' date, 4 for stop time, 8 for elapsed time. For example, start time plus stop time gives 5.
    ''' </summary>
    Private Pattern_No As Integer

    ''' <summary>
    ''' Both delegates let a background worker run a label update on the UI thread through
    ''' Control.Invoke. Their string argument is passed as "" and is not used by the targets.
    ''' </summary>
    Public Delegate Sub Delegate_Excel_Reading(ByVal txt As String)
    Public Delegate Sub Delegate_Import_Complete(ByVal txt As String)

    ''' <summary>
    ''' Starts with empty grids, with Import and the header check box disabled until a workbook has
    ''' been read, and with the trash picture accepting drops.
    ''' </summary>
    Private Sub frm_Excel_Inport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        prc_DGV_Initialize()            '　データグリッドビューの初期化
        bln_Is_Excel_Filled = False
        bln_Is_TaskClock_Filled = False
        btn_Import.Enabled = False
        chk_Is_Header.Enabled = False
        '*************************************

        lbl_FileName.Text = "◀ Excel ファイルを選択してください"
        lbl_Excel_Cnt.Text = ""
        lbl_Msg.Text = ""

        pct_Trash.BackgroundImage = My.Resources.Trash_Empty_icon     '　ゴミ箱 Empty

        With dgv_Excel
            .RowHeadersVisible = False
            .ColumnHeadersVisible = False
        End With

        ' The saved grid only stores a copy of the mapping row during import, so the user never
        ' needs to see it.
        dgv_TC_Saved.Visible = False       '　控えテーブルは隠す

        pct_Trash.AllowDrop = True

    End Sub

    ''' <summary>
    ''' Rebuilds all three grids from nothing. Each grid loses its rows and columns, gets its
    ''' columns back, and the mapping grid and saved grid each get one empty row 0. The later steps
    ''' read and write mapping names in that row 0.
    ''' </summary>
    Private Sub prc_DGV_Initialize()

        '*************************************
        '　行を削除する
        '*************************************
        With dgv_Excel
            ' The upper bound is evaluated once. Each RemoveAt(0) shifts the next row down to
            ' index 0, so Count removals at index 0 empty the collection.
            For i As Integer = 0 To .Rows.Count - 1
                .Rows.RemoveAt(0)
            Next i
            '*************************************
            '　列を削除する
            '*************************************
            For i As Integer = 0 To .Columns.Count - 1
                ' Removes the columns with the same index-0 method, so the Add routines below
                ' always start from an empty column list.
                .Columns.RemoveAt(0)
            Next i
        End With
        '　行を削除する
        '*************************************
        With dgv_TaskClock
            .CurrentCell = Nothing      ' Mono の DataGridView は現在のセルの行を削除できない
            For i As Integer = 0 To .Rows.Count - 1
                .Rows.RemoveAt(0)
            Next i
            '*************************************
            '　列を削除する
            '*************************************
            For i As Integer = 0 To .Columns.Count - 1
                .Columns.RemoveAt(0)
            Next i
        End With

        '  控えテーブル
        With dgv_TC_Saved
            '*************************************
            '　行を削除する
            '*************************************
            For i As Integer = 0 To .Rows.Count - 1
                .Rows.RemoveAt(0)
            Next i
            '*************************************
            '　列を削除する
            '*************************************
            For i As Integer = 0 To .Columns.Count - 1
                .Columns.RemoveAt(0)
            Next i
        End With


        ' The columns are rebuilt after clearing so that every reset gives the same layout and the
        ' same column indexes.
        prc_dgv_Excel_Row_Add()        '　Excel の列を追加
        prc_dgv_TaskClock_Row_Add()    '　TaskClock の列を追加
        prc_dgv_TC_Saved_Row_Add()     '　控えテーブルの列を追加

        '*************************************
        '　行を追加する
        '*************************************

        With dgv_TaskClock
            ' The mapping grid gets exactly one row. Its cells receive the dragged column
            ' captions.
            .Rows.Add()
        End With
        '　控えテーブル
        With dgv_TC_Saved
            .Rows.Add()
        End With

        ' Clearing the selection stops the first cell from showing as selected after the rebuild.
        dgv_Excel.ClearSelection()
        dgv_TaskClock.ClearSelection()

    End Sub

    ''' <summary>
    ''' Creates ten text columns, ex_0 to ex_9, one for each of the first ten spreadsheet columns
    ''' that prc_Excel_Read copies.
    ''' </summary>
    Private Sub prc_dgv_Excel_Row_Add()

        '*************************************
        '　列を追加する
        '*************************************

        Dim dgvcolumn_ex0 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_ex1 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_ex2 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_ex3 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_ex4 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_ex5 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_ex6 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_ex7 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_ex8 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_ex9 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()

        With dgv_Excel
            dgvcolumn_ex0.Name = "ex_0"
            .Columns.Add(dgvcolumn_ex0)
            dgvcolumn_ex1.Name = "ex_1"
            .Columns.Add(dgvcolumn_ex1)
            dgvcolumn_ex2.Name = "ex_2"
            .Columns.Add(dgvcolumn_ex2)
            dgvcolumn_ex3.Name = "ex_3"
            .Columns.Add(dgvcolumn_ex3)
            dgvcolumn_ex4.Name = "ex_4"
            .Columns.Add(dgvcolumn_ex4)
            dgvcolumn_ex5.Name = "ex_5"
            .Columns.Add(dgvcolumn_ex5)
            dgvcolumn_ex6.Name = "ex_6"
            .Columns.Add(dgvcolumn_ex6)
            dgvcolumn_ex7.Name = "ex_7"
            .Columns.Add(dgvcolumn_ex7)
            dgvcolumn_ex8.Name = "ex_8"
            .Columns.Add(dgvcolumn_ex8)
            dgvcolumn_ex9.Name = "ex_9"
            .Columns.Add(dgvcolumn_ex9)
        End With

        ' Assumes exactly the ten columns just added. Indexes 0 to 9 match them.
        For i As Integer = 0 To 9
            dgv_Excel.Columns(i).Width = 80
        Next i

    End Sub

    ''' <summary>
    ''' Column order matters. The drop handler maps column index 0 to 7 onto TaskID through Comment,
    ''' and prc_Saved_Restore colours cells by the same indexes, so reordering these Adds would
    ''' break both.
    ''' </summary>
    Private Sub prc_dgv_TaskClock_Row_Add()


        '　Excel の列と TaskClock テーブルの項目は 1 対 1 に対応する

        Dim dgvcolumn_TaskID As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_TaskName As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_StartDate As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_StartTime As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_StopDate As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_StopTime As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_Elapse As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_Comment As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()

        '*************************************
        '　列を追加する
        '*************************************

        With dgv_TaskClock
            dgvcolumn_TaskID.Name = "TaskID"
            dgvcolumn_TaskID.HeaderText = "コード"
            .Columns.Add(dgvcolumn_TaskID)
            dgvcolumn_TaskName.Name = "TaskName"
            dgvcolumn_TaskName.HeaderText = "タスク名"
            .Columns.Add(dgvcolumn_TaskName)
            dgvcolumn_StartDate.Name = "StartDate"
            dgvcolumn_StartDate.HeaderText = "開始日"
            .Columns.Add(dgvcolumn_StartDate)
            dgvcolumn_StartTime.Name = "StartTime"
            dgvcolumn_StartTime.HeaderText = "開始時刻"
            .Columns.Add(dgvcolumn_StartTime)
            dgvcolumn_StopDate.Name = "StopDate"
            dgvcolumn_StopDate.HeaderText = "終了日"
            .Columns.Add(dgvcolumn_StopDate)
            dgvcolumn_StopTime.Name = "StopTime"
            dgvcolumn_StopTime.HeaderText = "終了時刻"
            .Columns.Add(dgvcolumn_StopTime)
            dgvcolumn_Elapse.Name = "Elapse"
            dgvcolumn_Elapse.HeaderText = "経過時間"
            .Columns.Add(dgvcolumn_Elapse)
            dgvcolumn_Comment.Name = "Comment"
            dgvcolumn_Comment.HeaderText = "コメント"
            .Columns.Add(dgvcolumn_Comment)

        End With

        With dgv_TaskClock
            '*************************************
            '　選択色
            '*************************************
            .DefaultCellStyle.SelectionBackColor = Color.White
            '*************************************
            '　行見出しを隠す
            '*************************************
            .RowHeadersVisible = False
            '*************************************
            '　見出し
            '*************************************
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Gainsboro
            '*************************************
            '        列幅の設定をフォームに合わせる
            '*************************************
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            '*************************************
            '　列見出し中央揃え
            '*************************************
            For i As Integer = 0 To 7
                .Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next i
            '*************************************
            '　各列の幅を指定
            '*************************************
            .Columns("TaskID").FillWeight = 70
            .Columns("TaskName").FillWeight = 100
            .Columns("StartDate").FillWeight = 70
            .Columns("StartTime").FillWeight = 70
            .Columns("StopDate").FillWeight = 70
            .Columns("StopTime").FillWeight = 70
            .Columns("Elapse").FillWeight = 70
            .Columns("Comment").FillWeight = 100
            '*************************************
            '　各列の「文字配置」列の設定
            '*************************************
            .Columns("TaskID").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("StartDate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("StartTime").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("StopDate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("StopTime").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Elapse").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With


    End Sub

    ''' <summary>
    ''' Same eight column names and order as the mapping grid, with no styling, because the grid
    ''' only stores values. prc_dgv_TaskClock_Fill copies row 0 into it and prc_Saved_Restore copies
    ''' it back.
    ''' </summary>
    Private Sub prc_dgv_TC_Saved_Row_Add()

        '　Excel の列と TaskClock(TC_Log)テーブルの項目は 1 対 1 に対応する

        Dim dgvcolumn_TaskID As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_TaskName As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_StartDate As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_StartTime As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_StopDate As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_StopTime As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_Elapse As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()
        Dim dgvcolumn_Comment As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn()

        '*************************************
        '　列を追加する
        '*************************************

        With dgv_TC_Saved
            dgvcolumn_TaskID.Name = "TaskID"
            .Columns.Add(dgvcolumn_TaskID)
            dgvcolumn_TaskName.Name = "TaskName"
            .Columns.Add(dgvcolumn_TaskName)
            dgvcolumn_StartDate.Name = "StartDate"
            .Columns.Add(dgvcolumn_StartDate)
            dgvcolumn_StartTime.Name = "StartTime"
            .Columns.Add(dgvcolumn_StartTime)
            dgvcolumn_StopDate.Name = "StopDate"
            .Columns.Add(dgvcolumn_StopDate)
            dgvcolumn_StopTime.Name = "StopTime"
            .Columns.Add(dgvcolumn_StopTime)
            dgvcolumn_Elapse.Name = "Elapse"
            .Columns.Add(dgvcolumn_Elapse)
            dgvcolumn_Comment.Name = "Comment"
            .Columns.Add(dgvcolumn_Comment)
        End With

    End Sub

    ''' <summary>
    ''' Choosing a file again after a successful read first resets the grids and flags, so mappings
    ''' from the earlier file do not remain. The workbook is then read, and Import is enabled only
    ''' if at least one row arrived.
    ''' </summary>
    Private Sub btn_ファイル選択_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ファイル選択.Click
        Dim res As Object

        If bln_Is_Excel_Filled Then     '　既に読み込み済みの時は、初期化する
            prc_DGV_Initialize()
            lbl_Msg.Text = ""        '　インポートからのメッセージをクリア
            bln_Is_Excel_Filled = False
            bln_Is_TaskClock_Filled = False
            btn_Import.Enabled = False
            chk_Is_Header.Enabled = False
        End If

        '　ファイル選択ダイアログの表示
        With OpenFileDialog1
            .Title = "Excel ファイルの選択"
            .CheckFileExists = True
            .Filter = "Excel ファイル|*.xls;*.xlsx"
            .FileName = ""
        End With

        ' ShowDialog returns a DialogResult, which is held in an Object here and compared with OK
        ' below. Cancel leaves the reset grids empty.
        res = OpenFileDialog1.ShowDialog()

        '  選択されたファイル名を表示
        If res = DialogResult.OK Then

            str_FileName = OpenFileDialog1.FileName
            lbl_FileName.Text = str_FileName        '　ファイル名を表示
            '　Excel 行数表示の処理
            With lbl_Excel_Cnt
                .Text = "Excel 読み込み中・・・"
                .BackColor = Color.Yellow
            End With

            '　Excel 読み込み処理
            prc_Excel_Read()

            ' With no grid rows, the flags stay False, so mapping and import remain disabled until
            ' another file is chosen.
            If dgv_Excel.Rows.Count < 1 Then
                MessageBox.Show("選択されたファイルには有効なデータがありません。" & vbCr & "ファイルを選択し直してください。", "Task Clock")
                lbl_Excel_Cnt.Text = "データなし"
                Exit Sub
            Else
                bln_Is_Excel_Filled = True
                '　Excel 行数表示の処理
                With lbl_Excel_Cnt
                    .Text = "Excel 行数 = " & dgv_Excel.Rows.Count.ToString
                    .BackColor = Color.GreenYellow
                End With
                btn_Import.Enabled = True
                chk_Is_Header.Enabled = True

            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the workbook through Excel automation and reads rows 1 up to the row of the sheet's
    ''' last used cell. Only the first ten columns of each row are read, and each cell becomes its
    ''' text or "" when blank. Excel is then closed and its COM objects released. Finally the header
    ''' styling is applied and every mapping is reset to -1, because column choices made for an
    ''' earlier file do not apply to this one.
    ''' </summary>
    Private Sub prc_Excel_Read()

        Dim Cnt As Integer       '　行数カウント用
        Dim buf As Object       '　バッファ
        Dim r As Excel.Range    '　使用範囲
        Dim app_excel As Excel.Application = New Excel.Application     ' Excel アプリケーション本体
        Dim book_excel As Excel.Workbook       '　ワークブック
        Dim sheet_excel As Excel.Worksheet    ' シートを操作するオブジェクト        

        '　 Excel の起動
        book_excel = app_excel.Workbooks.Open(str_FileName)

        sheet_excel = CType(book_excel.Worksheets(1), 
        Excel.Worksheet)
        r = sheet_excel.UsedRange
        sheet_excel.Activate()      ' 別のシートが開いたまま保存されていても、このシートの最終セルを選ぶ
        sheet_excel.Cells.SpecialCells(Microsoft.Office.Interop.Excel.XlCellType.xlCellTypeLastCell).Select()
        ' The row of the last cell sets how many rows are copied, blank rows in between included.
        ' For example, data ending on sheet row 25 gives 25 grid rows.
        Cnt = app_excel.ActiveCell.Row

        '*************************************
        '　Excel シートについて繰り返す
        '*************************************
        For rw As Integer = 1 To Cnt
            '*************************************
            '　値を代入することで行を追加する
            '*************************************
            dgv_Excel.Rows.Add()

            ' Excel cells are 1-based while grid cells are 0-based, which is why sheet cell (rw,
            ' c) lands in grid cell (c - 1, rw - 1). Only columns A to J are read.
            For c As Integer = 1 To 10
                buf = sheet_excel.Cells(rw, c).value
                ' A blank cell returns Nothing, and calling ToString on it would throw. Storing ""
                ' keeps every cell a string for the later ToString and = "" tests.
                If buf Is Nothing Then        ' buffer が nothing の時
                    dgv_Excel(c - 1, rw - 1).Value = ""
                Else
                    dgv_Excel(c - 1, rw - 1).Value = sheet_excel.Cells(rw, c).value.ToString
                End If
            Next
        Next

        '　Excel の解放
        book_excel.Close()
        app_excel.Quit()
        releaseObject(app_excel)        '　解放する
        releaseObject(book_excel)        '　解放する
        releaseObject(sheet_excel)        '　解放する

        With dgv_Excel
            .ClearSelection()       'DataGridView の選択を解除
        End With
        With dgv_TaskClock
            .ClearSelection()       'DataGridView の選択を解除
        End With

        '　 Excel 第１行目の見出しチェックの処理
        prc_Header_Check()

        ' -1 means unmapped. prc_dgv_TaskClock_Fill requires the first three to be set, and treats
        ' the rest as optional.
        idx_TaskID = -1
        idx_TaskName = -1
        idx_StartDate = -1
        idx_StartTime = -1
        idx_StopDate = -1
        idx_StopTime = -1
        idx_Elapse = -1
        idx_Comment = -1

    End Sub


    ''' <summary>
    ''' Releases a COM reference and then forces a garbage collection so that the Excel process can
    ''' end. Any exception from the release is swallowed. Setting obj to Nothing only clears the
    ''' ByVal local copy, not the caller's variable.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        ' Excel を閉じる（プロセス削除）
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Pressing a cell of the Excel grid records its row and column and starts a copy drag that
    ''' carries the cell's text.
    ''' </summary>
    Private Sub dgv_Excel_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv_Excel.MouseDown

        Dim ht As System.Windows.Forms.DataGridView.HitTestInfo
        Dim pnt As Point

        If bln_Is_Excel_Filled = False Then
            Exit Sub
        End If

        If e.Button = MouseButtons.Left Then

            ' クリック位置とグリッドの座標とを調べる    

            ' クリック位置の座標
            pnt = dgv_Excel.PointToClient(New Point(e.X, e.Y))

            ' クリック位置のセル情報 
            ht = CType(sender, DataGridView).HitTest(e.X, e.Y)

            ' 行インデックス 
            EX_Row = ht.RowIndex
            ' 列インデックス
            EX_Col = ht.ColumnIndex

            ' Headers and empty space give -1, and no drag starts for them.
            If EX_Row >= 0 And EX_Col >= 0 Then
                ' prc_Excel_Read stores a string in every one of the ten cells, so Value is not
                ' Nothing here.
                drag_Chr = dgv_Excel.Item(EX_Col, EX_Row).Value.ToString()
                dgv_Excel.DoDragDrop(drag_Chr, DragDropEffects.Copy)     ' Mono は隠れたコントロールからはドロップを届けない
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts only string data, which both kinds of drag carry. The Trash drag is filtered out
    ''' later in DragDrop.
    ''' </summary>
    Private Sub dgv_TaskClock_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgv_TaskClock.DragEnter
        If bln_Is_Excel_Filled = False Then Exit Sub
        If e.Data.GetDataPresent(GetType(System.String)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Writes the dragged text into the mapping row and colours the cell green. It then stores the
    ''' Excel column from the last press in the idx_ field for the drop column. For example,
    ''' pressing a cell in ex_3 and dropping on the start-date column (index 2) sets idx_StartDate
    ''' to 3.
    ''' </summary>
    Private Sub dgv_TaskClock_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgv_TaskClock.DragDrop

        Dim ht As System.Windows.Forms.DataGridView.HitTestInfo
        Dim pnt As Point

        If bln_Is_Excel_Filled = False Then Exit Sub

        ' ドロップ位置のグリッドの座標を取得
        pnt = dgv_TaskClock.PointToClient(New Point(e.X, e.Y))

        ' ドロップ位置のセル情報を取得 
        ht = dgv_TaskClock.HitTest(pnt.X, pnt.Y)

        ' 列インデックスを取得 
        TC_Col = ht.ColumnIndex

        ' ドロップ位置がグリッドのセルでない場合、または対応付けのセルから始めたドラッグ（ゴミ箱用）の場合
        If TC_Col < 0 OrElse drag_Chr = "Trash" Then
            Exit Sub
        End If

        ' Row 0 is always the mapping row while mapping, so the text goes there whichever row the
        ' drop landed on.
        dgv_TaskClock.Item(TC_Col, 0).Value = drag_Chr
        dgv_TaskClock(TC_Col, 0).Style.BackColor = Color.PaleGreen
        dgv_TaskClock.ClearSelection()

        Select Case TC_Col
            Case 0
                idx_TaskID = EX_Col
            Case 1
                idx_TaskName = EX_Col
            Case 2
                idx_StartDate = EX_Col
            Case 3
                idx_StartTime = EX_Col
            Case 4
                idx_StopDate = EX_Col
            Case 5
                idx_StopTime = EX_Col
            Case 6
                idx_Elapse = EX_Col
            Case 7
                idx_Comment = EX_Col
        End Select

        tbx_DD_Temp.Text = ""

    End Sub

    ''' <summary>
    ''' Pressing the mapping grid starts a drag marked "Trash" that remembers the pressed column.
    ''' Dropping it on the trash picture clears that column's mapping. Dropping it back on the grid
    ''' does nothing, because DragDrop there exits on the marker.
    ''' </summary>
    Private Sub dgv_TaskClock_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgv_TaskClock.MouseDown

        Dim ht As System.Windows.Forms.DataGridView.HitTestInfo
        Dim pnt As Point

        If bln_Is_Excel_Filled = False Then
            Exit Sub
        End If

        If e.Button = MouseButtons.Left Then

            ' クリック位置とグリッドの座標とを調べる    

            ' クリック位置の座標
            pnt = dgv_TaskClock.PointToClient(New Point(e.X, e.Y))

            ' クリック位置のセル情報 
            ht = CType(sender, DataGridView).HitTest(e.X, e.Y)

            ' 列インデックス
            trash_Col = ht.ColumnIndex

            drag_Chr = "Trash"

            dgv_TaskClock.DoDragDrop(drag_Chr, DragDropEffects.Copy)

        End If

    End Sub

    ''' <summary>
    ''' Any string drag is shown as a copy here. pct_Trash_DragDrop accepts only the Trash marker.
    ''' </summary>
    Private Sub pct_Trash_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pct_Trash.DragEnter

        If e.Data.GetDataPresent(GetType(System.String)) Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    ''' <summary>
    ''' Sets the mapped index for the pressed column back to -1, blanks and whitens the mapping
    ''' cell, and switches to the full-trash picture.
    ''' </summary>
    Private Sub pct_Trash_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pct_Trash.DragDrop

        ' A press beside the cells gives -1, which names no field.
        If drag_Chr <> "Trash" OrElse trash_Col < 0 Then
            Exit Sub
        End If

        Select Case trash_Col
            Case 0
                idx_TaskID = -1
            Case 1
                idx_TaskName = -1
            Case 2
                idx_StartDate = -1
            Case 3
                idx_StartTime = -1
            Case 4
                idx_StopDate = -1
            Case 5
                idx_StopTime = -1
            Case 6
                idx_Elapse = -1
            Case 7
                idx_Comment = -1
        End Select
        dgv_TaskClock.Item(trash_Col, 0).Value = ""
        dgv_TaskClock(trash_Col, 0).Style.BackColor = Color.White
        pct_Trash.BackgroundImage = My.Resources.Trash_Full_icon
    End Sub

    ''' <summary>
    ''' Runs three steps in order: fill the grid from Excel, check every row, and then insert. It
    ''' stops without touching the database if either of the first two steps sets bln_Error_Exist.
    ''' After inserting, Import is disabled and the completion message starts blinking.
    ''' </summary>
    Private Sub btn_Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Import.Click

        bln_Error_Exist = False
        prc_dgv_TaskClock_Fill()       '　ログ入力画面の設定

        '　TaskClock 　グリッドビュー（dgv_TaskClock）にインポートする
        If bln_Error_Exist Then
            Exit Sub
        End If
        prc_dgv_TaskClock_Check()

        '　 TaskClock グリッドビューに正常データがロードされていれば、
        '　TaskClock（TC_Log）テーブルに更新する
        If bln_Error_Exist Then
            Exit Sub
        End If

        lbl_Msg.Text = "しばらくお待ちください・・・"

        prc_DB_Insert() '　データベース TaskClock（TC_Log）テーブル 更新処理 

        ' Import stays disabled until a new file read enables it again, so the same rows cannot be
        ' inserted twice from this screen.
        btn_Import.Enabled = False
        '   インポート完了を表示
        ' マルチスレッドの設定
        BackgroundWorker1.WorkerSupportsCancellation = True
        BackgroundWorker1.WorkerReportsProgress = True
        '  スレッドを動作させる（すでに動作していないことを確認してから）
        If Not (BackgroundWorker1.IsBusy) Then
            BackgroundWorker1.RunWorkerAsync()
        End If

        '　ログ画面の見出しメッセージをクリア
        frm_Log_Display.lbl_header_msg.Text = ""

    End Sub

    ''' <summary>
    ''' Replaces the mapping row with data. The mapping row is first saved, then one grid row is
    ''' added for each Excel row, skipping row 0 when the header box is checked. Each mapped cell is
    ''' copied, with dates cut to 10 characters and times to 5, and unmapped optional fields become
    ''' "". On failure the mapping row is put back through prc_Saved_Restore. On success the grid
    ''' holds the data rows that the check and insert steps read.
    ''' </summary>
    Private Sub prc_dgv_TaskClock_Fill()

        Dim saved_val As Object
        Dim idx_begin As Integer

        '******************************************************
        '　控えテーブルに待避する（dgv_TaskClock を戻すため）
        '******************************************************
        For col As Integer = 0 To 7
            dgv_TC_Saved(col, 0).Value = dgv_TaskClock(col, 0).Value
        Next col

        '*************************************
        '　dgv_TaskClock の行を削除する
        '*************************************
        With dgv_TaskClock
            .CurrentCell = Nothing      ' Mono の DataGridView は現在のセルの行を削除できない
            For i As Integer = 0 To .Rows.Count - 1
                .Rows.RemoveAt(0)
            Next i
        End With


        If chk_Is_Header.Checked Then
            idx_begin = 1
        Else
            idx_begin = 0
        End If

        ' Starting at -1 makes the first increment give row 0. If the loop never runs, for example
        ' a sheet with only a header row and the box checked, TC_Row stays -1, which the test
        ' after the loop catches.
        TC_Row = -1
        For EX_Row As Integer = idx_begin To dgv_Excel.Rows.Count - 1
            TC_Row = TC_Row + 1
            dgv_TaskClock.Rows.Add()

            ' The test sits after Rows.Add so that row 0 exists when prc_Saved_Restore writes the
            ' mapping back into it.
            If idx_TaskID = -1 OrElse idx_TaskName = -1 OrElse idx_StartDate = -1 Then    '　 TaskID,TaskName,StartDate のいずれかが指定されていない場合
                dgv_TaskClock.ClearSelection()       'DataGridView の選択を解除
                MessageBox.Show("必須項目に対応付けされていません。" & vbCr & "コード、タスク名、開始日には対応付けが必要です。", "Task Clock")
                prc_Saved_Restore()
                bln_Error_Exist = True
                Exit Sub
            End If

            '*************************************
            '　値を代入する
            '*************************************
            saved_val = dgv_Excel(idx_TaskID, EX_Row).Value
            If saved_val Is Nothing Then        ' buffer が nothing の時
                dgv_TaskClock("TaskID", TC_Row).Value = ""
            Else
                dgv_TaskClock("TaskID", TC_Row).Value = dgv_Excel(idx_TaskID, EX_Row).Value.ToString
            End If

            saved_val = dgv_Excel(idx_TaskName, EX_Row).Value
            If saved_val Is Nothing Then        ' buffer が nothing の時
                dgv_TaskClock("TaskName", TC_Row).Value = ""
            Else
                dgv_TaskClock("TaskName", TC_Row).Value = dgv_Excel(idx_TaskName, EX_Row).Value.ToString
            End If

            saved_val = dgv_Excel(idx_StartDate, EX_Row).Value
            If saved_val Is Nothing Then        ' buffer が nothing の時
                dgv_TaskClock("StartDate", TC_Row).Value = ""
            Else
                ' Keeps only the first ten characters. A cell text in the form yyyy/MM/dd H:mm:ss
                ' is reduced to its date part, which fnc_Is_Date then checks.
                dgv_TaskClock("StartDate", TC_Row).Value = fnc_Get_Caracter(10, dgv_Excel(idx_StartDate, EX_Row).Value.ToString)
            End If

            If idx_StartTime = -1 Then
                dgv_TaskClock("StartTime", TC_Row).Value = ""
            Else
                saved_val = dgv_Excel(idx_StartTime, EX_Row).Value
                If saved_val Is Nothing Then        ' buffer が nothing の時
                    dgv_TaskClock("StartTime", TC_Row).Value = ""
                Else
                    ' Five characters keep HH:mm. For example, "09:30:00" becomes "09:30". A
                    ' one-digit hour such as "9:30" stays four characters long and later fails
                    ' fnc_Is_Time.
                    dgv_TaskClock("StartTime", TC_Row).Value = fnc_Get_Caracter(5, dgv_Excel(idx_StartTime, EX_Row).Value.ToString)
                End If
            End If

            If idx_StopDate = -1 Then
                dgv_TaskClock("StopDate", TC_Row).Value = ""
            Else
                saved_val = dgv_Excel(idx_StopDate, EX_Row).Value
                If saved_val Is Nothing Then        ' buffer が nothing の時
                    dgv_TaskClock("StopDate", TC_Row).Value = ""
                Else
                    dgv_TaskClock("StopDate", TC_Row).Value = fnc_Get_Caracter(10, dgv_Excel(idx_StopDate, EX_Row).Value.ToString)
                End If
            End If

            If idx_StopTime = -1 Then
                dgv_TaskClock("StopTime", TC_Row).Value = ""
            Else
                saved_val = dgv_Excel(idx_StopTime, EX_Row).Value
                If saved_val Is Nothing Then        ' buffer が nothing の時
                    dgv_TaskClock("StopTime", TC_Row).Value = ""
                Else
                    dgv_TaskClock("StopTime", TC_Row).Value = fnc_Get_Caracter(5, dgv_Excel(idx_StopTime, EX_Row).Value.ToString)
                End If
            End If

            If idx_Elapse = -1 Then
                dgv_TaskClock("Elapse", TC_Row).Value = ""
            Else
                saved_val = dgv_Excel(idx_Elapse, EX_Row).Value
                If saved_val Is Nothing Then        ' buffer が nothing の時
                    dgv_TaskClock("Elapse", TC_Row).Value = ""
                Else
                    dgv_TaskClock("Elapse", TC_Row).Value = fnc_Get_Caracter(5, dgv_Excel(idx_Elapse, EX_Row).Value.ToString)
                End If
            End If

            If idx_Comment = -1 Then
                dgv_TaskClock("Comment", TC_Row).Value = ""
            Else
                saved_val = dgv_Excel(idx_Comment, EX_Row).Value
                If saved_val Is Nothing Then        ' buffer が nothing の時
                    dgv_TaskClock("Comment", TC_Row).Value = ""
                Else
                    dgv_TaskClock("Comment", TC_Row).Value = dgv_Excel(idx_Comment, EX_Row).Value.ToString
                End If
            End If
        Next EX_Row

        dgv_Excel.ClearSelection()       'DataGridView の選択を解除
        dgv_TaskClock.ClearSelection()       'DataGridView の選択を解除
        ' An empty result still needs row 0 for the mapping, so a row is added back before the
        ' restore.
        If TC_Row < 0 Then
            MessageBox.Show("インポートする行がありません。", "Task Clock")
            bln_Error_Exist = True
            dgv_TaskClock.Rows.Add()        ' 対応付けの行を戻す
            prc_Saved_Restore()
        End If

    End Sub

    ''' <summary>
    ''' Returns the first prm_num characters, or the whole string when it is not longer. For
    ''' example, (5, "09:30:00") gives "09:30" and (5, "9:30") gives "9:30".
    ''' </summary>
    Public Function fnc_Get_Caracter(ByVal prm_num As Integer, ByVal prm_item As String) As String
        If prm_item.Length > prm_num Then
            fnc_Get_Caracter = prm_item.Substring(0, prm_num)
        Else
            fnc_Get_Caracter = prm_item
        End If
    End Function

    ''' <summary>
    ''' Copies the saved mapping values back into row 0 and colours green each column whose idx_
    ''' field is set. Colour therefore follows the mapping indices, not the restored text. Row 0
    ''' must exist before this is called.
    ''' </summary>
    Private Sub prc_Saved_Restore()

        For col As Integer = 0 To 7
            dgv_TaskClock(col, 0).Value = dgv_TC_Saved(col, 0).Value
        Next col
        If idx_TaskID <> -1 Then
            dgv_TaskClock(0, 0).Style.BackColor = Color.PaleGreen
        End If
        If idx_TaskName <> -1 Then
            dgv_TaskClock(1, 0).Style.BackColor = Color.PaleGreen
        End If
        If idx_StartDate <> -1 Then
            dgv_TaskClock(2, 0).Style.BackColor = Color.PaleGreen
        End If
        If idx_StartTime <> -1 Then
            dgv_TaskClock(3, 0).Style.BackColor = Color.PaleGreen
        End If
        If idx_StopDate <> -1 Then
            dgv_TaskClock(4, 0).Style.BackColor = Color.PaleGreen
        End If
        If idx_StopTime <> -1 Then
            dgv_TaskClock(5, 0).Style.BackColor = Color.PaleGreen
        End If
        If idx_Elapse <> -1 Then
            dgv_TaskClock(6, 0).Style.BackColor = Color.PaleGreen
        End If
        If idx_Comment <> -1 Then
            dgv_TaskClock(7, 0).Style.BackColor = Color.PaleGreen
        End If

    End Sub

    ''' <summary>
    ''' Checks every data row in grid order and stops at the first row that fails. It shows the
    ''' spreadsheet line number, restores the mapping row, and sets bln_Error_Exist. A row passes
    ''' when the required fields are filled, the present dates and times are well formed, and its
    ''' pattern allows the missing values to be derived.
    ''' </summary>
    Private Sub prc_dgv_TaskClock_Check()
        Dim msg_row As Integer

        '*****************************************************************************
        '　日付、時刻、経過時間の型をチェックする
        '*****************************************************************************

        For TC_Row = 0 To dgv_TaskClock.Rows.Count - 1

            If chk_Is_Header.Checked = True Then
                msg_row = TC_Row + 2
            Else
                msg_row = TC_Row + 1
            End If
            '　必須項目が未入力の場合
            If dgv_TaskClock("TaskID", TC_Row).Value = "" OrElse dgv_TaskClock("TaskName", TC_Row).Value = "" OrElse dgv_TaskClock("StartDate", TC_Row).Value = "" Then        '　必須項目のエラー
                MessageBox.Show(msg_row.ToString & "行目：" & vbCr & "必須項目（コード、タスク名、開始日）に未入力があるので、" & vbCr & "インポートできません。", "Task Clock")
                bln_Error_Exist = True
                prc_Saved_Restore()
                Exit Sub
            End If

            If fnc_Is_Date(dgv_TaskClock("StartDate", TC_Row).Value.ToString) = False Then    '　「開始日」のエラー
                MessageBox.Show(msg_row.ToString & " 行目：開始日がエラーです。", "Task Clock")
                bln_Error_Exist = True
                prc_Saved_Restore()
                Exit Sub
            End If
            ' Optional fields are checked only when mapped. An unmapped field holds "", which the
            ' check functions would accept anyway.
            If idx_StartTime <> -1 Then
                If fnc_Is_Time(dgv_TaskClock("StartTime", TC_Row).Value.ToString) = False Then    '　「開始時刻」のエラー
                    MessageBox.Show(msg_row.ToString & " 行目：開始時刻がエラーです。", "Task Clock")
                    bln_Error_Exist = True
                    prc_Saved_Restore()
                    Exit Sub
                End If
            End If
            If idx_StopDate <> -1 Then
                If fnc_Is_Date(dgv_TaskClock("StopDate", TC_Row).Value.ToString) = False Then    '　「終了日」のエラー
                    MessageBox.Show(msg_row.ToString & " 行目：終了日がエラーです。", "Task Clock")
                    bln_Error_Exist = True
                    prc_Saved_Restore()
                    Exit Sub
                End If
            End If
            If idx_StopTime <> -1 Then
                If fnc_Is_Time(dgv_TaskClock("StopTime", TC_Row).Value.ToString) = False Then    '　「終了時刻」のエラー
                    MessageBox.Show(msg_row.ToString & " 行目：終了時刻がエラーです。", "Task Clock")
                    bln_Error_Exist = True
                    prc_Saved_Restore()
                    Exit Sub
                End If
            End If
            If idx_Elapse <> -1 Then
                If fnc_Is_Time(dgv_TaskClock("Elapse", TC_Row).Value.ToString) = False Then    '　「経過時間」のエラー
                    MessageBox.Show(msg_row.ToString & " 行目：経過時間がエラーです。", "Task Clock")
                    bln_Error_Exist = True
                    prc_Saved_Restore()
                    Exit Sub
                End If
            End If

            ' Fills Pattern_No for the row in TC_Row, which the For loop above is using as its
            ' counter.
            Call prc_Patten_Compute()

            ' Patterns 0 to 4 and 6 lack enough time data and are rejected. Pattern 5 and every
            ' pattern from 7 upward pass through, and prc_Parameter_Compute later derives the
            ' missing values for them.
            Select Case Pattern_No

                Case 0
                    MessageBox.Show("［ERR-00］" & vbCr & msg_row.ToString & " 行目：" & vbCr &
                       "開始時刻、終了日、終了時刻、経過時間のいずれかが未入力です。" & vbCr &
                    "開始時刻と終了時刻、または経過時間がないと自動計算できません。", "Task Clock")
                    bln_Error_Exist = True
                    prc_Saved_Restore()
                    Exit Sub
                Case 1
                    MessageBox.Show("［ERR-01］" & vbCr & msg_row.ToString & " 行目：" & vbCr &
                       "開始時刻は入力されていますが、" & vbCr & "終了日、終了時刻、経過時間のいずれかが未入力です。" & vbCr &
                    "終了時刻、または経過時間がないと自動計算できません。", "Task Clock")
                    bln_Error_Exist = True
                    prc_Saved_Restore()
                    Exit Sub
                Case 2
                    MessageBox.Show("［ERR-02］" & vbCr & msg_row.ToString & vbCr & " 行目：" & vbCr &
                       "終了日は入力されていますが、" & vbCr & "開始時刻、終了時刻、経過時間のいずれかが未入力です。" & vbCr &
                    "開始時間、または経過時間がないと自動計算できません。", "Task Clock")
                    bln_Error_Exist = True
                    prc_Saved_Restore()
                    Exit Sub
                Case 3
                    MessageBox.Show("［ERR-03］" & vbCr & msg_row.ToString & " 行目：" & vbCr &
                       "開始時刻と終了日は入力されていますが、" & vbCr & "終了時刻、経過時間のいずれかが未入力です。" & vbCr &
                    "終了時刻、または経過時間がないと自動計算できません。", "Task Clock")
                    bln_Error_Exist = True
                    prc_Saved_Restore()
                    Exit Sub
                Case 4
                    MessageBox.Show("［ERR-04］" & vbCr & msg_row.ToString & " 行目：" & vbCr &
                       "終了時刻は入力されていますが、" & vbCr & "開始時刻、終了日、経過時間のいずれかが未入力です。" & vbCr &
                    "開始時刻、または経過時間がないと自動計算できません。", "Task Clock")
                    bln_Error_Exist = True
                    prc_Saved_Restore()
                    Exit Sub
                ' Start time plus stop time (1 + 4) is accepted with no message.
                Case 5
                Case 6
                    MessageBox.Show("［ERR-06］" & vbCr & msg_row.ToString & " 行目：" &
                       "終了日と終了時刻は入力されていますが、" & vbCr & "開始時刻、経過時間のいずれかが未入力です。" & vbCr &
                    "開始時刻、または経過時間がないと自動計算できません。", "Task Clock")
                    bln_Error_Exist = True
                    prc_Saved_Restore()
                    Exit Sub
            End Select

        Next TC_Row

    End Sub

    ''' <summary>
    ''' Adds the bit of each non-empty optional field in row TC_Row. For example, start time, stop
    ''' date and elapsed time give 1 + 2 + 8 = 11. Callers must set TC_Row first.
    ''' </summary>
    Private Sub prc_Patten_Compute()

        '*************************************
        '　時刻、終了日、終了時刻、経過時間の有無の計算
        '*************************************
        Pattern_No = 0
        If dgv_TaskClock("StartTime", TC_Row).Value.ToString <> "" Then
            Pattern_No = 1
        End If
        If dgv_TaskClock("StopDate", TC_Row).Value.ToString <> "" Then
            Pattern_No = Pattern_No + 2
        End If
        If dgv_TaskClock("StopTime", TC_Row).Value.ToString <> "" Then
            Pattern_No = Pattern_No + 4
        End If
        If dgv_TaskClock("Elapse", TC_Row).Value.ToString <> "" Then
            Pattern_No = Pattern_No + 8
        End If

    End Sub

    ''' <summary>
    ''' Accepts "" and otherwise requires at least ten characters. Only the first ten are checked:
    ''' they must have "/" at zero-based positions 4 and 7, as in yyyy/mm/dd, and must parse as a
    ''' date with DateTime.TryParse in the current culture. A hyphen-separated date fails the slash
    ''' test.
    ''' </summary>
    Public Function fnc_Is_Date(ByVal prm_txt As String) As Boolean

        Dim check_date As DateTime
        Dim head_5 As Integer

        If prm_txt = "" Then        ' 未入力の終了日はチェックしない（開始日は必須項目で確認済み）
            Return True
        End If

        If prm_txt.Length < 10 Then      ' 　10 文字に満たない場合は、エラー
            Return False
        Else
            prm_txt = prm_txt.Substring(0, 10)      '　日付と時刻を分離
            '　yyyy/mm/dd 形式のチェック
            If prm_txt.Substring(4, 1) = "/" AndAlso
             prm_txt.Substring(7, 1) = "/" Then
                head_5 = 0
            Else
                head_5 = 1
            End If

            ' head_5 is an Integer used as a condition, so any non-zero value counts as True.
            If head_5 Then
                Return (False)       ' 　yyyy/mm/dd 形式でなければエラー
            End If

            '　年月日の値チェック
            If DateTime.TryParse(prm_txt, check_date) = False Then      '　ここで年月日の値をチェックする
                Return False
            Else
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Accepts "" and otherwise requires at least five characters with ":" at index 2, so the hour
    ''' must have two digits. The five characters must then parse with DateTime.TryParse. For
    ''' example, "09:30" passes, "9:30:00" fails because its index 2 is "3", and "25:00" fails in
    ''' the parse.
    ''' </summary>
    Public Function fnc_Is_Time(ByVal prm_txt As String) As Boolean

        Dim check_time As DateTime

        If prm_txt = "" Then        ' 未入力の時刻はチェックしない
            Return True
        End If

        If prm_txt.Length < 5 Then      ' 　5 文字に満たない場合は、エラー
            Return False
        Else
            prm_txt = prm_txt.Substring(0, 5)       '　時刻のみとする
            '　99|:|99 形式のチェック
            If prm_txt.Substring(2, 1) <> ":" Then
                Return False
            End If
            '　時刻の値チェック
            If DateTime.TryParse(prm_txt, check_time) = False Then      '　ここで時刻の値をチェックする
                Return False
            Else
                Return True
            End If
        End If


    End Function

    '************************************************************************************
    '　関数名称　：　DB_Insert
    '　機能　　　：　データベースの TaskClock（TC_Log) テーブルに挿入
    '************************************************************************************

    Private Sub prc_DB_Insert()
        ' Inserts every row now in the mapping grid, which by this point holds only checked data
        ' rows. For each row, the parameters are loaded, the pattern is computed and the missing
        ' times are derived before the INSERT runs. Any exception shows a message and ends the
        ' whole process through Environment.Exit.
        frm_Main.prc_DB_Connect_Open()        '　Publicメソッド
        int_Insert_Cnt = 0
        '*******************************************************************
        '　　Excel からのインポートを行う TaskClock テーブルの連番をカウント
        '　 TC_Log テーブルは UserID と連番で主キーを構成する
        '*******************************************************************
        For TC_Row = 0 To dgv_TaskClock.Rows.Count - 1
            ' Order matters: prc_Parameter_Set fills the str_ fields that prc_Parameter_Compute
            ' overwrites, and prc_Patten_Compute must have set Pattern_No for this row first.
            Call prc_Parameter_Set()
            Call prc_Patten_Compute()
            Call prc_Parameter_Compute()
            Try
                '　TaskClock（TC_Log）テーブルに挿入
                str_SQL = "Insert  Into  TC_Log  Values(?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                ' A new command is built for each row, so parameters from one row never carry over
                ' to the next.
                db_Command = New OleDbCommand(str_SQL, frm_Main.db_Connect)
                db_Command.Parameters.Add("@UserID", OleDbType.WChar).Value = str_UserID
                db_Command.Parameters.Add("@Target", OleDbType.WChar).Value = str_Target
                db_Command.Parameters.Add("@TaskID", OleDbType.WChar, 6).Value = str_TaskID
                db_Command.Parameters.Add("@TaskName", OleDbType.WChar, 255).Value = str_TaskName
                db_Command.Parameters.Add("@StartDate", OleDbType.WChar, 10).Value = str_StartDate
                db_Command.Parameters.Add("@StartTime", OleDbType.WChar, 5).Value = str_StartTime
                db_Command.Parameters.Add("@StopDate", OleDbType.WChar, 10).Value = str_StopDate
                db_Command.Parameters.Add("@StopTime", OleDbType.WChar, 5).Value = str_StopTime
                db_Command.Parameters.Add("@Elapse", OleDbType.WChar, 5).Value = str_Elapse
                db_Command.Parameters.Add("@Comment", OleDbType.WChar, 255).Value = str_Comment

                db_Command.ExecuteNonQuery()
                ' Counted only after ExecuteNonQuery returns, so the count matches rows actually
                ' sent without error.
                int_Insert_Cnt = int_Insert_Cnt + 1

            Catch ex As Exception
                MessageBox.Show("例外発生：frm_Excel_Import（prc_DB_Insert）" & vbCr & ex.Message)
                Environment.Exit(0)
            End Try
        Next TC_Row
    End Sub

    ''' <summary>
    ''' Copies row TC_Row of the grid into the str_ fields that become the INSERT parameters. The
    ''' user ID comes from frm_Main, and Target is always "".
    ''' </summary>
    Private Sub prc_Parameter_Set()


        str_UserID = frm_Main.str_UserID        '　 frm_Main のプロパティから取得
        str_Target = ""     '　インポートは「個人」データ

        str_TaskID = dgv_TaskClock("TaskID", TC_Row).Value.ToString
        str_TaskName = dgv_TaskClock("TaskName", TC_Row).Value.ToString
        '　入力体を変換して格納する（単に文字列を格納すると桁数によりエラーになる）
        '　変数を介することによりエラーにならない
        str_StartDate = dgv_TaskClock("StartDate", TC_Row).Value.ToString
        str_StartTime = dgv_TaskClock("StartTime", TC_Row).Value.ToString
        str_StopDate = dgv_TaskClock("StopDate", TC_Row).Value.ToString
        str_StopTime = dgv_TaskClock("StopTime", TC_Row).Value.ToString
        str_Elapse = dgv_TaskClock("Elapse", TC_Row).Value.ToString
        str_Comment = dgv_TaskClock("Comment", TC_Row).Value.ToString

    End Sub

    ''' <summary>
    ''' Derives the absent time values from those present, chosen by Pattern_No. Only patterns 5 and
    ''' 7 to 15 reach here, because the check step rejects the others. Each case writes back into
    ''' the str_ fields that prc_DB_Insert then binds.
    ''' </summary>
    Private Sub prc_Parameter_Compute()

        Select Case Pattern_No

            Case 5
                '******************************************************************
                '　パラメーターの計算　pattern 5
                '　開始時刻と終了時刻が入力済の場合　→　終了日、経過時間を計算
                '******************************************************************
                If str_StartTime < str_StopTime Then
                    '*************************************
                    '　終了時刻が同じ日の場合（終了時刻 > 開始時刻 の場合）
                    '*************************************
                    timespan_Start = TimeSpan.Parse(str_StartTime)
                    datetime_Stop = DateTime.Parse(str_StopTime)
                    ' Parsing a bare time gives a DateTime on the current day. Subtracting the
                    ' start time of day leaves a DateTime whose clock part is the elapsed time,
                    ' which fnc_Time_Substring then cuts out.
                    str_Elapse = datetime_Stop.Subtract(timespan_Start)
                    str_StopDate = str_StartDate        '　　同じ日付としておく			
                Else
                    '*************************************
                    '　終了時刻が翌日の場合（終了時刻 < 開始時刻 の場合）
                    '*************************************
                    datetime_Start = DateTime.Parse(str_StartDate)
                    ' The first ten characters of the next day's date text become the stop date.
                    ' This relies on a culture whose date text starts with a ten-character
                    ' yyyy/MM/dd form.
                    str_StopDate = datetime_Start.AddDays(1).ToString.Substring(0, 10)     ' 　開始日付の１日後
                    datetime_Stop = DateTime.Parse(str_StopDate & " " & str_StopTime)
                    timespan_Start = TimeSpan.Parse(str_StartTime)
                    str_Elapse = datetime_Stop.Subtract(timespan_Start)
                End If
                str_Elapse = fnc_Time_Substring(str_Elapse)
            Case 7
                '******************************************************************
                '　パラメーターの計算　pattern 7
                '　開始時刻、終了日、終了時刻が入力済の場合　→　経過時間を計算
                '******************************************************************
                datetime_Start = DateTime.Parse(str_StartDate & " " & str_StartTime)
                datetime_Stop = DateTime.Parse(str_StopDate & " " & str_StopTime)
                ' A TimeSpan under a day prints as hh:mm:ss, so the first five characters are
                ' HH:mm. For example, 8 hours 30 minutes gives "08:30".
                str_Elapse = datetime_Stop.Subtract(datetime_Start).ToString.Substring(0, 5)
            Case 8
                '******************************************************************
                '　パラメーターの計算　pattern 8
                '　経過時間のみが入力済の場合　→　開始時刻、終了日、終了時刻を計算
                '******************************************************************
                timespan_Start = TimeSpan.Parse("23:59")
                timespan_Elapse = TimeSpan.Parse(str_Elapse)
                str_StartTime = timespan_Start.Subtract(timespan_Elapse).ToString.Substring(0, 5)

                str_StopDate = str_StartDate
                str_StopTime = "23:59"

            Case 9
                '******************************************************************
                '　パラメーターの計算　pattern 9
                '　開始時刻と経過時間が入力済の場合　→　終了日、終了時刻を計算
                '******************************************************************
                datetime_Start = DateTime.Parse(str_StartDate & " " & str_StartTime)
                timespan_Elapse = TimeSpan.Parse(str_Elapse)
                ' The stop date is the date part of start plus elapsed time. For example, a start
                ' at 22:00 with "03:00" elapsed rolls into the next day at 01:00.
                str_StopDate = DateTime.Parse(datetime_Start.Add(timespan_Elapse)).ToString.Substring(0, 10)
                str_StopTime = datetime_Start.Add(timespan_Elapse)
                str_StopTime = fnc_Time_Substring(str_StopTime)
            Case 10
                '*************************************
                '	終了日と経過時間が入力済の場合　→　開始時刻、終了時刻を計算
                '*************************************
                timespan_Stop = TimeSpan.Parse("23:59")
                timespan_Elapse = TimeSpan.Parse(str_Elapse)
                str_StartTime = timespan_Stop.Subtract(timespan_Elapse).ToString.Substring(0, 5)
                str_StopTime = "23:59"

            Case 11
                '******************************************************************
                '　パラメーターの計算　pattern 11
                '　開始時刻、終了日、経過時間が入力済の場合　→　終了時刻を計算
                '******************************************************************
                datetime_Start = DateTime.Parse(str_StartDate & " " & str_StartTime)
                timespan_Elapse = TimeSpan.Parse(str_Elapse)
                ' Start plus elapsed gives the stop time. If that time reads earlier than the
                ' start time, the stop must be on the next day, so the stop date is set to the day
                ' after the start date. Otherwise the entered stop date stays.
                str_StopTime = datetime_Start.Add(timespan_Elapse).ToString
                str_StopTime = fnc_Time_Substring(str_StopTime)
                '*************************************
                '　終了時刻が翌日の場合（終了時刻 < 開始時刻 の場合）
                '*************************************
                If str_StartTime > str_StopTime Then
                    str_StopDate = datetime_Start.AddDays(1).ToString.Substring(0, 10)     ' 　開始日付の１日後			
                End If
            Case 12
                '******************************************************************
                '　パラメーターの計算　pattern 12
                '　終了時刻と経過時間が入力済の場合　→　開始時刻、終了日を計算
                '******************************************************************
                datetime_Stop = DateTime.Parse(str_StartDate & " " & str_StopTime)
                timespan_Elapse = TimeSpan.Parse(str_Elapse)
                str_StartTime = datetime_Stop.Subtract(timespan_Elapse).ToString
                str_StartTime = fnc_Time_Substring(str_StartTime)
                datetime_Start = DateTime.Parse(str_StartDate & " " & str_StartTime)
                str_StopDate = datetime_Start.Add(timespan_Elapse).ToString.Substring(0, 10)
            Case 13
                '******************************************************************
                '　パラメーターの計算　pattern 13
                '　開始時刻、終了時刻、経過時間が入力済の場合　→　終了日を計算
                '******************************************************************
                datetime_Start = DateTime.Parse(str_StartDate & " " & str_StartTime)
                timespan_Elapse = TimeSpan.Parse(str_Elapse)
                str_StopDate = datetime_Start.Add(timespan_Elapse).ToString.Substring(0, 10)
            Case 14
                '******************************************************************
                '　パラメーターの計算　pattern 14
                '　終了日、終了時刻、経過時間が入力済の場合　→　開始時刻、終了日を計算
                '******************************************************************
                datetime_Stop = DateTime.Parse(str_StopDate & " " & str_StopTime)
                timespan_Elapse = TimeSpan.Parse(str_Elapse)
                str_StartTime = datetime_Stop.Subtract(timespan_Elapse).ToString
                str_StartTime = fnc_Time_Substring(str_StartTime)
                datetime_Start = DateTime.Parse(str_StartDate & " " & str_StartTime)
                timespan_Elapse = TimeSpan.Parse(str_Elapse)
                str_StopDate = datetime_Start.Add(timespan_Elapse).ToString.Substring(0, 10)
            ' All fields are present, so nothing is derived.
            Case 15
        End Select
    End Sub

    ''' <summary>
    ''' Extracts HH:mm from a date-time string by its length: 19 characters take positions 11 to 15,
    ''' 18 characters mean a one-digit hour padded with "0", and 10 characters (date only) mean
    ''' midnight. For example, "yyyy/MM/dd 8:30:00" is 18 characters and gives "08:30". Any other
    ''' length shows a message and returns the default "".
    ''' </summary>
    Private Function fnc_Time_Substring(ByVal prm_Input As String, Optional ByVal prm_Output As String = "")
        Select Case prm_Input.Length
            Case 19             ' 　［yyyy/mm/dd HH:mm:ss］形式の場合

                prm_Output = prm_Input.Substring(11, 5)
            Case 18             ' 　［yyyy/mm/dd H:mm:ss］形式の場合
                prm_Output = "0" & prm_Input.Substring(11, 4)

            Case 10             '　［yyyy/mm/dd］形式
                prm_Output = "00:00"
            Case Else
                MessageBox.Show("「fnc_Time_Substring」で処理不可能" & vbCr &
                "文字列=" & prm_Input)

        End Select
        fnc_Time_Substring = prm_Output
    End Function

    Private Sub debug_message()
        MessageBox.Show(str_TaskID & vbCr &
                        "str_StartDate=" + str_StartDate + "   str_StartTime=" + str_StartTime + vbCr +
                        "str_StopDate= " + str_StopDate + "   str_StopTime=" + str_StopTime + vbCr +
                        "str_Elapse=" + str_Elapse)
    End Sub

    '************************************************************************************
    '　プロシージャ名称　：　BackgroundWorker1_DoWork
    '　機能　　　：　インポート完了表示の点滅（ For index = 1 To 5 ）
    '　マルチスレッド（ thread ）処理を行う。
    '　キャンセル処理を行うか、判定する。（キャンセル処理は、フォームを閉じる等で行うことが多い）
    '　BackgroundWorker1：データインポート用
    '************************************************************************************
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Blinks the completion message five times, 200 ms on and 200 ms off, about two seconds in
        ' all, and leaves it shown at the end. Labels are touched only through Invoke, because
        ' DoWork runs on a worker thread and controls must be updated on the thread that created
        ' them. A pending cancellation is checked after every sleep.
        Dim interval As Integer
        interval = 200
        For index = 1 To 5
            '　引数に文字列を設定する場合に使用するメソッド
            lbl_Msg.Invoke(New Delegate_Import_Complete(AddressOf Disp_Complete_Msg), "")
            System.Threading.Thread.Sleep(interval)        '　指定時間経過待ち（この場でスリープ）
            ' スレッドが動作継続か停止か？

            If BackgroundWorker1.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '　引数に文字列を設定する場合に使用するメソッド
            lbl_Msg.Invoke(New Delegate_Import_Complete(AddressOf Hidden_Complete_Msg), "")
            System.Threading.Thread.Sleep(interval)        '　指定時間経過待ち（この場でスリープ）
            ' スレッドが動作継続か停止か？
            If BackgroundWorker1.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
        Next index
        '　引数に文字列を設定する場合に使用するメソッド
        lbl_Msg.Invoke(New Delegate_Import_Complete(AddressOf Disp_Complete_Msg), "")

    End Sub
    '************************************************************************************
    '　プロシージャ名称　：　Disp_Complete_Msg
    '　機能　　　：　インポート完了表示
    '************************************************************************************

    Private Sub Disp_Complete_Msg(ByVal txt As String)
        With lbl_Msg
            ' prc_DB_Insert has finished before this worker starts, so the count is final when it
            ' is shown.
            .Text = int_Insert_Cnt.ToString & " 行、インポートしました"
            .BackColor = Color.Yellow
        End With
    End Sub

    '************************************************************************************
    '　プロシージャ名称　：　Hidden_Complete_Msg
    '　機能　　　：　インポート完了表示を隠す
    '************************************************************************************

    Private Sub Hidden_Complete_Msg(ByVal txt As String)
        lbl_Msg.Text = " "        '　 1 行スペースとすることで、バックカラーが表示され読込中であることの余韻を残す
    End Sub

    '************************************************************************************
    '　プロシージャ名称　：　BackgroundWorker2_DoWork
    '　機能　　　：　Excel 読込中表示の点滅（ Is_Excel_Reading の間、繰り返す）
    '　マルチスレッド（ thread ）処理を行う。
    '　キャンセル処理を行うか、判定する。（キャンセル処理は、フォームを閉じる等で行うことが多い）
    '　Backgroundworker 2：Excel 読込用
    '************************************************************************************
    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' Blinks the row-count label at 300 ms steps for as long as Is_Excel_Reading stays True,
        ' checking for cancellation after each sleep. The label updates again go through Invoke.
        Dim interval As Integer
        interval = 300        '   0.3 秒間隔


        While Is_Excel_Reading
            '　引数に文字列を設定する場合に使用するメソッド
            lbl_Excel_Cnt.Invoke(New Delegate_Excel_Reading(AddressOf Disp_Excel_Reading_Msg), "")
            System.Threading.Thread.Sleep(interval)        '　指定時間経過待ち（この場でスリープ）
            ' スレッドが動作継続か停止か？

            If BackgroundWorker2.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

            '　引数に文字列を設定する場合に使用するメソッド
            lbl_Excel_Cnt.Invoke(New Delegate_Excel_Reading(AddressOf Hidden_Excel_Reading_Msg), "")
            System.Threading.Thread.Sleep(interval)        '　指定時間経過待ち（この場でスリープ）
            ' スレッドが動作継続か停止か？
            If BackgroundWorker2.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
        End While

    End Sub

    '************************************************************************************
    '　プロシージャ名称　：　BackgroundWorker2_RunWorkerCompleted
    '　機能　　　：　 Excel 読込完了表示
    '************************************************************************************

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        ' Runs on the UI thread when worker 2 ends, so the label can be set directly.
        With lbl_Excel_Cnt
            .Text = "Excel 行数 = " & dgv_Excel.Rows.Count.ToString
            .BackColor = Color.GreenYellow
        End With
    End Sub

    '************************************************************************************
    '　プロシージャ名称　：　Disp_Excel_Reading_Msg
    '　機能　　　：　Excel 読込中である旨を表示
    '************************************************************************************

    Private Sub Disp_Excel_Reading_Msg(ByVal txt As String)
        lbl_Excel_Cnt.Text = "Excel 読み込み中・・・"
        lbl_Excel_Cnt.BackColor = Color.Yellow
    End Sub

    '************************************************************************************
    '　プロシージャ名称　：　Hidden_Excel_Reading_Msg
    '　機能　　　：　Excel 読込中表示を隠す
    '************************************************************************************

    Private Sub Hidden_Excel_Reading_Msg(ByVal txt As String)
        lbl_Excel_Cnt.Text = ""
    End Sub

    '************************************************************************************
    '　プロシージャ名称　：　Button1_Click
    '　機能　　　：　操作説明表示ボタン（メモ帳テキスト表示）
    '************************************************************************************
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Process.Start with a bare file name opens it with its associated program, resolved
        ' against the current working directory.
        Process.Start("Excel_Import_Explanation.txt")        '　 txt ファイルなのでメモ帳から（ word なら word から）
    End Sub

    '************************************************************************************
    '　プロシージャ名称　：　chk_Is_Header_CheckedChanged
    '　機能　　　：　Excel 第１行目の見出しチェックの処理（実行処理）
    '************************************************************************************

    Private Sub chk_Is_Header_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Is_Header.CheckedChanged
        ' Only restyles row 0. Whether row 0 is skipped is decided later by prc_dgv_TaskClock_Fill
        ' reading the same check box.
        prc_Header_Check()
    End Sub

    ''' <summary>
    ''' Marks Excel row 0 as a header by greying it and freezing it so it stays visible while
    ''' scrolling, or reverses both. It needs at least one grid row.
    ''' </summary>
    Private Sub prc_Header_Check()
        If chk_Is_Header.Checked Then
            chk_Is_Header.ForeColor = Color.Red
            dgv_Excel.Rows.Item(0).DefaultCellStyle.BackColor = Color.Gainsboro
            dgv_Excel.Rows.Item(0).Frozen = True
        Else
            chk_Is_Header.ForeColor = Color.Blue
            dgv_Excel.Rows.Item(0).DefaultCellStyle.BackColor = Color.White
            dgv_Excel.Rows.Item(0).Frozen = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the form open while BackgroundWorker1 has a cancellation pending, and otherwise lets
    ''' it close.
    ''' </summary>
    Private Sub frm_Excel_Import_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If BackgroundWorker1.CancellationPending Then
            e.Cancel = True
            Exit Sub
        Else
            e.Cancel = False
        End If

    End Sub


End Class
