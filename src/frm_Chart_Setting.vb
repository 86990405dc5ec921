' Reads this dialog's combo boxes, check boxes and spinners and writes each choice straight onto
' frm_Log_Display.Chart1 or that form, keeping no fields of its own. Each selection handler
' returns at once while frm_Log_Display.bln_ハンドラ_有効 is False, and otherwise calls a Public
' prc_Set_* routine that maps the selected index to a chart setting, so the same mapping can also
' be applied without raising the event. The graph choice drives frm_Log_Display's table-building
' and display routines. On close, the owner form's Menu_グラフ設定 is re-enabled only if the chart is
' visible.
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frm_Chart_Setting


    ''' <summary>
    ''' Assigning SelectedIndex here raises each SelectedIndexChanged handler, which only acts if
    ''' bln_ハンドラ_有効 is already True. The spinner ValueChanged handlers have no such check, so
    ''' setting 150 and 15 writes PointDepth and Rotation to the chart immediately whenever those
    ''' values change.
    ''' </summary>
    Private Sub frm_Chart_Setting_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.chk_3D.Checked = False
        Me.chk_100P.Checked = False
        Me.nud_Point_Depth.Value = 150
        Me.nud_Rotation.Value = 15
        ' chk_3D was just set False, so this branch always runs, and the depth and rotation
        ' controls stay hidden until 3D is checked.
        If Me.chk_3D.Checked = False Then
            Me.lbl_奥行.Visible = False
            Me.lbl_回転.Visible = False
            Me.nud_Point_Depth.Visible = False
            Me.nud_Rotation.Visible = False
        End If

        ' With these defaults the palette is EarthTones (5), the drawing style Cylinder (2), the
        ' legend docks Left (2) and the Y interval is 60 (0).
        Me.cbx_グラフ.SelectedIndex = 0
        Me.cbx_ColorPallete.SelectedIndex = 5
        Me.cbx_DrawingStyle.SelectedIndex = 2
        Me.cbx_AxisY_Interval.SelectedIndex = 0
        Me.cbx_Legends_Position.SelectedIndex = 2

    End Sub


    Private Sub cbx_グラフ_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbx_グラフ.SelectedIndexChanged

        If frm_Log_Display.bln_ハンドラ_有効 = False Then Exit Sub

        Call prc_Set_グラフ()

    End Sub
    ''' <summary>
    ''' Each case calls its TBL_作成 routine before the matching グラフ表示 routine. chk_100P is shown only
    ''' for cases 0 and 2 and the fallback. Any other index, such as -1 with nothing selected, uses
    ''' case 0's pair.
    ''' </summary>
    Public Sub prc_Set_グラフ()

        Select Case Me.cbx_グラフ.SelectedIndex
            Case 0
                Call frm_Log_Display.prc_日付_タスク_TBL_作成()
                Call frm_Log_Display.prc_日付_タスク_グラフ表示()
                Me.chk_100P.Visible = True
            Case 1
                Call frm_Log_Display.prc_日付_TBL_作成()
                Call frm_Log_Display.prc_日付_グラフ表示()
                Me.chk_100P.Visible = False
            Case 2
                Call frm_Log_Display.prc_タスク_日付_TBL_作成()
                Call frm_Log_Display.prc_タスク_日付_グラフ表示()
                Me.chk_100P.Visible = True
            Case 3
                Call frm_Log_Display.prc_タスク_TBL_作成()
                Call frm_Log_Display.prc_タスク_グラフ表示()
                Me.chk_100P.Visible = False
            Case Else
                Call frm_Log_Display.prc_日付_タスク_TBL_作成()
                Call frm_Log_Display.prc_日付_タスク_グラフ表示()
                Me.chk_100P.Visible = True
        End Select

    End Sub


    Private Sub cbx_ColorPallete_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbx_ColorPallete.SelectedIndexChanged

        If frm_Log_Display.bln_ハンドラ_有効 = False Then Exit Sub

        Call prc_Set_ColorPallete()

    End Sub
    Public Sub prc_Set_ColorPallete()

        ' Indices 0 to 11 map in order to the palettes below. Any other index leaves Palette
        ' unchanged.
        Select Case Me.cbx_ColorPallete.SelectedIndex
            Case 0
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Bright
            Case 1
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Grayscale
            Case 2
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Excel
            Case 3
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Light
            Case 4
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Pastel
            Case 5
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.EarthTones
            Case 6
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SemiTransparent
            Case 7
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Berry
            Case 8
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Chocolate
            Case 9
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.Fire
            Case 10
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.SeaGreen
            Case 11
                frm_Log_Display.Chart1.Palette = _
                    System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.BrightPastel
        End Select

    End Sub


    Private Sub cbx_DrawingStyle_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbx_DrawingStyle.SelectedIndexChanged

        If frm_Log_Display.bln_ハンドラ_有効 = False Then Exit Sub

        Call prc_Set_DrawingStyle()

    End Sub
    Public Sub prc_Set_DrawingStyle()

        ' Writes the DrawingStyle custom property onto Series 0 through int_Series_Cnt - 1, so
        ' every index up to the count must exist in Chart1.Series. A count of 0 runs no
        ' iterations, and a selection outside 0 to 4 changes no series.
        For i = 1 To frm_Log_Display.int_Series_Cnt
            Select Case Me.cbx_DrawingStyle.SelectedIndex
                Case 0
                    frm_Log_Display.Chart1.Series(i - 1).Item("DrawingStyle") = "Default"
                Case 1
                    frm_Log_Display.Chart1.Series(i - 1).Item("DrawingStyle") = "Emboss"
                Case 2
                    frm_Log_Display.Chart1.Series(i - 1).Item("DrawingStyle") = "Cylinder"
                Case 3
                    frm_Log_Display.Chart1.Series(i - 1).Item("DrawingStyle") = "Wedge"
                Case 4
                    frm_Log_Display.Chart1.Series(i - 1).Item("DrawingStyle") = "LightToDark"
            End Select
        Next

    End Sub


    Private Sub cbx_AxisY_Interval_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbx_AxisY_Interval.SelectedIndexChanged

        If frm_Log_Display.bln_ハンドラ_有効 = False Then Exit Sub

        Call prc_Set_AxisY_Interval()

    End Sub
    Public Sub prc_Set_AxisY_Interval()

        ' The +1 shifts index 0 to case 1. For example, index 3 gives case 4, which gives 480.
        ' Steps double from 60 to 480, then 1440 = 24 × 60 and 10080 = 7 × 1440. Case 0 is reached
        ' only when SelectedIndex is -1, and it also gives 60.
        Select Case Me.cbx_AxisY_Interval.SelectedIndex + 1
            Case 0
                frm_Log_Display.Chart1.ChartAreas(0).AxisY.Interval = 60
            Case 1
                frm_Log_Display.Chart1.ChartAreas(0).AxisY.Interval = 60
            Case 2
                frm_Log_Display.Chart1.ChartAreas(0).AxisY.Interval = 120
            Case 3
                frm_Log_Display.Chart1.ChartAreas(0).AxisY.Interval = 240
            Case 4
                frm_Log_Display.Chart1.ChartAreas(0).AxisY.Interval = 480
            Case 5
                frm_Log_Display.Chart1.ChartAreas(0).AxisY.Interval = 1440
            Case 6
                frm_Log_Display.Chart1.ChartAreas(0).AxisY.Interval = 10080
        End Select

    End Sub


    Private Sub cbx_Legends_Position_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbx_Legends_Position.SelectedIndexChanged

        If frm_Log_Display.bln_ハンドラ_有効 = False Then Exit Sub

        Call prc_Set_Legends_Position()

    End Sub
    Public Sub prc_Set_Legends_Position()

        ' Only Legends(0) is docked. An index outside 0 to 3 leaves its docking unchanged.
        Select Case Me.cbx_Legends_Position.SelectedIndex
            Case 0
                frm_Log_Display.Chart1.Legends(0).Docking = _
                    DataVisualization.Charting.Docking.Top
            Case 1
                frm_Log_Display.Chart1.Legends(0).Docking = _
                    DataVisualization.Charting.Docking.Bottom
            Case 2
                frm_Log_Display.Chart1.Legends(0).Docking = _
                    DataVisualization.Charting.Docking.Left
            Case 3
                frm_Log_Display.Chart1.Legends(0).Docking = _
                    DataVisualization.Charting.Docking.Right
        End Select

    End Sub


    Private Sub chk_3D_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_3D.CheckedChanged

        If frm_Log_Display.bln_ハンドラ_有効 = False Then Exit Sub

        ' Turning 3D on fixes Rotation and Inclination at 10 instead of reading nud_Rotation.
        ' Turning it off only clears Enable3D, so PointDepth and Rotation stay on the area for the
        ' next time 3D is enabled.
        If chk_3D.Checked = True Then
            frm_Log_Display.Chart1.ChartAreas(0).Area3DStyle.Enable3D = True
            frm_Log_Display.Chart1.ChartAreas(0).Area3DStyle.Rotation = 10
            frm_Log_Display.Chart1.ChartAreas(0).Area3DStyle.Inclination = 10
            Me.lbl_奥行.Visible = True
            Me.lbl_回転.Visible = True
            Me.nud_Point_Depth.Visible = True
            Me.nud_Rotation.Visible = True
        Else
            frm_Log_Display.Chart1.ChartAreas(0).Area3DStyle.Enable3D = False
            Me.lbl_奥行.Visible = False
            Me.lbl_回転.Visible = False
            Me.nud_Point_Depth.Visible = False
            Me.nud_Rotation.Visible = False
        End If

    End Sub


    Private Sub chk_100P_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_100P.CheckedChanged

        If frm_Log_Display.bln_ハンドラ_有効 = False Then Exit Sub

        ' Redraws the current graph type with its display routine only, without calling the TBL_作成
        ' routine first as prc_Set_グラフ does. An index outside 0 to 3 redraws nothing.
        Select Case Me.cbx_グラフ.SelectedIndex
            Case 0
                Call frm_Log_Display.prc_日付_タスク_グラフ表示()
            Case 1
                Call frm_Log_Display.prc_日付_グラフ表示()
            Case 2
                Call frm_Log_Display.prc_タスク_日付_グラフ表示()
            Case 3
                Call frm_Log_Display.prc_タスク_グラフ表示()
        End Select

    End Sub

    Private Sub nud_Point_Depth_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nud_Point_Depth.ValueChanged

        ' There is no bln_ハンドラ_有効 check here, so every value change reaches the chart at once,
        ' including the one made in Load.
        frm_Log_Display.Chart1.ChartAreas(0).Area3DStyle.PointDepth = CInt(nud_Point_Depth.Value)

    End Sub

    Private Sub nud_Rotation_VlaueChanged(sender As System.Object, e As System.EventArgs) Handles nud_Rotation.ValueChanged

        ' Overwrites the fixed Rotation of 10 set when 3D was turned on.
        frm_Log_Display.Chart1.ChartAreas(0).Area3DStyle.Rotation = CInt(nud_Rotation.Value)

    End Sub

    Private Sub btn_Transparent_Click(sender As System.Object, e As System.EventArgs) Handles btn_Transparent.Click

        ' Puts the resource image behind the chart and removes the area's colour and gradient
        ' fill, so the chart area no longer paints over the image.
        frm_Log_Display.BackgroundImage = My.Resources.wallppr045
        frm_Log_Display.Chart1.ChartAreas(0).BackColor = Color.Transparent
        frm_Log_Display.Chart1.ChartAreas(0).BackGradientStyle = DataVisualization.Charting.GradientStyle.None

    End Sub


    Private Sub btn_Color_Dialog_Click(sender As System.Object, e As System.EventArgs) Handles btn_Color_Dialog.Click

        ' A new dialog is created on each click. It opens at White, with a preset set of custom
        ' colours.
        Dim ColorDialog1 As New ColorDialog
        ColorDialog1.Color = Color.White
        ColorDialog1.CustomColors = { _
            &H33, &H66, &H99, &HCC, &H3300, &H3333, &H3366, &H3399, _
            &H33CC, &H6600, &H6633, &H6666, &H6699, &H66CC, &H9900, &H9933}

        ' Only OK clears the background image and applies the colour. Cancel leaves both as they
        ' were.
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            frm_Log_Display.BackgroundImage = Nothing
            frm_Log_Display.Chart1.ChartAreas(0).BackColor = ColorDialog1.Color
        End If
        ' The TopBottom gradient is applied whether or not OK was pressed. It blends the area's
        ' BackColor toward its BackSecondaryColor.
        frm_Log_Display.Chart1.ChartAreas(0).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom

    End Sub


    Private Sub frm_Chart_Setting_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

        ' The close is never cancelled here. The menu item is enabled only while Chart1 is
        ' visible.
        If frm_Log_Display.Chart1.Visible = True Then
            frm_Log_Display.Menu_グラフ設定.Enabled = True
        Else
            frm_Log_Display.Menu_グラフ設定.Enabled = False

        End If

    End Sub

End Class
