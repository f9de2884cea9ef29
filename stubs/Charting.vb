' Stand-in for System.Windows.Forms.DataVisualization.Charting, whose Mono build throws
' NotImplementedException: a plain chart that draws each series as a line in one plot area,
' using the axes of the first chart area.
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AreaAlignmentOrientations
        None
        Vertical
        Horizontal
        All
    End Enum

    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum

    Public Enum BreakLineStyle
        None
        Straight
        Wave
        Ragged
    End Enum

    Public Enum SeriesChartType
        Line
        Spline
    End Enum

    Public Enum ChartValueType
        Auto
        [Double]
        [String]
        Time
        [DateTime]
    End Enum

    Public Enum ChartColorPalette
        None
        Bright
    End Enum

    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
        Friend Chart As Chart
    End Class

    Public Class NamedCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Friend Owner As Chart

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each element In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("Kein Element mit dem Namen '" & name & "'.", NameOf(name))
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Chart = Owner
            MyBase.InsertItem(index, item)
            Owner?.Invalidate()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            item.Chart = Owner
            MyBase.SetItem(index, item)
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

    Public Class ChartAreaCollection
        Inherits NamedCollection(Of ChartArea)
    End Class

    Public Class LegendCollection
        Inherits NamedCollection(Of Legend)
    End Class

    Public Class SeriesCollection
        Inherits NamedCollection(Of Series)
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property AlignmentOrientation As AreaAlignmentOrientations = AreaAlignmentOrientations.Vertical
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class ChartArea3DStyle
        Public Property IsClustered As Boolean
    End Class

    Public Class Axis
        Public Property Enabled As AxisEnabled = AxisEnabled.Auto
        Public Property IsReversed As Boolean
        Public Property IsStartedFromZero As Boolean = True
        Public Property LogarithmBase As Double = 10
        Public Property Minimum As Double = Double.NaN
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property ScaleBreakStyle As New AxisScaleBreakStyle
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
    End Class

    Public Class AxisScaleBreakStyle
        Public Property BreakLineStyle As BreakLineStyle = BreakLineStyle.Ragged
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Public Sub New()
            Points = New DataPointCollection With {.Owner = Me}
        End Sub

        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property BorderWidth As Integer = 1
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property Color As Color = Color.Empty
        Public Property IsValueShownAsLabel As Boolean
        Public Property LabelFormat As String = ""
        Public Property XValueType As ChartValueType = ChartValueType.Auto
        Public Property YValueType As ChartValueType = ChartValueType.Auto
        Public ReadOnly Property Points As DataPointCollection
    End Class

    Public Class DataPoint
        ''' <summary>
        ''' Holds the X value as it was given, such as a string or a date, while the real
        ''' DataPoint.XValue is a Double.
        ''' </summary>
        Public Property XValue As Object
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Friend Owner As Series

        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            If yValue Is Nothing OrElse yValue.Length = 0 Then Throw New ArgumentException("Mindestens ein Y-Wert ist nötig.", NameOf(yValue))
            Add(New DataPoint With {.XValue = xValue, .YValues = yValue.Select(Function(v) Convert.ToDouble(v)).ToArray()})
            Return Count - 1
        End Function

        Private Sub Changed()
            Owner?.Chart?.Invalidate()
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item) : Changed()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As DataPoint)
            MyBase.SetItem(index, item) : Changed()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : Changed()
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            ChartAreas = New ChartAreaCollection With {.Owner = Me}
            Legends = New LegendCollection With {.Owner = Me}
            Series = New SeriesCollection With {.Owner = Me}
            Printing = New PrintingManager(Me)
        End Sub

        Public ReadOnly Property ChartAreas As ChartAreaCollection
        Public ReadOnly Property Legends As LegendCollection
        Public ReadOnly Property Series As SeriesCollection
        Public Property Palette As ChartColorPalette = ChartColorPalette.None
        Public Property PaletteCustomColors As Color() = {}
        Public ReadOnly Property Printing As PrintingManager

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.Clear(Color.White)
            ' Every series is drawn in the first chart area, whatever its ChartArea name. Legends,
            ' Palette, Area3DStyle, ScaleBreakStyle, LogarithmBase and the value types are never
            ' read. The real chart places each series in its named area and draws the legends.
            Dim area = If(ChartAreas.Count > 0, ChartAreas(0), New ChartArea())
            Dim plot = Rectangle.FromLTRB(55, 20, Width - 20, Height - 30)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return

            ' Y range over all points, widened to zero or to Axis.Minimum when so set.
            Dim values = Series.SelectMany(Function(s) s.Points).Where(Function(p) p.YValues.Length > 0).Select(Function(p) p.YValues(0)).ToList()
            Dim yMin = If(values.Count > 0, values.Min(), 0.0), yMax = If(values.Count > 0, values.Max(), 1.0)
            If area.AxisY.IsStartedFromZero Then yMin = Math.Min(0, yMin)
            If Not Double.IsNaN(area.AxisY.Minimum) Then yMin = area.AxisY.Minimum
            If yMax <= yMin Then yMax = yMin + 1
            Dim pointCount = If(Series.Count > 0, Series.Max(Function(s) s.Points.Count), 0)

            ' Horizontal grid lines and Y scale labels.
            For i = 0 To 4
                Dim y = plot.Bottom - plot.Height * i / 4.0F
                If area.AxisY.MajorGrid.Enabled Then g.DrawLine(Pens.Gainsboro, plot.Left, y, plot.Right, y)
                If area.AxisY.Enabled <> AxisEnabled.False Then
                    Dim label = (yMin + (yMax - yMin) * i / 4).ToString("0.##")
                    Dim size = g.MeasureString(label, Font)
                    g.DrawString(label, Font, Brushes.Black, plot.Left - size.Width - 3, y - size.Height / 2)
                End If
            Next
            If area.AxisY.Enabled <> AxisEnabled.False Then g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            If area.AxisX.Enabled <> AxisEnabled.False Then g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            If pointCount = 0 Then Return

            ' Points follow the X axis in order; a reversed axis puts the first point at the right.
            Dim xOf = Function(index As Integer) As Single
                          Dim fraction = If(pointCount = 1, 0.5F, index / CSng(pointCount - 1))
                          If area.AxisX.IsReversed Then fraction = 1 - fraction
                          Return plot.Left + fraction * plot.Width
                      End Function
            Dim yOf = Function(value As Double) CSng(plot.Bottom - (value - yMin) / (yMax - yMin) * plot.Height)

            ' Only every step-th label, so the labels do not overlap.
            Dim labelWidth = Series.SelectMany(Function(s) s.Points).Select(Function(p) g.MeasureString(Convert.ToString(p.XValue), Font).Width).DefaultIfEmpty(0).Max() + 8
            Dim stepSize = Math.Max(1, CInt(Math.Ceiling(pointCount * labelWidth / plot.Width)))
            If area.AxisX.Enabled <> AxisEnabled.False Then
                Dim labelled = Series.First(Function(s) s.Points.Count = pointCount)
                For i = 0 To pointCount - 1 Step stepSize
                    Dim label = Convert.ToString(labelled.Points(i).XValue)
                    Dim size = g.MeasureString(label, Font)
                    g.DrawString(label, Font, Brushes.Black, xOf(i) - size.Width / 2, plot.Bottom + 3)
                Next
            End If

            g.SmoothingMode = SmoothingMode.AntiAlias
            For n = 0 To Series.Count - 1
                Dim s = Series(n)
                Dim pts = s.Points.Select(Function(p, i) New PointF(xOf(i), yOf(If(p.YValues.Length > 0, p.YValues(0), 0)))).ToArray()
                If pts.Length = 0 Then Continue For
                ' Palette is ignored here. A series without its own Color takes
                ' PaletteCustomColors by its index modulo their count, or SteelBlue when there are
                ' none, while the real chart takes the Bright palette's colours when that palette
                ' is chosen.
                Dim lineColor = If(Not s.Color.IsEmpty, s.Color, If(PaletteCustomColors?.Length > 0, PaletteCustomColors(n Mod PaletteCustomColors.Length), Color.SteelBlue))
                Using pen As New Pen(lineColor, Math.Max(1, s.BorderWidth)), brush As New SolidBrush(lineColor)
                    If pts.Length = 1 Then
                        g.FillEllipse(brush, pts(0).X - 3, pts(0).Y - 3, 6, 6)
                    ElseIf s.ChartType = SeriesChartType.Spline Then
                        g.DrawCurve(pen, pts)
                    Else
                        g.DrawLines(pen, pts)
                    End If
                End Using
                If s.IsValueShownAsLabel Then
                    For i = 0 To pts.Length - 1 Step stepSize
                        If s.Points(i).YValues.Length = 0 Then Continue For
                        Dim label = s.Points(i).YValues(0).ToString(s.LabelFormat)
                        Dim size = g.MeasureString(label, Font)
                        g.DrawString(label, Font, Brushes.Black, pts(i).X - size.Width / 2, pts(i).Y - size.Height - 2)
                    Next
                End If
            Next
        End Sub
    End Class

    Public Class PrintingManager
        Private ReadOnly chart As Chart

        Friend Sub New(chart As Chart)
            Me.chart = chart
        End Sub

        Public Sub Print(showPrintDialog As Boolean)
            Using document As New Global.System.Drawing.Printing.PrintDocument()
                AddHandler document.PrintPage, AddressOf PrintPage
                If showPrintDialog Then
                    Using dialog As New PrintDialog With {.Document = document}
                        If dialog.ShowDialog() <> DialogResult.OK Then Return
                    End Using
                End If
                document.Print()
            End Using
        End Sub

        ' The chart as drawn on screen, scaled into the margins with its aspect ratio kept.
        Private Sub PrintPage(sender As Object, e As Global.System.Drawing.Printing.PrintPageEventArgs)
            ' Prints a bitmap of the chart at its on-screen size, scaled into the margins, so the
            ' print has screen resolution. The real PrintingManager draws the chart straight onto
            ' the printer's graphics.
            Using bitmap As New Bitmap(Math.Max(1, chart.Width), Math.Max(1, chart.Height))
                chart.DrawToBitmap(bitmap, New Rectangle(Point.Empty, bitmap.Size))
                Dim bounds = e.MarginBounds
                Dim scale = Math.Min(bounds.Width / bitmap.Width, bounds.Height / bitmap.Height)
                Dim w = CInt(bitmap.Width * scale), h = CInt(bitmap.Height * scale)
                e.Graphics.DrawImage(bitmap, bounds.X + (bounds.Width - w) \ 2, bounds.Y + (bounds.Height - h) \ 2, w, h)
            End Using
        End Sub
    End Class

End Namespace
