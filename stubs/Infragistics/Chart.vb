' Stands in for Infragistics.Win.UltraWinChart and the Infragistics.UltraChart.* namespaces it uses
' (Infragistics NetAdvantage for Windows Forms chart). Written from the EQMS callers. UltraChart is
' a plain renderer: it keeps its DataSource, ChartType and every appearance setting the code makes
' (simple property bags), raises no event on its own, and draws a simple picture of its data - a
' pie of the first numeric column for PieChart, plain bars of it otherwise, or EmptyChartText when
' there is nothing to draw. Image returns that picture as a Bitmap.
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Shared.Styles

Namespace Infragistics.Win.UltraWinChart

    Public Class UltraChart
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly mAxis As New AxisAppearance()
        Private mDataSource As Object
        Private mEmptyChartText As String
        Private ReadOnly mBorder As New BorderAppearance()
        Private ReadOnly mColorModel As New ColorAppearance()
        Private ReadOnly mData As New DataAppearance()
        Private ReadOnly mEffects As New EffectsAppearance()
        Private ReadOnly mLegend As New LegendAppearance()
        Private ReadOnly mTitleBottom As New TitleAppearance()
        Private ReadOnly mTitleRight As New TitleAppearance()
        Private ReadOnly mTitleTop As New TitleAppearance()
        Private ReadOnly mTooltips As New WinTooltipAppearance()

        ''' <summary>Declared for the forms' handlers; this stand-in does not raise it.</summary>
        Public Event InvalidDataReceived As EventHandler(Of ChartDataInvalidEventArgs)

        Public Property ChartType As ChartType
        Public Property ColumnChart As ColumnChartAppearance
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                Invalidate()
            End Set
        End Property

        Public Property EmptyChartText As String
            Get
                Return mEmptyChartText
            End Get
            Set(value As String)
                mEmptyChartText = value
                Invalidate()
            End Set
        End Property

        Public Property LineChart As LineChartAppearance
        Public Property PieChart As PieChartAppearance
        Public Property ScrollBarImage As Image
        Public Property Transform3D As View3DAppearance

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Axis As AxisAppearance
            Get
                Return mAxis
            End Get
        End Property

        Public ReadOnly Property Border As BorderAppearance
            Get
                Return mBorder
            End Get
        End Property

        Public ReadOnly Property ColorModel As ColorAppearance
            Get
                Return mColorModel
            End Get
        End Property

        Public ReadOnly Property Data As DataAppearance
            Get
                Return mData
            End Get
        End Property

        Public ReadOnly Property Effects As EffectsAppearance
            Get
                Return mEffects
            End Get
        End Property

        Public ReadOnly Property Legend As LegendAppearance
            Get
                Return mLegend
            End Get
        End Property

        Public ReadOnly Property TitleBottom As TitleAppearance
            Get
                Return mTitleBottom
            End Get
        End Property

        Public ReadOnly Property TitleRight As TitleAppearance
            Get
                Return mTitleRight
            End Get
        End Property

        Public ReadOnly Property TitleTop As TitleAppearance
            Get
                Return mTitleTop
            End Get
        End Property

        Public ReadOnly Property Tooltips As WinTooltipAppearance
            Get
                Return mTooltips
            End Get
        End Property

        ''' <summary>The chart's picture at its current size.</summary>
        Public ReadOnly Property Image As Image
            Get
                Dim bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
                Using g As Graphics = Graphics.FromImage(bmp)
                    Render(g, New Rectangle(0, 0, bmp.Width, bmp.Height))
                End Using
                Return bmp
            End Get
        End Property

        ''' <summary>Takes the current DataSource into the picture.</summary>
        Public Sub DataBind()
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Render(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>Labels (first text column) and values (first numeric column) of the data.</summary>
        Private Sub ReadData(labels As List(Of String), values As List(Of Double))
            If DataSource Is Nothing Then Return
            Dim list As IList = ListOf(DataSource)
            If list Is Nothing Then Return
            Dim props As PropertyDescriptorCollection = PropertiesOf(list)
            Dim labelProp As PropertyDescriptor = Nothing
            Dim valueProp As PropertyDescriptor = Nothing
            For Each pd As PropertyDescriptor In props
                If valueProp Is Nothing AndAlso IsNumber(pd.PropertyType) Then
                    valueProp = pd
                ElseIf labelProp Is Nothing AndAlso pd.PropertyType Is GetType(String) Then
                    labelProp = pd
                End If
            Next
            If valueProp Is Nothing Then Return
            For i As Integer = 0 To list.Count - 1
                Dim v As Object = valueProp.GetValue(list(i))
                Dim d As Double = 0
                If v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then d = Convert.ToDouble(v, Globalization.CultureInfo.InvariantCulture)
                values.Add(d)
                Dim l As Object = If(labelProp Is Nothing, Nothing, labelProp.GetValue(list(i)))
                labels.Add(If(l Is Nothing OrElse TypeOf l Is DBNull, CStr(i + 1), l.ToString()))
            Next
        End Sub

        Private Shared ReadOnly Palette As Color() = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod,
            Color.MediumPurple, Color.Chocolate, Color.CadetBlue, Color.OliveDrab, Color.Orchid, Color.SlateGray}

        ''' <summary>
        ''' Only Axis.BackColor, TitleTop, TitleBottom and EmptyChartText are read here. The legend,
        ''' axis lines, labels and gridlines, TitleRight, tooltips, color model, effects and data
        ''' settings such as SwapRowsAndColumns change nothing in this stub, whereas UltraChart
        ''' draws or applies them.
        ''' </summary>
        Private Sub Render(g As Graphics, r As Rectangle)
            Using b As New SolidBrush(If(mAxis.BackColor.IsEmpty, Color.White, mAxis.BackColor))
                g.FillRectangle(b, r)
            End Using
            Dim labels As New List(Of String)
            Dim values As New List(Of Double)
            ReadData(labels, values)

            Dim plot As Rectangle = Rectangle.Inflate(r, -10, -10)
            ' TitleTop is drawn whenever it has text, whatever its Visible value, while
            ' TitleBottom checks Visible. UltraChart hides either title when Visible is False.
            If Not String.IsNullOrEmpty(mTitleTop.Text) Then
                Dim f As Font = If(mTitleTop.Font, Font)
                DrawText(g, New Rectangle(plot.X, plot.Y, plot.Width, f.Height + 2), mTitleTop.Text, f, ColorOr(mTitleTop.FontColor, ForeColor), StringAlignment.Center, StringAlignment.Near)
                plot = New Rectangle(plot.X, plot.Y + f.Height + 4, plot.Width, plot.Height - f.Height - 4)
            End If
            If Not String.IsNullOrEmpty(mTitleBottom.Text) AndAlso mTitleBottom.Visible Then
                Dim f As Font = If(mTitleBottom.Font, Font)
                DrawText(g, New Rectangle(plot.X, plot.Bottom - f.Height - 2, plot.Width, f.Height + 2), mTitleBottom.Text, f, ColorOr(mTitleBottom.FontColor, ForeColor), StringAlignment.Center, StringAlignment.Far)
                plot = New Rectangle(plot.X, plot.Y, plot.Width, plot.Height - f.Height - 4)
            End If

            Dim total As Double = 0
            For Each v As Double In values
                total += Math.Abs(v)
            Next
            If values.Count = 0 OrElse total = 0 OrElse plot.Width < 4 OrElse plot.Height < 4 Then
                DrawText(g, plot, If(EmptyChartText, ""), Font, ForeColor, StringAlignment.Center, StringAlignment.Center)
                Return
            End If

            ' The pie uses the first numeric column and ignores PieChart.ColumnIndex and
            ' OthersCategoryPercent, which UltraChart uses to choose the column and to group small
            ' slices. Every other ChartType, LineChart included, is drawn here as plain bars,
            ' whereas UltraChart draws lines or stacked bars.
            If ChartType = ChartType.PieChart Then
                Dim side As Integer = Math.Min(plot.Width, plot.Height)
                Dim pie As New Rectangle(plot.X + (plot.Width - side) \ 2, plot.Y + (plot.Height - side) \ 2, side, side)
                Dim start As Single = -90
                For i As Integer = 0 To values.Count - 1
                    Dim sweep As Single = CSng(360.0 * Math.Abs(values(i)) / total)
                    Using b As New SolidBrush(Palette(i Mod Palette.Length))
                        g.FillPie(b, pie, start, sweep)
                    End Using
                    start += sweep
                Next
            Else
                Dim max As Double = 0
                For Each v As Double In values
                    max = Math.Max(max, Math.Abs(v))
                Next
                Dim w As Single = CSng(plot.Width) / values.Count
                Using b As New SolidBrush(Palette(0)), sf As New StringFormat() With {.Alignment = StringAlignment.Center}
                    For i As Integer = 0 To values.Count - 1
                        Dim h As Single = CSng((plot.Height - Font.Height - 2) * Math.Abs(values(i)) / max)
                        g.FillRectangle(b, plot.X + i * w + w * 0.15F, plot.Bottom - Font.Height - 2 - h, w * 0.7F, h)
                        g.DrawString(labels(i), Font, Brushes.Black, New RectangleF(plot.X + i * w, plot.Bottom - Font.Height, w, Font.Height), sf)
                    Next
                End Using
            End If
        End Sub

        Private Shared Function ColorOr(c As Color, fallback As Color) As Color
            Return If(c.IsEmpty, fallback, c)
        End Function
    End Class

End Namespace

Namespace Infragistics.UltraChart.Resources.Appearance

    Public Class AxisAppearance
        Public Property BackColor As Color
        Public Property PE As PaintElement
        Public ReadOnly Property X As New AxisItem()
        Public ReadOnly Property X2 As New AxisItem()
        Public ReadOnly Property Y As New AxisItem()
        Public ReadOnly Property Y2 As New AxisItem()
        Public ReadOnly Property Z As New AxisItem()
        Public ReadOnly Property Z2 As New AxisItem()
    End Class

    Public Class AxisItem
        Public Property Extent As Integer
        Public ReadOnly Property Labels As New AxisLabelAppearance()
        Public Property LineColor As Color
        Public Property LineEndCapStyle As LineCapStyle
        Public Property LineThickness As Integer
        Public ReadOnly Property MajorGridLines As New GridlinesAppearance()
        Public ReadOnly Property MinorGridLines As New GridlinesAppearance()
        Public Property RangeMax As Double
        Public Property RangeMin As Double
        Public Property RangeType As AxisRangeType
        Public ReadOnly Property ScrollScale As New ScrollScaleAppearance()
        Public Property TickmarkInterval As Double
        Public Property TickmarkStyle As AxisTickStyle
        Public Property Visible As Boolean = True
    End Class

    Public Class AxisLabelAppearance
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property HorizontalAlign As StringAlignment
        Public Property ItemFormatString As String
        Public ReadOnly Property Layout As New AxisLabelLayoutAppearance()
        Public Property Orientation As TextOrientation
        Public ReadOnly Property SeriesLabels As New AxisSeriesLabelAppearance()
        Public Property VerticalAlign As StringAlignment
    End Class

    Public Class AxisLabelLayoutAppearance
        Public Property Behavior As AxisLabelLayoutBehaviors
    End Class

    Public Class AxisSeriesLabelAppearance
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property FormatString As String
        Public Property HorizontalAlign As StringAlignment
        Public ReadOnly Property Layout As New AxisLabelLayoutAppearance()
        Public Property Orientation As TextOrientation
        Public Property VerticalAlign As StringAlignment
    End Class

    Public Class BorderAppearance
        Public Property Color As Color
        Public Property CornerRadius As Integer
    End Class

    Public Class ChartTextAppearance
        Public Property ChartTextFont As Font
        Public Property Column As Integer
        Public Property HorizontalAlign As StringAlignment
        Public Property ItemFormatString As String
        Public Property Row As Integer
        Public Property VerticalAlign As StringAlignment
        Public Property Visible As Boolean
    End Class

    ''' <summary>
    ''' Items are only added and never read, so chart text added through ColumnChart, LineChart or
    ''' PieChart shows nothing in this stub, whereas UltraChart draws those labels on the chart.
    ''' </summary>
    Public Class ChartTextCollection
        Private ReadOnly mList As New List(Of ChartTextAppearance)

        Public Sub Add(item As ChartTextAppearance)
            mList.Add(item)
        End Sub
    End Class

    Public Class ColorAppearance
        Public Property AlphaLevel As Byte
        Public Property ColorBegin As Color
        Public Property ColorEnd As Color
        Public Property ModelStyle As ColorModels
        Public Property Scaling As ColorScaling
    End Class

    Public Class ColumnChartAppearance
        Public ReadOnly Property ChartText As New ChartTextCollection()
    End Class

    Public Class DataAppearance
        Public ReadOnly Property EmptyStyle As New EmptyAppearance()
        Public Property MaxValue As Double
        Public Property MinValue As Double
        Public Property SwapRowsAndColumns As Boolean
        Public Property ZeroAligned As Boolean
    End Class

    Public Class EffectsAppearance
        Public ReadOnly Property Effects As New EffectsCollection()
    End Class

    Public Class EffectsCollection
        Private ReadOnly mList As New List(Of GradientEffect)

        Public Sub Add(effect As GradientEffect)
            mList.Add(effect)
        End Sub
    End Class

    Public Class EmptyAppearance
        Public ReadOnly Property LineStyle As New LineStyle()
    End Class

    Public Class GradientEffect
        Public Property Coloring As GradientColoringStyle
        Public Property Style As GradientStyle
    End Class

    Public Class GridlinesAppearance
        Public Property AlphaLevel As Byte
        Public Property Color As Color
        Public Property DrawStyle As LineDrawStyle
        Public Property Visible As Boolean
    End Class

    Public Class LegendAppearance
        Public Property BackgroundColor As Color
        Public Property BorderColor As Color
        Public Property BorderThickness As Integer
        Public Property Location As LegendLocation
        Public Property SpanPercentage As Integer
        Public Property Visible As Boolean
    End Class

    Public Class LineChartAppearance
        Public ReadOnly Property ChartText As New ChartTextCollection()
        Public Property EndStyle As LineCapStyle
        Public Property HighLightLines As Boolean
        Public Property StartStyle As LineCapStyle
    End Class

    Public Class LineStyle
        Public Property DrawStyle As LineDrawStyle
    End Class

    Public Class PaintElement
        Public Property ElementType As PaintElementType
        Public Property Fill As Color
    End Class

    Public Class PieChartAppearance
        Public ReadOnly Property ChartText As New ChartTextCollection()
        Public Property ColumnIndex As Integer
        Public ReadOnly Property Labels As New PieLabelAppearance()
        Public Property OthersCategoryPercent As Double
        Public Property RadiusFactor As Integer
    End Class

    Public Class PieLabelAppearance
        Public Property Font As Font
    End Class

    Public Class ScrollScaleAppearance
        Public Property Visible As Boolean
    End Class

    Public Class TitleAppearance
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property HorizontalAlign As StringAlignment
        Public Property Text As String
        Public Property Visible As Boolean = True
    End Class

    Public Class View3DAppearance
        Public Property Scale As Single
    End Class

    Public Class WinTooltipAppearance
        Public Property Font As Font
        Public Property FormatString As String
        Public Property HighlightFillColor As Color
        Public Property HighlightOutlineColor As Color
    End Class

End Namespace

Namespace Infragistics.UltraChart.Shared.Events

    ''' <summary>Arguments of UltraChart.InvalidDataReceived: the text to show and its style.</summary>
    Public Class ChartDataInvalidEventArgs
        Inherits EventArgs

        Public Property Text As String
        Public ReadOnly Property LabelStyle As New LabelStyle()
    End Class

