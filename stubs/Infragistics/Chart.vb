' Stand-in for Infragistics.Win.UltraWinChart (UltraChart) and Infragistics.UltraChart.Shared.Styles /
' Infragistics.UltraChart.Resources.Appearance: a control that draws the bound table's numeric
' values as simple bars (column, bar and stacked kinds), lines (line and area kinds) or pie slices,
' one series per numeric column (rows and columns swap with Data.SwapRowsAndColumns), and prints.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace Infragistics.UltraChart.Shared.Styles

    Public Enum ChartType
        AreaChart = 0
        BarChart = 1
        ColumnChart = 2
        LineChart = 3
        PieChart = 4
        BubbleChart = 5
        ScatterChart = 6
        HeatMapChart = 7
        DoughnutChart = 8
        StackAreaChart = 9
        StackBarChart = 10
        StackColumnChart = 11
        StackLineChart = 12
        CylinderColumnChart3D = 13
        ColumnChart3D = 14
        BarChart3D = 15
        LineChart3D = 16
        AreaChart3D = 17
        PieChart3D = 18
        DoughnutChart3D = 19
        GanttChart = 20
        ColumnLineChart = 21
        Composite = 22
        StepLineChart = 32
        StepAreaChart = 33
        SplineChart = 35
        SplineAreaChart = 36
        RadarChart = 44
        FunnelChart = 45
    End Enum

    Public Enum AxisLabelLayoutBehaviors
        None = 0
        [Auto] = 1
        UseCollection = 2
    End Enum

    Public Enum TextOrientation
        Horizontal = 0
        Vertical = 1
        VerticalLeftFacing = 2
        Custom = 3
    End Enum

    Public Enum LineDrawStyle
        Solid = 0
        Dash = 1
        Dot = 2
        DashDot = 3
        DashDotDot = 4
    End Enum

    Public Enum AxisIntervalType
        Days = 0
        Hours = 1
        Minutes = 2
        Months = 3
        Seconds = 4
        [Auto] = 5
        Weeks = 6
        Years = 7
    End Enum

    Public Enum AxisTickStyle
        Percentage = 0
        DataInterval = 1
        Smart = 2
    End Enum

    Public Enum ColorModels
        LinearRange = 0
        CustomLinear = 1
        CustomRandom = 2
        CustomSkin = 3
        Grayscale = 4
        PureRandom = 5
        Office2007Style = 6
    End Enum

    Public Enum ColorScaling
        None = 0
        Increasing = 1
        Decreasing = 2
        Oscillating = 3
        Random = 4
    End Enum

    Public Enum PaintElementType
        None = 0
        SolidFill = 1
        Gradient = 2
        Hatch = 3
        Image = 4
        Texture = 5
        CustomBrush = 6
    End Enum

    Public Enum GradientStyle
        None = 0
        Horizontal = 1
        Vertical = 2
        ForwardDiagonal = 3
        BackwardDiagonal = 4
        Circular = 5
        Elliptical = 6
    End Enum
End Namespace

Namespace Infragistics.UltraChart.Resources.Appearance

    ''' <summary>How an area of the chart is filled.</summary>
    Public Class PaintElement
        Public Property ElementType As Infragistics.UltraChart.Shared.Styles.PaintElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.SolidFill
        Public Property Fill As Color = Color.Empty
        Public Property FillStopColor As Color = Color.Empty
        Public Property FillGradientStyle As Infragistics.UltraChart.Shared.Styles.GradientStyle
        Public Property Stroke As Color = Color.Empty
        Public Property StrokeWidth As Integer = 1
        Public Property FillOpacity As Byte = 255
    End Class

    Public MustInherit Class ChartEffect
        Public Property Enabled As Boolean = True
    End Class

    ''' <summary>Fills bars with a gradient towards a lighter colour.</summary>
    Public Class GradientEffect
        Inherits ChartEffect
        Public Property Style As Infragistics.UltraChart.Shared.Styles.GradientStyle = Infragistics.UltraChart.Shared.Styles.GradientStyle.Vertical
        Public Property Coloring As Integer
    End Class

    Public Class EffectsCollection
        Inherits System.Collections.ObjectModel.Collection(Of ChartEffect)
    End Class

    Public Class EffectsAppearance
        Public ReadOnly Property Effects As New EffectsCollection()
        Public Property Enabled As Boolean = True
    End Class
