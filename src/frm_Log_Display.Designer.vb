<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Log_Display
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Menu_グラフ表示 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_グラフ設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu_Excel_Import = New System.Windows.Forms.ToolStripMenuItem()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.lbl_header_msg = New System.Windows.Forms.Label()
        Me.dgv_Log = New System.Windows.Forms.DataGridView()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.dgv_Log, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu_グラフ表示, Me.Menu_グラフ設定, Me.Menu_Excel_Import})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'Menu_グラフ表示
        '
        Me.Menu_グラフ表示.Name = "Menu_グラフ表示"
        Me.Menu_グラフ表示.Text = "グラフ表示(&G)"
        Me.Menu_グラフ表示.ToolTipText = "ログをグラフで表示します。もう一度クリックすると一覧に戻ります。"
        '
        'Menu_グラフ設定
        '
        Me.Menu_グラフ設定.Enabled = False
        Me.Menu_グラフ設定.Name = "Menu_グラフ設定"
        Me.Menu_グラフ設定.Text = "グラフ設定(&S)"
        '
        'Menu_Excel_Import
        '
        Me.Menu_Excel_Import.Name = "Menu_Excel_Import"
        Me.Menu_Excel_Import.Text = "Excel インポート(&I)"
        Me.Menu_Excel_Import.ToolTipText = "Excel のシートからログを取り込みます。"
        '
        'Chart1
        '
        ChartArea1.AxisY.Interval = 60
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.EarthTones
        Me.Chart1.TabIndex = 3
        Me.Chart1.Visible = False
        '
        'lbl_header_msg
        '
        Me.lbl_header_msg.BackColor = System.Drawing.Color.LightCyan
        Me.lbl_header_msg.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_header_msg.Name = "lbl_header_msg"
        Me.lbl_header_msg.Size = New System.Drawing.Size(784, 24)
        Me.lbl_header_msg.TabIndex = 1
        Me.lbl_header_msg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgv_Log
        '
        Me.dgv_Log.AllowUserToAddRows = False
        Me.dgv_Log.AllowUserToDeleteRows = False
        Me.dgv_Log.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.dgv_Log.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv_Log.Name = "dgv_Log"
        Me.dgv_Log.ReadOnly = True
        Me.dgv_Log.RowHeadersVisible = False
        Me.dgv_Log.TabIndex = 2
        '
        'frm_Log_Display
        '
        Me.ClientSize = New System.Drawing.Size(784, 361)
        Me.Controls.Add(Me.dgv_Log)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.lbl_header_msg)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frm_Log_Display"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ログ"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.dgv_Log, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents lbl_header_msg As System.Windows.Forms.Label
    Friend WithEvents dgv_Log As System.Windows.Forms.DataGridView
    Friend WithEvents Menu_グラフ表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_グラフ設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_Excel_Import As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
End Class
