Partial Class frmFollowUp
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle13 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle14 = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grpboxNextFollowupDetails = New System.Windows.Forms.GroupBox
        Me.txtNextFollowupTime = New System.Windows.Forms.TextBox
        Me.txtNextFollowupRemarks = New System.Windows.Forms.TextBox
        Me.txtNextFollowupDate = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtRegion = New System.Windows.Forms.TextBox
        Me.btnFupDelete = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.btnFupEdit = New System.Windows.Forms.Button
        Me.lblRegion = New System.Windows.Forms.Label
        Me.btnFupAdd = New System.Windows.Forms.Button
        Me.lblContactPerson = New System.Windows.Forms.Label
        Me.grdFollowUp = New System.Windows.Forms.DataGridView
        Me.ContextMenuFollowupDetail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAddFollowupDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmEditFollowupDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDeleteFollowupDetail = New System.Windows.Forms.ToolStripMenuItem
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.chkShowNextDetail = New System.Windows.Forms.CheckBox
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblEmailId = New System.Windows.Forms.Label
        Me.txtEnqName = New System.Windows.Forms.TextBox
        Me.lstProdEnquiry = New System.Windows.Forms.ListBox
        Me.txtEnqTeleNo = New System.Windows.Forms.TextBox
        Me.txtEnqEmailid = New System.Windows.Forms.TextBox
        Me.txtEnqContact = New System.Windows.Forms.TextBox
        Me.lblProEnquiryFor = New System.Windows.Forms.Label
        Me.utpcTeam = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblEnquiryNo = New System.Windows.Forms.Label
        Me.grdProductDetails = New System.Windows.Forms.DataGridView
        Me.lblEnqDate = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.dtpClosureDate1 = New System.Windows.Forms.DateTimePicker
        Me.lblEnqTime = New System.Windows.Forms.Label
        Me.lblClosureDate = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtEnqTime = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtEnqDate = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCustomerType = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPromoNo = New System.Windows.Forms.TextBox
        Me.lblMobile = New System.Windows.Forms.Label
        Me.txtPriority = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.lblWebsite = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.lblCustType = New System.Windows.Forms.Label
        Me.txtAttendedBy = New System.Windows.Forms.TextBox
        Me.txtEnquiryNo = New System.Windows.Forms.TextBox
        Me.txtReferredBy = New System.Windows.Forms.TextBox
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.lblAttendedBy = New System.Windows.Forms.Label
        Me.txtTelNo = New System.Windows.Forms.TextBox
        Me.lblSource = New System.Windows.Forms.Label
        Me.txtMobileNo = New System.Windows.Forms.TextBox
        Me.lblPriority = New System.Windows.Forms.Label
        Me.txtEmailId = New System.Windows.Forms.TextBox
        Me.lblReferredby = New System.Windows.Forms.Label
        Me.txtWebsite = New System.Windows.Forms.TextBox
        Me.lblPromoNo = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnDeleteFile = New System.Windows.Forms.Button
        Me.grdAttachment = New System.Windows.Forms.DataGridView
        Me.ContextMenuAttachment = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmViewAttachFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAddAttachFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDeleteAttachFile = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAddFile = New System.Windows.Forms.Button
        Me.lblAttDetails = New System.Windows.Forms.Label
        Me.btnViewFile = New System.Windows.Forms.Button
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnDeleteLinkFile = New System.Windows.Forms.Button
        Me.grdFollowupLink = New System.Windows.Forms.DataGridView
        Me.ContextMenuLink = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmViewLinkFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAddLinkFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDeleteLinkFile = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAddLinkFile = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.bntViewLinkfile = New System.Windows.Forms.Button
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnDeleteFTP = New System.Windows.Forms.Button
        Me.grdFTP = New System.Windows.Forms.DataGridView
        Me.cmsFTP = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiViewFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAddFile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeleteFile = New System.Windows.Forms.ToolStripMenuItem
        Me.btnAddFTP = New System.Windows.Forms.Button
        Me.lblFTP = New System.Windows.Forms.Label
        Me.btnViewFileFTP = New System.Windows.Forms.Button
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnRefreshQuotation = New System.Windows.Forms.Button
        Me.btnAddQuotation = New System.Windows.Forms.Button
        Me.btnViewQuotation = New System.Windows.Forms.Button
        Me.lblQuotation = New System.Windows.Forms.Label
        Me.grdQuotation = New System.Windows.Forms.DataGridView
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.ErrFollowUp = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdEnquiry = New System.Windows.Forms.DataGridView
        Me.contextFollowupMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeEnquiryTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeClosureTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddFollowupDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddAttachmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddLinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAddFTPFile_contextmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ChkShowAll = New System.Windows.Forms.CheckBox
        Me.lblEnquiryDetails = New System.Windows.Forms.Label
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.cboSRegion = New System.Windows.Forms.ComboBox
        Me.cboSCustomerType = New System.Windows.Forms.ComboBox
        Me.txtSWebsite = New System.Windows.Forms.TextBox
        Me.txtSEmailID = New System.Windows.Forms.TextBox
        Me.txtSEnquiryNo = New System.Windows.Forms.TextBox
        Me.txtSTelephone = New System.Windows.Forms.TextBox
        Me.txtSAddress = New System.Windows.Forms.TextBox
        Me.txtSCPName = New System.Windows.Forms.TextBox
        Me.txtSName = New System.Windows.Forms.TextBox
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSerach = New System.Windows.Forms.Button
        Me.lblSRegion = New System.Windows.Forms.Label
        Me.lblSCustType = New System.Windows.Forms.Label
        Me.lblSWebsite = New System.Windows.Forms.Label
        Me.lblSEmail = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblSTelephone = New System.Windows.Forms.Label
        Me.lblSAddress = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tooltipFollowup = New System.Windows.Forms.ToolTip(Me.components)
        Me.utcFollowup = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblEmo = New System.Windows.Forms.Label
        Me.utpcGeneral.SuspendLayout()
        Me.grpboxNextFollowupDetails.SuspendLayout()
        CType(Me.grdFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuFollowupDetail.SuspendLayout()
        Me.utpcTeam.SuspendLayout()
        CType(Me.grdProductDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuAttachment.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.grdFollowupLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuLink.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsFTP.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.grdQuotation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.ErrFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextFollowupMenu.SuspendLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel2.SuspendLayout()
        CType(Me.utcFollowup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcFollowup.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Controls.Add(Me.grpboxNextFollowupDetails)
        Me.utpcGeneral.Controls.Add(Me.txtRegion)
        Me.utpcGeneral.Controls.Add(Me.btnFupDelete)
        Me.utpcGeneral.Controls.Add(Me.lblName)
        Me.utpcGeneral.Controls.Add(Me.btnFupEdit)
        Me.utpcGeneral.Controls.Add(Me.lblRegion)
        Me.utpcGeneral.Controls.Add(Me.btnFupAdd)
        Me.utpcGeneral.Controls.Add(Me.lblContactPerson)
        Me.utpcGeneral.Controls.Add(Me.grdFollowUp)
        Me.utpcGeneral.Controls.Add(Me.Label6)
        Me.utpcGeneral.Controls.Add(Me.txtMobile)
        Me.utpcGeneral.Controls.Add(Me.chkShowNextDetail)
        Me.utpcGeneral.Controls.Add(Me.lblTelephone)
        Me.utpcGeneral.Controls.Add(Me.Label21)
        Me.utpcGeneral.Controls.Add(Me.lblEmailId)
        Me.utpcGeneral.Controls.Add(Me.txtEnqName)
        Me.utpcGeneral.Controls.Add(Me.lstProdEnquiry)
        Me.utpcGeneral.Controls.Add(Me.txtEnqTeleNo)
        Me.utpcGeneral.Controls.Add(Me.txtEnqEmailid)
        Me.utpcGeneral.Controls.Add(Me.txtEnqContact)
        Me.utpcGeneral.Controls.Add(Me.lblProEnquiryFor)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 22)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(974, 328)
        '
        'grpboxNextFollowupDetails
        '
        Me.grpboxNextFollowupDetails.BackColor = System.Drawing.Color.Transparent
        Me.grpboxNextFollowupDetails.Controls.Add(Me.txtNextFollowupTime)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.txtNextFollowupRemarks)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.txtNextFollowupDate)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.Label18)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.Label17)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.Label9)
        Me.grpboxNextFollowupDetails.ForeColor = System.Drawing.Color.Black
        Me.grpboxNextFollowupDetails.Location = New System.Drawing.Point(352, 190)
        Me.grpboxNextFollowupDetails.Name = "grpboxNextFollowupDetails"
        Me.grpboxNextFollowupDetails.Size = New System.Drawing.Size(532, 98)
        Me.grpboxNextFollowupDetails.TabIndex = 58
        Me.grpboxNextFollowupDetails.TabStop = False
        Me.grpboxNextFollowupDetails.Text = "Next Followup Details"
        '
        'txtNextFollowupTime
        '
        Me.txtNextFollowupTime.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupTime.ForeColor = System.Drawing.Color.Black
        Me.txtNextFollowupTime.Location = New System.Drawing.Point(68, 54)
        Me.txtNextFollowupTime.MaxLength = 50
        Me.txtNextFollowupTime.Name = "txtNextFollowupTime"
        Me.txtNextFollowupTime.ReadOnly = True
        Me.txtNextFollowupTime.Size = New System.Drawing.Size(111, 21)
        Me.txtNextFollowupTime.TabIndex = 10
        Me.tooltipFollowup.SetToolTip(Me.txtNextFollowupTime, "Next Followup Time")
        '
        'txtNextFollowupRemarks
        '
        Me.txtNextFollowupRemarks.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtNextFollowupRemarks.Location = New System.Drawing.Point(254, 24)
        Me.txtNextFollowupRemarks.MaxLength = 50
        Me.txtNextFollowupRemarks.Multiline = True
        Me.txtNextFollowupRemarks.Name = "txtNextFollowupRemarks"
        Me.txtNextFollowupRemarks.ReadOnly = True
        Me.txtNextFollowupRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNextFollowupRemarks.Size = New System.Drawing.Size(202, 65)
        Me.txtNextFollowupRemarks.TabIndex = 11
        Me.tooltipFollowup.SetToolTip(Me.txtNextFollowupRemarks, "Next Followup Remarks")
        '
        'txtNextFollowupDate
        '
        Me.txtNextFollowupDate.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupDate.ForeColor = System.Drawing.Color.Black
        Me.txtNextFollowupDate.Location = New System.Drawing.Point(68, 24)
        Me.txtNextFollowupDate.MaxLength = 50
        Me.txtNextFollowupDate.Name = "txtNextFollowupDate"
        Me.txtNextFollowupDate.ReadOnly = True
        Me.txtNextFollowupDate.Size = New System.Drawing.Size(111, 21)
        Me.txtNextFollowupDate.TabIndex = 9
        Me.tooltipFollowup.SetToolTip(Me.txtNextFollowupDate, "Next Followup Date")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(17, 57)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "Time"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(200, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "Remarks"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(17, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = " Date"
        '
        'txtRegion
        '
        Me.txtRegion.BackColor = System.Drawing.Color.White
        Me.txtRegion.ForeColor = System.Drawing.Color.Black
        Me.txtRegion.Location = New System.Drawing.Point(119, 133)
        Me.txtRegion.MaxLength = 50
        Me.txtRegion.Name = "txtRegion"
        Me.txtRegion.ReadOnly = True
        Me.txtRegion.Size = New System.Drawing.Size(202, 21)
        Me.txtRegion.TabIndex = 6
        Me.tooltipFollowup.SetToolTip(Me.txtRegion, "Region")
        '
        'btnFupDelete
        '
        Me.btnFupDelete.Location = New System.Drawing.Point(890, 111)
        Me.btnFupDelete.Name = "btnFupDelete"
        Me.btnFupDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnFupDelete.TabIndex = 9
        Me.btnFupDelete.Text = "Delete"
        Me.tooltipFollowup.SetToolTip(Me.btnFupDelete, "Delete Followup")
        Me.btnFupDelete.UseVisualStyleBackColor = True
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(18, 22)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(34, 13)
        Me.lblName.TabIndex = 18
        Me.lblName.Text = "Name"
        '
        'btnFupEdit
        '
        Me.btnFupEdit.Location = New System.Drawing.Point(890, 82)
        Me.btnFupEdit.Name = "btnFupEdit"
        Me.btnFupEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnFupEdit.TabIndex = 8
        Me.btnFupEdit.Text = "Edit"
        Me.tooltipFollowup.SetToolTip(Me.btnFupEdit, "Edit Followup")
        Me.btnFupEdit.UseVisualStyleBackColor = True
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblRegion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegion.Location = New System.Drawing.Point(18, 136)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblRegion.TabIndex = 62
        Me.lblRegion.Text = "Region"
        '
        'btnFupAdd
        '
        Me.btnFupAdd.Location = New System.Drawing.Point(890, 50)
        Me.btnFupAdd.Name = "btnFupAdd"
        Me.btnFupAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnFupAdd.TabIndex = 7
        Me.btnFupAdd.Text = "Add"
        Me.tooltipFollowup.SetToolTip(Me.btnFupAdd, "Add New Followup")
        Me.btnFupAdd.UseVisualStyleBackColor = True
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactPerson.Location = New System.Drawing.Point(18, 50)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(81, 13)
        Me.lblContactPerson.TabIndex = 19
        Me.lblContactPerson.Text = "Contact Person"
        '
        'grdFollowUp
        '
        Me.grdFollowUp.AllowUserToAddRows = False
        Me.grdFollowUp.AllowUserToDeleteRows = False
        Me.grdFollowUp.AllowUserToOrderColumns = True
        Me.grdFollowUp.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowUp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdFollowUp.BackgroundColor = System.Drawing.Color.White
        Me.grdFollowUp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFollowUp.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFollowUp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFollowUp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdFollowUp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFollowUp.ContextMenuStrip = Me.ContextMenuFollowupDetail
        Me.grdFollowUp.EnableHeadersVisualStyles = False
        Me.grdFollowUp.GridColor = System.Drawing.Color.Gray
        Me.grdFollowUp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdFollowUp.Location = New System.Drawing.Point(352, 25)
        Me.grdFollowUp.MultiSelect = False
        Me.grdFollowUp.Name = "grdFollowUp"
        Me.grdFollowUp.ReadOnly = True
        Me.grdFollowUp.RowHeadersVisible = False
        Me.grdFollowUp.RowHeadersWidth = 15
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowUp.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grdFollowUp.RowTemplate.Height = 18
        Me.grdFollowUp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFollowUp.Size = New System.Drawing.Size(532, 157)
        Me.grdFollowUp.TabIndex = 32
        Me.grdFollowUp.TabStop = False
        '
        'ContextMenuFollowupDetail
        '
        Me.ContextMenuFollowupDetail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAddFollowupDetail, Me.tsmEditFollowupDetail, Me.tsmDeleteFollowupDetail})
        Me.ContextMenuFollowupDetail.Name = "ContextMenuFollowupDetail"
        Me.ContextMenuFollowupDetail.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuFollowupDetail.Size = New System.Drawing.Size(117, 70)
        '
        'tsmAddFollowupDetail
        '
        Me.tsmAddFollowupDetail.Name = "tsmAddFollowupDetail"
        Me.tsmAddFollowupDetail.Size = New System.Drawing.Size(116, 22)
        Me.tsmAddFollowupDetail.Text = "Add"
        '
        'tsmEditFollowupDetail
        '
        Me.tsmEditFollowupDetail.Name = "tsmEditFollowupDetail"
        Me.tsmEditFollowupDetail.Size = New System.Drawing.Size(116, 22)
        Me.tsmEditFollowupDetail.Text = "Edit"
        '
        'tsmDeleteFollowupDetail
        '
        Me.tsmDeleteFollowupDetail.Name = "tsmDeleteFollowupDetail"
        Me.tsmDeleteFollowupDetail.Size = New System.Drawing.Size(116, 22)
        Me.tsmDeleteFollowupDetail.Text = "Delete"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(352, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(257, 18)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Followup Details"
        Me.Label6.Visible = False
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.ForeColor = System.Drawing.Color.Black
        Me.txtMobile.Location = New System.Drawing.Point(119, 105)
        Me.txtMobile.MaxLength = 50
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.ReadOnly = True
        Me.txtMobile.Size = New System.Drawing.Size(202, 21)
        Me.txtMobile.TabIndex = 5
        Me.tooltipFollowup.SetToolTip(Me.txtMobile, "Mobile Number")
        '
        'chkShowNextDetail
        '
        Me.chkShowNextDetail.AutoSize = True
        Me.chkShowNextDetail.BackColor = System.Drawing.Color.Transparent
        Me.chkShowNextDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowNextDetail.Location = New System.Drawing.Point(752, 5)
        Me.chkShowNextDetail.Name = "chkShowNextDetail"
        Me.chkShowNextDetail.Size = New System.Drawing.Size(114, 17)
        Me.chkShowNextDetail.TabIndex = 57
        Me.chkShowNextDetail.Text = "Show More Details"
        Me.tooltipFollowup.SetToolTip(Me.chkShowNextDetail, "Show More Details")
        Me.chkShowNextDetail.UseVisualStyleBackColor = False
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelephone.Location = New System.Drawing.Point(18, 78)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(57, 13)
        Me.lblTelephone.TabIndex = 21
        Me.lblTelephone.Text = "Telephone"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(18, 107)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(57, 13)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "Mobile No."
        '
        'lblEmailId
        '
        Me.lblEmailId.AutoSize = True
        Me.lblEmailId.BackColor = System.Drawing.Color.Transparent
        Me.lblEmailId.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailId.Location = New System.Drawing.Point(18, 163)
        Me.lblEmailId.Name = "lblEmailId"
        Me.lblEmailId.Size = New System.Drawing.Size(45, 13)
        Me.lblEmailId.TabIndex = 22
        Me.lblEmailId.Text = "Email ID"
        '
        'txtEnqName
        '
        Me.txtEnqName.BackColor = System.Drawing.Color.White
        Me.txtEnqName.ForeColor = System.Drawing.Color.Black
        Me.txtEnqName.Location = New System.Drawing.Point(119, 22)
        Me.txtEnqName.MaxLength = 50
        Me.txtEnqName.Name = "txtEnqName"
        Me.txtEnqName.ReadOnly = True
        Me.txtEnqName.Size = New System.Drawing.Size(202, 21)
        Me.txtEnqName.TabIndex = 1
        Me.tooltipFollowup.SetToolTip(Me.txtEnqName, "Customer Name")
        '
        'lstProdEnquiry
        '
        Me.lstProdEnquiry.BackColor = System.Drawing.Color.White
        Me.lstProdEnquiry.ForeColor = System.Drawing.Color.Black
        Me.lstProdEnquiry.FormattingEnabled = True
        Me.lstProdEnquiry.Location = New System.Drawing.Point(119, 188)
        Me.lstProdEnquiry.Name = "lstProdEnquiry"
        Me.lstProdEnquiry.ScrollAlwaysVisible = True
        Me.lstProdEnquiry.Size = New System.Drawing.Size(202, 121)
        Me.lstProdEnquiry.TabIndex = 8
        Me.tooltipFollowup.SetToolTip(Me.lstProdEnquiry, "Product Enquiry List")
        '
        'txtEnqTeleNo
        '
        Me.txtEnqTeleNo.BackColor = System.Drawing.Color.White
        Me.txtEnqTeleNo.ForeColor = System.Drawing.Color.Black
        Me.txtEnqTeleNo.Location = New System.Drawing.Point(119, 78)
        Me.txtEnqTeleNo.MaxLength = 50
        Me.txtEnqTeleNo.Name = "txtEnqTeleNo"
        Me.txtEnqTeleNo.ReadOnly = True
        Me.txtEnqTeleNo.Size = New System.Drawing.Size(202, 21)
        Me.txtEnqTeleNo.TabIndex = 4
        Me.tooltipFollowup.SetToolTip(Me.txtEnqTeleNo, "Telephone")
        '
        'txtEnqEmailid
        '
        Me.txtEnqEmailid.BackColor = System.Drawing.Color.White
        Me.txtEnqEmailid.ForeColor = System.Drawing.Color.Black
        Me.txtEnqEmailid.Location = New System.Drawing.Point(119, 161)
        Me.txtEnqEmailid.MaxLength = 50
        Me.txtEnqEmailid.Name = "txtEnqEmailid"
        Me.txtEnqEmailid.ReadOnly = True
        Me.txtEnqEmailid.Size = New System.Drawing.Size(202, 21)
        Me.txtEnqEmailid.TabIndex = 7
        Me.tooltipFollowup.SetToolTip(Me.txtEnqEmailid, "Email ID")
        '
        'txtEnqContact
        '
        Me.txtEnqContact.BackColor = System.Drawing.Color.White
        Me.txtEnqContact.ForeColor = System.Drawing.Color.Black
        Me.txtEnqContact.Location = New System.Drawing.Point(119, 50)
        Me.txtEnqContact.MaxLength = 50
        Me.txtEnqContact.Name = "txtEnqContact"
        Me.txtEnqContact.ReadOnly = True
        Me.txtEnqContact.Size = New System.Drawing.Size(202, 21)
        Me.txtEnqContact.TabIndex = 2
        Me.tooltipFollowup.SetToolTip(Me.txtEnqContact, "Contact Person")
        '
        'lblProEnquiryFor
        '
        Me.lblProEnquiryFor.AutoSize = True
        Me.lblProEnquiryFor.BackColor = System.Drawing.Color.Transparent
        Me.lblProEnquiryFor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProEnquiryFor.Location = New System.Drawing.Point(18, 195)
        Me.lblProEnquiryFor.Name = "lblProEnquiryFor"
        Me.lblProEnquiryFor.Size = New System.Drawing.Size(102, 13)
        Me.lblProEnquiryFor.TabIndex = 31
        Me.lblProEnquiryFor.Text = "Product Enquiry For"
        '
        'utpcTeam
        '
        Me.utpcTeam.Controls.Add(Me.txtAmount)
        Me.utpcTeam.Controls.Add(Me.txtAddress)
        Me.utpcTeam.Controls.Add(Me.Label20)
        Me.utpcTeam.Controls.Add(Me.lblEnquiryNo)
        Me.utpcTeam.Controls.Add(Me.grdProductDetails)
        Me.utpcTeam.Controls.Add(Me.lblEnqDate)
        Me.utpcTeam.Controls.Add(Me.Label19)
        Me.utpcTeam.Controls.Add(Me.dtpClosureDate1)
        Me.utpcTeam.Controls.Add(Me.lblEnqTime)
        Me.utpcTeam.Controls.Add(Me.lblClosureDate)
        Me.utpcTeam.Controls.Add(Me.Label5)
        Me.utpcTeam.Controls.Add(Me.txtEnqTime)
        Me.utpcTeam.Controls.Add(Me.Label4)
        Me.utpcTeam.Controls.Add(Me.txtEnqDate)
        Me.utpcTeam.Controls.Add(Me.Label3)
        Me.utpcTeam.Controls.Add(Me.txtCustomerType)
        Me.utpcTeam.Controls.Add(Me.Label2)
        Me.utpcTeam.Controls.Add(Me.txtPromoNo)
        Me.utpcTeam.Controls.Add(Me.lblMobile)
        Me.utpcTeam.Controls.Add(Me.txtPriority)
        Me.utpcTeam.Controls.Add(Me.Label1)
        Me.utpcTeam.Controls.Add(Me.txtSource)
        Me.utpcTeam.Controls.Add(Me.lblWebsite)
        Me.utpcTeam.Controls.Add(Me.txtRemarks)
        Me.utpcTeam.Controls.Add(Me.lblCustType)
        Me.utpcTeam.Controls.Add(Me.txtAttendedBy)
        Me.utpcTeam.Controls.Add(Me.txtEnquiryNo)
        Me.utpcTeam.Controls.Add(Me.txtReferredBy)
        Me.utpcTeam.Controls.Add(Me.txtContactPerson)
        Me.utpcTeam.Controls.Add(Me.lblAttendedBy)
        Me.utpcTeam.Controls.Add(Me.txtTelNo)
        Me.utpcTeam.Controls.Add(Me.lblSource)
        Me.utpcTeam.Controls.Add(Me.txtMobileNo)
        Me.utpcTeam.Controls.Add(Me.lblPriority)
        Me.utpcTeam.Controls.Add(Me.txtEmailId)
        Me.utpcTeam.Controls.Add(Me.lblReferredby)
        Me.utpcTeam.Controls.Add(Me.txtWebsite)
        Me.utpcTeam.Controls.Add(Me.lblPromoNo)
        Me.utpcTeam.Controls.Add(Me.txtName)
        Me.utpcTeam.Controls.Add(Me.lblRemarks)
        Me.utpcTeam.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTeam.Name = "utpcTeam"
        Me.utpcTeam.Size = New System.Drawing.Size(974, 328)
        '
        'txtAmount
        '
        Me.txtAmount.BackColor = System.Drawing.Color.White
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.Location = New System.Drawing.Point(801, 264)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.Size = New System.Drawing.Size(104, 21)
        Me.txtAmount.TabIndex = 66
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tooltipFollowup.SetToolTip(Me.txtAmount, "Amount Total")
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(94, 103)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ReadOnly = True
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(219, 67)
        Me.txtAddress.TabIndex = 5
        Me.tooltipFollowup.SetToolTip(Me.txtAddress, "Address")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(764, 266)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 13)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "Total"
        '
        'lblEnquiryNo
        '
        Me.lblEnquiryNo.AutoSize = True
        Me.lblEnquiryNo.BackColor = System.Drawing.Color.Transparent
        Me.lblEnquiryNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnquiryNo.Location = New System.Drawing.Point(7, 16)
        Me.lblEnquiryNo.Name = "lblEnquiryNo"
        Me.lblEnquiryNo.Size = New System.Drawing.Size(59, 13)
        Me.lblEnquiryNo.TabIndex = 24
        Me.lblEnquiryNo.Text = "Enquiry No"
        '
        'grdProductDetails
        '
        Me.grdProductDetails.AllowUserToAddRows = False
        Me.grdProductDetails.AllowUserToDeleteRows = False
        Me.grdProductDetails.AllowUserToOrderColumns = True
        Me.grdProductDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProductDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grdProductDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdProductDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProductDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProductDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.grdProductDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProductDetails.EnableHeadersVisualStyles = False
        Me.grdProductDetails.GridColor = System.Drawing.Color.Gray
        Me.grdProductDetails.Location = New System.Drawing.Point(594, 39)
        Me.grdProductDetails.MultiSelect = False
        Me.grdProductDetails.Name = "grdProductDetails"
        Me.grdProductDetails.ReadOnly = True
        Me.grdProductDetails.RowHeadersVisible = False
        Me.grdProductDetails.RowHeadersWidth = 15
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProductDetails.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.grdProductDetails.RowTemplate.Height = 18
        Me.grdProductDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProductDetails.Size = New System.Drawing.Size(390, 217)
        Me.grdProductDetails.TabIndex = 65
        Me.grdProductDetails.TabStop = False
        '
        'lblEnqDate
        '
        Me.lblEnqDate.AutoSize = True
        Me.lblEnqDate.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqDate.Location = New System.Drawing.Point(184, 16)
        Me.lblEnqDate.Name = "lblEnqDate"
        Me.lblEnqDate.Size = New System.Drawing.Size(30, 13)
        Me.lblEnqDate.TabIndex = 25
        Me.lblEnqDate.Text = "Date"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(591, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(343, 18)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "Product Details"
        '
        'dtpClosureDate1
        '
        Me.dtpClosureDate1.Checked = False
        Me.dtpClosureDate1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpClosureDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpClosureDate1.Location = New System.Drawing.Point(484, 305)
        Me.dtpClosureDate1.Name = "dtpClosureDate1"
        Me.dtpClosureDate1.ShowCheckBox = True
        Me.dtpClosureDate1.Size = New System.Drawing.Size(88, 21)
        Me.dtpClosureDate1.TabIndex = 64
        Me.tooltipFollowup.SetToolTip(Me.dtpClosureDate1, "Tentative Closure Date")
        Me.dtpClosureDate1.Visible = False
        '
        'lblEnqTime
        '
        Me.lblEnqTime.AutoSize = True
        Me.lblEnqTime.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqTime.Location = New System.Drawing.Point(327, 17)
        Me.lblEnqTime.Name = "lblEnqTime"
        Me.lblEnqTime.Size = New System.Drawing.Size(29, 13)
        Me.lblEnqTime.TabIndex = 26
        Me.lblEnqTime.Text = "Time"
        '
        'lblClosureDate
        '
        Me.lblClosureDate.AutoSize = True
        Me.lblClosureDate.BackColor = System.Drawing.Color.Transparent
        Me.lblClosureDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClosureDate.Location = New System.Drawing.Point(380, 309)
        Me.lblClosureDate.Name = "lblClosureDate"
        Me.lblClosureDate.Size = New System.Drawing.Size(82, 13)
        Me.lblClosureDate.TabIndex = 63
        Me.lblClosureDate.Text = "T. Closure Date"
        Me.lblClosureDate.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Name"
        '
        'txtEnqTime
        '
        Me.txtEnqTime.BackColor = System.Drawing.Color.White
        Me.txtEnqTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqTime.ForeColor = System.Drawing.Color.Black
        Me.txtEnqTime.Location = New System.Drawing.Point(397, 15)
        Me.txtEnqTime.Name = "txtEnqTime"
        Me.txtEnqTime.ReadOnly = True
        Me.txtEnqTime.Size = New System.Drawing.Size(77, 21)
        Me.txtEnqTime.TabIndex = 11
        Me.tooltipFollowup.SetToolTip(Me.txtEnqTime, "Enquiry Time")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Contact Person"
        '
        'txtEnqDate
        '
        Me.txtEnqDate.BackColor = System.Drawing.Color.White
        Me.txtEnqDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqDate.ForeColor = System.Drawing.Color.Black
        Me.txtEnqDate.Location = New System.Drawing.Point(236, 14)
        Me.txtEnqDate.Name = "txtEnqDate"
        Me.txtEnqDate.ReadOnly = True
        Me.txtEnqDate.Size = New System.Drawing.Size(77, 21)
        Me.txtEnqDate.TabIndex = 2
        Me.tooltipFollowup.SetToolTip(Me.txtEnqDate, "Enquiry Date")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Address"
        '
        'txtCustomerType
        '
        Me.txtCustomerType.BackColor = System.Drawing.Color.White
        Me.txtCustomerType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerType.ForeColor = System.Drawing.Color.Black
        Me.txtCustomerType.Location = New System.Drawing.Point(94, 291)
        Me.txtCustomerType.Name = "txtCustomerType"
        Me.txtCustomerType.ReadOnly = True
        Me.txtCustomerType.Size = New System.Drawing.Size(219, 21)
        Me.txtCustomerType.TabIndex = 10
        Me.tooltipFollowup.SetToolTip(Me.txtCustomerType, "Customer Type")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 180)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Telephone No."
        '
        'txtPromoNo
        '
        Me.txtPromoNo.BackColor = System.Drawing.Color.White
        Me.txtPromoNo.Location = New System.Drawing.Point(402, 330)
        Me.txtPromoNo.Name = "txtPromoNo"
        Me.txtPromoNo.ReadOnly = True
        Me.txtPromoNo.Size = New System.Drawing.Size(183, 21)
        Me.txtPromoNo.TabIndex = 59
        Me.txtPromoNo.Visible = False
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.Location = New System.Drawing.Point(7, 208)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(57, 13)
        Me.lblMobile.TabIndex = 31
        Me.lblMobile.Text = "Mobile No."
        '
        'txtPriority
        '
        Me.txtPriority.BackColor = System.Drawing.Color.White
        Me.txtPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriority.ForeColor = System.Drawing.Color.Black
        Me.txtPriority.Location = New System.Drawing.Point(397, 74)
        Me.txtPriority.Name = "txtPriority"
        Me.txtPriority.ReadOnly = True
        Me.txtPriority.Size = New System.Drawing.Size(183, 21)
        Me.txtPriority.TabIndex = 13
        Me.tooltipFollowup.SetToolTip(Me.txtPriority, "Enquiry Priority")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 238)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Email ID"
        '
        'txtSource
        '
        Me.txtSource.BackColor = System.Drawing.Color.White
        Me.txtSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSource.ForeColor = System.Drawing.Color.Black
        Me.txtSource.Location = New System.Drawing.Point(397, 45)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ReadOnly = True
        Me.txtSource.Size = New System.Drawing.Size(183, 21)
        Me.txtSource.TabIndex = 12
        Me.tooltipFollowup.SetToolTip(Me.txtSource, "Source Of Enquiry")
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lblWebsite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(7, 264)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(46, 13)
        Me.lblWebsite.TabIndex = 33
        Me.lblWebsite.Text = "Website"
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(397, 133)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ReadOnly = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(183, 120)
        Me.txtRemarks.TabIndex = 15
        Me.tooltipFollowup.SetToolTip(Me.txtRemarks, "Enquiry Remarks")
        '
        'lblCustType
        '
        Me.lblCustType.AutoSize = True
        Me.lblCustType.BackColor = System.Drawing.Color.Transparent
        Me.lblCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustType.Location = New System.Drawing.Point(7, 296)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Size = New System.Drawing.Size(77, 13)
        Me.lblCustType.TabIndex = 34
        Me.lblCustType.Text = "CustomerType"
        '
        'txtAttendedBy
        '
        Me.txtAttendedBy.BackColor = System.Drawing.Color.White
        Me.txtAttendedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttendedBy.ForeColor = System.Drawing.Color.Black
        Me.txtAttendedBy.Location = New System.Drawing.Point(397, 259)
        Me.txtAttendedBy.Name = "txtAttendedBy"
        Me.txtAttendedBy.ReadOnly = True
        Me.txtAttendedBy.Size = New System.Drawing.Size(183, 21)
        Me.txtAttendedBy.TabIndex = 16
        Me.tooltipFollowup.SetToolTip(Me.txtAttendedBy, "Attended By")
        '
        'txtEnquiryNo
        '
        Me.txtEnquiryNo.BackColor = System.Drawing.Color.White
        Me.txtEnquiryNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnquiryNo.ForeColor = System.Drawing.Color.Black
        Me.txtEnquiryNo.Location = New System.Drawing.Point(94, 13)
        Me.txtEnquiryNo.Name = "txtEnquiryNo"
        Me.txtEnquiryNo.ReadOnly = True
        Me.txtEnquiryNo.Size = New System.Drawing.Size(77, 21)
        Me.txtEnquiryNo.TabIndex = 1
        Me.tooltipFollowup.SetToolTip(Me.txtEnquiryNo, "Enquiry Number")
        '
        'txtReferredBy
        '
        Me.txtReferredBy.BackColor = System.Drawing.Color.White
        Me.txtReferredBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReferredBy.ForeColor = System.Drawing.Color.Black
        Me.txtReferredBy.Location = New System.Drawing.Point(397, 104)
        Me.txtReferredBy.Name = "txtReferredBy"
        Me.txtReferredBy.ReadOnly = True
        Me.txtReferredBy.Size = New System.Drawing.Size(183, 21)
        Me.txtReferredBy.TabIndex = 14
        Me.tooltipFollowup.SetToolTip(Me.txtReferredBy, "Referred By")
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BackColor = System.Drawing.Color.White
        Me.txtContactPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtContactPerson.Location = New System.Drawing.Point(94, 75)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.ReadOnly = True
        Me.txtContactPerson.Size = New System.Drawing.Size(219, 21)
        Me.txtContactPerson.TabIndex = 4
        Me.tooltipFollowup.SetToolTip(Me.txtContactPerson, "Contact Person")
        '
        'lblAttendedBy
        '
        Me.lblAttendedBy.AutoSize = True
        Me.lblAttendedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblAttendedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendedBy.Location = New System.Drawing.Point(327, 263)
        Me.lblAttendedBy.Name = "lblAttendedBy"
        Me.lblAttendedBy.Size = New System.Drawing.Size(67, 13)
        Me.lblAttendedBy.TabIndex = 48
        Me.lblAttendedBy.Text = "Attended By"
        '
        'txtTelNo
        '
        Me.txtTelNo.BackColor = System.Drawing.Color.White
        Me.txtTelNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelNo.ForeColor = System.Drawing.Color.Black
        Me.txtTelNo.Location = New System.Drawing.Point(94, 177)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.ReadOnly = True
        Me.txtTelNo.Size = New System.Drawing.Size(219, 21)
        Me.txtTelNo.TabIndex = 6
        Me.tooltipFollowup.SetToolTip(Me.txtTelNo, "Telephone")
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.BackColor = System.Drawing.Color.Transparent
        Me.lblSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSource.Location = New System.Drawing.Point(327, 49)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(40, 13)
        Me.lblSource.TabIndex = 47
        Me.lblSource.Text = "Source"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.BackColor = System.Drawing.Color.White
        Me.txtMobileNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtMobileNo.Location = New System.Drawing.Point(94, 205)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.ReadOnly = True
        Me.txtMobileNo.Size = New System.Drawing.Size(219, 21)
        Me.txtMobileNo.TabIndex = 7
        Me.tooltipFollowup.SetToolTip(Me.txtMobileNo, "Mobile Number")
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.BackColor = System.Drawing.Color.Transparent
        Me.lblPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(327, 77)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(41, 13)
        Me.lblPriority.TabIndex = 49
        Me.lblPriority.Text = "Priority"
        '
        'txtEmailId
        '
        Me.txtEmailId.BackColor = System.Drawing.Color.White
        Me.txtEmailId.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailId.ForeColor = System.Drawing.Color.Black
        Me.txtEmailId.Location = New System.Drawing.Point(94, 234)
        Me.txtEmailId.Name = "txtEmailId"
        Me.txtEmailId.ReadOnly = True
        Me.txtEmailId.Size = New System.Drawing.Size(219, 21)
        Me.txtEmailId.TabIndex = 8
        Me.tooltipFollowup.SetToolTip(Me.txtEmailId, "Email ID")
        '
        'lblReferredby
        '
        Me.lblReferredby.AutoSize = True
        Me.lblReferredby.BackColor = System.Drawing.Color.Transparent
        Me.lblReferredby.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferredby.Location = New System.Drawing.Point(327, 109)
        Me.lblReferredby.Name = "lblReferredby"
        Me.lblReferredby.Size = New System.Drawing.Size(65, 13)
        Me.lblReferredby.TabIndex = 51
        Me.lblReferredby.Text = "Referred By"
        '
        'txtWebsite
        '
        Me.txtWebsite.BackColor = System.Drawing.Color.White
        Me.txtWebsite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtWebsite.Location = New System.Drawing.Point(94, 263)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.ReadOnly = True
        Me.txtWebsite.Size = New System.Drawing.Size(219, 21)
        Me.txtWebsite.TabIndex = 9
        Me.tooltipFollowup.SetToolTip(Me.txtWebsite, "Website")
        '
        'lblPromoNo
        '
        Me.lblPromoNo.AutoSize = True
        Me.lblPromoNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromoNo.Location = New System.Drawing.Point(332, 333)
        Me.lblPromoNo.Name = "lblPromoNo"
        Me.lblPromoNo.Size = New System.Drawing.Size(57, 13)
        Me.lblPromoNo.TabIndex = 52
        Me.lblPromoNo.Text = "Promo No."
        Me.lblPromoNo.Visible = False
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(94, 46)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(219, 21)
        Me.txtName.TabIndex = 3
        Me.tooltipFollowup.SetToolTip(Me.txtName, "Customer Name")
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.Location = New System.Drawing.Point(327, 136)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 53
        Me.lblRemarks.Text = "Remarks"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.btnDeleteFile)
        Me.UltraTabPageControl1.Controls.Add(Me.grdAttachment)
        Me.UltraTabPageControl1.Controls.Add(Me.btnAddFile)
        Me.UltraTabPageControl1.Controls.Add(Me.lblAttDetails)
        Me.UltraTabPageControl1.Controls.Add(Me.btnViewFile)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(974, 328)
        '
        'btnDeleteFile
        '
        Me.btnDeleteFile.Location = New System.Drawing.Point(454, 132)
        Me.btnDeleteFile.Name = "btnDeleteFile"
        Me.btnDeleteFile.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteFile.TabIndex = 3
        Me.btnDeleteFile.Text = "Delete"
        Me.tooltipFollowup.SetToolTip(Me.btnDeleteFile, "Delete File")
        Me.btnDeleteFile.UseVisualStyleBackColor = True
        '
        'grdAttachment
        '
        Me.grdAttachment.AllowUserToAddRows = False
        Me.grdAttachment.AllowUserToDeleteRows = False
        Me.grdAttachment.AllowUserToResizeRows = False
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.grdAttachment.BackgroundColor = System.Drawing.Color.White
        Me.grdAttachment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttachment.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdAttachment.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAttachment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.grdAttachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAttachment.ContextMenuStrip = Me.ContextMenuAttachment
        Me.grdAttachment.EnableHeadersVisualStyles = False
        Me.grdAttachment.GridColor = System.Drawing.Color.Gray
        Me.grdAttachment.Location = New System.Drawing.Point(18, 25)
        Me.grdAttachment.MultiSelect = False
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.ReadOnly = True
        Me.grdAttachment.RowHeadersVisible = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grdAttachment.RowTemplate.Height = 18
        Me.grdAttachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttachment.Size = New System.Drawing.Size(430, 234)
        Me.grdAttachment.TabIndex = 0
        '
        'ContextMenuAttachment
        '
        Me.ContextMenuAttachment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmViewAttachFile, Me.tsmAddAttachFile, Me.tsmDeleteAttachFile})
        Me.ContextMenuAttachment.Name = "ContextMenuAttachment"
        Me.ContextMenuAttachment.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuAttachment.Size = New System.Drawing.Size(136, 70)
        '
        'tsmViewAttachFile
        '
        Me.tsmViewAttachFile.Name = "tsmViewAttachFile"
        Me.tsmViewAttachFile.Size = New System.Drawing.Size(135, 22)
        Me.tsmViewAttachFile.Text = "View File"
        '
        'tsmAddAttachFile
        '
        Me.tsmAddAttachFile.Name = "tsmAddAttachFile"
        Me.tsmAddAttachFile.Size = New System.Drawing.Size(135, 22)
        Me.tsmAddAttachFile.Text = "Add File"
        '
        'tsmDeleteAttachFile
        '
        Me.tsmDeleteAttachFile.Name = "tsmDeleteAttachFile"
        Me.tsmDeleteAttachFile.Size = New System.Drawing.Size(135, 22)
        Me.tsmDeleteAttachFile.Text = "Delete File"
        '
        'btnAddFile
        '
        Me.btnAddFile.Location = New System.Drawing.Point(454, 103)
        Me.btnAddFile.Name = "btnAddFile"
        Me.btnAddFile.Size = New System.Drawing.Size(75, 23)
        Me.btnAddFile.TabIndex = 2
        Me.btnAddFile.Text = "Add"
        Me.tooltipFollowup.SetToolTip(Me.btnAddFile, "Add File")
        Me.btnAddFile.UseVisualStyleBackColor = True
        '
        'lblAttDetails
        '
        Me.lblAttDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblAttDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttDetails.Location = New System.Drawing.Point(18, 10)
        Me.lblAttDetails.Name = "lblAttDetails"
        Me.lblAttDetails.Size = New System.Drawing.Size(343, 18)
        Me.lblAttDetails.TabIndex = 70
        Me.lblAttDetails.Text = "Attachment Details"
        '
        'btnViewFile
        '
        Me.btnViewFile.Location = New System.Drawing.Point(454, 74)
        Me.btnViewFile.Name = "btnViewFile"
        Me.btnViewFile.Size = New System.Drawing.Size(75, 23)
        Me.btnViewFile.TabIndex = 1
        Me.btnViewFile.Text = "View File"
        Me.tooltipFollowup.SetToolTip(Me.btnViewFile, "View Attach File")
        Me.btnViewFile.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.btnDeleteLinkFile)
        Me.UltraTabPageControl2.Controls.Add(Me.grdFollowupLink)
        Me.UltraTabPageControl2.Controls.Add(Me.btnAddLinkFile)
        Me.UltraTabPageControl2.Controls.Add(Me.Label40)
        Me.UltraTabPageControl2.Controls.Add(Me.bntViewLinkfile)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(974, 328)
        '
        'btnDeleteLinkFile
        '
        Me.btnDeleteLinkFile.Location = New System.Drawing.Point(643, 136)
        Me.btnDeleteLinkFile.Name = "btnDeleteLinkFile"
        Me.btnDeleteLinkFile.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteLinkFile.TabIndex = 3
        Me.btnDeleteLinkFile.Text = "Delete"
        Me.tooltipFollowup.SetToolTip(Me.btnDeleteLinkFile, "Delete File")
        Me.btnDeleteLinkFile.UseVisualStyleBackColor = True
        '
        'grdFollowupLink
        '
        Me.grdFollowupLink.AllowUserToAddRows = False
        Me.grdFollowupLink.AllowUserToDeleteRows = False
        Me.grdFollowupLink.AllowUserToResizeRows = False
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowupLink.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdFollowupLink.BackgroundColor = System.Drawing.Color.White
        Me.grdFollowupLink.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFollowupLink.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFollowupLink.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFollowupLink.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdFollowupLink.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFollowupLink.ContextMenuStrip = Me.ContextMenuLink
        Me.grdFollowupLink.EnableHeadersVisualStyles = False
        Me.grdFollowupLink.GridColor = System.Drawing.Color.Gray
        Me.grdFollowupLink.Location = New System.Drawing.Point(17, 29)
        Me.grdFollowupLink.MultiSelect = False
        Me.grdFollowupLink.Name = "grdFollowupLink"
        Me.grdFollowupLink.ReadOnly = True
        Me.grdFollowupLink.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowupLink.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdFollowupLink.RowTemplate.Height = 18
        Me.grdFollowupLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFollowupLink.Size = New System.Drawing.Size(620, 234)
        Me.grdFollowupLink.TabIndex = 1
        '
        'ContextMenuLink
        '
        Me.ContextMenuLink.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmViewLinkFile, Me.tsmAddLinkFile, Me.tsmDeleteLinkFile})
        Me.ContextMenuLink.Name = "ContextMenuLink"
        Me.ContextMenuLink.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuLink.Size = New System.Drawing.Size(136, 70)
        '
        'tsmViewLinkFile
        '
        Me.tsmViewLinkFile.Name = "tsmViewLinkFile"
        Me.tsmViewLinkFile.Size = New System.Drawing.Size(135, 22)
        Me.tsmViewLinkFile.Text = "View File"
        '
        'tsmAddLinkFile
        '
        Me.tsmAddLinkFile.Name = "tsmAddLinkFile"
        Me.tsmAddLinkFile.Size = New System.Drawing.Size(135, 22)
        Me.tsmAddLinkFile.Text = "Add File"
        '
        'tsmDeleteLinkFile
        '
        Me.tsmDeleteLinkFile.Name = "tsmDeleteLinkFile"
        Me.tsmDeleteLinkFile.Size = New System.Drawing.Size(135, 22)
        Me.tsmDeleteLinkFile.Text = "Delete File"
        '
        'btnAddLinkFile
        '
        Me.btnAddLinkFile.Location = New System.Drawing.Point(643, 107)
        Me.btnAddLinkFile.Name = "btnAddLinkFile"
        Me.btnAddLinkFile.Size = New System.Drawing.Size(75, 23)
        Me.btnAddLinkFile.TabIndex = 2
        Me.btnAddLinkFile.Text = "Add"
        Me.tooltipFollowup.SetToolTip(Me.btnAddLinkFile, "Add File")
        Me.btnAddLinkFile.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(16, 14)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(343, 18)
        Me.Label40.TabIndex = 71
        Me.Label40.Text = "Link Details"
        '
        'bntViewLinkfile
        '
        Me.bntViewLinkfile.Location = New System.Drawing.Point(643, 78)
        Me.bntViewLinkfile.Name = "bntViewLinkfile"
        Me.bntViewLinkfile.Size = New System.Drawing.Size(75, 23)
        Me.bntViewLinkfile.TabIndex = 1
        Me.bntViewLinkfile.Text = "View File"
        Me.tooltipFollowup.SetToolTip(Me.bntViewLinkfile, "View Link File")
        Me.bntViewLinkfile.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.btnDeleteFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.grdFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.btnAddFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.lblFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.btnViewFileFTP)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(974, 328)
        '
        'btnDeleteFTP
        '
        Me.btnDeleteFTP.Location = New System.Drawing.Point(459, 131)
        Me.btnDeleteFTP.Name = "btnDeleteFTP"
        Me.btnDeleteFTP.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteFTP.TabIndex = 3
        Me.btnDeleteFTP.Text = "Delete"
        Me.tooltipFollowup.SetToolTip(Me.btnDeleteFTP, "Delete File")
        Me.btnDeleteFTP.UseVisualStyleBackColor = True
        '
        'grdFTP
        '
        Me.grdFTP.AllowUserToAddRows = False
        Me.grdFTP.AllowUserToDeleteRows = False
        Me.grdFTP.AllowUserToResizeRows = False
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdFTP.BackgroundColor = System.Drawing.Color.White
        Me.grdFTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFTP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFTP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFTP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdFTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFTP.ContextMenuStrip = Me.cmsFTP
        Me.grdFTP.EnableHeadersVisualStyles = False
        Me.grdFTP.GridColor = System.Drawing.Color.Gray
        Me.grdFTP.Location = New System.Drawing.Point(23, 27)
        Me.grdFTP.MultiSelect = False
        Me.grdFTP.Name = "grdFTP"
        Me.grdFTP.ReadOnly = True
        Me.grdFTP.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdFTP.RowTemplate.Height = 18
        Me.grdFTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFTP.Size = New System.Drawing.Size(430, 234)
        Me.grdFTP.TabIndex = 76
        '
        'cmsFTP
        '
        Me.cmsFTP.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiViewFile, Me.tsmiAddFile, Me.tsmiDeleteFile})
        Me.cmsFTP.Name = "cmsFTP"
        Me.cmsFTP.Size = New System.Drawing.Size(136, 70)
        '
        'tsmiViewFile
        '
        Me.tsmiViewFile.Name = "tsmiViewFile"
        Me.tsmiViewFile.Size = New System.Drawing.Size(135, 22)
        Me.tsmiViewFile.Text = "View File"
        '
        'tsmiAddFile
        '
        Me.tsmiAddFile.Name = "tsmiAddFile"
        Me.tsmiAddFile.Size = New System.Drawing.Size(135, 22)
        Me.tsmiAddFile.Text = "Add File"
        '
        'tsmiDeleteFile
        '
        Me.tsmiDeleteFile.Name = "tsmiDeleteFile"
        Me.tsmiDeleteFile.Size = New System.Drawing.Size(135, 22)
        Me.tsmiDeleteFile.Text = "Delete File"
        '
        'btnAddFTP
        '
        Me.btnAddFTP.Location = New System.Drawing.Point(459, 102)
        Me.btnAddFTP.Name = "btnAddFTP"
        Me.btnAddFTP.Size = New System.Drawing.Size(75, 23)
        Me.btnAddFTP.TabIndex = 2
        Me.btnAddFTP.Text = "Add"
        Me.tooltipFollowup.SetToolTip(Me.btnAddFTP, "Add File")
        Me.btnAddFTP.UseVisualStyleBackColor = True
        '
        'lblFTP
        '
        Me.lblFTP.BackColor = System.Drawing.Color.Transparent
        Me.lblFTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFTP.Location = New System.Drawing.Point(23, 12)
        Me.lblFTP.Name = "lblFTP"
        Me.lblFTP.Size = New System.Drawing.Size(343, 18)
        Me.lblFTP.TabIndex = 80
        Me.lblFTP.Text = "Attachment (S) Details"
        '
        'btnViewFileFTP
        '
        Me.btnViewFileFTP.Location = New System.Drawing.Point(459, 73)
        Me.btnViewFileFTP.Name = "btnViewFileFTP"
        Me.btnViewFileFTP.Size = New System.Drawing.Size(75, 23)
        Me.btnViewFileFTP.TabIndex = 1
        Me.btnViewFileFTP.Text = "View File"
        Me.tooltipFollowup.SetToolTip(Me.btnViewFileFTP, "View FTP File")
        Me.btnViewFileFTP.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.btnRefreshQuotation)
        Me.UltraTabPageControl4.Controls.Add(Me.btnAddQuotation)
        Me.UltraTabPageControl4.Controls.Add(Me.btnViewQuotation)
        Me.UltraTabPageControl4.Controls.Add(Me.lblQuotation)
        Me.UltraTabPageControl4.Controls.Add(Me.grdQuotation)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(974, 328)
        '
        'btnRefreshQuotation
        '
        Me.btnRefreshQuotation.Location = New System.Drawing.Point(396, 112)
        Me.btnRefreshQuotation.Name = "btnRefreshQuotation"
        Me.btnRefreshQuotation.Size = New System.Drawing.Size(75, 23)
        Me.btnRefreshQuotation.TabIndex = 3
        Me.btnRefreshQuotation.Text = "Refresh"
        Me.tooltipFollowup.SetToolTip(Me.btnRefreshQuotation, "Refresh")
        Me.btnRefreshQuotation.UseVisualStyleBackColor = True
        '
        'btnAddQuotation
        '
        Me.btnAddQuotation.Location = New System.Drawing.Point(396, 83)
        Me.btnAddQuotation.Name = "btnAddQuotation"
        Me.btnAddQuotation.Size = New System.Drawing.Size(75, 23)
        Me.btnAddQuotation.TabIndex = 2
        Me.btnAddQuotation.Text = "Add"
        Me.tooltipFollowup.SetToolTip(Me.btnAddQuotation, "Add Quotation")
        Me.btnAddQuotation.UseVisualStyleBackColor = True
        '
        'btnViewQuotation
        '
        Me.btnViewQuotation.Location = New System.Drawing.Point(396, 54)
        Me.btnViewQuotation.Name = "btnViewQuotation"
        Me.btnViewQuotation.Size = New System.Drawing.Size(75, 23)
        Me.btnViewQuotation.TabIndex = 1
        Me.btnViewQuotation.Text = "View"
        Me.tooltipFollowup.SetToolTip(Me.btnViewQuotation, "View Quotation")
        Me.btnViewQuotation.UseVisualStyleBackColor = True
        '
        'lblQuotation
        '
        Me.lblQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuotation.Location = New System.Drawing.Point(22, 11)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Size = New System.Drawing.Size(359, 18)
        Me.lblQuotation.TabIndex = 90
        Me.lblQuotation.Text = "Quotation Details"
        '
        'grdQuotation
        '
        Me.grdQuotation.AllowUserToAddRows = False
        Me.grdQuotation.AllowUserToDeleteRows = False
        Me.grdQuotation.AllowUserToOrderColumns = True
        Me.grdQuotation.AllowUserToResizeRows = False
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.grdQuotation.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdQuotation.BackgroundColor = System.Drawing.Color.White
        Me.grdQuotation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdQuotation.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdQuotation.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdQuotation.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdQuotation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdQuotation.EnableHeadersVisualStyles = False
        Me.grdQuotation.GridColor = System.Drawing.Color.Gray
        Me.grdQuotation.Location = New System.Drawing.Point(25, 32)
        Me.grdQuotation.MultiSelect = False
        Me.grdQuotation.Name = "grdQuotation"
        Me.grdQuotation.ReadOnly = True
        Me.grdQuotation.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.grdQuotation.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdQuotation.RowTemplate.Height = 18
        Me.grdQuotation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdQuotation.Size = New System.Drawing.Size(356, 152)
        Me.grdQuotation.TabIndex = 89
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(1010, 36)
        Me.TlStrip.TabIndex = 22
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources._New
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(36, 33)
        Me.btnNew.Text = "Clear"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator1.Visible = False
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
        'ErrFollowUp
        '
        Me.ErrFollowUp.ContainerControl = Me
        '
        'grdEnquiry
        '
        Me.grdEnquiry.AllowUserToAddRows = False
        Me.grdEnquiry.AllowUserToDeleteRows = False
        Me.grdEnquiry.AllowUserToOrderColumns = True
        Me.grdEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grdEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdEnquiry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdEnquiry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEnquiry.ContextMenuStrip = Me.contextFollowupMenu
        Me.grdEnquiry.EnableHeadersVisualStyles = False
        Me.grdEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdEnquiry.Location = New System.Drawing.Point(33, 113)
        Me.grdEnquiry.MultiSelect = False
        Me.grdEnquiry.Name = "grdEnquiry"
        Me.grdEnquiry.ReadOnly = True
        Me.grdEnquiry.RowHeadersVisible = False
        Me.grdEnquiry.RowHeadersWidth = 15
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grdEnquiry.RowTemplate.Height = 18
        Me.grdEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEnquiry.Size = New System.Drawing.Size(662, 206)
        Me.grdEnquiry.TabIndex = 26
        Me.grdEnquiry.TabStop = False
        '
        'contextFollowupMenu
        '
        Me.contextFollowupMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeEnquiryTypeToolStripMenuItem, Me.ChangeClosureTypeToolStripMenuItem, Me.AddFollowupDetailsToolStripMenuItem, Me.AddAttachmentToolStripMenuItem, Me.AddLinkToolStripMenuItem, Me.tsmAddFTPFile_contextmenu})
        Me.contextFollowupMenu.Name = "contextFollowupMenu"
        Me.contextFollowupMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.contextFollowupMenu.Size = New System.Drawing.Size(237, 136)
        Me.contextFollowupMenu.Text = "Follow Up Menu"
        '
        'ChangeEnquiryTypeToolStripMenuItem
        '
        Me.ChangeEnquiryTypeToolStripMenuItem.Name = "ChangeEnquiryTypeToolStripMenuItem"
        Me.ChangeEnquiryTypeToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ChangeEnquiryTypeToolStripMenuItem.Text = "Change Enquiry Type"
        '
        'ChangeClosureTypeToolStripMenuItem
        '
        Me.ChangeClosureTypeToolStripMenuItem.Name = "ChangeClosureTypeToolStripMenuItem"
        Me.ChangeClosureTypeToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ChangeClosureTypeToolStripMenuItem.Text = "Change Tentative Closure Date"
        '
        'AddFollowupDetailsToolStripMenuItem
        '
        Me.AddFollowupDetailsToolStripMenuItem.Name = "AddFollowupDetailsToolStripMenuItem"
        Me.AddFollowupDetailsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.AddFollowupDetailsToolStripMenuItem.Text = "Add Followup Details"
        '
        'AddAttachmentToolStripMenuItem
        '
        Me.AddAttachmentToolStripMenuItem.Name = "AddAttachmentToolStripMenuItem"
        Me.AddAttachmentToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.AddAttachmentToolStripMenuItem.Text = "Add Attachment"
        '
        'AddLinkToolStripMenuItem
        '
        Me.AddLinkToolStripMenuItem.Name = "AddLinkToolStripMenuItem"
        Me.AddLinkToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.AddLinkToolStripMenuItem.Text = "Add Link"
        '
        'tsmAddFTPFile_contextmenu
        '
        Me.tsmAddFTPFile_contextmenu.Name = "tsmAddFTPFile_contextmenu"
        Me.tsmAddFTPFile_contextmenu.Size = New System.Drawing.Size(236, 22)
        Me.tsmAddFTPFile_contextmenu.Text = "Add Attachment(S)"
        '
        'ChkShowAll
        '
        Me.ChkShowAll.AutoSize = True
        Me.ChkShowAll.BackColor = System.Drawing.Color.Transparent
        Me.ChkShowAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkShowAll.Location = New System.Drawing.Point(622, 97)
        Me.ChkShowAll.Name = "ChkShowAll"
        Me.ChkShowAll.Size = New System.Drawing.Size(66, 17)
        Me.ChkShowAll.TabIndex = 52
        Me.ChkShowAll.Text = "Show All"
        Me.tooltipFollowup.SetToolTip(Me.ChkShowAll, "Show All ")
        Me.ChkShowAll.UseVisualStyleBackColor = False
        '
        'lblEnquiryDetails
        '
        Me.lblEnquiryDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblEnquiryDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnquiryDetails.Location = New System.Drawing.Point(31, 93)
        Me.lblEnquiryDetails.Name = "lblEnquiryDetails"
        Me.lblEnquiryDetails.Size = New System.Drawing.Size(376, 18)
        Me.lblEnquiryDetails.TabIndex = 30
        Me.lblEnquiryDetails.Text = "Pending for Followup"
        '
        'SearchBox
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.White
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance23.BorderColor = System.Drawing.Color.Silver
        Me.SearchBox.Appearance = Appearance23
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.White
        Appearance22.BorderColor = System.Drawing.Color.Silver
        Me.SearchBox.ContentAreaAppearance = Appearance22
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.SearchBox.Expanded = False
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(309, 324)
        Me.SearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.CheckBox
        Me.SearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.SearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50Percent
        Appearance25.BorderColor = System.Drawing.Color.DarkGray
        Appearance25.ForeColor = System.Drawing.Color.Black
        Me.SearchBox.HeaderAppearance = Appearance25
        Me.SearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.SearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance35.BorderColor = System.Drawing.Color.DarkGray
        Appearance35.FontData.BoldAsString = "False"
        Appearance35.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderCollapsedAppearance = Appearance35
        Appearance26.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance26.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance26.BorderColor = System.Drawing.Color.DarkGray
        Appearance26.FontData.BoldAsString = "False"
        Appearance26.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderExpandedAppearance = Appearance26
        Appearance28.ForeColor = System.Drawing.Color.Gainsboro
        Me.SearchBox.HeaderHotTrackingAppearance = Appearance28
        Me.SearchBox.Location = New System.Drawing.Point(701, 110)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(309, 28)
        Me.SearchBox.TabIndex = 51
        Me.SearchBox.Text = "Search"
        Me.SearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'UltraExpandableGroupBoxPanel2
        '
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSRegion)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSCustomerType)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSWebsite)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSEmailID)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSEnquiryNo)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSTelephone)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSAddress)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSCPName)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSName)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnSerach)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSRegion)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSCustType)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSWebsite)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSEmail)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label12)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSTelephone)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSAddress)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label15)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label16)
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(303, 299)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel2.Visible = False
        '
        'cboSRegion
        '
        Me.cboSRegion.ForeColor = System.Drawing.Color.Black
        Me.cboSRegion.FormattingEnabled = True
        Me.cboSRegion.Location = New System.Drawing.Point(100, 223)
        Me.cboSRegion.Name = "cboSRegion"
        Me.cboSRegion.Size = New System.Drawing.Size(189, 21)
        Me.cboSRegion.TabIndex = 9
        Me.tooltipFollowup.SetToolTip(Me.cboSRegion, "Enter Region")
        '
        'cboSCustomerType
        '
        Me.cboSCustomerType.ForeColor = System.Drawing.Color.Black
        Me.cboSCustomerType.FormattingEnabled = True
        Me.cboSCustomerType.Location = New System.Drawing.Point(100, 195)
        Me.cboSCustomerType.Name = "cboSCustomerType"
        Me.cboSCustomerType.Size = New System.Drawing.Size(189, 21)
        Me.cboSCustomerType.TabIndex = 8
        Me.tooltipFollowup.SetToolTip(Me.cboSCustomerType, "Enter Customer Type")
        '
        'txtSWebsite
        '
        Me.txtSWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtSWebsite.Location = New System.Drawing.Point(100, 167)
        Me.txtSWebsite.MaxLength = 50
        Me.txtSWebsite.Name = "txtSWebsite"
        Me.txtSWebsite.Size = New System.Drawing.Size(189, 21)
        Me.txtSWebsite.TabIndex = 7
        Me.tooltipFollowup.SetToolTip(Me.txtSWebsite, "Enter Website")
        '
        'txtSEmailID
        '
        Me.txtSEmailID.ForeColor = System.Drawing.Color.Black
        Me.txtSEmailID.Location = New System.Drawing.Point(100, 140)
        Me.txtSEmailID.MaxLength = 50
        Me.txtSEmailID.Name = "txtSEmailID"
        Me.txtSEmailID.Size = New System.Drawing.Size(189, 21)
        Me.txtSEmailID.TabIndex = 6
        Me.tooltipFollowup.SetToolTip(Me.txtSEmailID, "Enter Email ID")
        '
        'txtSEnquiryNo
        '
        Me.txtSEnquiryNo.ForeColor = System.Drawing.Color.Black
        Me.txtSEnquiryNo.Location = New System.Drawing.Point(99, 8)
        Me.txtSEnquiryNo.MaxLength = 10
        Me.txtSEnquiryNo.Name = "txtSEnquiryNo"
        Me.txtSEnquiryNo.Size = New System.Drawing.Size(189, 21)
        Me.txtSEnquiryNo.TabIndex = 1
        Me.tooltipFollowup.SetToolTip(Me.txtSEnquiryNo, "Enter Enquiry Number")
        '
        'txtSTelephone
        '
        Me.txtSTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtSTelephone.Location = New System.Drawing.Point(100, 113)
        Me.txtSTelephone.MaxLength = 50
        Me.txtSTelephone.Name = "txtSTelephone"
        Me.txtSTelephone.Size = New System.Drawing.Size(189, 21)
        Me.txtSTelephone.TabIndex = 5
        Me.tooltipFollowup.SetToolTip(Me.txtSTelephone, "Enter Telephone")
        '
        'txtSAddress
        '
        Me.txtSAddress.ForeColor = System.Drawing.Color.Black
        Me.txtSAddress.Location = New System.Drawing.Point(100, 86)
        Me.txtSAddress.MaxLength = 255
        Me.txtSAddress.Name = "txtSAddress"
        Me.txtSAddress.Size = New System.Drawing.Size(189, 21)
        Me.txtSAddress.TabIndex = 4
        Me.tooltipFollowup.SetToolTip(Me.txtSAddress, "Enter Address")
        '
        'txtSCPName
        '
        Me.txtSCPName.ForeColor = System.Drawing.Color.Black
        Me.txtSCPName.Location = New System.Drawing.Point(100, 60)
        Me.txtSCPName.MaxLength = 50
        Me.txtSCPName.Name = "txtSCPName"
        Me.txtSCPName.Size = New System.Drawing.Size(189, 21)
        Me.txtSCPName.TabIndex = 3
        Me.tooltipFollowup.SetToolTip(Me.txtSCPName, "Enter Contact Person")
        '
        'txtSName
        '
        Me.txtSName.ForeColor = System.Drawing.Color.Black
        Me.txtSName.Location = New System.Drawing.Point(100, 34)
        Me.txtSName.MaxLength = 100
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(189, 21)
        Me.txtSName.TabIndex = 2
        Me.tooltipFollowup.SetToolTip(Me.txtSName, "Enter Customer Name")
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(214, 264)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 11
        Me.btnShowAll.Text = "Show All"
        Me.tooltipFollowup.SetToolTip(Me.btnShowAll, "Show All")
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSerach
        '
        Me.btnSerach.Location = New System.Drawing.Point(99, 264)
        Me.btnSerach.Name = "btnSerach"
        Me.btnSerach.Size = New System.Drawing.Size(75, 23)
        Me.btnSerach.TabIndex = 10
        Me.btnSerach.Text = "Search"
        Me.tooltipFollowup.SetToolTip(Me.btnSerach, "Search")
        Me.btnSerach.UseVisualStyleBackColor = True
        '
        'lblSRegion
        '
        Me.lblSRegion.AutoSize = True
        Me.lblSRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblSRegion.Location = New System.Drawing.Point(17, 228)
        Me.lblSRegion.Name = "lblSRegion"
        Me.lblSRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblSRegion.TabIndex = 8
        Me.lblSRegion.Text = "Region"
        '
        'lblSCustType
        '
        Me.lblSCustType.AutoSize = True
        Me.lblSCustType.BackColor = System.Drawing.Color.Transparent
        Me.lblSCustType.Location = New System.Drawing.Point(17, 201)
        Me.lblSCustType.Name = "lblSCustType"
        Me.lblSCustType.Size = New System.Drawing.Size(80, 13)
        Me.lblSCustType.TabIndex = 7
        Me.lblSCustType.Text = "Customer Type"
        '
        'lblSWebsite
        '
        Me.lblSWebsite.AutoSize = True
        Me.lblSWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lblSWebsite.Location = New System.Drawing.Point(17, 174)
        Me.lblSWebsite.Name = "lblSWebsite"
        Me.lblSWebsite.Size = New System.Drawing.Size(46, 13)
        Me.lblSWebsite.TabIndex = 6
        Me.lblSWebsite.Text = "Website"
        '
        'lblSEmail
        '
        Me.lblSEmail.AutoSize = True
        Me.lblSEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblSEmail.Location = New System.Drawing.Point(17, 147)
        Me.lblSEmail.Name = "lblSEmail"
        Me.lblSEmail.Size = New System.Drawing.Size(45, 13)
        Me.lblSEmail.TabIndex = 5
        Me.lblSEmail.Text = "Email ID"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(17, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Enquiry No."
        '
        'lblSTelephone
        '
        Me.lblSTelephone.AutoSize = True
        Me.lblSTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblSTelephone.Location = New System.Drawing.Point(17, 120)
        Me.lblSTelephone.Name = "lblSTelephone"
        Me.lblSTelephone.Size = New System.Drawing.Size(57, 13)
        Me.lblSTelephone.TabIndex = 3
        Me.lblSTelephone.Text = "Telephone"
        '
        'lblSAddress
        '
        Me.lblSAddress.AutoSize = True
        Me.lblSAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblSAddress.Location = New System.Drawing.Point(17, 93)
        Me.lblSAddress.Name = "lblSAddress"
        Me.lblSAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblSAddress.TabIndex = 2
        Me.lblSAddress.Text = "Address"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(17, 66)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Contact Person"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(17, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Name"
        '
        'tooltipFollowup
        '
        Me.tooltipFollowup.ForeColor = System.Drawing.Color.Black
        '
        'utcFollowup
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance1.BorderColor = System.Drawing.Color.White
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.utcFollowup.ActiveTabAppearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.SizeInPoints = 8.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.utcFollowup.Appearance = Appearance2
        Appearance3.BackColor = System.Drawing.Color.White
        Me.utcFollowup.ClientAreaAppearance = Appearance3
        Me.utcFollowup.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcFollowup.Controls.Add(Me.utpcGeneral)
        Me.utcFollowup.Controls.Add(Me.utpcTeam)
        Me.utcFollowup.Controls.Add(Me.UltraTabPageControl1)
        Me.utcFollowup.Controls.Add(Me.UltraTabPageControl2)
        Me.utcFollowup.Controls.Add(Me.UltraTabPageControl3)
        Me.utcFollowup.Controls.Add(Me.UltraTabPageControl4)
        Appearance4.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcFollowup.HotTrackAppearance = Appearance4
        Me.utcFollowup.Location = New System.Drawing.Point(33, 325)
        Me.utcFollowup.Name = "utcFollowup"
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.utcFollowup.SelectedTabAppearance = Appearance5
        Me.utcFollowup.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcFollowup.Size = New System.Drawing.Size(976, 351)
        Me.utcFollowup.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Appearance6.BackColor = System.Drawing.Color.White
        Me.utcFollowup.TabHeaderAreaAppearance = Appearance6
        Me.utcFollowup.TabIndex = 56
        Me.utcFollowup.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab1.TabPage = Me.utpcGeneral
        UltraTab1.Text = "Followup Details"
        UltraTab2.TabPage = Me.utpcTeam
        UltraTab2.Text = "More Details"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Attachment"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Link"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Attachment (S)"
        UltraTab6.TabPage = Me.UltraTabPageControl4
        UltraTab6.Text = "Quotation"
        Me.utcFollowup.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(974, 328)
        '
        'ugbDetails
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance7
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance8
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.OfficeXPFormDocked
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopRight
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1010, 58)
        Me.ugbDetails.TabIndex = 667
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(667, 23)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(334, 18)
        Me.lblDisplay.TabIndex = 673
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(159, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(107, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Details"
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
        Me.lblEmo.Location = New System.Drawing.Point(28, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(133, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Followup"
        '
        'frmFollowUp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.utcFollowup)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.grdEnquiry)
        Me.Controls.Add(Me.ChkShowAll)
        Me.Controls.Add(Me.lblEnquiryDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmFollowUp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Follow Up"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcGeneral.ResumeLayout(False)
        Me.utpcGeneral.PerformLayout()
        Me.grpboxNextFollowupDetails.ResumeLayout(False)
        Me.grpboxNextFollowupDetails.PerformLayout()
        CType(Me.grdFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuFollowupDetail.ResumeLayout(False)
        Me.utpcTeam.ResumeLayout(False)
        Me.utpcTeam.PerformLayout()
        CType(Me.grdProductDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuAttachment.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.grdFollowupLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuLink.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsFTP.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.grdQuotation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.ErrFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextFollowupMenu.ResumeLayout(False)
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.PerformLayout()
        CType(Me.utcFollowup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcFollowup.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
