' Stand-in for System.Windows.Forms.DataVisualization's Chart, whose Mono build throws from
' BeginInit. It holds only the members the curve page and its designer use: each series keeps its
' points, each axis its interval and limits, and the series are drawn as plain lines.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AreaAlignmentOrientations
        None
    End Enum

    Public Enum AreaAlignmentStyles
        None
    End Enum

    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum

    Public Enum AxisType
        Primary
        Secondary
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
    End Enum

    Public Enum DateTimeIntervalType
        Auto
        NotSet
        Hours
    End Enum

    Public Enum SeriesChartType
        Line
        Spline
    End Enum

    Public Enum TextOrientation
        Horizontal
    End Enum

    Public Enum TickMarkStyle
        None
        AcrossAxis
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New NamedCollection(Of ChartArea)
        Public ReadOnly Property Series As New NamedCollection(Of Series)

        Public Sub New()
            DoubleBuffered = True
            Series.Chart = Me
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>
        ''' Only the lines are painted, with no axes, grids, labels or tick marks. Each is drawn as
        ''' straight segments whatever ChartType says, so a Spline series is not smoothed as it is
        ''' in the real Chart.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each line As Series In Series
                If line.Points.Count < 2 Then Continue For
                Dim area As ChartArea = ChartAreas(line.ChartArea)
                Dim axisX As Axis = If(line.XAxisType = AxisType.Secondary, area.AxisX2, area.AxisX)
                Dim axisY As Axis = If(line.YAxisType = AxisType.Secondary, area.AxisY2, area.AxisY)
                ' InnerPlotPosition is used as set even while Auto is True, where the real chart
                ' lays out the plot area itself.
                Dim plot As New RectangleF(Width * area.InnerPlotPosition.X / 100, Height * area.InnerPlotPosition.Y / 100,
                                          Width * area.InnerPlotPosition.Width / 100, Height * area.InnerPlotPosition.Height / 100)
                Dim corners(line.Points.Count - 1) As PointF
                For i As Integer = 0 To line.Points.Count - 1
                    corners(i) = New PointF(plot.X + plot.Width * axisX.Scale(line.Points(i).XValue),
                                            plot.Bottom - plot.Height * axisY.Scale(line.Points(i).YValues(0)))
                Next
                Using pen As New Pen(line.Color, line.BorderWidth)
                    If line.BorderDashStyle = ChartDashStyle.Dash Then pen.DashStyle = DashStyle.Dash
                    e.Graphics.DrawLines(pen, corners)
                End Using
            Next
        End Sub
    End Class

    Public Class NamedCollection(Of T As NamedElement)
        Inherits Collection(Of T)

        Friend Chart As Chart

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            item.Chart = Chart
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Return Me.First(Function(element) element.Name = name)
            End Get
        End Property
    End Class

    Public MustInherit Class NamedElement
        Public Property Name As String
        Friend Chart As Chart
    End Class

    Public Class ChartArea
        Inherits NamedElement
        Public Property AlignmentOrientation As AreaAlignmentOrientations
        Public Property AlignmentStyle As AreaAlignmentStyles
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
        Public Property BorderColor As Color
        Public ReadOnly Property InnerPlotPosition As New ElementPosition
        Public ReadOnly Property Position As New ElementPosition
        Public Property ShadowColor As Color
    End Class

    ''' <summary>Place of an element, in percent of the chart's size.</summary>
    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single = 100
        Public Property Height As Single = 100
    End Class

    Public Class Axis
        Public Property Enabled As AxisEnabled
        Public Property Interval As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IntervalType As DateTimeIntervalType
        Public Property IsLabelAutoFit As Boolean
        Public Property IsMarginVisible As Boolean
        Public Property IsMarksNextToAxis As Boolean
        Public Property IsStartedFromZero As Boolean
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public Property LineColor As Color
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
        ''' <summary>
        ''' Minimum and Maximum stay 0 and 1 unless set and are never fitted to the data, whereas
        ''' the real Axis defaults to automatic limits (NaN) and computes them from the points.
        ''' </summary>
        Public Property Maximum As Double = 1
        Public Property MaximumAutoSize As Single
        Public Property Minimum As Double
        Public ReadOnly Property MinorGrid As New Grid
        Public ReadOnly Property MinorTickMark As New TickMark
        Public ReadOnly Property ScaleView As New AxisScaleView
        Public Property TextOrientation As TextOrientation
        Public Property TitleAlignment As StringAlignment
        Public Property TitleFont As Font
        Public Property TitleForeColor As Color

        ''' <summary>Where value lies between Minimum (0) and Maximum (1).</summary>
        Friend Function Scale(value As Double) As Single
            Return CSng((value - Minimum) / (Maximum - Minimum))
        End Function
    End Class

    Public Class LabelStyle
        Public Property Enabled As Boolean = True
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property Format As String
        Public Property Interval As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IntervalType As DateTimeIntervalType
        Public Property IsEndLabelVisible As Boolean
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public Property IntervalOffset As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IntervalType As DateTimeIntervalType
        Public Property LineColor As Color
        Public Property LineDashStyle As ChartDashStyle
        Public Property LineWidth As Integer
    End Class

    Public Class TickMark
        Inherits Grid
        Public Property Size As Single
        Public Property TickMarkStyle As TickMarkStyle
    End Class

    Public Class AxisScaleView
        Public Property Zoomable As Boolean
    End Class

    Public Class Series
        Inherits NamedElement
        Public Property BorderDashStyle As ChartDashStyle
        Public Property BorderWidth As Integer = 1
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property Color As Color
        Public Property IsValueShownAsLabel As Boolean
        Public ReadOnly Property Points As New DataPointCollection(Me)
        Public Property XAxisType As AxisType
        Public Property YAxisType As AxisType
    End Class

    ''' <summary>
    ''' Each change redraws the chart that holds the series.
    ''' </summary>
    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly series As Series

        Friend Sub New(series As Series)
            Me.series = series
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            series.Chart?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            series.Chart?.Invalidate()
        End Sub

        ''' <summary>
        ''' Both values go through CDbl, so a DateTime or a non-numeric x throws here, while the
        ''' real AddXY accepts such x values.
        ''' </summary>
        Public Sub AddXY(x As Object, y As Object)
            Add(New DataPoint With {.XValue = CDbl(x), .YValues = {CDbl(y)}})
        End Sub
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

End Namespace
