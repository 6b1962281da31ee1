<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFollowupAttacment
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
        Me.components = New System.ComponentModel.Container()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpAttchement = New System.Windows.Forms.DateTimePicker()
        Me.lbldate = New System.Windows.Forms.Label()
        Me.lblAttcombo = New System.Windows.Forms.Label()
        Me.btnOpenDialogBox = New System.Windows.Forms.Button()
        Me.cboAttachmentType = New System.Windows.Forms.ComboBox()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.txtAttachRemarks = New System.Windows.Forms.TextBox()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnRefreshLinkType = New System.Windows.Forms.Button()
        Me.btnAddLinkType = New System.Windows.Forms.Button()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.tooltipFollowupAtt = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(9, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "File Name*"
        '
        'dtpAttchement
        '
        Me.dtpAttchement.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAttchement.Location = New System.Drawing.Point(96, 58)
        Me.dtpAttchement.Name = "dtpAttchement"
        Me.dtpAttchement.Size = New System.Drawing.Size(88, 21)
        Me.dtpAttchement.TabIndex = 1
        Me.tooltipFollowupAtt.SetToolTip(Me.dtpAttchement, "Attachment Date")
        '
        'lbldate
        '
        Me.lbldate.AutoSize = True
        Me.lbldate.BackColor = System.Drawing.Color.Transparent
        Me.lbldate.Location = New System.Drawing.Point(9, 63)
        Me.lbldate.Name = "lbldate"
        Me.lbldate.Size = New System.Drawing.Size(30, 13)
        Me.lbldate.TabIndex = 28
        Me.lbldate.Text = "Date"
        '
        'lblAttcombo
        '
        Me.lblAttcombo.AutoSize = True
        Me.lblAttcombo.BackColor = System.Drawing.Color.Transparent
        Me.lblAttcombo.Location = New System.Drawing.Point(9, 92)
        Me.lblAttcombo.Name = "lblAttcombo"
        Me.lblAttcombo.Size = New System.Drawing.Size(82, 13)
        Me.lblAttcombo.TabIndex = 29
        Me.lblAttcombo.Text = "Document Type"
        '
        'btnOpenDialogBox
        '
        Me.btnOpenDialogBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenDialogBox.Location = New System.Drawing.Point(299, 109)
        Me.btnOpenDialogBox.Name = "btnOpenDialogBox"
        Me.btnOpenDialogBox.Size = New System.Drawing.Size(31, 23)
        Me.btnOpenDialogBox.TabIndex = 6
        Me.btnOpenDialogBox.Text = "..."
        Me.tooltipFollowupAtt.SetToolTip(Me.btnOpenDialogBox, "Browse File")
        Me.btnOpenDialogBox.UseVisualStyleBackColor = True
        '
        'cboAttachmentType
        '
        Me.cboAttachmentType.ForeColor = System.Drawing.Color.Black
        Me.cboAttachmentType.FormattingEnabled = True
        Me.cboAttachmentType.Location = New System.Drawing.Point(96, 84)
        Me.cboAttachmentType.Name = "cboAttachmentType"
        Me.cboAttachmentType.Size = New System.Drawing.Size(185, 21)
        Me.cboAttachmentType.TabIndex = 2
        Me.tooltipFollowupAtt.SetToolTip(Me.cboAttachmentType, "Document Type")
        '
        'txtFileName
        '
        Me.txtFileName.ForeColor = System.Drawing.Color.Black
        Me.txtFileName.Location = New System.Drawing.Point(96, 111)
        Me.txtFileName.MaxLength = 255
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(185, 21)
        Me.txtFileName.TabIndex = 5
        Me.tooltipFollowupAtt.SetToolTip(Me.txtFileName, "Enter File Name")
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Location = New System.Drawing.Point(9, 150)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 30
        Me.lblRemarks.Text = "Remarks"
        '
        'txtAttachRemarks
        '
        Me.txtAttachRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtAttachRemarks.Location = New System.Drawing.Point(96, 138)
        Me.txtAttachRemarks.MaxLength = 255
        Me.txtAttachRemarks.Multiline = True
        Me.txtAttachRemarks.Name = "txtAttachRemarks"
        Me.txtAttachRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAttachRemarks.Size = New System.Drawing.Size(185, 86)
        Me.txtAttachRemarks.TabIndex = 7
        Me.tooltipFollowupAtt.SetToolTip(Me.txtAttachRemarks, "Enter Remarks")
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'btnRefreshLinkType
        '
        Me.btnRefreshLinkType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshLinkType.Location = New System.Drawing.Point(336, 83)
        Me.btnRefreshLinkType.Name = "btnRefreshLinkType"
        Me.btnRefreshLinkType.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshLinkType.TabIndex = 4
        Me.btnRefreshLinkType.Text = "R"
        Me.tooltipFollowupAtt.SetToolTip(Me.btnRefreshLinkType, "Refresh Document Type List")
        Me.btnRefreshLinkType.UseVisualStyleBackColor = True
        '
        'btnAddLinkType
        '
        Me.btnAddLinkType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddLinkType.Location = New System.Drawing.Point(300, 83)
        Me.btnAddLinkType.Name = "btnAddLinkType"
        Me.btnAddLinkType.Size = New System.Drawing.Size(30, 22)
        Me.btnAddLinkType.TabIndex = 3
        Me.btnAddLinkType.Text = "+"
        Me.tooltipFollowupAtt.SetToolTip(Me.btnAddLinkType, "Add Document Type")
        Me.btnAddLinkType.UseVisualStyleBackColor = True
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.ToolStripSeparator1, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(374, 38)
        Me.TlStrip.TabIndex = 116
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
        'tooltipFollowupAtt
        '
        Me.tooltipFollowupAtt.ForeColor = System.Drawing.Color.Black
        '
        'frmFollowupAttacment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(374, 243)
        Me.Controls.Add(Me.cboAttachmentType)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.txtAttachRemarks)
        Me.Controls.Add(Me.btnRefreshLinkType)
        Me.Controls.Add(Me.dtpAttchement)
        Me.Controls.Add(Me.btnOpenDialogBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnAddLinkType)
        Me.Controls.Add(Me.lbldate)
        Me.Controls.Add(Me.lblAttcombo)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFollowupAttacment"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Followup Attachment"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpAttchement As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbldate As System.Windows.Forms.Label
    Friend WithEvents lblAttcombo As System.Windows.Forms.Label
    Friend WithEvents btnOpenDialogBox As System.Windows.Forms.Button
    Friend WithEvents cboAttachmentType As System.Windows.Forms.ComboBox
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents txtAttachRemarks As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnRefreshLinkType As System.Windows.Forms.Button
    Friend WithEvents btnAddLinkType As System.Windows.Forms.Button
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tooltipFollowupAtt As System.Windows.Forms.ToolTip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
