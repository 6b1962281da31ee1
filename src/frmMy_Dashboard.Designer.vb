<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMy_Dashboard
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
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement()
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tsDashboard = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.udvDay = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.uciMyDashboard = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.uclMyDashboard = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.cmsFollowup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiFollowup = New System.Windows.Forms.ToolStripMenuItem()
        Me.umvmMonth = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.ucOpenEnq = New Infragistics.Win.UltraWinChart.UltraChart
        Me.lstEnquiry = New System.Windows.Forms.ListBox
        Me.lblOpen = New System.Windows.Forms.Label
        Me.lblNew = New System.Windows.Forms.Label
        Me.lblBooked = New System.Windows.Forms.Label
        Me.lblLost = New System.Windows.Forms.Label
        Me.lblCancelled = New System.Windows.Forms.Label
        Me.lblDocument = New System.Windows.Forms.Label
        Me.txtOpen = New System.Windows.Forms.TextBox
        Me.txtNew = New System.Windows.Forms.TextBox
        Me.txtBooked = New System.Windows.Forms.TextBox
        Me.txtLost = New System.Windows.Forms.TextBox
        Me.txtCancelled = New System.Windows.Forms.TextBox
        Me.txtDocument = New System.Windows.Forms.TextBox
        Me.lblMonth = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblDate = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.lblAction = New System.Windows.Forms.Label
        Me.lblFortheMonth = New System.Windows.Forms.Label
        Me.lblTillDate = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblOrgange = New System.Windows.Forms.Label
        Me.lblEmp = New System.Windows.Forms.Label
        Me.ttMyDashboard = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdRecentDoc = New System.Windows.Forms.DataGridView
        Me.grdPFFollowup = New System.Windows.Forms.DataGridView
        Me.grdRecEnq = New System.Windows.Forms.DataGridView
        Me.grdRBEnquiry = New System.Windows.Forms.DataGridView
        Me.tlpDashboard = New System.Windows.Forms.TableLayoutPanel()
        Me.btnPrevMonth = New System.Windows.Forms.Button()
        Me.btnNextMonth = New System.Windows.Forms.Button()
        Me.tsDashboard.SuspendLayout()
        CType(Me.udvDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFollowup.SuspendLayout()
        CType(Me.umvmMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucOpenEnq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.grdRecentDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPFFollowup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRecEnq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRBEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpDashboard.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsDashboard
        '
        Me.tsDashboard.BackColor = System.Drawing.Color.White
        Me.tsDashboard.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsDashboard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose, Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnDelete, Me.ToolStripSeparator2})
        Me.tsDashboard.Location = New System.Drawing.Point(0, 0)
        Me.tsDashboard.Name = "tsDashboard"
        Me.tsDashboard.Size = New System.Drawing.Size(1028, 36)
        Me.tsDashboard.TabIndex = 17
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
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources._New
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(32, 33)
        Me.btnNew.Text = "New"
        Me.btnNew.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNew.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator1.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator4.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnDelete.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator2.Visible = False
        '
        'udvDay
        '
        Appearance1.BackColor = System.Drawing.Color.Silver
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BorderAlpha = Infragistics.Win.Alpha.Opaque
        Me.udvDay.AllDayEventAreaAppearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.DarkGray
        Appearance2.BackColor2 = System.Drawing.Color.Gainsboro
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance2.BorderColor = System.Drawing.Color.Gainsboro
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.FontData.ItalicAsString = "False"
        Appearance2.FontData.Name = "Tahoma"
        Appearance2.FontData.SizeInPoints = 8.0!
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.udvDay.Appearance = Appearance2
        Me.udvDay.AppointmentShadowVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.udvDay.AutoAppointmentDialog = False
        Me.udvDay.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.udvDay.CalendarInfo = Me.uciMyDashboard
        Me.udvDay.CalendarLook = Me.uclMyDashboard
        Me.udvDay.ContextMenuStrip = Me.cmsFollowup
        Me.udvDay.CurrentTimeIndicatorVisible = Infragistics.Win.DefaultableBoolean.[True]
        Me.udvDay.DayTextFormat = "''"
        Me.udvDay.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.udvDay.Location = New System.Drawing.Point(697, 98)
        Me.udvDay.Name = "udvDay"
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BorderColor = System.Drawing.Color.Gray
        Me.udvDay.NonWorkingHourTimeSlotAppearance = Appearance13
        Appearance3.BackColor = System.Drawing.Color.DimGray
        Appearance3.BorderColor = System.Drawing.Color.White
        Me.udvDay.SelectedTimeSlotAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.Silver
        Me.udvDay.SelectedVisibleDayAppearance = Appearance4
        Me.udvDay.Size = New System.Drawing.Size(316, 583)
        Me.udvDay.TabIndex = 18
        Me.udvDay.Text = "UltraDayView"
        Appearance5.BackColor = System.Drawing.Color.White
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalLight
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.udvDay.TimeSlotDescriptorAppearance = Appearance5
        Me.udvDay.TimeSlotDescriptorLabelStyle = Infragistics.Win.UltraWinSchedule.TimeSlotDescriptorLabelStyle.DateAndTime
        Me.udvDay.TimeSlotInterval = Infragistics.Win.UltraWinSchedule.TimeSlotInterval.ThirtyMinutes
        Me.udvDay.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Appearance17.BackColor = System.Drawing.Color.White
        Appearance17.BorderColor = System.Drawing.Color.Gray
        Me.udvDay.WorkingHourTimeSlotAppearance = Appearance17
        '
        'uciMyDashboard
        '
        Me.uciMyDashboard.AllowAllDayEvents = False
        Me.uciMyDashboard.DataBindingsForAppointments.BindingContextControl = Me
        Me.uciMyDashboard.DataBindingsForOwners.BindingContextControl = Me
        '
        'uclMyDashboard
        '
        Appearance9.BackColor = System.Drawing.Color.LightGray
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalLight
        Appearance9.FontData.BoldAsString = "False"
        Me.uclMyDashboard.AppointmentAppearance = Appearance9
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalLight
        Me.uclMyDashboard.DayHeaderAppearance = Appearance7
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalLight
        Appearance6.FontData.BoldAsString = "True"
        Appearance6.FontData.Name = "Verdana"
        Appearance6.FontData.SizeInPoints = 10.0!
        Appearance6.TextHAlignAsString = "Center"
        Me.uclMyDashboard.MonthHeaderAppearance = Appearance6
        Appearance8.BackColor = System.Drawing.Color.LightGray
        Appearance8.BackColor2 = System.Drawing.Color.White
        ScrollBarLook1.Appearance = Appearance8
        Appearance10.BackColor = System.Drawing.Color.Gainsboro
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.DiagonalLeft
        ScrollBarLook1.TrackAppearance = Appearance10
        ScrollBarLook1.ViewStyle = Infragistics.Win.UltraWinScrollBar.ScrollBarViewStyle.OutlookGroupBox
        Me.uclMyDashboard.ScrollBarLook = ScrollBarLook1
        Appearance11.BackColor = System.Drawing.Color.LightGray
        Me.uclMyDashboard.SelectedDayAppearance = Appearance11
        Me.uclMyDashboard.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.OutlookGroupBox
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.FontData.SizeInPoints = 10.0!
        Me.uclMyDashboard.WeekAppearance = Appearance14
        '
        'cmsFollowup
        '
        Me.cmsFollowup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFollowup})
        Me.cmsFollowup.Name = "cmsFollowup"
        Me.cmsFollowup.ShowImageMargin = False
        Me.cmsFollowup.Size = New System.Drawing.Size(103, 26)
        '
        'tsmiFollowup
        '
        Me.tsmiFollowup.Enabled = False
        Me.tsmiFollowup.Name = "tsmiFollowup"
        Me.tsmiFollowup.Size = New System.Drawing.Size(102, 22)
        Me.tsmiFollowup.Text = "Followup"
        '
        'umvmMonth
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance15.BorderColor = System.Drawing.Color.Transparent
        Appearance15.FontData.SizeInPoints = 10.0!
        Me.umvmMonth.Appearance = Appearance15
        Me.umvmMonth.BackColor = System.Drawing.Color.White
        Me.umvmMonth.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.umvmMonth.CalendarLook = Me.uclMyDashboard
        Me.umvmMonth.DayDisplayStyle = Infragistics.Win.UltraWinSchedule.DayDisplayStyle.MultiLine
        Me.umvmMonth.DayOfWeekCaptionStyle = Infragistics.Win.UltraWinSchedule.DayOfWeekCaptionStyle.Full
        Me.umvmMonth.Location = New System.Drawing.Point(61, 461)
        Me.umvmMonth.MonthHeaderPadding = New System.Drawing.Size(1, 1)
        Appearance16.BackColor = System.Drawing.Color.White
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.umvmMonth.MonthPopupAppearance = Appearance16
        Me.umvmMonth.Name = "umvmMonth"
        Me.umvmMonth.PlaceHoldersVisible = True
        Me.umvmMonth.Size = New System.Drawing.Size(288, 158)
        Me.umvmMonth.TabIndex = 19
        Me.umvmMonth.TabStop = False
        Me.umvmMonth.TrailingDaysVisible = False
        Me.umvmMonth.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'ucOpenEnq
        '
        Me.ucOpenEnq.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
        Me.ucOpenEnq.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ucOpenEnq.Axis.PE = PaintElement1
        Me.ucOpenEnq.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucOpenEnq.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucOpenEnq.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucOpenEnq.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.ucOpenEnq.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.X.LineThickness = 1
        Me.ucOpenEnq.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOpenEnq.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.X.MajorGridLines.Visible = True
        Me.ucOpenEnq.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOpenEnq.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.X.MinorGridLines.Visible = False
        Me.ucOpenEnq.Axis.X.TickmarkInterval = 0.5
        Me.ucOpenEnq.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOpenEnq.Axis.X.Visible = True
        Me.ucOpenEnq.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucOpenEnq.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.X2.Labels.ItemFormatString = ""
        Me.ucOpenEnq.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucOpenEnq.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.ucOpenEnq.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.X2.LineThickness = 1
        Me.ucOpenEnq.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOpenEnq.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.X2.MajorGridLines.Visible = True
        Me.ucOpenEnq.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOpenEnq.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.X2.MinorGridLines.Visible = False
        Me.ucOpenEnq.Axis.X2.TickmarkInterval = 0.5
        Me.ucOpenEnq.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOpenEnq.Axis.X2.Visible = False
        Me.ucOpenEnq.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucOpenEnq.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.ucOpenEnq.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucOpenEnq.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.ucOpenEnq.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.Y.LineThickness = 1
        Me.ucOpenEnq.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOpenEnq.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.Y.MajorGridLines.Visible = True
        Me.ucOpenEnq.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOpenEnq.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.Y.MinorGridLines.Visible = False
        Me.ucOpenEnq.Axis.Y.TickmarkInterval = 0.5
        Me.ucOpenEnq.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOpenEnq.Axis.Y.Visible = True
        Me.ucOpenEnq.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucOpenEnq.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.Y2.Labels.ItemFormatString = ""
        Me.ucOpenEnq.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucOpenEnq.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.ucOpenEnq.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.Y2.LineThickness = 1
        Me.ucOpenEnq.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOpenEnq.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.Y2.MajorGridLines.Visible = True
        Me.ucOpenEnq.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOpenEnq.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.Y2.MinorGridLines.Visible = False
        Me.ucOpenEnq.Axis.Y2.TickmarkInterval = 0.5
        Me.ucOpenEnq.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOpenEnq.Axis.Y2.Visible = False
        Me.ucOpenEnq.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.ucOpenEnq.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.Z.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.ucOpenEnq.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.ucOpenEnq.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.Z.LineThickness = 1
        Me.ucOpenEnq.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOpenEnq.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.Z.MajorGridLines.Visible = True
        Me.ucOpenEnq.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOpenEnq.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.Z.MinorGridLines.Visible = False
        Me.ucOpenEnq.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOpenEnq.Axis.Z.Visible = False
        Me.ucOpenEnq.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.ucOpenEnq.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.Z2.Labels.ItemFormatString = ""
        Me.ucOpenEnq.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.ucOpenEnq.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.ucOpenEnq.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.ucOpenEnq.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.ucOpenEnq.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.ucOpenEnq.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.Axis.Z2.LineThickness = 1
        Me.ucOpenEnq.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.ucOpenEnq.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.Z2.MajorGridLines.Visible = True
        Me.ucOpenEnq.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.ucOpenEnq.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.ucOpenEnq.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.ucOpenEnq.Axis.Z2.MinorGridLines.Visible = False
        Me.ucOpenEnq.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.ucOpenEnq.Axis.Z2.Visible = False
        Me.ucOpenEnq.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ucOpenEnq.Border.Color = System.Drawing.Color.Transparent
        Me.ucOpenEnq.ColorModel.AlphaLevel = CType(150, Byte)
        Me.ucOpenEnq.ColorModel.ColorBegin = System.Drawing.Color.Pink
        Me.ucOpenEnq.ColorModel.ColorEnd = System.Drawing.Color.DarkRed
        Me.ucOpenEnq.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        Me.ucOpenEnq.Effects.Effects.Add(GradientEffect1)
        Me.ucOpenEnq.EmptyChartText = "Data Not Available. "
        Me.ucOpenEnq.Legend.BackgroundColor = System.Drawing.Color.White
        Me.ucOpenEnq.Legend.BorderColor = System.Drawing.Color.White
        Me.ucOpenEnq.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Right
        Me.ucOpenEnq.Legend.Visible = True
        Me.ucOpenEnq.Location = New System.Drawing.Point(416, 129)
        Me.ucOpenEnq.Name = "ucOpenEnq"
        Me.ucOpenEnq.Size = New System.Drawing.Size(259, 191)
        Me.ucOpenEnq.TabIndex = 33
        Me.ucOpenEnq.Tag = ""
        Me.ucOpenEnq.TitleBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucOpenEnq.TitleBottom.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.ucOpenEnq.TitleTop.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucOpenEnq.TitleTop.FontColor = System.Drawing.Color.Gray
        Me.ucOpenEnq.TitleTop.Text = "Open Enquiry"
        Me.ucOpenEnq.Tooltips.FormatString = "<ITEM_LABEL>: <DATA_VALUE:00.##>"
        Me.ucOpenEnq.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.ucOpenEnq.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        '
        'lstEnquiry
        '
        Me.lstEnquiry.BackColor = System.Drawing.Color.White
        Me.lstEnquiry.ForeColor = System.Drawing.Color.Black
        Me.lstEnquiry.FormattingEnabled = True
        Me.lstEnquiry.Location = New System.Drawing.Point(431, 483)
        Me.lstEnquiry.MultiColumn = True
        Me.lstEnquiry.Name = "lstEnquiry"
        Me.lstEnquiry.Size = New System.Drawing.Size(229, 108)
        Me.lstEnquiry.TabIndex = 34
        '
        'lblOpen
        '
        Me.lblOpen.AutoSize = True
        Me.lblOpen.Location = New System.Drawing.Point(57, 171)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Size = New System.Drawing.Size(82, 13)
        Me.lblOpen.TabIndex = 37
        Me.lblOpen.Text = "Open (Till Date)"
        '
        'lblNew
        '
        Me.lblNew.AutoSize = True
        Me.lblNew.Location = New System.Drawing.Point(57, 199)
        Me.lblNew.Name = "lblNew"
        Me.lblNew.Size = New System.Drawing.Size(28, 13)
        Me.lblNew.TabIndex = 38
        Me.lblNew.Text = "New"
        '
        'lblBooked
        '
        Me.lblBooked.AutoSize = True
        Me.lblBooked.Location = New System.Drawing.Point(57, 227)
        Me.lblBooked.Name = "lblBooked"
        Me.lblBooked.Size = New System.Drawing.Size(42, 13)
        Me.lblBooked.TabIndex = 39
        Me.lblBooked.Text = "Booked"
        '
        'lblLost
        '
        Me.lblLost.AutoSize = True
        Me.lblLost.Location = New System.Drawing.Point(57, 255)
        Me.lblLost.Name = "lblLost"
        Me.lblLost.Size = New System.Drawing.Size(27, 13)
        Me.lblLost.TabIndex = 40
        Me.lblLost.Text = "Lost"
        '
        'lblCancelled
        '
        Me.lblCancelled.AutoSize = True
        Me.lblCancelled.Location = New System.Drawing.Point(57, 283)
        Me.lblCancelled.Name = "lblCancelled"
        Me.lblCancelled.Size = New System.Drawing.Size(53, 13)
        Me.lblCancelled.TabIndex = 41
        Me.lblCancelled.Text = "Cancelled"
        '
        'lblDocument
        '
        Me.lblDocument.AutoSize = True
        Me.lblDocument.Location = New System.Drawing.Point(57, 311)
        Me.lblDocument.Name = "lblDocument"
        Me.lblDocument.Size = New System.Drawing.Size(55, 13)
        Me.lblDocument.TabIndex = 42
        Me.lblDocument.Text = "Document"
        '
        'txtOpen
        '
        Me.txtOpen.BackColor = System.Drawing.Color.White
        Me.txtOpen.ForeColor = System.Drawing.Color.Black
        Me.txtOpen.Location = New System.Drawing.Point(156, 168)
        Me.txtOpen.Name = "txtOpen"
        Me.txtOpen.ReadOnly = True
        Me.txtOpen.Size = New System.Drawing.Size(139, 21)
        Me.txtOpen.TabIndex = 43
        Me.ttMyDashboard.SetToolTip(Me.txtOpen, "Open Enquiry Count/ Open Enquiry Amount")
        '
        'txtNew
        '
        Me.txtNew.BackColor = System.Drawing.Color.White
        Me.txtNew.ForeColor = System.Drawing.Color.Black
        Me.txtNew.Location = New System.Drawing.Point(156, 196)
        Me.txtNew.Name = "txtNew"
        Me.txtNew.ReadOnly = True
        Me.txtNew.Size = New System.Drawing.Size(139, 21)
        Me.txtNew.TabIndex = 44
        Me.ttMyDashboard.SetToolTip(Me.txtNew, "New Enquiry Count/ New Enquiry Amount")
        '
        'txtBooked
        '
        Me.txtBooked.BackColor = System.Drawing.Color.White
        Me.txtBooked.ForeColor = System.Drawing.Color.Black
        Me.txtBooked.Location = New System.Drawing.Point(156, 224)
        Me.txtBooked.Name = "txtBooked"
        Me.txtBooked.ReadOnly = True
        Me.txtBooked.Size = New System.Drawing.Size(139, 21)
        Me.txtBooked.TabIndex = 45
        Me.ttMyDashboard.SetToolTip(Me.txtBooked, "Booked Enquiry Count/ Booked Enquiry Amount")
        '
        'txtLost
        '
        Me.txtLost.BackColor = System.Drawing.Color.White
        Me.txtLost.ForeColor = System.Drawing.Color.Black
        Me.txtLost.Location = New System.Drawing.Point(156, 252)
        Me.txtLost.Name = "txtLost"
        Me.txtLost.ReadOnly = True
        Me.txtLost.Size = New System.Drawing.Size(139, 21)
        Me.txtLost.TabIndex = 46
        Me.ttMyDashboard.SetToolTip(Me.txtLost, "Lost Enquiry Count/ Lost Enquiry Amount")
        '
        'txtCancelled
        '
        Me.txtCancelled.BackColor = System.Drawing.Color.White
        Me.txtCancelled.ForeColor = System.Drawing.Color.Black
        Me.txtCancelled.Location = New System.Drawing.Point(156, 280)
        Me.txtCancelled.Name = "txtCancelled"
        Me.txtCancelled.ReadOnly = True
        Me.txtCancelled.Size = New System.Drawing.Size(139, 21)
        Me.txtCancelled.TabIndex = 47
        Me.ttMyDashboard.SetToolTip(Me.txtCancelled, "Cancelled Enquiry Count/ Cancelled Enquiry Amount")
        '
        'txtDocument
        '
        Me.txtDocument.BackColor = System.Drawing.Color.White
        Me.txtDocument.ForeColor = System.Drawing.Color.Black
        Me.txtDocument.Location = New System.Drawing.Point(156, 308)
        Me.txtDocument.Name = "txtDocument"
        Me.txtDocument.ReadOnly = True
        Me.txtDocument.Size = New System.Drawing.Size(139, 21)
        Me.txtDocument.TabIndex = 48
        '
        'lblMonth
        '
        Me.lblMonth.AutoSize = True
        Me.lblMonth.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth.ForeColor = System.Drawing.Color.Black
        Me.lblMonth.Location = New System.Drawing.Point(863, 20)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(89, 18)
        Me.lblMonth.TabIndex = 667
        Me.lblMonth.Text = "Feb 2011"
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImage = My.Resources.Resources.next_magenta
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(958, 17)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 664
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblDate.Location = New System.Drawing.Point(818, 11)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(49, 32)
        Me.lblDate.TabIndex = 666
        Me.lblDate.Text = "05"
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImage = My.Resources.Resources.previous_magenta
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnPrev.FlatAppearance.BorderSize = 0
        Me.btnPrev.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Location = New System.Drawing.Point(784, 17)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 665
        Me.btnPrev.UseVisualStyleBackColor = False
        '
        'lblAction
        '
        Me.lblAction.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAction.ForeColor = System.Drawing.Color.Gray
        Me.lblAction.Location = New System.Drawing.Point(428, 457)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(232, 23)
        Me.lblAction.TabIndex = 668
        Me.lblAction.Text = "Alerts"
        '
        'lblFortheMonth
        '
        Me.lblFortheMonth.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFortheMonth.ForeColor = System.Drawing.Color.Gray
        Me.lblFortheMonth.Location = New System.Drawing.Point(57, 138)
        Me.lblFortheMonth.Name = "lblFortheMonth"
        Me.lblFortheMonth.Size = New System.Drawing.Size(238, 27)
        Me.lblFortheMonth.TabIndex = 669
        Me.lblFortheMonth.Text = "Monthly Summary"
        '
        'lblTillDate
        '
        Me.lblTillDate.AutoSize = True
        Me.lblTillDate.Location = New System.Drawing.Point(301, 171)
        Me.lblTillDate.Name = "lblTillDate"
        Me.lblTillDate.Size = New System.Drawing.Size(45, 13)
        Me.lblTillDate.TabIndex = 670
        Me.lblTillDate.Text = "Till Date"
        Me.lblTillDate.Visible = False
        '
        'ugbDetails
        '
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance18
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.lblEmp)
        Me.ugbDetails.Controls.Add(Me.lblMonth)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Controls.Add(Me.lblDate)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance19
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomLeft
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 671
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(52, 11)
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
        Me.lblEmp.Location = New System.Drawing.Point(809, 20)
        Me.lblEmp.Name = "lblEmp"
        Me.lblEmp.Size = New System.Drawing.Size(0, 18)
        Me.lblEmp.TabIndex = 663
        '
        'grdRecentDoc
        '
        Me.grdRecentDoc.AllowUserToAddRows = False
        Me.grdRecentDoc.AllowUserToDeleteRows = False
        Me.grdRecentDoc.AllowUserToOrderColumns = True
        Me.grdRecentDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRecentDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdRecentDoc.BackgroundColor = System.Drawing.Color.White
        Me.grdRecentDoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRecentDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdRecentDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRecentDoc.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdRecentDoc.EnableHeadersVisualStyles = False
        Me.grdRecentDoc.GridColor = System.Drawing.Color.Gray
        Me.grdRecentDoc.Location = New System.Drawing.Point(51, 12)
        Me.grdRecentDoc.MultiSelect = False
        Me.grdRecentDoc.Name = "grdRecentDoc"
        Me.grdRecentDoc.ReadOnly = True
        Me.grdRecentDoc.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRecentDoc.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdRecentDoc.RowTemplate.Height = 18
        Me.grdRecentDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRecentDoc.Size = New System.Drawing.Size(42, 3)
        Me.grdRecentDoc.TabIndex = 29
        '
        'grdPFFollowup
        '
        Me.grdPFFollowup.AllowUserToAddRows = False
        Me.grdPFFollowup.AllowUserToDeleteRows = False
        Me.grdPFFollowup.AllowUserToOrderColumns = True
        Me.grdPFFollowup.AllowUserToResizeRows = False
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPFFollowup.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdPFFollowup.BackgroundColor = System.Drawing.Color.White
        Me.grdPFFollowup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPFFollowup.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdPFFollowup.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPFFollowup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdPFFollowup.EnableHeadersVisualStyles = False
        Me.grdPFFollowup.GridColor = System.Drawing.Color.Gray
        Me.grdPFFollowup.Location = New System.Drawing.Point(3, 3)
        Me.grdPFFollowup.MultiSelect = False
        Me.grdPFFollowup.Name = "grdPFFollowup"
        Me.grdPFFollowup.ReadOnly = True
        Me.grdPFFollowup.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPFFollowup.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.tlpDashboard.SetRowSpan(Me.grdPFFollowup, 2)
        Me.grdPFFollowup.RowTemplate.Height = 18
        Me.grdPFFollowup.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPFFollowup.Size = New System.Drawing.Size(42, 12)
        Me.grdPFFollowup.TabIndex = 28
        '
        'grdRecEnq
        '
        Me.grdRecEnq.AllowUserToAddRows = False
        Me.grdRecEnq.AllowUserToDeleteRows = False
        Me.grdRecEnq.AllowUserToOrderColumns = True
        Me.grdRecEnq.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRecEnq.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdRecEnq.BackgroundColor = System.Drawing.Color.White
        Me.grdRecEnq.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRecEnq.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdRecEnq.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRecEnq.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdRecEnq.EnableHeadersVisualStyles = False
        Me.grdRecEnq.GridColor = System.Drawing.Color.Gray
        Me.grdRecEnq.Location = New System.Drawing.Point(3, 21)
        Me.grdRecEnq.MultiSelect = False
        Me.grdRecEnq.Name = "grdRecEnq"
        Me.grdRecEnq.ReadOnly = True
        Me.grdRecEnq.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRecEnq.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdRecEnq.RowTemplate.Height = 18
        Me.grdRecEnq.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRecEnq.Size = New System.Drawing.Size(42, 5)
        Me.grdRecEnq.TabIndex = 30
        '
        'grdRBEnquiry
        '
        Me.grdRBEnquiry.AllowUserToAddRows = False
        Me.grdRBEnquiry.AllowUserToDeleteRows = False
        Me.grdRBEnquiry.AllowUserToOrderColumns = True
        Me.grdRBEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdRBEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdRBEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRBEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdRBEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRBEnquiry.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdRBEnquiry.EnableHeadersVisualStyles = False
        Me.grdRBEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdRBEnquiry.Location = New System.Drawing.Point(51, 21)
        Me.grdRBEnquiry.MultiSelect = False
        Me.grdRBEnquiry.Name = "grdRBEnquiry"
        Me.grdRBEnquiry.ReadOnly = True
        Me.grdRBEnquiry.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(237, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRBEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdRBEnquiry.RowTemplate.Height = 18
        Me.grdRBEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRBEnquiry.Size = New System.Drawing.Size(42, 5)
        Me.grdRBEnquiry.TabIndex = 31
        '
        'tlpDashboard
        '
        Me.tlpDashboard.ColumnCount = 2
        Me.tlpDashboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.88583!))
        Me.tlpDashboard.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.11417!))
        Me.tlpDashboard.Controls.Add(Me.grdRBEnquiry, 1, 2)
        Me.tlpDashboard.Controls.Add(Me.grdRecEnq, 1, 1)
        Me.tlpDashboard.Controls.Add(Me.grdPFFollowup, 0, 0)
        Me.tlpDashboard.Controls.Add(Me.grdRecentDoc, 0, 1)
        Me.tlpDashboard.Location = New System.Drawing.Point(932, 100)
        Me.tlpDashboard.Name = "tlpDashboard"
        Me.tlpDashboard.RowCount = 3
        Me.tlpDashboard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpDashboard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpDashboard.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpDashboard.Size = New System.Drawing.Size(96, 29)
        Me.tlpDashboard.TabIndex = 0
        Me.tlpDashboard.Visible = False
        '
        'btnPrevMonth
        '
        Me.btnPrevMonth.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevMonth.BackgroundImage = My.Resources.Resources.previous_magenta
        Me.btnPrevMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrevMonth.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnPrevMonth.FlatAppearance.BorderSize = 0
        Me.btnPrevMonth.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPrevMonth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnPrevMonth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnPrevMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevMonth.Location = New System.Drawing.Point(69, 462)
        Me.btnPrevMonth.Name = "btnPrevMonth"
        Me.btnPrevMonth.Size = New System.Drawing.Size(30, 17)
        Me.btnPrevMonth.TabIndex = 672
        Me.btnPrevMonth.UseVisualStyleBackColor = False
        '
        'btnNextMonth
        '
        Me.btnNextMonth.BackColor = System.Drawing.Color.Transparent
        Me.btnNextMonth.BackgroundImage = My.Resources.Resources.next_magenta
        Me.btnNextMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNextMonth.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnNextMonth.FlatAppearance.BorderSize = 0
        Me.btnNextMonth.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNextMonth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNextMonth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNextMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNextMonth.Location = New System.Drawing.Point(319, 463)
        Me.btnNextMonth.Name = "btnNextMonth"
        Me.btnNextMonth.Size = New System.Drawing.Size(30, 17)
        Me.btnNextMonth.TabIndex = 673
        Me.btnNextMonth.UseVisualStyleBackColor = False
        '
        'frmMy_Dashboard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.btnNextMonth)
        Me.Controls.Add(Me.btnPrevMonth)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblFortheMonth)
        Me.Controls.Add(Me.lblTillDate)
        Me.Controls.Add(Me.lblAction)
        Me.Controls.Add(Me.txtDocument)
        Me.Controls.Add(Me.umvmMonth)
        Me.Controls.Add(Me.txtCancelled)
        Me.Controls.Add(Me.txtLost)
        Me.Controls.Add(Me.udvDay)
        Me.Controls.Add(Me.txtBooked)
        Me.Controls.Add(Me.txtNew)
        Me.Controls.Add(Me.txtOpen)
        Me.Controls.Add(Me.lblDocument)
        Me.Controls.Add(Me.lblCancelled)
        Me.Controls.Add(Me.lblLost)
        Me.Controls.Add(Me.lblBooked)
        Me.Controls.Add(Me.lblNew)
        Me.Controls.Add(Me.lblOpen)
        Me.Controls.Add(Me.tsDashboard)
        Me.Controls.Add(Me.lstEnquiry)
        Me.Controls.Add(Me.tlpDashboard)
        Me.Controls.Add(Me.ucOpenEnq)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmMy_Dashboard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "My Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsDashboard.ResumeLayout(False)
        Me.tsDashboard.PerformLayout()
        CType(Me.udvDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFollowup.ResumeLayout(False)
        CType(Me.umvmMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucOpenEnq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.grdRecentDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPFFollowup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRecEnq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRBEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpDashboard.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsDashboard As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents udvDay As Infragistics.Win.UltraWinSchedule.UltraDayView
    Friend WithEvents uclMyDashboard As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents uciMyDashboard As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents umvmMonth As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Private WithEvents ucOpenEnq As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents lstEnquiry As System.Windows.Forms.ListBox
    Friend WithEvents lblOpen As System.Windows.Forms.Label
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents lblBooked As System.Windows.Forms.Label
    Friend WithEvents lblLost As System.Windows.Forms.Label
    Friend WithEvents lblCancelled As System.Windows.Forms.Label
    Friend WithEvents lblDocument As System.Windows.Forms.Label
    Friend WithEvents txtOpen As System.Windows.Forms.TextBox
    Friend WithEvents txtNew As System.Windows.Forms.TextBox
    Friend WithEvents txtBooked As System.Windows.Forms.TextBox
    Friend WithEvents txtLost As System.Windows.Forms.TextBox
    Friend WithEvents txtCancelled As System.Windows.Forms.TextBox
    Friend WithEvents txtDocument As System.Windows.Forms.TextBox
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents lblAction As System.Windows.Forms.Label
    Friend WithEvents lblFortheMonth As System.Windows.Forms.Label
    Friend WithEvents lblTillDate As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents ttMyDashboard As System.Windows.Forms.ToolTip
    Friend WithEvents cmsFollowup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiFollowup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlpDashboard As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents grdRBEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents grdRecEnq As System.Windows.Forms.DataGridView
    Friend WithEvents grdPFFollowup As System.Windows.Forms.DataGridView
    Friend WithEvents grdRecentDoc As System.Windows.Forms.DataGridView
    Friend WithEvents btnNextMonth As System.Windows.Forms.Button
    Friend WithEvents btnPrevMonth As System.Windows.Forms.Button
End Class
