Partial Class frmDash_OpenEnquiryDetail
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement2 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect2 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PieChartAppearance2 As Infragistics.UltraChart.Resources.Appearance.PieChartAppearance = New Infragistics.UltraChart.Resources.Appearance.PieChartAppearance
        Dim ChartTextAppearance2 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement3 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim LineChartAppearance1 As Infragistics.UltraChart.Resources.Appearance.LineChartAppearance = New Infragistics.UltraChart.Resources.Appearance.LineChartAppearance
        Dim ChartTextAppearance4 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement4 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect3 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim PieChartAppearance3 As Infragistics.UltraChart.Resources.Appearance.PieChartAppearance = New Infragistics.UltraChart.Resources.Appearance.PieChartAppearance
        Dim ChartTextAppearance3 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim View3DAppearance1 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("acafc23a-589c-4131-9f44-a745966c1d49"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("4a9560ca-afac-438a-b518-3101ade40dc9"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("acafc23a-589c-4131-9f44-a745966c1d49"), -1)
        Dim DockAreaPane2 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("85303789-adba-47fb-9470-da285b6c03f1"))
        Dim DockableControlPane2 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("ad2dac70-5280-40be-80c6-18c45c829c82"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("85303789-adba-47fb-9470-da285b6c03f1"), -1)
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.ultraProdCountChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.grdProductCount = New System.Windows.Forms.DataGridView
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.ultraProductValueChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.grdProductValue = New System.Windows.Forms.DataGridView
        Me.treeviewDashBoard = New System.Windows.Forms.TreeView
        Me.panelDashBoard = New System.Windows.Forms.Panel
        Me.ultraGrpboxHeader = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTillDate = New System.Windows.Forms.Label
        Me.lblEmpName = New System.Windows.Forms.Label
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.tabOverview = New System.Windows.Forms.TabPage
        Me.ultraLineNewEnqChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.tabSource = New System.Windows.Forms.TabPage
        Me.ultralblHeadType = New Infragistics.Win.Misc.UltraLabel
        Me.grdSource = New System.Windows.Forms.DataGridView
        Me.ultraSourceChart = New Infragistics.Win.UltraWinChart.UltraChart
        Me.tabProduct = New System.Windows.Forms.TabPage
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ultralblHeadTypeEnquiry = New Infragistics.Win.Misc.UltraLabel
        Me.tabFollowup = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpContactDetails = New System.Windows.Forms.TabPage
        Me.txtPriority = New System.Windows.Forms.TextBox
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.txtRegion = New System.Windows.Forms.TextBox
        Me.txtCustomerType = New System.Windows.Forms.TextBox
        Me.txtTime = New System.Windows.Forms.TextBox
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cboPromoNo = New System.Windows.Forms.ComboBox
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.txtAttendedBy = New System.Windows.Forms.TextBox
        Me.txtReferredBy = New System.Windows.Forms.TextBox
        Me.lblAttendedBy = New System.Windows.Forms.Label
        Me.lblSource = New System.Windows.Forms.Label
        Me.lblPriority = New System.Windows.Forms.Label
        Me.lblReferredby = New System.Windows.Forms.Label
        Me.lblPromoNo = New System.Windows.Forms.Label
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.lblCusname = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtWebsite = New System.Windows.Forms.TextBox
        Me.txtEmailId = New System.Windows.Forms.TextBox
        Me.txtMobileNo = New System.Windows.Forms.TextBox
        Me.txtTelNo = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.txtEnquiryNo = New System.Windows.Forms.TextBox
        Me.lblCustType = New System.Windows.Forms.Label
        Me.lblWebsite = New System.Windows.Forms.Label
        Me.lblEmailId = New System.Windows.Forms.Label
        Me.lblMobile = New System.Windows.Forms.Label
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.lblContactPerson = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblEnqTime = New System.Windows.Forms.Label
        Me.lblEnqDate = New System.Windows.Forms.Label
        Me.lblEnquiryNo = New System.Windows.Forms.Label
        Me.tpProductDetails = New System.Windows.Forms.TabPage
        Me.grdProductDetail = New System.Windows.Forms.DataGridView
        Me.lblProductDetails = New System.Windows.Forms.Label
        Me.tpFollowup = New System.Windows.Forms.TabPage
        Me.grpboxNextFollowupDetails = New System.Windows.Forms.GroupBox
        Me.txtNextFollowupTime = New System.Windows.Forms.TextBox
        Me.txtNextFollowupRemarks = New System.Windows.Forms.TextBox
        Me.txtNextFollowupDate = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.grdFollowUp = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdEnquiry = New System.Windows.Forms.DataGridView
        Me.ultraLblHeadChart = New Infragistics.Win.Misc.UltraLabel
        Me.UltraDockManager1 = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmDash_OpenEnquiryDetailAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.WindowDockingArea2 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.ultraProdCountChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProductCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.ultraProductValueChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdProductValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDashBoard.SuspendLayout()
        CType(Me.ultraGrpboxHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraGrpboxHeader.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tabOverview.SuspendLayout()
        CType(Me.ultraLineNewEnqChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl3.SuspendLayout()
        Me.tabSource.SuspendLayout()
        CType(Me.grdSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraSourceChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabProduct.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.tabFollowup.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tpContactDetails.SuspendLayout()
        Me.tpProductDetails.SuspendLayout()
        CType(Me.grdProductDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpFollowup.SuspendLayout()
        Me.grpboxNextFollowupDetails.SuspendLayout()
        CType(Me.grdFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockableWindow1.SuspendLayout()
        Me.WindowDockingArea1.SuspendLayout()
        Me.WindowDockingArea2.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.ultraProdCountChart)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl1.Controls.Add(Me.grdProductCount)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(20, 1)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(964, 380)
        '
        'ultraProdCountChart
        '
        Me.ultraProdCountChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraProdCountChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ultraProdCountChart.Axis.PE = PaintElement1
        Me.ultraProdCountChart.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProdCountChart.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraProdCountChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ultraProdCountChart.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProdCountChart.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProdCountChart.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.X.MajorGridLines.Visible = True
        Me.ultraProdCountChart.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProdCountChart.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.X.MinorGridLines.Visible = False
        Me.ultraProdCountChart.Axis.X.Visible = True
        Me.ultraProdCountChart.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProdCountChart.Axis.X2.Labels.ItemFormatString = ""
        Me.ultraProdCountChart.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ultraProdCountChart.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProdCountChart.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProdCountChart.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.X2.MajorGridLines.Visible = True
        Me.ultraProdCountChart.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProdCountChart.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.X2.MinorGridLines.Visible = False
        Me.ultraProdCountChart.Axis.X2.Visible = False
        Me.ultraProdCountChart.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraProdCountChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ultraProdCountChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ultraProdCountChart.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraProdCountChart.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProdCountChart.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.Y.MajorGridLines.Visible = True
        Me.ultraProdCountChart.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProdCountChart.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.Y.MinorGridLines.Visible = False
        Me.ultraProdCountChart.Axis.Y.Visible = True
        Me.ultraProdCountChart.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProdCountChart.Axis.Y2.Labels.ItemFormatString = ""
        Me.ultraProdCountChart.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ultraProdCountChart.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProdCountChart.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProdCountChart.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.Y2.MajorGridLines.Visible = True
        Me.ultraProdCountChart.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProdCountChart.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.Y2.MinorGridLines.Visible = False
        Me.ultraProdCountChart.Axis.Y2.Visible = False
        Me.ultraProdCountChart.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProdCountChart.Axis.Z.Labels.ItemFormatString = ""
        Me.ultraProdCountChart.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProdCountChart.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProdCountChart.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.Z.MajorGridLines.Visible = True
        Me.ultraProdCountChart.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProdCountChart.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.Z.MinorGridLines.Visible = False
        Me.ultraProdCountChart.Axis.Z.Visible = False
        Me.ultraProdCountChart.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProdCountChart.Axis.Z2.Labels.ItemFormatString = ""
        Me.ultraProdCountChart.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProdCountChart.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProdCountChart.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProdCountChart.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProdCountChart.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.Z2.MajorGridLines.Visible = True
        Me.ultraProdCountChart.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProdCountChart.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProdCountChart.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProdCountChart.Axis.Z2.MinorGridLines.Visible = False
        Me.ultraProdCountChart.Axis.Z2.Visible = False
        Me.ultraProdCountChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ultraProdCountChart.Border.Color = System.Drawing.Color.Silver
        Me.ultraProdCountChart.Border.CornerRadius = 15
        Me.ultraProdCountChart.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ultraProdCountChart.ColorModel.Scaling = Infragistics.UltraChart.Shared.Styles.ColorScaling.Random
        Me.ultraProdCountChart.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        GradientEffect1.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Darken
        GradientEffect1.Style = Infragistics.UltraChart.Shared.Styles.GradientStyle.Horizontal
        Me.ultraProdCountChart.Effects.Effects.Add(GradientEffect1)
        Me.ultraProdCountChart.EmptyChartText = "Data Not Available. "
        Me.ultraProdCountChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraProdCountChart.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ultraProdCountChart.Legend.BorderColor = System.Drawing.Color.Transparent
        Me.ultraProdCountChart.Legend.Visible = True
        Me.ultraProdCountChart.Location = New System.Drawing.Point(5, 4)
        Me.ultraProdCountChart.Name = "ultraProdCountChart"
        ChartTextAppearance1.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance1.Column = -2
        ChartTextAppearance1.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance1.Row = -2
        ChartTextAppearance1.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance1.Visible = True
        PieChartAppearance1.ChartText.Add(ChartTextAppearance1)
        PieChartAppearance1.RadiusFactor = 88
        Me.ultraProdCountChart.PieChart = PieChartAppearance1
        Me.ultraProdCountChart.Size = New System.Drawing.Size(530, 361)
        Me.ultraProdCountChart.TabIndex = 64
        Me.ultraProdCountChart.TitleBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraProdCountChart.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraProdCountChart.TitleBottom.Text = "Product Count"
        Me.ultraProdCountChart.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.DarkGray
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.FontData.Name = "Tahoma"
        Appearance1.FontData.SizeInPoints = 8.25!
        Appearance1.ForeColor = System.Drawing.Color.DimGray
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(543, 12)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(337, 23)
        Me.UltraLabel2.TabIndex = 66
        Me.UltraLabel2.Text = "Product                                                       Count                 %"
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
        Me.grdProductCount.Location = New System.Drawing.Point(543, 12)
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
        Me.grdProductCount.Size = New System.Drawing.Size(338, 347)
        Me.grdProductCount.TabIndex = 65
        Me.grdProductCount.TabStop = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl2.Controls.Add(Me.ultraProductValueChart)
        Me.UltraTabPageControl2.Controls.Add(Me.grdProductValue)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(964, 380)
        '
        'UltraLabel3
        '
        Appearance2.BackColor = System.Drawing.Color.Silver
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.Color.DarkGray
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.Name = "Tahoma"
        Appearance2.FontData.SizeInPoints = 8.25!
        Appearance2.ForeColor = System.Drawing.Color.DimGray
        Appearance2.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance2
        Me.UltraLabel3.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Raised
        Me.UltraLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel3.Location = New System.Drawing.Point(544, 5)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(337, 23)
        Me.UltraLabel3.TabIndex = 71
        Me.UltraLabel3.Text = "Product                                                       Value                 %"
        '
        'ultraProductValueChart
        '
        Me.ultraProductValueChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraProductValueChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement2.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement2.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ultraProductValueChart.Axis.PE = PaintElement2
        Me.ultraProductValueChart.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProductValueChart.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraProductValueChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ultraProductValueChart.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProductValueChart.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProductValueChart.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.X.MajorGridLines.Visible = True
        Me.ultraProductValueChart.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProductValueChart.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.X.MinorGridLines.Visible = False
        Me.ultraProductValueChart.Axis.X.Visible = True
        Me.ultraProductValueChart.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProductValueChart.Axis.X2.Labels.ItemFormatString = ""
        Me.ultraProductValueChart.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ultraProductValueChart.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProductValueChart.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProductValueChart.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.X2.MajorGridLines.Visible = True
        Me.ultraProductValueChart.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProductValueChart.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.X2.MinorGridLines.Visible = False
        Me.ultraProductValueChart.Axis.X2.Visible = False
        Me.ultraProductValueChart.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraProductValueChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ultraProductValueChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ultraProductValueChart.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraProductValueChart.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProductValueChart.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.Y.MajorGridLines.Visible = True
        Me.ultraProductValueChart.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProductValueChart.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.Y.MinorGridLines.Visible = False
        Me.ultraProductValueChart.Axis.Y.Visible = True
        Me.ultraProductValueChart.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProductValueChart.Axis.Y2.Labels.ItemFormatString = ""
        Me.ultraProductValueChart.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ultraProductValueChart.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProductValueChart.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProductValueChart.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.Y2.MajorGridLines.Visible = True
        Me.ultraProductValueChart.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProductValueChart.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.Y2.MinorGridLines.Visible = False
        Me.ultraProductValueChart.Axis.Y2.Visible = False
        Me.ultraProductValueChart.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProductValueChart.Axis.Z.Labels.ItemFormatString = ""
        Me.ultraProductValueChart.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProductValueChart.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProductValueChart.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.Z.MajorGridLines.Visible = True
        Me.ultraProductValueChart.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProductValueChart.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.Z.MinorGridLines.Visible = False
        Me.ultraProductValueChart.Axis.Z.Visible = False
        Me.ultraProductValueChart.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProductValueChart.Axis.Z2.Labels.ItemFormatString = ""
        Me.ultraProductValueChart.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraProductValueChart.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraProductValueChart.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraProductValueChart.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraProductValueChart.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.Z2.MajorGridLines.Visible = True
        Me.ultraProductValueChart.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraProductValueChart.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraProductValueChart.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraProductValueChart.Axis.Z2.MinorGridLines.Visible = False
        Me.ultraProductValueChart.Axis.Z2.Visible = False
        Me.ultraProductValueChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ultraProductValueChart.Border.Color = System.Drawing.Color.Silver
        Me.ultraProductValueChart.Border.CornerRadius = 15
        Me.ultraProductValueChart.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ultraProductValueChart.ColorModel.Scaling = Infragistics.UltraChart.Shared.Styles.ColorScaling.Random
        Me.ultraProductValueChart.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        GradientEffect2.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Darken
        Me.ultraProductValueChart.Effects.Effects.Add(GradientEffect2)
        Me.ultraProductValueChart.EmptyChartText = "Data Not Available. "
        Me.ultraProductValueChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraProductValueChart.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ultraProductValueChart.Legend.BorderColor = System.Drawing.Color.Transparent
        Me.ultraProductValueChart.Legend.Visible = True
        Me.ultraProductValueChart.Location = New System.Drawing.Point(6, 4)
        Me.ultraProductValueChart.Name = "ultraProductValueChart"
        ChartTextAppearance2.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance2.Column = -2
        ChartTextAppearance2.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance2.Row = -2
        ChartTextAppearance2.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance2.Visible = True
        PieChartAppearance2.ChartText.Add(ChartTextAppearance2)
        PieChartAppearance2.RadiusFactor = 88
        Me.ultraProductValueChart.PieChart = PieChartAppearance2
        Me.ultraProductValueChart.Size = New System.Drawing.Size(530, 360)
        Me.ultraProductValueChart.TabIndex = 70
        Me.ultraProductValueChart.TitleBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraProductValueChart.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraProductValueChart.TitleBottom.Text = "Product Value"
        Me.ultraProductValueChart.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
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
        Me.grdProductValue.Location = New System.Drawing.Point(544, 5)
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
        Me.grdProductValue.Size = New System.Drawing.Size(338, 350)
        Me.grdProductValue.TabIndex = 69
        '
        'treeviewDashBoard
        '
        Me.treeviewDashBoard.Location = New System.Drawing.Point(0, 26)
        Me.treeviewDashBoard.Name = "treeviewDashBoard"
        Me.treeviewDashBoard.Size = New System.Drawing.Size(152, 720)
        Me.treeviewDashBoard.TabIndex = 5
        '
        'panelDashBoard
        '
        Me.panelDashBoard.AutoScroll = True
        Me.panelDashBoard.Controls.Add(Me.ultraGrpboxHeader)
        Me.panelDashBoard.Controls.Add(Me.TabControl2)
        Me.panelDashBoard.Location = New System.Drawing.Point(0, 0)
        Me.panelDashBoard.Name = "panelDashBoard"
        Me.panelDashBoard.Size = New System.Drawing.Size(873, 746)
        Me.panelDashBoard.TabIndex = 7
        '
        'ultraGrpboxHeader
        '
        Appearance3.BackColor = System.Drawing.Color.White
        Me.ultraGrpboxHeader.Appearance = Appearance3
        Me.ultraGrpboxHeader.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Office2003Rounded
        Me.ultraGrpboxHeader.Controls.Add(Me.lblTillDate)
        Me.ultraGrpboxHeader.Controls.Add(Me.lblEmpName)
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.ultraGrpboxHeader.HeaderAppearance = Appearance11
        Me.ultraGrpboxHeader.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftInsideBorder
        Me.ultraGrpboxHeader.Location = New System.Drawing.Point(11, 8)
        Me.ultraGrpboxHeader.Name = "ultraGrpboxHeader"
        Me.ultraGrpboxHeader.Size = New System.Drawing.Size(975, 37)
        Me.ultraGrpboxHeader.TabIndex = 623
        '
        'lblTillDate
        '
        Me.lblTillDate.AutoSize = True
        Me.lblTillDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTillDate.ForeColor = System.Drawing.Color.Black
        Me.lblTillDate.Location = New System.Drawing.Point(776, 13)
        Me.lblTillDate.Name = "lblTillDate"
        Me.lblTillDate.Size = New System.Drawing.Size(52, 13)
        Me.lblTillDate.TabIndex = 32
        Me.lblTillDate.Text = "Till Date :"
        '
        'lblEmpName
        '
        Me.lblEmpName.AutoSize = True
        Me.lblEmpName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpName.ForeColor = System.Drawing.Color.Black
        Me.lblEmpName.Location = New System.Drawing.Point(10, 13)
        Me.lblEmpName.Name = "lblEmpName"
        Me.lblEmpName.Size = New System.Drawing.Size(65, 13)
        Me.lblEmpName.TabIndex = 31
        Me.lblEmpName.Text = "Employee  : "
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tabOverview)
        Me.TabControl2.Controls.Add(Me.tabFollowup)
        Me.TabControl2.Location = New System.Drawing.Point(7, 48)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1013, 692)
        Me.TabControl2.TabIndex = 622
        Me.TabControl2.TabStop = False
        '
        'tabOverview
        '
        Me.tabOverview.BackColor = System.Drawing.Color.White
        Me.tabOverview.Controls.Add(Me.ultraLineNewEnqChart)
        Me.tabOverview.Controls.Add(Me.TabControl3)
        Me.tabOverview.Controls.Add(Me.ultralblHeadTypeEnquiry)
        Me.tabOverview.Location = New System.Drawing.Point(4, 22)
        Me.tabOverview.Name = "tabOverview"
        Me.tabOverview.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOverview.Size = New System.Drawing.Size(1005, 666)
        Me.tabOverview.TabIndex = 0
        Me.tabOverview.Text = "Overview"
        '
        'ultraLineNewEnqChart
        '
        Me.ultraLineNewEnqChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.LineChart
        Me.ultraLineNewEnqChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement3.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement3.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ultraLineNewEnqChart.Axis.PE = PaintElement3
        Me.ultraLineNewEnqChart.Axis.X.Labels.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraLineNewEnqChart.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraLineNewEnqChart.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraLineNewEnqChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraLineNewEnqChart.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ultraLineNewEnqChart.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraLineNewEnqChart.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraLineNewEnqChart.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.X.LineColor = System.Drawing.Color.DimGray
        Me.ultraLineNewEnqChart.Axis.X.LineEndCapStyle = Infragistics.UltraChart.Shared.Styles.LineCapStyle.ArrowAnchor
        Me.ultraLineNewEnqChart.Axis.X.LineThickness = 1
        Me.ultraLineNewEnqChart.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraLineNewEnqChart.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.X.MajorGridLines.Visible = True
        Me.ultraLineNewEnqChart.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraLineNewEnqChart.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.X.MinorGridLines.Visible = False
        Me.ultraLineNewEnqChart.Axis.X.Visible = True
        Me.ultraLineNewEnqChart.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraLineNewEnqChart.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraLineNewEnqChart.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraLineNewEnqChart.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ultraLineNewEnqChart.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraLineNewEnqChart.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ultraLineNewEnqChart.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraLineNewEnqChart.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.X2.MajorGridLines.Visible = True
        Me.ultraLineNewEnqChart.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraLineNewEnqChart.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.X2.MinorGridLines.Visible = False
        Me.ultraLineNewEnqChart.Axis.X2.Visible = False
        Me.ultraLineNewEnqChart.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraLineNewEnqChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:0>"
        Me.ultraLineNewEnqChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraLineNewEnqChart.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ultraLineNewEnqChart.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraLineNewEnqChart.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraLineNewEnqChart.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.Y.LineColor = System.Drawing.Color.DimGray
        Me.ultraLineNewEnqChart.Axis.Y.LineThickness = 1
        Me.ultraLineNewEnqChart.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraLineNewEnqChart.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.Y.MajorGridLines.Visible = False
        Me.ultraLineNewEnqChart.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraLineNewEnqChart.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.Y.MinorGridLines.Visible = False
        Me.ultraLineNewEnqChart.Axis.Y.TickmarkInterval = 1.0R
        Me.ultraLineNewEnqChart.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ultraLineNewEnqChart.Axis.Y.Visible = True
        Me.ultraLineNewEnqChart.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraLineNewEnqChart.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ultraLineNewEnqChart.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraLineNewEnqChart.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ultraLineNewEnqChart.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraLineNewEnqChart.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraLineNewEnqChart.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraLineNewEnqChart.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.Y2.MajorGridLines.Visible = True
        Me.ultraLineNewEnqChart.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraLineNewEnqChart.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.Y2.MinorGridLines.Visible = False
        Me.ultraLineNewEnqChart.Axis.Y2.Visible = False
        Me.ultraLineNewEnqChart.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraLineNewEnqChart.Axis.Z.Labels.ItemFormatString = ""
        Me.ultraLineNewEnqChart.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraLineNewEnqChart.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraLineNewEnqChart.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraLineNewEnqChart.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraLineNewEnqChart.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.Z.MajorGridLines.Visible = True
        Me.ultraLineNewEnqChart.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraLineNewEnqChart.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.Z.MinorGridLines.Visible = False
        Me.ultraLineNewEnqChart.Axis.Z.Visible = False
        Me.ultraLineNewEnqChart.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraLineNewEnqChart.Axis.Z2.Labels.ItemFormatString = ""
        Me.ultraLineNewEnqChart.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraLineNewEnqChart.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraLineNewEnqChart.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraLineNewEnqChart.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraLineNewEnqChart.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.Z2.MajorGridLines.Visible = True
        Me.ultraLineNewEnqChart.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraLineNewEnqChart.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraLineNewEnqChart.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraLineNewEnqChart.Axis.Z2.MinorGridLines.Visible = False
        Me.ultraLineNewEnqChart.Axis.Z2.Visible = False
        Me.ultraLineNewEnqChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ultraLineNewEnqChart.Border.Color = System.Drawing.Color.Silver
        Me.ultraLineNewEnqChart.Border.CornerRadius = 15
        Me.ultraLineNewEnqChart.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ultraLineNewEnqChart.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        Me.ultraLineNewEnqChart.Data.ZeroAligned = True
        Me.ultraLineNewEnqChart.EmptyChartText = "Data Not Available. "
        Me.ultraLineNewEnqChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraLineNewEnqChart.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Top
        ChartTextAppearance4.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance4.Column = -2
        ChartTextAppearance4.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance4.Row = -2
        ChartTextAppearance4.VerticalAlign = System.Drawing.StringAlignment.Far
        ChartTextAppearance4.Visible = True
        LineChartAppearance1.ChartText.Add(ChartTextAppearance4)
        LineChartAppearance1.HighLightLines = True
        Me.ultraLineNewEnqChart.LineChart = LineChartAppearance1
        Me.ultraLineNewEnqChart.Location = New System.Drawing.Point(10, 21)
        Me.ultraLineNewEnqChart.Margin = New System.Windows.Forms.Padding(5)
        Me.ultraLineNewEnqChart.Name = "ultraLineNewEnqChart"
        Me.ultraLineNewEnqChart.Size = New System.Drawing.Size(981, 235)
        Me.ultraLineNewEnqChart.TabIndex = 15
        Me.ultraLineNewEnqChart.TitleBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraLineNewEnqChart.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraLineNewEnqChart.TitleBottom.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ultraLineNewEnqChart.TitleBottom.Text = "New Enquiry"
        Me.ultraLineNewEnqChart.TitleBottom.Visible = False
        Me.ultraLineNewEnqChart.TitleRight.Text = "New Enquiry"
        Me.ultraLineNewEnqChart.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.tabSource)
        Me.TabControl3.Controls.Add(Me.tabProduct)
        Me.TabControl3.Location = New System.Drawing.Point(6, 258)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(996, 412)
        Me.TabControl3.TabIndex = 14
        Me.TabControl3.TabStop = False
        '
        'tabSource
        '
        Me.tabSource.BackColor = System.Drawing.Color.White
        Me.tabSource.Controls.Add(Me.ultralblHeadType)
        Me.tabSource.Controls.Add(Me.grdSource)
        Me.tabSource.Controls.Add(Me.ultraSourceChart)
        Me.tabSource.Location = New System.Drawing.Point(4, 22)
        Me.tabSource.Name = "tabSource"
        Me.tabSource.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSource.Size = New System.Drawing.Size(988, 386)
        Me.tabSource.TabIndex = 0
        Me.tabSource.Text = "Source"
        '
        'ultralblHeadType
        '
        Appearance4.BackColor = System.Drawing.Color.Silver
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Appearance4.FontData.BoldAsString = "True"
        Appearance4.FontData.Name = "Tahoma"
        Appearance4.FontData.SizeInPoints = 8.25!
        Appearance4.ForeColor = System.Drawing.Color.DimGray
        Appearance4.TextVAlignAsString = "Middle"
        Me.ultralblHeadType.Appearance = Appearance4
        Me.ultralblHeadType.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.Raised
        Me.ultralblHeadType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultralblHeadType.Location = New System.Drawing.Point(555, 7)
        Me.ultralblHeadType.Name = "ultralblHeadType"
        Me.ultralblHeadType.Size = New System.Drawing.Size(336, 23)
        Me.ultralblHeadType.TabIndex = 45
        Me.ultralblHeadType.Text = "Source                                                         Count                %"
        '
        'grdSource
        '
        Me.grdSource.AllowUserToAddRows = False
        Me.grdSource.AllowUserToDeleteRows = False
        Me.grdSource.AllowUserToResizeColumns = False
        Me.grdSource.AllowUserToResizeRows = False
        Me.grdSource.BackgroundColor = System.Drawing.Color.White
        Me.grdSource.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdSource.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSource.GridColor = System.Drawing.Color.DarkGray
        Me.grdSource.Location = New System.Drawing.Point(555, 7)
        Me.grdSource.Name = "grdSource"
        Me.grdSource.ReadOnly = True
        Me.grdSource.RowHeadersVisible = False
        Me.grdSource.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdSource.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSource.Size = New System.Drawing.Size(336, 363)
        Me.grdSource.TabIndex = 2
        '
        'ultraSourceChart
        '
        Me.ultraSourceChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ultraSourceChart.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement4.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement4.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ultraSourceChart.Axis.PE = PaintElement4
        Me.ultraSourceChart.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraSourceChart.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ultraSourceChart.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ultraSourceChart.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraSourceChart.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraSourceChart.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.X.MajorGridLines.Visible = True
        Me.ultraSourceChart.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraSourceChart.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.X.MinorGridLines.Visible = False
        Me.ultraSourceChart.Axis.X.Visible = True
        Me.ultraSourceChart.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraSourceChart.Axis.X2.Labels.ItemFormatString = ""
        Me.ultraSourceChart.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ultraSourceChart.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraSourceChart.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraSourceChart.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.X2.MajorGridLines.Visible = True
        Me.ultraSourceChart.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraSourceChart.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.X2.MinorGridLines.Visible = False
        Me.ultraSourceChart.Axis.X2.Visible = False
        Me.ultraSourceChart.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraSourceChart.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ultraSourceChart.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ultraSourceChart.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.ultraSourceChart.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraSourceChart.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.Y.MajorGridLines.Visible = True
        Me.ultraSourceChart.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraSourceChart.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.Y.MinorGridLines.Visible = False
        Me.ultraSourceChart.Axis.Y.Visible = True
        Me.ultraSourceChart.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraSourceChart.Axis.Y2.Labels.ItemFormatString = ""
        Me.ultraSourceChart.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ultraSourceChart.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraSourceChart.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraSourceChart.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.Y2.MajorGridLines.Visible = True
        Me.ultraSourceChart.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraSourceChart.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.Y2.MinorGridLines.Visible = False
        Me.ultraSourceChart.Axis.Y2.Visible = False
        Me.ultraSourceChart.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraSourceChart.Axis.Z.Labels.ItemFormatString = ""
        Me.ultraSourceChart.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraSourceChart.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraSourceChart.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.Z.MajorGridLines.Visible = True
        Me.ultraSourceChart.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraSourceChart.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.Z.MinorGridLines.Visible = False
        Me.ultraSourceChart.Axis.Z.Visible = False
        Me.ultraSourceChart.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraSourceChart.Axis.Z2.Labels.ItemFormatString = ""
        Me.ultraSourceChart.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ultraSourceChart.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ultraSourceChart.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ultraSourceChart.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ultraSourceChart.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.Z2.MajorGridLines.Visible = True
        Me.ultraSourceChart.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ultraSourceChart.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ultraSourceChart.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ultraSourceChart.Axis.Z2.MinorGridLines.Visible = False
        Me.ultraSourceChart.Axis.Z2.Visible = False
        Me.ultraSourceChart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ultraSourceChart.Border.Color = System.Drawing.Color.Silver
        Me.ultraSourceChart.Border.CornerRadius = 15
        Me.ultraSourceChart.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ultraSourceChart.ColorModel.Scaling = Infragistics.UltraChart.Shared.Styles.ColorScaling.Random
        Me.ultraSourceChart.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        GradientEffect3.Coloring = Infragistics.UltraChart.Shared.Styles.GradientColoringStyle.Darken
        Me.ultraSourceChart.Effects.Effects.Add(GradientEffect3)
        Me.ultraSourceChart.EmptyChartText = "Data Not Available. "
        Me.ultraSourceChart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultraSourceChart.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ultraSourceChart.Legend.BorderColor = System.Drawing.Color.Transparent
        Me.ultraSourceChart.Legend.BorderThickness = 0
        Me.ultraSourceChart.Legend.Visible = True
        Me.ultraSourceChart.Location = New System.Drawing.Point(5, 6)
        Me.ultraSourceChart.Name = "ultraSourceChart"
        ChartTextAppearance3.ChartTextFont = New System.Drawing.Font("Arial", 7.0!)
        ChartTextAppearance3.Column = -2
        ChartTextAppearance3.ItemFormatString = "<DATA_VALUE:00>"
        ChartTextAppearance3.Row = -2
        ChartTextAppearance3.VerticalAlign = System.Drawing.StringAlignment.Near
        ChartTextAppearance3.Visible = True
        PieChartAppearance3.ChartText.Add(ChartTextAppearance3)
        PieChartAppearance3.RadiusFactor = 88
        Me.ultraSourceChart.PieChart = PieChartAppearance3
        Me.ultraSourceChart.Size = New System.Drawing.Size(530, 369)
        Me.ultraSourceChart.TabIndex = 0
        Me.ultraSourceChart.TitleBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ultraSourceChart.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ultraSourceChart.TitleBottom.Text = "Enquiry Source"
        Me.ultraSourceChart.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        View3DAppearance1.Scale = 66.0!
        Me.ultraSourceChart.Transform3D = View3DAppearance1
        '
        'tabProduct
        '
        Me.tabProduct.BackColor = System.Drawing.Color.White
        Me.tabProduct.Controls.Add(Me.UltraTabControl1)
        Me.tabProduct.Location = New System.Drawing.Point(4, 22)
        Me.tabProduct.Name = "tabProduct"
        Me.tabProduct.Padding = New System.Windows.Forms.Padding(3)
        Me.tabProduct.Size = New System.Drawing.Size(988, 386)
        Me.tabProduct.TabIndex = 1
        Me.tabProduct.Text = "Product       "
        Me.tabProduct.UseVisualStyleBackColor = True
        '
        'UltraTabControl1
        '
        Appearance5.BackColor = System.Drawing.Color.White
        Me.UltraTabControl1.Appearance = Appearance5
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Location = New System.Drawing.Point(2, 10)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(985, 382)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Me.UltraTabControl1.TabIndex = 1
        Me.UltraTabControl1.TabOrientation = Infragistics.Win.UltraWinTabs.TabOrientation.LeftTop
        Appearance6.BackColor = System.Drawing.Color.White
        UltraTab1.Appearance = Appearance6
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Count"
        Appearance7.BackColor = System.Drawing.Color.White
        UltraTab2.Appearance = Appearance7
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Value"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(964, 380)
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(964, 380)
        '
        'ultralblHeadTypeEnquiry
        '
        Appearance8.BackColor = System.Drawing.Color.Silver
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.FontData.Name = "Tahoma"
        Appearance8.FontData.SizeInPoints = 8.25!
        Appearance8.ForeColor = System.Drawing.Color.DimGray
        Appearance8.TextHAlignAsString = "Center"
        Appearance8.TextVAlignAsString = "Middle"
        Me.ultralblHeadTypeEnquiry.Appearance = Appearance8
        Me.ultralblHeadTypeEnquiry.Location = New System.Drawing.Point(0, 3)
        Me.ultralblHeadTypeEnquiry.Name = "ultralblHeadTypeEnquiry"
        Me.ultralblHeadTypeEnquiry.Size = New System.Drawing.Size(1002, 23)
        Me.ultralblHeadTypeEnquiry.TabIndex = 4
        Me.ultralblHeadTypeEnquiry.Text = "Open Enquiry Overview"
        '
        'tabFollowup
        '
        Me.tabFollowup.BackColor = System.Drawing.Color.White
        Me.tabFollowup.Controls.Add(Me.TabControl1)
        Me.tabFollowup.Controls.Add(Me.grdEnquiry)
        Me.tabFollowup.Controls.Add(Me.ultraLblHeadChart)
        Me.tabFollowup.Location = New System.Drawing.Point(4, 22)
        Me.tabFollowup.Name = "tabFollowup"
        Me.tabFollowup.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFollowup.Size = New System.Drawing.Size(1005, 666)
        Me.tabFollowup.TabIndex = 1
        Me.tabFollowup.Text = "Followup "
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpContactDetails)
        Me.TabControl1.Controls.Add(Me.tpProductDetails)
        Me.TabControl1.Controls.Add(Me.tpFollowup)
        Me.TabControl1.Location = New System.Drawing.Point(3, 222)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(865, 451)
        Me.TabControl1.TabIndex = 619
        Me.TabControl1.TabStop = False
        '
        'tpContactDetails
        '
        Me.tpContactDetails.BackColor = System.Drawing.Color.White
        Me.tpContactDetails.Controls.Add(Me.txtPriority)
        Me.tpContactDetails.Controls.Add(Me.txtSource)
        Me.tpContactDetails.Controls.Add(Me.txtRegion)
        Me.tpContactDetails.Controls.Add(Me.txtCustomerType)
        Me.tpContactDetails.Controls.Add(Me.txtTime)
        Me.tpContactDetails.Controls.Add(Me.txtDate)
        Me.tpContactDetails.Controls.Add(Me.txtStatus)
        Me.tpContactDetails.Controls.Add(Me.lblStatus)
        Me.tpContactDetails.Controls.Add(Me.cboPromoNo)
        Me.tpContactDetails.Controls.Add(Me.txtRemarks)
        Me.tpContactDetails.Controls.Add(Me.txtAttendedBy)
        Me.tpContactDetails.Controls.Add(Me.txtReferredBy)
        Me.tpContactDetails.Controls.Add(Me.lblAttendedBy)
        Me.tpContactDetails.Controls.Add(Me.lblSource)
        Me.tpContactDetails.Controls.Add(Me.lblPriority)
        Me.tpContactDetails.Controls.Add(Me.lblReferredby)
        Me.tpContactDetails.Controls.Add(Me.lblPromoNo)
        Me.tpContactDetails.Controls.Add(Me.lblRemarks)
        Me.tpContactDetails.Controls.Add(Me.lblCusname)
        Me.tpContactDetails.Controls.Add(Me.lblAddress)
        Me.tpContactDetails.Controls.Add(Me.Label6)
        Me.tpContactDetails.Controls.Add(Me.txtAmount)
        Me.tpContactDetails.Controls.Add(Me.Label4)
        Me.tpContactDetails.Controls.Add(Me.txtName)
        Me.tpContactDetails.Controls.Add(Me.txtWebsite)
        Me.tpContactDetails.Controls.Add(Me.txtEmailId)
        Me.tpContactDetails.Controls.Add(Me.txtMobileNo)
        Me.tpContactDetails.Controls.Add(Me.txtTelNo)
        Me.tpContactDetails.Controls.Add(Me.txtAddress)
        Me.tpContactDetails.Controls.Add(Me.txtContactPerson)
        Me.tpContactDetails.Controls.Add(Me.txtEnquiryNo)
        Me.tpContactDetails.Controls.Add(Me.lblCustType)
        Me.tpContactDetails.Controls.Add(Me.lblWebsite)
        Me.tpContactDetails.Controls.Add(Me.lblEmailId)
        Me.tpContactDetails.Controls.Add(Me.lblMobile)
        Me.tpContactDetails.Controls.Add(Me.lblTelephone)
        Me.tpContactDetails.Controls.Add(Me.lblContactPerson)
        Me.tpContactDetails.Controls.Add(Me.lblName)
        Me.tpContactDetails.Controls.Add(Me.lblEnqTime)
        Me.tpContactDetails.Controls.Add(Me.lblEnqDate)
        Me.tpContactDetails.Controls.Add(Me.lblEnquiryNo)
        Me.tpContactDetails.Location = New System.Drawing.Point(4, 22)
        Me.tpContactDetails.Name = "tpContactDetails"
        Me.tpContactDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tpContactDetails.Size = New System.Drawing.Size(857, 425)
        Me.tpContactDetails.TabIndex = 0
        Me.tpContactDetails.Text = "Enquiry Details"
        '
        'txtPriority
        '
        Me.txtPriority.BackColor = System.Drawing.Color.White
        Me.txtPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriority.Location = New System.Drawing.Point(467, 110)
        Me.txtPriority.MaxLength = 10
        Me.txtPriority.Name = "txtPriority"
        Me.txtPriority.ReadOnly = True
        Me.txtPriority.Size = New System.Drawing.Size(180, 21)
        Me.txtPriority.TabIndex = 125
        '
        'txtSource
        '
        Me.txtSource.BackColor = System.Drawing.Color.White
        Me.txtSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSource.Location = New System.Drawing.Point(467, 81)
        Me.txtSource.MaxLength = 10
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ReadOnly = True
        Me.txtSource.Size = New System.Drawing.Size(180, 21)
        Me.txtSource.TabIndex = 124
        '
        'txtRegion
        '
        Me.txtRegion.BackColor = System.Drawing.Color.White
        Me.txtRegion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegion.Location = New System.Drawing.Point(108, 338)
        Me.txtRegion.MaxLength = 10
        Me.txtRegion.Name = "txtRegion"
        Me.txtRegion.ReadOnly = True
        Me.txtRegion.Size = New System.Drawing.Size(218, 21)
        Me.txtRegion.TabIndex = 123
        '
        'txtCustomerType
        '
        Me.txtCustomerType.BackColor = System.Drawing.Color.White
        Me.txtCustomerType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerType.Location = New System.Drawing.Point(108, 311)
        Me.txtCustomerType.MaxLength = 10
        Me.txtCustomerType.Name = "txtCustomerType"
        Me.txtCustomerType.ReadOnly = True
        Me.txtCustomerType.Size = New System.Drawing.Size(218, 21)
        Me.txtCustomerType.TabIndex = 122
        '
        'txtTime
        '
        Me.txtTime.BackColor = System.Drawing.Color.White
        Me.txtTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTime.Location = New System.Drawing.Point(361, 25)
        Me.txtTime.MaxLength = 10
        Me.txtTime.Name = "txtTime"
        Me.txtTime.ReadOnly = True
        Me.txtTime.Size = New System.Drawing.Size(77, 21)
        Me.txtTime.TabIndex = 121
        '
        'txtDate
        '
        Me.txtDate.BackColor = System.Drawing.Color.White
        Me.txtDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.Location = New System.Drawing.Point(237, 25)
        Me.txtDate.MaxLength = 10
        Me.txtDate.Name = "txtDate"
        Me.txtDate.ReadOnly = True
        Me.txtDate.Size = New System.Drawing.Size(77, 21)
        Me.txtDate.TabIndex = 120
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.Color.White
        Me.txtStatus.Location = New System.Drawing.Point(469, 260)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(179, 20)
        Me.txtStatus.TabIndex = 25
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(404, 266)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(37, 13)
        Me.lblStatus.TabIndex = 119
        Me.lblStatus.Text = "Status"
        '
        'cboPromoNo
        '
        Me.cboPromoNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPromoNo.FormattingEnabled = True
        Me.cboPromoNo.Location = New System.Drawing.Point(469, 287)
        Me.cboPromoNo.Name = "cboPromoNo"
        Me.cboPromoNo.Size = New System.Drawing.Size(127, 21)
        Me.cboPromoNo.TabIndex = 107
        Me.cboPromoNo.Visible = False
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.Location = New System.Drawing.Point(468, 191)
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ReadOnly = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(179, 64)
        Me.txtRemarks.TabIndex = 24
        '
        'txtAttendedBy
        '
        Me.txtAttendedBy.BackColor = System.Drawing.Color.White
        Me.txtAttendedBy.Location = New System.Drawing.Point(467, 165)
        Me.txtAttendedBy.MaxLength = 50
        Me.txtAttendedBy.Name = "txtAttendedBy"
        Me.txtAttendedBy.ReadOnly = True
        Me.txtAttendedBy.Size = New System.Drawing.Size(180, 20)
        Me.txtAttendedBy.TabIndex = 23
        '
        'txtReferredBy
        '
        Me.txtReferredBy.BackColor = System.Drawing.Color.White
        Me.txtReferredBy.Location = New System.Drawing.Point(467, 138)
        Me.txtReferredBy.MaxLength = 50
        Me.txtReferredBy.Name = "txtReferredBy"
        Me.txtReferredBy.ReadOnly = True
        Me.txtReferredBy.Size = New System.Drawing.Size(180, 20)
        Me.txtReferredBy.TabIndex = 22
        '
        'lblAttendedBy
        '
        Me.lblAttendedBy.AutoSize = True
        Me.lblAttendedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendedBy.Location = New System.Drawing.Point(404, 170)
        Me.lblAttendedBy.Name = "lblAttendedBy"
        Me.lblAttendedBy.Size = New System.Drawing.Size(67, 13)
        Me.lblAttendedBy.TabIndex = 102
        Me.lblAttendedBy.Text = "Attended By"
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSource.Location = New System.Drawing.Point(404, 87)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(40, 13)
        Me.lblSource.TabIndex = 101
        Me.lblSource.Text = "Source"
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(404, 114)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(41, 13)
        Me.lblPriority.TabIndex = 103
        Me.lblPriority.Text = "Priority"
        '
        'lblReferredby
        '
        Me.lblReferredby.AutoSize = True
        Me.lblReferredby.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferredby.Location = New System.Drawing.Point(404, 141)
        Me.lblReferredby.Name = "lblReferredby"
        Me.lblReferredby.Size = New System.Drawing.Size(65, 13)
        Me.lblReferredby.TabIndex = 104
        Me.lblReferredby.Text = "Referred By"
        '
        'lblPromoNo
        '
        Me.lblPromoNo.AutoSize = True
        Me.lblPromoNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromoNo.Location = New System.Drawing.Point(404, 290)
        Me.lblPromoNo.Name = "lblPromoNo"
        Me.lblPromoNo.Size = New System.Drawing.Size(57, 13)
        Me.lblPromoNo.TabIndex = 105
        Me.lblPromoNo.Text = "Promo No."
        Me.lblPromoNo.Visible = False
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.Location = New System.Drawing.Point(404, 194)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 106
        Me.lblRemarks.Text = "Remarks"
        '
        'lblCusname
        '
        Me.lblCusname.BackColor = System.Drawing.Color.Transparent
        Me.lblCusname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCusname.Location = New System.Drawing.Point(108, 64)
        Me.lblCusname.Name = "lblCusname"
        Me.lblCusname.Size = New System.Drawing.Size(219, 19)
        Me.lblCusname.TabIndex = 94
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(24, 141)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblAddress.TabIndex = 68
        Me.lblAddress.Text = "Address"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 341)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 91
        Me.Label6.Text = "Region"
        '
        'txtAmount
        '
        Me.txtAmount.BackColor = System.Drawing.Color.White
        Me.txtAmount.Location = New System.Drawing.Point(107, 363)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.Size = New System.Drawing.Size(219, 20)
        Me.txtAmount.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 370)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 88
        Me.Label4.Text = "Amount"
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.Location = New System.Drawing.Point(108, 84)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(219, 20)
        Me.txtName.TabIndex = 1
        '
        'txtWebsite
        '
        Me.txtWebsite.BackColor = System.Drawing.Color.White
        Me.txtWebsite.Location = New System.Drawing.Point(108, 285)
        Me.txtWebsite.MaxLength = 50
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.ReadOnly = True
        Me.txtWebsite.Size = New System.Drawing.Size(219, 20)
        Me.txtWebsite.TabIndex = 8
        '
        'txtEmailId
        '
        Me.txtEmailId.BackColor = System.Drawing.Color.White
        Me.txtEmailId.Location = New System.Drawing.Point(108, 259)
        Me.txtEmailId.MaxLength = 255
        Me.txtEmailId.Name = "txtEmailId"
        Me.txtEmailId.ReadOnly = True
        Me.txtEmailId.Size = New System.Drawing.Size(219, 20)
        Me.txtEmailId.TabIndex = 7
        '
        'txtMobileNo
        '
        Me.txtMobileNo.BackColor = System.Drawing.Color.White
        Me.txtMobileNo.Location = New System.Drawing.Point(108, 233)
        Me.txtMobileNo.MaxLength = 255
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.ReadOnly = True
        Me.txtMobileNo.Size = New System.Drawing.Size(219, 20)
        Me.txtMobileNo.TabIndex = 6
        '
        'txtTelNo
        '
        Me.txtTelNo.BackColor = System.Drawing.Color.White
        Me.txtTelNo.Location = New System.Drawing.Point(108, 207)
        Me.txtTelNo.MaxLength = 255
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.ReadOnly = True
        Me.txtTelNo.Size = New System.Drawing.Size(219, 20)
        Me.txtTelNo.TabIndex = 5
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Location = New System.Drawing.Point(108, 136)
        Me.txtAddress.MaxLength = 255
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ReadOnly = True
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(219, 67)
        Me.txtAddress.TabIndex = 4
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BackColor = System.Drawing.Color.White
        Me.txtContactPerson.Location = New System.Drawing.Point(108, 110)
        Me.txtContactPerson.MaxLength = 50
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.ReadOnly = True
        Me.txtContactPerson.Size = New System.Drawing.Size(219, 20)
        Me.txtContactPerson.TabIndex = 3
        '
        'txtEnquiryNo
        '
        Me.txtEnquiryNo.BackColor = System.Drawing.Color.White
        Me.txtEnquiryNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnquiryNo.Location = New System.Drawing.Point(111, 25)
        Me.txtEnquiryNo.MaxLength = 10
        Me.txtEnquiryNo.Name = "txtEnquiryNo"
        Me.txtEnquiryNo.ReadOnly = True
        Me.txtEnquiryNo.Size = New System.Drawing.Size(77, 21)
        Me.txtEnquiryNo.TabIndex = 76
        '
        'lblCustType
        '
        Me.lblCustType.AutoSize = True
        Me.lblCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustType.Location = New System.Drawing.Point(21, 317)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Size = New System.Drawing.Size(77, 13)
        Me.lblCustType.TabIndex = 73
        Me.lblCustType.Text = "CustomerType"
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(21, 290)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(46, 13)
        Me.lblWebsite.TabIndex = 72
        Me.lblWebsite.Text = "Website"
        '
        'lblEmailId
        '
        Me.lblEmailId.AutoSize = True
        Me.lblEmailId.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailId.Location = New System.Drawing.Point(22, 264)
        Me.lblEmailId.Name = "lblEmailId"
        Me.lblEmailId.Size = New System.Drawing.Size(44, 13)
        Me.lblEmailId.TabIndex = 71
        Me.lblEmailId.Text = "Email Id"
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.Location = New System.Drawing.Point(21, 238)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(57, 13)
        Me.lblMobile.TabIndex = 70
        Me.lblMobile.Text = "Mobile No."
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelephone.Location = New System.Drawing.Point(21, 212)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(77, 13)
        Me.lblTelephone.TabIndex = 69
        Me.lblTelephone.Text = "Telephone No."
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactPerson.Location = New System.Drawing.Point(21, 113)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(81, 13)
        Me.lblContactPerson.TabIndex = 67
        Me.lblContactPerson.Text = "Contact Person"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(21, 87)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(34, 13)
        Me.lblName.TabIndex = 66
        Me.lblName.Text = "Name"
        '
        'lblEnqTime
        '
        Me.lblEnqTime.AutoSize = True
        Me.lblEnqTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqTime.Location = New System.Drawing.Point(330, 25)
        Me.lblEnqTime.Name = "lblEnqTime"
        Me.lblEnqTime.Size = New System.Drawing.Size(29, 13)
        Me.lblEnqTime.TabIndex = 65
        Me.lblEnqTime.Text = "Time"
        '
        'lblEnqDate
        '
        Me.lblEnqDate.AutoSize = True
        Me.lblEnqDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqDate.Location = New System.Drawing.Point(201, 25)
        Me.lblEnqDate.Name = "lblEnqDate"
        Me.lblEnqDate.Size = New System.Drawing.Size(30, 13)
        Me.lblEnqDate.TabIndex = 64
        Me.lblEnqDate.Text = "Date"
        '
        'lblEnquiryNo
        '
        Me.lblEnquiryNo.AutoSize = True
        Me.lblEnquiryNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnquiryNo.Location = New System.Drawing.Point(24, 25)
        Me.lblEnquiryNo.Name = "lblEnquiryNo"
        Me.lblEnquiryNo.Size = New System.Drawing.Size(59, 13)
        Me.lblEnquiryNo.TabIndex = 63
        Me.lblEnquiryNo.Text = "Enquiry No"
        '
        'tpProductDetails
        '
        Me.tpProductDetails.BackColor = System.Drawing.Color.White
        Me.tpProductDetails.Controls.Add(Me.grdProductDetail)
        Me.tpProductDetails.Controls.Add(Me.lblProductDetails)
        Me.tpProductDetails.Location = New System.Drawing.Point(4, 22)
        Me.tpProductDetails.Name = "tpProductDetails"
        Me.tpProductDetails.Size = New System.Drawing.Size(857, 425)
        Me.tpProductDetails.TabIndex = 2
        Me.tpProductDetails.Text = "Product Details"
        '
        'grdProductDetail
        '
        Me.grdProductDetail.AllowUserToAddRows = False
        Me.grdProductDetail.AllowUserToDeleteRows = False
        Me.grdProductDetail.AllowUserToOrderColumns = True
        Me.grdProductDetail.AllowUserToResizeColumns = False
        Me.grdProductDetail.AllowUserToResizeRows = False
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        Me.grdProductDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdProductDetail.BackgroundColor = System.Drawing.Color.White
        Me.grdProductDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdProductDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdProductDetail.EnableHeadersVisualStyles = False
        Me.grdProductDetail.GridColor = System.Drawing.Color.LightSteelBlue
        Me.grdProductDetail.Location = New System.Drawing.Point(17, 44)
        Me.grdProductDetail.MultiSelect = False
        Me.grdProductDetail.Name = "grdProductDetail"
        Me.grdProductDetail.ReadOnly = True
        Me.grdProductDetail.RowHeadersVisible = False
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        Me.grdProductDetail.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdProductDetail.RowTemplate.Height = 18
        Me.grdProductDetail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProductDetail.Size = New System.Drawing.Size(462, 231)
        Me.grdProductDetail.TabIndex = 602
        Me.grdProductDetail.TabStop = False
        '
        'lblProductDetails
        '
        Me.lblProductDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblProductDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductDetails.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblProductDetails.Location = New System.Drawing.Point(17, 23)
        Me.lblProductDetails.Name = "lblProductDetails"
        Me.lblProductDetails.Size = New System.Drawing.Size(462, 18)
        Me.lblProductDetails.TabIndex = 38
        Me.lblProductDetails.Text = "Product Details"
        '
        'tpFollowup
        '
        Me.tpFollowup.BackColor = System.Drawing.Color.White
        Me.tpFollowup.Controls.Add(Me.grpboxNextFollowupDetails)
        Me.tpFollowup.Controls.Add(Me.grdFollowUp)
        Me.tpFollowup.Controls.Add(Me.Label1)
        Me.tpFollowup.Location = New System.Drawing.Point(4, 22)
        Me.tpFollowup.Name = "tpFollowup"
        Me.tpFollowup.Size = New System.Drawing.Size(857, 425)
        Me.tpFollowup.TabIndex = 3
        Me.tpFollowup.Text = "Follow Up"
        '
        'grpboxNextFollowupDetails
        '
        Me.grpboxNextFollowupDetails.Controls.Add(Me.txtNextFollowupTime)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.txtNextFollowupRemarks)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.txtNextFollowupDate)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.Label18)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.Label17)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.Label9)
        Me.grpboxNextFollowupDetails.Location = New System.Drawing.Point(22, 206)
        Me.grpboxNextFollowupDetails.Name = "grpboxNextFollowupDetails"
        Me.grpboxNextFollowupDetails.Size = New System.Drawing.Size(532, 98)
        Me.grpboxNextFollowupDetails.TabIndex = 61
        Me.grpboxNextFollowupDetails.TabStop = False
        Me.grpboxNextFollowupDetails.Text = "Next Followup Details"
        '
        'txtNextFollowupTime
        '
        Me.txtNextFollowupTime.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupTime.Location = New System.Drawing.Point(68, 54)
        Me.txtNextFollowupTime.MaxLength = 50
        Me.txtNextFollowupTime.Name = "txtNextFollowupTime"
        Me.txtNextFollowupTime.ReadOnly = True
        Me.txtNextFollowupTime.Size = New System.Drawing.Size(111, 20)
        Me.txtNextFollowupTime.TabIndex = 63
        '
        'txtNextFollowupRemarks
        '
        Me.txtNextFollowupRemarks.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupRemarks.Location = New System.Drawing.Point(254, 24)
        Me.txtNextFollowupRemarks.MaxLength = 50
        Me.txtNextFollowupRemarks.Multiline = True
        Me.txtNextFollowupRemarks.Name = "txtNextFollowupRemarks"
        Me.txtNextFollowupRemarks.ReadOnly = True
        Me.txtNextFollowupRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNextFollowupRemarks.Size = New System.Drawing.Size(202, 65)
        Me.txtNextFollowupRemarks.TabIndex = 62
        '
        'txtNextFollowupDate
        '
        Me.txtNextFollowupDate.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupDate.Location = New System.Drawing.Point(68, 24)
        Me.txtNextFollowupDate.MaxLength = 50
        Me.txtNextFollowupDate.Name = "txtNextFollowupDate"
        Me.txtNextFollowupDate.ReadOnly = True
        Me.txtNextFollowupDate.Size = New System.Drawing.Size(111, 20)
        Me.txtNextFollowupDate.TabIndex = 59
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(17, 57)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 13)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "Time"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(200, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "Remarks"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = " Date"
        '
        'grdFollowUp
        '
        Me.grdFollowUp.AllowUserToAddRows = False
        Me.grdFollowUp.AllowUserToDeleteRows = False
        Me.grdFollowUp.AllowUserToResizeColumns = False
        Me.grdFollowUp.AllowUserToResizeRows = False
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        Me.grdFollowUp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdFollowUp.BackgroundColor = System.Drawing.Color.White
        Me.grdFollowUp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFollowUp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdFollowUp.ColumnHeadersHeight = 20
        Me.grdFollowUp.EnableHeadersVisualStyles = False
        Me.grdFollowUp.GridColor = System.Drawing.Color.LightSteelBlue
        Me.grdFollowUp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdFollowUp.Location = New System.Drawing.Point(22, 41)
        Me.grdFollowUp.MultiSelect = False
        Me.grdFollowUp.Name = "grdFollowUp"
        Me.grdFollowUp.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFollowUp.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdFollowUp.RowHeadersVisible = False
        Me.grdFollowUp.RowHeadersWidth = 15
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.White
        Me.grdFollowUp.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdFollowUp.RowTemplate.Height = 18
        Me.grdFollowUp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFollowUp.Size = New System.Drawing.Size(806, 157)
        Me.grdFollowUp.TabIndex = 59
        Me.grdFollowUp.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(257, 18)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Followup Details"
        '
        'grdEnquiry
        '
        Me.grdEnquiry.AllowUserToAddRows = False
        Me.grdEnquiry.AllowUserToDeleteRows = False
        Me.grdEnquiry.AllowUserToOrderColumns = True
        Me.grdEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.White
        Me.grdEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grdEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdEnquiry.ColumnHeadersHeight = 20
        Me.grdEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdEnquiry.EnableHeadersVisualStyles = False
        Me.grdEnquiry.GridColor = System.Drawing.Color.LightSteelBlue
        Me.grdEnquiry.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdEnquiry.Location = New System.Drawing.Point(6, 22)
        Me.grdEnquiry.MultiSelect = False
        Me.grdEnquiry.Name = "grdEnquiry"
        Me.grdEnquiry.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEnquiry.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grdEnquiry.RowHeadersVisible = False
        Me.grdEnquiry.RowHeadersWidth = 15
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.RoyalBlue
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.White
        Me.grdEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.grdEnquiry.RowTemplate.Height = 18
        Me.grdEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEnquiry.Size = New System.Drawing.Size(857, 194)
        Me.grdEnquiry.TabIndex = 618
        Me.grdEnquiry.TabStop = False
        '
        'ultraLblHeadChart
        '
        Appearance9.BackColor = System.Drawing.Color.Silver
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.FontData.Name = "Tahoma"
        Appearance9.FontData.SizeInPoints = 8.25!
        Appearance9.ForeColor = System.Drawing.Color.DimGray
        Appearance9.TextHAlignAsString = "Center"
        Appearance9.TextVAlignAsString = "Middle"
        Me.ultraLblHeadChart.Appearance = Appearance9
        Me.ultraLblHeadChart.Dock = System.Windows.Forms.DockStyle.Top
        Me.ultraLblHeadChart.Location = New System.Drawing.Point(3, 3)
        Me.ultraLblHeadChart.Name = "ultraLblHeadChart"
        Me.ultraLblHeadChart.Size = New System.Drawing.Size(999, 23)
        Me.ultraLblHeadChart.TabIndex = 617
        Me.ultraLblHeadChart.Text = "Open Enquiry Overview"
        '
        'UltraDockManager1
        '
        DockAreaPane1.DockedBefore = New System.Guid("85303789-adba-47fb-9470-da285b6c03f1")
        DockableControlPane1.Control = Me.treeviewDashBoard
        DockableControlPane1.FlyoutSize = New System.Drawing.Size(129, -1)
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(88, 34, 121, 97)
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "Dash Board"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Size = New System.Drawing.Size(152, 746)
        DockAreaPane2.DefaultPaneSettings.ShowCaption = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Control = Me.panelDashBoard
        DockableControlPane2.OriginalControlBounds = New System.Drawing.Rectangle(286, 69, 200, 100)
        DockableControlPane2.Size = New System.Drawing.Size(100, 100)
        DockableControlPane2.Text = "panelDashBoard"
        DockAreaPane2.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane2})
        DockAreaPane2.Size = New System.Drawing.Size(873, 746)
        DockAreaPane2.UnfilledSize = New System.Drawing.Size(1006, 746)
        Me.UltraDockManager1.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1, DockAreaPane2})
        Me.UltraDockManager1.HostControl = Me
        Me.UltraDockManager1.LayoutStyle = Infragistics.Win.UltraWinDock.DockAreaLayoutStyle.FillContainer
        Me.UltraDockManager1.ShowCloseButton = False
        Appearance10.BackColor = System.Drawing.Color.DarkGray
        Appearance10.BorderColor = System.Drawing.Color.DarkGray
        Me.UltraDockManager1.SplitterBarAppearance = Appearance10
        Me.UltraDockManager1.SplitterBarWidth = 3
        Me.UltraDockManager1.UnpinnedTabStyle = Infragistics.Win.UltraWinTabs.TabStyle.VisualStudio2005
        Me.UltraDockManager1.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.VisualStudio2005
        '
        '_frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft
        '
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 0)
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft.Name = "_frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft"
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft.Owner = Me.UltraDockManager1
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 746)
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft.TabIndex = 0
        '
        '_frmDash_OpenEnquiryDetailUnpinnedTabAreaRight
        '
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaRight.Location = New System.Drawing.Point(1028, 0)
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaRight.Name = "_frmDash_OpenEnquiryDetailUnpinnedTabAreaRight"
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaRight.Owner = Me.UltraDockManager1
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 746)
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaRight.TabIndex = 1
        '
        '_frmDash_OpenEnquiryDetailUnpinnedTabAreaTop
        '
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 0)
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaTop.Name = "_frmDash_OpenEnquiryDetailUnpinnedTabAreaTop"
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaTop.Owner = Me.UltraDockManager1
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaTop.Size = New System.Drawing.Size(1028, 0)
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaTop.TabIndex = 2
        '
        '_frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom
        '
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 746)
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom.Name = "_frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom"
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom.Owner = Me.UltraDockManager1
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1028, 0)
        Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom.TabIndex = 3
        '
        '_frmDash_OpenEnquiryDetailAutoHideControl
        '
        Me._frmDash_OpenEnquiryDetailAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmDash_OpenEnquiryDetailAutoHideControl.Location = New System.Drawing.Point(22, 0)
        Me._frmDash_OpenEnquiryDetailAutoHideControl.Name = "_frmDash_OpenEnquiryDetailAutoHideControl"
        Me._frmDash_OpenEnquiryDetailAutoHideControl.Owner = Me.UltraDockManager1
        Me._frmDash_OpenEnquiryDetailAutoHideControl.Size = New System.Drawing.Size(132, 746)
        Me._frmDash_OpenEnquiryDetailAutoHideControl.TabIndex = 4
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.treeviewDashBoard)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.UltraDockManager1
        Me.DockableWindow1.Size = New System.Drawing.Size(152, 746)
        Me.DockableWindow1.TabIndex = 7
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 0)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.UltraDockManager1
        Me.WindowDockingArea1.Size = New System.Drawing.Size(155, 746)
        Me.WindowDockingArea1.TabIndex = 5
        '
        'WindowDockingArea2
        '
        Me.WindowDockingArea2.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea2.Location = New System.Drawing.Point(155, 0)
        Me.WindowDockingArea2.Name = "WindowDockingArea2"
        Me.WindowDockingArea2.Owner = Me.UltraDockManager1
        Me.WindowDockingArea2.Size = New System.Drawing.Size(873, 746)
        Me.WindowDockingArea2.TabIndex = 6
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.panelDashBoard)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.UltraDockManager1
        Me.DockableWindow2.Size = New System.Drawing.Size(873, 746)
        Me.DockableWindow2.TabIndex = 8
        '
        'frmDash_OpenEnquiryDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me._frmDash_OpenEnquiryDetailAutoHideControl)
        Me.Controls.Add(Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmDash_OpenEnquiryDetailUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea2)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Name = "frmDash_OpenEnquiryDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Open Enquiry Detail"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.ultraProdCountChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProductCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.ultraProductValueChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdProductValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDashBoard.ResumeLayout(False)
        CType(Me.ultraGrpboxHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraGrpboxHeader.ResumeLayout(False)
        Me.ultraGrpboxHeader.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.tabOverview.ResumeLayout(False)
        CType(Me.ultraLineNewEnqChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl3.ResumeLayout(False)
        Me.tabSource.ResumeLayout(False)
        CType(Me.grdSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraSourceChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabProduct.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.tabFollowup.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tpContactDetails.ResumeLayout(False)
        Me.tpContactDetails.PerformLayout()
        Me.tpProductDetails.ResumeLayout(False)
        CType(Me.grdProductDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpFollowup.ResumeLayout(False)
        Me.grpboxNextFollowupDetails.ResumeLayout(False)
        Me.grpboxNextFollowupDetails.PerformLayout()
        CType(Me.grdFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockableWindow1.ResumeLayout(False)
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.WindowDockingArea2.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
