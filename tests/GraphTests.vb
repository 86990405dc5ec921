Imports System.Windows.Forms.DataVisualization.Charting

Public Class GraphTests
    ''' <summary>
    ''' Three consecutive days ending today, in the yyyy/MM/dd form the seeded rows use.
    ''' </summary>
    Private Shared ReadOnly day0 As String = Date.Now.AddDays(-2).ToString("yyyy/MM/dd")
    Private Shared ReadOnly day1 As String = Date.Now.AddDays(-1).ToString("yyyy/MM/dd")
    Private Shared ReadOnly day2 As String = Date.Now.ToString("yyyy/MM/dd")

    ''' <summary>
    ''' Flattens every series into "series label value" strings, series by series and point by
    ''' point. One array comparison then checks the grouping, the order and the sums together.
    ''' </summary>
    Private Shared Function Sums(chart As Chart) As String()
        Return chart.Series.SelectMany(Function(s) s.Points.Select(Function(p) $"{s.Name} {p.AxisLabel} {p.YValue}")).ToArray()
    End Function

    <Fact>
    Public Sub Each_view_shows_the_sums_of_the_logs_and_the_settings_reach_the_chart()
        RunUI(Sub()
                  ' The second day has two 会議 rows, 30 and 45 minutes. The 45 is written as
                  ' '00:45' without seconds. 資料作成 has no row on the first day.
                  Dim main = StartApp($"INSERT INTO TC_Log VALUES ('1', '', '001', '会議', '{day0}', '09:00', '{day0}', '09:10', '00:10:00', '');" &
                                      $"INSERT INTO TC_Log VALUES ('1', '', '001', '会議', '{day1}', '09:00', '{day1}', '09:30', '00:30:00', '');" &
                                      $"INSERT INTO TC_Log VALUES ('1', '', '001', '会議', '{day1}', '10:00', '{day1}', '10:45', '00:45', '');" &
                                      $"INSERT INTO TC_Log VALUES ('1', '', '002', '資料作成', '{day1}', '11:00', '{day1}', '11:20', '00:20:00', '');" &
                                      $"INSERT INTO TC_Log VALUES ('1', '', '001', '会議', '{day2}', '09:00', '{day2}', '10:00', '01:00:00', '');" &
                                      $"INSERT INTO TC_Log VALUES ('1', '', '002', '資料作成', '{day2}', '13:00', '{day2}', '13:15', '00:15:00', '');")
                  main.Menu_Log.PerformClick()
                  Dim log = Global.TaskClock.My.MyProject.Forms.frm_Log_Display
                  log.Menu_グラフ表示.PerformClick()
                  Assert.True(log.Chart1.Visible)
                  Assert.False(log.dgv_Log.Visible)
                  ' Minutes per task and day: 会議 10, 30 + 45 = 75, 60. 資料作成 gets a 0 point on its
                  ' empty day, then 20 and 15.
                  Assert.Equal({$"会議 {day0} 10", $"会議 {day1} 75", $"会議 {day2} 60", $"資料作成 {day0} 0", $"資料作成 {day1} 20", $"資料作成 {day2} 15"}, Sums(log.Chart1))
                  Assert.Equal(SeriesChartType.StackedColumn, log.Chart1.Series(0).ChartType)

                  log.Menu_グラフ設定.PerformClick()
                  ' The settings menu stays disabled while the settings form is open and is
                  ' enabled again once it closes.
                  Assert.False(log.Menu_グラフ設定.Enabled)
                  Dim setting = Global.TaskClock.My.MyProject.Forms.frm_Chart_Setting
                  setting.chk_100P.Checked = True
                  Assert.Equal(SeriesChartType.StackedColumn100, log.Chart1.Series(0).ChartType)
                  setting.cbx_グラフ.SelectedIndex = 1
                  ' Index 1 gives one series summing both tasks per day: 10 + 0 = 10, 75 + 20 =
                  ' 95, 60 + 15 = 75.
                  Assert.Equal({$"時間（分） {day0} 10", $"時間（分） {day1} 95", $"時間（分） {day2} 75"}, Sums(log.Chart1))
                  setting.cbx_グラフ.SelectedIndex = 2
                  ' Index 2 gives the same sums transposed, with one series per day and one point
                  ' per task. The 100 % chart type set earlier survives the change.
                  Assert.Equal({$"{day0} 会議 10", $"{day0} 資料作成 0", $"{day1} 会議 75", $"{day1} 資料作成 20", $"{day2} 会議 60", $"{day2} 資料作成 15"}, Sums(log.Chart1))
                  Assert.Equal(SeriesChartType.StackedColumn100, log.Chart1.Series(0).ChartType)
                  setting.cbx_グラフ.SelectedIndex = 3
                  ' Index 3 gives totals per task over all days: 10 + 75 + 60 = 145 and 0 + 20 +
                  ' 15 = 35.
                  Assert.Equal({"時間（分） 会議 145", "時間（分） 資料作成 35"}, Sums(log.Chart1))

                  setting.cbx_ColorPallete.SelectedIndex = 0
                  setting.cbx_DrawingStyle.SelectedIndex = 3
                  setting.cbx_AxisY_Interval.SelectedIndex = 5
                  setting.cbx_Legends_Position.SelectedIndex = 0
                  setting.chk_3D.Checked = True
                  setting.nud_Rotation.Value = 30
                  setting.nud_Point_Depth.Value = 200
                  Dim area = log.Chart1.ChartAreas(0)
                  Assert.Equal(ChartColorPalette.Bright, log.Chart1.Palette)
                  Assert.Equal("Wedge", log.Chart1.Series(0)("DrawingStyle"))
                  Assert.Equal(10080.0, area.AxisY.Interval)
                  Assert.Equal(Docking.Top, log.Chart1.Legends(0).Docking)
                  Assert.True(area.Area3DStyle.Enable3D)
                  Assert.Equal({30, 200}, {area.Area3DStyle.Rotation, area.Area3DStyle.PointDepth})
                  ' Transparent leaves the chart area transparent and puts an image behind the log
                  ' form. Accepting the colour dialog instead gives a top-bottom gradient and
                  ' removes that image.
                  setting.btn_Transparent.PerformClick()
                  Assert.Equal(Color.Transparent, area.BackColor)
                  Assert.NotNull(log.BackgroundImage)
                  Answer("OK")
                  setting.btn_Color_Dialog.PerformClick()
                  Assert.Equal(GradientStyle.TopBottom, area.BackGradientStyle)
                  Assert.Null(log.BackgroundImage)

                  setting.Close()
                  Assert.True(log.Menu_グラフ設定.Enabled)
                  ' A second click on the graph menu brings the log grid back.
                  log.Menu_グラフ表示.PerformClick()
                  Assert.True(log.dgv_Log.Visible)
              End Sub)
    End Sub

End Class
