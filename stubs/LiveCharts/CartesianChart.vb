' A small stand-in for the LiveCharts chart library (and WPF types) used by FormRadioDiagnostics/DiagDataModel.
' A plain WinForms control that draws each line series as a polyline against AxisX(0) and the Y axis
' the series scales at, with axis labels, titles and sections.

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Windows.Forms
Imports LiveCharts.Defaults
Imports LiveCharts.Dtos
Imports LiveCharts.Wpf

Namespace LiveCharts.WinForms

    Public Class CartesianChart
        Inherits Control

        ''' <summary>Width taken beside the plot by each Y axis, for its labels and title.</summary>
        Private Const AxisBand As Integer = 56

        ''' <summary>
        ''' Mono's DrawToBitmap paints only the control it is called on, not its children, so a parent
        ''' saved as an image (as the form's "save as image" does with the chart's panel) would lack
        ''' the chart. Under Mono the chart therefore paints itself in its parent's Paint as well; on
        ''' screen that copy lies under the chart's own window.
        ''' </summary>
        Private Shared ReadOnly onMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

        Private fSeries As New SeriesCollection
        Private redrawPending As Integer
        Private paintedParent As Control

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            AddHandler ChartChange.Changed, AddressOf RequestRedraw
        End Sub

        ''' <summary>Kept only: the chart never animates.</summary>
        Public Property DisableAnimations As Boolean
        ''' <summary>Kept only: the chart shows no hover effects.</summary>
        Public Property Hoverable As Boolean
        ''' <summary>Kept only: the chart shows no tooltip.</summary>
        Public Property DataTooltip As Object
        Public ReadOnly Property AxisX As New List(Of Axis)
        Public ReadOnly Property AxisY As New List(Of Axis)

        Public Property Series As SeriesCollection
            Get
                Return fSeries
            End Get
            Set(value As SeriesCollection)
                fSeries = value
                RequestRedraw()
            End Set
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            RemoveHandler ChartChange.Changed, AddressOf RequestRedraw
            If paintedParent IsNot Nothing Then RemoveHandler paintedParent.Paint, AddressOf ParentPaint
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>
        ''' May be called from any thread. At most one repaint waits on the UI thread at a time, so a
        ''' burst of value changes from a worker costs one repaint.
        ''' </summary>
        Private Sub RequestRedraw()
            If IsDisposed OrElse Not IsHandleCreated Then Return
            If Interlocked.Exchange(redrawPending, 1) = 1 Then Return
            Try
                If InvokeRequired Then
                    BeginInvoke(New MethodInvoker(AddressOf RedrawNow))
                Else
                    RedrawNow()
                End If
            Catch ex As InvalidOperationException
                ' The handle went away meanwhile.
                Interlocked.Exchange(redrawPending, 0)
            End Try
        End Sub

        Private Sub RedrawNow()
            Interlocked.Exchange(redrawPending, 0)
            Invalidate()
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Not onMono Then Return
            If paintedParent IsNot Nothing Then RemoveHandler paintedParent.Paint, AddressOf ParentPaint
            paintedParent = Parent
            If paintedParent IsNot Nothing Then AddHandler paintedParent.Paint, AddressOf ParentPaint
        End Sub

        Private Sub ParentPaint(sender As Object, e As PaintEventArgs)
            If Not Visible Then Return
            Dim state = e.Graphics.Save()
            e.Graphics.TranslateTransform(Left, Top)
            e.Graphics.IntersectClip(New Rectangle(Point.Empty, Size))
            Using background As New SolidBrush(BackColor)
                e.Graphics.FillRectangle(background, New Rectangle(Point.Empty, Size))
            End Using
            Render(e.Graphics)
            e.Graphics.Restore(state)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Render(e.Graphics)
        End Sub

        Private Sub Render(g As Graphics)
            g.SmoothingMode = SmoothingMode.AntiAlias

            Dim xAxis = If(AxisX.Count > 0, AxisX(0), New Axis)
            Dim yAxes = If(AxisY.Count > 0, AxisY.ToList(), New List(Of Axis) From {New Axis})

            Dim lines As New List(Of LineSeries)
            Dim points As New List(Of List(Of CorePoint))
            If fSeries IsNot Nothing Then
                For Each line In fSeries.OfType(Of LineSeries)()
                    lines.Add(line)
                    points.Add(line.MapValues())
                Next
            End If
            Dim axisOf = lines.Select(Function(line) Math.Max(0, Math.Min(line.ScalesYAt, yAxes.Count - 1))).ToList()

            Dim leftCount = yAxes.Where(Function(a) a.Position <> AxisPosition.RightTop).Count()
            Dim rightCount = yAxes.Count - leftCount
            Dim plot = Rectangle.FromLTRB(Math.Max(leftCount, 1) * AxisBand, Font.Height,
                                          ClientSize.Width - Math.Max(rightCount * AxisBand, Font.Height),
                                          ClientSize.Height - 2 * Font.Height - 12)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return

            ' Ranges: the axis limits, or the plotted values (and visible sections) where a limit is NaN.
            Dim xMin, xMax As Double
            GetRange(xAxis, points.SelectMany(Function(p) p.Select(Function(q) q.X)), xMin, xMax)
            Dim yMin(yAxes.Count - 1), yMax(yAxes.Count - 1) As Double
            For i = 0 To yAxes.Count - 1
                Dim index = i
                Dim data = Enumerable.Range(0, lines.Count).Where(Function(k) axisOf(k) = index).
                    SelectMany(Function(k) points(k).Select(Function(q) q.Y)).
                    Concat(yAxes(i).Sections.Where(Function(s) s.Visibility = Windows.Visibility.Visible).Select(Function(s) s.Value))
                GetRange(yAxes(i), data, yMin(i), yMax(i))
            Next

            Dim toX = Function(v As Double) Clamp(plot.Left + (v - xMin) / (xMax - xMin) * plot.Width)
            Dim toY = Function(v As Double, i As Integer) Clamp(plot.Bottom - (v - yMin(i)) / (yMax(i) - yMin(i)) * plot.Height)

            Using grid As New Pen(Color.Gainsboro), text As New SolidBrush(ForeColor), frame As New Pen(Color.Gray)
                Dim center As New StringFormat With {.Alignment = StringAlignment.Center}

                ' X axis: grid lines, labels below the plot and the title under them.
                For Each v In TickValues(xMin, xMax, xAxis.Separator?.Step, xAxis.Unit, plot.Width \ 90)
                    Dim x = toX(v)
                    g.DrawLine(grid, x, plot.Top, x, plot.Bottom)
                    g.DrawString(xAxis.FormatLabel(v), Font, text, x, plot.Bottom + 4, center)
                Next
                If xAxis.Title <> "" Then
                    g.DrawString(xAxis.Title, Font, text, plot.Left + plot.Width / 2.0F, plot.Bottom + Font.Height + 8, center)
                End If

                ' Y axes: left ones outward from the plot's left edge, right ones from its right edge.
                Dim leftIndex = 0, rightIndex = 0
                For i = 0 To yAxes.Count - 1
                    Dim axis = yAxes(i)
                    Dim onRight = axis.Position = AxisPosition.RightTop
                    Dim edge = If(onRight, plot.Right + rightIndex * AxisBand, plot.Left - leftIndex * AxisBand)
                    Dim labelFormat As New StringFormat With {.LineAlignment = StringAlignment.Center,
                        .Alignment = If(onRight, StringAlignment.Near, StringAlignment.Far)}
                    For Each v In TickValues(yMin(i), yMax(i), axis.Separator?.Step, axis.Unit, plot.Height \ 30)
                        Dim y = toY(v, i)
                        If i = 0 Then g.DrawLine(grid, plot.Left, y, plot.Right, y)
                        g.DrawString(axis.FormatLabel(v), Font, text, If(onRight, edge + 4, edge - 4), y, labelFormat)
                    Next
                    If axis.Title <> "" Then
                        Dim state = g.Save()
                        g.TranslateTransform(If(onRight, edge + AxisBand - Font.Height, edge - AxisBand + 2), plot.Top + plot.Height / 2.0F)
                        g.RotateTransform(If(onRight, 90, -90))
                        g.DrawString(axis.Title, Font, text, 0, 0, center)
                        g.Restore(state)
                    End If
                    If onRight Then rightIndex += 1 Else leftIndex += 1
                Next
                g.DrawRectangle(frame, plot)
            End Using

            ' Series and sections, clipped to the plot.
            Dim clipped = g.Save()
            g.IntersectClip(plot)
            For k = 0 To lines.Count - 1
                Dim line = lines(k)
                Dim i = axisOf(k)
                Dim path = points(k).Select(Function(q) New PointF(toX(q.X), toY(q.Y, i))).ToArray()
                If path.Length < 2 Then Continue For
                If line.Fill IsNot Nothing AndAlso line.Fill.ToDrawingColor().A > 0 Then
                    Dim area = path.Concat({New PointF(path.Last().X, plot.Bottom), New PointF(path(0).X, plot.Bottom)}).ToArray()
                    Using fill As New SolidBrush(line.Fill.ToDrawingColor())
                        g.FillPolygon(fill, area)
                    End Using
                End If
                Dim stroke = If(line.Stroke IsNot Nothing, line.Stroke.ToDrawingColor(), SeriesPalette.ColorAt(k).ToDrawingColor())
                Using pen As New Pen(stroke, CSng(Math.Max(line.StrokeThickness, 0.5))) With {.LineJoin = LineJoin.Round}
                    g.DrawLines(pen, path)
                End Using
            Next
            For i = 0 To yAxes.Count - 1
                For Each section In yAxes(i).Sections.Where(Function(s) s.Visibility = Windows.Visibility.Visible)
                    Dim stroke = If(section.Stroke IsNot Nothing, section.Stroke.ToDrawingColor(), Color.Gray)
                    Using pen As New Pen(stroke, CSng(Math.Max(section.StrokeThickness, 1)))
                        Dim y = toY(section.Value, i)
                        g.DrawLine(pen, plot.Left, y, plot.Right, y)
                    End Using
                Next
            Next
            g.Restore(clipped)
        End Sub

        Private Shared Sub GetRange(axis As Axis, data As IEnumerable(Of Double), ByRef min As Double, ByRef max As Double)
            min = axis.MinValue
            max = axis.MaxValue
            If Double.IsNaN(min) OrElse Double.IsNaN(max) Then
                Dim low = Double.PositiveInfinity, high = Double.NegativeInfinity
                For Each v In data
                    low = Math.Min(low, v)
                    high = Math.Max(high, v)
                Next
                If Double.IsNaN(min) Then min = If(low <= high, low, If(Double.IsNaN(max), 0, max - 1))
                If Double.IsNaN(max) Then max = If(low <= high, high, min + 1)
            End If
            If max <= min Then max = min + 1
        End Sub

        ''' <summary>Label positions: multiples of the separator step, or of a round step that fits about room labels.</summary>
        Private Shared Function TickValues(min As Double, max As Double, fixedStep As Double?, unit As Double, room As Integer) As List(Of Double)
            room = Math.Max(room, 2)
            Dim size = If(fixedStep, Double.NaN)
            If Double.IsNaN(size) OrElse size <= 0 Then
                Dim raw = (max - min) / room
                Dim magnitude = Math.Pow(10, Math.Floor(Math.Log10(raw)))
                Dim fraction = raw / magnitude
                size = magnitude * If(fraction <= 1, 1, If(fraction <= 2, 2, If(fraction <= 5, 5, 10)))
                If unit > 0 AndAlso size < unit Then size = unit
            End If
            While (max - min) / size > room * 2
                size *= 2
            End While
            Dim first = Math.Ceiling(min / size)
            Dim ticks As New List(Of Double)
            Dim n = 0
            While (first + n) * size <= max
                ticks.Add((first + n) * size)
                n += 1
            End While
            Return ticks
        End Function

        ''' <summary>Keeps far-off points within what GDI+ draws reliably.</summary>
        Private Shared Function Clamp(pixel As Double) As Single
            Return CSng(Math.Max(-100000.0, Math.Min(100000.0, pixel)))
        End Function
    End Class

End Namespace
