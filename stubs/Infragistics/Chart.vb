' Stand-in for the Infragistics WinForms library (not served by any registry here): the UltraWinChart chart and the
' UltraChart appearance, style and event types the program's MIS screens use. The chart draws the numbers of its
' DataSource table as a pie or as stacked columns, and raises InvalidDataReceived when there is nothing to draw.
' Called members only; written from the callers.
Imports System.ComponentModel
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Shared.Styles

Namespace Infragistics.UltraChart.Shared.Styles

    ''' <summary>
    ''' Draws the numbers of a DataTable or DataView as a pie or as stacked columns, or writes a
    ''' message in place of the chart when there is nothing to draw. The appearance classes only
    ''' hold values, and UltraChart reads few of them while painting. Setting DataSource, or calling
    ''' EndInit after BeginInit, rebuilds the labels, series and values that OnPaint then draws.
    ''' </summary>
    Public Enum AxisLabelLayoutBehaviors
        None = 0
        [Auto]
        UseCollection
    End Enum

    Public Enum AxisTickStyle
        Percentage = 0
        DataInterval
        Smart
    End Enum

    ''' <summary>
    ''' In this stub only PieChart draws a pie. Every other value, BarChart and LineChart included,
    ''' paints vertical stacked columns. Infragistics instead draws bars horizontally, lines as
    ''' lines, and ColumnChart columns side by side.
    ''' </summary>
    Public Enum ChartType
        ColumnChart = 0
        BarChart
        LineChart
        PieChart
        StackColumnChart
        StackBarChart
    End Enum

    Public Enum ColorModels
        LinearRange = 0
        CustomLinear
        CustomSkin
        PureRandom
    End Enum

    Public Enum LegendLocation
        Left = 0
        Right
        Top
        Bottom
    End Enum

    Public Enum LineDrawStyle
        Solid = 0
        Dash
        Dot
        DashDot
        DashDotDot
        ShortDot
    End Enum

    Public Enum PaintElementType
        None = 0
        SolidFill
        Gradient
    End Enum

    Public Enum TextOrientation
        Horizontal = 0
        VerticalLeftFacing
        VerticalRightFacing
        Custom
    End Enum

End Namespace

Namespace Infragistics.UltraChart.Resources.Appearance

    Public Class PaintElement
        Public Property ElementType As PaintElementType
        Public Property Fill As Color = Color.Empty
    End Class

    Public Class GradientEffect
    End Class

    Public Class PieChartAppearance
        ''' <summary>
        ''' This value is stored but never read, so every positive slice is drawn. Infragistics
        ''' gathers the slices below this percentage into one Others slice.
        ''' </summary>
        Public Property OthersCategoryPercent As Double = 3
    End Class

    Public Class AxisLabelLayoutAppearance
        Public Property Behavior As AxisLabelLayoutBehaviors
    End Class

    Public Class AxisSeriesLabelAppearance
        Public Property Font As Font
        Public Property FontColor As Color = Color.Black
        Public Property FormatString As String
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
        Public Property Orientation As TextOrientation
        Public ReadOnly Property Layout As New AxisLabelLayoutAppearance()
    End Class

    Public Class AxisLabelAppearance
        Public Property Font As Font
        Public Property FontColor As Color = Color.Black
        Public Property ItemFormatString As String
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
        Public Property Orientation As TextOrientation
        Public ReadOnly Property Layout As New AxisLabelLayoutAppearance()
        Public ReadOnly Property SeriesLabels As New AxisSeriesLabelAppearance()
    End Class

    Public Class GridlinesAppearance
        Public Property AlphaLevel As Byte = 255
        Public Property Color As Color = Color.LightGray
        Public Property DrawStyle As LineDrawStyle
        Public Property Visible As Boolean = True
    End Class

    Public Class AxisItem
        Public ReadOnly Property Labels As New AxisLabelAppearance()
        Public ReadOnly Property MajorGridLines As New GridlinesAppearance()
        Public ReadOnly Property MinorGridLines As New GridlinesAppearance() With {.Visible = False}
        Public Property LineThickness As Integer = 1
        Public Property TickmarkInterval As Double
        Public Property TickmarkStyle As AxisTickStyle
        Public Property Visible As Boolean = True
    End Class

    Public Class AxisAppearance
        Public ReadOnly Property X As New AxisItem()
        Public ReadOnly Property X2 As New AxisItem() With {.Visible = False}
        Public ReadOnly Property Y As New AxisItem()
        Public ReadOnly Property Y2 As New AxisItem() With {.Visible = False}
        Public ReadOnly Property Z As New AxisItem() With {.Visible = False}
        Public ReadOnly Property Z2 As New AxisItem() With {.Visible = False}
        Public Property BackColor As Color = Color.Empty
        Public Property PE As New PaintElement()
    End Class

    Public Class BorderAppearance
        Public Property Color As Color = Color.Gray
        Public Property Thickness As Integer = 1
    End Class

    Public Class ColorAppearance
        Public Property AlphaLevel As Byte = 255
        Public Property ColorBegin As Color = Color.Empty
        Public Property ColorEnd As Color = Color.Empty
        Public Property ModelStyle As ColorModels
    End Class

    Public Class EffectsAppearance
        Public ReadOnly Property Effects As New List(Of Object)
    End Class

    Public Class LegendAppearance
        Public Property BackgroundColor As Color = Color.White
        Public Property BorderColor As Color = Color.Gray
        Public Property Location As LegendLocation = LegendLocation.Right
        Public Property Visible As Boolean
    End Class

    Public Class TitleAppearance
        Public Property Font As Font
        Public Property FontColor As Color = Color.Black
        Public Property HorizontalAlign As StringAlignment
        Public Property Text As String = ""
    End Class

    Public Class TooltipsAppearance
        Public Property FormatString As String
        Public Property HighlightFillColor As Color
        Public Property HighlightOutlineColor As Color
    End Class

    ''' <summary>Look of the text a chart writes in place of the chart when its data is invalid.</summary>
    Public Class ChartTextAppearance
        Public Property Font As Font
        Public Property FontColor As Color = Color.Black
        Public Property HorizontalAlign As StringAlignment = StringAlignment.Center
        Public Property VerticalAlign As StringAlignment = StringAlignment.Center
        Public Property FontSizeBestFit As Boolean
    End Class

