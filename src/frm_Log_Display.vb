Imports System.Data.OleDb

' ログ一覧：ユーザーの TC_Log を表示する
Public Class frm_Log_Display
    Private dAdp As OleDbDataAdapter
    Public dSet_Log As DataSet

    Private Sub frm_Log_Display_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = frm_Main.str_UserName & "さんのログ"
        prc_TC_Log_Select()
    End Sub

    Public Sub prc_TC_Log_Select()
        frm_Main.prc_DB_Connect_Open()
        dAdp = New OleDbDataAdapter("SELECT * FROM TC_Log WHERE UserID = ? ORDER BY StartDate, StartTime", frm_Main.db_Connect)
        dAdp.SelectCommand.Parameters.Add("@UserID", OleDbType.WChar, 10).Value = frm_Main.str_UserID
        dSet_Log = New DataSet
        dAdp.Fill(dSet_Log, "TC_Log")
        dgv_Log.DataSource = dSet_Log.Tables("TC_Log")
        dgv_Log.Columns("UserID").Visible = False
        dgv_Log.Columns("Target").Visible = False
        lbl_header_msg.Text = "ログ件数 = " & dSet_Log.Tables("TC_Log").Rows.Count.ToString
    End Sub

    ' 位置と大きさをレジストリへ
    Private Sub frm_Log_Display_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        cls_Registry.regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cls_Registry.regOpenSubKey, True)
        cls_Registry.regkey.SetValue("Log_Location_X", Me.Location.X.ToString())
        cls_Registry.regkey.SetValue("Log_Location_Y", Me.Location.Y.ToString())
        cls_Registry.regkey.SetValue("Log_Size_W", Me.Size.Width.ToString())
        cls_Registry.regkey.SetValue("Log_Size_H", Me.Size.Height.ToString())
        cls_Registry.regkey.Close()
    End Sub
End Class
