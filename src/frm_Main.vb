Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing the components throws, so the
        ' form's own handle is still released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' may already be finalized, so components is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ContextMenu_Watch_Pause As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Watch_Resume As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_DB_Restore As System.Windows.Forms.ToolStripMenuItem

    Public db_Connect As OleDbConnection      ' DBﾌﾟﾛﾊﾞｲﾀﾞ（パラメータには接続先を設定：DBのパス）

    Dim db_Com As OleDbCommand                ' SQL文にDBの接続先情報を元に実行指示を送る
    Dim db_Read As OleDbDataReader            ' SQL文実行後の取得データを格納
    Dim str_SQL As String                     ' Select文（データ読み込み条件）
    Public str_UserID As String
    Public str_UserName As String
    Dim dAdp As OleDbDataAdapter              ' SQLの結果をoDS.Tablesに格納する
    Dim int_Log_件数 As Integer
    Public dSet As DataSet
    Public dTable As DataTable
    Public dRow As DataRow                     ' タスク一覧レコード

    Dim str_TaskID As String
    Dim str_TaskName As String
    Dim str_Alarm As String
    Dim str_AlarmTime_HH As String
    Dim str_AlarmTime_mm As String
    Dim str_Comment As String
    Dim int_Max_ID As Integer

    Dim str_Enter As String
    Dim str_Leave As String

    Dim dgv_myRow As Integer
    Dim dgv_myCol As Integer
    Dim dgv_MyWatch_Clicked_Row As Integer
    Dim is_RowStateChanged_Ignore As Boolean
    Dim int_Prior_Row As Integer
    Public is_Running As Boolean
    Dim is_ContextMenu_Task_Show As Boolean
    Dim cmb_Time_Index As Integer
    Dim is_ComboBox_Visible As Boolean
    Dim is_Key_UpDown As Boolean

    Dim clickPoint As Point                   ' 右クリック時のマウス座標を与える
    ''' <summary>
    ''' Declaring the field creates no instance; it stays Nothing until a hit test result is
    ''' assigned to it.
    ''' </summary>
    Dim HTI As DataGridView.HitTestInfo       ' DataGridView.HitTestInfoをインスタンス化

    Dim dt_Start_DateTime As DateTime         ' スタート時刻（年月日を含む）
    Dim dt_Stop_DateTime As DateTime          ' ストップ時刻（年月日を含む）
    Dim str_Elapse As String                  ' 経過時間（例：00:00:28）
    Dim dt_Pause_DateTime As DateTime         ' 一時停止開始時刻
    Dim dt_Resume_DateTime As DateTime        ' 一時停止終了時刻
    ''' <summary>
    ''' An Integer holds up to 2,147,483,647 seconds, about 68 years, so any single elapsed span
    ''' fits.
    ''' </summary>
    Dim int_Elapse_Seconds As Integer         ' カレンダー間秒数（経過時間）秒
    Dim lng_Seconds As Long

    ''' <summary>
    ''' These hold the hours, minutes and seconds split from a second count, for example 3725
    ''' seconds gives 1, 2 and 5, shown as 01:02:05.
    ''' </summary>
    Dim int_hh As Integer
    Dim int_mm As Integer
    Dim int_ss As Integer
    Dim str_hh As String
    Dim str_mm As String
    Dim str_ss As String                      ' 経過時間の秒部分

    Dim dt_AlarmTime As DateTime              ' タスクのアラーム開始時刻

    Friend WithEvents myProcess As Process

    Public Log_Location_X As Integer
    Public Log_Location_Y As Integer
    Public Log_Size_W As Integer
    Public Log_Size_H As Integer
    Public Main_Location As Integer
    Public Main_Location_Y As Integer
    Public Main_Size_W As Integer
    Public Main_Size_H As Integer
    Public Schedule_Location_X As Integer
    Public Schedule_Location_Y As Integer
    Public Schedule_Size_W As Integer
    Public Schedule_Size_H As Integer
    Public Setting_Location_X As Integer
    Public Setting_Location_Y As Integer

    Public is_Continue_Alarm As Boolean       ' アラームが鳴り続ける状態の真・偽
    ''' <summary>
    ''' This player has no window of its own, unlike AxWindowsMediaPlayer1, which sits on the form.
    ''' </summary>
    Public mediaPlayer As WMPLib.WindowsMediaPlayer

    ''' <summary>
    ''' An interval of 15 minutes is a span of 900 seconds, so adding it to a DateTime moves it 15
    ''' minutes ahead.
    ''' </summary>
    Dim ts_Interval_mm As TimeSpan            ' 間隔（単位：分）

    Dim int_Alarm As Integer                  ' アラーム設定中の変数
    Dim int_AlarmTime_HH As Integer           ' アラーム開始時刻時間帯(0 - 23)
    Dim int_AlarmTime_mm As Integer           ' アラーム開始時刻分帯(0 - 59)
    Dim str_Temp As String
    Public is_Error_Exist As Boolean          ' DBエラーが発生して処理を抜けた時Trueに設定 

    Dim str_Delete_Date As String             ' タスクを削除する最も古い日付
    Dim int_Delete_Cnt As Integer             ' バックアップ後タスクログを削除する処理の件数

    Dim Log_Elapsed_Days As Integer

End Class
