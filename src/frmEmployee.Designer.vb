Partial Class frmEmployee
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.btnLeaveReasonRefresh = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblJoiningDate = New System.Windows.Forms.Label
        Me.lblTelephoneNo = New System.Windows.Forms.Label
        Me.btnAddLeaveReason = New System.Windows.Forms.Button
        Me.lblMobileNo = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.dtpLeavingDate = New System.Windows.Forms.DateTimePicker
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cboLeaveReason = New System.Windows.Forms.ComboBox
        Me.txtTelNo = New System.Windows.Forms.TextBox
        Me.dtpJoiningDate = New System.Windows.Forms.DateTimePicker
        Me.txtMobNo = New System.Windows.Forms.TextBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblLeavingReason = New System.Windows.Forms.Label
        Me.lblLeavingDate = New System.Windows.Forms.Label
        Me.utpcProjectList = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblAdhocEmployee = New System.Windows.Forms.Label
        Me.lblAdhocTeam = New System.Windows.Forms.Label
        Me.grdAdhocEmployee = New System.Windows.Forms.DataGridView
        Me.btnDeleteEmployee = New System.Windows.Forms.Button
        Me.grdAdhocTeam = New System.Windows.Forms.DataGridView
        Me.btnAddTeam = New System.Windows.Forms.Button
        Me.btnAddEmployee = New System.Windows.Forms.Button
        Me.btnDeleteTeam = New System.Windows.Forms.Button
        Me.utpcTaskList = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnProfileRefresh = New System.Windows.Forms.Button
        Me.btnAddProfile = New System.Windows.Forms.Button
        Me.lblLoginid = New System.Windows.Forms.Label
        Me.cboProfile = New System.Windows.Forms.ComboBox
        Me.lblPwd = New System.Windows.Forms.Label
        Me.lblProfile = New System.Windows.Forms.Label
        Me.txtLogin = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.grdEmployee = New System.Windows.Forms.DataGridView
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tooltipEmployee = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSearchMobile = New System.Windows.Forms.TextBox
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSearchName = New System.Windows.Forms.TextBox
        Me.utcEmployee = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblOrgange = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblEmo = New System.Windows.Forms.Label
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.lblDesignation = New System.Windows.Forms.Label
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.cboSearchDesignation = New System.Windows.Forms.ComboBox
        Me.lblTypeName = New System.Windows.Forms.Label
        Me.utpcGeneral.SuspendLayout()
        Me.utpcProjectList.SuspendLayout()
        CType(Me.grdAdhocEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAdhocTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utpcTaskList.SuspendLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcEmployee.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Controls.Add(Me.chkIsActive)
        Me.utpcGeneral.Controls.Add(Me.txtAddress)
        Me.utpcGeneral.Controls.Add(Me.btnLeaveReasonRefresh)
        Me.utpcGeneral.Controls.Add(Me.lblName)
        Me.utpcGeneral.Controls.Add(Me.lblAddress)
        Me.utpcGeneral.Controls.Add(Me.lblJoiningDate)
        Me.utpcGeneral.Controls.Add(Me.lblTelephoneNo)
        Me.utpcGeneral.Controls.Add(Me.btnAddLeaveReason)
        Me.utpcGeneral.Controls.Add(Me.lblMobileNo)
        Me.utpcGeneral.Controls.Add(Me.txtRemarks)
        Me.utpcGeneral.Controls.Add(Me.lblEmail)
        Me.utpcGeneral.Controls.Add(Me.dtpLeavingDate)
        Me.utpcGeneral.Controls.Add(Me.txtName)
        Me.utpcGeneral.Controls.Add(Me.cboLeaveReason)
        Me.utpcGeneral.Controls.Add(Me.txtTelNo)
        Me.utpcGeneral.Controls.Add(Me.dtpJoiningDate)
        Me.utpcGeneral.Controls.Add(Me.txtMobNo)
        Me.utpcGeneral.Controls.Add(Me.lblRemarks)
        Me.utpcGeneral.Controls.Add(Me.txtEmail)
        Me.utpcGeneral.Controls.Add(Me.lblLeavingReason)
        Me.utpcGeneral.Controls.Add(Me.lblLeavingDate)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 22)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(852, 279)
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.ForeColor = System.Drawing.Color.Black
        Me.chkIsActive.Location = New System.Drawing.Point(24, 225)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(119, 25)
        Me.chkIsActive.TabIndex = 5
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.UseVisualStyleBackColor = False
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(127, 54)
        Me.txtAddress.MaxLength = 255
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(232, 76)
        Me.txtAddress.TabIndex = 1
        Me.tooltipEmployee.SetToolTip(Me.txtAddress, "Enter Address")
        '
        'btnLeaveReasonRefresh
        '
        Me.btnLeaveReasonRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeaveReasonRefresh.Location = New System.Drawing.Point(770, 195)
        Me.btnLeaveReasonRefresh.Name = "btnLeaveReasonRefresh"
        Me.btnLeaveReasonRefresh.Size = New System.Drawing.Size(30, 22)
        Me.btnLeaveReasonRefresh.TabIndex = 11
        Me.btnLeaveReasonRefresh.Text = "R"
        Me.tooltipEmployee.SetToolTip(Me.btnLeaveReasonRefresh, "Refresh Leaving Reason List")
        Me.btnLeaveReasonRefresh.UseVisualStyleBackColor = True
        Me.btnLeaveReasonRefresh.Visible = False
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(25, 27)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(43, 13)
        Me.lblName.TabIndex = 70
        Me.lblName.Text = "Name *"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(25, 57)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblAddress.TabIndex = 72
        Me.lblAddress.Text = "Address"
        '
        'lblJoiningDate
        '
        Me.lblJoiningDate.AutoSize = True
        Me.lblJoiningDate.BackColor = System.Drawing.Color.Transparent
        Me.lblJoiningDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJoiningDate.Location = New System.Drawing.Point(408, 28)
        Me.lblJoiningDate.Name = "lblJoiningDate"
        Me.lblJoiningDate.Size = New System.Drawing.Size(66, 13)
        Me.lblJoiningDate.TabIndex = 76
        Me.lblJoiningDate.Text = "Joining Date"
        '
        'lblTelephoneNo
        '
        Me.lblTelephoneNo.AutoSize = True
        Me.lblTelephoneNo.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephoneNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelephoneNo.ForeColor = System.Drawing.Color.Black
        Me.lblTelephoneNo.Location = New System.Drawing.Point(25, 141)
        Me.lblTelephoneNo.Name = "lblTelephoneNo"
        Me.lblTelephoneNo.Size = New System.Drawing.Size(90, 13)
        Me.lblTelephoneNo.TabIndex = 73
        Me.lblTelephoneNo.Text = "Telephone No(s)."
        '
        'btnAddLeaveReason
        '
        Me.btnAddLeaveReason.Font = New System.Drawing.Font("Tahoma", 8.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddLeaveReason.Location = New System.Drawing.Point(737, 195)
        Me.btnAddLeaveReason.Name = "btnAddLeaveReason"
        Me.btnAddLeaveReason.Size = New System.Drawing.Size(30, 22)
        Me.btnAddLeaveReason.TabIndex = 10
        Me.btnAddLeaveReason.Text = "+"
        Me.tooltipEmployee.SetToolTip(Me.btnAddLeaveReason, "Add Leaving Reason")
        Me.btnAddLeaveReason.UseVisualStyleBackColor = True
        Me.btnAddLeaveReason.Visible = False
        '
        'lblMobileNo
        '
        Me.lblMobileNo.AutoSize = True
        Me.lblMobileNo.BackColor = System.Drawing.Color.Transparent
        Me.lblMobileNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobileNo.Location = New System.Drawing.Point(25, 168)
        Me.lblMobileNo.Name = "lblMobileNo"
        Me.lblMobileNo.Size = New System.Drawing.Size(57, 13)
        Me.lblMobileNo.TabIndex = 74
        Me.lblMobileNo.Text = "Mobile No."
        '
        'txtRemarks
        '
        Me.txtRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(499, 86)
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(232, 102)
        Me.txtRemarks.TabIndex = 8
        Me.tooltipEmployee.SetToolTip(Me.txtRemarks, "Enter Remarks")
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(25, 203)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(45, 13)
        Me.lblEmail.TabIndex = 75
        Me.lblEmail.Text = "Email ID"
        '
        'dtpLeavingDate
        '
        Me.dtpLeavingDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpLeavingDate.Checked = False
        Me.dtpLeavingDate.CustomFormat = ""
        Me.dtpLeavingDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpLeavingDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLeavingDate.Location = New System.Drawing.Point(499, 53)
        Me.dtpLeavingDate.Name = "dtpLeavingDate"
        Me.dtpLeavingDate.ShowCheckBox = True
        Me.dtpLeavingDate.Size = New System.Drawing.Size(104, 21)
        Me.dtpLeavingDate.TabIndex = 7
        Me.tooltipEmployee.SetToolTip(Me.dtpLeavingDate, "Select Date Of Leaving")
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(127, 25)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(232, 21)
        Me.txtName.TabIndex = 0
        Me.tooltipEmployee.SetToolTip(Me.txtName, "Enter Employee Name")
        '
        'cboLeaveReason
        '
        Me.cboLeaveReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveReason.ForeColor = System.Drawing.Color.Black
        Me.cboLeaveReason.FormattingEnabled = True
        Me.cboLeaveReason.Location = New System.Drawing.Point(499, 197)
        Me.cboLeaveReason.Name = "cboLeaveReason"
        Me.cboLeaveReason.Size = New System.Drawing.Size(232, 21)
        Me.cboLeaveReason.TabIndex = 9
        Me.tooltipEmployee.SetToolTip(Me.cboLeaveReason, "Select Leaving Reason")
        Me.cboLeaveReason.Visible = False
        '
        'txtTelNo
        '
        Me.txtTelNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelNo.ForeColor = System.Drawing.Color.Black
        Me.txtTelNo.Location = New System.Drawing.Point(127, 138)
        Me.txtTelNo.MaxLength = 25
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Size = New System.Drawing.Size(232, 21)
        Me.txtTelNo.TabIndex = 2
        Me.tooltipEmployee.SetToolTip(Me.txtTelNo, "Enter Telephone Number")
        '
        'dtpJoiningDate
        '
        Me.dtpJoiningDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpJoiningDate.CustomFormat = ""
        Me.dtpJoiningDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpJoiningDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJoiningDate.Location = New System.Drawing.Point(499, 24)
        Me.dtpJoiningDate.Name = "dtpJoiningDate"
        Me.dtpJoiningDate.Size = New System.Drawing.Size(104, 21)
        Me.dtpJoiningDate.TabIndex = 6
        Me.tooltipEmployee.SetToolTip(Me.dtpJoiningDate, "Enter Date Of Joining")
        '
        'txtMobNo
        '
        Me.txtMobNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobNo.ForeColor = System.Drawing.Color.Black
        Me.txtMobNo.Location = New System.Drawing.Point(127, 168)
        Me.txtMobNo.MaxLength = 25
        Me.txtMobNo.Name = "txtMobNo"
        Me.txtMobNo.Size = New System.Drawing.Size(232, 21)
        Me.txtMobNo.TabIndex = 3
        Me.tooltipEmployee.SetToolTip(Me.txtMobNo, "Enter Mobile Number")
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.Location = New System.Drawing.Point(408, 89)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 79
        Me.lblRemarks.Text = "Remarks"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Location = New System.Drawing.Point(127, 198)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(232, 21)
        Me.txtEmail.TabIndex = 4
        Me.tooltipEmployee.SetToolTip(Me.txtEmail, "Enter Email ID")
        '
        'lblLeavingReason
        '
        Me.lblLeavingReason.AutoSize = True
        Me.lblLeavingReason.BackColor = System.Drawing.Color.Transparent
        Me.lblLeavingReason.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeavingReason.Location = New System.Drawing.Point(408, 200)
        Me.lblLeavingReason.Name = "lblLeavingReason"
        Me.lblLeavingReason.Size = New System.Drawing.Size(83, 13)
        Me.lblLeavingReason.TabIndex = 115
        Me.lblLeavingReason.Text = "Leaving Reason"
        Me.lblLeavingReason.Visible = False
        '
        'lblLeavingDate
        '
        Me.lblLeavingDate.AutoSize = True
        Me.lblLeavingDate.BackColor = System.Drawing.Color.Transparent
        Me.lblLeavingDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeavingDate.Location = New System.Drawing.Point(408, 53)
        Me.lblLeavingDate.Name = "lblLeavingDate"
        Me.lblLeavingDate.Size = New System.Drawing.Size(70, 13)
        Me.lblLeavingDate.TabIndex = 77
        Me.lblLeavingDate.Text = "Leaving Date"
        '
        'utpcProjectList
        '
        Me.utpcProjectList.Controls.Add(Me.lblAdhocEmployee)
        Me.utpcProjectList.Controls.Add(Me.lblAdhocTeam)
        Me.utpcProjectList.Controls.Add(Me.grdAdhocEmployee)
        Me.utpcProjectList.Controls.Add(Me.btnDeleteEmployee)
        Me.utpcProjectList.Controls.Add(Me.grdAdhocTeam)
        Me.utpcProjectList.Controls.Add(Me.btnAddTeam)
        Me.utpcProjectList.Controls.Add(Me.btnAddEmployee)
        Me.utpcProjectList.Controls.Add(Me.btnDeleteTeam)
        Me.utpcProjectList.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcProjectList.Name = "utpcProjectList"
        Me.utpcProjectList.Size = New System.Drawing.Size(852, 279)
        '
        'lblAdhocEmployee
        '
        Me.lblAdhocEmployee.BackColor = System.Drawing.Color.Transparent
        Me.lblAdhocEmployee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdhocEmployee.Location = New System.Drawing.Point(407, 7)
        Me.lblAdhocEmployee.Name = "lblAdhocEmployee"
        Me.lblAdhocEmployee.Size = New System.Drawing.Size(238, 19)
        Me.lblAdhocEmployee.TabIndex = 16
        Me.lblAdhocEmployee.Text = "Adhoc Employee"
        '
        'lblAdhocTeam
        '
        Me.lblAdhocTeam.BackColor = System.Drawing.Color.Transparent
        Me.lblAdhocTeam.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdhocTeam.Location = New System.Drawing.Point(5, 7)
        Me.lblAdhocTeam.Name = "lblAdhocTeam"
        Me.lblAdhocTeam.Size = New System.Drawing.Size(241, 19)
        Me.lblAdhocTeam.TabIndex = 15
        Me.lblAdhocTeam.Text = "Adhoc Team"
        '
        'grdAdhocEmployee
        '
        Me.grdAdhocEmployee.AllowUserToAddRows = False
        Me.grdAdhocEmployee.AllowUserToDeleteRows = False
        Me.grdAdhocEmployee.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAdhocEmployee.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAdhocEmployee.BackgroundColor = System.Drawing.Color.White
        Me.grdAdhocEmployee.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAdhocEmployee.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdAdhocEmployee.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAdhocEmployee.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdAdhocEmployee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAdhocEmployee.EnableHeadersVisualStyles = False
        Me.grdAdhocEmployee.GridColor = System.Drawing.Color.Gray
        Me.grdAdhocEmployee.Location = New System.Drawing.Point(410, 29)
        Me.grdAdhocEmployee.MultiSelect = False
        Me.grdAdhocEmployee.Name = "grdAdhocEmployee"
        Me.grdAdhocEmployee.ReadOnly = True
        Me.grdAdhocEmployee.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAdhocEmployee.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAdhocEmployee.RowTemplate.Height = 18
        Me.grdAdhocEmployee.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAdhocEmployee.Size = New System.Drawing.Size(235, 217)
        Me.grdAdhocEmployee.TabIndex = 5
        '
        'btnDeleteEmployee
        '
        Me.btnDeleteEmployee.Location = New System.Drawing.Point(651, 108)
        Me.btnDeleteEmployee.Name = "btnDeleteEmployee"
        Me.btnDeleteEmployee.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteEmployee.TabIndex = 3
        Me.btnDeleteEmployee.Text = "Delete"
        Me.tooltipEmployee.SetToolTip(Me.btnDeleteEmployee, "To Delete Adhoc Employee")
        Me.btnDeleteEmployee.UseVisualStyleBackColor = True
        '
        'grdAdhocTeam
        '
        Me.grdAdhocTeam.AllowUserToAddRows = False
        Me.grdAdhocTeam.AllowUserToDeleteRows = False
        Me.grdAdhocTeam.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAdhocTeam.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdAdhocTeam.BackgroundColor = System.Drawing.Color.White
        Me.grdAdhocTeam.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAdhocTeam.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdAdhocTeam.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAdhocTeam.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdAdhocTeam.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAdhocTeam.EnableHeadersVisualStyles = False
        Me.grdAdhocTeam.GridColor = System.Drawing.Color.Gray
        Me.grdAdhocTeam.Location = New System.Drawing.Point(8, 29)
        Me.grdAdhocTeam.MultiSelect = False
        Me.grdAdhocTeam.Name = "grdAdhocTeam"
        Me.grdAdhocTeam.ReadOnly = True
        Me.grdAdhocTeam.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAdhocTeam.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdAdhocTeam.RowTemplate.Height = 18
        Me.grdAdhocTeam.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAdhocTeam.Size = New System.Drawing.Size(240, 217)
        Me.grdAdhocTeam.TabIndex = 4
        '
        'btnAddTeam
        '
        Me.btnAddTeam.Location = New System.Drawing.Point(254, 79)
        Me.btnAddTeam.Name = "btnAddTeam"
        Me.btnAddTeam.Size = New System.Drawing.Size(75, 23)
        Me.btnAddTeam.TabIndex = 0
        Me.btnAddTeam.Text = "Add "
        Me.tooltipEmployee.SetToolTip(Me.btnAddTeam, "To Add Adhoc Team")
        Me.btnAddTeam.UseVisualStyleBackColor = True
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.Location = New System.Drawing.Point(651, 79)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(75, 23)
        Me.btnAddEmployee.TabIndex = 2
        Me.btnAddEmployee.Text = "Add"
        Me.tooltipEmployee.SetToolTip(Me.btnAddEmployee, "To Add Adhoc Employee")
        Me.btnAddEmployee.UseVisualStyleBackColor = True
        '
        'btnDeleteTeam
        '
        Me.btnDeleteTeam.Location = New System.Drawing.Point(254, 108)
        Me.btnDeleteTeam.Name = "btnDeleteTeam"
        Me.btnDeleteTeam.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteTeam.TabIndex = 1
        Me.btnDeleteTeam.Text = "Delete"
        Me.tooltipEmployee.SetToolTip(Me.btnDeleteTeam, "To Delete Adhoc Team")
        Me.btnDeleteTeam.UseVisualStyleBackColor = True
        '
        'utpcTaskList
        '
        Me.utpcTaskList.Controls.Add(Me.btnProfileRefresh)
        Me.utpcTaskList.Controls.Add(Me.btnAddProfile)
        Me.utpcTaskList.Controls.Add(Me.lblLoginid)
        Me.utpcTaskList.Controls.Add(Me.cboProfile)
        Me.utpcTaskList.Controls.Add(Me.lblPwd)
        Me.utpcTaskList.Controls.Add(Me.lblProfile)
        Me.utpcTaskList.Controls.Add(Me.txtLogin)
        Me.utpcTaskList.Controls.Add(Me.txtPassword)
        Me.utpcTaskList.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTaskList.Name = "utpcTaskList"
        Me.utpcTaskList.Size = New System.Drawing.Size(852, 279)
        '
        'btnProfileRefresh
        '
        Me.btnProfileRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProfileRefresh.Location = New System.Drawing.Point(366, 72)
        Me.btnProfileRefresh.Name = "btnProfileRefresh"
        Me.btnProfileRefresh.Size = New System.Drawing.Size(30, 22)
        Me.btnProfileRefresh.TabIndex = 5
        Me.btnProfileRefresh.Text = "R"
        Me.tooltipEmployee.SetToolTip(Me.btnProfileRefresh, "Refresh Profile List")
        Me.btnProfileRefresh.UseVisualStyleBackColor = True
        '
        'btnAddProfile
        '
        Me.btnAddProfile.Font = New System.Drawing.Font("Tahoma", 8.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddProfile.Location = New System.Drawing.Point(331, 72)
        Me.btnAddProfile.Name = "btnAddProfile"
        Me.btnAddProfile.Size = New System.Drawing.Size(30, 22)
        Me.btnAddProfile.TabIndex = 4
        Me.btnAddProfile.Text = "+"
        Me.tooltipEmployee.SetToolTip(Me.btnAddProfile, "Add Profile")
        Me.btnAddProfile.UseVisualStyleBackColor = True
        '
        'lblLoginid
        '
        Me.lblLoginid.AutoSize = True
        Me.lblLoginid.BackColor = System.Drawing.Color.Transparent
        Me.lblLoginid.Location = New System.Drawing.Point(20, 21)
        Me.lblLoginid.Name = "lblLoginid"
        Me.lblLoginid.Size = New System.Drawing.Size(55, 13)
        Me.lblLoginid.TabIndex = 82
        Me.lblLoginid.Text = "Login ID *"
        '
        'cboProfile
        '
        Me.cboProfile.BackColor = System.Drawing.Color.White
        Me.cboProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProfile.ForeColor = System.Drawing.Color.Black
        Me.cboProfile.FormattingEnabled = True
        Me.cboProfile.Location = New System.Drawing.Point(120, 70)
        Me.cboProfile.Name = "cboProfile"
        Me.cboProfile.Size = New System.Drawing.Size(195, 21)
        Me.cboProfile.TabIndex = 3
        Me.tooltipEmployee.SetToolTip(Me.cboProfile, "Select Profile")
        '
        'lblPwd
        '
        Me.lblPwd.AutoSize = True
        Me.lblPwd.BackColor = System.Drawing.Color.Transparent
        Me.lblPwd.Location = New System.Drawing.Point(20, 47)
        Me.lblPwd.Name = "lblPwd"
        Me.lblPwd.Size = New System.Drawing.Size(62, 13)
        Me.lblPwd.TabIndex = 84
        Me.lblPwd.Text = "Password *"
        '
        'lblProfile
        '
        Me.lblProfile.AutoSize = True
        Me.lblProfile.BackColor = System.Drawing.Color.Transparent
        Me.lblProfile.Location = New System.Drawing.Point(20, 73)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Size = New System.Drawing.Size(46, 13)
        Me.lblProfile.TabIndex = 86
        Me.lblProfile.Text = "Profile *"
        '
        'txtLogin
        '
        Me.txtLogin.ForeColor = System.Drawing.Color.Black
        Me.txtLogin.Location = New System.Drawing.Point(120, 18)
        Me.txtLogin.MaxLength = 25
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(195, 21)
        Me.txtLogin.TabIndex = 1
        Me.tooltipEmployee.SetToolTip(Me.txtLogin, "Enter Login ID")
        '
        'txtPassword
        '
        Me.txtPassword.ForeColor = System.Drawing.Color.Black
        Me.txtPassword.Location = New System.Drawing.Point(120, 44)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(195, 21)
        Me.txtPassword.TabIndex = 2
        Me.tooltipEmployee.SetToolTip(Me.txtPassword, "Enter Password")
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'grdEmployee
        '
        Me.grdEmployee.AllowUserToAddRows = False
        Me.grdEmployee.AllowUserToDeleteRows = False
        Me.grdEmployee.AllowUserToOrderColumns = True
        Me.grdEmployee.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmployee.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdEmployee.BackgroundColor = System.Drawing.Color.White
        Me.grdEmployee.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdEmployee.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdEmployee.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEmployee.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdEmployee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEmployee.EnableHeadersVisualStyles = False
        Me.grdEmployee.GridColor = System.Drawing.Color.Gray
        Me.grdEmployee.Location = New System.Drawing.Point(33, 120)
        Me.grdEmployee.MultiSelect = False
        Me.grdEmployee.Name = "grdEmployee"
        Me.grdEmployee.ReadOnly = True
        Me.grdEmployee.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmployee.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdEmployee.RowTemplate.Height = 18
        Me.grdEmployee.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmployee.Size = New System.Drawing.Size(556, 213)
        Me.grdEmployee.TabIndex = 88
        Me.grdEmployee.TabStop = False
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnDelete, Me.ToolStripSeparator2, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(890, 36)
        Me.TlStrip.TabIndex = 10
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources._New
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(32, 33)
        Me.btnNew.Text = "New"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 36)
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.Delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator2.Visible = False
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
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'tooltipEmployee
        '
        Me.tooltipEmployee.ForeColor = System.Drawing.Color.Black
        '
        'txtSearchMobile
        '
        Me.txtSearchMobile.ForeColor = System.Drawing.Color.Black
        Me.txtSearchMobile.Location = New System.Drawing.Point(102, 46)
        Me.txtSearchMobile.Name = "txtSearchMobile"
        Me.txtSearchMobile.Size = New System.Drawing.Size(162, 21)
        Me.txtSearchMobile.TabIndex = 9
        Me.tooltipEmployee.SetToolTip(Me.txtSearchMobile, "Enter Mobile Number To Search")
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(189, 79)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 11
        Me.btnShowAll.Text = "Show All"
        Me.tooltipEmployee.SetToolTip(Me.btnShowAll, "Show All")
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(102, 79)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 10
        Me.btnSearch.Text = "Search"
        Me.tooltipEmployee.SetToolTip(Me.btnSearch, "Search")
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearchName
        '
        Me.txtSearchName.ForeColor = System.Drawing.Color.Black
        Me.txtSearchName.Location = New System.Drawing.Point(102, 17)
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.Size = New System.Drawing.Size(162, 21)
        Me.txtSearchName.TabIndex = 8
        Me.tooltipEmployee.SetToolTip(Me.txtSearchName, "Enter Employee Name To Searcj")
        '
        'utcEmployee
        '
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalWithMirroring
        Appearance2.BorderColor = System.Drawing.Color.White
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.utcEmployee.ActiveTabAppearance = Appearance2
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.SizeInPoints = 8.0!
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.utcEmployee.Appearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.White
        Me.utcEmployee.ClientAreaAppearance = Appearance5
        Me.utcEmployee.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcEmployee.Controls.Add(Me.utpcGeneral)
        Me.utcEmployee.Controls.Add(Me.utpcProjectList)
        Me.utcEmployee.Controls.Add(Me.utpcTaskList)
        Appearance6.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcEmployee.HotTrackAppearance = Appearance6
        Me.utcEmployee.Location = New System.Drawing.Point(36, 353)
        Me.utcEmployee.Name = "utcEmployee"
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.utcEmployee.SelectedTabAppearance = Appearance13
        Me.utcEmployee.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcEmployee.Size = New System.Drawing.Size(854, 302)
        Me.utcEmployee.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.OneNote
        Appearance25.BackColor = System.Drawing.Color.White
        Me.utcEmployee.TabHeaderAreaAppearance = Appearance25
        Me.utcEmployee.TabIndex = 90
        Me.utcEmployee.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab6.TabPage = Me.utpcGeneral
        UltraTab6.Text = "Employee Details"
        UltraTab7.TabPage = Me.utpcProjectList
        UltraTab7.Text = "Adhoc"
        UltraTab22.TabPage = Me.utpcTaskList
        UltraTab22.Text = "Login Details"
        Me.utcEmployee.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab6, UltraTab7, UltraTab22})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(852, 279)
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance30.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance30
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.InsideTopLeft
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(890, 58)
        Me.ugbDetails.TabIndex = 665
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(656, 28)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(360, 18)
        Me.lblDisplay.TabIndex = 671
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(168, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(107, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Details"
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
        Me.lblEmo.Location = New System.Drawing.Point(27, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(146, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Employee"
        '
        'SearchBox
        '
        Appearance7.BackColor = System.Drawing.Color.White
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.BorderColor = System.Drawing.Color.Silver
        Me.SearchBox.Appearance = Appearance7
        Me.SearchBox.BackColorInternal = System.Drawing.Color.LightSteelBlue
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BorderColor = System.Drawing.Color.Silver
        Me.SearchBox.ContentAreaAppearance = Appearance8
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.SearchBox.Expanded = False
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(291, 133)
        Me.SearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.SemiCircle
        Me.SearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.SearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalSplit
        Appearance15.BorderColor = System.Drawing.Color.DarkGray
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.SearchBox.HeaderAppearance = Appearance15
        Me.SearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.SystemStatic
        Me.SearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.BorderColor = System.Drawing.Color.DarkGray
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderCollapsedAppearance = Appearance3
        Appearance32.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance32.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalWithMirroring
        Appearance32.BorderColor = System.Drawing.Color.DarkGray
        Appearance32.FontData.BoldAsString = "False"
        Appearance32.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderExpandedAppearance = Appearance32
        Appearance31.ForeColor = System.Drawing.Color.Gainsboro
        Me.SearchBox.HeaderHotTrackingAppearance = Appearance31
        Me.SearchBox.Location = New System.Drawing.Point(599, 120)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(291, 28)
        Me.SearchBox.TabIndex = 88
        Me.SearchBox.Text = "Search"
        Me.SearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblDesignation)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblTelephone)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchMobile)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSearchDesignation)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblTypeName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchName)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(285, 111)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'lblDesignation
        '
        Me.lblDesignation.AutoSize = True
        Me.lblDesignation.Location = New System.Drawing.Point(23, 118)
        Me.lblDesignation.Name = "lblDesignation"
        Me.lblDesignation.Size = New System.Drawing.Size(63, 13)
        Me.lblDesignation.TabIndex = 14
        Me.lblDesignation.Text = "Designation"
        Me.lblDesignation.Visible = False
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephone.Location = New System.Drawing.Point(23, 46)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(57, 13)
        Me.lblTelephone.TabIndex = 12
        Me.lblTelephone.Text = "Mobile No."
        '
        'cboSearchDesignation
        '
        Me.cboSearchDesignation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchDesignation.FormattingEnabled = True
        Me.cboSearchDesignation.Location = New System.Drawing.Point(102, 114)
        Me.cboSearchDesignation.Name = "cboSearchDesignation"
        Me.cboSearchDesignation.Size = New System.Drawing.Size(162, 21)
        Me.cboSearchDesignation.TabIndex = 9
        Me.cboSearchDesignation.Visible = False
        '
        'lblTypeName
        '
        Me.lblTypeName.AutoSize = True
        Me.lblTypeName.BackColor = System.Drawing.Color.Transparent
        Me.lblTypeName.Location = New System.Drawing.Point(23, 17)
        Me.lblTypeName.Name = "lblTypeName"
        Me.lblTypeName.Size = New System.Drawing.Size(34, 13)
        Me.lblTypeName.TabIndex = 6
        Me.lblTypeName.Text = "Name"
        '
        'frmEmployee
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.utcEmployee)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.grdEmployee)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmEmployee"
        Me.ShowInTaskbar = False
        Me.Text = "Employee"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcGeneral.ResumeLayout(False)
        Me.utpcGeneral.PerformLayout()
        Me.utpcProjectList.ResumeLayout(False)
        CType(Me.grdAdhocEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAdhocTeam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utpcTaskList.ResumeLayout(False)
        Me.utpcTaskList.PerformLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcEmployee.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
