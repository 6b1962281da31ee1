<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTeamDashboard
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tsDashboard = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tlpTeamDash = New System.Windows.Forms.TableLayoutPanel
        Me.grdRecentEnquiry = New System.Windows.Forms.DataGridView
        Me.grdPFFollowup = New System.Windows.Forms.DataGridView
        Me.grdEmpWiseOpenEnq = New System.Windows.Forms.DataGridView
        Me.ucSOE = New Infragistics.Win.UltraWinChart.UltraChart
        Me.grdRBEnquiry = New System.Windows.Forms.DataGridView
        Me.grdRecentDocuments = New System.Windows.Forms.DataGridView
        Me.lblPFFollowup = New System.Windows.Forms.Label
        Me.lblRecentEnquiry = New System.Windows.Forms.Label
        Me.lblRecBookedEnquiry = New System.Windows.Forms.Label
        Me.lblEmpWiseOpenEnq = New System.Windows.Forms.Label
        Me.lblRecentDoc = New System.Windows.Forms.Label
        Me.lblSOE = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblOrgange = New System.Windows.Forms.Label
        Me.lblEmp = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblEmo = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.lblDays = New System.Windows.Forms.Label
        Me.tsDashboard.SuspendLayout()
        CType(Me.grdRecentEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPFFollowup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEmpWiseOpenEnq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucSOE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRBEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRecentDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsDashboard
        '
        Me.tsDashboard.BackColor = System.Drawing.Color.White
        Me.tsDashboard.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsDashboard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsDashboard.Location = New System.Drawing.Point(0, 0)
        Me.tsDashboard.Name = "tsDashboard"
        Me.tsDashboard.Size = New System.Drawing.Size(1009, 36)
        Me.tsDashboard.TabIndex = 18
        Me.tsDashboard.Text = "ToolStrip"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.Image = My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tlpTeamDash
        '
        Me.tlpTeamDash.ColumnCount = 2
        Me.tlpTeamDash.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTeamDash.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTeamDash.Location = New System.Drawing.Point(950, 104)
        Me.tlpTeamDash.Name = "tlpTeamDash"
        Me.tlpTeamDash.RowCount = 3
        Me.tlpTeamDash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpTeamDash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpTeamDash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpTeamDash.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpTeamDash.Size = New System.Drawing.Size(43, 36)
        Me.tlpTeamDash.TabIndex = 0
        Me.tlpTeamDash.Visible = False
        '
        'grdRecentEnquiry
        '
        Me.grdRecentEnquiry.AllowUserToAddRows = False
        Me.grdRecentEnquiry.AllowUserToDeleteRows = False
        Me.grdRecentEnquiry.AllowUserToOrderColumns = True
        Me.grdRecentEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRecentEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdRecentEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdRecentEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRecentEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdRecentEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRecentEnquiry.EnableHeadersVisualStyles = False
        Me.grdRecentEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdRecentEnquiry.Location = New System.Drawing.Point(267, 124)
        Me.grdRecentEnquiry.MultiSelect = False
        Me.grdRecentEnquiry.Name = "grdRecentEnquiry"
        Me.grdRecentEnquiry.ReadOnly = True
        Me.grdRecentEnquiry.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRecentEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdRecentEnquiry.RowTemplate.Height = 18
        Me.grdRecentEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRecentEnquiry.Size = New System.Drawing.Size(254, 133)
        Me.grdRecentEnquiry.TabIndex = 35
        '
        'grdPFFollowup
        '
        Me.grdPFFollowup.AllowUserToAddRows = False
        Me.grdPFFollowup.AllowUserToDeleteRows = False
        Me.grdPFFollowup.AllowUserToOrderColumns = True
        Me.grdPFFollowup.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPFFollowup.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdPFFollowup.BackgroundColor = System.Drawing.Color.White
        Me.grdPFFollowup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPFFollowup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdPFFollowup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPFFollowup.EnableHeadersVisualStyles = False
        Me.grdPFFollowup.GridColor = System.Drawing.Color.Gray
        Me.grdPFFollowup.Location = New System.Drawing.Point(12, 124)
        Me.grdPFFollowup.MultiSelect = False
        Me.grdPFFollowup.Name = "grdPFFollowup"
        Me.grdPFFollowup.ReadOnly = True
        Me.grdPFFollowup.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPFFollowup.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdPFFollowup.RowTemplate.Height = 18
        Me.grdPFFollowup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPFFollowup.Size = New System.Drawing.Size(243, 133)
        Me.grdPFFollowup.TabIndex = 31
        '
        'grdEmpWiseOpenEnq
        '
        Me.grdEmpWiseOpenEnq.AllowUserToAddRows = False
        Me.grdEmpWiseOpenEnq.AllowUserToDeleteRows = False
        Me.grdEmpWiseOpenEnq.AllowUserToOrderColumns = True
        Me.grdEmpWiseOpenEnq.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmpWiseOpenEnq.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdEmpWiseOpenEnq.BackgroundColor = System.Drawing.Color.White
        Me.grdEmpWiseOpenEnq.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEmpWiseOpenEnq.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdEmpWiseOpenEnq.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEmpWiseOpenEnq.EnableHeadersVisualStyles = False
        Me.grdEmpWiseOpenEnq.GridColor = System.Drawing.Color.Gray
        Me.grdEmpWiseOpenEnq.Location = New System.Drawing.Point(12, 294)
        Me.grdEmpWiseOpenEnq.MultiSelect = False
        Me.grdEmpWiseOpenEnq.Name = "grdEmpWiseOpenEnq"
        Me.grdEmpWiseOpenEnq.ReadOnly = True
        Me.grdEmpWiseOpenEnq.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmpWiseOpenEnq.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdEmpWiseOpenEnq.RowTemplate.Height = 18
        Me.grdEmpWiseOpenEnq.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmpWiseOpenEnq.Size = New System.Drawing.Size(509, 167)
        Me.grdEmpWiseOpenEnq.TabIndex = 32
        '
        'ucSOE
        '
        Me.ucSOE.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucSOE.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucSOE.Axis.PE = PaintElement1
        Me.ucSOE.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucSOE.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucSOE.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucSOE.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucSOE.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.X.LineThickness = 1
        Me.ucSOE.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSOE.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.X.MajorGridLines.Visible = True
        Me.ucSOE.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSOE.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.X.MinorGridLines.Visible = False
        Me.ucSOE.Axis.X.TickmarkInterval = 0.5
        Me.ucSOE.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSOE.Axis.X.Visible = True
        Me.ucSOE.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucSOE.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.X2.Labels.ItemFormatString = ""
        Me.ucSOE.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucSOE.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucSOE.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.X2.LineThickness = 1
        Me.ucSOE.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSOE.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.X2.MajorGridLines.Visible = True
        Me.ucSOE.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSOE.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.X2.MinorGridLines.Visible = False
        Me.ucSOE.Axis.X2.TickmarkInterval = 0.5
        Me.ucSOE.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSOE.Axis.X2.Visible = False
        Me.ucSOE.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucSOE.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucSOE.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucSOE.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucSOE.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.Y.LineThickness = 1
        Me.ucSOE.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSOE.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.Y.MajorGridLines.Visible = True
        Me.ucSOE.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSOE.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.Y.MinorGridLines.Visible = False
        Me.ucSOE.Axis.Y.TickmarkInterval = 0.5
        Me.ucSOE.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSOE.Axis.Y.Visible = True
        Me.ucSOE.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucSOE.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucSOE.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucSOE.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucSOE.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.Y2.LineThickness = 1
        Me.ucSOE.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSOE.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.Y2.MajorGridLines.Visible = True
        Me.ucSOE.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSOE.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.Y2.MinorGridLines.Visible = False
        Me.ucSOE.Axis.Y2.TickmarkInterval = 0.5
        Me.ucSOE.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSOE.Axis.Y2.Visible = False
        Me.ucSOE.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucSOE.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucSOE.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucSOE.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.Z.LineThickness = 1
        Me.ucSOE.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSOE.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.Z.MajorGridLines.Visible = True
        Me.ucSOE.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSOE.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.Z.MinorGridLines.Visible = False
        Me.ucSOE.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSOE.Axis.Z.Visible = False
        Me.ucSOE.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucSOE.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucSOE.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucSOE.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucSOE.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucSOE.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucSOE.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucSOE.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucSOE.Axis.Z2.LineThickness = 1
        Me.ucSOE.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucSOE.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.Z2.MajorGridLines.Visible = True
        Me.ucSOE.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucSOE.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucSOE.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucSOE.Axis.Z2.MinorGridLines.Visible = False
        Me.ucSOE.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucSOE.Axis.Z2.Visible = False
        Me.ucSOE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucSOE.Border.Color = System.Drawing.Color.Transparent
        Me.ucSOE.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucSOE.ColorModel.ColorBegin = System.Drawing.Color.Pink
        Me.ucSOE.ColorModel.ColorEnd = System.Drawing.Color.DarkRed
        Me.ucSOE.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        Me.ucSOE.Effects.Effects.Add(GradientEffect1)
        Me.ucSOE.EmptyChartText = "Data Not Available. "
        Me.ucSOE.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucSOE.Legend.BorderColor = System.Drawing.Color.White
        Me.ucSOE.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Right
        Me.ucSOE.Legend.Visible = True
        Me.ucSOE.Location = New System.Drawing.Point(680, 280)
        Me.ucSOE.Name = "ucSOE"
        Me.ucSOE.Size = New System.Drawing.Size(329, 181)
        Me.ucSOE.TabIndex = 36
        Me.ucSOE.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucSOE.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.ucSOE.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'grdRBEnquiry
        '
        Me.grdRBEnquiry.AllowUserToAddRows = False
        Me.grdRBEnquiry.AllowUserToDeleteRows = False
        Me.grdRBEnquiry.AllowUserToOrderColumns = True
        Me.grdRBEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdRBEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdRBEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRBEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdRBEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRBEnquiry.EnableHeadersVisualStyles = False
        Me.grdRBEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdRBEnquiry.Location = New System.Drawing.Point(15, 504)
        Me.grdRBEnquiry.MultiSelect = False
        Me.grdRBEnquiry.Name = "grdRBEnquiry"
        Me.grdRBEnquiry.ReadOnly = True
        Me.grdRBEnquiry.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdRBEnquiry.RowTemplate.Height = 18
        Me.grdRBEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRBEnquiry.Size = New System.Drawing.Size(506, 168)
        Me.grdRBEnquiry.TabIndex = 34
        '
        'grdRecentDocuments
        '
        Me.grdRecentDocuments.AllowUserToAddRows = False
        Me.grdRecentDocuments.AllowUserToDeleteRows = False
        Me.grdRecentDocuments.AllowUserToOrderColumns = True
        Me.grdRecentDocuments.AllowUserToResizeRows = False
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRecentDocuments.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdRecentDocuments.BackgroundColor = System.Drawing.Color.White
        Me.grdRecentDocuments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRecentDocuments.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grdRecentDocuments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRecentDocuments.EnableHeadersVisualStyles = False
        Me.grdRecentDocuments.GridColor = System.Drawing.Color.Gray
        Me.grdRecentDocuments.Location = New System.Drawing.Point(539, 504)
        Me.grdRecentDocuments.MultiSelect = False
        Me.grdRecentDocuments.Name = "grdRecentDocuments"
        Me.grdRecentDocuments.ReadOnly = True
        Me.grdRecentDocuments.RowHeadersVisible = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRecentDocuments.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grdRecentDocuments.RowTemplate.Height = 18
        Me.grdRecentDocuments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRecentDocuments.Size = New System.Drawing.Size(470, 167)
        Me.grdRecentDocuments.TabIndex = 33
        '
        'lblPFFollowup
        '
        Me.lblPFFollowup.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPFFollowup.ForeColor = System.Drawing.Color.Gray
        Me.lblPFFollowup.Location = New System.Drawing.Point(9, 102)
        Me.lblPFFollowup.Name = "lblPFFollowup"
        Me.lblPFFollowup.Size = New System.Drawing.Size(246, 19)
        Me.lblPFFollowup.TabIndex = 19
        Me.lblPFFollowup.Text = "Pending for followup"
        '
        'lblRecentEnquiry
        '
        Me.lblRecentEnquiry.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecentEnquiry.ForeColor = System.Drawing.Color.Gray
        Me.lblRecentEnquiry.Location = New System.Drawing.Point(9, 272)
        Me.lblRecentEnquiry.Name = "lblRecentEnquiry"
        Me.lblRecentEnquiry.Size = New System.Drawing.Size(512, 19)
        Me.lblRecentEnquiry.TabIndex = 20
        Me.lblRecentEnquiry.Text = "Open Enquiry"
        '
        'lblRecBookedEnquiry
        '
        Me.lblRecBookedEnquiry.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecBookedEnquiry.ForeColor = System.Drawing.Color.Gray
        Me.lblRecBookedEnquiry.Location = New System.Drawing.Point(264, 102)
        Me.lblRecBookedEnquiry.Name = "lblRecBookedEnquiry"
        Me.lblRecBookedEnquiry.Size = New System.Drawing.Size(260, 19)
        Me.lblRecBookedEnquiry.TabIndex = 21
        Me.lblRecBookedEnquiry.Text = "New Enquiries"
        '
        'lblEmpWiseOpenEnq
        '
        Me.lblEmpWiseOpenEnq.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpWiseOpenEnq.ForeColor = System.Drawing.Color.Gray
        Me.lblEmpWiseOpenEnq.Location = New System.Drawing.Point(677, 260)
        Me.lblEmpWiseOpenEnq.Name = "lblEmpWiseOpenEnq"
        Me.lblEmpWiseOpenEnq.Size = New System.Drawing.Size(261, 17)
        Me.lblEmpWiseOpenEnq.TabIndex = 22
        Me.lblEmpWiseOpenEnq.Text = "Source Of Enquiry"
        '
        'lblRecentDoc
        '
        Me.lblRecentDoc.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecentDoc.ForeColor = System.Drawing.Color.Gray
        Me.lblRecentDoc.Location = New System.Drawing.Point(536, 482)
        Me.lblRecentDoc.Name = "lblRecentDoc"
        Me.lblRecentDoc.Size = New System.Drawing.Size(94, 20)
        Me.lblRecentDoc.TabIndex = 23
        Me.lblRecentDoc.Text = "Documents"
        '
        'lblSOE
        '
        Me.lblSOE.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOE.ForeColor = System.Drawing.Color.Gray
        Me.lblSOE.Location = New System.Drawing.Point(12, 480)
        Me.lblSOE.Name = "lblSOE"
        Me.lblSOE.Size = New System.Drawing.Size(509, 21)
        Me.lblSOE.TabIndex = 24
        Me.lblSOE.Text = "Booked Enquiries"
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.Button1)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.lblEmp)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1009, 58)
        Me.ugbDetails.TabIndex = 666
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(371, 11)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 672
        Me.Button1.Text = "Style"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoSize = True
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblDisplay.Location = New System.Drawing.Point(880, 23)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(136, 18)
        Me.lblDisplay.TabIndex = 671
        Me.lblDisplay.Text = "Current Month"
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(91, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(161, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Dashboard"
        '
        'lblOrgange
        '
        Me.lblOrgange.AutoSize = True
        Me.lblOrgange.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrgange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrgange.Location = New System.Drawing.Point(281, 11)
        Me.lblOrgange.Name = "lblOrgange"
        Me.lblOrgange.Size = New System.Drawing.Size(0, 32)
        Me.lblOrgange.TabIndex = 669
        '
        'lblEmp
        '
        Me.lblEmp.AutoSize = True
        Me.lblEmp.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmp.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEmp.Location = New System.Drawing.Point(811, 25)
        Me.lblEmp.Name = "lblEmp"
        Me.lblEmp.Size = New System.Drawing.Size(0, 18)
        Me.lblEmp.TabIndex = 663
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(950, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Visible = False
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(9, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(90, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Team"
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.BorderSize = 0
        Me.btnPrev.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Location = New System.Drawing.Point(776, 20)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Visible = False
        '
        'lblDays
        '
        Me.lblDays.ForeColor = System.Drawing.Color.Gray
        Me.lblDays.Location = New System.Drawing.Point(624, 485)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(73, 18)
        Me.lblDays.TabIndex = 667
        Me.lblDays.Text = "(Last 7 Days)"
        '
        'frmTeamDashboard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.grdRBEnquiry)
        Me.Controls.Add(Me.ucSOE)
        Me.Controls.Add(Me.grdRecentDocuments)
        Me.Controls.Add(Me.grdRecentEnquiry)
        Me.Controls.Add(Me.lblDays)
        Me.Controls.Add(Me.grdEmpWiseOpenEnq)
        Me.Controls.Add(Me.grdPFFollowup)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblPFFollowup)
        Me.Controls.Add(Me.lblSOE)
        Me.Controls.Add(Me.lblRecentDoc)
        Me.Controls.Add(Me.lblEmpWiseOpenEnq)
        Me.Controls.Add(Me.lblRecBookedEnquiry)
        Me.Controls.Add(Me.lblRecentEnquiry)
        Me.Controls.Add(Me.tlpTeamDash)
        Me.Controls.Add(Me.tsDashboard)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmTeamDashboard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Team Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsDashboard.ResumeLayout(False)
        Me.tsDashboard.PerformLayout()
        CType(Me.grdRecentEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPFFollowup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEmpWiseOpenEnq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucSOE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRBEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRecentDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsDashboard As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlpTeamDash As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grdPFFollowup As System.Windows.Forms.DataGridView
    Friend WithEvents grdRecentDocuments As System.Windows.Forms.DataGridView
    Friend WithEvents grdRBEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents grdRecentEnquiry As System.Windows.Forms.DataGridView
    Private WithEvents ucSOE As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents lblPFFollowup As System.Windows.Forms.Label
    Friend WithEvents lblRecentEnquiry As System.Windows.Forms.Label
    Friend WithEvents lblRecBookedEnquiry As System.Windows.Forms.Label
    Friend WithEvents lblEmpWiseOpenEnq As System.Windows.Forms.Label
    Friend WithEvents lblRecentDoc As System.Windows.Forms.Label
    Friend WithEvents lblSOE As System.Windows.Forms.Label
    Friend WithEvents grdEmpWiseOpenEnq As System.Windows.Forms.DataGridView
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblDays As System.Windows.Forms.Label

End Class
