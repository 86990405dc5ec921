' Backs up and restores the database file TC_DB.accdb by copying it between the current directory
' and a folder chosen in the main form's FolderBrowserDialog1. A backup records the chosen folder
' as the Backup_Path registry value. A restore reads that value back to preselect the folder, and
' reports that no backup exists when the value is absent. Both methods pass the registry key and
' the path through fields of cls_Registry, whose key prc_Set_Registry creates. After a restore the
' task grid is emptied and refilled from the restored file.
Option Explicit On
Option Strict On
Imports System.Data
Imports System.Data.OleDb

Public Class cls_DB_BackupRestore
    Inherits frm_Main
    Sub prc_DB_Backup()
        Try
            Dim file1 As String
            Dim file2 As String
            With My.Forms.frm_Main
                .FolderBrowserDialog1.Description = "DB のバックアップ（保存）先フォルダーを指定してください。"
                '新しいフォルダーを作成するボタンを表示する
                .FolderBrowserDialog1.ShowNewFolderButton = True
                'ダイアログを表示する
                If .FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                    ' With the folder D:\Backup chosen, file1 becomes D:\Backup\TC_DB.accdb. The
                    ' source file2 comes from CurDir(), the process's current directory, which
                    ' need not be the executable's folder.
                    file1 = .FolderBrowserDialog1.SelectedPath & "\TC_DB.accdb"
                    file2 = CurDir() & "\" & "TC_DB.accdb"
                    cls_Registry.str_BackupPath = .FolderBrowserDialog1.SelectedPath
                    ' An earlier backup in the same folder is overwritten only by a copy that
                    ' succeeds; a failed copy leaves it in place.
                    '　ファイルをコピー
                    System.IO.File.Copy(file2, file1, True)
                    MessageBox.Show("ＤＢをバックアップしました。", "TaskClock")

                    '　Regipstry に記録
                    With cls_Registry
                        ' The key is reopened for writing only after the copy has returned. A
                        ' failed copy therefore jumps to Catch and leaves Backup_Path unchanged in
                        ' the registry, even though str_BackupPath already holds the new folder.
                        .regkey = Microsoft.Win32.Registry.CurrentUser.
                                OpenSubKey(.regOpenSubKey, True)
                        .regkey.SetValue("Backup_Path", .str_BackupPath)
                    End With
                    'レジストリを閉じる
                    cls_Registry.regkey.Close()
                End If
            End With

        Catch ex As Exception
            Debug.WriteLine("▼ 例外発生 ▼ cls_DB_BackupRestore：prc_db_Backup" & Chr(13) & ex.Message)
            MessageBox.Show("ＤＢのバックアップに失敗しました。" & vbCr & ex.Message, "TaskClock")
        End Try
    End Sub
    Sub prc_DB_Restore()
        Try
            Dim file1 As String
            Dim file2 As String

            '　Registry から保存先の確認
            With cls_Registry
                .regkey = Microsoft.Win32.Registry.CurrentUser.
                        OpenSubKey(.regOpenSubKey, False)

                ' A missing Backup_Path value means no backup has been recorded. The key is closed
                ' before the early exit because Exit Sub skips the Close further down.
                If .regkey.GetValue("Backup_Path") Is Nothing Then
                    cls_Registry.regkey.Close()
                    MessageBox.Show("ＤＢバックアップは実施されていません。", "TaskClock")
                    Exit Sub
                End If

                .str_BackupPath = CStr(.regkey.GetValue("Backup_Path"))
                'レジストリを閉じる
                cls_Registry.regkey.Close()
            End With
            With My.Forms.frm_Main
                .FolderBrowserDialog1.SelectedPath = cls_Registry.str_BackupPath
                .FolderBrowserDialog1.Description = "DB をバックアップ（保存）したフォルダーを指定してください。"
                If .FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                    file1 = .FolderBrowserDialog1.SelectedPath & "\TC_DB.accdb"
                    file2 = CurDir() & "\" & "TC_DB.accdb"
                    ' Nothing is copied unless the chosen folder holds TC_DB.accdb. When it does,
                    ' the live file is first saved as TC_DB_old.accdb in the current directory, so
                    ' the database being replaced survives the overwrite that follows.
                    If System.IO.File.Exists(file1) = True Then
                        ' コピーするファイル名とコピー先の関係を記述する（上書き）
                        System.IO.File.Copy(CurDir() & "\TC_DB.accdb", CurDir() & "\TC_DB_old.accdb", True)
                        System.IO.File.Copy(file1, file2, True)
                        '　一覧 Clear
                        With My.Forms.frm_Main
                            ' The loop bound is evaluated once, so removing row 0 that many times
                            ' empties the grid. With three rows, RemoveAt(0) runs three times.
                            For fmi_idx As Integer = 0 To .dgv_Task.RowCount - 1
                                .dgv_Task.Rows.RemoveAt(0)
                            Next fmi_idx
                        End With
                        ' ＤＢ読み込み （Windows Load 時は起動しない対応）
                        My.Forms.frm_Main.prc_TC_Task_Select()
                        ' 一覧を表示
                        My.Forms.frm_Main.prc_dgv_Task_Fill()
                        MessageBox.Show("ＤＢをリストアしました。", "TaskClock")
                        Debug.WriteLine("sourceFileName=" & file1)
                    Else
                        MessageBox.Show("指定されたフォルダーにはＤＢが存在しません。", "TaskClock")
                    End If
                End If
            End With
        Catch ex As Exception
            Debug.WriteLine("▼ 例外発生 ▼ cls_DB_BackupRestore：prc_db_Restore" & Chr(13) & ex.Message)
            MessageBox.Show("ＤＢのリストアに失敗しました。" & vbCr & ex.Message, "TaskClock")
        End Try
    End Sub

End Class
