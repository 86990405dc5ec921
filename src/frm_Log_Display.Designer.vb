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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.lbl_header_msg = New System.Windows.Forms.Label()
        Me.dgv_Log = New System.Windows.Forms.DataGridView()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.dgv_Log, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 0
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents lbl_header_msg As System.Windows.Forms.Label
    Friend WithEvents dgv_Log As System.Windows.Forms.DataGridView
End Class