End Namespace

Namespace Infragistics.UltraChart.Shared.Styles

    Public Class LabelStyle
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property FontSizeBestFit As Boolean
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
    End Class

    Public Enum AxisLabelLayoutBehaviors
        [Auto] = 1
    End Enum

    Public Enum AxisRangeType
        [Custom] = 1
        [Dynamic] = 2
    End Enum

    Public Enum AxisTickStyle
        [Percentage] = 0
        [DataInterval] = 1
        [Smart] = 2
    End Enum

    Public Enum ChartType
        [PieChart] = 1
        [LineChart] = 2
        [StackBarChart] = 3
    End Enum

    Public Enum ColorModels
        [LinearGradient] = 0
        [CustomLinear] = 1
    End Enum

    Public Enum ColorScaling
        [Increasing] = 1
        [Random] = 2
    End Enum

    Public Enum GradientColoringStyle
        [Darken] = 0
        [Brightness] = 1
    End Enum

    Public Enum GradientStyle
        [Horizontal] = 0
        [RightDiagonal] = 1
    End Enum

    Public Enum LegendLocation
        [Right] = 0
        [Top] = 1
        [Bottom] = 2
    End Enum

    Public Enum LineCapStyle
        [Square] = 1
        [Round] = 2
        [Triangle] = 3
        [ArrowAnchor] = 4
        [DiamondAnchor] = 5
        [RoundAnchor] = 6
    End Enum

    Public Enum LineDrawStyle
        [Solid] = 0
        [Dash] = 1
        [Dot] = 2
    End Enum

    Public Enum PaintElementType
        [None] = 0
    End Enum

    Public Enum TextOrientation
        [Horizontal] = 0
        [VerticalLeftFacing] = 1
    End Enum

End Namespace
