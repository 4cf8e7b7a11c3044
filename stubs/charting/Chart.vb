' Stand-in for System.Windows.Forms.DataVisualization.Charting (Mono's copy throws
' NotImplementedException on ChartAreas.Add and Series.Add). It holds only what Form1's designer
' file and handlers use, keeps every point it is given and paints plainly.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point
        Line
        ErrorBar
    End Enum

    Public Enum ScrollBarButtonStyles
        None
        SmallScroll
        All
    End Enum

    Public Enum LabelOutsidePlotAreaStyle
        Yes
        No
    End Enum

    <Flags()> Public Enum LabelAlignmentStyles
        Top = 1
        Bottom = 2
        Right = 4
        Left = 8
    End Enum

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Shared ReadOnly Palette As Color() = {Color.RoyalBlue, Color.Crimson, Color.ForestGreen,
            Color.DarkOrange, Color.MediumPurple, Color.Teal, Color.SaddleBrown, Color.DeepPink}

        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Series As New SeriesCollection

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
            Series.Owner = Me
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ' Paints the first chart area: as with text X values, each series' points stand at their
        ' index, labelled from the longest series; Y from the axis limits or fitted to every Y value.
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.Clear(Color.White)
            If ChartAreas.Count = 0 Then Return
            ' Only the first chart area is painted, and series bound to any other area are
            ' skipped; the library lays out and paints every chart area the control holds.
            Dim area As ChartArea = ChartAreas(0)

            Dim shown As New List(Of Series)
            Dim names As New List(Of String)
            Dim low As Double = Double.MaxValue, high As Double = Double.MinValue
            For Each s As Series In Me.Series
                If s.ChartArea <> "" AndAlso s.ChartArea <> area.Name Then Continue For
                shown.Add(s)
                If s.Points.Count > names.Count Then names = s.Points.Select(Function(p) If(p.AxisLabel, "")).ToList()
                For Each p As DataPoint In s.Points
                    For Each y As Double In If(p.YValues, New Double() {})
                        If Finite(y) Then low = Math.Min(low, y) : high = Math.Max(high, y)
                    Next
                Next
            Next
            If low > high Then low = 0 : high = 1
            Dim pad As Double = If(high > low, (high - low) * 0.05, 1)
            Dim yMin As Double = If(Double.IsNaN(area.AxisY.Minimum), low - pad, area.AxisY.Minimum)
            Dim yMax As Double = If(Double.IsNaN(area.AxisY.Maximum), high + pad, area.AxisY.Maximum)
            If Not yMax > yMin Then yMax = yMin + 1

            ' Y ticks at a round step, about five of them.
            Dim stepSize As Double = NiceStep((yMax - yMin) / 5)
            Dim ticks As New List(Of Double)
            For k As Double = Math.Ceiling(yMin / stepSize - 0.000001) To Math.Floor(yMax / stepSize + 0.000001)
                ticks.Add(k * stepSize)
            Next
            Dim tickWidth As Single = 0
            For Each v As Double In ticks
                tickWidth = Math.Max(tickWidth, g.MeasureString(v.ToString("G6"), Font).Width)
            Next

            Dim lineHeight As Integer = Font.Height
            Dim left As Integer = CInt(tickWidth) + 10 + If(area.AxisY.Title <> "", lineHeight + 4, 0)
            Dim top As Integer = lineHeight \ 2 + 4
            Dim bottom As Integer = Height - lineHeight - 10 - If(area.AxisX.Title <> "", lineHeight + 4, 0)
            Dim plot As New Rectangle(left, top, Width - left - 20, bottom - top)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            Dim count As Integer = Math.Max(names.Count, 1)
            Dim toX = Function(i As Integer) CSng(plot.Left + (i + 0.5) * plot.Width / count)
            Dim toY = Function(v As Double) CSng(plot.Bottom - (v - yMin) / (yMax - yMin) * plot.Height)
            Dim centred As New StringFormat With {.Alignment = StringAlignment.Center}

            Using grid As New Pen(Color.Gainsboro), axisPen As New Pen(Color.Black), ink As New SolidBrush(Color.Black)
                For Each v As Double In ticks
                    Dim y As Single = toY(v)
                    g.DrawLine(grid, plot.Left, y, plot.Right, y)
                    g.DrawLine(axisPen, plot.Left - 4, y, plot.Left, y)
                    Dim text As String = v.ToString("G6")
                    g.DrawString(text, Font, ink, plot.Left - 6 - g.MeasureString(text, Font).Width, y - lineHeight / 2.0F)
                Next
                g.DrawLine(axisPen, plot.Left, plot.Top, plot.Left, plot.Bottom)
                g.DrawLine(axisPen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)

                ' Only as many X labels as fit, judged by a few of them.
                If names.Count > 0 Then
                    Dim widest As Single = 0
                    For Each i As Integer In {0, names.Count \ 2, names.Count - 1}
                        widest = Math.Max(widest, g.MeasureString(names(i), Font).Width + 8)
                    Next
                    Dim every As Integer = Math.Max(1, CInt(Math.Ceiling(names.Count * widest / plot.Width)))
                    For i As Integer = 0 To names.Count - 1 Step every
                        g.DrawLine(axisPen, toX(i), plot.Bottom, toX(i), plot.Bottom + 4)
                        g.DrawString(names(i), Font, ink, toX(i), plot.Bottom + 5, centred)
                    Next
                End If

                If area.AxisX.Title <> "" Then
                    g.DrawString(area.AxisX.Title, Font, ink, plot.Left + plot.Width / 2.0F, plot.Bottom + lineHeight + 10, centred)
                End If
                If area.AxisY.Title <> "" Then
                    g.TranslateTransform(2, plot.Top + plot.Height / 2.0F)
                    g.RotateTransform(-90)
                    g.DrawString(area.AxisY.Title, Font, ink, 0, 0, centred)
                    g.ResetTransform()
                End If
            End Using

            g.SetClip(Rectangle.Inflate(plot, 3, 3))
            For si As Integer = 0 To shown.Count - 1
                Dim s As Series = shown(si)
                Using pen As New Pen(Palette(si Mod Palette.Length), 2), brush As New SolidBrush(Palette(si Mod Palette.Length))
                    Dim line As New List(Of PointF)
                    For i As Integer = 0 To s.Points.Count - 1
                        Dim y As Double() = s.Points(i).YValues
                        If y Is Nothing OrElse y.Length = 0 Then Continue For
                        Dim x As Single = toX(i)
                        If s.ChartType = SeriesChartType.Line AndAlso Finite(y(0)) Then
                            line.Add(New PointF(x, toY(y(0))))
                        ElseIf s.ChartType = SeriesChartType.Point AndAlso Finite(y(0)) Then
                            g.FillEllipse(brush, x - 3, toY(y(0)) - 3, 6, 6)
                        ElseIf s.ChartType = SeriesChartType.ErrorBar AndAlso y.Length >= 3 AndAlso Finite(y(1)) AndAlso Finite(y(2)) Then
                            Dim y1 As Single = toY(y(1)), y2 As Single = toY(y(2))
                            g.DrawLine(pen, x, y1, x, y2)
                            g.DrawLine(pen, x - 5, y1, x + 5, y1)
                            g.DrawLine(pen, x - 5, y2, x + 5, y2)
                        End If
                    Next
                    If line.Count > 1 Then g.DrawLines(pen, line.ToArray())
                    If line.Count = 1 Then g.FillEllipse(brush, line(0).X - 3, line(0).Y - 3, 6, 6)
                End Using
            Next
            g.ResetClip()

            ' Point labels beside their point; a transparent colour hides them.
            For Each s As Series In shown
                For i As Integer = 0 To s.Points.Count - 1
                    Dim p As DataPoint = s.Points(i)
                    If String.IsNullOrEmpty(p.Label) OrElse p.LabelForeColor.A = 0 OrElse p.YValues Is Nothing OrElse p.YValues.Length = 0 Then Continue For
                    Dim v As Double = p.YValues(0)
                    If Not Finite(v) OrElse v < yMin OrElse v > yMax Then Continue For
                    Using brush As New SolidBrush(p.LabelForeColor)
                        g.DrawString(p.Label, Font, brush, toX(i) + 4, toY(v) - lineHeight)
                    End Using
                Next
            Next
        End Sub

        Private Shared Function Finite(v As Double) As Boolean
            Return Not Double.IsNaN(v) AndAlso Not Double.IsInfinity(v)
        End Function

        ' The nearest of 1, 2 or 5 times a power of ten to raw.
        Private Shared Function NiceStep(raw As Double) As Double
            If Not raw > 0 OrElse Not Finite(raw) Then Return 1
            Dim magnitude As Double = Math.Pow(10, Math.Floor(Math.Log10(raw)))
            Dim r As Double = raw / magnitude
            Return magnitude * If(r < 1.5, 1, If(r < 3, 2, If(r < 7, 5, 10)))
        End Function
    End Class

    Public Class ChartAreaCollection
        Inherits System.Collections.ObjectModel.Collection(Of ChartArea)

        Default Public Overloads ReadOnly Property Item(name As String) As ChartArea
            Get
                For Each area As ChartArea In Me
                    If area.Name = name Then Return area
                Next
                Throw New ArgumentException("No chart area named " & name)
            End Get
        End Property
    End Class

    ' A collection that repaints its chart when it changes.
    Public Class ChartCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)

        Friend Property Owner As Chart

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Owner?.Invalidate()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartCollection(Of Series)

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Points.Owner = Owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Axis
        ' NaN means the axis fits itself to the points.
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Title As String = ""
        Public ReadOnly Property ScrollBar As New AxisScrollBar
    End Class

    ' Kept, not drawn.
    Public Class AxisScrollBar
        Public Property Size As Double
        Public Property ButtonStyle As ScrollBarButtonStyles
        Public Property IsPositionedInside As Boolean
        Public Property Enabled As Boolean
    End Class

    ' Kept, not used in painting.
    Public Class SmartLabelStyle
        Public Property AllowOutsidePlotArea As LabelOutsidePlotAreaStyle
        Public Property IsMarkerOverlappingAllowed As Boolean
        Public Property MovingDirection As LabelAlignmentStyles
        Public Property MinMovingDistance As Double
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property YValuesPerPoint As Integer = 1
        Public ReadOnly Property Points As New DataPointCollection
        Public ReadOnly Property SmartLabelStyle As New SmartLabelStyle
    End Class

    Public Class DataPointCollection
        Inherits ChartCollection(Of DataPoint)

        ' The X value is kept as the point's category label; every Y value is kept in order.
        Public Function AddXY(xValue As Object, ParamArray yValue() As Object) As Integer
            Dim point As New DataPoint
            ' Every X value, numeric or not, becomes only the point's AxisLabel, and painting
            ' places points by index; the library keeps a numeric X as the point's X value and
            ' positions the point by it.
            point.AxisLabel = CStr(xValue)
            point.YValues = New Double(yValue.Length - 1) {}
            For i As Integer = 0 To yValue.Length - 1
                point.YValues(i) = CDbl(yValue(i))
            Next
            Add(point)
            Return Count - 1
        End Function
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String = ""
        ''' <summary>
        ''' A new DataPoint here has no Y values until AddXY or a caller sets them, so painting
        ''' skips it; the library's parameterless DataPoint starts with a one-element Y array.
        ''' </summary>
        Public Property YValues As Double()
        Public Property Label As String = ""
        Public Property LabelForeColor As Color = Color.Black
    End Class
End Namespace
