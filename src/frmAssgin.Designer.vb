<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssgin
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.grdAssginEnquiry = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.toolstripMoreDetail = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MoreDetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.cboEmployee = New System.Windows.Forms.ComboBox
        Me.lblAssignTo = New System.Windows.Forms.Label
        Me.lblNoOFEnquiries = New System.Windows.Forms.Label
        Me.txtNoOfEnquiry = New System.Windows.Forms.TextBox
        Me.ErrAssignEnquiry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ultragrpSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.txtCusName = New System.Windows.Forms.TextBox
        Me.lblRegion = New System.Windows.Forms.Label
        Me.lblCustomername = New System.Windows.Forms.Label
        Me.cboSRegion = New System.Windows.Forms.ComboBox
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnRefreshEmployee = New System.Windows.Forms.Button
        Me.btnAddEmployee = New System.Windows.Forms.Button
        Me.tooltipAssign = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkbxSelectAll = New System.Windows.Forms.CheckBox
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblQuoDet = New System.Windows.Forms.Label
        Me.lblOrgange = New System.Windows.Forms.Label
        Me.lblEmp = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblQuo = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.TlStrip.SuspendLayout()
        CType(Me.grdAssginEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.toolstripMoreDetail.SuspendLayout()
        CType(Me.ErrAssignEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultragrpSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultragrpSearch.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(986, 36)
        Me.TlStrip.TabIndex = 22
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
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator4.Visible = False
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
        'grdAssginEnquiry
        '
        Me.grdAssginEnquiry.AllowUserToAddRows = False
        Me.grdAssginEnquiry.AllowUserToDeleteRows = False
        Me.grdAssginEnquiry.AllowUserToOrderColumns = True
        Me.grdAssginEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAssginEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAssginEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdAssginEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAssginEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdAssginEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAssginEnquiry.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.grdAssginEnquiry.ContextMenuStrip = Me.toolstripMoreDetail
        Me.grdAssginEnquiry.EnableHeadersVisualStyles = False
        Me.grdAssginEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdAssginEnquiry.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdAssginEnquiry.Location = New System.Drawing.Point(33, 124)
        Me.grdAssginEnquiry.MultiSelect = False
        Me.grdAssginEnquiry.Name = "grdAssginEnquiry"
        Me.grdAssginEnquiry.RowHeadersVisible = False
        Me.grdAssginEnquiry.RowHeadersWidth = 15
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAssginEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAssginEnquiry.RowTemplate.Height = 18
        Me.grdAssginEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAssginEnquiry.Size = New System.Drawing.Size(640, 411)
        Me.grdAssginEnquiry.TabIndex = 26
        Me.grdAssginEnquiry.TabStop = False
        '
        'Column1
        '
        Me.Column1.FalseValue = "False"
        Me.Column1.HeaderText = "Select"
        Me.Column1.Name = "Column1"
        Me.Column1.TrueValue = "True"
        '
        'toolstripMoreDetail
        '
        Me.toolstripMoreDetail.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MoreDetailsToolStripMenuItem})
        Me.toolstripMoreDetail.Name = "toolstripMoreDetail"
        Me.toolstripMoreDetail.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.toolstripMoreDetail.Size = New System.Drawing.Size(145, 26)
        Me.toolstripMoreDetail.Text = "More Details"
        '
        'MoreDetailsToolStripMenuItem
        '
        Me.MoreDetailsToolStripMenuItem.Name = "MoreDetailsToolStripMenuItem"
        Me.MoreDetailsToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.MoreDetailsToolStripMenuItem.Text = "More Details"
        '
        'cboEmployee
        '
        Me.cboEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployee.ForeColor = System.Drawing.Color.Black
        Me.cboEmployee.FormattingEnabled = True
        Me.cboEmployee.Location = New System.Drawing.Point(149, 557)
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(241, 21)
        Me.cboEmployee.TabIndex = 1
        Me.tooltipAssign.SetToolTip(Me.cboEmployee, "Select Employee Name")
        '
        'lblAssignTo
        '
        Me.lblAssignTo.AutoSize = True
        Me.lblAssignTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignTo.Location = New System.Drawing.Point(31, 560)
        Me.lblAssignTo.Name = "lblAssignTo"
        Me.lblAssignTo.Size = New System.Drawing.Size(62, 13)
        Me.lblAssignTo.TabIndex = 28
        Me.lblAssignTo.Text = "Assgin To *"
        '
        'lblNoOFEnquiries
        '
        Me.lblNoOFEnquiries.AutoSize = True
        Me.lblNoOFEnquiries.BackColor = System.Drawing.Color.Transparent
        Me.lblNoOFEnquiries.Location = New System.Drawing.Point(31, 589)
        Me.lblNoOFEnquiries.Name = "lblNoOFEnquiries"
        Me.lblNoOFEnquiries.Size = New System.Drawing.Size(112, 13)
        Me.lblNoOFEnquiries.TabIndex = 29
        Me.lblNoOFEnquiries.Text = "Total No. Of Enquiries"
        '
        'txtNoOfEnquiry
        '
        Me.txtNoOfEnquiry.BackColor = System.Drawing.Color.White
        Me.txtNoOfEnquiry.ForeColor = System.Drawing.Color.Black
        Me.txtNoOfEnquiry.Location = New System.Drawing.Point(149, 586)
        Me.txtNoOfEnquiry.Name = "txtNoOfEnquiry"
        Me.txtNoOfEnquiry.ReadOnly = True
        Me.txtNoOfEnquiry.Size = New System.Drawing.Size(99, 21)
        Me.txtNoOfEnquiry.TabIndex = 2
        Me.tooltipAssign.SetToolTip(Me.txtNoOfEnquiry, "Total numbers of Enquiries assign to selected employee")
        '
        'ErrAssignEnquiry
        '
        Me.ErrAssignEnquiry.ContainerControl = Me
        '
        'ultragrpSearch
        '
        Appearance13.BackColor = System.Drawing.Color.White
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Me.ultragrpSearch.Appearance = Appearance13
        Appearance14.BackColor = System.Drawing.Color.White
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Me.ultragrpSearch.ContentAreaAppearance = Appearance14
        Me.ultragrpSearch.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.ultragrpSearch.Expanded = False
        Me.ultragrpSearch.ExpandedSize = New System.Drawing.Size(304, 147)
        Me.ultragrpSearch.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.ultragrpSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.ultragrpSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance15.BorderColor = System.Drawing.Color.DarkGray
        Appearance15.ForeColor = System.Drawing.Color.Black
        Me.ultragrpSearch.HeaderAppearance = Appearance15
        Me.ultragrpSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.TwoColor
        Me.ultragrpSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance16.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance16.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.BorderColor = System.Drawing.Color.DarkGray
        Appearance16.FontData.BoldAsString = "False"
        Appearance16.ForeColor = System.Drawing.Color.White
        Me.ultragrpSearch.HeaderCollapsedAppearance = Appearance16
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance17.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop20Bright
        Appearance17.BorderColor = System.Drawing.Color.DarkGray
        Appearance17.FontData.BoldAsString = "False"
        Appearance17.ForeColor = System.Drawing.Color.White
        Me.ultragrpSearch.HeaderExpandedAppearance = Appearance17
        Appearance2.ForeColor = System.Drawing.Color.Gainsboro
        Me.ultragrpSearch.HeaderHotTrackingAppearance = Appearance2
        Me.ultragrpSearch.Location = New System.Drawing.Point(682, 124)
        Me.ultragrpSearch.Name = "ultragrpSearch"
        Me.ultragrpSearch.Size = New System.Drawing.Size(304, 28)
        Me.ultragrpSearch.TabIndex = 3
        Me.ultragrpSearch.Text = "Search"
        Me.ultragrpSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtCusName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblRegion)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblCustomername)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSRegion)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(298, 124)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'txtCusName
        '
        Me.txtCusName.ForeColor = System.Drawing.Color.Black
        Me.txtCusName.Location = New System.Drawing.Point(109, 20)
        Me.txtCusName.MaxLength = 100
        Me.txtCusName.Name = "txtCusName"
        Me.txtCusName.Size = New System.Drawing.Size(159, 21)
        Me.txtCusName.TabIndex = 10
        Me.tooltipAssign.SetToolTip(Me.txtCusName, "Enter Customer Name")
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblRegion.Location = New System.Drawing.Point(14, 51)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblRegion.TabIndex = 9
        Me.lblRegion.Text = "Region"
        '
        'lblCustomername
        '
        Me.lblCustomername.AutoSize = True
        Me.lblCustomername.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomername.Location = New System.Drawing.Point(14, 23)
        Me.lblCustomername.Name = "lblCustomername"
        Me.lblCustomername.Size = New System.Drawing.Size(83, 13)
        Me.lblCustomername.TabIndex = 8
        Me.lblCustomername.Text = "Customer Name"
        '
        'cboSRegion
        '
        Me.cboSRegion.ForeColor = System.Drawing.Color.Black
        Me.cboSRegion.FormattingEnabled = True
        Me.cboSRegion.Location = New System.Drawing.Point(109, 48)
        Me.cboSRegion.Name = "cboSRegion"
        Me.cboSRegion.Size = New System.Drawing.Size(159, 21)
        Me.cboSRegion.TabIndex = 7
        Me.tooltipAssign.SetToolTip(Me.cboSRegion, "Select Region")
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(205, 84)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(63, 23)
        Me.btnShowAll.TabIndex = 6
        Me.btnShowAll.Text = "Show All"
        Me.tooltipAssign.SetToolTip(Me.btnShowAll, "Show All")
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(109, 84)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(64, 23)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "Search"
        Me.tooltipAssign.SetToolTip(Me.btnSearch, "Search ")
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnRefreshEmployee
        '
        Me.btnRefreshEmployee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshEmployee.Location = New System.Drawing.Point(441, 556)
        Me.btnRefreshEmployee.Name = "btnRefreshEmployee"
        Me.btnRefreshEmployee.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshEmployee.TabIndex = 117
        Me.btnRefreshEmployee.Text = "R"
        Me.tooltipAssign.SetToolTip(Me.btnRefreshEmployee, "Refresh Employee List")
        Me.btnRefreshEmployee.UseVisualStyleBackColor = True
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.Font = New System.Drawing.Font("Tahoma", 8.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddEmployee.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddEmployee.Location = New System.Drawing.Point(405, 556)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(30, 22)
        Me.btnAddEmployee.TabIndex = 116
        Me.btnAddEmployee.Text = "+"
        Me.tooltipAssign.SetToolTip(Me.btnAddEmployee, "Add Employee")
        Me.btnAddEmployee.UseVisualStyleBackColor = True
        '
        'tooltipAssign
        '
        Me.tooltipAssign.ForeColor = System.Drawing.Color.Black
        '
        'chkbxSelectAll
        '
        Me.chkbxSelectAll.AutoSize = True
        Me.chkbxSelectAll.BackColor = System.Drawing.Color.Transparent
        Me.chkbxSelectAll.Location = New System.Drawing.Point(35, 107)
        Me.chkbxSelectAll.Name = "chkbxSelectAll"
        Me.chkbxSelectAll.Size = New System.Drawing.Size(69, 17)
        Me.chkbxSelectAll.TabIndex = 118
        Me.chkbxSelectAll.Text = "Select All"
        Me.chkbxSelectAll.UseVisualStyleBackColor = False
        '
        'ugbDetails
        '
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance18
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.Label28)
        Me.ugbDetails.Controls.Add(Me.lblQuoDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.lblEmp)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblQuo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance1
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(986, 58)
        Me.ugbDetails.TabIndex = 678
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(757, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(133, 18)
        Me.Label28.TabIndex = 671
        Me.Label28.Text = "Jane Doe"
        Me.Label28.Visible = False
        '
        'lblQuoDet
        '
        Me.lblQuoDet.AutoSize = True
        Me.lblQuoDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuoDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblQuoDet.Location = New System.Drawing.Point(124, 11)
        Me.lblQuoDet.Name = "lblQuoDet"
        Me.lblQuoDet.Size = New System.Drawing.Size(118, 32)
        Me.lblQuoDet.TabIndex = 670
        Me.lblQuoDet.Text = "Enquiry"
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
        Me.lblEmp.Location = New System.Drawing.Point(811, 25)
        Me.lblEmp.Name = "lblEmp"
        Me.lblEmp.Size = New System.Drawing.Size(0, 18)
        Me.lblEmp.TabIndex = 663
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
        'lblQuo
        '
        Me.lblQuo.AutoSize = True
        Me.lblQuo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuo.ForeColor = System.Drawing.Color.Black
        Me.lblQuo.Location = New System.Drawing.Point(27, 11)
        Me.lblQuo.Name = "lblQuo"
        Me.lblQuo.Size = New System.Drawing.Size(102, 32)
        Me.lblQuo.TabIndex = 664
        Me.lblQuo.Text = "Assign"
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
        'frmAssgin
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.btnAddEmployee)
        Me.Controls.Add(Me.btnRefreshEmployee)
        Me.Controls.Add(Me.txtNoOfEnquiry)
        Me.Controls.Add(Me.ultragrpSearch)
        Me.Controls.Add(Me.lblNoOFEnquiries)
        Me.Controls.Add(Me.lblAssignTo)
        Me.Controls.Add(Me.cboEmployee)
        Me.Controls.Add(Me.grdAssginEnquiry)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.chkbxSelectAll)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmAssgin"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Assign"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdAssginEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.toolstripMoreDetail.ResumeLayout(False)
        CType(Me.ErrAssignEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultragrpSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultragrpSearch.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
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
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdAssginEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssignTo As System.Windows.Forms.Label
    Friend WithEvents lblNoOFEnquiries As System.Windows.Forms.Label
    Friend WithEvents txtNoOfEnquiry As System.Windows.Forms.TextBox
    Friend WithEvents ErrAssignEnquiry As System.Windows.Forms.ErrorProvider
    Friend WithEvents ultragrpSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnRefreshEmployee As System.Windows.Forms.Button
    Friend WithEvents btnAddEmployee As System.Windows.Forms.Button
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents lblCustomername As System.Windows.Forms.Label
    Friend WithEvents cboSRegion As System.Windows.Forms.ComboBox
    Friend WithEvents txtCusName As System.Windows.Forms.TextBox
    Friend WithEvents tooltipAssign As System.Windows.Forms.ToolTip
    Friend WithEvents chkbxSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents toolstripMoreDetail As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MoreDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblQuoDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblQuo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
End Class