End Namespace

Namespace Infragistics.UltraChart.Resources.Appearance
    Public Class AxisLabelLayout
        Public Property Behavior As Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors
    End Class

    Public Class AxisSeriesLabelAppearance
        Public Property Font As Font = New Font("Verdana", 7.0F)
        Public Property FontColor As Color = Color.DimGray
        Public Property FormatString As String = ""
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
        Public Property Orientation As Infragistics.UltraChart.Shared.Styles.TextOrientation
        Public Property Visible As Boolean = True
        Public ReadOnly Property Layout As New AxisLabelLayout()
    End Class

    Public Class AxisLabelAppearance
        Public Property Font As Font = New Font("Verdana", 7.0F)
        Public Property FontColor As Color = Color.DimGray
        Public Property ItemFormatString As String = "<ITEM_LABEL>"
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
        Public Property Orientation As Infragistics.UltraChart.Shared.Styles.TextOrientation
        Public Property Visible As Boolean = True
        Public ReadOnly Property Layout As New AxisLabelLayout()
        Public ReadOnly Property SeriesLabels As New AxisSeriesLabelAppearance()
    End Class

    Public Class GridLinesAppearance
        Public Property AlphaLevel As Byte = 255
        Public Property Color As Color = Color.Gainsboro
        Public Property DrawStyle As Infragistics.UltraChart.Shared.Styles.LineDrawStyle
        Public Property Visible As Boolean = True
        Public Property Thickness As Integer = 1
    End Class

    Public Class AxisAppearance
        Public ReadOnly Property Labels As New AxisLabelAppearance()
        Public ReadOnly Property MajorGridLines As New GridLinesAppearance()
        Public ReadOnly Property MinorGridLines As New GridLinesAppearance()
        Public Property LineThickness As Integer = 1
        Public Property LineColor As Color = Color.Gray
        Public Property TickmarkInterval As Double
        Public Property TickmarkIntervalType As Infragistics.UltraChart.Shared.Styles.AxisIntervalType
        Public Property TickmarkStyle As Infragistics.UltraChart.Shared.Styles.AxisTickStyle
        Public Property Visible As Boolean = True
        Public Property Extent As Integer = 40
    End Class

    Public Class AxisCollectionAppearance
        Public ReadOnly Property X As New AxisAppearance()
        Public ReadOnly Property Y As New AxisAppearance()
        Public ReadOnly Property Z As New AxisAppearance()
        Public ReadOnly Property X2 As New AxisAppearance()
        Public ReadOnly Property Y2 As New AxisAppearance()
        Public ReadOnly Property Z2 As New AxisAppearance()
        Public Property BackColor As Color = Color.White
        Public Property PE As New PaintElement()
    End Class

    Public Class ColorAppearance
        Public Property AlphaLevel As Byte = 255
        Public Property ColorBegin As Color = Color.SteelBlue
        Public Property ColorEnd As Color = Color.Orange
        Public Property ModelStyle As Infragistics.UltraChart.Shared.Styles.ColorModels
        Public Property Scaling As Infragistics.UltraChart.Shared.Styles.ColorScaling
    End Class

    Public Class LegendAppearance
        Public Property BackgroundColor As Color = Color.White
        Public Property BorderColor As Color = Color.Gray
        Public Property BorderStyle As Infragistics.UltraChart.Shared.Styles.LineDrawStyle
        Public Property SpanPercentage As Integer = 20
        Public Property Visible As Boolean
        Public Property Font As Font = New Font("Verdana", 7.0F)
    End Class

    Public Class TooltipsAppearance
        Public Property HighlightFillColor As Color = Color.DimGray
        Public Property HighlightOutlineColor As Color = Color.Black
        Public Property Display As Integer
    End Class

    Public Class BorderAppearance
        Public Property Thickness As Integer = 1
        Public Property Color As Color = Color.Gray
        Public Property CornerRadius As Integer
    End Class

    Public Class DataAppearance
        Friend Owner As Infragistics.Win.UltraWinChart.UltraChart
        Private mSwap As Boolean

        ''' <summary>Series from rows instead of columns.</summary>
        Public Property SwapRowsAndColumns As Boolean
            Get
                Return mSwap
            End Get
            Set(ByVal value As Boolean)
                mSwap = value
                If Owner IsNot Nothing Then Owner.Invalidate()
            End Set
        End Property

        Public Property ZeroAligned As Boolean
        Public Property UseRowLabelsColumn As Boolean
        Public Property RowLabelsColumn As Integer = -1
        Public Property DataMember As String = ""

        Public Sub DataBind()
            If Owner IsNot Nothing Then Owner.DataBind()
        End Sub
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinChart

    ''' <summary>A chart of a table: the first text (or date) column labels the items, every
    ''' numeric column is a series.</summary>
    Public Class UltraChart
        Inherits Control
        Implements ISupportInitialize

        Private mChartType As Infragistics.UltraChart.Shared.Styles.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.ColumnChart
        Private mDataSource As Object
        Private mTable As DataTable
        Private ReadOnly mData As New Infragistics.UltraChart.Resources.Appearance.DataAppearance()
        Private mPrintDoc As Printing.PrintDocument

        Public Sub New()
            mData.Owner = Me
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public Property ChartType As Infragistics.UltraChart.Shared.Styles.ChartType
            Get
                Return mChartType
            End Get
            Set(ByVal value As Infragistics.UltraChart.Shared.Styles.ChartType)
                mChartType = value
                Invalidate()
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                DataBind()
            End Set
        End Property

        Public ReadOnly Property Data As Infragistics.UltraChart.Resources.Appearance.DataAppearance
            Get
                Return mData
            End Get
        End Property

        ''' <summary>
        ''' Most of these appearance settings are only stored: drawing reads only the axis back
        ''' colour, the X axis line colour and thickness, the X label font, the Y major grid line
        ''' colour, the legend's Visible, SpanPercentage, BackgroundColor and Font, and the colour
        ''' model's two end colours. Tooltips, borders, the title, grid line styles, label formats
        ''' and visibility have no effect here, unlike UltraChart, which applies them when it
        ''' renders.
        ''' </summary>
        Public ReadOnly Property Axis As New Infragistics.UltraChart.Resources.Appearance.AxisCollectionAppearance()
        Public ReadOnly Property ColorModel As New Infragistics.UltraChart.Resources.Appearance.ColorAppearance()
        Public ReadOnly Property Legend As New Infragistics.UltraChart.Resources.Appearance.LegendAppearance()
        Public ReadOnly Property Tooltips As New Infragistics.UltraChart.Resources.Appearance.TooltipsAppearance()
        Public ReadOnly Property Border As New Infragistics.UltraChart.Resources.Appearance.BorderAppearance()
        Public ReadOnly Property Effects As New Infragistics.UltraChart.Resources.Appearance.EffectsAppearance()
        Public Property EmptyChartText As String = "No data"
        Public Property TitleTop As Object

        ''' <summary>Takes the rows of the data source (a DataTable, DataView, DataSet's first table or a list).</summary>
        Public Sub DataBind()
            mTable = Nothing
            Dim src As Object = mDataSource
            If TypeOf src Is DataSet AndAlso DirectCast(src, DataSet).Tables.Count > 0 Then
                Dim ds As DataSet = DirectCast(src, DataSet)
                src = If(mData.DataMember <> "" AndAlso ds.Tables.Contains(mData.DataMember), ds.Tables(mData.DataMember), ds.Tables(0))
            End If
            If TypeOf src Is DataTable Then
                mTable = DirectCast(src, DataTable)
            ElseIf TypeOf src Is DataView Then
                mTable = DirectCast(src, DataView).ToTable()
            ElseIf TypeOf src Is IEnumerable AndAlso src IsNot Nothing Then
                mTable = New DataTable()
                For Each item As Object In DirectCast(src, IEnumerable)
                    Dim props As PropertyDescriptorCollection = TypeDescriptor.GetProperties(item)
                    If mTable.Columns.Count = 0 Then
                        For Each pd As PropertyDescriptor In props
                            mTable.Columns.Add(pd.Name, If(System.Nullable.GetUnderlyingType(pd.PropertyType), pd.PropertyType))
                        Next
                    End If
                    Dim r As DataRow = mTable.NewRow()
                    For Each pd As PropertyDescriptor In props
                        r(pd.Name) = If(pd.GetValue(item), DBNull.Value)
                    Next
                    mTable.Rows.Add(r)
                Next
            End If
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Private Shared Function IsNumeric(ByVal t As Type) As Boolean
            Return t Is GetType(Integer) OrElse t Is GetType(Long) OrElse t Is GetType(Short) OrElse t Is GetType(Byte) OrElse
                   t Is GetType(Decimal) OrElse t Is GetType(Double) OrElse t Is GetType(Single) OrElse t Is GetType(UInteger) OrElse
                   t Is GetType(ULong) OrElse t Is GetType(UShort) OrElse t Is GetType(SByte)
        End Function

        ''' <summary>Labels of the items and the series (name and one value per item).</summary>
        Friend Sub GetSeries(ByRef itemLabels As List(Of String), ByRef series As List(Of KeyValuePair(Of String, Double())))
            itemLabels = New List(Of String)
            series = New List(Of KeyValuePair(Of String, Double()))
            If mTable Is Nothing OrElse mTable.Rows.Count = 0 Then Return
            Dim numCols As List(Of DataColumn) = mTable.Columns.Cast(Of DataColumn)().Where(Function(c) IsNumeric(c.DataType)).ToList()
            Dim labelCol As DataColumn = mTable.Columns.Cast(Of DataColumn)().FirstOrDefault(Function(c) Not IsNumeric(c.DataType))
            If numCols.Count = 0 Then Return
            Dim rowLabels As New List(Of String)
            For i As Integer = 0 To mTable.Rows.Count - 1
                rowLabels.Add(If(labelCol IsNot Nothing, Convert.ToString(mTable.Rows(i)(labelCol)), (i + 1).ToString()))
            Next
            If Not mData.SwapRowsAndColumns Then
                ' Items are the rows, each numeric column a series.
                itemLabels = rowLabels
                For Each c As DataColumn In numCols
                    Dim vals(mTable.Rows.Count - 1) As Double
                    For i As Integer = 0 To mTable.Rows.Count - 1
                        vals(i) = If(IsDBNull(mTable.Rows(i)(c)), 0, Convert.ToDouble(mTable.Rows(i)(c)))
                    Next
                    series.Add(New KeyValuePair(Of String, Double())(c.ColumnName, vals))
                Next
            Else
                ' Items are the numeric columns, each row a series.
                itemLabels = numCols.Select(Function(c) c.ColumnName).ToList()
                For i As Integer = 0 To mTable.Rows.Count - 1
                    Dim r As DataRow = mTable.Rows(i)
                    series.Add(New KeyValuePair(Of String, Double())(rowLabels(i), numCols.Select(Function(c) If(IsDBNull(r(c)), 0, Convert.ToDouble(r(c)))).ToArray()))
                Next
            End If
        End Sub

        ''' <summary>
        ''' Series colours here are always a straight blend from ColorBegin to ColorEnd. ModelStyle,
        ''' Scaling and AlphaLevel are ignored, unlike UltraChart, whose colour model picks the
        ''' palette from ModelStyle.
        ''' </summary>
        Private Function SeriesColor(ByVal index As Integer, ByVal count As Integer) As Color
            Dim a As Color = ColorModel.ColorBegin
            Dim b As Color = ColorModel.ColorEnd
            If count <= 1 Then Return a
            Dim t As Double = index / (count - 1)
            Return Color.FromArgb(CInt(a.R + (CInt(b.R) - a.R) * t), CInt(a.G + (CInt(b.G) - a.G) * t), CInt(a.B + (CInt(b.B) - a.B) * t))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            DrawChart(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>Draws the chart into a rectangle (screen or printer page).</summary>
        Friend Sub DrawChart(ByVal g As Graphics, ByVal bounds As Rectangle)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim items As List(Of String) = Nothing
            Dim series As List(Of KeyValuePair(Of String, Double())) = Nothing
            GetSeries(items, series)
            If series.Count = 0 OrElse items.Count = 0 Then
                TextRenderer.DrawText(g, EmptyChartText, Font, bounds, Color.Gray, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                Return
            End If
            Dim labelFont As Font = Axis.X.Labels.Font
            Dim legendW As Integer = If(Legend.Visible, Math.Max(bounds.Width * Legend.SpanPercentage \ 100, 60), 0)
            Dim plot As New Rectangle(bounds.Left + 50, bounds.Top + 10, Math.Max(bounds.Width - 60 - legendW, 10), Math.Max(bounds.Height - 50, 10))
            Using bg As New SolidBrush(Axis.BackColor)
                g.FillRectangle(bg, plot)
            End Using
            Dim kind As Infragistics.UltraChart.Shared.Styles.ChartType = mChartType
            ' Doughnut kinds are drawn here as a plain pie and 3D kinds as flat charts. Radar,
            ' spline and step kinds become straight line charts. Bubble, scatter, heat map, Gantt,
            ' composite and funnel kinds fall through to plain bars. UltraChart instead renders
            ' each of these kinds in its own form.
            Select Case kind
                Case Infragistics.UltraChart.Shared.Styles.ChartType.PieChart, Infragistics.UltraChart.Shared.Styles.ChartType.PieChart3D,
                     Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart, Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart3D
                    DrawPie(g, plot, items, series(0).Value)
                    Return
            End Select
            Dim stacked As Boolean = (kind = Infragistics.UltraChart.Shared.Styles.ChartType.StackColumnChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.StackBarChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.StackAreaChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.StackLineChart)
            Dim maxV As Double = 0
            Dim minV As Double = 0
            For i As Integer = 0 To items.Count - 1
                Dim pos As Double = 0, neg As Double = 0
                For Each s In series
                    Dim v As Double = s.Value(i)
                    If stacked Then
                        If v >= 0 Then pos += v Else neg += v
                    Else
                        maxV = Math.Max(maxV, v)
                        minV = Math.Min(minV, v)
                    End If
                Next
                If stacked Then
                    maxV = Math.Max(maxV, pos)
                    minV = Math.Min(minV, neg)
                End If
            Next
            If maxV = minV Then maxV = minV + 1
            Dim horizontal As Boolean = (kind = Infragistics.UltraChart.Shared.Styles.ChartType.BarChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.StackBarChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.BarChart3D)
            Dim lines As Boolean = (kind = Infragistics.UltraChart.Shared.Styles.ChartType.LineChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.AreaChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.StackAreaChart OrElse
                                    kind = Infragistics.UltraChart.Shared.Styles.ChartType.StackLineChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.SplineChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.SplineAreaChart OrElse
                                    kind = Infragistics.UltraChart.Shared.Styles.ChartType.StepLineChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.StepAreaChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.LineChart3D OrElse
                                    kind = Infragistics.UltraChart.Shared.Styles.ChartType.AreaChart3D OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.RadarChart)
            Dim valueToPix As Func(Of Double, Single)
            If horizontal Then
                valueToPix = Function(v) CSng(plot.Left + (v - minV) / (maxV - minV) * plot.Width)
            Else
                valueToPix = Function(v) CSng(plot.Bottom - (v - minV) / (maxV - minV) * plot.Height)
            End If
            ' Value grid lines and labels.
            Using pen As New Pen(Axis.Y.MajorGridLines.Color)
                For k As Integer = 0 To 4
                    Dim v As Double = minV + (maxV - minV) * k / 4
                    Dim p As Single = valueToPix(v)
                    If horizontal Then
                        g.DrawLine(pen, p, plot.Top, p, plot.Bottom)
                        g.DrawString(v.ToString("0.##"), labelFont, Brushes.DimGray, p - 10, plot.Bottom + 2)
                    Else
                        g.DrawLine(pen, plot.Left, p, plot.Right, p)
                        g.DrawString(v.ToString("0.##"), labelFont, Brushes.DimGray, bounds.Left + 2, p - 6)
                    End If
                Next
            End Using
            Dim n As Integer = items.Count
            Dim slot As Single = If(horizontal, plot.Height, plot.Width) / CSng(n)
            For i As Integer = 0 To n - 1
                Dim lbl As String = items(i)
                If horizontal Then
                    g.DrawString(lbl, labelFont, Brushes.DimGray, New RectangleF(bounds.Left, plot.Top + i * slot, 48, slot))
                Else
                    g.DrawString(lbl, labelFont, Brushes.DimGray, New RectangleF(plot.Left + i * slot, plot.Bottom + 2, slot, 30))
                End If
            Next
            Dim zero As Single = valueToPix(0)
            If lines Then
                For si As Integer = 0 To series.Count - 1
                    Dim pts As New List(Of PointF)
                    Dim cum(n - 1) As Double
                    For i As Integer = 0 To n - 1
                        Dim v As Double = series(si).Value(i)
                        If stacked Then
                            For sj As Integer = 0 To si - 1
                                v += series(sj).Value(i)
                            Next
                        End If
                        pts.Add(New PointF(plot.Left + (i + 0.5F) * slot, valueToPix(v)))
                    Next
                    Dim col As Color = SeriesColor(si, series.Count)
                    Dim area As Boolean = (kind = Infragistics.UltraChart.Shared.Styles.ChartType.AreaChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.StackAreaChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.SplineAreaChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.StepAreaChart OrElse kind = Infragistics.UltraChart.Shared.Styles.ChartType.AreaChart3D)
                    If area AndAlso pts.Count > 1 Then
                        Dim poly As New List(Of PointF)(pts)
                        poly.Add(New PointF(pts(pts.Count - 1).X, zero))
                        poly.Add(New PointF(pts(0).X, zero))
                        Using b As New SolidBrush(Color.FromArgb(128, col))
                            g.FillPolygon(b, poly.ToArray())
                        End Using
                    End If
                    Using pen As New Pen(col, 2)
                        If pts.Count > 1 Then g.DrawLines(pen, pts.ToArray())
                        For Each p As PointF In pts
                            g.FillEllipse(Brushes.White, p.X - 3, p.Y - 3, 6, 6)
                            g.DrawEllipse(pen, p.X - 3, p.Y - 3, 6, 6)
                        Next
                    End Using
                Next
            Else
                Dim barCount As Integer = If(stacked, 1, series.Count)
                Dim barW As Single = Math.Max(slot * 0.8F / barCount, 1)
                For i As Integer = 0 To n - 1
                    Dim basePos As Double = 0, baseNeg As Double = 0
                    For si As Integer = 0 To series.Count - 1
                        Dim v As Double = series(si).Value(i)
                        Dim fromV As Double = 0
                        If stacked Then
                            If v >= 0 Then
                                fromV = basePos : basePos += v
                            Else
                                fromV = baseNeg : baseNeg += v
                            End If
                        End If
                        Dim p1 As Single = valueToPix(fromV)
                        Dim p2 As Single = valueToPix(fromV + v)
                        Dim offset As Single = i * slot + slot * 0.1F + If(stacked, 0, si * barW)
                        Dim r As RectangleF
                        If horizontal Then
                            r = New RectangleF(Math.Min(p1, p2), plot.Top + offset, Math.Abs(p2 - p1), barW)
                        Else
                            r = New RectangleF(plot.Left + offset, Math.Min(p1, p2), barW, Math.Abs(p2 - p1))
                        End If
                        If r.Width <= 0 OrElse r.Height <= 0 Then Continue For
                        Dim col As Color = SeriesColor(si, series.Count)
                        ' Any entry in the effects collection turns on this gradient, whatever its
                        ' type, its own Enabled flag or Effects.Enabled. It is applied only to
                        ' bars, unlike UltraChart, which honours those Enabled flags.
                        Using b As Brush = If(Effects.Effects.Count > 0, CType(New LinearGradientBrush(r, ControlPaint.Light(col), col, If(horizontal, LinearGradientMode.Vertical, LinearGradientMode.Horizontal)), Brush), New SolidBrush(col))
                            g.FillRectangle(b, r)
                        End Using
                    Next
                Next
            End If
            Using pen As New Pen(Axis.X.LineColor, Math.Max(Axis.X.LineThickness, 1))
                g.DrawLine(pen, plot.Left, plot.Top, plot.Left, plot.Bottom)
                g.DrawLine(pen, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            End Using
            If Legend.Visible Then DrawLegend(g, New Rectangle(plot.Right + 10, plot.Top, legendW - 10, plot.Height), series.Select(Function(s) s.Key).ToList())
        End Sub

        Private Sub DrawLegend(ByVal g As Graphics, ByVal r As Rectangle, ByVal names As List(Of String))
            Using b As New SolidBrush(Legend.BackgroundColor)
                g.FillRectangle(b, r)
            End Using
            Dim y As Integer = r.Top + 4
            For i As Integer = 0 To names.Count - 1
                Using b As New SolidBrush(SeriesColor(i, names.Count))
                    g.FillRectangle(b, r.Left + 4, y + 2, 10, 10)
                End Using
                g.DrawString(names(i), Legend.Font, Brushes.Black, r.Left + 18, y)
                y += 16
                If y > r.Bottom - 14 Then Exit For
            Next
        End Sub

        Private Sub DrawPie(ByVal g As Graphics, ByVal plot As Rectangle, ByVal items As List(Of String), ByVal values As Double())
            Dim total As Double = values.Where(Function(v) v > 0).Sum()
            If total <= 0 Then Return
            Dim d As Integer = Math.Min(plot.Width, plot.Height) - 20
            Dim pie As New Rectangle(plot.Left + (plot.Width - d) \ 2, plot.Top + (plot.Height - d) \ 2, d, d)
            Dim start As Single = -90
            For i As Integer = 0 To values.Length - 1
                If values(i) <= 0 Then Continue For
                Dim sweep As Single = CSng(values(i) / total * 360)
                Using b As New SolidBrush(SeriesColor(i, values.Length))
                    g.FillPie(b, pie, start, sweep)
                End Using
                Dim mid As Double = (start + sweep / 2) * Math.PI / 180
                g.DrawString(items(i), Axis.X.Labels.Font, Brushes.Black, CSng(pie.Left + d / 2 + Math.Cos(mid) * d / 3), CSng(pie.Top + d / 2 + Math.Sin(mid) * d / 3))
                start += sweep
            Next
        End Sub

        ''' <summary>Prints the chart on the default printer, one page.</summary>
        Public Sub PrintChart()
            mPrintDoc = New Printing.PrintDocument()
            AddHandler mPrintDoc.PrintPage, Sub(s, e)
                                                  DrawChart(e.Graphics, e.MarginBounds)
                                                  e.HasMorePages = False
                                              End Sub
            Using dlg As New PrintDialog()
                dlg.Document = mPrintDoc
                dlg.UseEXDialog = True
                If dlg.ShowDialog() = DialogResult.OK Then mPrintDoc.Print()
            End Using
        End Sub

    End Class
End Namespace
