<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Infomation
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします.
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

    'Windows フォーム デザイナーで必要です.
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です.
    'Windows フォーム デザイナーを使用して変更できます.  
    'コード エディターを使って変更しないでください.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Infomation))
        Me.lbl_Local_Version = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnl_Top = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_App_IntPtr = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnl_Middle = New System.Windows.Forms.Panel()
        Me.pnl_Middle_Middle = New System.Windows.Forms.Panel()
        Me.dgv_Hardware = New System.Windows.Forms.DataGridView()
        Me.Hardware_Info_Col_0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hardware_Info_Col_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnl_Middle_Top = New System.Windows.Forms.Panel()
        Me.dgv_OS = New System.Windows.Forms.DataGridView()
        Me.OS_Info_Col_0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OS_Info_Col_1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.pnl_Top.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Middle.SuspendLayout()
        Me.pnl_Middle_Middle.SuspendLayout()
        CType(Me.dgv_Hardware, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Middle_Top.SuspendLayout()
        CType(Me.dgv_OS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Local_Version
        '
        Me.lbl_Local_Version.AutoSize = True
        Me.lbl_Local_Version.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_Local_Version.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Local_Version.Location = New System.Drawing.Point(170, 40)
        Me.lbl_Local_Version.Name = "lbl_Local_Version"
        Me.lbl_Local_Version.Size = New System.Drawing.Size(107, 18)
        Me.lbl_Local_Version.TabIndex = 7
        Me.lbl_Local_Version.Text = "lbl_Local_Version"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(99, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "バージョン"
        '
        'pnl_Top
        '
        Me.pnl_Top.Controls.Add(Me.PictureBox1)
        Me.pnl_Top.Controls.Add(Me.Label2)
        Me.pnl_Top.Controls.Add(Me.lbl_App_IntPtr)
        Me.pnl_Top.Controls.Add(Me.Label3)
        Me.pnl_Top.Controls.Add(Me.lbl_Local_Version)
        Me.pnl_Top.Controls.Add(Me.Label1)
        Me.pnl_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Top.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Top.Name = "pnl_Top"
        Me.pnl_Top.Size = New System.Drawing.Size(584, 70)
        Me.pnl_Top.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.Clock_01
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(170, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 18)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "TaskClock  [お仕事時計]"
        '
        'lbl_App_IntPtr
        '
        Me.lbl_App_IntPtr.AutoSize = True
        Me.lbl_App_IntPtr.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_App_IntPtr.ForeColor = System.Drawing.Color.Blue
        Me.lbl_App_IntPtr.Location = New System.Drawing.Point(372, 40)
        Me.lbl_App_IntPtr.Name = "lbl_App_IntPtr"
        Me.lbl_App_IntPtr.Size = New System.Drawing.Size(91, 18)
        Me.lbl_App_IntPtr.TabIndex = 9
        Me.lbl_App_IntPtr.Text = "lbl_App_IntPtr"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(334, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "動作"
        '
        'pnl_Middle
        '
        Me.pnl_Middle.Controls.Add(Me.pnl_Middle_Middle)
        Me.pnl_Middle.Controls.Add(Me.pnl_Middle_Top)
        Me.pnl_Middle.Controls.Add(Me.StatusStrip1)
        Me.pnl_Middle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Middle.Location = New System.Drawing.Point(0, 70)
        Me.pnl_Middle.Name = "pnl_Middle"
        Me.pnl_Middle.Size = New System.Drawing.Size(584, 551)
        Me.pnl_Middle.TabIndex = 6
        '
        'pnl_Middle_Middle
        '
        Me.pnl_Middle_Middle.Controls.Add(Me.dgv_Hardware)
        Me.pnl_Middle_Middle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Middle_Middle.Location = New System.Drawing.Point(0, 220)
        Me.pnl_Middle_Middle.Name = "pnl_Middle_Middle"
        Me.pnl_Middle_Middle.Size = New System.Drawing.Size(584, 305)
        Me.pnl_Middle_Middle.TabIndex = 4
        '
        'dgv_Hardware
        '
        Me.dgv_Hardware.AllowUserToAddRows = False
        Me.dgv_Hardware.AllowUserToDeleteRows = False
        Me.dgv_Hardware.BackgroundColor = System.Drawing.Color.White
        Me.dgv_Hardware.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Hardware.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Hardware_Info_Col_0, Me.Hardware_Info_Col_1})
        Me.dgv_Hardware.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Hardware.Location = New System.Drawing.Point(0, 0)
        Me.dgv_Hardware.Name = "dgv_Hardware"
        Me.dgv_Hardware.ReadOnly = True
        Me.dgv_Hardware.RowTemplate.Height = 24
        Me.dgv_Hardware.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Hardware.Size = New System.Drawing.Size(584, 305)
        Me.dgv_Hardware.TabIndex = 2
        '
        'Hardware_Info_Col_0
        '
        Me.Hardware_Info_Col_0.HeaderText = "Item"
        Me.Hardware_Info_Col_0.Name = "Hardware_Info_Col_0"
        Me.Hardware_Info_Col_0.ReadOnly = True
        '
        'Hardware_Info_Col_1
        '
        Me.Hardware_Info_Col_1.HeaderText = "Value"
        Me.Hardware_Info_Col_1.Name = "Hardware_Info_Col_1"
        Me.Hardware_Info_Col_1.ReadOnly = True
        '
        'pnl_Middle_Top
        '
        Me.pnl_Middle_Top.Controls.Add(Me.dgv_OS)
        Me.pnl_Middle_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Middle_Top.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Middle_Top.Name = "pnl_Middle_Top"
        Me.pnl_Middle_Top.Size = New System.Drawing.Size(584, 220)
        Me.pnl_Middle_Top.TabIndex = 3
        '
        'dgv_OS
        '
        Me.dgv_OS.AllowUserToAddRows = False
        Me.dgv_OS.AllowUserToDeleteRows = False
        Me.dgv_OS.BackgroundColor = System.Drawing.Color.White
        Me.dgv_OS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_OS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OS_Info_Col_0, Me.OS_Info_Col_1})
        Me.dgv_OS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_OS.Location = New System.Drawing.Point(0, 0)
        Me.dgv_OS.Name = "dgv_OS"
        Me.dgv_OS.ReadOnly = True
        Me.dgv_OS.RowTemplate.Height = 24
        Me.dgv_OS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_OS.Size = New System.Drawing.Size(584, 220)
        Me.dgv_OS.TabIndex = 1
        '
        'OS_Info_Col_0
        '
        Me.OS_Info_Col_0.HeaderText = "Item"
        Me.OS_Info_Col_0.Name = "OS_Info_Col_0"
        Me.OS_Info_Col_0.ReadOnly = True
        '
        'OS_Info_Col_1
        '
        Me.OS_Info_Col_1.HeaderText = "Value"
        Me.OS_Info_Col_1.Name = "OS_Info_Col_1"
        Me.OS_Info_Col_1.ReadOnly = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 525)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(584, 26)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'frm_Infomation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(584, 621)
        Me.Controls.Add(Me.pnl_Middle)
        Me.Controls.Add(Me.pnl_Top)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 660)
        Me.Name = "frm_Infomation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "情報"
        Me.pnl_Top.ResumeLayout(False)
        Me.pnl_Top.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Middle.ResumeLayout(False)
        Me.pnl_Middle_Middle.ResumeLayout(False)
        CType(Me.dgv_Hardware, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Middle_Top.ResumeLayout(False)
        CType(Me.dgv_OS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Local_Version As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnl_Top As System.Windows.Forms.Panel
    Friend WithEvents pnl_Middle As System.Windows.Forms.Panel
    Friend WithEvents pnl_Middle_Middle As System.Windows.Forms.Panel
    Friend WithEvents dgv_Hardware As System.Windows.Forms.DataGridView
    Friend WithEvents Hardware_Info_Col_0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hardware_Info_Col_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnl_Middle_Top As System.Windows.Forms.Panel
    Friend WithEvents dgv_OS As System.Windows.Forms.DataGridView
    Friend WithEvents OS_Info_Col_0 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OS_Info_Col_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_App_IntPtr As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
End Class
