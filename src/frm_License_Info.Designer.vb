<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_License_Info
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_License_Info))
        Me.lbl_試用開始 = New System.Windows.Forms.Label()
        Me.lbl_FirstRunDate = New System.Windows.Forms.Label()
        Me.lbl_試用期限 = New System.Windows.Forms.Label()
        Me.lbl_TrialPeriod = New System.Windows.Forms.Label()
        Me.cmd_InputKey = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_UserName = New System.Windows.Forms.Label()
        Me.lbl_Message = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pct_prilavo = New System.Windows.Forms.PictureBox()
        CType(Me.pct_prilavo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_試用開始
        '
        Me.lbl_試用開始.AutoSize = True
        Me.lbl_試用開始.Location = New System.Drawing.Point(162, 79)
        Me.lbl_試用開始.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_試用開始.Name = "lbl_試用開始"
        Me.lbl_試用開始.Size = New System.Drawing.Size(67, 15)
        Me.lbl_試用開始.TabIndex = 1
        Me.lbl_試用開始.Text = "試用開始："
        '
        'lbl_FirstRunDate
        '
        Me.lbl_FirstRunDate.AutoSize = True
        Me.lbl_FirstRunDate.Location = New System.Drawing.Point(217, 79)
        Me.lbl_FirstRunDate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FirstRunDate.Name = "lbl_FirstRunDate"
        Me.lbl_FirstRunDate.Size = New System.Drawing.Size(83, 15)
        Me.lbl_FirstRunDate.TabIndex = 2
        Me.lbl_FirstRunDate.Text = "FirstRunDate"
        '
        'lbl_試用期限
        '
        Me.lbl_試用期限.AutoSize = True
        Me.lbl_試用期限.Location = New System.Drawing.Point(162, 97)
        Me.lbl_試用期限.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_試用期限.Name = "lbl_試用期限"
        Me.lbl_試用期限.Size = New System.Drawing.Size(67, 15)
        Me.lbl_試用期限.TabIndex = 6
        Me.lbl_試用期限.Text = "試用期限："
        '
        'lbl_TrialPeriod
        '
        Me.lbl_TrialPeriod.AutoSize = True
        Me.lbl_TrialPeriod.Location = New System.Drawing.Point(217, 97)
        Me.lbl_TrialPeriod.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_TrialPeriod.Name = "lbl_TrialPeriod"
        Me.lbl_TrialPeriod.Size = New System.Drawing.Size(68, 15)
        Me.lbl_TrialPeriod.TabIndex = 7
        Me.lbl_TrialPeriod.Text = "TrialPeriod"
        '
        'cmd_InputKey
        '
        Me.cmd_InputKey.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.cmd_InputKey.Location = New System.Drawing.Point(198, 120)
        Me.cmd_InputKey.Margin = New System.Windows.Forms.Padding(2)
        Me.cmd_InputKey.Name = "cmd_InputKey"
        Me.cmd_InputKey.Size = New System.Drawing.Size(112, 26)
        Me.cmd_InputKey.TabIndex = 10
        Me.cmd_InputKey.Text = "ライセンスの登録"
        Me.cmd_InputKey.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(84, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 15)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "ユーザー名："
        '
        'lbl_UserName
        '
        Me.lbl_UserName.AutoSize = True
        Me.lbl_UserName.Location = New System.Drawing.Point(142, 11)
        Me.lbl_UserName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_UserName.Name = "lbl_UserName"
        Me.lbl_UserName.Size = New System.Drawing.Size(69, 15)
        Me.lbl_UserName.TabIndex = 13
        Me.lbl_UserName.Text = "UserName"
        '
        'lbl_Message
        '
        Me.lbl_Message.AutoSize = True
        Me.lbl_Message.Font = New System.Drawing.Font("メイリオ", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Message.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_Message.Location = New System.Drawing.Point(84, 29)
        Me.lbl_Message.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Message.Name = "lbl_Message"
        Me.lbl_Message.Size = New System.Drawing.Size(54, 17)
        Me.lbl_Message.TabIndex = 16
        Me.lbl_Message.Text = "message"
        '
        'pct_prilavo
        '
        Me.pct_prilavo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pct_prilavo.Image = CType(resources.GetObject("pct_prilavo.Image"), System.Drawing.Image)
        Me.pct_prilavo.Location = New System.Drawing.Point(10, 9)
        Me.pct_prilavo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pct_prilavo.Name = "pct_prilavo"
        Me.pct_prilavo.Size = New System.Drawing.Size(60, 45)
        Me.pct_prilavo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pct_prilavo.TabIndex = 0
        Me.pct_prilavo.TabStop = False
        '
        'frm_License_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(322, 156)
        Me.Controls.Add(Me.lbl_Message)
        Me.Controls.Add(Me.lbl_UserName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmd_InputKey)
        Me.Controls.Add(Me.lbl_TrialPeriod)
        Me.Controls.Add(Me.lbl_試用期限)
        Me.Controls.Add(Me.lbl_FirstRunDate)
        Me.Controls.Add(Me.lbl_試用開始)
        Me.Controls.Add(Me.pct_prilavo)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_License_Info"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ライセンス情報"
        CType(Me.pct_prilavo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pct_prilavo As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_試用開始 As System.Windows.Forms.Label
    Friend WithEvents lbl_FirstRunDate As System.Windows.Forms.Label
    Friend WithEvents lbl_試用期限 As System.Windows.Forms.Label
    Friend WithEvents lbl_TrialPeriod As System.Windows.Forms.Label
    Friend WithEvents cmd_InputKey As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_UserName As System.Windows.Forms.Label
    Friend WithEvents lbl_Message As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
