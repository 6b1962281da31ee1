Partial Class frmDash_BookedEnquiry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PieChartAppearance1 As Infragistics.UltraChart.Resources.Appearance.PieChartAppearance = New Infragistics.UltraChart.Resources.Appearance.PieChartAppearance
        Dim ChartTextAppearance1 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement2 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect2 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PieChartAppearance2 As Infragistics.UltraChart.Resources.Appearance.PieChartAppearance = New Infragistics.UltraChart.Resources.Appearance.PieChartAppearance
        Dim ChartTextAppearance4 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim PaintElement4 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect4 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PieChartAppearance3 As Infragistics.UltraChart.Resources.Appearance.PieChartAppearance = New Infragistics.UltraChart.Resources.Appearance.PieChartAppearance
        Dim ChartTextAppearance5 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim View3DAppearance1 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        Dim Tab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim PaintElement5 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim ColumnChartAppearance1 As Infragistics.UltraChart.Resources.Appearance.ColumnChartAppearance = New Infragistics.UltraChart.Resources.Appearance.ColumnChartAppearance
        Dim ChartTextAppearance6 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim GradientEffect5 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockAreaPane4 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("da557070-a652-4f46-9fb0-1c90e5e3df14"))
        Dim DockableControlPane3 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("455a065a-3351-4918-b443-f693618924fd"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("da557070-a652-4f46-9fb0-1c90e5e3df14"), -1)
        Dim DockAreaPane3 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("ff7bd8db-4cb7-4818-b792-4e015dcfc9c5"))
        Dim DockableControlPane2 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("687f2916-d504-4ad0-9de7-74a290712182"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("ff7bd8db-4cb7-4818-b792-4e015dcfc9c5"), -1)
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ultraPieProductChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.grdProductCount = New System.Windows.Forms.DataGridView
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.ultraPieProductValue = New Infragistics.Win.UltraWinChart.UltraChart
        Me.grdProductValue = New System.Windows.Forms.DataGridView
        Me.treeviewDashBoard = New System.Windows.Forms.TreeView
        Me.panelDashboard = New System.Windows.Forms.Panel
        Me.ultraGrpboxHeader = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblEmpName = New System.Windows.Forms.Label
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.cboDateRange = New System.Windows.Forms.ComboBox
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.btnShow = New System.Windows.Forms.Button
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.tabOverview = New System.Windows.Forms.TabPage
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.tabSource = New System.Windows.Forms.TabPage
        Me.ultralblHeadType = New Infragistics.Win.Misc.UltraLabel
        Me.grdBookReason = New System.Windows.Forms.DataGridView
        Me.ultraPieReasonChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.tabProduct = New System.Windows.Forms.TabPage
        Me.ultraTabChildProduct = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ultraBookEnquiryChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraDockManager1 = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmDash_BookedEnquiryUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_BookedEnquiryUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_BookedEnquiryUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_BookedEnquiryUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_BookedEnquiryAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.WindowDockingArea2 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.ultraPieProductChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProductCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.ultraPieProductValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProductValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDashboard.SuspendLayout()
        CType(Me.ultraGrpboxHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraGrpboxHeader.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tabOverview.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.tabSource.SuspendLayout()
        CType(Me.grdBookReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraPieReasonChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabProduct.SuspendLayout()
        CType(Me.ultraTabChildProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraTabChildProduct.SuspendLayout()
        CType(Me.ultraBookEnquiryChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._frmDash_BookedEnquiryAutoHideControl.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.WindowDockingArea2.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.ultraPieProductChart)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.grdProductCount)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(20, 1)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(928, 392)
        '
        'ultraPieProductChart
        '
        Me.ultraPieProductChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraPieProductChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ultraPieProductChart.Axis.PE = PaintElement1
        Me.ultraPieProductChart.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductChart.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraPieProductChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieProductChart.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductChart.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductChart.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.X.MajorGridLines.Visible = True
        Me.ultraPieProductChart.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductChart.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.X.MinorGridLines.Visible = False
        Me.ultraPieProductChart.Axis.X.Visible = True
        Me.ultraPieProductChart.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductChart.Axis.X2.Labels.ItemFormatString = ""
        Me.ultraPieProductChart.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieProductChart.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductChart.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductChart.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.X2.MajorGridLines.Visible = True
        Me.ultraPieProductChart.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductChart.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.X2.MinorGridLines.Visible = False
        Me.ultraPieProductChart.Axis.X2.Visible = False
        Me.ultraPieProductChart.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraPieProductChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ultraPieProductChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieProductChart.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraPieProductChart.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductChart.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.Y.MajorGridLines.Visible = True
        Me.ultraPieProductChart.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductChart.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.Y.MinorGridLines.Visible = False
        Me.ultraPieProductChart.Axis.Y.Visible = True
        Me.ultraPieProductChart.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductChart.Axis.Y2.Labels.ItemFormatString = ""
        Me.ultraPieProductChart.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieProductChart.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductChart.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductChart.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.Y2.MajorGridLines.Visible = True
        Me.ultraPieProductChart.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductChart.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.Y2.MinorGridLines.Visible = False
        Me.ultraPieProductChart.Axis.Y2.Visible = False
        Me.ultraPieProductChart.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductChart.Axis.Z.Labels.ItemFormatString = ""
        Me.ultraPieProductChart.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductChart.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductChart.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.Z.MajorGridLines.Visible = True
        Me.ultraPieProductChart.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductChart.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.Z.MinorGridLines.Visible = False
        Me.ultraPieProductChart.Axis.Z.Visible = False
        Me.ultraPieProductChart.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductChart.Axis.Z2.Labels.ItemFormatString = ""
        Me.ultraPieProductChart.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductChart.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductChart.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductChart.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductChart.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.Z2.MajorGridLines.Visible = True
        Me.ultraPieProductChart.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductChart.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductChart.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductChart.Axis.Z2.MinorGridLines.Visible = False
        Me.ultraPieProductChart.Axis.Z2.Visible = False
        Me.ultraPieProductChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ultraPieProductChart.Border.Color = System.Drawing.Color.Silver
        Me.ultraPieProductChart.Border.CornerRadius = 15
        Me.ultraPieProductChart.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ultraPieProductChart.ColorModel.Scaling = Infragistics.UltraChart.Shared.Styles.ColorScaling.Increasing
        Me.ultraPieProductChart.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        GradientEffect1.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Brightness
        GradientEffect1.Style = Infragistics.UltraChart.Shared.Styles.GradientStyle.RightDiagonal
        Me.ultraPieProductChart.Effects.Effects.Add(GradientEffect1)
        Me.ultraPieProductChart.EmptyChartText = "Data Not Available. "
        Me.ultraPieProductChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraPieProductChart.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ultraPieProductChart.Legend.BorderColor = System.Drawing.Color.Transparent
        Me.ultraPieProductChart.Legend.Visible = True
        Me.ultraPieProductChart.Location = New System.Drawing.Point(3, 5)
        Me.ultraPieProductChart.Name = "ultraPieProductChart"
        ChartTextAppearance1.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance1.Column = -2
        ChartTextAppearance1.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance1.Row = -2
        ChartTextAppearance1.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance1.Visible = True
        PieChartAppearance1.ChartText.Add(ChartTextAppearance1)
        PieChartAppearance1.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        PieChartAppearance1.RadiusFactor = 88
        Me.ultraPieProductChart.PieChart = PieChartAppearance1
        Me.ultraPieProductChart.Size = New System.Drawing.Size(575, 381)
        Me.ultraPieProductChart.TabIndex = 64
        Me.ultraPieProductChart.TitleBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraPieProductChart.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraPieProductChart.TitleBottom.Text = "Product Count"
        Me.ultraPieProductChart.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        '
        'UltraLabel3
        '
        Appearance3.BackColor = System.Drawing.Color.Silver
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance3.BorderColor = System.Drawing.Color.DarkGray
        Appearance3.FontData.BoldAsString = "True"
        Appearance3.FontData.Name = "Tahoma"
        Appearance3.FontData.SizeInPoints = 8.25!
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Appearance3.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance3
        Me.UltraLabel3.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(589, 6)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(334, 23)
        Me.UltraLabel3.TabIndex = 66
        Me.UltraLabel3.Text = "Product                                                        Count               %"
        '
        'grdProductCount
        '
        Me.grdProductCount.AllowUserToAddRows = False
        Me.grdProductCount.AllowUserToDeleteRows = False
        Me.grdProductCount.AllowUserToResizeColumns = False
        Me.grdProductCount.AllowUserToResizeRows = False
        Me.grdProductCount.BackgroundColor = System.Drawing.Color.White
        Me.grdProductCount.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductCount.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdProductCount.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProductCount.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdProductCount.GridColor = System.Drawing.Color.DarkGray
        Me.grdProductCount.Location = New System.Drawing.Point(588, 7)
        Me.grdProductCount.Name = "grdProductCount"
        Me.grdProductCount.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductCount.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdProductCount.RowHeadersVisible = False
        Me.grdProductCount.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdProductCount.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProductCount.Size = New System.Drawing.Size(336, 334)
        Me.grdProductCount.TabIndex = 65
        Me.grdProductCount.TabStop = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel1)
        Me.UltraTabPageControl2.Controls.Add(Me.ultraPieProductValue)
        Me.UltraTabPageControl2.Controls.Add(Me.grdProductValue)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(928, 392)
        '
        'UltraLabel1
        '
        Appearance21.BackColor = System.Drawing.Color.Silver
        Appearance21.BackColor2 = System.Drawing.Color.White
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance21.BorderColor = System.Drawing.Color.DarkGray
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.FontData.Name = "Tahoma"
        Appearance21.FontData.SizeInPoints = 8.25!
        Appearance21.ForeColor = System.Drawing.Color.DimGray
        Appearance21.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance21
        Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(564, 5)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(335, 23)
        Me.UltraLabel1.TabIndex = 67
        Me.UltraLabel1.Text = "Product                                                       Value                %"
        '
        'ultraPieProductValue
        '
        Me.ultraPieProductValue.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraPieProductValue.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement2.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement2.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ultraPieProductValue.Axis.PE = PaintElement2
        Me.ultraPieProductValue.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductValue.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraPieProductValue.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieProductValue.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductValue.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductValue.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.X.MajorGridLines.Visible = True
        Me.ultraPieProductValue.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductValue.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.X.MinorGridLines.Visible = False
        Me.ultraPieProductValue.Axis.X.Visible = True
        Me.ultraPieProductValue.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductValue.Axis.X2.Labels.ItemFormatString = ""
        Me.ultraPieProductValue.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieProductValue.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductValue.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductValue.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.X2.MajorGridLines.Visible = True
        Me.ultraPieProductValue.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductValue.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.X2.MinorGridLines.Visible = False
        Me.ultraPieProductValue.Axis.X2.Visible = False
        Me.ultraPieProductValue.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraPieProductValue.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ultraPieProductValue.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieProductValue.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraPieProductValue.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductValue.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.Y.MajorGridLines.Visible = True
        Me.ultraPieProductValue.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductValue.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.Y.MinorGridLines.Visible = False
        Me.ultraPieProductValue.Axis.Y.Visible = True
        Me.ultraPieProductValue.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductValue.Axis.Y2.Labels.ItemFormatString = ""
        Me.ultraPieProductValue.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieProductValue.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductValue.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductValue.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.Y2.MajorGridLines.Visible = True
        Me.ultraPieProductValue.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductValue.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.Y2.MinorGridLines.Visible = False
        Me.ultraPieProductValue.Axis.Y2.Visible = False
        Me.ultraPieProductValue.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductValue.Axis.Z.Labels.ItemFormatString = ""
        Me.ultraPieProductValue.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductValue.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductValue.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.Z.MajorGridLines.Visible = True
        Me.ultraPieProductValue.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductValue.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.Z.MinorGridLines.Visible = False
        Me.ultraPieProductValue.Axis.Z.Visible = False
        Me.ultraPieProductValue.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductValue.Axis.Z2.Labels.ItemFormatString = ""
        Me.ultraPieProductValue.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieProductValue.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieProductValue.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieProductValue.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieProductValue.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.Z2.MajorGridLines.Visible = True
        Me.ultraPieProductValue.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieProductValue.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieProductValue.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieProductValue.Axis.Z2.MinorGridLines.Visible = False
        Me.ultraPieProductValue.Axis.Z2.Visible = False
        Me.ultraPieProductValue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ultraPieProductValue.Border.Color = System.Drawing.Color.Silver
        Me.ultraPieProductValue.Border.CornerRadius = 15
        Me.ultraPieProductValue.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ultraPieProductValue.ColorModel.Scaling = Infragistics.UltraChart.Shared.Styles.ColorScaling.Increasing
        Me.ultraPieProductValue.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        GradientEffect2.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Brightness
        GradientEffect2.Style = Infragistics.UltraChart.Shared.Styles.GradientStyle.RightDiagonal
        Me.ultraPieProductValue.Effects.Effects.Add(GradientEffect2)
        Me.ultraPieProductValue.EmptyChartText = "Data Not Available. "
        Me.ultraPieProductValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraPieProductValue.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ultraPieProductValue.Legend.BorderColor = System.Drawing.Color.Transparent
        Me.ultraPieProductValue.Legend.Visible = True
        Me.ultraPieProductValue.Location = New System.Drawing.Point(3, 3)
        Me.ultraPieProductValue.Name = "ultraPieProductValue"
        ChartTextAppearance4.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance4.Column = -2
        ChartTextAppearance4.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance4.Row = -2
        ChartTextAppearance4.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance4.Visible = True
        PieChartAppearance2.ChartText.Add(ChartTextAppearance4)
        PieChartAppearance2.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        PieChartAppearance2.RadiusFactor = 88
        Me.ultraPieProductValue.PieChart = PieChartAppearance2
        Me.ultraPieProductValue.Size = New System.Drawing.Size(552, 384)
        Me.ultraPieProductValue.TabIndex = 62
        Me.ultraPieProductValue.TitleBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraPieProductValue.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraPieProductValue.TitleBottom.Text = "Product Value"
        Me.ultraPieProductValue.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        '
        'grdProductValue
        '
        Me.grdProductValue.AllowUserToAddRows = False
        Me.grdProductValue.AllowUserToDeleteRows = False
        Me.grdProductValue.AllowUserToResizeColumns = False
        Me.grdProductValue.AllowUserToResizeRows = False
        Me.grdProductValue.BackgroundColor = System.Drawing.Color.White
        Me.grdProductValue.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductValue.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdProductValue.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProductValue.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdProductValue.GridColor = System.Drawing.Color.DarkGray
        Me.grdProductValue.Location = New System.Drawing.Point(564, 5)
        Me.grdProductValue.Name = "grdProductValue"
        Me.grdProductValue.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductValue.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdProductValue.RowHeadersVisible = False
        Me.grdProductValue.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdProductValue.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProductValue.Size = New System.Drawing.Size(338, 334)
        Me.grdProductValue.TabIndex = 63
        Me.grdProductValue.TabStop = False
        '
        'treeviewDashBoard
        '
        Me.treeviewDashBoard.Location = New System.Drawing.Point(0, 26)
        Me.treeviewDashBoard.Name = "treeviewDashBoard"
        Me.treeviewDashBoard.Size = New System.Drawing.Size(146, 720)
        Me.treeviewDashBoard.TabIndex = 5
        '
        'panelDashboard
        '
        Me.panelDashboard.AutoScroll = True
        Me.panelDashboard.Controls.Add(Me.ultraGrpboxHeader)
        Me.panelDashboard.Controls.Add(Me.TabControl2)
        Me.panelDashboard.Location = New System.Drawing.Point(0, 0)
        Me.panelDashboard.Name = "panelDashboard"
        Me.panelDashboard.Size = New System.Drawing.Size(1006, 746)
        Me.panelDashboard.TabIndex = 7
        '
        'ultraGrpboxHeader
        '
        Me.ultraGrpboxHeader.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2003CaptionFully
        Me.ultraGrpboxHeader.Controls.Add(Me.lblDisplay)
        Me.ultraGrpboxHeader.Controls.Add(Me.lblEmpName)
        Me.ultraGrpboxHeader.Controls.Add(Me.lblTo)
        Me.ultraGrpboxHeader.Controls.Add(Me.lblFrom)
        Me.ultraGrpboxHeader.Controls.Add(Me.cboDateRange)
        Me.ultraGrpboxHeader.Controls.Add(Me.dtpToDate)
        Me.ultraGrpboxHeader.Controls.Add(Me.dtpFromDate)
        Me.ultraGrpboxHeader.Controls.Add(Me.btnShow)
        Me.ultraGrpboxHeader.Dock = System.Windows.Forms.DockStyle.Top
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.ultraGrpboxHeader.HeaderAppearance = Appearance7
        Me.ultraGrpboxHeader.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomLeft
        Me.ultraGrpboxHeader.Location = New System.Drawing.Point(0, 0)
        Me.ultraGrpboxHeader.Name = "ultraGrpboxHeader"
        Me.ultraGrpboxHeader.Size = New System.Drawing.Size(1006, 41)
        Me.ultraGrpboxHeader.TabIndex = 626
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoSize = True
        Me.lblDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.Location = New System.Drawing.Point(6, 11)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(64, 13)
        Me.lblDisplay.TabIndex = 32
        Me.lblDisplay.Text = "Display Last"
        '
        'lblEmpName
        '
        Me.lblEmpName.AutoSize = True
        Me.lblEmpName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpName.Location = New System.Drawing.Point(225, 11)
        Me.lblEmpName.Name = "lblEmpName"
        Me.lblEmpName.Size = New System.Drawing.Size(65, 13)
        Me.lblEmpName.TabIndex = 31
        Me.lblEmpName.Text = "Employee  : "
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(750, 13)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(20, 13)
        Me.lblTo.TabIndex = 30
        Me.lblTo.Text = "To"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(606, 13)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(30, 13)
        Me.lblFrom.TabIndex = 29
        Me.lblFrom.Text = "From"
        '
        'cboDateRange
        '
        Me.cboDateRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDateRange.FormattingEnabled = True
        Me.cboDateRange.Items.AddRange(New Object() {"Today", "Yesterday", "This Week", "Last Week", "This Month", "Last Month", "Last 7 Days", "Last 30 Days"})
        Me.cboDateRange.Location = New System.Drawing.Point(88, 8)
        Me.cboDateRange.Name = "cboDateRange"
        Me.cboDateRange.Size = New System.Drawing.Size(121, 21)
        Me.cboDateRange.TabIndex = 27
        '
        'dtpToDate
        '
        Me.dtpToDate.CustomFormat = ""
        Me.dtpToDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(778, 7)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(104, 21)
        Me.dtpToDate.TabIndex = 26
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CustomFormat = ""
        Me.dtpFromDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(640, 8)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(104, 21)
        Me.dtpFromDate.TabIndex = 25
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(897, 7)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(75, 23)
        Me.btnShow.TabIndex = 28
        Me.btnShow.Text = "Show"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tabOverview)
        Me.TabControl2.Location = New System.Drawing.Point(6, 47)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(976, 699)
        Me.TabControl2.TabIndex = 625
        Me.TabControl2.TabStop = False
        '
        'tabOverview
        '
        Me.tabOverview.BackColor = System.Drawing.Color.White
        Me.tabOverview.Controls.Add(Me.TabControl3)
        Me.tabOverview.Controls.Add(Me.ultraBookEnquiryChart)
        Me.tabOverview.Controls.Add(Me.UltraLabel4)
        Me.tabOverview.Location = New System.Drawing.Point(4, 22)
        Me.tabOverview.Name = "tabOverview"
        Me.tabOverview.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOverview.Size = New System.Drawing.Size(968, 673)
        Me.tabOverview.TabIndex = 0
        Me.tabOverview.Text = "Overview"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.tabSource)
        Me.TabControl3.Controls.Add(Me.tabProduct)
        Me.TabControl3.Location = New System.Drawing.Point(5, 244)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(966, 436)
        Me.TabControl3.TabIndex = 17
        Me.TabControl3.TabStop = False
        '
        'tabSource
        '
        Me.tabSource.BackColor = System.Drawing.Color.White
        Me.tabSource.Controls.Add(Me.ultralblHeadType)
        Me.tabSource.Controls.Add(Me.grdBookReason)
        Me.tabSource.Controls.Add(Me.ultraPieReasonChart)
        Me.tabSource.Location = New System.Drawing.Point(4, 22)
        Me.tabSource.Name = "tabSource"
        Me.tabSource.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSource.Size = New System.Drawing.Size(958, 410)
        Me.tabSource.TabIndex = 0
        Me.tabSource.Text = "Reason"
        '
        'ultralblHeadType
        '
        Appearance8.BackColor = System.Drawing.Color.Silver
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance8.BorderColor = System.Drawing.Color.DarkGray
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Tahoma"
        Appearance8.FontData.SizeInPoints = 8.25!
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Appearance8.TextVAlignAsString = "Middle"
        Me.ultralblHeadType.Appearance = Appearance8
        Me.ultralblHeadType.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ultralblHeadType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultralblHeadType.Location = New System.Drawing.Point(550, 12)
        Me.ultralblHeadType.Name = "ultralblHeadType"
        Me.ultralblHeadType.Size = New System.Drawing.Size(379, 23)
        Me.ultralblHeadType.TabIndex = 48
        Me.ultralblHeadType.Text = "Reason                                                                        Count          %                "
        '
        'grdBookReason
        '
        Me.grdBookReason.AllowUserToAddRows = False
        Me.grdBookReason.AllowUserToDeleteRows = False
        Me.grdBookReason.AllowUserToOrderColumns = True
        Me.grdBookReason.AllowUserToResizeColumns = False
        Me.grdBookReason.AllowUserToResizeRows = False
        Me.grdBookReason.BackgroundColor = System.Drawing.Color.White
        Me.grdBookReason.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBookReason.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdBookReason.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdBookReason.DefaultCellStyle = DataGridViewCellStyle8
        Me.grdBookReason.GridColor = System.Drawing.Color.DarkGray
        Me.grdBookReason.Location = New System.Drawing.Point(550, 12)
        Me.grdBookReason.Name = "grdBookReason"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBookReason.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdBookReason.RowHeadersVisible = False
        Me.grdBookReason.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdBookReason.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBookReason.Size = New System.Drawing.Size(379, 378)
        Me.grdBookReason.TabIndex = 47
        '
        'ultraPieReasonChart
        '
        Me.ultraPieReasonChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraPieReasonChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement4.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement4.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ultraPieReasonChart.Axis.PE = PaintElement4
        Me.ultraPieReasonChart.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieReasonChart.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraPieReasonChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieReasonChart.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieReasonChart.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieReasonChart.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.X.MajorGridLines.Visible = True
        Me.ultraPieReasonChart.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieReasonChart.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.X.MinorGridLines.Visible = False
        Me.ultraPieReasonChart.Axis.X.Visible = True
        Me.ultraPieReasonChart.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieReasonChart.Axis.X2.Labels.ItemFormatString = ""
        Me.ultraPieReasonChart.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieReasonChart.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieReasonChart.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieReasonChart.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.X2.MajorGridLines.Visible = True
        Me.ultraPieReasonChart.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieReasonChart.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.X2.MinorGridLines.Visible = False
        Me.ultraPieReasonChart.Axis.X2.Visible = False
        Me.ultraPieReasonChart.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraPieReasonChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ultraPieReasonChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieReasonChart.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraPieReasonChart.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieReasonChart.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.Y.MajorGridLines.Visible = True
        Me.ultraPieReasonChart.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieReasonChart.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.Y.MinorGridLines.Visible = False
        Me.ultraPieReasonChart.Axis.Y.Visible = True
        Me.ultraPieReasonChart.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieReasonChart.Axis.Y2.Labels.ItemFormatString = ""
        Me.ultraPieReasonChart.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ultraPieReasonChart.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieReasonChart.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieReasonChart.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.Y2.MajorGridLines.Visible = True
        Me.ultraPieReasonChart.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieReasonChart.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.Y2.MinorGridLines.Visible = False
        Me.ultraPieReasonChart.Axis.Y2.Visible = False
        Me.ultraPieReasonChart.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieReasonChart.Axis.Z.Labels.ItemFormatString = ""
        Me.ultraPieReasonChart.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieReasonChart.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieReasonChart.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.Z.MajorGridLines.Visible = True
        Me.ultraPieReasonChart.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieReasonChart.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.Z.MinorGridLines.Visible = False
        Me.ultraPieReasonChart.Axis.Z.Visible = False
        Me.ultraPieReasonChart.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieReasonChart.Axis.Z2.Labels.ItemFormatString = ""
        Me.ultraPieReasonChart.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraPieReasonChart.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraPieReasonChart.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraPieReasonChart.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraPieReasonChart.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.Z2.MajorGridLines.Visible = True
        Me.ultraPieReasonChart.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraPieReasonChart.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraPieReasonChart.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraPieReasonChart.Axis.Z2.MinorGridLines.Visible = False
        Me.ultraPieReasonChart.Axis.Z2.Visible = False
        Me.ultraPieReasonChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ultraPieReasonChart.Border.Color = System.Drawing.Color.Silver
        Me.ultraPieReasonChart.Border.CornerRadius = 15
        Me.ultraPieReasonChart.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ultraPieReasonChart.ColorModel.Scaling = Infragistics.UltraChart.Shared.Styles.ColorScaling.Increasing
        Me.ultraPieReasonChart.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        GradientEffect4.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Brightness
        Me.ultraPieReasonChart.Effects.Effects.Add(GradientEffect4)
        Me.ultraPieReasonChart.EmptyChartText = "Data Not Available. "
        Me.ultraPieReasonChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraPieReasonChart.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ultraPieReasonChart.Legend.BorderColor = System.Drawing.Color.Transparent
        Me.ultraPieReasonChart.Legend.BorderThickness = 0
        Me.ultraPieReasonChart.Legend.Visible = True
        Me.ultraPieReasonChart.Location = New System.Drawing.Point(5, 6)
        Me.ultraPieReasonChart.Name = "ultraPieReasonChart"
        ChartTextAppearance5.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance5.Column = -2
        ChartTextAppearance5.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance5.Row = -2
        ChartTextAppearance5.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance5.Visible = True
        PieChartAppearance3.ChartText.Add(ChartTextAppearance5)
        PieChartAppearance3.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        PieChartAppearance3.RadiusFactor = 88
        Me.ultraPieReasonChart.PieChart = PieChartAppearance3
        Me.ultraPieReasonChart.Size = New System.Drawing.Size(539, 385)
        Me.ultraPieReasonChart.TabIndex = 0
        Me.ultraPieReasonChart.TitleBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraPieReasonChart.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraPieReasonChart.TitleBottom.Text = "Reason"
        Me.ultraPieReasonChart.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        View3DAppearance1.Scale = 66.0!
        Me.ultraPieReasonChart.Transform3D = View3DAppearance1
        '
        'tabProduct
        '
        Me.tabProduct.BackColor = System.Drawing.Color.White
        Me.tabProduct.Controls.Add(Me.ultraTabChildProduct)
        Me.tabProduct.Location = New System.Drawing.Point(4, 22)
        Me.tabProduct.Name = "tabProduct"
        Me.tabProduct.Padding = New System.Windows.Forms.Padding(3)
        Me.tabProduct.Size = New System.Drawing.Size(958, 410)
        Me.tabProduct.TabIndex = 1
        Me.tabProduct.Text = "Product       "
        '
        'ultraTabChildProduct
        '
        Me.ultraTabChildProduct.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.ultraTabChildProduct.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.ultraTabChildProduct.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.ultraTabChildProduct.Controls.Add(Me.UltraTabPageControl1)
        Me.ultraTabChildProduct.Controls.Add(Me.UltraTabPageControl2)
        Me.ultraTabChildProduct.Location = New System.Drawing.Point(6, 0)
        Me.ultraTabChildProduct.Name = "ultraTabChildProduct"
        Me.ultraTabChildProduct.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.ultraTabChildProduct.Size = New System.Drawing.Size(949, 394)
        Me.ultraTabChildProduct.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007
        Me.ultraTabChildProduct.TabIndex = 0
        Me.ultraTabChildProduct.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.VerticalLeft
        Tab9.TabPage = Me.UltraTabPageControl1
        Tab9.Text = "Count"
        Tab1.TabPage = Me.UltraTabPageControl2
        Tab1.Text = "Value"
        Me.ultraTabChildProduct.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab9, Tab1})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(928, 392)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(0, 0)
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(928, 392)
        '
        'ultraBookEnquiryChart
        '
        Me.ultraBookEnquiryChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement5.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement5.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ultraBookEnquiryChart.Axis.PE = PaintElement5
        Me.ultraBookEnquiryChart.Axis.X.Extent = 55
        Me.ultraBookEnquiryChart.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraBookEnquiryChart.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraBookEnquiryChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraBookEnquiryChart.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraBookEnquiryChart.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraBookEnquiryChart.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.X.MajorGridLines.Visible = False
        Me.ultraBookEnquiryChart.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraBookEnquiryChart.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.X.MinorGridLines.Visible = False
        Me.ultraBookEnquiryChart.Axis.X.Visible = True
        Me.ultraBookEnquiryChart.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraBookEnquiryChart.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraBookEnquiryChart.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraBookEnquiryChart.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraBookEnquiryChart.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraBookEnquiryChart.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraBookEnquiryChart.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.X2.MajorGridLines.Visible = True
        Me.ultraBookEnquiryChart.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraBookEnquiryChart.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.X2.MinorGridLines.Visible = False
        Me.ultraBookEnquiryChart.Axis.X2.Visible = False
        Me.ultraBookEnquiryChart.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraBookEnquiryChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:0>"
        Me.ultraBookEnquiryChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraBookEnquiryChart.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraBookEnquiryChart.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraBookEnquiryChart.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.Y.MajorGridLines.Visible = False
        Me.ultraBookEnquiryChart.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraBookEnquiryChart.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.Y.MinorGridLines.Visible = False
        Me.ultraBookEnquiryChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Dynamic
        Me.ultraBookEnquiryChart.Axis.Y.TickmarkInterval = 1.0R
        Me.ultraBookEnquiryChart.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.DataInterval
        Me.ultraBookEnquiryChart.Axis.Y.Visible = True
        Me.ultraBookEnquiryChart.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraBookEnquiryChart.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ultraBookEnquiryChart.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraBookEnquiryChart.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraBookEnquiryChart.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraBookEnquiryChart.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraBookEnquiryChart.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.Y2.MajorGridLines.Visible = True
        Me.ultraBookEnquiryChart.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraBookEnquiryChart.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.Y2.MinorGridLines.Visible = False
        Me.ultraBookEnquiryChart.Axis.Y2.Visible = False
        Me.ultraBookEnquiryChart.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraBookEnquiryChart.Axis.Z.Labels.ItemFormatString = ""
        Me.ultraBookEnquiryChart.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraBookEnquiryChart.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraBookEnquiryChart.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraBookEnquiryChart.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraBookEnquiryChart.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.Z.MajorGridLines.Visible = True
        Me.ultraBookEnquiryChart.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraBookEnquiryChart.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.Z.MinorGridLines.Visible = False
        Me.ultraBookEnquiryChart.Axis.Z.Visible = False
        Me.ultraBookEnquiryChart.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraBookEnquiryChart.Axis.Z2.Labels.ItemFormatString = ""
        Me.ultraBookEnquiryChart.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraBookEnquiryChart.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraBookEnquiryChart.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraBookEnquiryChart.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraBookEnquiryChart.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.Z2.MajorGridLines.Visible = True
        Me.ultraBookEnquiryChart.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraBookEnquiryChart.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraBookEnquiryChart.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraBookEnquiryChart.Axis.Z2.MinorGridLines.Visible = False
        Me.ultraBookEnquiryChart.Axis.Z2.Visible = False
        Me.ultraBookEnquiryChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ultraBookEnquiryChart.Border.Color = System.Drawing.Color.Silver
        Me.ultraBookEnquiryChart.Border.CornerRadius = 5
        Me.ultraBookEnquiryChart.ColorModel.AlphaLevel = CType(150, Byte)
        ChartTextAppearance6.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance6.Column = -2
        ChartTextAppearance6.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance6.Row = -2
        ChartTextAppearance6.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance6.Visible = True
        ColumnChartAppearance1.ChartText.Add(ChartTextAppearance6)
        Me.ultraBookEnquiryChart.ColumnChart = ColumnChartAppearance1
        Me.ultraBookEnquiryChart.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Solid
        GradientEffect5.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Brightness
        GradientEffect5.Style = Infragistics.UltraChart.Shared.Styles.GradientStyle.RightDiagonal
        Me.ultraBookEnquiryChart.Effects.Effects.Add(GradientEffect5)
        Me.ultraBookEnquiryChart.EmptyChartText = "Data Not Available."
        Me.ultraBookEnquiryChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraBookEnquiryChart.Location = New System.Drawing.Point(5, 22)
        Me.ultraBookEnquiryChart.Name = "ultraBookEnquiryChart"
        Me.ultraBookEnquiryChart.Size = New System.Drawing.Size(997, 216)
        Me.ultraBookEnquiryChart.TabIndex = 15
        Me.ultraBookEnquiryChart.TitleBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraBookEnquiryChart.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraBookEnquiryChart.TitleBottom.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ultraBookEnquiryChart.TitleBottom.Text = "Booked Enquiry"
        Me.ultraBookEnquiryChart.TitleBottom.Visible = False
        Me.ultraBookEnquiryChart.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        '
        'UltraLabel4
        '
        Appearance10.BackColor = System.Drawing.Color.Silver
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance10.FontData.BoldAsString = "True"
        Appearance10.FontData.Name = "Tahoma"
        Appearance10.FontData.SizeInPoints = 8.25!
        Appearance10.ForeColor = System.Drawing.Color.DimGray
        Appearance10.TextHAlignAsString = "Center"
        Appearance10.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance10
        Me.UltraLabel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel4.Location = New System.Drawing.Point(3, 3)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(962, 23)
        Me.UltraLabel4.TabIndex = 16
        Me.UltraLabel4.Text = "Booked Enquiry Overview"
        '
        'UltraDockManager1
        '
        DockAreaPane4.DockedBefore = New System.Guid("ff7bd8db-4cb7-4818-b792-4e015dcfc9c5")
        DockableControlPane3.Control = Me.treeviewDashBoard
        DockableControlPane3.FlyoutSize = New System.Drawing.Size(146, -1)
        DockableControlPane3.OriginalControlBounds = New System.Drawing.Rectangle(235, 125, 121, 97)
        DockableControlPane3.Pinned = False
        DockableControlPane3.Size = New System.Drawing.Size(100, 100)
        DockableControlPane3.Text = "Dash Board"
        DockAreaPane4.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane3})
        DockAreaPane4.Size = New System.Drawing.Size(146, 746)
        DockAreaPane3.DefaultPaneSettings.ShowCaption = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Control = Me.panelDashboard
        DockableControlPane2.OriginalControlBounds = New System.Drawing.Rectangle(360, 117, 200, 100)
        DockableControlPane2.Size = New System.Drawing.Size(100, 100)
        DockableControlPane2.Text = "Panel1"
        DockAreaPane3.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane2})
        DockAreaPane3.Size = New System.Drawing.Size(1006, 746)
        DockAreaPane3.UnfilledSize = New System.Drawing.Size(1007, 746)
        Me.UltraDockManager1.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane4, DockAreaPane3})
        Me.UltraDockManager1.HostControl = Me
        Me.UltraDockManager1.LayoutStyle = Infragistics.Win.UltraWinDock.DockAreaLayoutStyle.SideBySide
        Me.UltraDockManager1.ShowCloseButton = False
        Appearance9.BackColor = System.Drawing.Color.DarkGray
        Appearance9.BorderColor = System.Drawing.Color.DarkGray
        Me.UltraDockManager1.SplitterBarAppearance = Appearance9
        Me.UltraDockManager1.SplitterBarWidth = 3
        Me.UltraDockManager1.UnpinnedTabStyle = Infragistics.Win.UltraWinTabs.TabStyle.Office2007
        Me.UltraDockManager1.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.Office2007
        '
        '_frmDash_BookedEnquiryUnpinnedTabAreaLeft
        '
        Me._frmDash_BookedEnquiryUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmDash_BookedEnquiryUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_BookedEnquiryUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 0)
        Me._frmDash_BookedEnquiryUnpinnedTabAreaLeft.Name = "_frmDash_BookedEnquiryUnpinnedTabAreaLeft"
        Me._frmDash_BookedEnquiryUnpinnedTabAreaLeft.Owner = Me.UltraDockManager1
        Me._frmDash_BookedEnquiryUnpinnedTabAreaLeft.Size = New System.Drawing.Size(22, 746)
        Me._frmDash_BookedEnquiryUnpinnedTabAreaLeft.TabIndex = 0
        '
        '_frmDash_BookedEnquiryUnpinnedTabAreaRight
        '
        Me._frmDash_BookedEnquiryUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmDash_BookedEnquiryUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_BookedEnquiryUnpinnedTabAreaRight.Location = New System.Drawing.Point(1028, 0)
        Me._frmDash_BookedEnquiryUnpinnedTabAreaRight.Name = "_frmDash_BookedEnquiryUnpinnedTabAreaRight"
        Me._frmDash_BookedEnquiryUnpinnedTabAreaRight.Owner = Me.UltraDockManager1
        Me._frmDash_BookedEnquiryUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 746)
        Me._frmDash_BookedEnquiryUnpinnedTabAreaRight.TabIndex = 1
        '
        '_frmDash_BookedEnquiryUnpinnedTabAreaTop
        '
        Me._frmDash_BookedEnquiryUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmDash_BookedEnquiryUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_BookedEnquiryUnpinnedTabAreaTop.Location = New System.Drawing.Point(22, 0)
        Me._frmDash_BookedEnquiryUnpinnedTabAreaTop.Name = "_frmDash_BookedEnquiryUnpinnedTabAreaTop"
        Me._frmDash_BookedEnquiryUnpinnedTabAreaTop.Owner = Me.UltraDockManager1
        Me._frmDash_BookedEnquiryUnpinnedTabAreaTop.Size = New System.Drawing.Size(1006, 0)
        Me._frmDash_BookedEnquiryUnpinnedTabAreaTop.TabIndex = 2
        '
        '_frmDash_BookedEnquiryUnpinnedTabAreaBottom
        '
        Me._frmDash_BookedEnquiryUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmDash_BookedEnquiryUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_BookedEnquiryUnpinnedTabAreaBottom.Location = New System.Drawing.Point(22, 746)
        Me._frmDash_BookedEnquiryUnpinnedTabAreaBottom.Name = "_frmDash_BookedEnquiryUnpinnedTabAreaBottom"
        Me._frmDash_BookedEnquiryUnpinnedTabAreaBottom.Owner = Me.UltraDockManager1
        Me._frmDash_BookedEnquiryUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1006, 0)
        Me._frmDash_BookedEnquiryUnpinnedTabAreaBottom.TabIndex = 3
        '
        '_frmDash_BookedEnquiryAutoHideControl
        '
        Me._frmDash_BookedEnquiryAutoHideControl.Controls.Add(Me.DockableWindow1)
        Me._frmDash_BookedEnquiryAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_BookedEnquiryAutoHideControl.Location = New System.Drawing.Point(22, 0)
        Me._frmDash_BookedEnquiryAutoHideControl.Name = "_frmDash_BookedEnquiryAutoHideControl"
        Me._frmDash_BookedEnquiryAutoHideControl.Owner = Me.UltraDockManager1
        Me._frmDash_BookedEnquiryAutoHideControl.Size = New System.Drawing.Size(149, 746)
        Me._frmDash_BookedEnquiryAutoHideControl.TabIndex = 4
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.treeviewDashBoard)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.UltraDockManager1
        Me.DockableWindow1.Size = New System.Drawing.Size(146, 746)
        Me.DockableWindow1.TabIndex = 9
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(22, 0)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.UltraDockManager1
        Me.WindowDockingArea1.Size = New System.Drawing.Size(149, 746)
        Me.WindowDockingArea1.TabIndex = 6
        '
        'WindowDockingArea2
        '
        Me.WindowDockingArea2.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea2.Location = New System.Drawing.Point(22, 0)
        Me.WindowDockingArea2.Name = "WindowDockingArea2"
        Me.WindowDockingArea2.Owner = Me.UltraDockManager1
        Me.WindowDockingArea2.Size = New System.Drawing.Size(1006, 746)
        Me.WindowDockingArea2.TabIndex = 8
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.panelDashboard)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.UltraDockManager1
        Me.DockableWindow2.Size = New System.Drawing.Size(1006, 746)
        Me.DockableWindow2.TabIndex = 10
        '
        'frmDash_BookedEnquiry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me._frmDash_BookedEnquiryAutoHideControl)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.WindowDockingArea2)
        Me.Controls.Add(Me._frmDash_BookedEnquiryUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmDash_BookedEnquiryUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmDash_BookedEnquiryUnpinnedTabAreaRight)
        Me.Controls.Add(Me._frmDash_BookedEnquiryUnpinnedTabAreaLeft)
        Me.Name = "frmDash_BookedEnquiry"
        Me.Text = "Booked Enquiry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.ultraPieProductChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProductCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.ultraPieProductValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProductValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDashboard.ResumeLayout(False)
        CType(Me.ultraGrpboxHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraGrpboxHeader.ResumeLayout(False)
        Me.ultraGrpboxHeader.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.tabOverview.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.tabSource.ResumeLayout(False)
        CType(Me.grdBookReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraPieReasonChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabProduct.ResumeLayout(False)
        CType(Me.ultraTabChildProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraTabChildProduct.ResumeLayout(False)
        CType(Me.ultraBookEnquiryChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmDash_BookedEnquiryAutoHideControl.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.WindowDockingArea2.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
