<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuotationHeader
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
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.lblQuotNo = New System.Windows.Forms.Label
        Me.txtQuotationNo = New System.Windows.Forms.TextBox
        Me.lblQdate = New System.Windows.Forms.Label
        Me.dtpQuotationDate = New System.Windows.Forms.DateTimePicker
        Me.lblEnqNo = New System.Windows.Forms.Label
        Me.cboEnquiryNo = New System.Windows.Forms.ComboBox
        Me.lblEnqName = New System.Windows.Forms.Label
        Me.txtEnqName = New System.Windows.Forms.TextBox
        Me.lblEnqAddress = New System.Windows.Forms.Label
        Me.txtEnqaAddress = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.lblGrandTotal = New System.Windows.Forms.Label
        Me.txtGrossTotal = New System.Windows.Forms.TextBox
        Me.txtTaxAmount = New System.Windows.Forms.TextBox
        Me.lblTax = New System.Windows.Forms.Label
        Me.txtBilledAmount = New System.Windows.Forms.TextBox
        Me.lblTotalAmt = New System.Windows.Forms.Label
        Me.btnAddTax = New System.Windows.Forms.Button
        Me.lblQuotdetail = New System.Windows.Forms.Label
        Me.btnTermConds = New System.Windows.Forms.Button
        Me.ultraSearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.txtSQuoNo = New System.Windows.Forms.TextBox
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.lblSQuoNo = New System.Windows.Forms.Label
        Me.btnSerach = New System.Windows.Forms.Button
        Me.txtSearchCustomerAddress = New System.Windows.Forms.TextBox
        Me.txtSearchCustomerName = New System.Windows.Forms.TextBox
        Me.txtSearchEnquiryNo = New System.Windows.Forms.TextBox
        Me.lblSearchCusAdd = New System.Windows.Forms.Label
        Me.lblSearchCusName = New System.Windows.Forms.Label
        Me.lblSearchEnaNo = New System.Windows.Forms.Label
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.btnMainDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.btnPrint = New System.Windows.Forms.ToolStripButton
        Me.tssPrint = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.grdQuotationHeader = New System.Windows.Forms.DataGridView
        Me.grdQuotationDetail = New System.Windows.Forms.DataGridView
        Me.lblNetAmount = New System.Windows.Forms.Label
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblQuoDet = New System.Windows.Forms.Label
        Me.lblOrgange = New System.Windows.Forms.Label
        Me.lblEmp = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblQuo = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        CType(Me.ultraSearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraSearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        Me.TlStrip.SuspendLayout()
        CType(Me.grdQuotationHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdQuotationDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblQuotNo
        '
        Me.lblQuotNo.AutoSize = True
        Me.lblQuotNo.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuotNo.Location = New System.Drawing.Point(33, 261)
        Me.lblQuotNo.Name = "lblQuotNo"
        Me.lblQuotNo.Size = New System.Drawing.Size(75, 13)
        Me.lblQuotNo.TabIndex = 1
        Me.lblQuotNo.Text = "Quotation No."
        '
        'txtQuotationNo
        '
        Me.txtQuotationNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuotationNo.ForeColor = System.Drawing.Color.Black
        Me.txtQuotationNo.Location = New System.Drawing.Point(112, 261)
        Me.txtQuotationNo.Name = "txtQuotationNo"
        Me.txtQuotationNo.ReadOnly = True
        Me.txtQuotationNo.Size = New System.Drawing.Size(70, 21)
        Me.txtQuotationNo.TabIndex = 40
        Me.txtQuotationNo.Text = "<<NEW>>"
        '
        'lblQdate
        '
        Me.lblQdate.AutoSize = True
        Me.lblQdate.Location = New System.Drawing.Point(204, 264)
        Me.lblQdate.Name = "lblQdate"
        Me.lblQdate.Size = New System.Drawing.Size(30, 13)
        Me.lblQdate.TabIndex = 3
        Me.lblQdate.Text = "Date"
        '
        'dtpQuotationDate
        '
        Me.dtpQuotationDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpQuotationDate.CustomFormat = ""
        Me.dtpQuotationDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpQuotationDate.Location = New System.Drawing.Point(248, 261)
        Me.dtpQuotationDate.Name = "dtpQuotationDate"
        Me.dtpQuotationDate.Size = New System.Drawing.Size(88, 21)
        Me.dtpQuotationDate.TabIndex = 4
        '
        'lblEnqNo
        '
        Me.lblEnqNo.AutoSize = True
        Me.lblEnqNo.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqNo.Location = New System.Drawing.Point(33, 288)
        Me.lblEnqNo.Name = "lblEnqNo"
        Me.lblEnqNo.Size = New System.Drawing.Size(72, 13)
        Me.lblEnqNo.TabIndex = 5
        Me.lblEnqNo.Text = "Enquiry No. *"
        '
        'cboEnquiryNo
        '
        Me.cboEnquiryNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEnquiryNo.ForeColor = System.Drawing.Color.Black
        Me.cboEnquiryNo.FormattingEnabled = True
        Me.cboEnquiryNo.Location = New System.Drawing.Point(112, 288)
        Me.cboEnquiryNo.Name = "cboEnquiryNo"
        Me.cboEnquiryNo.Size = New System.Drawing.Size(224, 21)
        Me.cboEnquiryNo.TabIndex = 1
        '
        'lblEnqName
        '
        Me.lblEnqName.AutoSize = True
        Me.lblEnqName.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqName.Location = New System.Drawing.Point(33, 316)
        Me.lblEnqName.Name = "lblEnqName"
        Me.lblEnqName.Size = New System.Drawing.Size(34, 13)
        Me.lblEnqName.TabIndex = 7
        Me.lblEnqName.Text = "Name"
        '
        'txtEnqName
        '
        Me.txtEnqName.ForeColor = System.Drawing.Color.Black
        Me.txtEnqName.Location = New System.Drawing.Point(112, 316)
        Me.txtEnqName.MaxLength = 50
        Me.txtEnqName.Name = "txtEnqName"
        Me.txtEnqName.Size = New System.Drawing.Size(224, 21)
        Me.txtEnqName.TabIndex = 2
        '
        'lblEnqAddress
        '
        Me.lblEnqAddress.AutoSize = True
        Me.lblEnqAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqAddress.Location = New System.Drawing.Point(33, 342)
        Me.lblEnqAddress.Name = "lblEnqAddress"
        Me.lblEnqAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblEnqAddress.TabIndex = 9
        Me.lblEnqAddress.Text = "Address"
        '
        'txtEnqaAddress
        '
        Me.txtEnqaAddress.ForeColor = System.Drawing.Color.Black
        Me.txtEnqaAddress.Location = New System.Drawing.Point(112, 342)
        Me.txtEnqaAddress.MaxLength = 200
        Me.txtEnqaAddress.Multiline = True
        Me.txtEnqaAddress.Name = "txtEnqaAddress"
        Me.txtEnqaAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtEnqaAddress.Size = New System.Drawing.Size(224, 85)
        Me.txtEnqaAddress.TabIndex = 3
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.White
        Me.btnAdd.Location = New System.Drawing.Point(577, 477)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(577, 504)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(577, 531)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.AutoSize = True
        Me.lblGrandTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblGrandTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrandTotal.Location = New System.Drawing.Point(386, 592)
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Size = New System.Drawing.Size(76, 13)
        Me.lblGrandTotal.TabIndex = 15
        Me.lblGrandTotal.Text = "Grand Amount"
        '
        'txtGrossTotal
        '
        Me.txtGrossTotal.ForeColor = System.Drawing.Color.Black
        Me.txtGrossTotal.Location = New System.Drawing.Point(464, 589)
        Me.txtGrossTotal.Name = "txtGrossTotal"
        Me.txtGrossTotal.ReadOnly = True
        Me.txtGrossTotal.Size = New System.Drawing.Size(100, 21)
        Me.txtGrossTotal.TabIndex = 16
        Me.txtGrossTotal.TabStop = False
        Me.txtGrossTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTaxAmount.Location = New System.Drawing.Point(464, 615)
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.ReadOnly = True
        Me.txtTaxAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtTaxAmount.TabIndex = 18
        Me.txtTaxAmount.TabStop = False
        Me.txtTaxAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax.Location = New System.Drawing.Point(386, 617)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(65, 13)
        Me.lblTax.TabIndex = 17
        Me.lblTax.Text = "Tax Amount"
        '
        'txtBilledAmount
        '
        Me.txtBilledAmount.ForeColor = System.Drawing.Color.Black
        Me.txtBilledAmount.Location = New System.Drawing.Point(464, 641)
        Me.txtBilledAmount.Name = "txtBilledAmount"
        Me.txtBilledAmount.ReadOnly = True
        Me.txtBilledAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtBilledAmount.TabIndex = 20
        Me.txtBilledAmount.TabStop = False
        Me.txtBilledAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotalAmt
        '
        Me.lblTotalAmt.AutoSize = True
        Me.lblTotalAmt.Location = New System.Drawing.Point(534, 723)
        Me.lblTotalAmt.Name = "lblTotalAmt"
        Me.lblTotalAmt.Size = New System.Drawing.Size(98, 13)
        Me.lblTotalAmt.TabIndex = 19
        Me.lblTotalAmt.Text = "Total Billed Amount"
        Me.lblTotalAmt.Visible = False
        '
        'btnAddTax
        '
        Me.btnAddTax.Location = New System.Drawing.Point(586, 613)
        Me.btnAddTax.Name = "btnAddTax"
        Me.btnAddTax.Size = New System.Drawing.Size(75, 23)
        Me.btnAddTax.TabIndex = 7
        Me.btnAddTax.Text = "Tax"
        Me.btnAddTax.UseVisualStyleBackColor = True
        '
        'lblQuotdetail
        '
        Me.lblQuotdetail.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotdetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuotdetail.Location = New System.Drawing.Point(33, 437)
        Me.lblQuotdetail.Name = "lblQuotdetail"
        Me.lblQuotdetail.Size = New System.Drawing.Size(303, 16)
        Me.lblQuotdetail.TabIndex = 24
        Me.lblQuotdetail.Text = "Quotation Details *"
        '
        'btnTermConds
        '
        Me.btnTermConds.Location = New System.Drawing.Point(33, 602)
        Me.btnTermConds.Name = "btnTermConds"
        Me.btnTermConds.Size = New System.Drawing.Size(149, 23)
        Me.btnTermConds.TabIndex = 8
        Me.btnTermConds.Text = "Terms && Conditions"
        Me.btnTermConds.UseVisualStyleBackColor = True
        '
        'ultraSearchBox
        '
        Appearance37.BackColor = System.Drawing.Color.White
        Appearance37.BackColor2 = System.Drawing.Color.White
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance37.BorderColor = System.Drawing.Color.Silver
        Me.ultraSearchBox.Appearance = Appearance37
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.White
        Appearance34.BorderColor = System.Drawing.Color.Silver
        Me.ultraSearchBox.ContentAreaAppearance = Appearance34
        Me.ultraSearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.ultraSearchBox.Expanded = False
        Me.ultraSearchBox.ExpandedSize = New System.Drawing.Size(313, 213)
        Me.ultraSearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.ImageAndText
        Me.ultraSearchBox.ExpansionIndicatorCollapsed = Global.EQMS.My.Resources.Resources.search
        Me.ultraSearchBox.ExpansionIndicatorExpanded = Global.EQMS.My.Resources.Resources.search
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.BorderColor = System.Drawing.Color.DarkGray
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.ultraSearchBox.HeaderAppearance = Appearance2
        Me.ultraSearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.ultraSearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.Toggle
        Appearance35.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance35.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance35.BorderColor = System.Drawing.Color.DarkGray
        Appearance35.FontData.BoldAsString = "False"
        Appearance35.ForeColor = System.Drawing.Color.White
        Me.ultraSearchBox.HeaderCollapsedAppearance = Appearance35
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.ultraSearchBox.HeaderExpandedAppearance = Appearance4
        Appearance36.ForeColor = System.Drawing.Color.Gainsboro
        Me.ultraSearchBox.HeaderHotTrackingAppearance = Appearance36
        Me.ultraSearchBox.Location = New System.Drawing.Point(630, 104)
        Me.ultraSearchBox.Name = "ultraSearchBox"
        Me.ultraSearchBox.Size = New System.Drawing.Size(313, 28)
        Me.ultraSearchBox.TabIndex = 10
        Me.ultraSearchBox.Text = "Search"
        Me.ultraSearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSQuoNo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSQuoNo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSerach)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchCustomerAddress)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchCustomerName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSearchEnquiryNo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchCusAdd)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchCusName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSearchEnaNo)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(299, 150)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'txtSQuoNo
        '
        Me.txtSQuoNo.ForeColor = System.Drawing.Color.Black
        Me.txtSQuoNo.Location = New System.Drawing.Point(108, 45)
        Me.txtSQuoNo.Name = "txtSQuoNo"
        Me.txtSQuoNo.Size = New System.Drawing.Size(174, 21)
        Me.txtSQuoNo.TabIndex = 17
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(206, 133)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 15
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'lblSQuoNo
        '
        Me.lblSQuoNo.AutoSize = True
        Me.lblSQuoNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSQuoNo.Location = New System.Drawing.Point(10, 48)
        Me.lblSQuoNo.Name = "lblSQuoNo"
        Me.lblSQuoNo.Size = New System.Drawing.Size(75, 13)
        Me.lblSQuoNo.TabIndex = 16
        Me.lblSQuoNo.Text = "Quotation No."
        '
        'btnSerach
        '
        Me.btnSerach.Location = New System.Drawing.Point(108, 133)
        Me.btnSerach.Name = "btnSerach"
        Me.btnSerach.Size = New System.Drawing.Size(75, 23)
        Me.btnSerach.TabIndex = 14
        Me.btnSerach.Text = "Search"
        Me.btnSerach.UseVisualStyleBackColor = True
        '
        'txtSearchCustomerAddress
        '
        Me.txtSearchCustomerAddress.ForeColor = System.Drawing.Color.Black
        Me.txtSearchCustomerAddress.Location = New System.Drawing.Point(108, 99)
        Me.txtSearchCustomerAddress.Name = "txtSearchCustomerAddress"
        Me.txtSearchCustomerAddress.Size = New System.Drawing.Size(174, 21)
        Me.txtSearchCustomerAddress.TabIndex = 13
        '
        'txtSearchCustomerName
        '
        Me.txtSearchCustomerName.ForeColor = System.Drawing.Color.Black
        Me.txtSearchCustomerName.Location = New System.Drawing.Point(108, 71)
        Me.txtSearchCustomerName.Name = "txtSearchCustomerName"
        Me.txtSearchCustomerName.Size = New System.Drawing.Size(174, 21)
        Me.txtSearchCustomerName.TabIndex = 12
        '
        'txtSearchEnquiryNo
        '
        Me.txtSearchEnquiryNo.ForeColor = System.Drawing.Color.Black
        Me.txtSearchEnquiryNo.Location = New System.Drawing.Point(108, 18)
        Me.txtSearchEnquiryNo.Name = "txtSearchEnquiryNo"
        Me.txtSearchEnquiryNo.Size = New System.Drawing.Size(174, 21)
        Me.txtSearchEnquiryNo.TabIndex = 11
        '
        'lblSearchCusAdd
        '
        Me.lblSearchCusAdd.AutoSize = True
        Me.lblSearchCusAdd.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchCusAdd.Location = New System.Drawing.Point(10, 102)
        Me.lblSearchCusAdd.Name = "lblSearchCusAdd"
        Me.lblSearchCusAdd.Size = New System.Drawing.Size(95, 13)
        Me.lblSearchCusAdd.TabIndex = 2
        Me.lblSearchCusAdd.Text = "Customer Address"
        '
        'lblSearchCusName
        '
        Me.lblSearchCusName.AutoSize = True
        Me.lblSearchCusName.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchCusName.Location = New System.Drawing.Point(10, 74)
        Me.lblSearchCusName.Name = "lblSearchCusName"
        Me.lblSearchCusName.Size = New System.Drawing.Size(83, 13)
        Me.lblSearchCusName.TabIndex = 1
        Me.lblSearchCusName.Text = "Customer Name"
        '
        'lblSearchEnaNo
        '
        Me.lblSearchEnaNo.AutoSize = True
        Me.lblSearchEnaNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchEnaNo.Location = New System.Drawing.Point(10, 21)
        Me.lblSearchEnaNo.Name = "lblSearchEnaNo"
        Me.lblSearchEnaNo.Size = New System.Drawing.Size(63, 13)
        Me.lblSearchEnaNo.TabIndex = 0
        Me.lblSearchEnaNo.Text = "Enquiry No."
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.tssNew, Me.btnSave, Me.tssSave, Me.btnMainDelete, Me.tssDelete, Me.btnPrint, Me.tssPrint, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(943, 36)
        Me.TlStrip.TabIndex = 27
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
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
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
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        '
        'btnMainDelete
        '
        Me.btnMainDelete.Image = Global.EQMS.My.Resources.Resources.Delete
        Me.btnMainDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMainDelete.Name = "btnMainDelete"
        Me.btnMainDelete.Size = New System.Drawing.Size(42, 33)
        Me.btnMainDelete.Text = "Delete"
        Me.btnMainDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        '
        'btnPrint
        '
        Me.btnPrint.Image = Global.EQMS.My.Resources.Resources.printer
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(33, 33)
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssPrint
        '
        Me.tssPrint.Name = "tssPrint"
        Me.tssPrint.Size = New System.Drawing.Size(6, 36)
        Me.tssPrint.Visible = False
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
        'grdQuotationHeader
        '
        Me.grdQuotationHeader.AllowUserToAddRows = False
        Me.grdQuotationHeader.AllowUserToDeleteRows = False
        Me.grdQuotationHeader.AllowUserToOrderColumns = True
        Me.grdQuotationHeader.AllowUserToResizeRows = False
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Black
        Me.grdQuotationHeader.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle29
        Me.grdQuotationHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdQuotationHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdQuotationHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdQuotationHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdQuotationHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.grdQuotationHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdQuotationHeader.EnableHeadersVisualStyles = False
        Me.grdQuotationHeader.GridColor = System.Drawing.Color.Gray
        Me.grdQuotationHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdQuotationHeader.Location = New System.Drawing.Point(36, 107)
        Me.grdQuotationHeader.MultiSelect = False
        Me.grdQuotationHeader.Name = "grdQuotationHeader"
        Me.grdQuotationHeader.ReadOnly = True
        Me.grdQuotationHeader.RowHeadersVisible = False
        Me.grdQuotationHeader.RowHeadersWidth = 15
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.Black
        Me.grdQuotationHeader.RowsDefaultCellStyle = DataGridViewCellStyle31
        Me.grdQuotationHeader.RowTemplate.Height = 18
        Me.grdQuotationHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdQuotationHeader.Size = New System.Drawing.Size(588, 137)
        Me.grdQuotationHeader.TabIndex = 603
        Me.grdQuotationHeader.TabStop = False
        '
        'grdQuotationDetail
        '
        Me.grdQuotationDetail.AllowUserToAddRows = False
        Me.grdQuotationDetail.AllowUserToDeleteRows = False
        Me.grdQuotationDetail.AllowUserToOrderColumns = True
        Me.grdQuotationDetail.AllowUserToResizeRows = False
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.Black
        Me.grdQuotationDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle32
        Me.grdQuotationDetail.BackgroundColor = System.Drawing.Color.White
        Me.grdQuotationDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdQuotationDetail.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdQuotationDetail.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(203, Byte), Integer))
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdQuotationDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.grdQuotationDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdQuotationDetail.EnableHeadersVisualStyles = False
        Me.grdQuotationDetail.GridColor = System.Drawing.Color.Gray
        Me.grdQuotationDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdQuotationDetail.Location = New System.Drawing.Point(33, 454)
        Me.grdQuotationDetail.MultiSelect = False
        Me.grdQuotationDetail.Name = "grdQuotationDetail"
        Me.grdQuotationDetail.ReadOnly = True
        Me.grdQuotationDetail.RowHeadersVisible = False
        Me.grdQuotationDetail.RowHeadersWidth = 15
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.Black
        Me.grdQuotationDetail.RowsDefaultCellStyle = DataGridViewCellStyle34
        Me.grdQuotationDetail.RowTemplate.Height = 18
        Me.grdQuotationDetail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdQuotationDetail.Size = New System.Drawing.Size(530, 124)
        Me.grdQuotationDetail.TabIndex = 604
        Me.grdQuotationDetail.TabStop = False
        '
        'lblNetAmount
        '
        Me.lblNetAmount.AutoSize = True
        Me.lblNetAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblNetAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetAmount.Location = New System.Drawing.Point(386, 644)
        Me.lblNetAmount.Name = "lblNetAmount"
        Me.lblNetAmount.Size = New System.Drawing.Size(64, 13)
        Me.lblNetAmount.TabIndex = 605
        Me.lblNetAmount.Text = "Net Amount"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'ugbDetails
        '
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance17
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Etched
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblQuoDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.lblEmp)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblQuo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance24.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance24
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded4
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomLeft
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(943, 58)
        Me.ugbDetails.TabIndex = 671
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(630, 28)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(386, 18)
        Me.lblDisplay.TabIndex = 671
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblQuoDet
        '
        Me.lblQuoDet.AutoSize = True
        Me.lblQuoDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuoDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblQuoDet.Location = New System.Drawing.Point(171, 11)
        Me.lblQuoDet.Name = "lblQuoDet"
        Me.lblQuoDet.Size = New System.Drawing.Size(62, 32)
        Me.lblQuoDet.TabIndex = 670
        Me.lblQuoDet.Text = "List"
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
        Me.lblQuo.Location = New System.Drawing.Point(30, 11)
        Me.lblQuo.Name = "lblQuo"
        Me.lblQuo.Size = New System.Drawing.Size(147, 32)
        Me.lblQuo.TabIndex = 664
        Me.lblQuo.Text = "Quotation"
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
        'frmQuotationHeader
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblNetAmount)
        Me.Controls.Add(Me.grdQuotationDetail)
        Me.Controls.Add(Me.grdQuotationHeader)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.ultraSearchBox)
        Me.Controls.Add(Me.btnAddTax)
        Me.Controls.Add(Me.btnTermConds)
        Me.Controls.Add(Me.txtBilledAmount)
        Me.Controls.Add(Me.lblTotalAmt)
        Me.Controls.Add(Me.txtTaxAmount)
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.txtGrossTotal)
        Me.Controls.Add(Me.lblGrandTotal)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtEnqaAddress)
        Me.Controls.Add(Me.lblEnqAddress)
        Me.Controls.Add(Me.txtEnqName)
        Me.Controls.Add(Me.lblEnqName)
        Me.Controls.Add(Me.cboEnquiryNo)
        Me.Controls.Add(Me.lblEnqNo)
        Me.Controls.Add(Me.dtpQuotationDate)
        Me.Controls.Add(Me.lblQdate)
        Me.Controls.Add(Me.txtQuotationNo)
        Me.Controls.Add(Me.lblQuotNo)
        Me.Controls.Add(Me.lblQuotdetail)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmQuotationHeader"
        Me.Text = "Quotation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ultraSearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraSearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdQuotationHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdQuotationDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblQuotNo As System.Windows.Forms.Label
    Friend WithEvents txtQuotationNo As System.Windows.Forms.TextBox
    Friend WithEvents lblQdate As System.Windows.Forms.Label
    Friend WithEvents dtpQuotationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEnqNo As System.Windows.Forms.Label
    Friend WithEvents cboEnquiryNo As System.Windows.Forms.ComboBox
    Friend WithEvents lblEnqName As System.Windows.Forms.Label
    Friend WithEvents txtEnqName As System.Windows.Forms.TextBox
    Friend WithEvents lblEnqAddress As System.Windows.Forms.Label
    Friend WithEvents txtEnqaAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblGrandTotal As System.Windows.Forms.Label
    Friend WithEvents txtGrossTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents txtBilledAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalAmt As System.Windows.Forms.Label
    Friend WithEvents btnAddTax As System.Windows.Forms.Button
    Friend WithEvents lblQuotdetail As System.Windows.Forms.Label
    Friend WithEvents btnTermConds As System.Windows.Forms.Button
    Friend WithEvents ultraSearchBox As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMainDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdQuotationHeader As System.Windows.Forms.DataGridView
    Friend WithEvents grdQuotationDetail As System.Windows.Forms.DataGridView
    Friend WithEvents lblNetAmount As System.Windows.Forms.Label
    Friend WithEvents txtSearchCustomerAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchEnquiryNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchCusAdd As System.Windows.Forms.Label
    Friend WithEvents lblSearchCusName As System.Windows.Forms.Label
    Friend WithEvents lblSearchEnaNo As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSerach As System.Windows.Forms.Button
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssPrint As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblQuoDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblQuo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents txtSQuoNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSQuoNo As System.Windows.Forms.Label
End Class
