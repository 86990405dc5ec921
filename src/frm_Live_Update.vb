Option Compare Text
Imports System
Imports System.Diagnostics
Imports System.IO
Imports System.Text
Imports Microsoft.Win32
Imports System.Reflection
Imports System.Management

Public Class frm_Live_Update
    ''' <summary>
    ''' Set only by the retry loop in prc_Check_Connection, and it stays True for the life of the
    ''' form once a retry succeeds.
    ''' </summary>
    Dim Conneted_Yes As Boolean = False
    ''' <summary>
    ''' The same WebClient instance downloads both the version file and the update program.
    ''' </summary>
    Dim client As New System.Net.WebClient()
    Public File_Name As String
    Public str_Server_Version As String
    Public str_Local_Version As String

    ''' <summary>
    ''' The order matters: the connection check can end the process before any download, the local
    ''' version must be read before the comparison, and str_Server_Version stays Nothing if either
    ''' step in prc_Get_Server_Version fails.
    ''' </summary>
    Private Sub frm_Update_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call prc_Check_Connection()
        Call prc_Get_Local_Version()
        Call prc_Get_Server_Version()
        If str_Server_Version Is Nothing Then       ' 取得できなかった時は ERR_11／ERR_12 のメッセージを残す
            btn_Execute.Enabled = False
        ElseIf New Version(str_Server_Version) > New Version(str_Local_Version) Then      ' 1.10 は 1.9 より新しい
            lbl_msg.Text = "最新版の Task Clock が見つかりました。" & vbCr & "アップデートできます。" & vbCr & vbCr & "現在 ver. " &
                              str_Local_Version & vbCr & "最新 ver. " & str_Server_Version
            btn_Execute.Enabled = True
            btn_Execute.Focus()
        Else
            lbl_msg.Text = "最新版（Ver. " & str_Local_Version & "）をお使いです。" & vbCr & vbCr & "アップデートする必要はありません。"
            btn_Execute.Enabled = False
        End If
    End Sub

    Private Sub btn_Quit_Click(sender As Object, e As EventArgs) Handles btn_Quit.Click
        Close()
    End Sub

    Public Sub prc_Get_Local_Version()
        Dim Ver_Inf As FileVersionInfo
        ' Reads the product version of the running assembly's file; the server text is compared
        ' with this string, so both must parse as Version values such as 1.2.3.
        Ver_Inf = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        str_Local_Version = Ver_Inf.ProductVersion
    End Sub

    Public Sub prc_Get_Server_Version()
        Try
            ' Every file path in this form is built from the process's current directory, so
            ' TaskClock.exe and the downloaded files are expected to be there.
            File_Name = CurDir() & "\Version_TaskClock.txt"
            client.DownloadFile("http://vendor.example/software/download/TaskClock/Version_TaskClock.txt", File_Name)
            btn_Execute.Enabled = True
        Catch ex As Exception
            lbl_msg.ForeColor = Color.Red
            lbl_msg.Text = "［ERR_11］" & vbCr & "Version_TaskClock.txt　が、サーバー上に見つかりません。" & vbCr &
                             "サンプル開発社にご連絡ください。"
            Exit Sub
        End Try
        Try
            Dim sr As New StreamReader(File_Name, Encoding.Default)
            str_Server_Version = sr.ReadToEnd().Trim()     ' 末尾の改行を除く
            sr.Close()
            ' The local copy of the version file is deleted once it has been read. If the read
            ' throws, str_Server_Version keeps its previous value, which is Nothing on first load,
            ' so Load disables the execute button.
            System.IO.File.Delete(File_Name)
        Catch ex As Exception
            lbl_msg.Text = "ERR_12" & vbCr & "サーバーのバージョン情報を取得できませんでした。" & vbCr & "サンプル開発社にご連絡ください。"
        End Try
    End Sub

    Private Sub btn_Execute_Click(sender As Object, e As EventArgs) Handles btn_Execute.Click
        Call prc_Download_Unzip()
    End Sub

    Public Sub prc_Download_Unzip()
        Try
            ' Any leftover copy of the update program is removed so the download writes a fresh
            ' file.
            If System.IO.File.Exists(CurDir() & "\TaskClock_Prog_Only.exe") = True Then System.IO.File.Delete(CurDir() & "\TaskClock_Prog_Only.exe")
            lbl_msg.Text = "ダウンロード中・・・・・"
            ' Forces the label to repaint before DownloadFile blocks the UI thread.
            Refresh()
            File_Name = CurDir() & "\TaskClock_Prog_Only.exe"
            client.DownloadFile("http://vendor.example/software/download/TaskClock/TaskClock_Prog_Only.exe", File_Name)
        Catch ex As Exception
            lbl_msg.Text = "［ERR_21］" & vbCr & "TaskClock_Prog_Only.exe が、サーバー上に見つかりません。" & vbCr & "サンプル開発社にご連絡ください。"
            Exit Sub
        End Try
        Try
            ' A stale TaskClock_Old.exe would make the next rename fail, so it is removed first.
            If System.IO.File.Exists(CurDir() & "\TaskClock_Old.exe") = True Then System.IO.File.Delete(CurDir() & "\TaskClock_Old.exe")
            My.Computer.FileSystem.RenameFile(CurDir() & "\TaskClock.exe", "TaskClock_Old.exe")
            Process1.StartInfo.FileName = File_Name
            Process1.Start()
            ' Waiting for the downloaded program to exit lets it create TaskClock_New.exe before
            ' the rename below. If that file is missing, RenameFile throws and the catch puts the
            ' old executable back.
            Process1.WaitForExit()
            My.Computer.FileSystem.RenameFile(CurDir() & "\TaskClock_New.exe", "TaskClock.exe")
            System.IO.File.Delete(File_Name)
            ' The registry Version value is updated only after the new executable is in place, so
            ' a failed swap leaves the stored version unchanged.
            cls_Registry.regkey = Registry.CurrentUser.OpenSubKey(cls_Registry.regOpenSubKey, True)    ' 書込み可属性でオープンする
            cls_Registry.regkey.SetValue("Version", str_Server_Version)
            cls_Registry.regkey.Close()

        Catch ex As Exception
            ' 入れ替えられなかった時は、元のプログラムを元の名前に戻す
            If Not System.IO.File.Exists(CurDir() & "\TaskClock.exe") AndAlso System.IO.File.Exists(CurDir() & "\TaskClock_Old.exe") Then My.Computer.FileSystem.RenameFile(CurDir() & "\TaskClock_Old.exe", "TaskClock.exe")
            lbl_msg.Text = "［ERR_22］" & vbCr & "プログラム入れ替えに失敗しました。" & vbCr & "サンプル開発社にご連絡ください。" & vbCr & "Msg=" & ex.Message
            Exit Sub
        End Try
        MessageBox.Show("ライブアップデートが完了しました。" & vbCr & "Task Clock は自動的に再起動します。", "Task Clock", MessageBoxButtons.OK,
                        MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
        ' The exit is followed by a restart so that the renamed TaskClock.exe is launched.
        Application.Exit()
        Application.Restart()
    End Sub

    ''' <summary>
    ''' When no connection is found, this loops until a retry succeeds or the user answers No.
    ''' Answering No ends the whole process with exit code 0.
    ''' </summary>
    Private Sub prc_Check_Connection()
        If IsInternetConnected() = False Then
            Dim ret As Boolean
            Do While Conneted_Yes = False
                ret = MessageBox.Show("インターネットに接続されていないか、あるいは" & vbCr & "サーバーとの接続に時間がかかっている可能性があります。" & vbCr & "再試行しますか？",
                                      "Task Clock", MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
                    DialogResult.Yes
                If ret = True Then
                    ' Waits two seconds on the UI thread before probing again.
                    System.Threading.Thread.Sleep(2000)
                    If IsInternetConnected() = True Then
                        Conneted_Yes = True
                    End If
                Else
                    Environment.Exit(0)
                End If
            Loop
        End If
    End Sub
    ' シンプルに実装するケース
    Public Shared Function IsInternetConnected() As Boolean
        ' A HEAD request to the site root counts as connected on any successful response.
        ' GetResponse throws for error status codes, timeouts and DNS failures, and all of these
        ' return False.
        Dim url As Object = "http://vendor.example"
        Dim request As System.Net.HttpWebRequest = Nothing
        Dim response As System.Net.HttpWebResponse = Nothing
        Try
            ' ネットワークに接続されていない場合は、失敗するように
            request = DirectCast(System.Net.WebRequest.Create(url), System.Net.HttpWebRequest)
            ' 結果は受け取らず、ヘッダだけ取得して軽くする
            request.Method = "HEAD"
            ' レスポンスを受け取る
            response = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
            Return True
        Catch
            ' エラーの場合は、つながらない
            Return False
        Finally
            ' リソースを開放する
            If response IsNot Nothing Then
                ' Closing the response frees the underlying connection. The request itself holds
                ' nothing to release.
                response.Close()
            End If
        End Try
    End Function
End Class
