<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomer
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.grdCustomer = New System.Windows.Forms.DataGridView
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblContactPerson = New System.Windows.Forms.Label
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblTelNo = New System.Windows.Forms.Label
        Me.txtTelNo = New System.Windows.Forms.TextBox
        Me.lblMobileNo = New System.Windows.Forms.Label
        Me.txtMobileNo = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblWebsite = New System.Windows.Forms.Label
        Me.txtWebsite = New System.Windows.Forms.TextBox
        Me.lblCustType = New System.Windows.Forms.Label
        Me.cboCustType = New System.Windows.Forms.ComboBox
        Me.lblRegion = New System.Windows.Forms.Label
        Me.cboRegion = New System.Windows.Forms.ComboBox
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblSName = New System.Windows.Forms.Label
        Me.txtSName = New System.Windows.Forms.TextBox
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tooltipCustomer = New System.Windows.Forms.ToolTip(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.TlStrip.SuspendLayout()
        CType(Me.grdCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnDelete, Me.ToolStripSeparator2, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(884, 36)
        Me.TlStrip.TabIndex = 9
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = Global.EQMS.My.Resources.Resources._New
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
        Me.btnSave.Image = Global.EQMS.My.Resources.Resources.Save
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
        Me.btnDelete.Image = Global.EQMS.My.Resources.Resources.Delete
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
        Me.btnClose.Image = Global.EQMS.My.Resources.Resources.close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grdCustomer
        '
        Me.grdCustomer.AllowUserToAddRows = False
        Me.grdCustomer.AllowUserToDeleteRows = False
        Me.grdCustomer.AllowUserToOrderColumns = True
        Me.grdCustomer.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdCustomer.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdCustomer.BackgroundColor = System.Drawing.Color.White
        Me.grdCustomer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdCustomer.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdCustomer.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCustomer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdCustomer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCustomer.EnableHeadersVisualStyles = False
        Me.grdCustomer.GridColor = System.Drawing.Color.Gray
        Me.grdCustomer.Location = New System.Drawing.Point(33, 150)
        Me.grdCustomer.MultiSelect = False
        Me.grdCustomer.Name = "grdCustomer"
        Me.grdCustomer.ReadOnly = True
        Me.grdCustomer.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdCustomer.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdCustomer.RowTemplate.Height = 18
        Me.grdCustomer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCustomer.Size = New System.Drawing.Size(420, 400)
        Me.grdCustomer.TabIndex = 63
        Me.grdCustomer.TabStop = False
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(480, 153)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(60, 13)
        Me.lblName.TabIndex = 101
        Me.lblName.Text = "Name *"
        '
        'txtName
        '
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.MaxLength = 100
        Me.txtName.Location = New System.Drawing.Point(583, 150)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(232, 21)
        Me.txtName.TabIndex = 1
        Me.tooltipCustomer.SetToolTip(Me.txtName, "Enter Name")
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPerson.Location = New System.Drawing.Point(480, 189)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(60, 13)
        Me.lblContactPerson.TabIndex = 102
        Me.lblContactPerson.Text = "Contact Person"
        '
        'txtContactPerson
        '
        Me.txtContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtContactPerson.MaxLength = 50
        Me.txtContactPerson.Location = New System.Drawing.Point(583, 186)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(232, 21)
        Me.txtContactPerson.TabIndex = 2
        Me.tooltipCustomer.SetToolTip(Me.txtContactPerson, "Enter Contact Person")
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Location = New System.Drawing.Point(480, 225)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(60, 13)
        Me.lblAddress.TabIndex = 103
        Me.lblAddress.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Multiline = True
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddress.MaxLength = 255
        Me.txtAddress.Location = New System.Drawing.Point(583, 222)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(232, 50)
        Me.txtAddress.TabIndex = 3
        Me.tooltipCustomer.SetToolTip(Me.txtAddress, "Enter Address")
        '
        'lblTelNo
        '
        Me.lblTelNo.AutoSize = True
        Me.lblTelNo.BackColor = System.Drawing.Color.Transparent
        Me.lblTelNo.Location = New System.Drawing.Point(480, 290)
        Me.lblTelNo.Name = "lblTelNo"
        Me.lblTelNo.Size = New System.Drawing.Size(60, 13)
        Me.lblTelNo.TabIndex = 104
        Me.lblTelNo.Text = "Telephone No"
        '
        'txtTelNo
        '
        Me.txtTelNo.ForeColor = System.Drawing.Color.Black
        Me.txtTelNo.MaxLength = 50
        Me.txtTelNo.Location = New System.Drawing.Point(583, 287)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Size = New System.Drawing.Size(232, 21)
        Me.txtTelNo.TabIndex = 4
        Me.tooltipCustomer.SetToolTip(Me.txtTelNo, "Enter Telephone No")
        '
        'lblMobileNo
        '
        Me.lblMobileNo.AutoSize = True
        Me.lblMobileNo.BackColor = System.Drawing.Color.Transparent
        Me.lblMobileNo.Location = New System.Drawing.Point(480, 326)
        Me.lblMobileNo.Name = "lblMobileNo"
        Me.lblMobileNo.Size = New System.Drawing.Size(60, 13)
        Me.lblMobileNo.TabIndex = 105
        Me.lblMobileNo.Text = "Mobile No"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtMobileNo.MaxLength = 50
        Me.txtMobileNo.Location = New System.Drawing.Point(583, 323)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(232, 21)
        Me.txtMobileNo.TabIndex = 5
        Me.tooltipCustomer.SetToolTip(Me.txtMobileNo, "Enter Mobile No")
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Location = New System.Drawing.Point(480, 362)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(60, 13)
        Me.lblEmail.TabIndex = 106
        Me.lblEmail.Text = "Email"
        '
        'txtEmail
        '
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Location = New System.Drawing.Point(583, 359)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(232, 21)
        Me.txtEmail.TabIndex = 6
        Me.tooltipCustomer.SetToolTip(Me.txtEmail, "Enter Email")
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lblWebsite.Location = New System.Drawing.Point(480, 398)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(60, 13)
        Me.lblWebsite.TabIndex = 107
        Me.lblWebsite.Text = "Website"
        '
        'txtWebsite
        '
        Me.txtWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtWebsite.MaxLength = 50
        Me.txtWebsite.Location = New System.Drawing.Point(583, 395)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(232, 21)
        Me.txtWebsite.TabIndex = 7
        Me.tooltipCustomer.SetToolTip(Me.txtWebsite, "Enter Website")
        '
        'lblCustType
        '
        Me.lblCustType.AutoSize = True
        Me.lblCustType.BackColor = System.Drawing.Color.Transparent
        Me.lblCustType.Location = New System.Drawing.Point(480, 434)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Size = New System.Drawing.Size(60, 13)
        Me.lblCustType.TabIndex = 108
        Me.lblCustType.Text = "Customer Type"
        '
        'cboCustType
        '
        Me.cboCustType.ForeColor = System.Drawing.Color.Black
        Me.cboCustType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCustType.FormattingEnabled = True
        Me.cboCustType.Location = New System.Drawing.Point(583, 431)
        Me.cboCustType.Name = "cboCustType"
        Me.cboCustType.Size = New System.Drawing.Size(232, 21)
        Me.cboCustType.TabIndex = 8
        Me.tooltipCustomer.SetToolTip(Me.cboCustType, "Select Customer Type")
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblRegion.Location = New System.Drawing.Point(480, 470)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(60, 13)
        Me.lblRegion.TabIndex = 109
        Me.lblRegion.Text = "Region"
        '
        'cboRegion
        '
        Me.cboRegion.ForeColor = System.Drawing.Color.Black
        Me.cboRegion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRegion.FormattingEnabled = True
        Me.cboRegion.Location = New System.Drawing.Point(583, 467)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(232, 21)
        Me.cboRegion.TabIndex = 9
        Me.tooltipCustomer.SetToolTip(Me.cboRegion, "Select Region")
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.ForeColor = System.Drawing.Color.Black
        Me.chkIsActive.Location = New System.Drawing.Point(480, 503)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Size = New System.Drawing.Size(117, 25)
        Me.chkIsActive.TabIndex = 10
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.UseVisualStyleBackColor = False
        '
        'SearchBox
        '
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(306, 110)
        Me.SearchBox.Expanded = False
        Me.SearchBox.ExpansionIndicatorCollapsed = Global.EQMS.My.Resources.Resources.search
        Me.SearchBox.ExpansionIndicatorExpanded = Global.EQMS.My.Resources.Resources.search
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance1.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance1.BorderColor = System.Drawing.Color.DarkGray
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderCollapsedAppearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance2.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance2.BorderColor = System.Drawing.Color.DarkGray
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderExpandedAppearance = Appearance2
        Me.SearchBox.HeaderClickAction = CType(2, Infragistics.Win.Misc.GroupBoxHeaderClickAction)
        Me.SearchBox.Location = New System.Drawing.Point(831, 150)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(306, 28)
        Me.SearchBox.TabIndex = 6
        Me.SearchBox.Text = "Search"
        Me.SearchBox.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSName)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(414, 80)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'lblSName
        '
        Me.lblSName.AutoSize = True
        Me.lblSName.BackColor = System.Drawing.Color.Transparent
        Me.lblSName.Location = New System.Drawing.Point(23, 15)
        Me.lblSName.Name = "lblSName"
        Me.lblSName.Size = New System.Drawing.Size(34, 13)
        Me.lblSName.TabIndex = 6
        Me.lblSName.Text = "Name"
        '
        'txtSName
        '
        Me.txtSName.ForeColor = System.Drawing.Color.Black
        Me.txtSName.Location = New System.Drawing.Point(102, 12)
        Me.txtSName.MaxLength = 50
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(162, 21)
        Me.txtSName.TabIndex = 8
        Me.tooltipCustomer.SetToolTip(Me.txtSName, "Enter Customer Name")
        '
        'btnSearch
        '
        Me.btnSearch.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.btnSearch.Location = New System.Drawing.Point(102, 45)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 10
        Me.btnSearch.Text = "Search"
        Me.tooltipCustomer.SetToolTip(Me.btnSearch, "Search")
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnShowAll
        '
        Me.btnShowAll.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.btnShowAll.Location = New System.Drawing.Point(189, 45)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 11
        Me.btnShowAll.Text = "Show All"
        Me.tooltipCustomer.SetToolTip(Me.btnShowAll, "Show All")
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'tooltipCustomer
        '
        Me.tooltipCustomer.ForeColor = System.Drawing.Color.Black
        '
        'ugbDetails
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance3
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblCustomer)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance4
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(884, 58)
        Me.ugbDetails.TabIndex = 670
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(500, 28)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(342, 18)
        Me.lblDisplay.TabIndex = 671
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(175, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(107, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Details"
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.ForeColor = System.Drawing.Color.Black
        Me.lblCustomer.Location = New System.Drawing.Point(30, 11)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(125, 32)
        Me.lblCustomer.TabIndex = 664
        Me.lblCustomer.Text = "Customer"
        '
        'frmCustomer
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(884, 578)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.cboRegion)
        Me.Controls.Add(Me.lblRegion)
        Me.Controls.Add(Me.cboCustType)
        Me.Controls.Add(Me.lblCustType)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.lblWebsite)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtMobileNo)
        Me.Controls.Add(Me.lblMobileNo)
        Me.Controls.Add(Me.txtTelNo)
        Me.Controls.Add(Me.lblTelNo)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtContactPerson)
        Me.Controls.Add(Me.lblContactPerson)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.grdCustomer)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmCustomer"
        Me.ShowInTaskbar = False
        Me.Text = "Customer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdCustomer As System.Windows.Forms.DataGridView
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblTelNo As System.Windows.Forms.Label
    Friend WithEvents txtTelNo As System.Windows.Forms.TextBox
    Friend WithEvents lblMobileNo As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents lblCustType As System.Windows.Forms.Label
    Friend WithEvents cboCustType As System.Windows.Forms.ComboBox
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents cboRegion As System.Windows.Forms.ComboBox
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents SearchBox As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSName As System.Windows.Forms.Label
    Friend WithEvents txtSName As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents tooltipCustomer As System.Windows.Forms.ToolTip
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
End Class
