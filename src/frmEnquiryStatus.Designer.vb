<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnquiryStatus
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.grdOpenEnquiry = New System.Windows.Forms.DataGridView()
        Me.btnUpadate = New System.Windows.Forms.Button()
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtSName = New System.Windows.Forms.TextBox()
        Me.txtSEnquiryNo = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblEnqNo = New System.Windows.Forms.Label()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tooltipEnqStatus = New System.Windows.Forms.ToolTip(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblQuoDet = New System.Windows.Forms.Label()
        Me.lblOrgange = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblQuo = New System.Windows.Forms.Label()
        Me.uegbEC = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnSearchAllEC = New System.Windows.Forms.Button()
        Me.btnSearchEC = New System.Windows.Forms.Button()
        Me.lblEnquiryNo = New System.Windows.Forms.Label()
        Me.txtSEnqNo = New System.Windows.Forms.TextBox()
        Me.txtSCustomer = New System.Windows.Forms.TextBox()
        Me.lblCustomerName = New System.Windows.Forms.Label()
        Me.lblEmployeeName = New System.Windows.Forms.Label()
        Me.txtSEmployee = New System.Windows.Forms.TextBox()
        Me.TlStrip.SuspendLayout()
        CType(Me.grdOpenEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel2.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.uegbEC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbEC.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(1017, 38)
        Me.TlStrip.TabIndex = 23
        Me.TlStrip.Text = "ToolStrip"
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
        'grdOpenEnquiry
        '
        Me.grdOpenEnquiry.AllowUserToAddRows = False
        Me.grdOpenEnquiry.AllowUserToDeleteRows = False
        Me.grdOpenEnquiry.AllowUserToOrderColumns = True
        Me.grdOpenEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOpenEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdOpenEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdOpenEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdOpenEnquiry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdOpenEnquiry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdOpenEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdOpenEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOpenEnquiry.EnableHeadersVisualStyles = False
        Me.grdOpenEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdOpenEnquiry.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdOpenEnquiry.Location = New System.Drawing.Point(33, 112)
        Me.grdOpenEnquiry.MultiSelect = False
        Me.grdOpenEnquiry.Name = "grdOpenEnquiry"
        Me.grdOpenEnquiry.ReadOnly = True
        Me.grdOpenEnquiry.RowHeadersVisible = False
        Me.grdOpenEnquiry.RowHeadersWidth = 15
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOpenEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdOpenEnquiry.RowTemplate.Height = 18
        Me.grdOpenEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOpenEnquiry.Size = New System.Drawing.Size(672, 497)
        Me.grdOpenEnquiry.TabIndex = 27
        Me.grdOpenEnquiry.TabStop = False
        '
        'btnUpadate
        '
        Me.btnUpadate.Location = New System.Drawing.Point(329, 625)
        Me.btnUpadate.Name = "btnUpadate"
        Me.btnUpadate.Size = New System.Drawing.Size(90, 38)
        Me.btnUpadate.TabIndex = 28
        Me.btnUpadate.Text = "Update Enquiry"
        Me.tooltipEnqStatus.SetToolTip(Me.btnUpadate, "Update Enquiry")
        Me.btnUpadate.UseVisualStyleBackColor = True
        '
        'SearchBox
        '
        Appearance41.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance41.BackColor2 = System.Drawing.Color.White
        Appearance41.BackGradientStyle = CType(4, Infragistics.Win.GradientStyle)
        Me.SearchBox.ContentAreaAppearance = Appearance41
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.SearchBox.Expanded = False
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(280, 146)
        Appearance43.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance43.BackColor2 = System.Drawing.Color.White
        Appearance43.BackGradientStyle = CType(3, Infragistics.Win.GradientStyle)
        Me.SearchBox.HeaderCollapsedAppearance = Appearance43
        Appearance44.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance44.BackColor2 = System.Drawing.Color.White
        Appearance44.BackGradientStyle = CType(3, Infragistics.Win.GradientStyle)
        Me.SearchBox.HeaderExpandedAppearance = Appearance44
        Me.SearchBox.Location = New System.Drawing.Point(720, 57)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(280, 26)
        Me.SearchBox.TabIndex = 30
        Me.SearchBox.Text = "Search"
        Me.SearchBox.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        Me.SearchBox.Visible = False
        '
        'UltraExpandableGroupBoxPanel2
        '
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSName)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSEnquiryNo)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblName)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblEnqNo)
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(274, 124)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel2.Visible = False
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(183, 85)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 5
        Me.btnShowAll.Text = "Show All"
        Me.tooltipEnqStatus.SetToolTip(Me.btnShowAll, "Show All")
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(91, 85)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Search"
        Me.tooltipEnqStatus.SetToolTip(Me.btnSearch, "Search")
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSName
        '
        Me.txtSName.ForeColor = System.Drawing.Color.Black
        Me.txtSName.Location = New System.Drawing.Point(91, 44)
        Me.txtSName.MaxLength = 100
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(167, 21)
        Me.txtSName.TabIndex = 3
        Me.tooltipEnqStatus.SetToolTip(Me.txtSName, "Enter Customer Name")
        '
        'txtSEnquiryNo
        '
        Me.txtSEnquiryNo.ForeColor = System.Drawing.Color.Black
        Me.txtSEnquiryNo.Location = New System.Drawing.Point(91, 17)
        Me.txtSEnquiryNo.MaxLength = 10
        Me.txtSEnquiryNo.Name = "txtSEnquiryNo"
        Me.txtSEnquiryNo.Size = New System.Drawing.Size(167, 21)
        Me.txtSEnquiryNo.TabIndex = 2
        Me.tooltipEnqStatus.SetToolTip(Me.txtSEnquiryNo, "Enter Enquiry Number")
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(16, 50)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(34, 13)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name"
        '
        'lblEnqNo
        '
        Me.lblEnqNo.AutoSize = True
        Me.lblEnqNo.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqNo.Location = New System.Drawing.Point(16, 19)
        Me.lblEnqNo.Name = "lblEnqNo"
        Me.lblEnqNo.Size = New System.Drawing.Size(63, 13)
        Me.lblEnqNo.TabIndex = 0
        Me.lblEnqNo.Text = "Enquiry No."
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'tooltipEnqStatus
        '
        Me.tooltipEnqStatus.ForeColor = System.Drawing.Color.Black
        '
        'ugbDetails
        '
        Appearance23.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance23
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblQuoDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblQuo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance24
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 38)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1017, 58)
        Me.ugbDetails.TabIndex = 677
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(682, 28)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(334, 18)
        Me.lblDisplay.TabIndex = 671
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQuoDet
        '
        Me.lblQuoDet.AutoSize = True
        Me.lblQuoDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuoDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblQuoDet.Location = New System.Drawing.Point(141, 11)
        Me.lblQuoDet.Name = "lblQuoDet"
        Me.lblQuoDet.Size = New System.Drawing.Size(116, 32)
        Me.lblQuoDet.TabIndex = 670
        Me.lblQuoDet.Text = "Closure"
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
        'lblQuo
        '
        Me.lblQuo.AutoSize = True
        Me.lblQuo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuo.ForeColor = System.Drawing.Color.Black
        Me.lblQuo.Location = New System.Drawing.Point(27, 11)
        Me.lblQuo.Name = "lblQuo"
        Me.lblQuo.Size = New System.Drawing.Size(118, 32)
        Me.lblQuo.TabIndex = 664
        Me.lblQuo.Text = "Enquiry"
        '
        'uegbEC
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.White
        Appearance21.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Me.uegbEC.Appearance = Appearance21
        Me.uegbEC.BackColorInternal = System.Drawing.Color.LightSteelBlue
        Appearance45.BackColor = System.Drawing.Color.White
        Appearance45.BackColor2 = System.Drawing.Color.White
        Appearance45.BorderColor = System.Drawing.Color.Silver
        Me.uegbEC.ContentAreaAppearance = Appearance45
        Me.uegbEC.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.uegbEC.Expanded = False
        Me.uegbEC.ExpandedSize = New System.Drawing.Size(306, 169)
        Me.uegbEC.ExpansionIndicator = CType(3, Infragistics.Win.Misc.GroupBoxExpansionIndicator)
        Me.uegbEC.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbEC.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance19.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance19.BorderColor = System.Drawing.Color.DarkGray
        Appearance19.ForeColor = System.Drawing.Color.Black
        Me.uegbEC.HeaderAppearance = Appearance19
        Me.uegbEC.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbEC.HeaderClickAction = CType(2, Infragistics.Win.Misc.GroupBoxHeaderClickAction)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance20.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance20.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance20.BorderColor = System.Drawing.Color.DarkGray
        Appearance20.FontData.BoldAsString = "False"
        Appearance20.ForeColor = System.Drawing.Color.White
        Me.uegbEC.HeaderCollapsedAppearance = Appearance20
        Appearance22.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance22.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance22.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance22.BorderColor = System.Drawing.Color.DarkGray
        Appearance22.FontData.BoldAsString = "False"
        Appearance22.ForeColor = System.Drawing.Color.White
        Me.uegbEC.HeaderExpandedAppearance = Appearance22
        Appearance42.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbEC.HeaderHotTrackingAppearance = Appearance42
        Me.uegbEC.Location = New System.Drawing.Point(711, 112)
        Me.uegbEC.Name = "uegbEC"
        Me.uegbEC.Size = New System.Drawing.Size(306, 28)
        Me.uegbEC.TabIndex = 678
        Me.uegbEC.Text = "Search "
        Me.uegbEC.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchAllEC)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearchEC)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblEnquiryNo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSEnqNo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSCustomer)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblCustomerName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblEmployeeName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSEmployee)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(300, 144)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'btnSearchAllEC
        '
        Me.btnSearchAllEC.Location = New System.Drawing.Point(187, 105)
        Me.btnSearchAllEC.Name = "btnSearchAllEC"
        Me.btnSearchAllEC.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchAllEC.TabIndex = 15
        Me.btnSearchAllEC.Text = "Show All"
        Me.btnSearchAllEC.UseVisualStyleBackColor = True
        '
        'btnSearchEC
        '
        Me.btnSearchEC.Location = New System.Drawing.Point(88, 105)
        Me.btnSearchEC.Name = "btnSearchEC"
        Me.btnSearchEC.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchEC.TabIndex = 14
        Me.btnSearchEC.Text = "Search"
        Me.btnSearchEC.UseVisualStyleBackColor = True
        '
        'lblEnquiryNo
        '
        Me.lblEnquiryNo.AutoSize = True
        Me.lblEnquiryNo.BackColor = System.Drawing.Color.Transparent
        Me.lblEnquiryNo.Location = New System.Drawing.Point(8, 11)
        Me.lblEnquiryNo.Name = "lblEnquiryNo"
        Me.lblEnquiryNo.Size = New System.Drawing.Size(59, 13)
        Me.lblEnquiryNo.TabIndex = 7
        Me.lblEnquiryNo.Text = "Enquiry No"
        '
        'txtSEnqNo
        '
        Me.txtSEnqNo.BackColor = System.Drawing.Color.White
        Me.txtSEnqNo.ForeColor = System.Drawing.Color.Black
        Me.txtSEnqNo.Location = New System.Drawing.Point(88, 8)
        Me.txtSEnqNo.MaxLength = 100
        Me.txtSEnqNo.Name = "txtSEnqNo"
        Me.txtSEnqNo.Size = New System.Drawing.Size(192, 21)
        Me.txtSEnqNo.TabIndex = 9
        '
        'txtSCustomer
        '
        Me.txtSCustomer.BackColor = System.Drawing.Color.White
        Me.txtSCustomer.ForeColor = System.Drawing.Color.Black
        Me.txtSCustomer.Location = New System.Drawing.Point(88, 64)
        Me.txtSCustomer.MaxLength = 50
        Me.txtSCustomer.Name = "txtSCustomer"
        Me.txtSCustomer.Size = New System.Drawing.Size(192, 21)
        Me.txtSCustomer.TabIndex = 11
        '
        'lblCustomerName
        '
        Me.lblCustomerName.AutoSize = True
        Me.lblCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerName.Location = New System.Drawing.Point(8, 67)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(53, 13)
        Me.lblCustomerName.TabIndex = 6
        Me.lblCustomerName.Text = "Customer"
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.AutoSize = True
        Me.lblEmployeeName.BackColor = System.Drawing.Color.Transparent
        Me.lblEmployeeName.Location = New System.Drawing.Point(8, 39)
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.Size = New System.Drawing.Size(53, 13)
        Me.lblEmployeeName.TabIndex = 7
        Me.lblEmployeeName.Text = "Employee"
        '
        'txtSEmployee
        '
        Me.txtSEmployee.BackColor = System.Drawing.Color.White
        Me.txtSEmployee.ForeColor = System.Drawing.Color.Black
        Me.txtSEmployee.Location = New System.Drawing.Point(88, 36)
        Me.txtSEmployee.MaxLength = 255
        Me.txtSEmployee.Name = "txtSEmployee"
        Me.txtSEmployee.Size = New System.Drawing.Size(192, 21)
        Me.txtSEmployee.TabIndex = 10
        '
        'frmEnquiryStatus
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbEC)
        Me.Controls.Add(Me.btnUpadate)
        Me.Controls.Add(Me.grdOpenEnquiry)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.SearchBox)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmEnquiryStatus"
        Me.ShowInTaskbar = False
        Me.Text = "Enquiry Closure"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdOpenEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.uegbEC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbEC.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdOpenEnquiry As System.Windows.Forms.DataGridView
    Friend WithEvents btnUpadate As System.Windows.Forms.Button
    Friend WithEvents SearchBox As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel2 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblEnqNo As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSName As System.Windows.Forms.TextBox
    Friend WithEvents txtSEnquiryNo As System.Windows.Forms.TextBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents tooltipEnqStatus As System.Windows.Forms.ToolTip
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblQuoDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblQuo As System.Windows.Forms.Label
    Friend WithEvents uegbEC As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnSearchAllEC As System.Windows.Forms.Button
    Friend WithEvents btnSearchEC As System.Windows.Forms.Button
    Friend WithEvents lblEnquiryNo As System.Windows.Forms.Label
    Friend WithEvents txtSEnqNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSCustomer As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents lblEmployeeName As System.Windows.Forms.Label
    Friend WithEvents txtSEmployee As System.Windows.Forms.TextBox
End Class
