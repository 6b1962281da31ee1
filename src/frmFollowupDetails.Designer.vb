<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFollowupDetails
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
        Me.lblfupRemarks = New System.Windows.Forms.Label
        Me.lblFuptype = New System.Windows.Forms.Label
        Me.lblFupTime = New System.Windows.Forms.Label
        Me.lblFupDate = New System.Windows.Forms.Label
        Me.txtFupRemarks = New System.Windows.Forms.TextBox
        Me.cboFupType = New System.Windows.Forms.ComboBox
        Me.dtpFupTime = New System.Windows.Forms.DateTimePicker
        Me.dtpFupDate = New System.Windows.Forms.DateTimePicker
        Me.lblFollowupDetails = New System.Windows.Forms.Label
        Me.lblNextFollowUpDetails = New System.Windows.Forms.Label
        Me.lblNextFupRemarks = New System.Windows.Forms.Label
        Me.lblNextFupTime = New System.Windows.Forms.Label
        Me.lblNextfupDate = New System.Windows.Forms.Label
        Me.txtNextFupRemarks = New System.Windows.Forms.TextBox
        Me.dtpNextFupTime = New System.Windows.Forms.DateTimePicker
        Me.dtpNextFupDate = New System.Windows.Forms.DateTimePicker
        Me.chkRemindme = New System.Windows.Forms.CheckBox
        Me.lblBefore = New System.Windows.Forms.Label
        Me.cboRemindBefore = New System.Windows.Forms.ComboBox
        Me.btnRefreshFollowupType = New System.Windows.Forms.Button
        Me.btnAddFollowupType = New System.Windows.Forms.Button
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.toottipFollowupDetail = New System.Windows.Forms.ToolTip(Me.components)
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblfupRemarks
        '
        Me.lblfupRemarks.AutoSize = True
        Me.lblfupRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblfupRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfupRemarks.Location = New System.Drawing.Point(19, 157)
        Me.lblfupRemarks.Name = "lblfupRemarks"
        Me.lblfupRemarks.Size = New System.Drawing.Size(97, 13)
        Me.lblfupRemarks.TabIndex = 15
        Me.lblfupRemarks.Text = "Follow Up Remarks"
        '
        'lblFuptype
        '
        Me.lblFuptype.AutoSize = True
        Me.lblFuptype.BackColor = System.Drawing.Color.Transparent
        Me.lblFuptype.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFuptype.Location = New System.Drawing.Point(19, 130)
        Me.lblFuptype.Name = "lblFuptype"
        Me.lblFuptype.Size = New System.Drawing.Size(80, 13)
        Me.lblFuptype.TabIndex = 14
        Me.lblFuptype.Text = "Follow Up Type"
        '
        'lblFupTime
        '
        Me.lblFupTime.AutoSize = True
        Me.lblFupTime.BackColor = System.Drawing.Color.Transparent
        Me.lblFupTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFupTime.Location = New System.Drawing.Point(19, 104)
        Me.lblFupTime.Name = "lblFupTime"
        Me.lblFupTime.Size = New System.Drawing.Size(78, 13)
        Me.lblFupTime.TabIndex = 13
        Me.lblFupTime.Text = "Follow Up Time"
        '
        'lblFupDate
        '
        Me.lblFupDate.AutoSize = True
        Me.lblFupDate.BackColor = System.Drawing.Color.Transparent
        Me.lblFupDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFupDate.Location = New System.Drawing.Point(19, 77)
        Me.lblFupDate.Name = "lblFupDate"
        Me.lblFupDate.Size = New System.Drawing.Size(79, 13)
        Me.lblFupDate.TabIndex = 12
        Me.lblFupDate.Text = "Follow Up Date"
        '
        'txtFupRemarks
        '
        Me.txtFupRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtFupRemarks.Location = New System.Drawing.Point(157, 155)
        Me.txtFupRemarks.MaxLength = 255
        Me.txtFupRemarks.Multiline = True
        Me.txtFupRemarks.Name = "txtFupRemarks"
        Me.txtFupRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFupRemarks.Size = New System.Drawing.Size(245, 93)
        Me.txtFupRemarks.TabIndex = 6
        Me.toottipFollowupDetail.SetToolTip(Me.txtFupRemarks, "Enter Followup Remarks")
        '
        'cboFupType
        '
        Me.cboFupType.BackColor = System.Drawing.Color.White
        Me.cboFupType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFupType.ForeColor = System.Drawing.Color.Black
        Me.cboFupType.FormattingEnabled = True
        Me.cboFupType.Location = New System.Drawing.Point(157, 128)
        Me.cboFupType.Name = "cboFupType"
        Me.cboFupType.Size = New System.Drawing.Size(245, 21)
        Me.cboFupType.TabIndex = 3
        Me.toottipFollowupDetail.SetToolTip(Me.cboFupType, "Select Followup Type")
        '
        'dtpFupTime
        '
        Me.dtpFupTime.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpFupTime.CustomFormat = "hh:mm tt"
        Me.dtpFupTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFupTime.Location = New System.Drawing.Point(157, 101)
        Me.dtpFupTime.Name = "dtpFupTime"
        Me.dtpFupTime.ShowUpDown = True
        Me.dtpFupTime.Size = New System.Drawing.Size(93, 21)
        Me.dtpFupTime.TabIndex = 2
        Me.toottipFollowupDetail.SetToolTip(Me.dtpFupTime, "Enter Followup Time")
        '
        'dtpFupDate
        '
        Me.dtpFupDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpFupDate.CustomFormat = ""
        Me.dtpFupDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFupDate.Location = New System.Drawing.Point(157, 74)
        Me.dtpFupDate.Name = "dtpFupDate"
        Me.dtpFupDate.Size = New System.Drawing.Size(93, 21)
        Me.dtpFupDate.TabIndex = 1
        Me.toottipFollowupDetail.SetToolTip(Me.dtpFupDate, "Enter Followup Date")
        '
        'lblFollowupDetails
        '
        Me.lblFollowupDetails.AutoSize = True
        Me.lblFollowupDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblFollowupDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFollowupDetails.Location = New System.Drawing.Point(19, 53)
        Me.lblFollowupDetails.Name = "lblFollowupDetails"
        Me.lblFollowupDetails.Size = New System.Drawing.Size(102, 13)
        Me.lblFollowupDetails.TabIndex = 16
        Me.lblFollowupDetails.Text = "Follow Up Details"
        '
        'lblNextFollowUpDetails
        '
        Me.lblNextFollowUpDetails.AutoSize = True
        Me.lblNextFollowUpDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblNextFollowUpDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextFollowUpDetails.Location = New System.Drawing.Point(19, 264)
        Me.lblNextFollowUpDetails.Name = "lblNextFollowUpDetails"
        Me.lblNextFollowUpDetails.Size = New System.Drawing.Size(131, 13)
        Me.lblNextFollowUpDetails.TabIndex = 17
        Me.lblNextFollowUpDetails.Text = "Next Follow Up Details"
        '
        'lblNextFupRemarks
        '
        Me.lblNextFupRemarks.AutoSize = True
        Me.lblNextFupRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblNextFupRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextFupRemarks.Location = New System.Drawing.Point(19, 341)
        Me.lblNextFupRemarks.Name = "lblNextFupRemarks"
        Me.lblNextFupRemarks.Size = New System.Drawing.Size(123, 13)
        Me.lblNextFupRemarks.TabIndex = 23
        Me.lblNextFupRemarks.Text = "Next Follow Up Remarks"
        '
        'lblNextFupTime
        '
        Me.lblNextFupTime.AutoSize = True
        Me.lblNextFupTime.BackColor = System.Drawing.Color.Transparent
        Me.lblNextFupTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextFupTime.Location = New System.Drawing.Point(19, 314)
        Me.lblNextFupTime.Name = "lblNextFupTime"
        Me.lblNextFupTime.Size = New System.Drawing.Size(104, 13)
        Me.lblNextFupTime.TabIndex = 22
        Me.lblNextFupTime.Text = "Next Follow Up Time"
        '
        'lblNextfupDate
        '
        Me.lblNextfupDate.AutoSize = True
        Me.lblNextfupDate.BackColor = System.Drawing.Color.Transparent
        Me.lblNextfupDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextfupDate.Location = New System.Drawing.Point(19, 288)
        Me.lblNextfupDate.Name = "lblNextfupDate"
        Me.lblNextfupDate.Size = New System.Drawing.Size(105, 13)
        Me.lblNextfupDate.TabIndex = 21
        Me.lblNextfupDate.Text = "Next Follow Up Date"
        '
        'txtNextFupRemarks
        '
        Me.txtNextFupRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtNextFupRemarks.Location = New System.Drawing.Point(155, 339)
        Me.txtNextFupRemarks.MaxLength = 255
        Me.txtNextFupRemarks.Multiline = True
        Me.txtNextFupRemarks.Name = "txtNextFupRemarks"
        Me.txtNextFupRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNextFupRemarks.Size = New System.Drawing.Size(241, 93)
        Me.txtNextFupRemarks.TabIndex = 11
        Me.toottipFollowupDetail.SetToolTip(Me.txtNextFupRemarks, "Enter Next Followup Remarks")
        '
        'dtpNextFupTime
        '
        Me.dtpNextFupTime.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpNextFupTime.CustomFormat = "hh:mm tt"
        Me.dtpNextFupTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNextFupTime.Location = New System.Drawing.Point(155, 310)
        Me.dtpNextFupTime.Name = "dtpNextFupTime"
        Me.dtpNextFupTime.ShowUpDown = True
        Me.dtpNextFupTime.Size = New System.Drawing.Size(94, 21)
        Me.dtpNextFupTime.TabIndex = 8
        Me.toottipFollowupDetail.SetToolTip(Me.dtpNextFupTime, "Enter Next Followup Time")
        '
        'dtpNextFupDate
        '
        Me.dtpNextFupDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpNextFupDate.CustomFormat = ""
        Me.dtpNextFupDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpNextFupDate.Location = New System.Drawing.Point(155, 284)
        Me.dtpNextFupDate.Name = "dtpNextFupDate"
        Me.dtpNextFupDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpNextFupDate.TabIndex = 7
        Me.toottipFollowupDetail.SetToolTip(Me.dtpNextFupDate, "Enter Next Followup Date")
        '
        'chkRemindme
        '
        Me.chkRemindme.AutoSize = True
        Me.chkRemindme.BackColor = System.Drawing.Color.Transparent
        Me.chkRemindme.Location = New System.Drawing.Point(265, 288)
        Me.chkRemindme.Name = "chkRemindme"
        Me.chkRemindme.Size = New System.Drawing.Size(78, 17)
        Me.chkRemindme.TabIndex = 9
        Me.chkRemindme.Text = "Remind Me"
        Me.toottipFollowupDetail.SetToolTip(Me.chkRemindme, "Remind Me")
        Me.chkRemindme.UseVisualStyleBackColor = False
        '
        'lblBefore
        '
        Me.lblBefore.AutoSize = True
        Me.lblBefore.BackColor = System.Drawing.Color.Transparent
        Me.lblBefore.Location = New System.Drawing.Point(265, 313)
        Me.lblBefore.Name = "lblBefore"
        Me.lblBefore.Size = New System.Drawing.Size(39, 13)
        Me.lblBefore.TabIndex = 30
        Me.lblBefore.Text = "Before"
        '
        'cboRemindBefore
        '
        Me.cboRemindBefore.BackColor = System.Drawing.Color.White
        Me.cboRemindBefore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRemindBefore.Enabled = False
        Me.cboRemindBefore.ForeColor = System.Drawing.Color.Black
        Me.cboRemindBefore.FormattingEnabled = True
        Me.cboRemindBefore.Location = New System.Drawing.Point(310, 309)
        Me.cboRemindBefore.Name = "cboRemindBefore"
        Me.cboRemindBefore.Size = New System.Drawing.Size(86, 21)
        Me.cboRemindBefore.TabIndex = 10
        Me.toottipFollowupDetail.SetToolTip(Me.cboRemindBefore, "Select Remind Before")
        '
        'btnRefreshFollowupType
        '
        Me.btnRefreshFollowupType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshFollowupType.Location = New System.Drawing.Point(442, 127)
        Me.btnRefreshFollowupType.Name = "btnRefreshFollowupType"
        Me.btnRefreshFollowupType.Size = New System.Drawing.Size(30, 21)
        Me.btnRefreshFollowupType.TabIndex = 5
        Me.btnRefreshFollowupType.Text = "R"
        Me.toottipFollowupDetail.SetToolTip(Me.btnRefreshFollowupType, "Refresh Followup Type List")
        Me.btnRefreshFollowupType.UseVisualStyleBackColor = True
        '
        'btnAddFollowupType
        '
        Me.btnAddFollowupType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddFollowupType.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddFollowupType.Location = New System.Drawing.Point(408, 127)
        Me.btnAddFollowupType.Name = "btnAddFollowupType"
        Me.btnAddFollowupType.Size = New System.Drawing.Size(30, 21)
        Me.btnAddFollowupType.TabIndex = 4
        Me.btnAddFollowupType.Text = "+"
        Me.toottipFollowupDetail.SetToolTip(Me.btnAddFollowupType, "Add Followup Type")
        Me.btnAddFollowupType.UseVisualStyleBackColor = True
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripSeparator1, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(474, 38)
        Me.TlStrip.TabIndex = 118
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 35)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 38)
        Me.ToolStripSeparator1.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 35)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toottipFollowupDetail
        '
        Me.toottipFollowupDetail.ForeColor = System.Drawing.Color.Black
        '
        'frmFollowupDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(474, 446)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.btnRefreshFollowupType)
        Me.Controls.Add(Me.btnAddFollowupType)
        Me.Controls.Add(Me.cboRemindBefore)
        Me.Controls.Add(Me.lblBefore)
        Me.Controls.Add(Me.chkRemindme)
        Me.Controls.Add(Me.lblNextFupRemarks)
        Me.Controls.Add(Me.lblNextFupTime)
        Me.Controls.Add(Me.lblNextfupDate)
        Me.Controls.Add(Me.txtNextFupRemarks)
        Me.Controls.Add(Me.dtpNextFupTime)
        Me.Controls.Add(Me.dtpNextFupDate)
        Me.Controls.Add(Me.lblNextFollowUpDetails)
        Me.Controls.Add(Me.lblFollowupDetails)
        Me.Controls.Add(Me.lblfupRemarks)
        Me.Controls.Add(Me.lblFuptype)
        Me.Controls.Add(Me.lblFupTime)
        Me.Controls.Add(Me.lblFupDate)
        Me.Controls.Add(Me.txtFupRemarks)
        Me.Controls.Add(Me.cboFupType)
        Me.Controls.Add(Me.dtpFupTime)
        Me.Controls.Add(Me.dtpFupDate)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFollowupDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Followup Details"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblfupRemarks As System.Windows.Forms.Label
    Friend WithEvents lblFuptype As System.Windows.Forms.Label
    Friend WithEvents lblFupTime As System.Windows.Forms.Label
    Friend WithEvents lblFupDate As System.Windows.Forms.Label
    Friend WithEvents txtFupRemarks As System.Windows.Forms.TextBox
    Friend WithEvents cboFupType As System.Windows.Forms.ComboBox
    Friend WithEvents dtpFupTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFupDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFollowupDetails As System.Windows.Forms.Label
    Friend WithEvents lblNextFollowUpDetails As System.Windows.Forms.Label
    Friend WithEvents lblNextFupRemarks As System.Windows.Forms.Label
    Friend WithEvents lblNextFupTime As System.Windows.Forms.Label
    Friend WithEvents lblNextfupDate As System.Windows.Forms.Label
    Friend WithEvents txtNextFupRemarks As System.Windows.Forms.TextBox
    Friend WithEvents dtpNextFupTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpNextFupDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkRemindme As System.Windows.Forms.CheckBox
    Friend WithEvents lblBefore As System.Windows.Forms.Label
    Friend WithEvents cboRemindBefore As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefreshFollowupType As System.Windows.Forms.Button
    Friend WithEvents btnAddFollowupType As System.Windows.Forms.Button
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents toottipFollowupDetail As System.Windows.Forms.ToolTip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
