Partial Class frmDash_CancelEnquiry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance47 As Infragistics.Win.Appearance
        Dim Appearance72 As Infragistics.Win.Appearance
        Dim Appearance68 As Infragistics.Win.Appearance
        Dim Appearance69 As Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance
        Dim ChartTextAppearance7 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim ChartTextAppearance5 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim ChartTextAppearance3 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim ChartTextAppearance4 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim ColumnChartAppearance As Infragistics.UltraChart.Resources.Appearance.ColumnChartAppearance
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle
        Dim DockableControlPane3 As Infragistics.Win.UltraWinDock.DockableControlPane
        Dim DockableControlPane4 As Infragistics.Win.UltraWinDock.DockableControlPane
        Dim DockAreaPane3 As Infragistics.Win.UltraWinDock.DockAreaPane
        Dim DockAreaPane4 As Infragistics.Win.UltraWinDock.DockAreaPane
        Dim GradientEffect67 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim GradientEffect64 As Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim GradientEffect57 As Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim GradientEffect65 As Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PieChartAppearance As Infragistics.UltraChart.Resources.Appearance.PieChartAppearance = New Infragistics.UltraChart.Resources.Appearance.PieChartAppearance
        ChartTextAppearance7 = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Appearance47 = New Infragistics.Win.Appearance
        DataGridViewCellStyle21 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle22 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle23 = New System.Windows.Forms.DataGridViewCellStyle
        Appearance72 = New Infragistics.Win.Appearance
        GradientEffect64 = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PieChartAppearance2 As Infragistics.UltraChart.Resources.Appearance.PieChartAppearance = New Infragistics.UltraChart.Resources.Appearance.PieChartAppearance
        ChartTextAppearance5 = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        DataGridViewCellStyle18 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle30 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle31 = New System.Windows.Forms.DataGridViewCellStyle
        ColumnChartAppearance = New Infragistics.UltraChart.Resources.Appearance.ColumnChartAppearance
        ChartTextAppearance3 = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        GradientEffect57 = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Appearance68 = New Infragistics.Win.Appearance
        Appearance69 = New Infragistics.Win.Appearance
        GradientEffect65 = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PieChartAppearance3 As Infragistics.UltraChart.Resources.Appearance.PieChartAppearance = New Infragistics.UltraChart.Resources.Appearance.PieChartAppearance
        ChartTextAppearance4 = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim UltraTab19 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab20 As Infragistics.Win.UltraWinTabControl.UltraTab
        Dim View3DAppearance14 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        UltraTab19 = New Infragistics.Win.UltraWinTabControl.UltraTab
        UltraTab20 = New Infragistics.Win.UltraWinTabControl.UltraTab
        Appearance42 = New Infragistics.Win.Appearance
        DockAreaPane3 = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("da557070-a652-4f46-9fb0-1c90e5e3df14"))
        DockableControlPane3 = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("455a065a-3351-4918-b443-f693618924fd"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("da557070-a652-4f46-9fb0-1c90e5e3df14"), -1)
        DockAreaPane4 = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("ff7bd8db-4cb7-4818-b792-4e015dcfc9c5"))
        DockableControlPane4 = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("687f2916-d504-4ad0-9de7-74a290712182"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("ff7bd8db-4cb7-4818-b792-4e015dcfc9c5"), -1)
        Appearance46 = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ultraPieProductChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.grdCancelProduct = New System.Windows.Forms.DataGridView
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.ultraPieProductValue = New Infragistics.Win.UltraWinChart.UltraChart
        Me.grdProductValue = New System.Windows.Forms.DataGridView
        Me.treeviewDashBoard = New System.Windows.Forms.TreeView
        Me.panelDashboard = New System.Windows.Forms.Panel
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.tabOverview = New System.Windows.Forms.TabPage
        Me.ultraCancelEnquiryChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.tabSource = New System.Windows.Forms.TabPage
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.grdCancelReason = New System.Windows.Forms.DataGridView
        Me.ultraPieReasonChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.tabProduct = New System.Windows.Forms.TabPage
        Me.ultraTabChildProduct = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ultraGrpboxHeader = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblEmpName = New System.Windows.Forms.Label
        Me.lblTo = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.cboDateRange = New System.Windows.Forms.ComboBox
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.btnShow = New System.Windows.Forms.Button
        Me.UltraDockManager1 = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmDash_CancelEnquiryUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_CancelEnquiryUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_CancelEnquiryUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_CancelEnquiryUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_CancelEnquiryAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.WindowDockingArea2 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.ultraPieProductChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCancelProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.ultraPieProductValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProductValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDashboard.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tabOverview.SuspendLayout()
        CType(Me.ultraCancelEnquiryChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl3.SuspendLayout()
        Me.tabSource.SuspendLayout()
        CType(Me.grdCancelReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraPieReasonChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabProduct.SuspendLayout()
        CType(Me.ultraTabChildProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraTabChildProduct.SuspendLayout()
        CType(Me.ultraGrpboxHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraGrpboxHeader.SuspendLayout()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._frmDash_CancelEnquiryAutoHideControl.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.WindowDockingArea2.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.ultraPieProductChart)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl1.Controls.Add(Me.grdCancelProduct)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(20, 1)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(928, 392)
        '
        'ultraPieProductChart
        '
        Me.ultraPieProductChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraPieProductChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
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
        Me.ultraPieProductChart.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        GradientEffect67.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Darken
        GradientEffect67.Style = Infragistics.UltraChart.Shared.Styles.GradientStyle.Horizontal
        Me.ultraPieProductChart.Effects.Effects.Add(GradientEffect67)
        Me.ultraPieProductChart.EmptyChartText = "Data Not Available. "
        Me.ultraPieProductChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraPieProductChart.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ultraPieProductChart.Legend.BorderColor = System.Drawing.Color.Transparent
        Me.ultraPieProductChart.Legend.Visible = True
        Me.ultraPieProductChart.Location = New System.Drawing.Point(3, 5)
        Me.ultraPieProductChart.Name = "ultraPieProductChart"
        ChartTextAppearance7.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance7.Column = -2
        ChartTextAppearance7.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance7.Row = -2
        ChartTextAppearance7.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance7.Visible = True
        PieChartAppearance.ChartText.Add(ChartTextAppearance7)
        PieChartAppearance.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        PieChartAppearance.RadiusFactor = 88
        Me.ultraPieProductChart.PieChart = PieChartAppearance
        Me.ultraPieProductChart.Size = New System.Drawing.Size(530, 383)
        Me.ultraPieProductChart.TabIndex = 64
        Me.ultraPieProductChart.TitleBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraPieProductChart.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraPieProductChart.TitleBottom.Text = "Product Count"
        Me.ultraPieProductChart.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        '
        'UltraLabel3
        '
        Appearance47.BackColor = System.Drawing.Color.Silver
        Appearance47.BackColor2 = System.Drawing.Color.White
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance47.BorderColor = System.Drawing.Color.DarkGray
        Appearance47.FontData.BoldAsString = "True"
        Appearance47.FontData.Name = "Tahoma"
        Appearance47.FontData.SizeInPoints = 8.25!
        Appearance47.ForeColor = System.Drawing.Color.DimGray
        Appearance47.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance47
        Me.UltraLabel3.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(541, 5)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(335, 22)
        Me.UltraLabel3.TabIndex = 66
        Me.UltraLabel3.Text = "Product                                                        Count               %"
        '
        'grdCancelProduct
        '
        Me.grdCancelProduct.AllowUserToAddRows = False
        Me.grdCancelProduct.AllowUserToDeleteRows = False
        Me.grdCancelProduct.AllowUserToResizeColumns = False
        Me.grdCancelProduct.AllowUserToResizeRows = False
        Me.grdCancelProduct.BackgroundColor = System.Drawing.Color.White
        Me.grdCancelProduct.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCancelProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.grdCancelProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdCancelProduct.DefaultCellStyle = DataGridViewCellStyle22
        Me.grdCancelProduct.GridColor = System.Drawing.Color.DarkGray
        Me.grdCancelProduct.Location = New System.Drawing.Point(541, 5)
        Me.grdCancelProduct.Name = "grdCancelProduct"
        Me.grdCancelProduct.ReadOnly = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCancelProduct.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.grdCancelProduct.RowHeadersVisible = False
        Me.grdCancelProduct.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdCancelProduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCancelProduct.Size = New System.Drawing.Size(336, 334)
        Me.grdCancelProduct.TabIndex = 65
        Me.grdCancelProduct.TabStop = False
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
        Appearance72.BackColor = System.Drawing.Color.Silver
        Appearance72.BackColor2 = System.Drawing.Color.White
        Appearance72.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance72.BorderColor = System.Drawing.Color.DarkGray
        Appearance72.FontData.BoldAsString = "True"
        Appearance72.FontData.Name = "Tahoma"
        Appearance72.FontData.SizeInPoints = 8.25!
        Appearance72.ForeColor = System.Drawing.Color.DimGray
        Appearance72.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance72
        Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(542, 5)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(334, 23)
        Me.UltraLabel1.TabIndex = 67
        Me.UltraLabel1.Text = "Product                                                     Value                  %"
        '
        'ultraPieProductValue
        '
        Me.ultraPieProductValue.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraPieProductValue.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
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
        Me.ultraPieProductValue.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        GradientEffect64.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Darken
        GradientEffect64.Style = Infragistics.UltraChart.Shared.Styles.GradientStyle.Horizontal
        Me.ultraPieProductValue.Effects.Effects.Add(GradientEffect64)
        Me.ultraPieProductValue.EmptyChartText = "Data Not Available. "
        Me.ultraPieProductValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraPieProductValue.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ultraPieProductValue.Legend.BorderColor = System.Drawing.Color.Transparent
        Me.ultraPieProductValue.Legend.Visible = True
        Me.ultraPieProductValue.Location = New System.Drawing.Point(3, 3)
        Me.ultraPieProductValue.Name = "ultraPieProductValue"
        ChartTextAppearance5.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance5.Column = -2
        ChartTextAppearance5.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance5.Row = -2
        ChartTextAppearance5.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance5.Visible = True
        PieChartAppearance2.ChartText.Add(ChartTextAppearance5)
        PieChartAppearance2.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        PieChartAppearance2.RadiusFactor = 88
        Me.ultraPieProductValue.PieChart = PieChartAppearance2
        Me.ultraPieProductValue.Size = New System.Drawing.Size(530, 385)
        Me.ultraPieProductValue.TabIndex = 62
        Me.ultraPieProductValue.TitleBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductValue.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.grdProductValue.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdProductValue.DefaultCellStyle = DataGridViewCellStyle30
        Me.grdProductValue.GridColor = System.Drawing.Color.DarkGray
        Me.grdProductValue.Location = New System.Drawing.Point(541, 5)
        Me.grdProductValue.Name = "grdProductValue"
        Me.grdProductValue.ReadOnly = True
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductValue.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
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
        Me.panelDashboard.Controls.Add(Me.TabControl2)
        Me.panelDashboard.Controls.Add(Me.ultraGrpboxHeader)
        Me.panelDashboard.Location = New System.Drawing.Point(0, 0)
        Me.panelDashboard.Name = "panelDashboard"
        Me.panelDashboard.Size = New System.Drawing.Size(1006, 746)
        Me.panelDashboard.TabIndex = 7
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tabOverview)
        Me.TabControl2.Location = New System.Drawing.Point(10, 62)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(976, 692)
        Me.TabControl2.TabIndex = 624
        Me.TabControl2.TabStop = False
        '
        'tabOverview
        '
        Me.tabOverview.BackColor = System.Drawing.Color.White
        Me.tabOverview.Controls.Add(Me.ultraCancelEnquiryChart)
        Me.tabOverview.Controls.Add(Me.UltraLabel4)
        Me.tabOverview.Controls.Add(Me.TabControl3)
        Me.tabOverview.Location = New System.Drawing.Point(4, 22)
        Me.tabOverview.Name = "tabOverview"
        Me.tabOverview.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOverview.Size = New System.Drawing.Size(968, 666)
        Me.tabOverview.TabIndex = 0
        Me.tabOverview.Text = "Overview"
        '
        'ultraCancelEnquiryChart
        '
        Me.ultraCancelEnquiryChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ultraCancelEnquiryChart.Axis.X.Extent = 55
        Me.ultraCancelEnquiryChart.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraCancelEnquiryChart.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraCancelEnquiryChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraCancelEnquiryChart.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraCancelEnquiryChart.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraCancelEnquiryChart.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.X.MajorGridLines.Visible = False
        Me.ultraCancelEnquiryChart.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraCancelEnquiryChart.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.X.MinorGridLines.Visible = False
        Me.ultraCancelEnquiryChart.Axis.X.Visible = True
        Me.ultraCancelEnquiryChart.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraCancelEnquiryChart.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraCancelEnquiryChart.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraCancelEnquiryChart.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraCancelEnquiryChart.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraCancelEnquiryChart.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraCancelEnquiryChart.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.X2.MajorGridLines.Visible = True
        Me.ultraCancelEnquiryChart.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraCancelEnquiryChart.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.X2.MinorGridLines.Visible = False
        Me.ultraCancelEnquiryChart.Axis.X2.Visible = False
        Me.ultraCancelEnquiryChart.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraCancelEnquiryChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:0>"
        Me.ultraCancelEnquiryChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraCancelEnquiryChart.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraCancelEnquiryChart.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraCancelEnquiryChart.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.Y.MajorGridLines.Visible = False
        Me.ultraCancelEnquiryChart.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraCancelEnquiryChart.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.Y.MinorGridLines.Visible = False
        Me.ultraCancelEnquiryChart.Axis.Y.TickmarkInterval = 1.0R
        Me.ultraCancelEnquiryChart.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ultraCancelEnquiryChart.Axis.Y.Visible = True
        Me.ultraCancelEnquiryChart.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraCancelEnquiryChart.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ultraCancelEnquiryChart.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraCancelEnquiryChart.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraCancelEnquiryChart.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraCancelEnquiryChart.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraCancelEnquiryChart.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.Y2.MajorGridLines.Visible = True
        Me.ultraCancelEnquiryChart.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraCancelEnquiryChart.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.Y2.MinorGridLines.Visible = False
        Me.ultraCancelEnquiryChart.Axis.Y2.Visible = False
        Me.ultraCancelEnquiryChart.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraCancelEnquiryChart.Axis.Z.Labels.ItemFormatString = ""
        Me.ultraCancelEnquiryChart.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraCancelEnquiryChart.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraCancelEnquiryChart.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraCancelEnquiryChart.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraCancelEnquiryChart.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.Z.MajorGridLines.Visible = True
        Me.ultraCancelEnquiryChart.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraCancelEnquiryChart.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.Z.MinorGridLines.Visible = False
        Me.ultraCancelEnquiryChart.Axis.Z.Visible = False
        Me.ultraCancelEnquiryChart.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraCancelEnquiryChart.Axis.Z2.Labels.ItemFormatString = ""
        Me.ultraCancelEnquiryChart.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraCancelEnquiryChart.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraCancelEnquiryChart.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraCancelEnquiryChart.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraCancelEnquiryChart.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.Z2.MajorGridLines.Visible = True
        Me.ultraCancelEnquiryChart.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraCancelEnquiryChart.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraCancelEnquiryChart.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraCancelEnquiryChart.Axis.Z2.MinorGridLines.Visible = False
        Me.ultraCancelEnquiryChart.Axis.Z2.Visible = False
        Me.ultraCancelEnquiryChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ultraCancelEnquiryChart.Border.Color = System.Drawing.Color.Silver
        Me.ultraCancelEnquiryChart.Border.CornerRadius = 5
        Me.ultraCancelEnquiryChart.ColorModel.AlphaLevel = CType(150, Byte)
        ChartTextAppearance3.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance3.Column = -2
        ChartTextAppearance3.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance3.Row = -2
        ChartTextAppearance3.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance3.Visible = True
        ColumnChartAppearance.ChartText.Add(ChartTextAppearance3)
        Me.ultraCancelEnquiryChart.ColumnChart = ColumnChartAppearance
        Me.ultraCancelEnquiryChart.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        GradientEffect57.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Darken
        GradientEffect57.Style = Infragistics.UltraChart.Shared.Styles.GradientStyle.Horizontal
        Me.ultraCancelEnquiryChart.Effects.Effects.Add(GradientEffect57)
        Me.ultraCancelEnquiryChart.EmptyChartText = "Data Not Available."
        Me.ultraCancelEnquiryChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraCancelEnquiryChart.Location = New System.Drawing.Point(5, 22)
        Me.ultraCancelEnquiryChart.Name = "ultraCancelEnquiryChart"
        Me.ultraCancelEnquiryChart.Size = New System.Drawing.Size(997, 216)
        Me.ultraCancelEnquiryChart.TabIndex = 15
        Me.ultraCancelEnquiryChart.TitleBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraCancelEnquiryChart.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraCancelEnquiryChart.TitleBottom.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ultraCancelEnquiryChart.TitleBottom.Text = "Booked Enquiry"
        Me.ultraCancelEnquiryChart.TitleBottom.Visible = False
        Me.ultraCancelEnquiryChart.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        '
        'UltraLabel4
        '
        Appearance68.BackColor = System.Drawing.Color.Silver
        Appearance68.BackColor2 = System.Drawing.Color.White
        Appearance68.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance68.FontData.BoldAsString = "True"
        Appearance68.FontData.Name = "Tahoma"
        Appearance68.FontData.SizeInPoints = 8.25!
        Appearance68.ForeColor = System.Drawing.Color.DimGray
        Appearance68.TextHAlignAsString = "Center"
        Appearance68.TextVAlignAsString = "Middle"
        Me.UltraLabel4.Appearance = Appearance68
        Me.UltraLabel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel4.Location = New System.Drawing.Point(3, 3)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(962, 23)
        Me.UltraLabel4.TabIndex = 16
        Me.UltraLabel4.Text = "Cancelled Enquiry Overview"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.tabSource)
        Me.TabControl3.Controls.Add(Me.tabProduct)
        Me.TabControl3.Location = New System.Drawing.Point(5, 239)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(966, 423)
        Me.TabControl3.TabIndex = 14
        Me.TabControl3.TabStop = False
        '
        'tabSource
        '
        Me.tabSource.BackColor = System.Drawing.Color.White
        Me.tabSource.Controls.Add(Me.UltraLabel2)
        Me.tabSource.Controls.Add(Me.grdCancelReason)
        Me.tabSource.Controls.Add(Me.ultraPieReasonChart)
        Me.tabSource.Location = New System.Drawing.Point(4, 22)
        Me.tabSource.Name = "tabSource"
        Me.tabSource.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSource.Size = New System.Drawing.Size(958, 397)
        Me.tabSource.TabIndex = 0
        Me.tabSource.Text = "Reason"
        '
        'UltraLabel2
        '
        Appearance69.BackColor = System.Drawing.Color.Silver
        Appearance69.BackColor2 = System.Drawing.Color.White
        Appearance69.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance69.BorderColor = System.Drawing.Color.DarkGray
        Appearance69.FontData.BoldAsString = "True"
        Appearance69.FontData.Name = "Tahoma"
        Appearance69.FontData.SizeInPoints = 8.25!
        Appearance69.ForeColor = System.Drawing.Color.DimGray
        Appearance69.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance69
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(551, 6)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(379, 23)
        Me.UltraLabel2.TabIndex = 49
        Me.UltraLabel2.Text = "Reason                                                                         Count            %              "
        '
        'grdCancelReason
        '
        Me.grdCancelReason.AllowUserToAddRows = False
        Me.grdCancelReason.AllowUserToDeleteRows = False
        Me.grdCancelReason.AllowUserToOrderColumns = True
        Me.grdCancelReason.AllowUserToResizeColumns = False
        Me.grdCancelReason.AllowUserToResizeRows = False
        Me.grdCancelReason.BackgroundColor = System.Drawing.Color.White
        Me.grdCancelReason.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdCancelReason.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCancelReason.GridColor = System.Drawing.Color.DarkGray
        Me.grdCancelReason.Location = New System.Drawing.Point(550, 6)
        Me.grdCancelReason.Name = "grdCancelReason"
        Me.grdCancelReason.RowHeadersVisible = False
        Me.grdCancelReason.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdCancelReason.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCancelReason.Size = New System.Drawing.Size(380, 378)
        Me.grdCancelReason.TabIndex = 47
        '
        'ultraPieReasonChart
        '
        Me.ultraPieReasonChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraPieReasonChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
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
        Me.ultraPieReasonChart.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        GradientEffect65.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Darken
        Me.ultraPieReasonChart.Effects.Effects.Add(GradientEffect65)
        Me.ultraPieReasonChart.EmptyChartText = "Data Not Available. "
        Me.ultraPieReasonChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraPieReasonChart.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ultraPieReasonChart.Legend.BorderColor = System.Drawing.Color.Transparent
        Me.ultraPieReasonChart.Legend.BorderThickness = 0
        Me.ultraPieReasonChart.Legend.Visible = True
        Me.ultraPieReasonChart.Location = New System.Drawing.Point(5, 6)
        Me.ultraPieReasonChart.Name = "ultraPieReasonChart"
        ChartTextAppearance4.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance4.Column = -2
        ChartTextAppearance4.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance4.Row = -2
        ChartTextAppearance4.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance4.Visible = True
        PieChartAppearance3.ChartText.Add(ChartTextAppearance4)
        PieChartAppearance3.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        PieChartAppearance3.RadiusFactor = 88
        Me.ultraPieReasonChart.PieChart = PieChartAppearance3
        Me.ultraPieReasonChart.Size = New System.Drawing.Size(530, 385)
        Me.ultraPieReasonChart.TabIndex = 0
        Me.ultraPieReasonChart.TitleBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraPieReasonChart.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraPieReasonChart.TitleBottom.Text = "Reason"
        Me.ultraPieReasonChart.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        View3DAppearance14.Scale = 66.0!
        Me.ultraPieReasonChart.Transform3D = View3DAppearance14
        '
        'tabProduct
        '
        Me.tabProduct.BackColor = System.Drawing.Color.White
        Me.tabProduct.Controls.Add(Me.ultraTabChildProduct)
        Me.tabProduct.Location = New System.Drawing.Point(4, 22)
        Me.tabProduct.Name = "tabProduct"
        Me.tabProduct.Padding = New System.Windows.Forms.Padding(3)
        Me.tabProduct.Size = New System.Drawing.Size(958, 397)
        Me.tabProduct.TabIndex = 1
        Me.tabProduct.Text = "Product       "
        Me.tabProduct.UseVisualStyleBackColor = True
        '
        'ultraTabChildProduct
        '
        Me.ultraTabChildProduct.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.ultraTabChildProduct.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.ultraTabChildProduct.Controls.Add(Me.UltraTabPageControl1)
        Me.ultraTabChildProduct.Controls.Add(Me.UltraTabPageControl2)
        Me.ultraTabChildProduct.Location = New System.Drawing.Point(5, 0)
        Me.ultraTabChildProduct.Name = "ultraTabChildProduct"
        Me.ultraTabChildProduct.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.ultraTabChildProduct.Size = New System.Drawing.Size(949, 394)
        Me.ultraTabChildProduct.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio
        Me.ultraTabChildProduct.TabIndex = 1
        Me.ultraTabChildProduct.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        UltraTab19.TabPage = Me.UltraTabPageControl1
        UltraTab19.Text = "Count"
        UltraTab20.TabPage = Me.UltraTabPageControl2
        UltraTab20.Text = "Value"
        Me.ultraTabChildProduct.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab19, UltraTab20})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(928, 392)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(928, 392)
        '
        'ultraGrpboxHeader
        '
        Me.ultraGrpboxHeader.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Rounded2
        Me.ultraGrpboxHeader.Controls.Add(Me.lblDisplay)
        Me.ultraGrpboxHeader.Controls.Add(Me.lblEmpName)
        Me.ultraGrpboxHeader.Controls.Add(Me.lblTo)
        Me.ultraGrpboxHeader.Controls.Add(Me.lblFrom)
        Me.ultraGrpboxHeader.Controls.Add(Me.cboDateRange)
        Me.ultraGrpboxHeader.Controls.Add(Me.dtpToDate)
        Me.ultraGrpboxHeader.Controls.Add(Me.dtpFromDate)
        Me.ultraGrpboxHeader.Controls.Add(Me.btnShow)
        Appearance42.BackColor = System.Drawing.Color.Transparent
        Me.ultraGrpboxHeader.HeaderAppearance = Appearance42
        Me.ultraGrpboxHeader.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOnBorder
        Me.ultraGrpboxHeader.Location = New System.Drawing.Point(5, 19)
        Me.ultraGrpboxHeader.Name = "ultraGrpboxHeader"
        Me.ultraGrpboxHeader.Size = New System.Drawing.Size(981, 41)
        Me.ultraGrpboxHeader.TabIndex = 623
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
        'UltraDockManager1
        '
        DockAreaPane3.DockedBefore = New System.Guid("ff7bd8db-4cb7-4818-b792-4e015dcfc9c5")
        DockableControlPane3.Control = Me.treeviewDashBoard
        DockableControlPane3.FlyoutSize = New System.Drawing.Size(146, -1)
        DockableControlPane3.OriginalControlBounds = New System.Drawing.Rectangle(235, 125, 121, 97)
        DockableControlPane3.Pinned = False
        DockableControlPane3.Size = New System.Drawing.Size(100, 100)
        DockableControlPane3.Text = "Dash Board"
        DockAreaPane3.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane3})
        DockAreaPane3.Size = New System.Drawing.Size(146, 746)
        DockAreaPane4.DefaultPaneSettings.ShowCaption = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane4.Control = Me.panelDashboard
        DockableControlPane4.OriginalControlBounds = New System.Drawing.Rectangle(360, 117, 200, 100)
        DockableControlPane4.Size = New System.Drawing.Size(100, 100)
        DockableControlPane4.Text = "Panel1"
        DockAreaPane4.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane4})
        DockAreaPane4.Size = New System.Drawing.Size(1006, 746)
        DockAreaPane4.UnfilledSize = New System.Drawing.Size(1006, 746)
        Me.UltraDockManager1.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane3, DockAreaPane4})
        Me.UltraDockManager1.HostControl = Me
        Me.UltraDockManager1.LayoutStyle = Infragistics.Win.UltraWinDock.DockAreaLayoutStyle.FillContainer
        Me.UltraDockManager1.ShowCloseButton = False
        Appearance46.BackColor = System.Drawing.Color.DarkGray
        Appearance46.BorderColor = System.Drawing.Color.DarkGray
        Me.UltraDockManager1.SplitterBarAppearance = Appearance46
        Me.UltraDockManager1.SplitterBarWidth = 3
        Me.UltraDockManager1.UnpinnedTabStyle = Infragistics.Win.UltraWinTabs.TabStyle.Office2003
        Me.UltraDockManager1.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.ToolWindow
        '
        '_frmDash_CancelEnquiryUnpinnedTabAreaLeft
        '
        Me._frmDash_CancelEnquiryUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmDash_CancelEnquiryUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_CancelEnquiryUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 0)
        Me._frmDash_CancelEnquiryUnpinnedTabAreaLeft.Name = "_frmDash_CancelEnquiryUnpinnedTabAreaLeft"
        Me._frmDash_CancelEnquiryUnpinnedTabAreaLeft.Owner = Me.UltraDockManager1
        Me._frmDash_CancelEnquiryUnpinnedTabAreaLeft.Size = New System.Drawing.Size(22, 746)
        Me._frmDash_CancelEnquiryUnpinnedTabAreaLeft.TabIndex = 0
        '
        '_frmDash_CancelEnquiryUnpinnedTabAreaRight
        '
        Me._frmDash_CancelEnquiryUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmDash_CancelEnquiryUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_CancelEnquiryUnpinnedTabAreaRight.Location = New System.Drawing.Point(1028, 0)
        Me._frmDash_CancelEnquiryUnpinnedTabAreaRight.Name = "_frmDash_CancelEnquiryUnpinnedTabAreaRight"
        Me._frmDash_CancelEnquiryUnpinnedTabAreaRight.Owner = Me.UltraDockManager1
        Me._frmDash_CancelEnquiryUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 746)
        Me._frmDash_CancelEnquiryUnpinnedTabAreaRight.TabIndex = 1
        '
        '_frmDash_CancelEnquiryUnpinnedTabAreaTop
        '
        Me._frmDash_CancelEnquiryUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmDash_CancelEnquiryUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_CancelEnquiryUnpinnedTabAreaTop.Location = New System.Drawing.Point(22, 0)
        Me._frmDash_CancelEnquiryUnpinnedTabAreaTop.Name = "_frmDash_CancelEnquiryUnpinnedTabAreaTop"
        Me._frmDash_CancelEnquiryUnpinnedTabAreaTop.Owner = Me.UltraDockManager1
        Me._frmDash_CancelEnquiryUnpinnedTabAreaTop.Size = New System.Drawing.Size(1006, 0)
        Me._frmDash_CancelEnquiryUnpinnedTabAreaTop.TabIndex = 2
        '
        '_frmDash_CancelEnquiryUnpinnedTabAreaBottom
        '
        Me._frmDash_CancelEnquiryUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmDash_CancelEnquiryUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_CancelEnquiryUnpinnedTabAreaBottom.Location = New System.Drawing.Point(22, 746)
        Me._frmDash_CancelEnquiryUnpinnedTabAreaBottom.Name = "_frmDash_CancelEnquiryUnpinnedTabAreaBottom"
        Me._frmDash_CancelEnquiryUnpinnedTabAreaBottom.Owner = Me.UltraDockManager1
        Me._frmDash_CancelEnquiryUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1006, 0)
        Me._frmDash_CancelEnquiryUnpinnedTabAreaBottom.TabIndex = 3
        '
        '_frmDash_CancelEnquiryAutoHideControl
        '
        Me._frmDash_CancelEnquiryAutoHideControl.Controls.Add(Me.DockableWindow1)
        Me._frmDash_CancelEnquiryAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_CancelEnquiryAutoHideControl.Location = New System.Drawing.Point(22, 0)
        Me._frmDash_CancelEnquiryAutoHideControl.Name = "_frmDash_CancelEnquiryAutoHideControl"
        Me._frmDash_CancelEnquiryAutoHideControl.Owner = Me.UltraDockManager1
        Me._frmDash_CancelEnquiryAutoHideControl.Size = New System.Drawing.Size(149, 746)
        Me._frmDash_CancelEnquiryAutoHideControl.TabIndex = 4
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.treeviewDashBoard)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.UltraDockManager1
        Me.DockableWindow1.Size = New System.Drawing.Size(146, 746)
        Me.DockableWindow1.TabIndex = 7
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 0)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.UltraDockManager1
        Me.WindowDockingArea1.Size = New System.Drawing.Size(149, 746)
        Me.WindowDockingArea1.TabIndex = 5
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
        Me.WindowDockingArea2.TabIndex = 6
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.panelDashboard)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.UltraDockManager1
        Me.DockableWindow2.Size = New System.Drawing.Size(1006, 746)
        Me.DockableWindow2.TabIndex = 8
        '
        'frmDash_CancelEnquiry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me._frmDash_CancelEnquiryAutoHideControl)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.WindowDockingArea2)
        Me.Controls.Add(Me._frmDash_CancelEnquiryUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmDash_CancelEnquiryUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmDash_CancelEnquiryUnpinnedTabAreaRight)
        Me.Controls.Add(Me._frmDash_CancelEnquiryUnpinnedTabAreaLeft)
        Me.Name = "frmDash_CancelEnquiry"
        Me.Text = "Cancel Enquiry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.ultraPieProductChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCancelProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.ultraPieProductValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProductValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDashboard.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.tabOverview.ResumeLayout(False)
        CType(Me.ultraCancelEnquiryChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl3.ResumeLayout(False)
        Me.tabSource.ResumeLayout(False)
        CType(Me.grdCancelReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraPieReasonChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabProduct.ResumeLayout(False)
        CType(Me.ultraTabChildProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraTabChildProduct.ResumeLayout(False)
        CType(Me.ultraGrpboxHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraGrpboxHeader.ResumeLayout(False)
        Me.ultraGrpboxHeader.PerformLayout()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmDash_CancelEnquiryAutoHideControl.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.WindowDockingArea2.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
