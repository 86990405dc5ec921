<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Chart_Setting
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Chart_Setting))
        Me.header_目盛の間隔 = New System.Windows.Forms.Label()
        Me.cbx_AxisY_Interval = New System.Windows.Forms.ComboBox()
        Me.header_グラフ = New System.Windows.Forms.Label()
        Me.cbx_グラフ = New System.Windows.Forms.ComboBox()
        Me.header_Background = New System.Windows.Forms.Label()
        Me.header_DrawingStype = New System.Windows.Forms.Label()
        Me.cbx_DrawingStyle = New System.Windows.Forms.ComboBox()
        Me.header_ColorPallete = New System.Windows.Forms.Label()
        Me.cbx_ColorPallete = New System.Windows.Forms.ComboBox()
        Me.chk_100P = New System.Windows.Forms.CheckBox()
        Me.chk_3D = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.nud_Point_Depth = New System.Windows.Forms.NumericUpDown()
        Me.nud_Rotation = New System.Windows.Forms.NumericUpDown()
        Me.btn_Color_Dialog = New System.Windows.Forms.Button()
        Me.btn_Transparent = New System.Windows.Forms.Button()
        Me.cbx_Legends_Position = New System.Windows.Forms.ComboBox()
        Me.lbl_奥行 = New System.Windows.Forms.Label()
        Me.lbl_回転 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.header_凡例の位置 = New System.Windows.Forms.Label()
        CType(Me.nud_Point_Depth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Rotation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'header_目盛の間隔
        '
        Me.header_目盛の間隔.AutoSize = True
        Me.header_目盛の間隔.BackColor = System.Drawing.Color.Transparent
        Me.header_目盛の間隔.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.header_目盛の間隔.Location = New System.Drawing.Point(61, 285)
        Me.header_目盛の間隔.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.header_目盛の間隔.Name = "header_目盛の間隔"
        Me.header_目盛の間隔.Size = New System.Drawing.Size(80, 18)
        Me.header_目盛の間隔.TabIndex = 22
        Me.header_目盛の間隔.Text = "目盛の間隔："
        '
        'cbx_AxisY_Interval
        '
        Me.cbx_AxisY_Interval.BackColor = System.Drawing.Color.White
        Me.cbx_AxisY_Interval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_AxisY_Interval.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbx_AxisY_Interval.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbx_AxisY_Interval.FormattingEnabled = True
        Me.cbx_AxisY_Interval.Items.AddRange(New Object() {"60 分", "120 分", "240 分", "480 分", "1,440 分（１日）", "10,080 分（1週間）"})
        Me.cbx_AxisY_Interval.Location = New System.Drawing.Point(61, 305)
        Me.cbx_AxisY_Interval.Margin = New System.Windows.Forms.Padding(2)
        Me.cbx_AxisY_Interval.Name = "cbx_AxisY_Interval"
        Me.cbx_AxisY_Interval.Size = New System.Drawing.Size(113, 26)
        Me.cbx_AxisY_Interval.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cbx_AxisY_Interval, "Ｙ軸の目盛間隔を選択します。")
        '
        'header_グラフ
        '
        Me.header_グラフ.AutoSize = True
        Me.header_グラフ.BackColor = System.Drawing.Color.Transparent
        Me.header_グラフ.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.header_グラフ.Location = New System.Drawing.Point(10, 10)
        Me.header_グラフ.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.header_グラフ.Name = "header_グラフ"
        Me.header_グラフ.Size = New System.Drawing.Size(56, 18)
        Me.header_グラフ.TabIndex = 12
        Me.header_グラフ.Text = "グラフ："
        '
        'cbx_グラフ
        '
        Me.cbx_グラフ.BackColor = System.Drawing.Color.White
        Me.cbx_グラフ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_グラフ.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbx_グラフ.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbx_グラフ.FormattingEnabled = True
        Me.cbx_グラフ.Items.AddRange(New Object() {"日付別・タスク別", "日付別", "タスク別・日付別", "タスク別"})
        Me.cbx_グラフ.Location = New System.Drawing.Point(19, 27)
        Me.cbx_グラフ.Margin = New System.Windows.Forms.Padding(2)
        Me.cbx_グラフ.Name = "cbx_グラフ"
        Me.cbx_グラフ.Size = New System.Drawing.Size(154, 26)
        Me.cbx_グラフ.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbx_グラフ, "グラフ（データ）を選択します。")
        '
        'header_Background
        '
        Me.header_Background.AutoSize = True
        Me.header_Background.BackColor = System.Drawing.Color.Transparent
        Me.header_Background.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.header_Background.Location = New System.Drawing.Point(61, 229)
        Me.header_Background.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.header_Background.Name = "header_Background"
        Me.header_Background.Size = New System.Drawing.Size(44, 18)
        Me.header_Background.TabIndex = 20
        Me.header_Background.Text = "背景："
        '
        'header_DrawingStype
        '
        Me.header_DrawingStype.AutoSize = True
        Me.header_DrawingStype.BackColor = System.Drawing.Color.Transparent
        Me.header_DrawingStype.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.header_DrawingStype.Location = New System.Drawing.Point(61, 174)
        Me.header_DrawingStype.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.header_DrawingStype.Name = "header_DrawingStype"
        Me.header_DrawingStype.Size = New System.Drawing.Size(68, 18)
        Me.header_DrawingStype.TabIndex = 18
        Me.header_DrawingStype.Text = "棒の形状："
        '
        'cbx_DrawingStyle
        '
        Me.cbx_DrawingStyle.BackColor = System.Drawing.Color.White
        Me.cbx_DrawingStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_DrawingStyle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbx_DrawingStyle.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbx_DrawingStyle.FormattingEnabled = True
        Me.cbx_DrawingStyle.Items.AddRange(New Object() {"フラット", "エンボス", "シリンダー", "くさび", "グラデーション"})
        Me.cbx_DrawingStyle.Location = New System.Drawing.Point(61, 195)
        Me.cbx_DrawingStyle.Margin = New System.Windows.Forms.Padding(2)
        Me.cbx_DrawingStyle.Name = "cbx_DrawingStyle"
        Me.cbx_DrawingStyle.Size = New System.Drawing.Size(113, 26)
        Me.cbx_DrawingStyle.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cbx_DrawingStyle, "グラフの棒の形状を選択します。")
        '
        'header_ColorPallete
        '
        Me.header_ColorPallete.AutoSize = True
        Me.header_ColorPallete.BackColor = System.Drawing.Color.Transparent
        Me.header_ColorPallete.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.header_ColorPallete.Location = New System.Drawing.Point(61, 122)
        Me.header_ColorPallete.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.header_ColorPallete.Name = "header_ColorPallete"
        Me.header_ColorPallete.Size = New System.Drawing.Size(104, 18)
        Me.header_ColorPallete.TabIndex = 16
        Me.header_ColorPallete.Text = "色の組み合わせ："
        '
        'cbx_ColorPallete
        '
        Me.cbx_ColorPallete.BackColor = System.Drawing.Color.White
        Me.cbx_ColorPallete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_ColorPallete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbx_ColorPallete.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbx_ColorPallete.FormattingEnabled = True
        Me.cbx_ColorPallete.Items.AddRange(New Object() {"Bright", "GrayScale", "Excel", "Light", "Pastel", "EarthTones", "SemiTransparent", "Berry", "Chocolate", "Fire", "SeaGreen", "BrightPastel"})
        Me.cbx_ColorPallete.Location = New System.Drawing.Point(61, 141)
        Me.cbx_ColorPallete.Margin = New System.Windows.Forms.Padding(2)
        Me.cbx_ColorPallete.Name = "cbx_ColorPallete"
        Me.cbx_ColorPallete.Size = New System.Drawing.Size(113, 26)
        Me.cbx_ColorPallete.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cbx_ColorPallete, "カラーパレットより色の組み合わせを選択します。")
        '
        'chk_100P
        '
        Me.chk_100P.AutoSize = True
        Me.chk_100P.BackColor = System.Drawing.Color.Transparent
        Me.chk_100P.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_100P.Location = New System.Drawing.Point(21, 84)
        Me.chk_100P.Margin = New System.Windows.Forms.Padding(2)
        Me.chk_100P.Name = "chk_100P"
        Me.chk_100P.Size = New System.Drawing.Size(60, 22)
        Me.chk_100P.TabIndex = 2
        Me.chk_100P.Text = "100%"
        Me.ToolTip1.SetToolTip(Me.chk_100P, "チェックを入れると 100％表示になります。")
        Me.chk_100P.UseVisualStyleBackColor = False
        '
        'chk_3D
        '
        Me.chk_3D.AutoSize = True
        Me.chk_3D.BackColor = System.Drawing.Color.Transparent
        Me.chk_3D.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk_3D.Location = New System.Drawing.Point(21, 57)
        Me.chk_3D.Margin = New System.Windows.Forms.Padding(2)
        Me.chk_3D.Name = "chk_3D"
        Me.chk_3D.Size = New System.Drawing.Size(47, 22)
        Me.chk_3D.TabIndex = 1
        Me.chk_3D.Text = "3 D"
        Me.ToolTip1.SetToolTip(Me.chk_3D, "チェックを入れると３Ｄ表示になります。")
        Me.chk_3D.UseVisualStyleBackColor = False
        '
        'nud_Point_Depth
        '
        Me.nud_Point_Depth.Increment = New Decimal(New Integer() {25, 0, 0, 0})
        Me.nud_Point_Depth.Location = New System.Drawing.Point(125, 57)
        Me.nud_Point_Depth.Margin = New System.Windows.Forms.Padding(2)
        Me.nud_Point_Depth.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nud_Point_Depth.Name = "nud_Point_Depth"
        Me.nud_Point_Depth.ReadOnly = True
        Me.nud_Point_Depth.Size = New System.Drawing.Size(48, 23)
        Me.nud_Point_Depth.TabIndex = 3
        Me.nud_Point_Depth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.nud_Point_Depth, "３Ｄ表示の奥行を指定します。")
        Me.nud_Point_Depth.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'nud_Rotation
        '
        Me.nud_Rotation.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_Rotation.Location = New System.Drawing.Point(125, 84)
        Me.nud_Rotation.Margin = New System.Windows.Forms.Padding(2)
        Me.nud_Rotation.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nud_Rotation.Minimum = New Decimal(New Integer() {180, 0, 0, -2147483648})
        Me.nud_Rotation.Name = "nud_Rotation"
        Me.nud_Rotation.Size = New System.Drawing.Size(48, 23)
        Me.nud_Rotation.TabIndex = 4
        Me.nud_Rotation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.nud_Rotation, "３Ｄ表示の回転角度を指定します。")
        Me.nud_Rotation.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'btn_Color_Dialog
        '
        Me.btn_Color_Dialog.Location = New System.Drawing.Point(115, 249)
        Me.btn_Color_Dialog.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Color_Dialog.Name = "btn_Color_Dialog"
        Me.btn_Color_Dialog.Size = New System.Drawing.Size(56, 26)
        Me.btn_Color_Dialog.TabIndex = 8
        Me.btn_Color_Dialog.Text = "色選択"
        Me.ToolTip1.SetToolTip(Me.btn_Color_Dialog, "カラーダイアログで背景色を選択します。")
        Me.btn_Color_Dialog.UseVisualStyleBackColor = True
        '
        'btn_Transparent
        '
        Me.btn_Transparent.Location = New System.Drawing.Point(61, 249)
        Me.btn_Transparent.Margin = New System.Windows.Forms.Padding(2)
        Me.btn_Transparent.Name = "btn_Transparent"
        Me.btn_Transparent.Size = New System.Drawing.Size(48, 26)
        Me.btn_Transparent.TabIndex = 7
        Me.btn_Transparent.Text = "透明"
        Me.ToolTip1.SetToolTip(Me.btn_Transparent, "背景を透明にします（三角定規の壁紙になります）。")
        Me.btn_Transparent.UseVisualStyleBackColor = True
        '
        'cbx_Legends_Position
        '
        Me.cbx_Legends_Position.BackColor = System.Drawing.Color.White
        Me.cbx_Legends_Position.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_Legends_Position.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbx_Legends_Position.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbx_Legends_Position.FormattingEnabled = True
        Me.cbx_Legends_Position.Items.AddRange(New Object() {"上", "下", "左", "右"})
        Me.cbx_Legends_Position.Location = New System.Drawing.Point(61, 357)
        Me.cbx_Legends_Position.Margin = New System.Windows.Forms.Padding(2)
        Me.cbx_Legends_Position.Name = "cbx_Legends_Position"
        Me.cbx_Legends_Position.Size = New System.Drawing.Size(113, 26)
        Me.cbx_Legends_Position.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cbx_Legends_Position, "凡例の表示位置を選択します。")
        '
        'lbl_奥行
        '
        Me.lbl_奥行.AutoSize = True
        Me.lbl_奥行.Location = New System.Drawing.Point(86, 58)
        Me.lbl_奥行.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_奥行.Name = "lbl_奥行"
        Me.lbl_奥行.Size = New System.Drawing.Size(36, 15)
        Me.lbl_奥行.TabIndex = 24
        Me.lbl_奥行.Text = "奥行:"
        Me.lbl_奥行.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_回転
        '
        Me.lbl_回転.AutoSize = True
        Me.lbl_回転.Location = New System.Drawing.Point(86, 86)
        Me.lbl_回転.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_回転.Name = "lbl_回転"
        Me.lbl_回転.Size = New System.Drawing.Size(36, 15)
        Me.lbl_回転.TabIndex = 25
        Me.lbl_回転.Text = "回転:"
        Me.lbl_回転.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'header_凡例の位置
        '
        Me.header_凡例の位置.AutoSize = True
        Me.header_凡例の位置.BackColor = System.Drawing.Color.Transparent
        Me.header_凡例の位置.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.header_凡例の位置.Location = New System.Drawing.Point(61, 337)
        Me.header_凡例の位置.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.header_凡例の位置.Name = "header_凡例の位置"
        Me.header_凡例の位置.Size = New System.Drawing.Size(80, 18)
        Me.header_凡例の位置.TabIndex = 27
        Me.header_凡例の位置.Text = "凡例の位置："
        '
        'frm_Chart_Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(187, 395)
        Me.Controls.Add(Me.cbx_Legends_Position)
        Me.Controls.Add(Me.btn_Transparent)
        Me.Controls.Add(Me.btn_Color_Dialog)
        Me.Controls.Add(Me.nud_Rotation)
        Me.Controls.Add(Me.lbl_回転)
        Me.Controls.Add(Me.lbl_奥行)
        Me.Controls.Add(Me.nud_Point_Depth)
        Me.Controls.Add(Me.cbx_AxisY_Interval)
        Me.Controls.Add(Me.cbx_グラフ)
        Me.Controls.Add(Me.header_グラフ)
        Me.Controls.Add(Me.chk_3D)
        Me.Controls.Add(Me.chk_100P)
        Me.Controls.Add(Me.cbx_ColorPallete)
        Me.Controls.Add(Me.cbx_DrawingStyle)
        Me.Controls.Add(Me.header_凡例の位置)
        Me.Controls.Add(Me.header_目盛の間隔)
        Me.Controls.Add(Me.header_Background)
        Me.Controls.Add(Me.header_ColorPallete)
        Me.Controls.Add(Me.header_DrawingStype)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Chart_Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " グラフ設定"
        CType(Me.nud_Point_Depth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Rotation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents header_目盛の間隔 As System.Windows.Forms.Label
    Friend WithEvents cbx_AxisY_Interval As System.Windows.Forms.ComboBox
    Friend WithEvents header_グラフ As System.Windows.Forms.Label
    Friend WithEvents cbx_グラフ As System.Windows.Forms.ComboBox
    Friend WithEvents header_Background As System.Windows.Forms.Label
    Friend WithEvents header_DrawingStype As System.Windows.Forms.Label
    Friend WithEvents cbx_DrawingStyle As System.Windows.Forms.ComboBox
    Friend WithEvents header_ColorPallete As System.Windows.Forms.Label
    Friend WithEvents cbx_ColorPallete As System.Windows.Forms.ComboBox
    Friend WithEvents chk_100P As System.Windows.Forms.CheckBox
    Friend WithEvents chk_3D As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents nud_Point_Depth As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_奥行 As System.Windows.Forms.Label
    Friend WithEvents lbl_回転 As System.Windows.Forms.Label
    Friend WithEvents nud_Rotation As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_Color_Dialog As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents btn_Transparent As System.Windows.Forms.Button
    Friend WithEvents header_凡例の位置 As System.Windows.Forms.Label
    Friend WithEvents cbx_Legends_Position As System.Windows.Forms.ComboBox
End Class
