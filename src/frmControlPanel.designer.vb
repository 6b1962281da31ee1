<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControlPanel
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
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.tsControlPanel = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.cmsDMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsFTP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiFTPEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFTPProperty = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsBackup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiBkEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBkProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiSMSEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSMSProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblOrgange = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.ttControlPanel = New System.Windows.Forms.ToolTip(Me.components)
        Me.pbReport = New System.Windows.Forms.PictureBox()
        Me.cmsReport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiBrowse = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbSMS = New System.Windows.Forms.PictureBox()
        Me.pbSettings = New System.Windows.Forms.PictureBox()
        Me.cmsSettings = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiSetProp = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbBackup = New System.Windows.Forms.PictureBox()
        Me.pbFTP = New System.Windows.Forms.PictureBox()
        Me.pbAttachment = New System.Windows.Forms.PictureBox()
        Me.tsControlPanel.SuspendLayout()
        Me.cmsDMS.SuspendLayout()
        Me.cmsFTP.SuspendLayout()
        Me.cmsBackup.SuspendLayout()
        Me.cmsSMS.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.pbReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsReport.SuspendLayout()
        CType(Me.pbSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsSettings.SuspendLayout()
        CType(Me.pbBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsControlPanel
        '
        Me.tsControlPanel.BackColor = System.Drawing.Color.White
        Me.tsControlPanel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsControlPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.tsControlPanel.Name = "tsControlPanel"
        Me.tsControlPanel.Size = New System.Drawing.Size(825, 36)
        Me.tsControlPanel.TabIndex = 17
        Me.tsControlPanel.Text = "ToolStrip"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'cmsDMS
        '
        Me.cmsDMS.BackColor = System.Drawing.Color.White
        Me.cmsDMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiEnable, Me.tsmiProperties})
        Me.cmsDMS.Name = "cmsDMS"
        Me.cmsDMS.ShowImageMargin = False
        Me.cmsDMS.Size = New System.Drawing.Size(110, 48)
        '
        'tsmiEnable
        '
        Me.tsmiEnable.BackColor = System.Drawing.Color.White
        Me.tsmiEnable.Name = "tsmiEnable"
        Me.tsmiEnable.Size = New System.Drawing.Size(109, 22)
        Me.tsmiEnable.Text = "Enable"
        '
        'tsmiProperties
        '
        Me.tsmiProperties.Enabled = False
        Me.tsmiProperties.Name = "tsmiProperties"
        Me.tsmiProperties.Size = New System.Drawing.Size(109, 22)
        Me.tsmiProperties.Text = "Properties"
        '
        'cmsFTP
        '
        Me.cmsFTP.BackColor = System.Drawing.Color.White
        Me.cmsFTP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFTPEnable, Me.tsmiFTPProperty})
        Me.cmsFTP.Name = "cmsFTP"
        Me.cmsFTP.ShowImageMargin = False
        Me.cmsFTP.Size = New System.Drawing.Size(110, 48)
        '
        'tsmiFTPEnable
        '
        Me.tsmiFTPEnable.Name = "tsmiFTPEnable"
        Me.tsmiFTPEnable.Size = New System.Drawing.Size(109, 22)
        Me.tsmiFTPEnable.Text = "Enable"
        '
        'tsmiFTPProperty
        '
        Me.tsmiFTPProperty.Enabled = False
        Me.tsmiFTPProperty.Name = "tsmiFTPProperty"
        Me.tsmiFTPProperty.Size = New System.Drawing.Size(109, 22)
        Me.tsmiFTPProperty.Text = "Properties"
        '
        'cmsBackup
        '
        Me.cmsBackup.BackColor = System.Drawing.Color.White
        Me.cmsBackup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiBkEnable, Me.tsmiBkProperties})
        Me.cmsBackup.Name = "cmsBackup"
        Me.cmsBackup.ShowImageMargin = False
        Me.cmsBackup.Size = New System.Drawing.Size(110, 48)
        '
        'tsmiBkEnable
        '
        Me.tsmiBkEnable.Name = "tsmiBkEnable"
        Me.tsmiBkEnable.Size = New System.Drawing.Size(109, 22)
        Me.tsmiBkEnable.Text = "Enable"
        '
        'tsmiBkProperties
        '
        Me.tsmiBkProperties.Enabled = False
        Me.tsmiBkProperties.Name = "tsmiBkProperties"
        Me.tsmiBkProperties.Size = New System.Drawing.Size(109, 22)
        Me.tsmiBkProperties.Text = "Properties"
        '
        'cmsSMS
        '
        Me.cmsSMS.BackColor = System.Drawing.Color.White
        Me.cmsSMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSMSEnable, Me.tsmiSMSProperties})
        Me.cmsSMS.Name = "cmsSMS"
        Me.cmsSMS.ShowImageMargin = False
        Me.cmsSMS.Size = New System.Drawing.Size(110, 48)
        '
        'tsmiSMSEnable
        '
        Me.tsmiSMSEnable.Name = "tsmiSMSEnable"
        Me.tsmiSMSEnable.Size = New System.Drawing.Size(109, 22)
        Me.tsmiSMSEnable.Text = "Enable"
        '
        'tsmiSMSProperties
        '
        Me.tsmiSMSProperties.Enabled = False
        Me.tsmiSMSProperties.Name = "tsmiSMSProperties"
        Me.tsmiSMSProperties.Size = New System.Drawing.Size(109, 22)
        Me.tsmiSMSProperties.Text = "Properties"
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.Label1)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance4
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(825, 58)
        Me.ugbDetails.TabIndex = 667
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(160, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(87, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Panel"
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(811, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 18)
        Me.Label1.TabIndex = 663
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
        Me.lblEmo.Location = New System.Drawing.Point(55, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(113, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Control"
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
        'pbReport
        '
        Me.pbReport.ContextMenuStrip = Me.cmsReport
        Me.pbReport.Image = My.Resources.Resources.Report
        Me.pbReport.Location = New System.Drawing.Point(737, 121)
        Me.pbReport.Name = "pbReport"
        Me.pbReport.Size = New System.Drawing.Size(88, 88)
        Me.pbReport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbReport.TabIndex = 669
        Me.pbReport.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbReport, "Replace Report")
        Me.pbReport.Visible = False
        '
        'cmsReport
        '
        Me.cmsReport.BackColor = System.Drawing.Color.White
        Me.cmsReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiBrowse})
        Me.cmsReport.Name = "cmsReport"
        Me.cmsReport.ShowImageMargin = False
        Me.cmsReport.Size = New System.Drawing.Size(135, 26)
        '
        'tsmiBrowse
        '
        Me.tsmiBrowse.Name = "tsmiBrowse"
        Me.tsmiBrowse.Size = New System.Drawing.Size(134, 22)
        Me.tsmiBrowse.Text = "Replace Report"
        '
        'pbSMS
        '
        Me.pbSMS.BackColor = System.Drawing.Color.White
        Me.pbSMS.ContextMenuStrip = Me.cmsSMS
        Me.pbSMS.Image = My.Resources.Resources.smsCP
        Me.pbSMS.Location = New System.Drawing.Point(605, 121)
        Me.pbSMS.Name = "pbSMS"
        Me.pbSMS.Size = New System.Drawing.Size(88, 88)
        Me.pbSMS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbSMS.TabIndex = 27
        Me.pbSMS.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbSMS, "SMS")
        '
        'pbSettings
        '
        Me.pbSettings.ContextMenuStrip = Me.cmsSettings
        Me.pbSettings.Image = My.Resources.Resources.dmsCP
        Me.pbSettings.Location = New System.Drawing.Point(45, 121)
        Me.pbSettings.Name = "pbSettings"
        Me.pbSettings.Size = New System.Drawing.Size(88, 88)
        Me.pbSettings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbSettings.TabIndex = 668
        Me.pbSettings.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbSettings, "DMS Settings")
        Me.pbSettings.Visible = False
        '
        'cmsSettings
        '
        Me.cmsSettings.BackColor = System.Drawing.Color.White
        Me.cmsSettings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSetProp})
        Me.cmsSettings.Name = "cmsSettings"
        Me.cmsSettings.ShowImageMargin = False
        Me.cmsSettings.Size = New System.Drawing.Size(110, 26)
        '
        'tsmiSetProp
        '
        Me.tsmiSetProp.Name = "tsmiSetProp"
        Me.tsmiSetProp.Size = New System.Drawing.Size(109, 22)
        Me.tsmiSetProp.Text = "Properties"
        '
        'pbBackup
        '
        Me.pbBackup.BackColor = System.Drawing.Color.Transparent
        Me.pbBackup.ContextMenuStrip = Me.cmsBackup
        Me.pbBackup.Image = My.Resources.Resources.backup_CP
        Me.pbBackup.Location = New System.Drawing.Point(465, 121)
        Me.pbBackup.Name = "pbBackup"
        Me.pbBackup.Size = New System.Drawing.Size(88, 88)
        Me.pbBackup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbBackup.TabIndex = 24
        Me.pbBackup.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbBackup, "Backup")
        '
        'pbFTP
        '
        Me.pbFTP.BackColor = System.Drawing.Color.Transparent
        Me.pbFTP.ContextMenuStrip = Me.cmsFTP
        Me.pbFTP.Image = My.Resources.Resources.attachment_sCP
        Me.pbFTP.Location = New System.Drawing.Point(185, 121)
        Me.pbFTP.Name = "pbFTP"
        Me.pbFTP.Size = New System.Drawing.Size(88, 88)
        Me.pbFTP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFTP.TabIndex = 21
        Me.pbFTP.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbFTP, "Attachment (Secured)")
        '
        'pbAttachment
        '
        Me.pbAttachment.BackColor = System.Drawing.Color.Transparent
        Me.pbAttachment.ContextMenuStrip = Me.cmsDMS
        Me.pbAttachment.Image = My.Resources.Resources.attachment_CP
        Me.pbAttachment.Location = New System.Drawing.Point(325, 121)
        Me.pbAttachment.Name = "pbAttachment"
        Me.pbAttachment.Size = New System.Drawing.Size(88, 88)
        Me.pbAttachment.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbAttachment.TabIndex = 18
        Me.pbAttachment.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbAttachment, "Attachment")
        '
        'frmControlPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.pbReport)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.tsControlPanel)
        Me.Controls.Add(Me.pbSMS)
        Me.Controls.Add(Me.pbSettings)
        Me.Controls.Add(Me.pbBackup)
        Me.Controls.Add(Me.pbFTP)
        Me.Controls.Add(Me.pbAttachment)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmControlPanel"
        Me.ShowInTaskbar = False
        Me.Text = "Control Panel"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsControlPanel.ResumeLayout(False)
        Me.tsControlPanel.PerformLayout()
        Me.cmsDMS.ResumeLayout(False)
        Me.cmsFTP.ResumeLayout(False)
        Me.cmsBackup.ResumeLayout(False)
        Me.cmsSMS.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.pbReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsReport.ResumeLayout(False)
        CType(Me.pbSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsSettings.ResumeLayout(False)
        CType(Me.pbBackup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFTP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsControlPanel As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbAttachment As System.Windows.Forms.PictureBox
    Friend WithEvents cmsDMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbFTP As System.Windows.Forms.PictureBox
    Friend WithEvents cmsFTP As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiFTPEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFTPProperty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbBackup As System.Windows.Forms.PictureBox
    Friend WithEvents cmsBackup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiBkEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiBkProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbSMS As System.Windows.Forms.PictureBox
    Friend WithEvents cmsSMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiSMSEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSMSProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents ttControlPanel As System.Windows.Forms.ToolTip
    Friend WithEvents pbSettings As System.Windows.Forms.PictureBox
    Friend WithEvents cmsSettings As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiSetProp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbReport As System.Windows.Forms.PictureBox
    Friend WithEvents cmsReport As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiBrowse As System.Windows.Forms.ToolStripMenuItem
End Class
