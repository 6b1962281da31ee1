<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMISZoom
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartTextAppearance1 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim LineChartAppearance1 As Infragistics.UltraChart.Resources.Appearance.LineChartAppearance
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        GradientEffect1 = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PaintElement2 As Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim PieChartAppearance1 As Infragistics.UltraChart.Resources.Appearance.PieChartAppearance = New Infragistics.UltraChart.Resources.Appearance.PieChartAppearance
        PaintElement2 = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        LineChartAppearance1 = New Infragistics.UltraChart.Resources.Appearance.LineChartAppearance
        ChartTextAppearance1 = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Me.tsMIS = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.tsbExport = New System.Windows.Forms.ToolStripButton()
        Me.ucMIS = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.ucLine = New Infragistics.Win.UltraWinChart.UltraChart()
        Me.sfd_MIS = New System.Windows.Forms.SaveFileDialog()
        Me.tsMIS.SuspendLayout()
        CType(Me.ucMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsMIS
        '
        Me.tsMIS.BackColor = System.Drawing.Color.White
        Me.tsMIS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMIS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.tsbExport})
        Me.tsMIS.Location = New System.Drawing.Point(0, 0)
        Me.tsMIS.Name = "tsMIS"
        Me.tsMIS.Size = New System.Drawing.Size(1014, 36)
        Me.tsMIS.TabIndex = 17
        Me.tsMIS.Text = "ToolStrip"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = My.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbExport
        '
        Me.tsbExport.ForeColor = System.Drawing.Color.Black
        Me.tsbExport.Image = My.Resources.pie
        Me.tsbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Size = New System.Drawing.Size(43, 33)
        Me.tsbExport.Text = "Export"
        Me.tsbExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ucMIS
        '
        Me.ucMIS.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucMIS.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucMIS.Axis.PE = PaintElement1
        Me.ucMIS.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucMIS.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucMIS.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucMIS.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucMIS.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.X.LineThickness = 1
        Me.ucMIS.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMIS.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.X.MajorGridLines.Visible = True
        Me.ucMIS.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMIS.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.X.MinorGridLines.Visible = False
        Me.ucMIS.Axis.X.TickmarkInterval = 0.5R
        Me.ucMIS.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMIS.Axis.X.Visible = True
        Me.ucMIS.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucMIS.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.X2.Labels.ItemFormatString = ""
        Me.ucMIS.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucMIS.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucMIS.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.X2.LineThickness = 1
        Me.ucMIS.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMIS.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.X2.MajorGridLines.Visible = True
        Me.ucMIS.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMIS.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.X2.MinorGridLines.Visible = False
        Me.ucMIS.Axis.X2.TickmarkInterval = 0.5R
        Me.ucMIS.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMIS.Axis.X2.Visible = False
        Me.ucMIS.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucMIS.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucMIS.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucMIS.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucMIS.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.Y.LineThickness = 1
        Me.ucMIS.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMIS.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.Y.MajorGridLines.Visible = True
        Me.ucMIS.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMIS.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.Y.MinorGridLines.Visible = False
        Me.ucMIS.Axis.Y.TickmarkInterval = 0.5R
        Me.ucMIS.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMIS.Axis.Y.Visible = True
        Me.ucMIS.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucMIS.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucMIS.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucMIS.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucMIS.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.Y2.LineThickness = 1
        Me.ucMIS.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMIS.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.Y2.MajorGridLines.Visible = True
        Me.ucMIS.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMIS.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.Y2.MinorGridLines.Visible = False
        Me.ucMIS.Axis.Y2.TickmarkInterval = 0.5R
        Me.ucMIS.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMIS.Axis.Y2.Visible = False
        Me.ucMIS.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucMIS.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucMIS.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucMIS.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.Z.LineThickness = 1
        Me.ucMIS.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMIS.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.Z.MajorGridLines.Visible = True
        Me.ucMIS.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMIS.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.Z.MinorGridLines.Visible = False
        Me.ucMIS.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMIS.Axis.Z.Visible = False
        Me.ucMIS.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucMIS.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucMIS.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucMIS.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucMIS.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucMIS.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucMIS.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucMIS.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucMIS.Axis.Z2.LineThickness = 1
        Me.ucMIS.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucMIS.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.Z2.MajorGridLines.Visible = True
        Me.ucMIS.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucMIS.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucMIS.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucMIS.Axis.Z2.MinorGridLines.Visible = False
        Me.ucMIS.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucMIS.Axis.Z2.Visible = False
        Me.ucMIS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucMIS.Border.Color = System.Drawing.Color.Transparent
        Me.ucMIS.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucMIS.ColorModel.ColorBegin = System.Drawing.Color.Pink
        Me.ucMIS.ColorModel.ColorEnd = System.Drawing.Color.DarkRed
        Me.ucMIS.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.LinearGradient
        Me.ucMIS.Effects.Effects.Add(GradientEffect1)
        Me.ucMIS.EmptyChartText = "Data Not Available. "
        Me.ucMIS.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucMIS.Legend.BorderColor = System.Drawing.Color.White
        Me.ucMIS.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Top
        Me.ucMIS.Legend.Visible = True
        Me.ucMIS.Location = New System.Drawing.Point(30, 39)
        Me.ucMIS.Name = "ucMIS"
        PieChartAppearance1.OthersCategoryPercent = 0.0R
        Me.ucMIS.PieChart = PieChartAppearance1
        Me.ucMIS.Size = New System.Drawing.Size(984, 623)
        Me.ucMIS.TabIndex = 29
        Me.ucMIS.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucMIS.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucMIS.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.ucMIS.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'ucLine
        '
        Me.ucLine.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.LineChart
        Me.ucLine.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement2.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement2.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucLine.Axis.PE = PaintElement2
        Me.ucLine.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucLine.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucLine.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucLine.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucLine.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.X.LineColor = System.Drawing.Color.DimGray
        Me.ucLine.Axis.X.LineEndCapStyle = Infragistics.UltraChart.Shared.Styles.LineCapStyle.ArrowAnchor
        Me.ucLine.Axis.X.LineThickness = 1
        Me.ucLine.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucLine.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.X.MajorGridLines.Visible = False
        Me.ucLine.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucLine.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.X.MinorGridLines.Visible = False
        Me.ucLine.Axis.X.Visible = True
        Me.ucLine.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucLine.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucLine.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucLine.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucLine.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucLine.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.X2.MajorGridLines.Visible = True
        Me.ucLine.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucLine.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.X2.MinorGridLines.Visible = False
        Me.ucLine.Axis.X2.Visible = False
        Me.ucLine.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucLine.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:0>"
        Me.ucLine.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucLine.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucLine.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ucLine.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucLine.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.Y.LineColor = System.Drawing.Color.DimGray
        Me.ucLine.Axis.Y.LineThickness = 1
        Me.ucLine.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucLine.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.Y.MajorGridLines.Visible = False
        Me.ucLine.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucLine.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.Y.MinorGridLines.Visible = False
        Me.ucLine.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
        Me.ucLine.Axis.Y.TickmarkInterval = 1.0R
        Me.ucLine.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.DataInterval
        Me.ucLine.Axis.Y.Visible = True
        Me.ucLine.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucLine.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucLine.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucLine.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucLine.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucLine.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.Y2.MajorGridLines.Visible = True
        Me.ucLine.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucLine.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.Y2.MinorGridLines.Visible = False
        Me.ucLine.Axis.Y2.Visible = False
        Me.ucLine.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.Z.Labels.ItemFormatString = ""
        Me.ucLine.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucLine.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucLine.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucLine.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.Z.MajorGridLines.Visible = True
        Me.ucLine.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucLine.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.Z.MinorGridLines.Visible = False
        Me.ucLine.Axis.Z.Visible = False
        Me.ucLine.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucLine.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucLine.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucLine.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucLine.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.Z2.MajorGridLines.Visible = True
        Me.ucLine.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucLine.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucLine.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucLine.Axis.Z2.MinorGridLines.Visible = False
        Me.ucLine.Axis.Z2.Visible = False
        Me.ucLine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucLine.Border.Color = System.Drawing.Color.Transparent
        Me.ucLine.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucLine.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        Me.ucLine.Data.MaxValue = 0R
        Me.ucLine.Data.MinValue = 0R
        Me.ucLine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ucLine.EmptyChartText = "Data Not Available."
        Me.ucLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ucLine.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Bottom
        Me.ucLine.Legend.SpanPercentage = 15
        ChartTextAppearance1.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance1.Column = -2
        ChartTextAppearance1.HorizontalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance1.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance1.Row = -2
        ChartTextAppearance1.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance1.Visible = True
        LineChartAppearance1.ChartText.Add(ChartTextAppearance1)
        LineChartAppearance1.EndStyle = Infragistics.UltraChart.Shared.Styles.LineCapStyle.Triangle
        LineChartAppearance1.StartStyle = Infragistics.UltraChart.Shared.Styles.LineCapStyle.Round
        Me.ucLine.LineChart = LineChartAppearance1
        Me.ucLine.Location = New System.Drawing.Point(0, 36)
        Me.ucLine.Margin = New System.Windows.Forms.Padding(0)
        Me.ucLine.Name = "ucLine"
        Me.ucLine.ScrollBarImage = My.Resources.XP_BLUE
        Me.ucLine.Size = New System.Drawing.Size(1014, 626)
        Me.ucLine.TabIndex = 675
        Me.ucLine.TitleBottom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucLine.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ucLine.TitleBottom.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.TitleBottom.Text = "Enquiry"
        Me.ucLine.TitleBottom.Visible = False
        Me.ucLine.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.ucLine.Visible = False
        '
        'frmMISZoom
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.ucLine)
        Me.Controls.Add(Me.ucMIS)
        Me.Controls.Add(Me.tsMIS)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Name = "frmMISZoom"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MIS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsMIS.ResumeLayout(False)
        Me.tsMIS.PerformLayout()
        CType(Me.ucMIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMIS As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Private WithEvents ucMIS As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucLine As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents tsbExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents sfd_MIS As System.Windows.Forms.SaveFileDialog
End Class
