' STAND-IN: a small replacement for the framework's System.Windows.Forms.DataVisualization, built
' and loaded only where Mono runs the program (Mono's own copy throws NotImplementedException from
' ChartAreas.Add). It holds only what the program's designer files and chart modules use: a Chart
' control that paints, for each chart area, its axes and grid and each enabled series as a line
' through its points, with a legend of the series' names. The 3-D style is kept, and not drawn.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Linq

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Only Solid and Dot are defined here, while the framework's ChartDashStyle also has NotSet,
    ''' Dash, DashDot and DashDotDot, so the numbers behind these members differ from the
    ''' framework's.
    ''' </summary>
    Public Enum ChartDashStyle
        Solid
        Dot
    End Enum

    Public Enum SeriesChartType
        ''' <summary>
        ''' FastLine is the only chart type in this stub. Every enabled series is drawn as a line
        ''' whatever type it has, while the framework draws each of its many types in its own way.
        ''' </summary>
        FastLine
    End Enum

    ''' <summary>An element that a chart's collections find by name; a change repaints its chart.</summary>
    Public MustInherit Class ChartNamedElement
        Friend Owner As Chart
        Private _name As String = ""

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)
        Private ReadOnly _chart As Chart

        Friend Sub New(chart As Chart)
            _chart = chart
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No chart element is named '" & name & "'.")
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            For Each element As T In Me
                If element.Name = item.Name Then Throw New ArgumentException("A chart element named '" & item.Name & "' already exists.")
            Next
            item.Owner = _chart
            MyBase.InsertItem(index, item)
            _chart.Invalidate()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)

        Friend Sub New(chart As Chart)
            MyBase.New(chart)
        End Sub

        Public Overloads Function Add(name As String) As Series
            Dim newSeries As New Series With {.Name = name}
            MyBase.Add(newSeries)
            Return newSeries
        End Function
    End Class

    Public Class Legend
        Inherits ChartNamedElement
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
    End Class

    ''' <summary>Minimum and Maximum are NaN until set, and then follow the data.</summary>
    Public Class Axis
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public Property LineWidth As Integer = 1
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
    End Class

    Public Class LabelStyle
        Public Property Interval As Double
    End Class

    Public Class Grid
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Private _enabled As Boolean = True
        Private _color As Color = Color.Empty

        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        ''' <summary>
        ''' A new series defaults to FastLine here, the only member, unlike the framework, where a
        ''' new series is a Column chart.
        ''' </summary>
        Public Property ChartType As SeriesChartType
        Public Property BorderWidth As Integer = 1
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                _color = value
                Changed()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Changed()
            End Set
        End Property
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Private ReadOnly _series As Series

        Friend Sub New(series As Series)
            _series = series
        End Sub

        ''' <summary>Replaces the points: x from xValue, and one y from each of yValues, in step.</summary>
        Public Sub DataBindXY(xValue As IEnumerable, ParamArray yValues As IEnumerable())
            Dim yEnumerators As New List(Of IEnumerator)
            For Each y As IEnumerable In yValues
                yEnumerators.Add(y.GetEnumerator())
            Next
            Clear()
            For Each x As Object In xValue
                Dim ys(yEnumerators.Count - 1) As Double
                For i As Integer = 0 To yEnumerators.Count - 1
                    If yEnumerators(i).MoveNext() Then ys(i) = Convert.ToDouble(yEnumerators(i).Current)
                Next
                Add(New DataPoint With {.XValue = Convert.ToDouble(x), .YValues = ys})
            Next
            _series.Changed()
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Const LegendWidth As Integer = 150

        Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            ChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me)
            Legends = New ChartNamedElementCollection(Of Legend)(Me)
            Series = New SeriesCollection(Me)
            BackColor = Color.White
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Function SeriesColor(s As Series) As Color
            ' A series with no color set is drawn in the control's ForeColor, unlike the
            ' framework, which gives such series distinct colors from its palette.
            Return If(s.Color.IsEmpty, ForeColor, s.Color)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim plotWidth As Integer = ClientSize.Width - If(Legends.Count > 0, LegendWidth, 0)
            ' The chart areas share the height, one below the other.
            For i As Integer = 0 To ChartAreas.Count - 1
                Dim height As Integer = ClientSize.Height \ ChartAreas.Count
                PaintArea(g, ChartAreas(i), New Rectangle(0, i * height, plotWidth, height))
            Next
            If Legends.Count > 0 Then PaintLegend(g, New Rectangle(plotWidth, 0, LegendWidth, ClientSize.Height))
        End Sub

        Private Function AreaSeries(area As ChartArea) As List(Of Series)
            Dim result As New List(Of Series)
            For Each s As Series In Series
                If s.Enabled AndAlso (s.ChartArea = "" OrElse s.ChartArea = area.Name OrElse ChartAreas.Count = 1) Then result.Add(s)
            Next
            Return result
        End Function

        Private Sub PaintArea(g As Graphics, area As ChartArea, bounds As Rectangle)
            Dim shown As List(Of Series) = AreaSeries(area)
            Dim xs As New List(Of Double)
            Dim ys As New List(Of Double)
            For Each s As Series In shown
                For Each p As DataPoint In s.Points
                    xs.Add(p.XValue)
                    ys.Add(p.YValues(0))
                Next
            Next
            Dim xMin, xMax, yMin, yMax As Double
            AxisRange(area.AxisX, xs, xMin, xMax)
            AxisRange(area.AxisY, ys, yMin, yMax)

            Dim plot As New Rectangle(bounds.Left + 50, bounds.Top + 10, bounds.Width - 70, bounds.Height - 35)
            If plot.Width < 10 OrElse plot.Height < 10 Then Exit Sub
            Dim toX = Function(v As Double) CSng(plot.Left + (v - xMin) / (xMax - xMin) * plot.Width)
            Dim toY = Function(v As Double) CSng(plot.Bottom - (v - yMin) / (yMax - yMin) * plot.Height)

            Using textFont As New Font(Font.FontFamily, 7.5F), textBrush As New SolidBrush(ForeColor)
                ' Grid and labels of the x axis, then of the y axis.
                For Each v As Double In Steps(area.AxisX.Interval, xMin, xMax)
                    DrawGridLine(g, area.AxisX.MajorGrid, toX(v), plot.Top, toX(v), plot.Bottom)
                Next
                For Each v As Double In Steps(If(area.AxisX.LabelStyle.Interval > 0, area.AxisX.LabelStyle.Interval, area.AxisX.Interval), xMin, xMax)
                    Dim text As String = v.ToString("0.##")
                    g.DrawString(text, textFont, textBrush, toX(v) - g.MeasureString(text, textFont).Width / 2, plot.Bottom + 4)
                Next
                For Each v As Double In Steps(area.AxisY.Interval, yMin, yMax)
                    DrawGridLine(g, area.AxisY.MajorGrid, plot.Left, toY(v), plot.Right, toY(v))
                Next
                For Each v As Double In Steps(If(area.AxisY.LabelStyle.Interval > 0, area.AxisY.LabelStyle.Interval, area.AxisY.Interval), yMin, yMax)
                    Dim text As String = v.ToString("0.##")
                    Dim size As SizeF = g.MeasureString(text, textFont)
                    g.DrawString(text, textFont, textBrush, plot.Left - size.Width - 4, toY(v) - size.Height / 2)
                Next
            End Using
            Using pen As New Pen(Color.Black, Math.Max(1, area.AxisX.LineWidth))
                g.DrawLine(pen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            End Using
            Using pen As New Pen(Color.Black, Math.Max(1, area.AxisY.LineWidth))
                g.DrawLine(pen, plot.Left, plot.Top, plot.Left, plot.Bottom)
            End Using

            Dim oldClip As Region = g.Clip
            g.SetClip(plot)
            For Each s As Series In shown
                If s.Points.Count < 2 Then Continue For
                Dim line(s.Points.Count - 1) As PointF
                For i As Integer = 0 To s.Points.Count - 1
                    line(i) = New PointF(toX(s.Points(i).XValue), toY(s.Points(i).YValues(0)))
                Next
                Using pen As New Pen(SeriesColor(s), Math.Max(1, s.BorderWidth))
                    g.DrawLines(pen, line)
                End Using
            Next
            g.Clip = oldClip
        End Sub

        ''' <summary>An axis runs from its set Minimum and Maximum; where one is not set, from the data.</summary>
        Private Shared Sub AxisRange(axis As Axis, values As List(Of Double), ByRef min As Double, ByRef max As Double)
            min = axis.Minimum
            max = axis.Maximum
            If Double.IsNaN(min) Then min = If(values.Count = 0, 0, Math.Min(0, values.Min()))
            If Double.IsNaN(max) Then
                ' Up to the next label step above the data, so that no curve runs along the top.
                Dim stepSize As Double = If(axis.LabelStyle.Interval > 0, axis.LabelStyle.Interval, axis.Interval)
                max = If(values.Count = 0, min + 1, values.Max())
                If stepSize > 0 Then max = (Math.Floor(max / stepSize) + 1) * stepSize
            End If
            If max <= min Then max = min + 1
        End Sub

        ''' <summary>The values from min to max at the interval; none where it is unset or too fine to draw.</summary>
        Private Shared Function Steps(interval As Double, min As Double, max As Double) As List(Of Double)
            Dim result As New List(Of Double)
            ' An interval of zero, the unset default, draws no grid lines or labels here, while
            ' the framework picks an automatic interval and still draws them.
            If interval <= 0 OrElse (max - min) / interval > 400 Then Return result
            Dim v As Double = min
            While v <= max + interval / 1000
                result.Add(v)
                v += interval
            End While
            Return result
        End Function

        Private Shared Sub DrawGridLine(g As Graphics, grid As Grid, x1 As Single, y1 As Single, x2 As Single, y2 As Single)
            Using pen As New Pen(grid.LineColor)
                If grid.LineDashStyle = ChartDashStyle.Dot Then pen.DashStyle = DashStyle.Dot
                g.DrawLine(pen, x1, y1, x2, y2)
            End Using
        End Sub

        Private Sub PaintLegend(g As Graphics, bounds As Rectangle)
            Dim y As Integer = bounds.Top + 10
            Using textFont As New Font(Font.FontFamily, 8), textBrush As New SolidBrush(ForeColor)
                For Each s As Series In Series
                    If Not s.Enabled Then Continue For
                    Using pen As New Pen(SeriesColor(s), 3)
                        g.DrawLine(pen, bounds.Left + 5, y + 7, bounds.Left + 25, y + 7)
                    End Using
                    g.DrawString(s.Name, textFont, textBrush, bounds.Left + 30, y)
                    y += 18
                Next
            End Using
        End Sub
    End Class

End Namespace
