<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_License_Regist
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmd_License_Regist = New System.Windows.Forms.Button()
        Me.cmd_Cancel = New System.Windows.Forms.Button()
        Me.tbx_UserName = New System.Windows.Forms.TextBox()
        Me.tbx_Key_1 = New System.Windows.Forms.TextBox()
        Me.lbl_License_Hold = New System.Windows.Forms.Label()
        Me.lbl_UserID = New System.Windows.Forms.Label()
        Me.tbx_Key_2 = New System.Windows.Forms.TextBox()
        Me.tbx_Key_3 = New System.Windows.Forms.TextBox()
        Me.tbx_Key_4 = New System.Windows.Forms.TextBox()
        Me.pct_判定 = New System.Windows.Forms.PictureBox()
        Me.lbl_Hyphen = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_msg = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.pct_判定, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(15, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ライセンスキー："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(42, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ユーザー名："
        '
        'cmd_License_Regist
        '
        Me.cmd_License_Regist.BackColor = System.Drawing.Color.PaleTurquoise
        Me.cmd_License_Regist.ForeColor = System.Drawing.Color.Black
        Me.cmd_License_Regist.Location = New System.Drawing.Point(370, 158)
        Me.cmd_License_Regist.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmd_License_Regist.Name = "cmd_License_Regist"
        Me.cmd_License_Regist.Size = New System.Drawing.Size(124, 30)
        Me.cmd_License_Regist.TabIndex = 10
        Me.cmd_License_Regist.Text = "登録する"
        Me.cmd_License_Regist.UseVisualStyleBackColor = False
        '
        'cmd_Cancel
        '
        Me.cmd_Cancel.ForeColor = System.Drawing.Color.Black
        Me.cmd_Cancel.Location = New System.Drawing.Point(166, 158)
        Me.cmd_Cancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmd_Cancel.Name = "cmd_Cancel"
        Me.cmd_Cancel.Size = New System.Drawing.Size(124, 30)
        Me.cmd_Cancel.TabIndex = 9
        Me.cmd_Cancel.Text = "キャンセル"
        Me.cmd_Cancel.UseVisualStyleBackColor = True
        '
        'tbx_UserName
        '
        Me.tbx_UserName.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbx_UserName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.tbx_UserName.Location = New System.Drawing.Point(134, 38)
        Me.tbx_UserName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbx_UserName.MaxLength = 50
        Me.tbx_UserName.Name = "tbx_UserName"
        Me.tbx_UserName.Size = New System.Drawing.Size(359, 23)
        Me.tbx_UserName.TabIndex = 2
        Me.tbx_UserName.Text = "お名前を入力してください"
        '
        'tbx_Key_1
        '
        Me.tbx_Key_1.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbx_Key_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbx_Key_1.Location = New System.Drawing.Point(134, 81)
        Me.tbx_Key_1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbx_Key_1.MaxLength = 4
        Me.tbx_Key_1.Name = "tbx_Key_1"
        Me.tbx_Key_1.Size = New System.Drawing.Size(67, 23)
        Me.tbx_Key_1.TabIndex = 4
        Me.tbx_Key_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.tbx_Key_1, "英数字のキーを４桁ずつ入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "小文字は自動的に大文字に変換されます。")
        '
        'lbl_License_Hold
        '
        Me.lbl_License_Hold.AutoSize = True
        Me.lbl_License_Hold.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_License_Hold.ForeColor = System.Drawing.Color.Red
        Me.lbl_License_Hold.Location = New System.Drawing.Point(27, 156)
        Me.lbl_License_Hold.Name = "lbl_License_Hold"
        Me.lbl_License_Hold.Size = New System.Drawing.Size(47, 17)
        Me.lbl_License_Hold.TabIndex = 8
        Me.lbl_License_Hold.Text = "License"
        '
        'lbl_UserID
        '
        Me.lbl_UserID.AutoSize = True
        Me.lbl_UserID.BackColor = System.Drawing.Color.Transparent
        Me.lbl_UserID.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_UserID.ForeColor = System.Drawing.Color.Maroon
        Me.lbl_UserID.Location = New System.Drawing.Point(399, 8)
        Me.lbl_UserID.MinimumSize = New System.Drawing.Size(49, 15)
        Me.lbl_UserID.Name = "lbl_UserID"
        Me.lbl_UserID.Size = New System.Drawing.Size(49, 17)
        Me.lbl_UserID.TabIndex = 0
        Me.lbl_UserID.Text = "UserID"
        Me.lbl_UserID.Visible = False
        '
        'tbx_Key_2
        '
        Me.tbx_Key_2.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbx_Key_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbx_Key_2.Location = New System.Drawing.Point(229, 81)
        Me.tbx_Key_2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbx_Key_2.MaxLength = 4
        Me.tbx_Key_2.Name = "tbx_Key_2"
        Me.tbx_Key_2.Size = New System.Drawing.Size(67, 23)
        Me.tbx_Key_2.TabIndex = 5
        Me.tbx_Key_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.tbx_Key_2, "英数字のキーを４桁ずつ入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "小文字は自動的に大文字に変換されます。")
        '
        'tbx_Key_3
        '
        Me.tbx_Key_3.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbx_Key_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbx_Key_3.Location = New System.Drawing.Point(329, 82)
        Me.tbx_Key_3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbx_Key_3.MaxLength = 4
        Me.tbx_Key_3.Name = "tbx_Key_3"
        Me.tbx_Key_3.Size = New System.Drawing.Size(67, 23)
        Me.tbx_Key_3.TabIndex = 6
        Me.tbx_Key_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.tbx_Key_3, "英数字のキーを４桁ずつ入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "小文字は自動的に大文字に変換されます。")
        '
        'tbx_Key_4
        '
        Me.tbx_Key_4.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbx_Key_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.tbx_Key_4.Location = New System.Drawing.Point(426, 81)
        Me.tbx_Key_4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tbx_Key_4.MaxLength = 4
        Me.tbx_Key_4.Name = "tbx_Key_4"
        Me.tbx_Key_4.Size = New System.Drawing.Size(67, 23)
        Me.tbx_Key_4.TabIndex = 7
        Me.tbx_Key_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.tbx_Key_4, "英数字のキーを４桁ずつ入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "小文字は自動的に大文字に変換されます。")
        '
        'pct_判定
        '
        Me.pct_判定.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_判定.ErrorImage = Nothing
        Me.pct_判定.InitialImage = Nothing
        Me.pct_判定.Location = New System.Drawing.Point(329, 156)
        Me.pct_判定.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pct_判定.Name = "pct_判定"
        Me.pct_判定.Size = New System.Drawing.Size(33, 32)
        Me.pct_判定.TabIndex = 19
        Me.pct_判定.TabStop = False
        '
        'lbl_Hyphen
        '
        Me.lbl_Hyphen.AutoSize = True
        Me.lbl_Hyphen.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Hyphen.Location = New System.Drawing.Point(205, 89)
        Me.lbl_Hyphen.Name = "lbl_Hyphen"
        Me.lbl_Hyphen.Size = New System.Drawing.Size(19, 17)
        Me.lbl_Hyphen.TabIndex = 20
        Me.lbl_Hyphen.Text = "－"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(301, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 17)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "－"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(400, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 17)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "－"
        '
        'lbl_msg
        '
        Me.lbl_msg.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_msg.Location = New System.Drawing.Point(86, 125)
        Me.lbl_msg.Name = "lbl_msg"
        Me.lbl_msg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_msg.Size = New System.Drawing.Size(408, 28)
        Me.lbl_msg.TabIndex = 23
        Me.lbl_msg.Text = "msg"
        '
        'frm_License_Regist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(506, 202)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_msg)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_Hyphen)
        Me.Controls.Add(Me.pct_判定)
        Me.Controls.Add(Me.tbx_Key_4)
        Me.Controls.Add(Me.tbx_Key_3)
        Me.Controls.Add(Me.tbx_Key_2)
        Me.Controls.Add(Me.lbl_UserID)
        Me.Controls.Add(Me.lbl_License_Hold)
        Me.Controls.Add(Me.tbx_Key_1)
        Me.Controls.Add(Me.tbx_UserName)
        Me.Controls.Add(Me.cmd_Cancel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmd_License_Regist)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_License_Regist"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Task Clock ライセンス登録"
        CType(Me.pct_判定, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmd_License_Regist As System.Windows.Forms.Button
    Friend WithEvents cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents tbx_UserName As System.Windows.Forms.TextBox
    Friend WithEvents tbx_Key_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_License_Hold As System.Windows.Forms.Label
    Friend WithEvents lbl_UserID As System.Windows.Forms.Label
    Friend WithEvents tbx_Key_2 As System.Windows.Forms.TextBox
    Friend WithEvents tbx_Key_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbx_Key_4 As System.Windows.Forms.TextBox
    Friend WithEvents pct_判定 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Hyphen As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_msg As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
