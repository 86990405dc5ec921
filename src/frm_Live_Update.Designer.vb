<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Live_Update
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Live_Update))
        Me.btn_Execute = New System.Windows.Forms.Button()
        Me.lbl_msg = New System.Windows.Forms.Label()
        Me.btn_Quit = New System.Windows.Forms.Button()
        Me.Process1 = New System.Diagnostics.Process()
        Me.SuspendLayout()
        '
        'btn_Execute
        '
        Me.btn_Execute.AutoSize = True
        Me.btn_Execute.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn_Execute.Enabled = False
        Me.btn_Execute.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Execute.Location = New System.Drawing.Point(26, 94)
        Me.btn_Execute.Name = "btn_Execute"
        Me.btn_Execute.Size = New System.Drawing.Size(56, 28)
        Me.btn_Execute.TabIndex = 10
        Me.btn_Execute.Text = "実 行"
        Me.btn_Execute.UseVisualStyleBackColor = False
        '
        'lbl_msg
        '
        Me.lbl_msg.BackColor = System.Drawing.Color.Transparent
        Me.lbl_msg.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_msg.ForeColor = System.Drawing.Color.Blue
        Me.lbl_msg.Location = New System.Drawing.Point(18, 9)
        Me.lbl_msg.MinimumSize = New System.Drawing.Size(168, 40)
        Me.lbl_msg.Name = "lbl_msg"
        Me.lbl_msg.Size = New System.Drawing.Size(246, 80)
        Me.lbl_msg.TabIndex = 9
        Me.lbl_msg.Text = "メッセージ"
        Me.lbl_msg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn_Quit
        '
        Me.btn_Quit.AutoSize = True
        Me.btn_Quit.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Quit.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Quit.Location = New System.Drawing.Point(200, 94)
        Me.btn_Quit.Name = "btn_Quit"
        Me.btn_Quit.Size = New System.Drawing.Size(56, 28)
        Me.btn_Quit.TabIndex = 11
        Me.btn_Quit.Text = "終 了"
        Me.btn_Quit.UseVisualStyleBackColor = False
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'frm_Live_Update
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.LemonChiffon
        Me.ClientSize = New System.Drawing.Size(276, 132)
        Me.Controls.Add(Me.btn_Execute)
        Me.Controls.Add(Me.lbl_msg)
        Me.Controls.Add(Me.btn_Quit)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Live_Update"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "　ライブ アップデート"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Execute As System.Windows.Forms.Button
    Friend WithEvents lbl_msg As System.Windows.Forms.Label
    Friend WithEvents btn_Quit As System.Windows.Forms.Button
    Friend WithEvents Process1 As System.Diagnostics.Process
End Class
