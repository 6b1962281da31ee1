Partial Class frmMyTeamReports
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("106b2e55-c7ce-4a6a-b067-3c36a9cb993a"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("58cc99e9-3335-4ce3-972f-ecc7c9b90e57"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("106b2e55-c7ce-4a6a-b067-3c36a9cb993a"), -1)
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.tvReports = New System.Windows.Forms.TreeView
        Me.lblHeading = New System.Windows.Forms.Label
        Me.ultragrdReports = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.btnExportToExcel = New System.Windows.Forms.Button
        Me.excelExportsReports = New Infragistics.Win.UltraWinGrid.ExcelExport.UltraGridExcelExporter(Me.components)
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tsbExportToExcel = New System.Windows.Forms.ToolStripButton
        Me.tsddbOptions = New System.Windows.Forms.ToolStripDropDownButton
        Me.tsmiFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAggregate = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbFieldChooser = New System.Windows.Forms.ToolStripButton
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblProDet = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblHead = New System.Windows.Forms.Label
        Me.udmReport = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmMyTeamReportsUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyTeamReportsUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyTeamReportsUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyTeamReportsUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMyTeamReportsAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.btnDates = New System.Windows.Forms.Button
        Me.Cmsquickdates = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmithisweek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastWeek = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThisMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastMonth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThisYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLastYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAll = New System.Windows.Forms.ToolStripMenuItem
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.btnShow = New System.Windows.Forms.Button
        Me.lblFromDate = New System.Windows.Forms.Label
        CType(Me.ultragrdReports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.udmReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WindowDockingArea1.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.Cmsquickdates.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvReports
        '
        Me.tvReports.ForeColor = System.Drawing.Color.Black
        Me.tvReports.HideSelection = False
        Me.tvReports.Location = New System.Drawing.Point(0, 19)
        Me.tvReports.Name = "tvReports"
        Me.tvReports.Size = New System.Drawing.Size(157, 636)
        Me.tvReports.TabIndex = 4
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(545, 17)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(310, 26)
        Me.lblHeading.TabIndex = 6
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ultragrdReports
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ultragrdReports.DisplayLayout.Appearance = Appearance1
        Me.ultragrdReports.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ultragrdReports.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance6.BorderColor = System.Drawing.SystemColors.Window
        Me.ultragrdReports.DisplayLayout.GroupByBox.Appearance = Appearance6
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.ultragrdReports.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance2
        Me.ultragrdReports.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance3.BackColor = System.Drawing.Color.White
        Appearance3.BackColor2 = System.Drawing.Color.Gray
        Appearance3.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance3.ForeColor = System.Drawing.Color.DimGray
        Me.ultragrdReports.DisplayLayout.GroupByBox.PromptAppearance = Appearance3
        Me.ultragrdReports.DisplayLayout.MaxColScrollRegions = 1
        Me.ultragrdReports.DisplayLayout.MaxRowScrollRegions = 1
        Appearance4.BackColor = System.Drawing.SystemColors.Window
        Appearance4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ultragrdReports.DisplayLayout.Override.ActiveCellAppearance = Appearance4
        Appearance7.BackColor = System.Drawing.Color.LightGray
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.ultragrdReports.DisplayLayout.Override.ActiveRowAppearance = Appearance7
        Me.ultragrdReports.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.ultragrdReports.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultragrdReports.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultragrdReports.DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.[False]
        Me.ultragrdReports.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.ultragrdReports.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ultragrdReports.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Me.ultragrdReports.DisplayLayout.Override.CardAreaAppearance = Appearance8
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Appearance10.TextTrimming = CType(3, Infragistics.Win.TextTrimming)
        Me.ultragrdReports.DisplayLayout.Override.CellAppearance = Appearance10
        Me.ultragrdReports.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.ultragrdReports.DisplayLayout.Override.CellPadding = 0
        Me.ultragrdReports.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BackColor2 = System.Drawing.Color.Gray
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance17.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance17.BorderColor = System.Drawing.SystemColors.Window
        Me.ultragrdReports.DisplayLayout.Override.GroupByRowAppearance = Appearance17
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(117, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.FontData.SizeInPoints = 9.0!
        Appearance12.ForeColor = System.Drawing.Color.White
        Appearance12.TextHAlignAsString = "Left"
        Me.ultragrdReports.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.ultragrdReports.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.ultragrdReports.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.XPThemed
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Me.ultragrdReports.DisplayLayout.Override.RowAppearance = Appearance15
        Appearance14.BackColor = System.Drawing.Color.Silver
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.ultragrdReports.DisplayLayout.Override.RowSelectorAppearance = Appearance14
        Me.ultragrdReports.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance18.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ultragrdReports.DisplayLayout.Override.TemplateAddRowAppearance = Appearance18
        Me.ultragrdReports.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.ultragrdReports.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.ultragrdReports.Location = New System.Drawing.Point(158, 157)
        Me.ultragrdReports.Name = "ultragrdReports"
        Me.ultragrdReports.Size = New System.Drawing.Size(866, 536)
        Me.ultragrdReports.TabIndex = 5
        Me.ultragrdReports.Text = "UltraGrid1"
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportToExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportToExcel.Location = New System.Drawing.Point(524, 4)
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(108, 28)
        Me.btnExportToExcel.TabIndex = 8
        Me.btnExportToExcel.Text = "Export To Excel"
        Me.btnExportToExcel.UseVisualStyleBackColor = True
        Me.btnExportToExcel.Visible = False
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.tsbExportToExcel, Me.tsddbOptions, Me.tsbFieldChooser})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(1024, 38)
        Me.TlStrip.TabIndex = 24
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = Global.EQMS.My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 35)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbExportToExcel
        '
        Me.tsbExportToExcel.Image = Global.EQMS.My.Resources.Resources.excel
        Me.tsbExportToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExportToExcel.Name = "tsbExportToExcel"
        Me.tsbExportToExcel.Size = New System.Drawing.Size(86, 35)
        Me.tsbExportToExcel.Text = "Export To Excel"
        Me.tsbExportToExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsddbOptions
        '
        Me.tsddbOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFilter, Me.tsmiGroup, Me.tsmiAggregate})
        Me.tsddbOptions.Image = Global.EQMS.My.Resources.Resources.gear
        Me.tsddbOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbOptions.Name = "tsddbOptions"
        Me.tsddbOptions.Size = New System.Drawing.Size(57, 35)
        Me.tsddbOptions.Text = "Options"
        Me.tsddbOptions.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsmiFilter
        '
        Me.tsmiFilter.BackColor = System.Drawing.Color.White
        Me.tsmiFilter.Name = "tsmiFilter"
        Me.tsmiFilter.Size = New System.Drawing.Size(136, 22)
        Me.tsmiFilter.Text = "Filter"
        '
        'tsmiGroup
        '
        Me.tsmiGroup.BackColor = System.Drawing.Color.White
        Me.tsmiGroup.Name = "tsmiGroup"
        Me.tsmiGroup.Size = New System.Drawing.Size(136, 22)
        Me.tsmiGroup.Text = "Group"
        '
        'tsmiAggregate
        '
        Me.tsmiAggregate.BackColor = System.Drawing.Color.White
        Me.tsmiAggregate.Name = "tsmiAggregate"
        Me.tsmiAggregate.Size = New System.Drawing.Size(136, 22)
        Me.tsmiAggregate.Text = "Aggregate"
        '
        'tsbFieldChooser
        '
        Me.tsbFieldChooser.Image = Global.EQMS.My.Resources.Resources.checkbox
        Me.tsbFieldChooser.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbFieldChooser.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFieldChooser.Name = "tsbFieldChooser"
        Me.tsbFieldChooser.Size = New System.Drawing.Size(76, 35)
        Me.tsbFieldChooser.Text = "Field Chooser"
        Me.tsbFieldChooser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ugbDetails
        '
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance19
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblHead)
        Me.ugbDetails.Controls.Add(Me.lblHeading)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance16
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(158, 38)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(866, 60)
        Me.ugbDetails.TabIndex = 668
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(114, 14)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(114, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "(Team)"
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
        'lblHead
        '
        Me.lblHead.AutoSize = True
        Me.lblHead.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.Black
        Me.lblHead.Location = New System.Drawing.Point(16, 14)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(106, 32)
        Me.lblHead.TabIndex = 664
        Me.lblHead.Text = "Report"
        '
        'udmReport
        '
        Me.udmReport.CaptionButtonStyle = CType(20, Infragistics.Win.UIElementButtonStyle)
        Me.udmReport.CaptionStyle = CType(6, Infragistics.Win.UltraWinDock.CaptionStyle)
        DockableControlPane1.Control = Me.tvReports
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(0, 38, 158, 646)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance20.BackColor2 = System.Drawing.Color.White
        Appearance20.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance20.FontData.Name = "Verdana"
        Appearance20.FontData.SizeInPoints = 9.0!
        Appearance20.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.ActiveCaptionAppearance = Appearance20
        Appearance21.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance21.BackColor2 = System.Drawing.Color.White
        Appearance21.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance21.FontData.Name = "Verdana"
        Appearance21.FontData.SizeInPoints = 9.0!
        Appearance21.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.Appearance = Appearance21
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BackGradientStyle = CType(1, Infragistics.Win.GradientStyle)
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.ForeColor = System.Drawing.Color.White
        DockableControlPane1.Settings.CaptionAppearance = Appearance13
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "My Report"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Size = New System.Drawing.Size(157, 655)
        Me.udmReport.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
        Me.udmReport.HostControl = Me
        Me.udmReport.ShowCloseButton = False
        Me.udmReport.ShowPinButton = False
        Me.udmReport.SplitterBarWidth = 1
        '
        '_frmMyTeamReportsUnpinnedTabAreaLeft
        '
        Me._frmMyTeamReportsUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmMyTeamReportsUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyTeamReportsUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 38)
        Me._frmMyTeamReportsUnpinnedTabAreaLeft.Name = "_frmMyTeamReportsUnpinnedTabAreaLeft"
        Me._frmMyTeamReportsUnpinnedTabAreaLeft.Owner = Me.udmReport
        Me._frmMyTeamReportsUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 655)
        Me._frmMyTeamReportsUnpinnedTabAreaLeft.TabIndex = 669
        '
        '_frmMyTeamReportsUnpinnedTabAreaRight
        '
        Me._frmMyTeamReportsUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmMyTeamReportsUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyTeamReportsUnpinnedTabAreaRight.Location = New System.Drawing.Point(1024, 38)
        Me._frmMyTeamReportsUnpinnedTabAreaRight.Name = "_frmMyTeamReportsUnpinnedTabAreaRight"
        Me._frmMyTeamReportsUnpinnedTabAreaRight.Owner = Me.udmReport
        Me._frmMyTeamReportsUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 655)
        Me._frmMyTeamReportsUnpinnedTabAreaRight.TabIndex = 670
        '
        '_frmMyTeamReportsUnpinnedTabAreaTop
        '
        Me._frmMyTeamReportsUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmMyTeamReportsUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyTeamReportsUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 38)
        Me._frmMyTeamReportsUnpinnedTabAreaTop.Name = "_frmMyTeamReportsUnpinnedTabAreaTop"
        Me._frmMyTeamReportsUnpinnedTabAreaTop.Owner = Me.udmReport
        Me._frmMyTeamReportsUnpinnedTabAreaTop.Size = New System.Drawing.Size(1024, 0)
        Me._frmMyTeamReportsUnpinnedTabAreaTop.TabIndex = 671
        '
        '_frmMyTeamReportsUnpinnedTabAreaBottom
        '
        Me._frmMyTeamReportsUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmMyTeamReportsUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyTeamReportsUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 693)
        Me._frmMyTeamReportsUnpinnedTabAreaBottom.Name = "_frmMyTeamReportsUnpinnedTabAreaBottom"
        Me._frmMyTeamReportsUnpinnedTabAreaBottom.Owner = Me.udmReport
        Me._frmMyTeamReportsUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1024, 0)
        Me._frmMyTeamReportsUnpinnedTabAreaBottom.TabIndex = 672
        '
        '_frmMyTeamReportsAutoHideControl
        '
        Me._frmMyTeamReportsAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMyTeamReportsAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._frmMyTeamReportsAutoHideControl.Name = "_frmMyTeamReportsAutoHideControl"
        Me._frmMyTeamReportsAutoHideControl.Owner = Me.udmReport
        Me._frmMyTeamReportsAutoHideControl.Size = New System.Drawing.Size(0, 0)
        Me._frmMyTeamReportsAutoHideControl.TabIndex = 673
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 38)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.udmReport
        Me.WindowDockingArea1.Size = New System.Drawing.Size(158, 655)
        Me.WindowDockingArea1.TabIndex = 674
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.tvReports)
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.udmReport
        Me.DockableWindow1.Size = New System.Drawing.Size(157, 655)
        Me.DockableWindow1.TabIndex = 686
        '
        'btnDates
        '
        Me.btnDates.ContextMenuStrip = Me.Cmsquickdates
        Me.btnDates.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDates.ForeColor = System.Drawing.Color.Black
        Me.btnDates.Location = New System.Drawing.Point(493, 113)
        Me.btnDates.Name = "btnDates"
        Me.btnDates.Size = New System.Drawing.Size(22, 22)
        Me.btnDates.TabIndex = 685
        Me.btnDates.Text = "Q"
        Me.btnDates.UseVisualStyleBackColor = True
        '
        'Cmsquickdates
        '
        Me.Cmsquickdates.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmithisweek, Me.tsmiLastWeek, Me.tsmiThisMonth, Me.tsmiLastMonth, Me.tsmiThisYear, Me.tsmiLastYear, Me.tsmiAll})
        Me.Cmsquickdates.Name = "Cmsquickdates"
        Me.Cmsquickdates.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Cmsquickdates.Size = New System.Drawing.Size(139, 158)
        '
        'tsmithisweek
        '
        Me.tsmithisweek.Name = "tsmithisweek"
        Me.tsmithisweek.Size = New System.Drawing.Size(138, 22)
        Me.tsmithisweek.Text = "This Week"
        '
        'tsmiLastWeek
        '
        Me.tsmiLastWeek.Name = "tsmiLastWeek"
        Me.tsmiLastWeek.Size = New System.Drawing.Size(138, 22)
        Me.tsmiLastWeek.Text = "Last Week"
        '
        'tsmiThisMonth
        '
        Me.tsmiThisMonth.Name = "tsmiThisMonth"
        Me.tsmiThisMonth.Size = New System.Drawing.Size(138, 22)
        Me.tsmiThisMonth.Text = "This Month"
        '
        'tsmiLastMonth
        '
        Me.tsmiLastMonth.Name = "tsmiLastMonth"
        Me.tsmiLastMonth.Size = New System.Drawing.Size(138, 22)
        Me.tsmiLastMonth.Text = "Last Month"
        '
        'tsmiThisYear
        '
        Me.tsmiThisYear.Name = "tsmiThisYear"
        Me.tsmiThisYear.Size = New System.Drawing.Size(138, 22)
        Me.tsmiThisYear.Text = "This Year"
        '
        'tsmiLastYear
        '
        Me.tsmiLastYear.Name = "tsmiLastYear"
        Me.tsmiLastYear.Size = New System.Drawing.Size(138, 22)
        Me.tsmiLastYear.Text = "Last Year"
        '
        'tsmiAll
        '
        Me.tsmiAll.Name = "tsmiAll"
        Me.tsmiAll.Size = New System.Drawing.Size(138, 22)
        Me.tsmiAll.Text = "All"
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFromDate.Location = New System.Drawing.Point(261, 114)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.ShowCheckBox = True
        Me.dtpFromDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpFromDate.TabIndex = 682
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.Location = New System.Drawing.Point(368, 118)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(19, 13)
        Me.lblToDate.TabIndex = 681
        Me.lblToDate.Text = "To"
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpToDate.Location = New System.Drawing.Point(393, 114)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.ShowCheckBox = True
        Me.dtpToDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpToDate.TabIndex = 683
        '
        'btnShow
        '
        Me.btnShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnShow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShow.ForeColor = System.Drawing.Color.White
        Me.btnShow.Location = New System.Drawing.Point(531, 112)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(37, 23)
        Me.btnShow.TabIndex = 684
        Me.btnShow.Text = "Go"
        Me.btnShow.UseVisualStyleBackColor = False
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.Location = New System.Drawing.Point(182, 118)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(57, 13)
        Me.lblFromDate.TabIndex = 680
        Me.lblFromDate.Text = "From Date"
        '
        'frmMyTeamReports
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me._frmMyTeamReportsAutoHideControl)
        Me.Controls.Add(Me.btnDates)
        Me.Controls.Add(Me.dtpFromDate)
        Me.Controls.Add(Me.lblToDate)
        Me.Controls.Add(Me.dtpToDate)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.lblFromDate)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.btnExportToExcel)
        Me.Controls.Add(Me.ultragrdReports)
        Me.Controls.Add(Me._frmMyTeamReportsUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmMyTeamReportsUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmMyTeamReportsUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmMyTeamReportsUnpinnedTabAreaRight)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmMyTeamReports"
        Me.ShowInTaskbar = False
        Me.Text = "My Team Reports"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ultragrdReports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.udmReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WindowDockingArea1.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.Cmsquickdates.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
