' Stand-in for the chart control (System.Windows.Forms.DataVisualization.Charting), a renderer that
' Mono does not implement. It keeps what it is given and paints each series' points as plain bars,
' stacked for the stacked chart types, with the series' names.
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartColorPalette
        None
        Bright
        Grayscale
        Excel
        Light
        Pastel
        EarthTones
        SemiTransparent
        Berry
        Chocolate
        Fire
        SeaGreen
        BrightPastel
    End Enum

    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum

    Public Enum GradientStyle
        None
        LeftRight
        TopBottom
    End Enum

    Public Enum SeriesChartType
        Column = 10
        StackedColumn = 11
        StackedColumn100 = 12
    End Enum

    ' A collection whose items are also found by their Name.
    Public Class NamedCollection(Of T As ChartElement)
        Inherits ObjectModel.Collection(Of T)

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Return Me.First(Function(element) element.Name = name)
            End Get
        End Property
    End Class

    Public MustInherit Class ChartElement
        Public Property Name As String = ""
    End Class

    Public Class Axis
        Public Property Interval As Double
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property Rotation As Integer
        Public Property Inclination As Integer
        Public Property PointDepth As Integer = 100
    End Class

    Public Class ChartArea
        Inherits ChartElement
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        ''' <summary>
        ''' Stored only, because OnPaint draws flat bars; the real Chart renders the area in 3D when
        ''' Enable3D is set.
        ''' </summary>
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
        Public Property BackColor As Color = Color.White
        Public Property BackGradientStyle As GradientStyle
    End Class

    Public Class Legend
        Inherits ChartElement
        Public Property Docking As Docking = Docking.Right
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValue As Double
    End Class

    Public Class DataPointCollection
        Inherits ObjectModel.Collection(Of DataPoint)

        Public Function AddXY(xValue As Object, yValue As Object) As Integer
            Add(New DataPoint With {.AxisLabel = CStr(xValue), .YValue = CDbl(yValue)})
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Inherits ChartElement
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public ReadOnly Property Points As New DataPointCollection
        Private ReadOnly custom_Properties As New Dictionary(Of String, String)

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        ' Custom properties such as "DrawingStyle".
        Default Public Property Item(name As String) As String
            Get
                Dim value As String = Nothing
                custom_Properties.TryGetValue(name, value)
                Return value
            End Get
            Set(value As String)
                ' Stored only, because OnPaint never reads these, so a DrawingStyle such as
                ' Cylinder still draws plain bars, unlike the real Chart.
                custom_Properties(name) = value
            End Set
        End Property
    End Class

    Public Class SeriesCollection
        Inherits NamedCollection(Of Series)

        Public Overloads Function Add(name As String) As Series
            Dim series As New Series(name)
            Add(series)
            Return series
        End Function
    End Class

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Legends As New NamedCollection(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection
        ''' <summary>
        ''' Kept but never read: OnPaint colours each series by stepping through KnownColor from
        ''' SteelBlue, while the real Chart takes series colours from this palette.
        ''' </summary>
        Public Property Palette As ChartColorPalette = ChartColorPalette.BrightPastel

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' Each label's points side by side, or on top of each other when stacked (to 100 % for
        ' StackedColumn100); the series' names as a legend line at the top.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            If ChartAreas.Count > 0 Then g.Clear(ChartAreas(0).BackColor)
            Dim labels As List(Of String) = Series.SelectMany(Function(s) s.Points).Select(Function(p) p.AxisLabel).Distinct().ToList()
            If labels.Count = 0 Then Return
            ' A single series whose type is not Column stacks every series at each label, while
            ' the real Chart stacks only the series whose own type is stacked.
            Dim stacked As Boolean = Series.Any(Function(s) s.ChartType <> SeriesChartType.Column)
            Dim percent As Boolean = Series.Any(Function(s) s.ChartType = SeriesChartType.StackedColumn100)
            Dim total = Function(label As String) Series.SelectMany(Function(s) s.Points).Where(Function(p) p.AxisLabel = label).Sum(Function(p) p.YValue)
            Dim top As Double = If(percent, 100, If(stacked, labels.Max(total), Series.SelectMany(Function(s) s.Points).Max(Function(p) p.YValue)))
            If top <= 0 Then top = 1
            Dim plot As New Rectangle(30, Font.Height + 10, Width - 40, Height - 2 * Font.Height - 20)
            Dim slot As Single = CSng(plot.Width / labels.Count)
            For i = 0 To labels.Count - 1
                Dim base As Single = plot.Bottom
                For s = 0 To Series.Count - 1
                    Dim point As DataPoint = Series(s).Points.FirstOrDefault(Function(p) p.AxisLabel = labels(i))
                    If point Is Nothing Then Continue For
                    Dim value As Double = If(percent, point.YValue * 100 / total(labels(i)), point.YValue)
                    Dim h As Single = CSng(value / top * plot.Height)
                    Dim w As Single = If(stacked, slot * 0.6F, slot * 0.8F / Series.Count)
                    Dim x As Single = plot.X + i * slot + If(stacked, slot * 0.2F, slot * 0.1F + s * w)
                    Using brush As New SolidBrush(Color.FromKnownColor(CType(KnownColor.SteelBlue + s * 7, KnownColor)))
                        g.FillRectangle(brush, x, If(stacked, base, plot.Bottom) - h, w, h)
                    End Using
                    If stacked Then base -= h
                Next
                g.DrawString(labels(i), Font, Brushes.Black, plot.X + i * slot, plot.Bottom + 4)
            Next
            g.DrawString(String.Join("  ", Series.Select(Function(s) s.Name)), Font, Brushes.Black, plot.X, 4)
        End Sub
    End Class

End Namespace
