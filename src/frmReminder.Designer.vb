<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReminder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grdReminder = New System.Windows.Forms.DataGridView
        Me.ContextMenuReminder = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmGoTo = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmFollowup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSnooze = New System.Windows.Forms.ToolStripMenuItem
        Me.tsm5min = New System.Windows.Forms.ToolStripMenuItem
        Me.tsm10Min = New System.Windows.Forms.ToolStripMenuItem
        Me.tsm30Min = New System.Windows.Forms.ToolStripMenuItem
        Me.tsm1hour = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTomorrow = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDonotRemind = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnDoNotRemindAll = New System.Windows.Forms.Button
        Me.cmbSnooze = New System.Windows.Forms.ComboBox
        Me.btnSnoozeAll = New System.Windows.Forms.Button
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tooltipReminder = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.lblWarning = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblProDet = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblEmo = New System.Windows.Forms.Label
        CType(Me.grdReminder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuReminder.SuspendLayout()
        Me.TlStrip.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdReminder
        '
        Me.grdReminder.AllowUserToAddRows = False
        Me.grdReminder.AllowUserToDeleteRows = False
        Me.grdReminder.AllowUserToOrderColumns = True
        Me.grdReminder.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdReminder.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdReminder.BackgroundColor = System.Drawing.Color.White
        Me.grdReminder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdReminder.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdReminder.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdReminder.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdReminder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdReminder.ContextMenuStrip = Me.ContextMenuReminder
        Me.grdReminder.EnableHeadersVisualStyles = False
        Me.grdReminder.GridColor = System.Drawing.Color.Gray
        Me.grdReminder.Location = New System.Drawing.Point(33, 119)
        Me.grdReminder.MultiSelect = False
        Me.grdReminder.Name = "grdReminder"
        Me.grdReminder.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdReminder.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdReminder.RowTemplate.Height = 18
        Me.grdReminder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdReminder.Size = New System.Drawing.Size(857, 359)
        Me.grdReminder.TabIndex = 0
        '
        'ContextMenuReminder
        '
        Me.ContextMenuReminder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmGoTo, Me.tsmSnooze, Me.tsmDonotRemind, Me.tsmRefresh})
        Me.ContextMenuReminder.Name = "ContextMenuReminder"
        Me.ContextMenuReminder.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuReminder.Size = New System.Drawing.Size(124, 92)
        '
        'tsmGoTo
        '
        Me.tsmGoTo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFollowup, Me.tsmEnquiry})
        Me.tsmGoTo.ForeColor = System.Drawing.Color.Black
        Me.tsmGoTo.Name = "tsmGoTo"
        Me.tsmGoTo.Size = New System.Drawing.Size(123, 22)
        Me.tsmGoTo.Text = "GoTo"
        '
        'tsmFollowup
        '
        Me.tsmFollowup.Name = "tsmFollowup"
        Me.tsmFollowup.Size = New System.Drawing.Size(127, 22)
        Me.tsmFollowup.Text = "Followup"
        '
        'tsmEnquiry
        '
        Me.tsmEnquiry.Name = "tsmEnquiry"
        Me.tsmEnquiry.Size = New System.Drawing.Size(127, 22)
        Me.tsmEnquiry.Text = "Enquiry"
        '
        'tsmSnooze
        '
        Me.tsmSnooze.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm5min, Me.tsm10Min, Me.tsm30Min, Me.tsm1hour, Me.tsmTomorrow})
        Me.tsmSnooze.ForeColor = System.Drawing.Color.Black
        Me.tsmSnooze.Name = "tsmSnooze"
        Me.tsmSnooze.Size = New System.Drawing.Size(123, 22)
        Me.tsmSnooze.Text = "Snooze"
        '
        'tsm5min
        '
        Me.tsm5min.Name = "tsm5min"
        Me.tsm5min.Size = New System.Drawing.Size(137, 22)
        Me.tsm5min.Text = "5 Minutes"
        '
        'tsm10Min
        '
        Me.tsm10Min.Name = "tsm10Min"
        Me.tsm10Min.Size = New System.Drawing.Size(137, 22)
        Me.tsm10Min.Text = "10 Minutes"
        '
        'tsm30Min
        '
        Me.tsm30Min.Name = "tsm30Min"
        Me.tsm30Min.Size = New System.Drawing.Size(137, 22)
        Me.tsm30Min.Text = "30 Minutes"
        '
        'tsm1hour
        '
        Me.tsm1hour.Name = "tsm1hour"
        Me.tsm1hour.Size = New System.Drawing.Size(137, 22)
        Me.tsm1hour.Text = "1 Hour"
        '
        'tsmTomorrow
        '
        Me.tsmTomorrow.Name = "tsmTomorrow"
        Me.tsmTomorrow.Size = New System.Drawing.Size(137, 22)
        Me.tsmTomorrow.Text = "Tomorrow"
        '
        'tsmDonotRemind
        '
        Me.tsmDonotRemind.ForeColor = System.Drawing.Color.Black
        Me.tsmDonotRemind.Name = "tsmDonotRemind"
        Me.tsmDonotRemind.Size = New System.Drawing.Size(123, 22)
        Me.tsmDonotRemind.Text = "Dismiss"
        '
        'tsmRefresh
        '
        Me.tsmRefresh.ForeColor = System.Drawing.Color.Black
        Me.tsmRefresh.Name = "tsmRefresh"
        Me.tsmRefresh.Size = New System.Drawing.Size(123, 22)
        Me.tsmRefresh.Text = "Refresh"
        Me.tsmRefresh.Visible = False
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(890, 35)
        Me.TlStrip.TabIndex = 24
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 32)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnDoNotRemindAll
        '
        Me.btnDoNotRemindAll.Location = New System.Drawing.Point(781, 491)
        Me.btnDoNotRemindAll.Name = "btnDoNotRemindAll"
        Me.btnDoNotRemindAll.Size = New System.Drawing.Size(109, 23)
        Me.btnDoNotRemindAll.TabIndex = 29
        Me.btnDoNotRemindAll.Text = "Dismiss All"
        Me.tooltipReminder.SetToolTip(Me.btnDoNotRemindAll, "Do not remind all reminder.")
        Me.btnDoNotRemindAll.UseVisualStyleBackColor = True
        '
        'cmbSnooze
        '
        Me.cmbSnooze.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSnooze.ForeColor = System.Drawing.Color.Black
        Me.cmbSnooze.FormattingEnabled = True
        Me.cmbSnooze.Items.AddRange(New Object() {"5 Minutes", "10 Minutes", "30 Minutes", "1 Hour", "Tomorrow"})
        Me.cmbSnooze.Location = New System.Drawing.Point(33, 493)
        Me.cmbSnooze.Name = "cmbSnooze"
        Me.cmbSnooze.Size = New System.Drawing.Size(104, 21)
        Me.cmbSnooze.TabIndex = 28
        Me.tooltipReminder.SetToolTip(Me.cmbSnooze, "Select Snooze value")
        '
        'btnSnoozeAll
        '
        Me.btnSnoozeAll.Location = New System.Drawing.Point(143, 493)
        Me.btnSnoozeAll.Name = "btnSnoozeAll"
        Me.btnSnoozeAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSnoozeAll.TabIndex = 27
        Me.btnSnoozeAll.Text = "Snooze All"
        Me.tooltipReminder.SetToolTip(Me.btnSnoozeAll, "Snooze All Remider")
        Me.btnSnoozeAll.UseVisualStyleBackColor = True
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'tooltipReminder
        '
        Me.tooltipReminder.ForeColor = System.Drawing.Color.Black
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(781, 90)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(109, 23)
        Me.btnRefresh.TabIndex = 103
        Me.btnRefresh.Text = "Refresh"
        Me.tooltipReminder.SetToolTip(Me.btnRefresh, "Do not remind all reminder.")
        Me.btnRefresh.UseVisualStyleBackColor = True
        Me.btnRefresh.Visible = False
        '
        'lblWarning
        '
        Me.lblWarning.BackColor = System.Drawing.Color.Transparent
        Me.lblWarning.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarning.ForeColor = System.Drawing.Color.Black
        Me.lblWarning.Location = New System.Drawing.Point(30, 95)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.Size = New System.Drawing.Size(188, 14)
        Me.lblWarning.TabIndex = 102
        Me.lblWarning.Text = "Pending for follow-up list"
        Me.lblWarning.Visible = False
        '
        'ugbDetails
        '
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance19
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance20
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 35)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(890, 58)
        Me.ugbDetails.TabIndex = 667
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(194, 10)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(133, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Followup"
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
        Me.lblEmo.Location = New System.Drawing.Point(27, 10)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(176, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Pending For"
        '
        'frmReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 526)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.btnSnoozeAll)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.lblWarning)
        Me.Controls.Add(Me.btnDoNotRemindAll)
        Me.Controls.Add(Me.cmbSnooze)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.grdReminder)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReminder"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reminder"
        Me.TopMost = True
        CType(Me.grdReminder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuReminder.ResumeLayout(False)
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdReminder As System.Windows.Forms.DataGridView
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuReminder As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmGoTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmFollowup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSnooze As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDonotRemind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm5min As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm10Min As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm30Min As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsm1hour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTomorrow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDoNotRemindAll As System.Windows.Forms.Button
    Friend WithEvents cmbSnooze As System.Windows.Forms.ComboBox
    Friend WithEvents btnSnoozeAll As System.Windows.Forms.Button
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents tooltipReminder As System.Windows.Forms.ToolTip
    Friend WithEvents lblWarning As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents tsmRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
End Class