End Namespace

Namespace Infragistics.UltraChart.Shared.Events

    ''' <summary>Raised when the chart cannot draw its data; the handler may set the text written instead and its look.</summary>
    Public Class ChartDataInvalidEventArgs
        Inherits EventArgs

        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub

        Public Property Text As String
        Public ReadOnly Property LabelStyle As New ChartTextAppearance()
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinChart

    ''' <summary>Chart of a DataTable: the first text column labels, the number columns are the values.</summary>
    Public Class UltraChart
        Inherits Control
        Implements ISupportInitialize

        Private mDataSource As Object
        Private mChartType As ChartType = ChartType.ColumnChart
        Private mEmptyChartText As String = ""
        Private mInvalid As ChartDataInvalidEventArgs
        Private mLabels As New List(Of String)
        Private mSeries As New List(Of String)
        Private mValues As New List(Of Double())
        Private mInit As Boolean

        Public Event InvalidDataReceived As EventHandler(Of ChartDataInvalidEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Axis As New AxisAppearance()
        Public ReadOnly Property Border As New BorderAppearance()
        Public ReadOnly Property ColorModel As New ColorAppearance()
        Public ReadOnly Property Effects As New EffectsAppearance()
        Public ReadOnly Property Legend As New LegendAppearance()
        Public ReadOnly Property TitleBottom As New TitleAppearance()
        Public ReadOnly Property Tooltips As New TooltipsAppearance()
        Public Property PieChart As New PieChartAppearance()

        Public Property ChartType As ChartType
            Get
                Return mChartType
            End Get
            Set(ByVal value As ChartType)
                mChartType = value
                Invalidate()
            End Set
        End Property

        Public Property EmptyChartText As String
            Get
                Return mEmptyChartText
            End Get
            Set(ByVal value As String)
                mEmptyChartText = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The table to chart (DataTable or DataView); Nothing or a table without numbers raises InvalidDataReceived.</summary>
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                If Not mInit Then LoadData()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            LoadData()
        End Sub

        Private Shared Function IsNumber(ByVal t As Type) As Boolean
            Return t Is GetType(Decimal) OrElse t Is GetType(Double) OrElse t Is GetType(Single) OrElse t Is GetType(Integer) OrElse
                   t Is GetType(Long) OrElse t Is GetType(Short) OrElse t Is GetType(Byte)
        End Function

        ''' <summary>Reads labels and values from the source; raises InvalidDataReceived when there is nothing to draw.</summary>
        Private Sub LoadData()
            mLabels = New List(Of String)
            mSeries = New List(Of String)
            mValues = New List(Of Double())
            mInvalid = Nothing
            Dim table As DataTable = TryCast(mDataSource, DataTable)
            If TypeOf mDataSource Is DataView Then table = DirectCast(mDataSource, DataView).ToTable()
            Dim valid As Boolean = False
            If table IsNot Nothing Then
                Dim labelCol As DataColumn = Nothing
                Dim numberCols As New List(Of DataColumn)
                For Each c As DataColumn In table.Columns
                    If IsNumber(c.DataType) Then
                        numberCols.Add(c)
                    ElseIf labelCol Is Nothing Then
                        labelCol = c
                    End If
                Next
                If mChartType = ChartType.PieChart AndAlso numberCols.Count > 1 Then numberCols.RemoveRange(1, numberCols.Count - 1)
                For Each c As DataColumn In numberCols
                    mSeries.Add(c.ColumnName)
                Next
                Dim total As Double = 0
                For Each r As DataRow In table.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    mLabels.Add(If(labelCol Is Nothing, CStr(mLabels.Count + 1), Convert.ToString(r(labelCol))))
                    Dim values(numberCols.Count - 1) As Double
                    For i As Integer = 0 To numberCols.Count - 1
                        If Not IsDBNull(r(numberCols(i))) Then values(i) = Convert.ToDouble(r(numberCols(i)))
                        total += Math.Abs(values(i))
                    Next
                    mValues.Add(values)
                Next
                valid = numberCols.Count > 0 AndAlso mValues.Count > 0 AndAlso total > 0
            End If
            If Not valid Then
                mInvalid = New ChartDataInvalidEventArgs(Nothing)
                RaiseEvent InvalidDataReceived(Me, mInvalid)
            End If
            Invalidate()
        End Sub

        ''' <summary>Colour of item i of n: the colour model's range where set, else a fixed palette.</summary>
        Private Function ItemColor(ByVal i As Integer, ByVal n As Integer) As Color
            Dim alpha As Integer = ColorModel.AlphaLevel
            ' With both range colours set, every ModelStyle except CustomSkin blends linearly from
            ' ColorBegin to ColorEnd, and that includes PureRandom. Infragistics gives random
            ' colours for PureRandom.
            If Not ColorModel.ColorBegin.IsEmpty AndAlso Not ColorModel.ColorEnd.IsEmpty AndAlso ColorModel.ModelStyle <> ColorModels.CustomSkin Then
                Dim t As Double = If(n <= 1, 0, i / CDbl(n - 1))
                Dim a As Color = ColorModel.ColorBegin
                Dim b As Color = ColorModel.ColorEnd
                Return Color.FromArgb(alpha, CInt(a.R + (CInt(b.R) - a.R) * t), CInt(a.G + (CInt(b.G) - a.G) * t), CInt(a.B + (CInt(b.B) - a.B) * t))
            End If
            Dim palette() As Color = {Color.SteelBlue, Color.IndianRed, Color.OliveDrab, Color.Goldenrod, Color.MediumPurple, Color.Teal, Color.Chocolate, Color.SlateGray, Color.Orchid, Color.CadetBlue}
            Return Color.FromArgb(alpha, palette(i Mod palette.Length))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim area As Rectangle = ClientRectangle
            area.Inflate(-6, -6)
            If TitleBottom.Text <> "" Then
                Dim tf As Font = If(TitleBottom.Font, Font)
                Dim h As Integer = tf.Height + 4
                Using b As New SolidBrush(TitleBottom.FontColor)
                    g.DrawString(TitleBottom.Text, tf, b, New Rectangle(area.X, area.Bottom - h, area.Width, h), New StringFormat() With {.Alignment = TitleBottom.HorizontalAlign, .LineAlignment = StringAlignment.Center})
                End Using
                area.Height -= h
            End If
            If mInvalid IsNot Nothing Then
                PaintMessage(g, area)
            ElseIf mChartType = ChartType.PieChart Then
                PaintPie(g, area)
            Else
                PaintColumns(g, area)
            End If
            If Border.Thickness > 0 AndAlso Border.Color <> Color.Transparent Then
                Using p As New Pen(Border.Color, Border.Thickness)
                    g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
                End Using
            End If
        End Sub

        Private Sub PaintMessage(ByVal g As Graphics, ByVal area As Rectangle)
            Dim text As String = If(String.IsNullOrEmpty(mInvalid.Text), mEmptyChartText, mInvalid.Text)
            Dim style As ChartTextAppearance = mInvalid.LabelStyle
            Using b As New SolidBrush(style.FontColor)
                g.DrawString(text, If(style.Font, Font), b, area, New StringFormat() With {.Alignment = style.HorizontalAlign, .LineAlignment = style.VerticalAlign})
            End Using
        End Sub

        ''' <summary>Takes the legend's strip off the area and draws it; returns the area left for the chart.</summary>
        Private Function PaintLegend(ByVal g As Graphics, ByVal area As Rectangle, ByVal names As List(Of String)) As Rectangle
            If Not Legend.Visible OrElse names.Count = 0 Then Return area
            Dim lineH As Integer = Font.Height + 2
            Dim strip As Rectangle
            Select Case Legend.Location
                Case LegendLocation.Left
                    strip = New Rectangle(area.X, area.Y, area.Width \ 4, area.Height)
                    area = New Rectangle(strip.Right + 4, area.Y, area.Width - strip.Width - 4, area.Height)
                Case LegendLocation.Top
                    strip = New Rectangle(area.X, area.Y, area.Width, Math.Min(area.Height \ 3, names.Count * lineH + 4))
                    area = New Rectangle(area.X, strip.Bottom + 4, area.Width, area.Height - strip.Height - 4)
                Case LegendLocation.Bottom
                    strip = New Rectangle(area.X, area.Bottom - Math.Min(area.Height \ 3, names.Count * lineH + 4), area.Width, Math.Min(area.Height \ 3, names.Count * lineH + 4))
                    area = New Rectangle(area.X, area.Y, area.Width, area.Height - strip.Height - 4)
                Case Else
                    strip = New Rectangle(area.Right - area.Width \ 4, area.Y, area.Width \ 4, area.Height)
                    area = New Rectangle(area.X, area.Y, area.Width - strip.Width - 4, area.Height)
            End Select
            Using back As New SolidBrush(Legend.BackgroundColor), edge As New Pen(Legend.BorderColor), fore As New SolidBrush(ForeColor)
                g.FillRectangle(back, strip)
                g.DrawRectangle(edge, strip)
                Dim y As Integer = strip.Y + 2
                For i As Integer = 0 To names.Count - 1
                    If y + lineH > strip.Bottom Then Exit For
                    Using sw As New SolidBrush(ItemColor(i, names.Count))
                        g.FillRectangle(sw, strip.X + 3, y + 2, lineH - 4, lineH - 4)
                    End Using
                    g.DrawString(names(i), Font, fore, New RectangleF(strip.X + lineH + 2, y, strip.Width - lineH - 4, lineH), New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter})
                    y += lineH
                Next
            End Using
            Return area
        End Function

        Private Sub PaintPie(ByVal g As Graphics, ByVal area As Rectangle)
            area = PaintLegend(g, area, mLabels)
            Dim total As Double = 0
            For Each v As Double() In mValues
                total += Math.Max(0, v(0))
            Next
            Dim size As Integer = Math.Max(10, Math.Min(area.Width, area.Height) - 10)
            Dim pie As New Rectangle(area.X + (area.Width - size) \ 2, area.Y + (area.Height - size) \ 2, size, size)
            Dim angle As Single = -90
            For i As Integer = 0 To mValues.Count - 1
                Dim sweep As Single = CSng(Math.Max(0, mValues(i)(0)) / total * 360)
                If sweep <= 0 Then Continue For
                Using b As New SolidBrush(ItemColor(i, mValues.Count))
                    g.FillPie(b, pie, angle, sweep)
                End Using
                g.DrawPie(Pens.White, pie, angle, sweep)
                ' Share written inside the slice.
                Dim mid As Double = (angle + sweep / 2) * Math.PI / 180
                Dim cx As Single = CSng(pie.X + pie.Width / 2 + Math.Cos(mid) * pie.Width / 3)
                Dim cy As Single = CSng(pie.Y + pie.Height / 2 + Math.Sin(mid) * pie.Height / 3)
                If sweep > 12 Then
                    g.DrawString(Format(mValues(i)(0) / total, "0%"), Font, Brushes.Black, cx, cy, New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
                End If
                angle += sweep
            Next
        End Sub

        Private Sub PaintColumns(ByVal g As Graphics, ByVal area As Rectangle)
            area = PaintLegend(g, area, mSeries)
            Dim maxValue As Double = 0
            For Each v As Double() In mValues
                Dim sum As Double = 0
                For Each x As Double In v
                    sum += Math.Max(0, x)
                Next
                maxValue = Math.Max(maxValue, sum)
            Next
            If maxValue <= 0 Then maxValue = 1
            Dim axisW As Integer = TextRenderer.MeasureText(maxValue.ToString("0.##"), Font).Width + 6
            Dim labelH As Integer = Font.Height * 2 + 4
            Dim plot As New Rectangle(area.X + axisW, area.Y + 4, area.Width - axisW - 4, area.Height - labelH - 4)
            If plot.Width <= 0 OrElse plot.Height <= 0 Then Exit Sub
            If Not Axis.BackColor.IsEmpty Then
                Using b As New SolidBrush(Axis.BackColor)
                    g.FillRectangle(b, plot)
                End Using
            End If
            ' Value scale with grid lines.
            Using grid As New Pen(Axis.Y.MajorGridLines.Color), fore As New SolidBrush(ForeColor)
                ' Every DrawStyle other than Solid is drawn dotted, and AlphaLevel is ignored.
                ' Infragistics draws Dash, DashDot and the other styles as named.
                grid.DashStyle = If(Axis.Y.MajorGridLines.DrawStyle = LineDrawStyle.Solid, Drawing2D.DashStyle.Solid, Drawing2D.DashStyle.Dot)
                For i As Integer = 0 To 4
                    Dim y As Single = plot.Bottom - CSng(plot.Height * i / 4)
                    If Axis.Y.MajorGridLines.Visible Then g.DrawLine(grid, plot.X, y, plot.Right, y)
                    ' The scale always has five evenly spaced steps written with the fixed format
                    ' 0.##. The axis ItemFormatString, TickmarkInterval and TickmarkStyle set by
                    ' callers are ignored, whereas Infragistics applies them.
                    g.DrawString((maxValue * i / 4).ToString("0.##"), Font, fore, New RectangleF(area.X, y - Font.Height / 2.0F, axisW - 4, Font.Height), New StringFormat() With {.Alignment = StringAlignment.Far})
                Next
                g.DrawLine(Pens.Black, plot.X, plot.Y, plot.X, plot.Bottom)
                g.DrawLine(Pens.Black, plot.X, plot.Bottom, plot.Right, plot.Bottom)
                ' One stacked column per row, its label below.
                Dim slot As Single = plot.Width / CSng(Math.Max(1, mValues.Count))
                For r As Integer = 0 To mValues.Count - 1
                    Dim x As Single = plot.X + slot * r + slot * 0.15F
                    Dim w As Single = slot * 0.7F
                    Dim bottom As Single = plot.Bottom
                    For s As Integer = 0 To mValues(r).Length - 1
                        Dim h As Single = CSng(Math.Max(0, mValues(r)(s)) / maxValue * plot.Height)
                        If h <= 0 Then Continue For
                        Using b As New SolidBrush(ItemColor(s, mSeries.Count))
                            g.FillRectangle(b, x, bottom - h, w, h)
                        End Using
                        bottom -= h
                    Next
                    g.DrawString(mLabels(r), Font, fore, New RectangleF(plot.X + slot * r, plot.Bottom + 2, slot, labelH), New StringFormat() With {.Alignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter})
                Next
            End Using
        End Sub
    End Class

End Namespace
