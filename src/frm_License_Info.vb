Option Compare Text

Imports Microsoft.Win32  '←クラスの最上部に"Imports Microsoft.Win32"を追加

''' <summary>
''' Shows the license status stored under the current-user registry key named by
''' cls_Registry.regOpenSubKey, which is shared state that both Load and prc_Display_TrialInfo
''' reassign. On load the key is opened read-only, and the app exits if it is absent. A licensed
''' user sees their name with the trial labels hidden. Any other state runs prc_Display_TrialInfo,
''' which reads or records the first-run time and shows a 14-day trial end. The input-key button
''' opens the registration dialog modally.
''' </summary>
Public Class frm_License_Info
    ''' <summary>
    ''' Captured once, when the form instance is created, so it is the time recorded as FirstRun.
    ''' </summary>
    Dim TodaysDate As DateTime = Date.Now
    Dim str_RegValue As String
    Dim str_FirstRunDate As String

    Private Sub frm_LicenseInfo_Load(sender As Object, e As EventArgs) _
        Handles MyBase.Load

        cls_Registry.regkey = Registry.CurrentUser.OpenSubKey(cls_Registry.regOpenSubKey, False)

        If cls_Registry.regkey Is Nothing Then
            MessageBox.Show("キーがありません。", "License Info")
            Application.Exit()
            Exit Sub
        End If

        Dim str_LicenseHold As String
        str_LicenseHold = cls_Registry.regkey.GetValue("LicenseHold")

        ' Option Compare Text makes this match case-insensitive, and a missing LicenseHold value
        ' falls to Case Else.
        Select Case str_LicenseHold
            Case "Genuine"
                lbl_UserName.Text = CStr(cls_Registry.regkey.GetValue("UserName")) & " 様"
                cmd_InputKey.Visible = False
                lbl_Message.ForeColor = Color.Blue
                lbl_Message.Text = "ご利用頂き、ありがとうございます。" + vbCr + "上記の方にライセンスされています。"
                lbl_試用開始.Visible = False
                lbl_試用期限.Visible = False
                lbl_FirstRunDate.Visible = False
                lbl_TrialPeriod.Visible = False

            Case Else
                ' Fills the first-run and trial-end label texts before those labels are made
                ' visible below.
                prc_Display_TrialInfo()
                lbl_UserName.Text = "（未登録）"
                lbl_Message.Text = "Task Clock をお試し頂き、" + vbCr + "ありがとうございます。"
                lbl_Message.ForeColor = Color.Red
                lbl_試用開始.Visible = True
                lbl_試用期限.Visible = True
                lbl_FirstRunDate.Visible = True
                lbl_TrialPeriod.Visible = True
        End Select
    End Sub

    Private Sub prc_Display_TrialInfo()
        cmd_InputKey.Visible = True

        '初めて起動日の判定
        cls_Registry.regkey = Registry.CurrentUser.OpenSubKey(cls_Registry.regOpenSubKey, True)
        ' Creating the key here also stores the current time as FirstRun, so that later runs read
        ' the same start.
        If cls_Registry.regkey Is Nothing Then
            'キーがなかったら、キーを作る
            cls_Registry.regkey = Registry.CurrentUser.CreateSubKey(cls_Registry.regOpenSubKey)
            '初起動登録
            cls_Registry.regkey.SetValue("FirstRun", TodaysDate)
            str_FirstRunDate = Today.ToString
        Else
            str_FirstRunDate = cls_Registry.regkey.GetValue("FirstRun")
        End If

        cls_Registry.regkey.Close()

        ' The first 10 characters are kept as the date part of the stored date-time string.
        lbl_FirstRunDate.Text = str_FirstRunDate.Substring(0, 10)
        ' The trial ends 14 days after the first run, so a first run on the 1st shows the 15th.
        lbl_TrialPeriod.Text = DateTime.Parse(str_FirstRunDate).AddDays(14).ToShortDateString

    End Sub

    Private Sub cmd_InputKey_Click(sender As Object, e As EventArgs) _
        Handles cmd_InputKey.Click

        ' Blocks until the registration form closes.
        frm_License_Regist.ShowDialog()

    End Sub

    Private Sub pct_prilavo_Click(sender As Object, e As EventArgs) _
        Handles pct_prilavo.Click

        Process.Start("http://www.sample-works.example")

    End Sub

    Private Sub prc_MouseHover(sender As Object, e As EventArgs) _
        Handles pct_prilavo.MouseHover

        ' Each hover replaces the ToolTip field with a fresh instance before setting its text.
        ToolTip1 = New ToolTip
        ToolTip1.SetToolTip(Me.pct_prilavo, "ブラウザーで北窓舎のサイトを表示します。")

    End Sub

End Class
