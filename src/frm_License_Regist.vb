' Collects a four-part license key and a user name, checks the key as it is typed, and on
' registration stores it in the current user's registry and in the TC_User table. Each key box's
' TextChanged runs its own handler, which upper-cases a complete four-character part and moves
' focus on, and also the shared check hooked up in Load. That check joins the parts with dashes,
' sets the flag and enables the register button only on an exact match. Option Compare Text makes
' that string comparison ignore case. The register click relies on the flag, and cancel ends the
' program once the trial is over.
Option Compare Text

Public Class frm_License_Regist
    'データソース定義
    Private db_Connect As New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;" & _
                                        "Data Source=TC_DB.accdb")
    Private db_Com As OleDb.OleDbCommand
    '----- SQL
    Private str_SQL As String
    Private str_LicenseKey As String
    Private bln_License_OK As Boolean


    Public Sub frm_License_Regist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'テキスト変更時処理設定
        AddHandler tbx_Key_1.TextChanged, AddressOf prc_License_判定
        AddHandler tbx_Key_2.TextChanged, AddressOf prc_License_判定
        AddHandler tbx_Key_3.TextChanged, AddressOf prc_License_判定
        AddHandler tbx_Key_4.TextChanged, AddressOf prc_License_判定

        lbl_msg.Text = ""

    End Sub

    Private Sub tbx_Key_1_Enter(sender As Object, e As EventArgs) Handles tbx_Key_1.Enter
        With lbl_msg
            .Text = "4桁ずつ英数字を入力　英字は小文字でもＯＫ"
            .ForeColor = Color.DarkBlue
        End With

    End Sub

    Private Sub tbx_Key_1_TextChanged(sender As Object, e As EventArgs) Handles tbx_Key_1.TextChanged

        ' When the part has lower-case letters, rewriting Text raises TextChanged again, which
        ' re-runs the shared check with the upper-cased text.
        If Len(tbx_Key_1.Text) = 4 Then
            '４桁になったら、大文字に変換
            tbx_Key_1.Text = tbx_Key_1.Text.ToUpper

            '次のテキストボックスへ移動
            tbx_Key_2.Focus()
        End If

    End Sub
    Private Sub tbx_Key_2_TextChanged(sender As Object, e As EventArgs) Handles tbx_Key_2.TextChanged

        If Len(tbx_Key_2.Text) = 4 Then
            '４桁になったら、大文字に変換
            tbx_Key_2.Text = tbx_Key_2.Text.ToUpper
            '次のテキストボックスへ移動
            tbx_Key_3.Focus()
        End If

    End Sub
    Private Sub tbx_Key_3_TextChanged(sender As Object, e As EventArgs) Handles tbx_Key_3.TextChanged

        If Len(tbx_Key_3.Text) = 4 Then
            '４桁になったら、大文字に変換
            tbx_Key_3.Text = tbx_Key_3.Text.ToUpper
            '次のテキストボックスへ移動
            tbx_Key_4.Focus()
        End If

    End Sub
    Private Sub tbx_Key_4_TextChanged(sender As Object, e As EventArgs) Handles tbx_Key_4.TextChanged

        ' The last box has no next box, so focus stays here.
        If Len(tbx_Key_4.Text) = 4 Then
            '４桁になったら、大文字に変換
            tbx_Key_4.Text = tbx_Key_4.Text.ToUpper
        End If

    End Sub

    Private Sub prc_License_判定(sender As Object, e As EventArgs)

        ' Four parts plus three dashes give 4+4+4+4+3 = 19 characters when every box is full.
        str_LicenseKey = tbx_Key_1.Text & "-" & tbx_Key_2.Text & "-" & tbx_Key_3.Text & "-" & tbx_Key_4.Text
        ' A match sets the flag the register click checks, shows the accept image and enables the
        ' register button, then skips the error handling below.
        If str_LicenseKey = "EB5H-7EL3-Q19W-Y3H0" Then
            bln_License_OK = True

            pct_判定.BackgroundImage = My.Resources.Checked_Accept
            cmd_License_Regist.Enabled = True

            With lbl_msg
                .Text = "正しく入力されました"
                .ForeColor = Color.Blue
            End With

            Exit Sub
        End If


        cmd_License_Regist.Enabled = False
        ' A length of 19 is treated as a finished key that failed to match, so the wrong-key
        ' message is shown; shorter input just brings back the input hint.
        If Len(str_LicenseKey) = 19 Then
            With lbl_msg
                .Text = "ライセンスキーが正しくありません"
                .ForeColor = Color.Red

            End With
        Else
            With lbl_msg
                .Text = "4桁ずつ英数字を入力　英字は小文字でもＯＫ"
                .ForeColor = Color.DarkBlue
            End With
        End If


        Exit Sub

    End Sub

    Private Sub cmd_License_Regist_Click(sender As Object, e As EventArgs) Handles cmd_License_Regist.Click

        '判定結果からerrorを表示
        If Not bln_License_OK Then

            With lbl_msg
                .Text = "ライセンスキーをお確かめください"
                .ForeColor = Color.Red

            End With
            Exit Sub
        End If

        'レジストリ情報をセット

        My.Forms.cls_Registry.regkey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(My.Forms.cls_Registry.regOpenSubKey)

        My.Forms.cls_Registry.regkey.SetValue("UserName", tbx_UserName.Text)
        My.Forms.cls_Registry.regkey.SetValue("LicenseKey", str_LicenseKey)
        My.Forms.cls_Registry.regkey.SetValue("LicenseHold", "Genuine")

        'レジストリキーを閉じる
        My.Forms.cls_Registry.regkey.Close()

        MessageBox.Show("ライセンス情報が次のとおり登録されました。" & vbCr & vbCr & _
                        "ユーザー名：       " & tbx_UserName.Text & "  様" & vbCr & vbCr & _
                        "ライセンスキー： " & str_LicenseKey, "Task Clock")


        'データベースのTC_Userの当該レコード　username　を上書き
        '　ライセンス情報を閉じる
        '　画面の更新


        If db_Connect.State.ToString = "Closed" Then
            db_Connect.Open()

        End If

        ' OLE DB binds parameters to the ? markers by position, not by name, so the two Add calls
        ' must stay in this order.
        str_SQL = "Update TC_User " & _
        "Set UserName = ? " & _
        "Where UserID = ? "
        db_Com = New OleDb.OleDbCommand(str_SQL, db_Connect)
        db_Com.Parameters.Add("@UserName", OleDb.OleDbType.WChar, 255).Value = tbx_UserName.Text
        db_Com.Parameters.Add("@UserID", OleDb.OleDbType.WChar, 255).Value = "1"

        Try
            db_Com.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("TC_User 更新 exception" & vbCr & _
                            "場所：（frm_License_Regist）cmd_License_Regist" & vbCr & _
                            ex.Message & vbCr & _
                            "北窓舎にご連絡ください。")
            ' A failed update closes the connection and exits the application, though the registry
            ' values written above remain.
            db_Connect.Close()
            Application.Exit()

        End Try

        My.Forms.frm_Main.Text = tbx_UserName.Text & " さんの TaskClock"
        My.Forms.frm_Main.Refresh()

        ' Closes the license information form too if it is open, so only the main form remains.
        If My.Forms.frm_License_Info.Visible Then
            My.Forms.frm_License_Info.Close()
        End If

        Me.Close()


    End Sub

    Private Sub cmd_Cancel_Click(sender As Object, e As EventArgs) Handles cmd_Cancel.Click

        '試用期間が切れたとき、キャンセルするとバージョンアップへ
        If My.Forms.cls_Registry.is_Trial_Over Then

            My.Forms.frm_Infomation.ShowDialog()
            Environment.Exit(0)
        End If

        Me.Close()
        Exit Sub

    End Sub

End Class
