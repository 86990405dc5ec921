<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Excel_Import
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Excel_Import))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pct_TaskClock = New System.Windows.Forms.PictureBox()
        Me.pct_Excel = New System.Windows.Forms.PictureBox()
        Me.dgv_Excel = New System.Windows.Forms.DataGridView()
        Me.dgv_TaskClock = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_Import = New System.Windows.Forms.Button()
        Me.chk_Is_Header = New System.Windows.Forms.CheckBox()
        Me.btn_ファイル選択 = New System.Windows.Forms.Button()
        Me.lbl_FileName = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pct_Trash = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Process1 = New System.Diagnostics.Process()
        Me.tbx_DD_Temp = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_Msg = New System.Windows.Forms.Label()
        Me.lbl_Excel_Cnt = New System.Windows.Forms.Label()
        Me.dgv_TC_Saved = New System.Windows.Forms.DataGridView()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        CType(Me.pct_TaskClock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pct_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Excel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_TaskClock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pct_Trash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_TC_Saved, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pct_TaskClock
        '
        Me.pct_TaskClock.BackgroundImage = CType(resources.GetObject("pct_TaskClock.BackgroundImage"), System.Drawing.Image)
        Me.pct_TaskClock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_TaskClock.Location = New System.Drawing.Point(11, 170)
        Me.pct_TaskClock.Margin = New System.Windows.Forms.Padding(2)
        Me.pct_TaskClock.Name = "pct_TaskClock"
        Me.pct_TaskClock.Size = New System.Drawing.Size(26, 22)
        Me.pct_TaskClock.TabIndex = 5
        Me.pct_TaskClock.TabStop = False
        '
        'pct_Excel
        '
        Me.pct_Excel.BackgroundImage = CType(resources.GetObject("pct_Excel.BackgroundImage"), System.Drawing.Image)
        Me.pct_Excel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_Excel.Location = New System.Drawing.Point(13, 17)
        Me.pct_Excel.Margin = New System.Windows.Forms.Padding(2)
        Me.pct_Excel.Name = "pct_Excel"
        Me.pct_Excel.Size = New System.Drawing.Size(24, 20)
        Me.pct_Excel.TabIndex = 4
        Me.pct_Excel.TabStop = False
        '
        'dgv_Excel
        '
        Me.dgv_Excel.AllowUserToAddRows = False
        Me.dgv_Excel.AllowUserToDeleteRows = False
        Me.dgv_Excel.AllowUserToResizeColumns = False
        Me.dgv_Excel.AllowUserToResizeRows = False
        Me.dgv_Excel.BackgroundColor = System.Drawing.Color.LightGray
        Me.dgv_Excel.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgv_Excel.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Excel.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_Excel.Location = New System.Drawing.Point(46, 62)
        Me.dgv_Excel.Margin = New System.Windows.Forms.Padding(2)
        Me.dgv_Excel.MultiSelect = False
        Me.dgv_Excel.Name = "dgv_Excel"
        Me.dgv_Excel.ReadOnly = True
        Me.dgv_Excel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_Excel.RowTemplate.Height = 21
        Me.dgv_Excel.Size = New System.Drawing.Size(596, 80)
        Me.dgv_Excel.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.dgv_Excel, "選択された Excel ファイルの内容が表示されます。ここからドラッグします。")
        '
        'dgv_TaskClock
        '
        Me.dgv_TaskClock.AllowDrop = True
        Me.dgv_TaskClock.AllowUserToAddRows = False
        Me.dgv_TaskClock.AllowUserToDeleteRows = False
        Me.dgv_TaskClock.AllowUserToResizeColumns = False
        Me.dgv_TaskClock.AllowUserToResizeRows = False
        Me.dgv_TaskClock.BackgroundColor = System.Drawing.Color.LightGray
        Me.dgv_TaskClock.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgv_TaskClock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_TaskClock.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_TaskClock.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_TaskClock.Location = New System.Drawing.Point(46, 170)
        Me.dgv_TaskClock.Margin = New System.Windows.Forms.Padding(2)
        Me.dgv_TaskClock.MultiSelect = False
        Me.dgv_TaskClock.Name = "dgv_TaskClock"
        Me.dgv_TaskClock.ReadOnly = True
        Me.dgv_TaskClock.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv_TaskClock.RowTemplate.Height = 21
        Me.dgv_TaskClock.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgv_TaskClock.Size = New System.Drawing.Size(596, 31)
        Me.dgv_TaskClock.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.dgv_TaskClock, "ドラッグ＆ドロップの確認用です。表示専用です。")
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.Color.BurlyWood
        Me.Button1.Location = New System.Drawing.Point(46, 259)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(66, 25)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "操作説明"
        Me.ToolTip1.SetToolTip(Me.Button1, "操作説明を表示します。")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btn_Import
        '
        Me.btn_Import.AutoSize = True
        Me.btn_Import.BackColor = System.Drawing.Color.GreenYellow
        Me.btn_Import.Location = New System.Drawing.Point(541, 259)
        Me.btn_Import.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Import.Name = "btn_Import"
        Me.btn_Import.Size = New System.Drawing.Size(102, 25)
        Me.btn_Import.TabIndex = 14
        Me.btn_Import.Text = "インポート実行"
        Me.ToolTip1.SetToolTip(Me.btn_Import, "インポートを実行します。")
        Me.btn_Import.UseVisualStyleBackColor = False
        '
        'chk_Is_Header
        '
        Me.chk_Is_Header.AutoSize = True
        Me.chk_Is_Header.ForeColor = System.Drawing.Color.Blue
        Me.chk_Is_Header.Location = New System.Drawing.Point(274, 42)
        Me.chk_Is_Header.Margin = New System.Windows.Forms.Padding(2)
        Me.chk_Is_Header.Name = "chk_Is_Header"
        Me.chk_Is_Header.Size = New System.Drawing.Size(173, 19)
        Me.chk_Is_Header.TabIndex = 2
        Me.chk_Is_Header.Text = "１行目は、見出し（項目名）"
        Me.ToolTip1.SetToolTip(Me.chk_Is_Header, "Excel の１行目が列見出し（項目名）である場合にチェックします。")
        Me.chk_Is_Header.UseVisualStyleBackColor = True
        '
        'btn_ファイル選択
        '
        Me.btn_ファイル選択.AutoSize = True
        Me.btn_ファイル選択.BackColor = System.Drawing.Color.GreenYellow
        Me.btn_ファイル選択.Location = New System.Drawing.Point(46, 16)
        Me.btn_ファイル選択.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_ファイル選択.Name = "btn_ファイル選択"
        Me.btn_ファイル選択.Size = New System.Drawing.Size(102, 25)
        Me.btn_ファイル選択.TabIndex = 0
        Me.btn_ファイル選択.Text = "ファイルの選択"
        Me.ToolTip1.SetToolTip(Me.btn_ファイル選択, "ログのインポート元となる Excel ファイルを選択します。")
        Me.btn_ファイル選択.UseVisualStyleBackColor = False
        '
        'lbl_FileName
        '
        Me.lbl_FileName.AutoSize = True
        Me.lbl_FileName.BackColor = System.Drawing.Color.GreenYellow
        Me.lbl_FileName.ForeColor = System.Drawing.Color.Blue
        Me.lbl_FileName.Location = New System.Drawing.Point(151, 19)
        Me.lbl_FileName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FileName.Name = "lbl_FileName"
        Me.lbl_FileName.Size = New System.Drawing.Size(53, 15)
        Me.lbl_FileName.TabIndex = 1
        Me.lbl_FileName.Text = "ファイル名"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'pct_Trash
        '
        Me.pct_Trash.BackgroundImage = CType(resources.GetObject("pct_Trash.BackgroundImage"), System.Drawing.Image)
        Me.pct_Trash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_Trash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pct_Trash.Location = New System.Drawing.Point(426, 222)
        Me.pct_Trash.Margin = New System.Windows.Forms.Padding(2)
        Me.pct_Trash.Name = "pct_Trash"
        Me.pct_Trash.Size = New System.Drawing.Size(29, 24)
        Me.pct_Trash.TabIndex = 40
        Me.pct_Trash.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pct_Trash, "間違えてドロップしたら、ここに捨ててください。")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(46, 148)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(388, 15)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "▼▼ 上の Excel の列を 下の対応する項目に ドラッグ＆ドロップしてください ▼▼"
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
        'tbx_DD_Temp
        '
        Me.tbx_DD_Temp.BackColor = System.Drawing.Color.White
        Me.tbx_DD_Temp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbx_DD_Temp.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.tbx_DD_Temp.ForeColor = System.Drawing.Color.Red
        Me.tbx_DD_Temp.Location = New System.Drawing.Point(546, 146)
        Me.tbx_DD_Temp.Margin = New System.Windows.Forms.Padding(2)
        Me.tbx_DD_Temp.Name = "tbx_DD_Temp"
        Me.tbx_DD_Temp.ReadOnly = True
        Me.tbx_DD_Temp.Size = New System.Drawing.Size(96, 23)
        Me.tbx_DD_Temp.TabIndex = 41
        Me.tbx_DD_Temp.TabStop = False
        Me.tbx_DD_Temp.Text = "tbx_DD_Temp"
        Me.tbx_DD_Temp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbx_DD_Temp.Visible = False
        Me.tbx_DD_Temp.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(37, 228)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(300, 15)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "間違えてドロップした場合は、ゴミ箱にドラッグ＆ドロップします ▶" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lbl_Msg
        '
        Me.lbl_Msg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Msg.AutoSize = True
        Me.lbl_Msg.BackColor = System.Drawing.Color.White
        Me.lbl_Msg.ForeColor = System.Drawing.Color.Red
        Me.lbl_Msg.Location = New System.Drawing.Point(464, 203)
        Me.lbl_Msg.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Msg.Name = "lbl_Msg"
        Me.lbl_Msg.Size = New System.Drawing.Size(141, 15)
        Me.lbl_Msg.TabIndex = 44
        Me.lbl_Msg.Text = "9999 行、インポートしました"
        Me.lbl_Msg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Excel_Cnt
        '
        Me.lbl_Excel_Cnt.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_Excel_Cnt.AutoSize = True
        Me.lbl_Excel_Cnt.BackColor = System.Drawing.Color.GreenYellow
        Me.lbl_Excel_Cnt.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Excel_Cnt.Location = New System.Drawing.Point(147, 77)
        Me.lbl_Excel_Cnt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Excel_Cnt.Name = "lbl_Excel_Cnt"
        Me.lbl_Excel_Cnt.Size = New System.Drawing.Size(84, 15)
        Me.lbl_Excel_Cnt.TabIndex = 46
        Me.lbl_Excel_Cnt.Text = "lbl_Excel_Cnt"
        Me.lbl_Excel_Cnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgv_TC_Saved
        '
        Me.dgv_TC_Saved.AllowUserToAddRows = False
        Me.dgv_TC_Saved.AllowUserToDeleteRows = False
        Me.dgv_TC_Saved.BackgroundColor = System.Drawing.Color.LightCoral
        Me.dgv_TC_Saved.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_TC_Saved.Location = New System.Drawing.Point(264, 18)
        Me.dgv_TC_Saved.Margin = New System.Windows.Forms.Padding(2)
        Me.dgv_TC_Saved.Name = "dgv_TC_Saved"
        Me.dgv_TC_Saved.ReadOnly = True
        Me.dgv_TC_Saved.RowTemplate.Height = 21
        Me.dgv_TC_Saved.Size = New System.Drawing.Size(377, 18)
        Me.dgv_TC_Saved.TabIndex = 47
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'frm_Excel_Import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(678, 293)
        Me.Controls.Add(Me.dgv_TC_Saved)
        Me.Controls.Add(Me.lbl_Excel_Cnt)
        Me.Controls.Add(Me.lbl_Msg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbx_DD_Temp)
        Me.Controls.Add(Me.pct_Trash)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_FileName)
        Me.Controls.Add(Me.btn_ファイル選択)
        Me.Controls.Add(Me.chk_Is_Header)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_Import)
        Me.Controls.Add(Me.dgv_TaskClock)
        Me.Controls.Add(Me.dgv_Excel)
        Me.Controls.Add(Me.pct_TaskClock)
        Me.Controls.Add(Me.pct_Excel)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Excel_Import"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Excel Import"
        CType(Me.pct_TaskClock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pct_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Excel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_TaskClock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pct_Trash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_TC_Saved, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pct_TaskClock As System.Windows.Forms.PictureBox
    Friend WithEvents pct_Excel As System.Windows.Forms.PictureBox
    Friend WithEvents dgv_Excel As System.Windows.Forms.DataGridView
    Friend WithEvents dgv_TaskClock As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn_Import As System.Windows.Forms.Button
    Friend WithEvents chk_Is_Header As System.Windows.Forms.CheckBox
    Friend WithEvents btn_ファイル選択 As System.Windows.Forms.Button
    Friend WithEvents lbl_FileName As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Process1 As System.Diagnostics.Process
    Friend WithEvents pct_Trash As System.Windows.Forms.PictureBox
    Friend WithEvents tbx_DD_Temp As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Msg As System.Windows.Forms.Label
    Friend WithEvents lbl_Excel_Cnt As System.Windows.Forms.Label
    Friend WithEvents dgv_TC_Saved As System.Windows.Forms.DataGridView
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
End Class
