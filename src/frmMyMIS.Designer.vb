Partial Class frmMyMIS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("558d816b-6bbe-404c-a7d8-003dd6fc063a"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("6bd289bb-e54a-4847-a17f-a4de0d5130e9"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("558d816b-6bbe-404c-a7d8-003dd6fc063a"), -1)
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim LineChartAppearance1 As Infragistics.UltraChart.Resources.Appearance.LineChartAppearance = New Infragistics.UltraChart.Resources.Appearance.LineChartAppearance
        Dim ChartTextAppearance1 As Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance = New Infragistics.UltraChart.Resources.Appearance.ChartTextAppearance
        Dim PaintElement2 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tvMIS = New System.Windows.Forms.TreeView
        Me.tsMIS = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.udmMIS = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmMyMISUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyMISUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyMISUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyMISUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyMISAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.grdMIS = New System.Windows.Forms.DataGridView
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnDates = New System.Windows.Forms.Button
        Me.cmsQuickDates = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiThisWeek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastWeek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThisMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThisYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastYear = New System.Windows.Forms.ToolStripMenuItem
        Me.btnShow = New System.Windows.Forms.Button
        Me.lblCount = New System.Windows.Forms.Label
        Me.txtCount = New System.Windows.Forms.TextBox
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.cboEmployee = New System.Windows.Forms.ComboBox
        Me.lblTeam = New System.Windows.Forms.Label
        Me.cboTeam = New System.Windows.Forms.ComboBox
        Me.ttMIS = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnZoom = New System.Windows.Forms.Button
        Me.ucLine = New Infragistics.Win.UltraWinChart.UltraChart
        Me.ucMIS = New Infragistics.Win.UltraWinChart.UltraChart
        Me.pbLine = New System.Windows.Forms.PictureBox
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblMIS = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblMy = New System.Windows.Forms.Label
        Me.tsMIS.SuspendLayout()
        CType(Me.udmMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        CType(Me.grdMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsQuickDates.SuspendLayout()
        CType(Me.ucLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucMIS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvMIS
        '
        Me.tvMIS.HideSelection = False
        Me.tvMIS.Location = New System.Drawing.Point(0, 19)
        Me.tvMIS.Name = "tvMIS"
        Me.tvMIS.Size = New System.Drawing.Size(204, 624)
        Me.tvMIS.TabIndex = 0
        '
        'tsMIS
        '
        Me.tsMIS.BackColor = System.Drawing.Color.White
        Me.tsMIS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMIS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsMIS.Location = New System.Drawing.Point(0, 0)
        Me.tsMIS.Name = "tsMIS"
        Me.tsMIS.Size = New System.Drawing.Size(1007, 36)
        Me.tsMIS.TabIndex = 16
        Me.tsMIS.Text = "ToolStrip"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = Global.EQMS.My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'udmMIS
        '
        Me.udmMIS.CaptionButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXP
        Me.udmMIS.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.ListAppearance
        DockableControlPane1.Control = Me.tvMIS
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(0, 39, 207, 704)
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.Name = "Verdana"
        Appearance3.FontData.SizeInPoints = 9.0!
        Appearance3.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.ActiveCaptionAppearance = Appearance3
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.Name = "Verdana"
        Appearance1.FontData.SizeInPoints = 9.0!
        Appearance1.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.Appearance = Appearance1
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.White
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.CaptionAppearance = Appearance6
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "My MIS"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Size = New System.Drawing.Size(204, 643)
        Me.udmMIS.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
        Me.udmMIS.HostControl = Me
        Me.udmMIS.ShowCloseButton = False
        Me.udmMIS.ShowDisabledButtons = False
        Me.udmMIS.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.udmMIS.ShowPinButton = False
        Me.udmMIS.SplitterBarWidth = 1
        Appearance2.BackColor = System.Drawing.Color.Silver
        Me.udmMIS.UnpinnedTabAreaAppearance = Appearance2
        '
        '_frmMyMISUnpinnedTabAreaLeft
        '
        Me._frmMyMISUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmMyMISUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyMISUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 36)
        Me._frmMyMISUnpinnedTabAreaLeft.Name = "_frmMyMISUnpinnedTabAreaLeft"
        Me._frmMyMISUnpinnedTabAreaLeft.Owner = Me.udmMIS
        Me._frmMyMISUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 643)
        Me._frmMyMISUnpinnedTabAreaLeft.TabIndex = 18
        '
        '_frmMyMISUnpinnedTabAreaRight
        '
        Me._frmMyMISUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmMyMISUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyMISUnpinnedTabAreaRight.Location = New System.Drawing.Point(1007, 36)
        Me._frmMyMISUnpinnedTabAreaRight.Name = "_frmMyMISUnpinnedTabAreaRight"
        Me._frmMyMISUnpinnedTabAreaRight.Owner = Me.udmMIS
        Me._frmMyMISUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 643)
        Me._frmMyMISUnpinnedTabAreaRight.TabIndex = 19
        '
        '_frmMyMISUnpinnedTabAreaTop
        '
        Me._frmMyMISUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmMyMISUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyMISUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 36)
        Me._frmMyMISUnpinnedTabAreaTop.Name = "_frmMyMISUnpinnedTabAreaTop"
        Me._frmMyMISUnpinnedTabAreaTop.Owner = Me.udmMIS
        Me._frmMyMISUnpinnedTabAreaTop.Size = New System.Drawing.Size(1007, 0)
        Me._frmMyMISUnpinnedTabAreaTop.TabIndex = 20
        '
        '_frmMyMISUnpinnedTabAreaBottom
        '
        Me._frmMyMISUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmMyMISUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyMISUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 679)
        Me._frmMyMISUnpinnedTabAreaBottom.Name = "_frmMyMISUnpinnedTabAreaBottom"
        Me._frmMyMISUnpinnedTabAreaBottom.Owner = Me.udmMIS
        Me._frmMyMISUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1007, 0)
        Me._frmMyMISUnpinnedTabAreaBottom.TabIndex = 21
        '
        '_frmMyMISAutoHideControl
        '
        Me._frmMyMISAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyMISAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmMyMISAutoHideControl.Name = "_frmMyMISAutoHideControl"
        Me._frmMyMISAutoHideControl.Owner = Me.udmMIS
        Me._frmMyMISAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmMyMISAutoHideControl.TabIndex = 22
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 36)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.udmMIS
        Me.WindowDockingArea1.Size = New System.Drawing.Size(205, 643)
        Me.WindowDockingArea1.TabIndex = 23
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.tvMIS)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.udmMIS
        Me.DockableWindow1.Size = New System.Drawing.Size(204, 643)
        Me.DockableWindow1.TabIndex = 684
        '
        'grdMIS
        '
        Me.grdMIS.AllowUserToAddRows = False
        Me.grdMIS.AllowUserToDeleteRows = False
        Me.grdMIS.AllowUserToOrderColumns = True
        Me.grdMIS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMIS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMIS.BackgroundColor = System.Drawing.Color.White
        Me.grdMIS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMIS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdMIS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMIS.EnableHeadersVisualStyles = False
        Me.grdMIS.GridColor = System.Drawing.Color.Gray
        Me.grdMIS.Location = New System.Drawing.Point(219, 243)
        Me.grdMIS.MultiSelect = False
        Me.grdMIS.Name = "grdMIS"
        Me.grdMIS.ReadOnly = True
        Me.grdMIS.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMIS.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdMIS.RowTemplate.Height = 18
        Me.grdMIS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMIS.Size = New System.Drawing.Size(337, 371)
        Me.grdMIS.TabIndex = 28
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(311, 103)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpFromDate.TabIndex = 101
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(417, 107)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(19, 13)
        Me.lblToDate.TabIndex = 30
        Me.lblToDate.Text = "To"
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(442, 103)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpToDate.TabIndex = 102
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(231, 107)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(57, 13)
        Me.lblFromDate.TabIndex = 29
        Me.lblFromDate.Text = "From Date"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.ForeColor = System.Drawing.Color.Black
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Location = New System.Drawing.Point(311, 132)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(231, 21)
        Me.cboStatus.TabIndex = 104
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(231, 135)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblStatus.TabIndex = 34
        Me.lblStatus.Text = "Status"
        '
        'btnDates
        '
        Me.btnDates.ContextMenuStrip = Me.cmsQuickDates
        Me.btnDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDates.ForeColor = System.Drawing.Color.Black
        Me.btnDates.Location = New System.Drawing.Point(548, 102)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(22, 22)
        Me.btnDates.TabIndex = 103
        Me.btnDates.Text = "Q"
        Me.ttMIS.SetToolTip(Me.btnDates, "Quick Link")
        Me.btnDates.UseVisualStyleBackColor = True
        '
        'cmsQuickDates
        '
        Me.cmsQuickDates.BackColor = System.Drawing.Color.White
        Me.cmsQuickDates.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiThisWeek, Me.tsmiLastWeek, Me.tsmiThisMonth, Me.tsmiLastMonth, Me.tsmiThisYear, Me.tsmiLastYear})
        Me.cmsQuickDates.Name = "cmsQuickDates"
        Me.cmsQuickDates.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.cmsQuickDates.ShowImageMargin = False
        Me.cmsQuickDates.Size = New System.Drawing.Size(114, 136)
        '
        'tsmiThisWeek
        '
        Me.tsmiThisWeek.BackColor = System.Drawing.Color.White
        Me.tsmiThisWeek.Name = "tsmiThisWeek"
        Me.tsmiThisWeek.Size = New System.Drawing.Size(113, 22)
        Me.tsmiThisWeek.Text = "This Week"
        '
        'tsmiLastWeek
        '
        Me.tsmiLastWeek.BackColor = System.Drawing.Color.White
        Me.tsmiLastWeek.Name = "tsmiLastWeek"
        Me.tsmiLastWeek.Size = New System.Drawing.Size(113, 22)
        Me.tsmiLastWeek.Text = "Last Week"
        '
        'tsmiThisMonth
        '
        Me.tsmiThisMonth.BackColor = System.Drawing.Color.White
        Me.tsmiThisMonth.Name = "tsmiThisMonth"
        Me.tsmiThisMonth.Size = New System.Drawing.Size(113, 22)
        Me.tsmiThisMonth.Text = "This Month"
        '
        'tsmiLastMonth
        '
        Me.tsmiLastMonth.BackColor = System.Drawing.Color.White
        Me.tsmiLastMonth.Name = "tsmiLastMonth"
        Me.tsmiLastMonth.Size = New System.Drawing.Size(113, 22)
        Me.tsmiLastMonth.Text = "Last Month"
        '
        'tsmiThisYear
        '
        Me.tsmiThisYear.BackColor = System.Drawing.Color.White
        Me.tsmiThisYear.Name = "tsmiThisYear"
        Me.tsmiThisYear.Size = New System.Drawing.Size(113, 22)
        Me.tsmiThisYear.Text = "This Year"
        '
        'tsmiLastYear
        '
        Me.tsmiLastYear.BackColor = System.Drawing.Color.White
        Me.tsmiLastYear.Name = "tsmiLastYear"
        Me.tsmiLastYear.Size = New System.Drawing.Size(113, 22)
        Me.tsmiLastYear.Text = "Last Year"
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.ForeColor = System.Drawing.Color.White
        Me.btnShow.Location = New System.Drawing.Point(548, 130)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(37, 23)
        Me.btnShow.TabIndex = 105
        Me.btnShow.Text = "Go"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(410, 630)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(36, 13)
        Me.lblCount.TabIndex = 675
        Me.lblCount.Text = "Count"
        Me.lblCount.Visible = False
        '
        'txtCount
        '
        Me.txtCount.BackColor = System.Drawing.Color.White
        Me.txtCount.ForeColor = System.Drawing.Color.Black
        Me.txtCount.Location = New System.Drawing.Point(456, 627)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.ReadOnly = True
        Me.txtCount.Size = New System.Drawing.Size(100, 21)
        Me.txtCount.TabIndex = 109
        Me.txtCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCount.Visible = False
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Location = New System.Drawing.Point(231, 166)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(53, 13)
        Me.lblEmployee.TabIndex = 677
        Me.lblEmployee.Text = "Employee"
        Me.lblEmployee.Visible = False
        '
        'cboEmployee
        '
        Me.cboEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployee.ForeColor = System.Drawing.Color.Black
        Me.cboEmployee.FormattingEnabled = True
        Me.cboEmployee.Location = New System.Drawing.Point(311, 163)
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(231, 21)
        Me.cboEmployee.TabIndex = 106
        Me.cboEmployee.Visible = False
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(231, 196)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(33, 13)
        Me.lblTeam.TabIndex = 679
        Me.lblTeam.Text = "Team"
        Me.lblTeam.Visible = False
        '
        'cboTeam
        '
        Me.cboTeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeam.ForeColor = System.Drawing.Color.Black
        Me.cboTeam.FormattingEnabled = True
        Me.cboTeam.Location = New System.Drawing.Point(311, 193)
        Me.cboTeam.Name = "cboTeam"
        Me.cboTeam.Size = New System.Drawing.Size(231, 21)
        Me.cboTeam.TabIndex = 107
        Me.cboTeam.Visible = False
        '
        'btnZoom
        '
        Me.btnZoom.BackColor = System.Drawing.Color.White
        Me.btnZoom.BackgroundImage = Global.EQMS.My.Resources.Resources.zoom
        Me.btnZoom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnZoom.FlatAppearance.BorderSize = 0
        Me.btnZoom.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.btnZoom.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZoom.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZoom.ForeColor = System.Drawing.Color.Black
        Me.btnZoom.Location = New System.Drawing.Point(886, 227)
        Me.btnZoom.Name = "btnZoom"
        Me.btnZoom.Size = New System.Drawing.Size(74, 34)
        Me.btnZoom.TabIndex = 108
        Me.btnZoom.Text = "    Zoom"
        Me.btnZoom.UseVisualStyleBackColor = False
        '
        'ucLine
        '
        Me.ucLine.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.LineChart
        Me.ucLine.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucLine.Axis.PE = PaintElement1
        Me.ucLine.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucLine.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucLine.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucLine.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucLine.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.ucLine.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.Axis.X.LineColor = System.Drawing.Color.DimGray
        Me.ucLine.Axis.X.LineEndCapStyle = Infragistics.UltraChart.Shared.Styles.LineCapStyle.DiamondAnchor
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
        Me.ucLine.Axis.Y.TickmarkInterval = 1
        Me.ucLine.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Percentage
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
        Me.ucLine.Data.MaxValue = 0
        Me.ucLine.Data.MinValue = 0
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
        LineChartAppearance1.EndStyle = Infragistics.UltraChart.Shared.Styles.LineCapStyle.RoundAnchor
        LineChartAppearance1.StartStyle = Infragistics.UltraChart.Shared.Styles.LineCapStyle.ArrowAnchor
        Me.ucLine.LineChart = LineChartAppearance1
        Me.ucLine.Location = New System.Drawing.Point(564, 254)
        Me.ucLine.Margin = New System.Windows.Forms.Padding(0)
        Me.ucLine.Name = "ucLine"
        Me.ucLine.ScrollBarImage = Global.EQMS.My.Resources.Resources.XP_BLUE
        Me.ucLine.Size = New System.Drawing.Size(443, 425)
        Me.ucLine.TabIndex = 674
        Me.ucLine.TitleBottom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucLine.TitleBottom.FontColor = System.Drawing.Color.DimGray
        Me.ucLine.TitleBottom.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ucLine.TitleBottom.Text = "Enquiry"
        Me.ucLine.TitleBottom.Visible = False
        Me.ucLine.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.ucLine.Visible = False
        '
        'ucMIS
        '
        Me.ucMIS.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucMIS.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement2.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement2.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucMIS.Axis.PE = PaintElement2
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
        Me.ucMIS.Axis.X.TickmarkInterval = 0.5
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
        Me.ucMIS.Axis.X2.TickmarkInterval = 0.5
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
        Me.ucMIS.Axis.Y.TickmarkInterval = 0.5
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
        Me.ucMIS.Axis.Y2.TickmarkInterval = 0.5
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
        Me.ucMIS.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        Me.ucMIS.Effects.Effects.Add(GradientEffect1)
        Me.ucMIS.EmptyChartText = "Data Not Available. "
        Me.ucMIS.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucMIS.Legend.BorderColor = System.Drawing.Color.White
        Me.ucMIS.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Top
        Me.ucMIS.Legend.Visible = True
        Me.ucMIS.Location = New System.Drawing.Point(602, 254)
        Me.ucMIS.Name = "ucMIS"
        Me.ucMIS.Size = New System.Drawing.Size(405, 425)
        Me.ucMIS.TabIndex = 28
        Me.ucMIS.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucMIS.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucMIS.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.ucMIS.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'pbLine
        '
        Me.pbLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.pbLine.Location = New System.Drawing.Point(602, 243)
        Me.pbLine.Name = "pbLine"
        Me.pbLine.Size = New System.Drawing.Size(396, 3)
        Me.pbLine.TabIndex = 682
        Me.pbLine.TabStop = False
        '
        'ugbDetails
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance7
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RaisedInner
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblMIS)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblMy)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance8
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomCenter
        Me.ugbDetails.Location = New System.Drawing.Point(205, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(802, 58)
        Me.ugbDetails.TabIndex = 683
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(444, 23)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(369, 18)
        Me.lblDisplay.TabIndex = 673
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMIS
        '
        Me.lblMIS.AutoSize = True
        Me.lblMIS.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMIS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblMIS.Location = New System.Drawing.Point(82, 11)
        Me.lblMIS.Name = "lblMIS"
        Me.lblMIS.Size = New System.Drawing.Size(114, 32)
        Me.lblMIS.TabIndex = 670
        Me.lblMIS.Text = "(Team)"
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
        'lblMy
        '
        Me.lblMy.AutoSize = True
        Me.lblMy.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMy.ForeColor = System.Drawing.Color.Black
        Me.lblMy.Location = New System.Drawing.Point(23, 11)
        Me.lblMy.Name = "lblMy"
        Me.lblMy.Size = New System.Drawing.Size(67, 32)
        Me.lblMy.TabIndex = 664
        Me.lblMy.Text = "MIS"
        '
        'frmMyMIS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me._frmMyMISAutoHideControl)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.btnZoom)
        Me.Controls.Add(Me.pbLine)
        Me.Controls.Add(Me.cboTeam)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.cboEmployee)
        Me.Controls.Add(Me.lblEmployee)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.ucLine)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnDates)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.dtpFromDate)
        Me.Controls.Add(Me.lblToDate)
        Me.Controls.Add(Me.dtpToDate)
        Me.Controls.Add(Me.lblFromDate)
        Me.Controls.Add(Me.ucMIS)
        Me.Controls.Add(Me.grdMIS)
        Me.Controls.Add(Me._frmMyMISUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmMyMISUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmMyMISUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmMyMISUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.tsMIS)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmMyMIS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MIS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsMIS.ResumeLayout(False)
        Me.tsMIS.PerformLayout()
        CType(Me.udmMIS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        CType(Me.grdMIS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsQuickDates.ResumeLayout(False)
        CType(Me.ucLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucMIS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
