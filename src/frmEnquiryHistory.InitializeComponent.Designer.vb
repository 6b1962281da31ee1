Partial Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab16 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkShowNextDetail = New System.Windows.Forms.CheckBox()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.grdFollowUp = New System.Windows.Forms.DataGridView()
        Me.lblStatuss = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.grpboxNextFollowupDetails = New System.Windows.Forms.GroupBox()
        Me.txtNextFollowupTime = New System.Windows.Forms.TextBox()
        Me.txtNextFollowupRemarks = New System.Windows.Forms.TextBox()
        Me.txtNextFollowupDate = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblContactPerson = New System.Windows.Forms.Label()
        Me.lstProdEnquiry = New System.Windows.Forms.ListBox()
        Me.lblProEnquiryFor = New System.Windows.Forms.Label()
        Me.txtRegion = New System.Windows.Forms.TextBox()
        Me.lblTelephone = New System.Windows.Forms.Label()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.lblEmailId = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.txtEnqName = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtEnqTeleNo = New System.Windows.Forms.TextBox()
        Me.txtEnqEmailid = New System.Windows.Forms.TextBox()
        Me.txtEnqContact = New System.Windows.Forms.TextBox()
        Me.utpcTeam = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.dtpClosureDate1 = New System.Windows.Forms.DateTimePicker()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.lblClosureDate = New System.Windows.Forms.Label()
        Me.lblEnquiryNo = New System.Windows.Forms.Label()
        Me.txtPromoNo = New System.Windows.Forms.TextBox()
        Me.txtAttendedBy = New System.Windows.Forms.TextBox()
        Me.txtCustomerType = New System.Windows.Forms.TextBox()
        Me.lblAttendedBy = New System.Windows.Forms.Label()
        Me.txtEnqTime = New System.Windows.Forms.TextBox()
        Me.lblPromoNo = New System.Windows.Forms.Label()
        Me.lblEnqDate = New System.Windows.Forms.Label()
        Me.txtEnqDate = New System.Windows.Forms.TextBox()
        Me.lblEnqTime = New System.Windows.Forms.Label()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEmailId = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.txtPriority = New System.Windows.Forms.TextBox()
        Me.txtTelNo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCustType = New System.Windows.Forms.Label()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.txtEnquiryNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMore_ContactPerson = New System.Windows.Forms.TextBox()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtReferredBy = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblSource = New System.Windows.Forms.Label()
        Me.lblReferredby = New System.Windows.Forms.Label()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.grdProductDetails = New System.Windows.Forms.DataGridView()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnViewFile = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.grdAttachment = New System.Windows.Forms.DataGridView()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.bntViewLinkfile = New System.Windows.Forms.Button()
        Me.grdFollowupLink = New System.Windows.Forms.DataGridView()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnViewFTP = New System.Windows.Forms.Button()
        Me.grdFTP = New System.Windows.Forms.DataGridView()
        Me.lblFTP = New System.Windows.Forms.Label()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnViewQuotation = New System.Windows.Forms.Button()
        Me.lblQuotation = New System.Windows.Forms.Label()
        Me.grdQuotation = New System.Windows.Forms.DataGridView()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblReAssignDetails = New System.Windows.Forms.Label()
        Me.grdReAssign = New System.Windows.Forms.DataGridView()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grpPayment = New System.Windows.Forms.GroupBox()
        Me.txtPaymentdate = New System.Windows.Forms.TextBox()
        Me.txtPaymentType = New System.Windows.Forms.TextBox()
        Me.txtChequeNo = New System.Windows.Forms.TextBox()
        Me.txtPaymentRemarks = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtAmountPaid = New System.Windows.Forms.TextBox()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblstatusRemarks = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.grdOrderProduct = New System.Windows.Forms.DataGridView()
        Me.txtIncentive = New System.Windows.Forms.TextBox()
        Me.txtTotalAmt = New System.Windows.Forms.TextBox()
        Me.lblDateStatus = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.txtStatusDate = New System.Windows.Forms.TextBox()
        Me.lblReason = New System.Windows.Forms.Label()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.txtStatusRemarks = New System.Windows.Forms.TextBox()
        Me.txtOstatus = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ultraSearchGrpBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.lblSStatus = New System.Windows.Forms.Label()
        Me.cboSStatus = New System.Windows.Forms.ComboBox()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblSRegion = New System.Windows.Forms.Label()
        Me.lblSCusType = New System.Windows.Forms.Label()
        Me.lblSWebsite = New System.Windows.Forms.Label()
        Me.lblSEmail = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboSRegion = New System.Windows.Forms.ComboBox()
        Me.cboSCustomerType = New System.Windows.Forms.ComboBox()
        Me.txtSWebsite = New System.Windows.Forms.TextBox()
        Me.txtSEmail = New System.Windows.Forms.TextBox()
        Me.txtSMobileNo = New System.Windows.Forms.TextBox()
        Me.txtSTelephone = New System.Windows.Forms.TextBox()
        Me.txtSAddress = New System.Windows.Forms.TextBox()
        Me.txtSContactPerson = New System.Windows.Forms.TextBox()
        Me.txtSName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grdEnquiry = New System.Windows.Forms.DataGridView()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.ErrEnquiry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.utcEnquiryHistory = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.utpcGeneral.SuspendLayout()
        CType(Me.grdFollowUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpboxNextFollowupDetails.SuspendLayout()
        Me.utpcTeam.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grdProductDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.grdFollowupLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.grdQuotation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.grdReAssign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.grpPayment.SuspendLayout()
        CType(Me.grdOrderProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ultraSearchGrpBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ultraSearchGrpBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.ErrEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcEnquiryHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcEnquiryHistory.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Controls.Add(Me.chkShowNextDetail)
        Me.utpcGeneral.Controls.Add(Me.txtStatus)
        Me.utpcGeneral.Controls.Add(Me.grdFollowUp)
        Me.utpcGeneral.Controls.Add(Me.lblStatuss)
        Me.utpcGeneral.Controls.Add(Me.lblName)
        Me.utpcGeneral.Controls.Add(Me.grpboxNextFollowupDetails)
        Me.utpcGeneral.Controls.Add(Me.lblContactPerson)
        Me.utpcGeneral.Controls.Add(Me.lstProdEnquiry)
        Me.utpcGeneral.Controls.Add(Me.lblProEnquiryFor)
        Me.utpcGeneral.Controls.Add(Me.txtRegion)
        Me.utpcGeneral.Controls.Add(Me.lblTelephone)
        Me.utpcGeneral.Controls.Add(Me.lblRegion)
        Me.utpcGeneral.Controls.Add(Me.lblEmailId)
        Me.utpcGeneral.Controls.Add(Me.txtMobile)
        Me.utpcGeneral.Controls.Add(Me.txtEnqName)
        Me.utpcGeneral.Controls.Add(Me.Label25)
        Me.utpcGeneral.Controls.Add(Me.txtEnqTeleNo)
        Me.utpcGeneral.Controls.Add(Me.txtEnqEmailid)
        Me.utpcGeneral.Controls.Add(Me.txtEnqContact)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 22)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(842, 357)
        '
        'chkShowNextDetail
        '
        Me.chkShowNextDetail.AutoSize = True
        Me.chkShowNextDetail.BackColor = System.Drawing.Color.Transparent
        Me.chkShowNextDetail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowNextDetail.Location = New System.Drawing.Point(697, 2)
        Me.chkShowNextDetail.Name = "chkShowNextDetail"
        Me.chkShowNextDetail.Size = New System.Drawing.Size(114, 17)
        Me.chkShowNextDetail.TabIndex = 70
        Me.chkShowNextDetail.Text = "Show More Details"
        Me.chkShowNextDetail.UseVisualStyleBackColor = False
        '
        'txtStatus
        '
        Me.txtStatus.BackColor = System.Drawing.Color.White
        Me.txtStatus.ForeColor = System.Drawing.Color.Black
        Me.txtStatus.Location = New System.Drawing.Point(111, 305)
        Me.txtStatus.MaxLength = 50
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(200, 21)
        Me.txtStatus.TabIndex = 8
        '
        'grdFollowUp
        '
        Me.grdFollowUp.AllowUserToAddRows = False
        Me.grdFollowUp.AllowUserToDeleteRows = False
        Me.grdFollowUp.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowUp.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdFollowUp.BackgroundColor = System.Drawing.Color.White
        Me.grdFollowUp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFollowUp.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFollowUp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFollowUp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdFollowUp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFollowUp.EnableHeadersVisualStyles = False
        Me.grdFollowUp.GridColor = System.Drawing.Color.Gray
        Me.grdFollowUp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdFollowUp.Location = New System.Drawing.Point(316, 21)
        Me.grdFollowUp.MultiSelect = False
        Me.grdFollowUp.Name = "grdFollowUp"
        Me.grdFollowUp.ReadOnly = True
        Me.grdFollowUp.RowHeadersVisible = False
        Me.grdFollowUp.RowHeadersWidth = 15
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowUp.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdFollowUp.RowTemplate.Height = 18
        Me.grdFollowUp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFollowUp.Size = New System.Drawing.Size(495, 135)
        Me.grdFollowUp.TabIndex = 32
        '
        'lblStatuss
        '
        Me.lblStatuss.AutoSize = True
        Me.lblStatuss.BackColor = System.Drawing.Color.Transparent
        Me.lblStatuss.ForeColor = System.Drawing.Color.Black
        Me.lblStatuss.Location = New System.Drawing.Point(9, 308)
        Me.lblStatuss.Name = "lblStatuss"
        Me.lblStatuss.Size = New System.Drawing.Size(38, 13)
        Me.lblStatuss.TabIndex = 69
        Me.lblStatuss.Text = "Status"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.ForeColor = System.Drawing.Color.Black
        Me.lblName.Location = New System.Drawing.Point(9, 22)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(34, 13)
        Me.lblName.TabIndex = 18
        Me.lblName.Text = "Name"
        '
        'grpboxNextFollowupDetails
        '
        Me.grpboxNextFollowupDetails.BackColor = System.Drawing.Color.Transparent
        Me.grpboxNextFollowupDetails.Controls.Add(Me.txtNextFollowupTime)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.txtNextFollowupRemarks)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.txtNextFollowupDate)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.Label26)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.Label27)
        Me.grpboxNextFollowupDetails.Controls.Add(Me.Label28)
        Me.grpboxNextFollowupDetails.ForeColor = System.Drawing.Color.Black
        Me.grpboxNextFollowupDetails.Location = New System.Drawing.Point(317, 163)
        Me.grpboxNextFollowupDetails.Name = "grpboxNextFollowupDetails"
        Me.grpboxNextFollowupDetails.Size = New System.Drawing.Size(494, 102)
        Me.grpboxNextFollowupDetails.TabIndex = 67
        Me.grpboxNextFollowupDetails.TabStop = False
        Me.grpboxNextFollowupDetails.Text = "Next Followup Details"
        '
        'txtNextFollowupTime
        '
        Me.txtNextFollowupTime.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupTime.ForeColor = System.Drawing.Color.Black
        Me.txtNextFollowupTime.Location = New System.Drawing.Point(68, 53)
        Me.txtNextFollowupTime.MaxLength = 50
        Me.txtNextFollowupTime.Name = "txtNextFollowupTime"
        Me.txtNextFollowupTime.ReadOnly = True
        Me.txtNextFollowupTime.Size = New System.Drawing.Size(113, 21)
        Me.txtNextFollowupTime.TabIndex = 10
        '
        'txtNextFollowupRemarks
        '
        Me.txtNextFollowupRemarks.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtNextFollowupRemarks.Location = New System.Drawing.Point(244, 24)
        Me.txtNextFollowupRemarks.MaxLength = 50
        Me.txtNextFollowupRemarks.Multiline = True
        Me.txtNextFollowupRemarks.Name = "txtNextFollowupRemarks"
        Me.txtNextFollowupRemarks.ReadOnly = True
        Me.txtNextFollowupRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNextFollowupRemarks.Size = New System.Drawing.Size(202, 72)
        Me.txtNextFollowupRemarks.TabIndex = 11
        '
        'txtNextFollowupDate
        '
        Me.txtNextFollowupDate.BackColor = System.Drawing.Color.White
        Me.txtNextFollowupDate.ForeColor = System.Drawing.Color.Black
        Me.txtNextFollowupDate.Location = New System.Drawing.Point(68, 24)
        Me.txtNextFollowupDate.MaxLength = 50
        Me.txtNextFollowupDate.Name = "txtNextFollowupDate"
        Me.txtNextFollowupDate.ReadOnly = True
        Me.txtNextFollowupDate.Size = New System.Drawing.Size(113, 21)
        Me.txtNextFollowupDate.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(17, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 13)
        Me.Label26.TabIndex = 61
        Me.Label26.Text = "Time"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(191, 27)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 13)
        Me.Label27.TabIndex = 60
        Me.Label27.Text = "Remarks"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(17, 27)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(33, 13)
        Me.Label28.TabIndex = 59
        Me.Label28.Text = " Date"
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPerson.ForeColor = System.Drawing.Color.Black
        Me.lblContactPerson.Location = New System.Drawing.Point(9, 48)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(81, 13)
        Me.lblContactPerson.TabIndex = 19
        Me.lblContactPerson.Text = "Contact Person"
        '
        'lstProdEnquiry
        '
        Me.lstProdEnquiry.BackColor = System.Drawing.Color.White
        Me.lstProdEnquiry.ForeColor = System.Drawing.Color.Black
        Me.lstProdEnquiry.FormattingEnabled = True
        Me.lstProdEnquiry.Location = New System.Drawing.Point(111, 178)
        Me.lstProdEnquiry.Name = "lstProdEnquiry"
        Me.lstProdEnquiry.ScrollAlwaysVisible = True
        Me.lstProdEnquiry.Size = New System.Drawing.Size(200, 121)
        Me.lstProdEnquiry.TabIndex = 7
        '
        'lblProEnquiryFor
        '
        Me.lblProEnquiryFor.AutoSize = True
        Me.lblProEnquiryFor.BackColor = System.Drawing.Color.Transparent
        Me.lblProEnquiryFor.ForeColor = System.Drawing.Color.Black
        Me.lblProEnquiryFor.Location = New System.Drawing.Point(9, 183)
        Me.lblProEnquiryFor.Name = "lblProEnquiryFor"
        Me.lblProEnquiryFor.Size = New System.Drawing.Size(102, 13)
        Me.lblProEnquiryFor.TabIndex = 31
        Me.lblProEnquiryFor.Text = "Product Enquiry For"
        '
        'txtRegion
        '
        Me.txtRegion.BackColor = System.Drawing.Color.White
        Me.txtRegion.ForeColor = System.Drawing.Color.Black
        Me.txtRegion.Location = New System.Drawing.Point(111, 124)
        Me.txtRegion.MaxLength = 50
        Me.txtRegion.Name = "txtRegion"
        Me.txtRegion.ReadOnly = True
        Me.txtRegion.Size = New System.Drawing.Size(200, 21)
        Me.txtRegion.TabIndex = 5
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephone.ForeColor = System.Drawing.Color.Black
        Me.lblTelephone.Location = New System.Drawing.Point(9, 73)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(57, 13)
        Me.lblTelephone.TabIndex = 21
        Me.lblTelephone.Text = "Telephone"
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblRegion.ForeColor = System.Drawing.Color.Black
        Me.lblRegion.Location = New System.Drawing.Point(9, 127)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblRegion.TabIndex = 66
        Me.lblRegion.Text = "Region"
        '
        'lblEmailId
        '
        Me.lblEmailId.AutoSize = True
        Me.lblEmailId.BackColor = System.Drawing.Color.Transparent
        Me.lblEmailId.ForeColor = System.Drawing.Color.Black
        Me.lblEmailId.Location = New System.Drawing.Point(9, 154)
        Me.lblEmailId.Name = "lblEmailId"
        Me.lblEmailId.Size = New System.Drawing.Size(45, 13)
        Me.lblEmailId.TabIndex = 22
        Me.lblEmailId.Text = "Email ID"
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.ForeColor = System.Drawing.Color.Black
        Me.txtMobile.Location = New System.Drawing.Point(111, 98)
        Me.txtMobile.MaxLength = 50
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.ReadOnly = True
        Me.txtMobile.Size = New System.Drawing.Size(200, 21)
        Me.txtMobile.TabIndex = 4
        '
        'txtEnqName
        '
        Me.txtEnqName.BackColor = System.Drawing.Color.White
        Me.txtEnqName.ForeColor = System.Drawing.Color.Black
        Me.txtEnqName.Location = New System.Drawing.Point(111, 21)
        Me.txtEnqName.MaxLength = 50
        Me.txtEnqName.Name = "txtEnqName"
        Me.txtEnqName.ReadOnly = True
        Me.txtEnqName.Size = New System.Drawing.Size(200, 21)
        Me.txtEnqName.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(9, 102)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(57, 13)
        Me.Label25.TabIndex = 64
        Me.Label25.Text = "Mobile No."
        '
        'txtEnqTeleNo
        '
        Me.txtEnqTeleNo.BackColor = System.Drawing.Color.White
        Me.txtEnqTeleNo.ForeColor = System.Drawing.Color.Black
        Me.txtEnqTeleNo.Location = New System.Drawing.Point(111, 72)
        Me.txtEnqTeleNo.MaxLength = 25
        Me.txtEnqTeleNo.Name = "txtEnqTeleNo"
        Me.txtEnqTeleNo.ReadOnly = True
        Me.txtEnqTeleNo.Size = New System.Drawing.Size(200, 21)
        Me.txtEnqTeleNo.TabIndex = 3
        '
        'txtEnqEmailid
        '
        Me.txtEnqEmailid.BackColor = System.Drawing.Color.White
        Me.txtEnqEmailid.ForeColor = System.Drawing.Color.Black
        Me.txtEnqEmailid.Location = New System.Drawing.Point(111, 151)
        Me.txtEnqEmailid.MaxLength = 50
        Me.txtEnqEmailid.Name = "txtEnqEmailid"
        Me.txtEnqEmailid.ReadOnly = True
        Me.txtEnqEmailid.Size = New System.Drawing.Size(200, 21)
        Me.txtEnqEmailid.TabIndex = 6
        '
        'txtEnqContact
        '
        Me.txtEnqContact.BackColor = System.Drawing.Color.White
        Me.txtEnqContact.ForeColor = System.Drawing.Color.Black
        Me.txtEnqContact.Location = New System.Drawing.Point(111, 46)
        Me.txtEnqContact.MaxLength = 50
        Me.txtEnqContact.Name = "txtEnqContact"
        Me.txtEnqContact.ReadOnly = True
        Me.txtEnqContact.Size = New System.Drawing.Size(200, 21)
        Me.txtEnqContact.TabIndex = 2
        '
        'utpcTeam
        '
        Me.utpcTeam.Controls.Add(Me.dtpClosureDate1)
        Me.utpcTeam.Controls.Add(Me.txtRemarks)
        Me.utpcTeam.Controls.Add(Me.lblClosureDate)
        Me.utpcTeam.Controls.Add(Me.lblEnquiryNo)
        Me.utpcTeam.Controls.Add(Me.txtPromoNo)
        Me.utpcTeam.Controls.Add(Me.txtAttendedBy)
        Me.utpcTeam.Controls.Add(Me.txtCustomerType)
        Me.utpcTeam.Controls.Add(Me.lblAttendedBy)
        Me.utpcTeam.Controls.Add(Me.txtEnqTime)
        Me.utpcTeam.Controls.Add(Me.lblPromoNo)
        Me.utpcTeam.Controls.Add(Me.lblEnqDate)
        Me.utpcTeam.Controls.Add(Me.txtEnqDate)
        Me.utpcTeam.Controls.Add(Me.lblEnqTime)
        Me.utpcTeam.Controls.Add(Me.txtWebsite)
        Me.utpcTeam.Controls.Add(Me.Label6)
        Me.utpcTeam.Controls.Add(Me.txtEmailId)
        Me.utpcTeam.Controls.Add(Me.Label5)
        Me.utpcTeam.Controls.Add(Me.txtMobileNo)
        Me.utpcTeam.Controls.Add(Me.txtPriority)
        Me.utpcTeam.Controls.Add(Me.txtTelNo)
        Me.utpcTeam.Controls.Add(Me.Label4)
        Me.utpcTeam.Controls.Add(Me.lblCustType)
        Me.utpcTeam.Controls.Add(Me.txtSource)
        Me.utpcTeam.Controls.Add(Me.lblWebsite)
        Me.utpcTeam.Controls.Add(Me.txtEnquiryNo)
        Me.utpcTeam.Controls.Add(Me.Label2)
        Me.utpcTeam.Controls.Add(Me.txtMore_ContactPerson)
        Me.utpcTeam.Controls.Add(Me.lblMobile)
        Me.utpcTeam.Controls.Add(Me.txtAddress)
        Me.utpcTeam.Controls.Add(Me.Label3)
        Me.utpcTeam.Controls.Add(Me.txtReferredBy)
        Me.utpcTeam.Controls.Add(Me.txtName)
        Me.utpcTeam.Controls.Add(Me.lblRemarks)
        Me.utpcTeam.Controls.Add(Me.lblSource)
        Me.utpcTeam.Controls.Add(Me.lblReferredby)
        Me.utpcTeam.Controls.Add(Me.lblPriority)
        Me.utpcTeam.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTeam.Name = "utpcTeam"
        Me.utpcTeam.Size = New System.Drawing.Size(842, 357)
        '
        'dtpClosureDate1
        '
        Me.dtpClosureDate1.Checked = False
        Me.dtpClosureDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpClosureDate1.Location = New System.Drawing.Point(737, 298)
        Me.dtpClosureDate1.Name = "dtpClosureDate1"
        Me.dtpClosureDate1.ShowCheckBox = True
        Me.dtpClosureDate1.Size = New System.Drawing.Size(88, 21)
        Me.dtpClosureDate1.TabIndex = 64
        Me.dtpClosureDate1.Visible = False
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(416, 142)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ReadOnly = True
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(183, 120)
        Me.txtRemarks.TabIndex = 15
        '
        'lblClosureDate
        '
        Me.lblClosureDate.AutoSize = True
        Me.lblClosureDate.BackColor = System.Drawing.Color.Transparent
        Me.lblClosureDate.ForeColor = System.Drawing.Color.Black
        Me.lblClosureDate.Location = New System.Drawing.Point(649, 302)
        Me.lblClosureDate.Name = "lblClosureDate"
        Me.lblClosureDate.Size = New System.Drawing.Size(82, 13)
        Me.lblClosureDate.TabIndex = 63
        Me.lblClosureDate.Text = "T. Closure Date"
        Me.lblClosureDate.Visible = False
        '
        'lblEnquiryNo
        '
        Me.lblEnquiryNo.AutoSize = True
        Me.lblEnquiryNo.BackColor = System.Drawing.Color.Transparent
        Me.lblEnquiryNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnquiryNo.Location = New System.Drawing.Point(18, 18)
        Me.lblEnquiryNo.Name = "lblEnquiryNo"
        Me.lblEnquiryNo.Size = New System.Drawing.Size(59, 13)
        Me.lblEnquiryNo.TabIndex = 24
        Me.lblEnquiryNo.Text = "Enquiry No"
        '
        'txtPromoNo
        '
        Me.txtPromoNo.ForeColor = System.Drawing.Color.Black
        Me.txtPromoNo.Location = New System.Drawing.Point(652, 321)
        Me.txtPromoNo.Name = "txtPromoNo"
        Me.txtPromoNo.ReadOnly = True
        Me.txtPromoNo.Size = New System.Drawing.Size(88, 21)
        Me.txtPromoNo.TabIndex = 59
        Me.txtPromoNo.Visible = False
        '
        'txtAttendedBy
        '
        Me.txtAttendedBy.BackColor = System.Drawing.Color.White
        Me.txtAttendedBy.ForeColor = System.Drawing.Color.Black
        Me.txtAttendedBy.Location = New System.Drawing.Point(417, 272)
        Me.txtAttendedBy.Name = "txtAttendedBy"
        Me.txtAttendedBy.ReadOnly = True
        Me.txtAttendedBy.Size = New System.Drawing.Size(183, 21)
        Me.txtAttendedBy.TabIndex = 16
        '
        'txtCustomerType
        '
        Me.txtCustomerType.BackColor = System.Drawing.Color.White
        Me.txtCustomerType.ForeColor = System.Drawing.Color.Black
        Me.txtCustomerType.Location = New System.Drawing.Point(105, 300)
        Me.txtCustomerType.Name = "txtCustomerType"
        Me.txtCustomerType.ReadOnly = True
        Me.txtCustomerType.Size = New System.Drawing.Size(219, 21)
        Me.txtCustomerType.TabIndex = 10
        '
        'lblAttendedBy
        '
        Me.lblAttendedBy.AutoSize = True
        Me.lblAttendedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblAttendedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendedBy.Location = New System.Drawing.Point(347, 277)
        Me.lblAttendedBy.Name = "lblAttendedBy"
        Me.lblAttendedBy.Size = New System.Drawing.Size(67, 13)
        Me.lblAttendedBy.TabIndex = 48
        Me.lblAttendedBy.Text = "Attended By"
        '
        'txtEnqTime
        '
        Me.txtEnqTime.BackColor = System.Drawing.Color.White
        Me.txtEnqTime.ForeColor = System.Drawing.Color.Black
        Me.txtEnqTime.Location = New System.Drawing.Point(417, 18)
        Me.txtEnqTime.Name = "txtEnqTime"
        Me.txtEnqTime.ReadOnly = True
        Me.txtEnqTime.Size = New System.Drawing.Size(77, 21)
        Me.txtEnqTime.TabIndex = 11
        '
        'lblPromoNo
        '
        Me.lblPromoNo.AutoSize = True
        Me.lblPromoNo.BackColor = System.Drawing.Color.Transparent
        Me.lblPromoNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromoNo.ForeColor = System.Drawing.Color.Black
        Me.lblPromoNo.Location = New System.Drawing.Point(581, 324)
        Me.lblPromoNo.Name = "lblPromoNo"
        Me.lblPromoNo.Size = New System.Drawing.Size(57, 13)
        Me.lblPromoNo.TabIndex = 52
        Me.lblPromoNo.Text = "Promo No."
        Me.lblPromoNo.Visible = False
        '
        'lblEnqDate
        '
        Me.lblEnqDate.AutoSize = True
        Me.lblEnqDate.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqDate.Location = New System.Drawing.Point(195, 18)
        Me.lblEnqDate.Name = "lblEnqDate"
        Me.lblEnqDate.Size = New System.Drawing.Size(30, 13)
        Me.lblEnqDate.TabIndex = 25
        Me.lblEnqDate.Text = "Date"
        '
        'txtEnqDate
        '
        Me.txtEnqDate.BackColor = System.Drawing.Color.White
        Me.txtEnqDate.ForeColor = System.Drawing.Color.Black
        Me.txtEnqDate.Location = New System.Drawing.Point(247, 16)
        Me.txtEnqDate.Name = "txtEnqDate"
        Me.txtEnqDate.ReadOnly = True
        Me.txtEnqDate.Size = New System.Drawing.Size(77, 21)
        Me.txtEnqDate.TabIndex = 2
        '
        'lblEnqTime
        '
        Me.lblEnqTime.AutoSize = True
        Me.lblEnqTime.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqTime.Location = New System.Drawing.Point(346, 19)
        Me.lblEnqTime.Name = "lblEnqTime"
        Me.lblEnqTime.Size = New System.Drawing.Size(29, 13)
        Me.lblEnqTime.TabIndex = 26
        Me.lblEnqTime.Text = "Time"
        '
        'txtWebsite
        '
        Me.txtWebsite.BackColor = System.Drawing.Color.White
        Me.txtWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtWebsite.Location = New System.Drawing.Point(105, 272)
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.ReadOnly = True
        Me.txtWebsite.Size = New System.Drawing.Size(219, 21)
        Me.txtWebsite.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Name"
        '
        'txtEmailId
        '
        Me.txtEmailId.BackColor = System.Drawing.Color.White
        Me.txtEmailId.ForeColor = System.Drawing.Color.Black
        Me.txtEmailId.Location = New System.Drawing.Point(105, 245)
        Me.txtEmailId.Name = "txtEmailId"
        Me.txtEmailId.ReadOnly = True
        Me.txtEmailId.Size = New System.Drawing.Size(219, 21)
        Me.txtEmailId.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Contact Person"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.BackColor = System.Drawing.Color.White
        Me.txtMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtMobileNo.Location = New System.Drawing.Point(105, 218)
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.ReadOnly = True
        Me.txtMobileNo.Size = New System.Drawing.Size(219, 21)
        Me.txtMobileNo.TabIndex = 7
        '
        'txtPriority
        '
        Me.txtPriority.BackColor = System.Drawing.Color.White
        Me.txtPriority.ForeColor = System.Drawing.Color.Black
        Me.txtPriority.Location = New System.Drawing.Point(417, 84)
        Me.txtPriority.Name = "txtPriority"
        Me.txtPriority.ReadOnly = True
        Me.txtPriority.Size = New System.Drawing.Size(183, 21)
        Me.txtPriority.TabIndex = 13
        '
        'txtTelNo
        '
        Me.txtTelNo.BackColor = System.Drawing.Color.White
        Me.txtTelNo.ForeColor = System.Drawing.Color.Black
        Me.txtTelNo.Location = New System.Drawing.Point(105, 190)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.ReadOnly = True
        Me.txtTelNo.Size = New System.Drawing.Size(219, 21)
        Me.txtTelNo.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Address"
        '
        'lblCustType
        '
        Me.lblCustType.AutoSize = True
        Me.lblCustType.BackColor = System.Drawing.Color.Transparent
        Me.lblCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustType.Location = New System.Drawing.Point(18, 302)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Size = New System.Drawing.Size(77, 13)
        Me.lblCustType.TabIndex = 34
        Me.lblCustType.Text = "CustomerType"
        '
        'txtSource
        '
        Me.txtSource.BackColor = System.Drawing.Color.White
        Me.txtSource.ForeColor = System.Drawing.Color.Black
        Me.txtSource.Location = New System.Drawing.Point(416, 58)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ReadOnly = True
        Me.txtSource.Size = New System.Drawing.Size(183, 21)
        Me.txtSource.TabIndex = 12
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lblWebsite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(18, 273)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(46, 13)
        Me.lblWebsite.TabIndex = 33
        Me.lblWebsite.Text = "Website"
        '
        'txtEnquiryNo
        '
        Me.txtEnquiryNo.BackColor = System.Drawing.Color.White
        Me.txtEnquiryNo.ForeColor = System.Drawing.Color.Black
        Me.txtEnquiryNo.Location = New System.Drawing.Point(105, 15)
        Me.txtEnquiryNo.Name = "txtEnquiryNo"
        Me.txtEnquiryNo.ReadOnly = True
        Me.txtEnquiryNo.Size = New System.Drawing.Size(77, 21)
        Me.txtEnquiryNo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 247)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Email ID"
        '
        'txtMore_ContactPerson
        '
        Me.txtMore_ContactPerson.BackColor = System.Drawing.Color.White
        Me.txtMore_ContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtMore_ContactPerson.Location = New System.Drawing.Point(105, 86)
        Me.txtMore_ContactPerson.Name = "txtMore_ContactPerson"
        Me.txtMore_ContactPerson.ReadOnly = True
        Me.txtMore_ContactPerson.Size = New System.Drawing.Size(219, 21)
        Me.txtMore_ContactPerson.TabIndex = 4
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.Location = New System.Drawing.Point(18, 220)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(57, 13)
        Me.lblMobile.TabIndex = 31
        Me.lblMobile.Text = "Mobile No."
        '
        'txtAddress
        '
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(105, 114)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ReadOnly = True
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(219, 67)
        Me.txtAddress.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 193)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Telephone No."
        '
        'txtReferredBy
        '
        Me.txtReferredBy.BackColor = System.Drawing.Color.White
        Me.txtReferredBy.ForeColor = System.Drawing.Color.Black
        Me.txtReferredBy.Location = New System.Drawing.Point(416, 113)
        Me.txtReferredBy.Name = "txtReferredBy"
        Me.txtReferredBy.ReadOnly = True
        Me.txtReferredBy.Size = New System.Drawing.Size(183, 21)
        Me.txtReferredBy.TabIndex = 14
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(105, 58)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(219, 21)
        Me.txtName.TabIndex = 3
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.Location = New System.Drawing.Point(346, 153)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 53
        Me.lblRemarks.Text = "Remarks"
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.BackColor = System.Drawing.Color.Transparent
        Me.lblSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSource.Location = New System.Drawing.Point(346, 61)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(40, 13)
        Me.lblSource.TabIndex = 47
        Me.lblSource.Text = "Source"
        '
        'lblReferredby
        '
        Me.lblReferredby.AutoSize = True
        Me.lblReferredby.BackColor = System.Drawing.Color.Transparent
        Me.lblReferredby.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferredby.Location = New System.Drawing.Point(346, 116)
        Me.lblReferredby.Name = "lblReferredby"
        Me.lblReferredby.Size = New System.Drawing.Size(65, 13)
        Me.lblReferredby.TabIndex = 51
        Me.lblReferredby.Text = "Referred By"
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.BackColor = System.Drawing.Color.Transparent
        Me.lblPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(346, 87)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(41, 13)
        Me.lblPriority.TabIndex = 49
        Me.lblPriority.Text = "Priority"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.txtAmount)
        Me.UltraTabPageControl1.Controls.Add(Me.Label29)
        Me.UltraTabPageControl1.Controls.Add(Me.grdProductDetails)
        Me.UltraTabPageControl1.Controls.Add(Me.Label30)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(842, 357)
        '
        'txtAmount
        '
        Me.txtAmount.BackColor = System.Drawing.Color.White
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.Location = New System.Drawing.Point(306, 259)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.Size = New System.Drawing.Size(104, 21)
        Me.txtAmount.TabIndex = 1
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(269, 262)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(31, 13)
        Me.Label29.TabIndex = 71
        Me.Label29.Text = "Total"
        '
        'grdProductDetails
        '
        Me.grdProductDetails.AllowUserToAddRows = False
        Me.grdProductDetails.AllowUserToDeleteRows = False
        Me.grdProductDetails.AllowUserToOrderColumns = True
        Me.grdProductDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProductDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdProductDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdProductDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProductDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProductDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdProductDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProductDetails.EnableHeadersVisualStyles = False
        Me.grdProductDetails.GridColor = System.Drawing.Color.Gray
        Me.grdProductDetails.Location = New System.Drawing.Point(20, 30)
        Me.grdProductDetails.MultiSelect = False
        Me.grdProductDetails.Name = "grdProductDetails"
        Me.grdProductDetails.ReadOnly = True
        Me.grdProductDetails.RowHeadersVisible = False
        Me.grdProductDetails.RowHeadersWidth = 15
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProductDetails.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdProductDetails.RowTemplate.Height = 18
        Me.grdProductDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProductDetails.Size = New System.Drawing.Size(390, 223)
        Me.grdProductDetails.TabIndex = 69
        Me.grdProductDetails.TabStop = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(19, 13)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(343, 18)
        Me.Label30.TabIndex = 68
        Me.Label30.Text = "Product Details"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.btnViewFile)
        Me.UltraTabPageControl2.Controls.Add(Me.Label39)
        Me.UltraTabPageControl2.Controls.Add(Me.grdAttachment)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(842, 357)
        '
        'btnViewFile
        '
        Me.btnViewFile.Location = New System.Drawing.Point(526, 94)
        Me.btnViewFile.Name = "btnViewFile"
        Me.btnViewFile.Size = New System.Drawing.Size(75, 23)
        Me.btnViewFile.TabIndex = 1
        Me.btnViewFile.Text = "View File"
        Me.btnViewFile.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(19, 13)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(343, 18)
        Me.Label39.TabIndex = 135
        Me.Label39.Text = "Attachment Details"
        '
        'grdAttachment
        '
        Me.grdAttachment.AllowUserToAddRows = False
        Me.grdAttachment.AllowUserToDeleteRows = False
        Me.grdAttachment.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdAttachment.BackgroundColor = System.Drawing.Color.White
        Me.grdAttachment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttachment.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdAttachment.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAttachment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdAttachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAttachment.EnableHeadersVisualStyles = False
        Me.grdAttachment.GridColor = System.Drawing.Color.Gray
        Me.grdAttachment.Location = New System.Drawing.Point(20, 34)
        Me.grdAttachment.MultiSelect = False
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.ReadOnly = True
        Me.grdAttachment.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdAttachment.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdAttachment.RowTemplate.Height = 18
        Me.grdAttachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttachment.Size = New System.Drawing.Size(500, 234)
        Me.grdAttachment.TabIndex = 2
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.bntViewLinkfile)
        Me.UltraTabPageControl3.Controls.Add(Me.grdFollowupLink)
        Me.UltraTabPageControl3.Controls.Add(Me.Label40)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(842, 357)
        '
        'bntViewLinkfile
        '
        Me.bntViewLinkfile.Location = New System.Drawing.Point(529, 95)
        Me.bntViewLinkfile.Name = "bntViewLinkfile"
        Me.bntViewLinkfile.Size = New System.Drawing.Size(75, 23)
        Me.bntViewLinkfile.TabIndex = 1
        Me.bntViewLinkfile.Text = "View File"
        Me.bntViewLinkfile.UseVisualStyleBackColor = True
        '
        'grdFollowupLink
        '
        Me.grdFollowupLink.AllowUserToAddRows = False
        Me.grdFollowupLink.AllowUserToDeleteRows = False
        Me.grdFollowupLink.AllowUserToResizeRows = False
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowupLink.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdFollowupLink.BackgroundColor = System.Drawing.Color.White
        Me.grdFollowupLink.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFollowupLink.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFollowupLink.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFollowupLink.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdFollowupLink.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFollowupLink.EnableHeadersVisualStyles = False
        Me.grdFollowupLink.GridColor = System.Drawing.Color.Gray
        Me.grdFollowupLink.Location = New System.Drawing.Point(22, 31)
        Me.grdFollowupLink.MultiSelect = False
        Me.grdFollowupLink.Name = "grdFollowupLink"
        Me.grdFollowupLink.ReadOnly = True
        Me.grdFollowupLink.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFollowupLink.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdFollowupLink.RowTemplate.Height = 18
        Me.grdFollowupLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFollowupLink.Size = New System.Drawing.Size(501, 234)
        Me.grdFollowupLink.TabIndex = 5
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(19, 13)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(343, 18)
        Me.Label40.TabIndex = 135
        Me.Label40.Text = "Link Details"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.btnViewFTP)
        Me.UltraTabPageControl4.Controls.Add(Me.grdFTP)
        Me.UltraTabPageControl4.Controls.Add(Me.lblFTP)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(842, 357)
        '
        'btnViewFTP
        '
        Me.btnViewFTP.Location = New System.Drawing.Point(526, 97)
        Me.btnViewFTP.Name = "btnViewFTP"
        Me.btnViewFTP.Size = New System.Drawing.Size(75, 23)
        Me.btnViewFTP.TabIndex = 1
        Me.btnViewFTP.Text = "View File"
        Me.btnViewFTP.UseVisualStyleBackColor = True
        '
        'grdFTP
        '
        Me.grdFTP.AllowUserToAddRows = False
        Me.grdFTP.AllowUserToDeleteRows = False
        Me.grdFTP.AllowUserToResizeRows = False
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdFTP.BackgroundColor = System.Drawing.Color.White
        Me.grdFTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFTP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFTP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFTP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grdFTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFTP.EnableHeadersVisualStyles = False
        Me.grdFTP.GridColor = System.Drawing.Color.Gray
        Me.grdFTP.Location = New System.Drawing.Point(20, 33)
        Me.grdFTP.MultiSelect = False
        Me.grdFTP.Name = "grdFTP"
        Me.grdFTP.ReadOnly = True
        Me.grdFTP.RowHeadersVisible = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grdFTP.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdFTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFTP.Size = New System.Drawing.Size(500, 234)
        Me.grdFTP.TabIndex = 139
        '
        'lblFTP
        '
        Me.lblFTP.BackColor = System.Drawing.Color.Transparent
        Me.lblFTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFTP.Location = New System.Drawing.Point(19, 13)
        Me.lblFTP.Name = "lblFTP"
        Me.lblFTP.Size = New System.Drawing.Size(343, 18)
        Me.lblFTP.TabIndex = 141
        Me.lblFTP.Text = "Attachment (S) Details"
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.btnViewQuotation)
        Me.UltraTabPageControl6.Controls.Add(Me.lblQuotation)
        Me.UltraTabPageControl6.Controls.Add(Me.grdQuotation)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(842, 357)
        '
        'btnViewQuotation
        '
        Me.btnViewQuotation.Location = New System.Drawing.Point(384, 63)
        Me.btnViewQuotation.Name = "btnViewQuotation"
        Me.btnViewQuotation.Size = New System.Drawing.Size(75, 23)
        Me.btnViewQuotation.TabIndex = 1
        Me.btnViewQuotation.Text = "View"
        Me.btnViewQuotation.UseVisualStyleBackColor = True
        '
        'lblQuotation
        '
        Me.lblQuotation.BackColor = System.Drawing.Color.Transparent
        Me.lblQuotation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuotation.Location = New System.Drawing.Point(19, 13)
        Me.lblQuotation.Name = "lblQuotation"
        Me.lblQuotation.Size = New System.Drawing.Size(359, 18)
        Me.lblQuotation.TabIndex = 92
        Me.lblQuotation.Text = "Quotation Details"
        '
        'grdQuotation
        '
        Me.grdQuotation.AllowUserToAddRows = False
        Me.grdQuotation.AllowUserToDeleteRows = False
        Me.grdQuotation.AllowUserToResizeRows = False
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grdQuotation.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grdQuotation.BackgroundColor = System.Drawing.Color.White
        Me.grdQuotation.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdQuotation.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdQuotation.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdQuotation.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.grdQuotation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdQuotation.EnableHeadersVisualStyles = False
        Me.grdQuotation.GridColor = System.Drawing.Color.Gray
        Me.grdQuotation.Location = New System.Drawing.Point(22, 34)
        Me.grdQuotation.MultiSelect = False
        Me.grdQuotation.Name = "grdQuotation"
        Me.grdQuotation.ReadOnly = True
        Me.grdQuotation.RowHeadersVisible = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.grdQuotation.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.grdQuotation.RowTemplate.Height = 18
        Me.grdQuotation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdQuotation.Size = New System.Drawing.Size(356, 152)
        Me.grdQuotation.TabIndex = 91
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.lblReAssignDetails)
        Me.UltraTabPageControl7.Controls.Add(Me.grdReAssign)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(842, 357)
        '
        'lblReAssignDetails
        '
        Me.lblReAssignDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblReAssignDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReAssignDetails.Location = New System.Drawing.Point(19, 13)
        Me.lblReAssignDetails.Name = "lblReAssignDetails"
        Me.lblReAssignDetails.Size = New System.Drawing.Size(359, 18)
        Me.lblReAssignDetails.TabIndex = 93
        Me.lblReAssignDetails.Text = "Re-Assign Details"
        '
        'grdReAssign
        '
        Me.grdReAssign.AllowUserToAddRows = False
        Me.grdReAssign.AllowUserToDeleteRows = False
        Me.grdReAssign.AllowUserToResizeRows = False
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.grdReAssign.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.grdReAssign.BackgroundColor = System.Drawing.Color.White
        Me.grdReAssign.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdReAssign.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdReAssign.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdReAssign.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.grdReAssign.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdReAssign.EnableHeadersVisualStyles = False
        Me.grdReAssign.GridColor = System.Drawing.Color.Gray
        Me.grdReAssign.Location = New System.Drawing.Point(22, 34)
        Me.grdReAssign.MultiSelect = False
        Me.grdReAssign.Name = "grdReAssign"
        Me.grdReAssign.ReadOnly = True
        Me.grdReAssign.RowHeadersVisible = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.grdReAssign.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grdReAssign.RowTemplate.Height = 18
        Me.grdReAssign.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdReAssign.Size = New System.Drawing.Size(412, 152)
        Me.grdReAssign.TabIndex = 92
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.grpPayment)
        Me.UltraTabPageControl5.Controls.Add(Me.Label42)
        Me.UltraTabPageControl5.Controls.Add(Me.lblstatusRemarks)
        Me.UltraTabPageControl5.Controls.Add(Me.Label41)
        Me.UltraTabPageControl5.Controls.Add(Me.grdOrderProduct)
        Me.UltraTabPageControl5.Controls.Add(Me.txtIncentive)
        Me.UltraTabPageControl5.Controls.Add(Me.txtTotalAmt)
        Me.UltraTabPageControl5.Controls.Add(Me.lblDateStatus)
        Me.UltraTabPageControl5.Controls.Add(Me.lblStatus)
        Me.UltraTabPageControl5.Controls.Add(Me.txtStatusDate)
        Me.UltraTabPageControl5.Controls.Add(Me.lblReason)
        Me.UltraTabPageControl5.Controls.Add(Me.txtReason)
        Me.UltraTabPageControl5.Controls.Add(Me.txtStatusRemarks)
        Me.UltraTabPageControl5.Controls.Add(Me.txtOstatus)
        Me.UltraTabPageControl5.Controls.Add(Me.Label38)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(842, 357)
        '
        'grpPayment
        '
        Me.grpPayment.BackColor = System.Drawing.Color.Transparent
        Me.grpPayment.Controls.Add(Me.txtPaymentdate)
        Me.grpPayment.Controls.Add(Me.txtPaymentType)
        Me.grpPayment.Controls.Add(Me.txtChequeNo)
        Me.grpPayment.Controls.Add(Me.txtPaymentRemarks)
        Me.grpPayment.Controls.Add(Me.Label37)
        Me.grpPayment.Controls.Add(Me.Label34)
        Me.grpPayment.Controls.Add(Me.Label33)
        Me.grpPayment.Controls.Add(Me.Label32)
        Me.grpPayment.Controls.Add(Me.Label36)
        Me.grpPayment.Controls.Add(Me.Label35)
        Me.grpPayment.Controls.Add(Me.txtAmountPaid)
        Me.grpPayment.Controls.Add(Me.txtBankName)
        Me.grpPayment.ForeColor = System.Drawing.Color.Black
        Me.grpPayment.Location = New System.Drawing.Point(15, 148)
        Me.grpPayment.Name = "grpPayment"
        Me.grpPayment.Size = New System.Drawing.Size(282, 190)
        Me.grpPayment.TabIndex = 132
        Me.grpPayment.TabStop = False
        Me.grpPayment.Text = "Payment"
        '
        'txtPaymentdate
        '
        Me.txtPaymentdate.BackColor = System.Drawing.Color.White
        Me.txtPaymentdate.ForeColor = System.Drawing.Color.Black
        Me.txtPaymentdate.Location = New System.Drawing.Point(84, 111)
        Me.txtPaymentdate.MaxLength = 50
        Me.txtPaymentdate.Name = "txtPaymentdate"
        Me.txtPaymentdate.ReadOnly = True
        Me.txtPaymentdate.Size = New System.Drawing.Size(180, 21)
        Me.txtPaymentdate.TabIndex = 9
        '
        'txtPaymentType
        '
        Me.txtPaymentType.BackColor = System.Drawing.Color.White
        Me.txtPaymentType.ForeColor = System.Drawing.Color.Black
        Me.txtPaymentType.Location = New System.Drawing.Point(84, 15)
        Me.txtPaymentType.MaxLength = 50
        Me.txtPaymentType.Name = "txtPaymentType"
        Me.txtPaymentType.ReadOnly = True
        Me.txtPaymentType.Size = New System.Drawing.Size(180, 21)
        Me.txtPaymentType.TabIndex = 5
        '
        'txtChequeNo
        '
        Me.txtChequeNo.BackColor = System.Drawing.Color.White
        Me.txtChequeNo.ForeColor = System.Drawing.Color.Black
        Me.txtChequeNo.Location = New System.Drawing.Point(84, 63)
        Me.txtChequeNo.MaxLength = 50
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.ReadOnly = True
        Me.txtChequeNo.Size = New System.Drawing.Size(180, 21)
        Me.txtChequeNo.TabIndex = 7
        '
        'txtPaymentRemarks
        '
        Me.txtPaymentRemarks.BackColor = System.Drawing.Color.White
        Me.txtPaymentRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtPaymentRemarks.Location = New System.Drawing.Point(83, 136)
        Me.txtPaymentRemarks.MaxLength = 50
        Me.txtPaymentRemarks.Multiline = True
        Me.txtPaymentRemarks.Name = "txtPaymentRemarks"
        Me.txtPaymentRemarks.ReadOnly = True
        Me.txtPaymentRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPaymentRemarks.Size = New System.Drawing.Size(183, 45)
        Me.txtPaymentRemarks.TabIndex = 10
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(9, 139)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(48, 13)
        Me.Label37.TabIndex = 125
        Me.Label37.Text = "Remarks"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(9, 116)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(75, 13)
        Me.Label34.TabIndex = 126
        Me.Label34.Text = "Payment Date"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(9, 66)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(64, 13)
        Me.Label33.TabIndex = 130
        Me.Label33.Text = "Cheque No."
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(9, 90)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(44, 13)
        Me.Label32.TabIndex = 131
        Me.Label32.Text = "Amount"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(9, 18)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(76, 13)
        Me.Label36.TabIndex = 128
        Me.Label36.Text = "Payment Type"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(9, 42)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(60, 13)
        Me.Label35.TabIndex = 129
        Me.Label35.Text = "Bank Name"
        '
        'txtAmountPaid
        '
        Me.txtAmountPaid.BackColor = System.Drawing.Color.White
        Me.txtAmountPaid.Location = New System.Drawing.Point(83, 87)
        Me.txtAmountPaid.MaxLength = 10
        Me.txtAmountPaid.Name = "txtAmountPaid"
        Me.txtAmountPaid.ReadOnly = True
        Me.txtAmountPaid.Size = New System.Drawing.Size(180, 21)
        Me.txtAmountPaid.TabIndex = 8
        '
        'txtBankName
        '
        Me.txtBankName.BackColor = System.Drawing.Color.White
        Me.txtBankName.Location = New System.Drawing.Point(84, 39)
        Me.txtBankName.MaxLength = 50
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.ReadOnly = True
        Me.txtBankName.Size = New System.Drawing.Size(180, 21)
        Me.txtBankName.TabIndex = 6
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(515, 296)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(52, 13)
        Me.Label42.TabIndex = 141
        Me.Label42.Text = "Incentive"
        '
        'lblstatusRemarks
        '
        Me.lblstatusRemarks.AutoSize = True
        Me.lblstatusRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblstatusRemarks.Location = New System.Drawing.Point(12, 87)
        Me.lblstatusRemarks.Name = "lblstatusRemarks"
        Me.lblstatusRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblstatusRemarks.TabIndex = 142
        Me.lblstatusRemarks.Text = "Remarks"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(515, 273)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(71, 13)
        Me.Label41.TabIndex = 140
        Me.Label41.Text = "Total Amount"
        '
        'grdOrderProduct
        '
        Me.grdOrderProduct.AllowUserToAddRows = False
        Me.grdOrderProduct.AllowUserToDeleteRows = False
        Me.grdOrderProduct.AllowUserToOrderColumns = True
        Me.grdOrderProduct.AllowUserToResizeRows = False
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOrderProduct.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.grdOrderProduct.BackgroundColor = System.Drawing.Color.White
        Me.grdOrderProduct.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdOrderProduct.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdOrderProduct.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdOrderProduct.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.grdOrderProduct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOrderProduct.EnableHeadersVisualStyles = False
        Me.grdOrderProduct.GridColor = System.Drawing.Color.Gray
        Me.grdOrderProduct.Location = New System.Drawing.Point(303, 33)
        Me.grdOrderProduct.MultiSelect = False
        Me.grdOrderProduct.Name = "grdOrderProduct"
        Me.grdOrderProduct.ReadOnly = True
        Me.grdOrderProduct.RowHeadersVisible = False
        Me.grdOrderProduct.RowHeadersWidth = 15
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOrderProduct.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.grdOrderProduct.RowTemplate.Height = 18
        Me.grdOrderProduct.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOrderProduct.Size = New System.Drawing.Size(390, 223)
        Me.grdOrderProduct.TabIndex = 135
        Me.grdOrderProduct.TabStop = False
        '
        'txtIncentive
        '
        Me.txtIncentive.BackColor = System.Drawing.Color.White
        Me.txtIncentive.ForeColor = System.Drawing.Color.Black
        Me.txtIncentive.Location = New System.Drawing.Point(589, 288)
        Me.txtIncentive.MaxLength = 10
        Me.txtIncentive.Name = "txtIncentive"
        Me.txtIncentive.ReadOnly = True
        Me.txtIncentive.Size = New System.Drawing.Size(104, 21)
        Me.txtIncentive.TabIndex = 12
        Me.txtIncentive.Text = "0"
        Me.txtIncentive.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalAmt
        '
        Me.txtTotalAmt.BackColor = System.Drawing.Color.White
        Me.txtTotalAmt.ForeColor = System.Drawing.Color.Black
        Me.txtTotalAmt.Location = New System.Drawing.Point(589, 265)
        Me.txtTotalAmt.Name = "txtTotalAmt"
        Me.txtTotalAmt.ReadOnly = True
        Me.txtTotalAmt.Size = New System.Drawing.Size(104, 21)
        Me.txtTotalAmt.TabIndex = 11
        Me.txtTotalAmt.Text = "0"
        Me.txtTotalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDateStatus
        '
        Me.lblDateStatus.AutoSize = True
        Me.lblDateStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblDateStatus.Location = New System.Drawing.Point(12, 14)
        Me.lblDateStatus.Name = "lblDateStatus"
        Me.lblDateStatus.Size = New System.Drawing.Size(30, 13)
        Me.lblDateStatus.TabIndex = 23
        Me.lblDateStatus.Text = "Date"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(12, 38)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(41, 13)
        Me.lblStatus.TabIndex = 24
        Me.lblStatus.Text = "Status "
        '
        'txtStatusDate
        '
        Me.txtStatusDate.BackColor = System.Drawing.Color.White
        Me.txtStatusDate.ForeColor = System.Drawing.Color.Black
        Me.txtStatusDate.Location = New System.Drawing.Point(99, 9)
        Me.txtStatusDate.MaxLength = 50
        Me.txtStatusDate.Name = "txtStatusDate"
        Me.txtStatusDate.ReadOnly = True
        Me.txtStatusDate.Size = New System.Drawing.Size(152, 21)
        Me.txtStatusDate.TabIndex = 1
        '
        'lblReason
        '
        Me.lblReason.AutoSize = True
        Me.lblReason.BackColor = System.Drawing.Color.Transparent
        Me.lblReason.Location = New System.Drawing.Point(12, 61)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(43, 13)
        Me.lblReason.TabIndex = 25
        Me.lblReason.Text = "Reason"
        '
        'txtReason
        '
        Me.txtReason.BackColor = System.Drawing.Color.White
        Me.txtReason.ForeColor = System.Drawing.Color.Black
        Me.txtReason.Location = New System.Drawing.Point(99, 59)
        Me.txtReason.MaxLength = 50
        Me.txtReason.Name = "txtReason"
        Me.txtReason.ReadOnly = True
        Me.txtReason.Size = New System.Drawing.Size(180, 21)
        Me.txtReason.TabIndex = 3
        '
        'txtStatusRemarks
        '
        Me.txtStatusRemarks.BackColor = System.Drawing.Color.White
        Me.txtStatusRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtStatusRemarks.Location = New System.Drawing.Point(98, 84)
        Me.txtStatusRemarks.MaxLength = 100
        Me.txtStatusRemarks.Multiline = True
        Me.txtStatusRemarks.Name = "txtStatusRemarks"
        Me.txtStatusRemarks.ReadOnly = True
        Me.txtStatusRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtStatusRemarks.Size = New System.Drawing.Size(180, 58)
        Me.txtStatusRemarks.TabIndex = 4
        '
        'txtOstatus
        '
        Me.txtOstatus.BackColor = System.Drawing.Color.White
        Me.txtOstatus.ForeColor = System.Drawing.Color.Black
        Me.txtOstatus.Location = New System.Drawing.Point(99, 34)
        Me.txtOstatus.MaxLength = 50
        Me.txtOstatus.Name = "txtOstatus"
        Me.txtOstatus.ReadOnly = True
        Me.txtOstatus.Size = New System.Drawing.Size(180, 21)
        Me.txtOstatus.TabIndex = 2
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(302, 12)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(343, 18)
        Me.Label38.TabIndex = 134
        Me.Label38.Text = "Product Details"
        '
        'ultraSearchGrpBox
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.ultraSearchGrpBox.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.ultraSearchGrpBox.ContentAreaAppearance = Appearance2
        Me.ultraSearchGrpBox.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.ultraSearchGrpBox.Expanded = False
        Me.ultraSearchGrpBox.ExpandedSize = New System.Drawing.Size(295, 352)
        Me.ultraSearchGrpBox.ExpansionIndicator = CType(3, Infragistics.Win.Misc.GroupBoxExpansionIndicator)
        Me.ultraSearchGrpBox.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.ultraSearchGrpBox.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance3.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        Appearance3.BorderColor = System.Drawing.Color.DarkGray
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.ultraSearchGrpBox.HeaderAppearance = Appearance3
        Me.ultraSearchGrpBox.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.ultraSearchGrpBox.HeaderClickAction = CType(2, Infragistics.Win.Misc.GroupBoxHeaderClickAction)
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance4.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.ultraSearchGrpBox.HeaderCollapsedAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance5.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance5.BorderColor = System.Drawing.Color.DarkGray
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.ultraSearchGrpBox.HeaderExpandedAppearance = Appearance5
        Appearance6.ForeColor = System.Drawing.Color.Gainsboro
        Me.ultraSearchGrpBox.HeaderHotTrackingAppearance = Appearance6
        Me.ultraSearchGrpBox.Location = New System.Drawing.Point(702, 101)
        Me.ultraSearchGrpBox.Name = "ultraSearchGrpBox"
        Me.ultraSearchGrpBox.Size = New System.Drawing.Size(295, 28)
        Me.ultraSearchGrpBox.TabIndex = 53
        Me.ultraSearchGrpBox.Text = "Search"
        Me.ultraSearchGrpBox.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSStatus)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSStatus)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.btnSearch)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSRegion)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSCusType)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSWebsite)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblSEmail)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label19)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label18)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label17)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSRegion)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.cboSCustomerType)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSWebsite)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSEmail)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSMobileNo)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSTelephone)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSAddress)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSContactPerson)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.txtSName)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label16)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.Label8)
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(289, 327)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel1.Visible = False
        '
        'lblSStatus
        '
        Me.lblSStatus.AutoSize = True
        Me.lblSStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblSStatus.Location = New System.Drawing.Point(18, 261)
        Me.lblSStatus.Name = "lblSStatus"
        Me.lblSStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblSStatus.TabIndex = 21
        Me.lblSStatus.Text = "Status"
        '
        'cboSStatus
        '
        Me.cboSStatus.ForeColor = System.Drawing.Color.Black
        Me.cboSStatus.FormattingEnabled = True
        Me.cboSStatus.Location = New System.Drawing.Point(100, 258)
        Me.cboSStatus.Name = "cboSStatus"
        Me.cboSStatus.Size = New System.Drawing.Size(161, 21)
        Me.cboSStatus.TabIndex = 20
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(186, 294)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 19
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(100, 294)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 18
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSRegion
        '
        Me.lblSRegion.AutoSize = True
        Me.lblSRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblSRegion.Location = New System.Drawing.Point(18, 234)
        Me.lblSRegion.Name = "lblSRegion"
        Me.lblSRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblSRegion.TabIndex = 17
        Me.lblSRegion.Text = "Region"
        '
        'lblSCusType
        '
        Me.lblSCusType.AutoSize = True
        Me.lblSCusType.BackColor = System.Drawing.Color.Transparent
        Me.lblSCusType.Location = New System.Drawing.Point(14, 207)
        Me.lblSCusType.Name = "lblSCusType"
        Me.lblSCusType.Size = New System.Drawing.Size(80, 13)
        Me.lblSCusType.TabIndex = 16
        Me.lblSCusType.Text = "Customer Type"
        '
        'lblSWebsite
        '
        Me.lblSWebsite.AutoSize = True
        Me.lblSWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lblSWebsite.Location = New System.Drawing.Point(18, 184)
        Me.lblSWebsite.Name = "lblSWebsite"
        Me.lblSWebsite.Size = New System.Drawing.Size(47, 13)
        Me.lblSWebsite.TabIndex = 15
        Me.lblSWebsite.Text = "WebSite"
        '
        'lblSEmail
        '
        Me.lblSEmail.AutoSize = True
        Me.lblSEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblSEmail.Location = New System.Drawing.Point(18, 154)
        Me.lblSEmail.Name = "lblSEmail"
        Me.lblSEmail.Size = New System.Drawing.Size(45, 13)
        Me.lblSEmail.TabIndex = 14
        Me.lblSEmail.Text = "Email ID"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(18, 127)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Mobile No."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(18, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Telephone"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(18, 73)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(46, 13)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "Address"
        '
        'cboSRegion
        '
        Me.cboSRegion.ForeColor = System.Drawing.Color.Black
        Me.cboSRegion.FormattingEnabled = True
        Me.cboSRegion.Location = New System.Drawing.Point(100, 231)
        Me.cboSRegion.Name = "cboSRegion"
        Me.cboSRegion.Size = New System.Drawing.Size(161, 21)
        Me.cboSRegion.TabIndex = 10
        '
        'cboSCustomerType
        '
        Me.cboSCustomerType.ForeColor = System.Drawing.Color.Black
        Me.cboSCustomerType.FormattingEnabled = True
        Me.cboSCustomerType.Location = New System.Drawing.Point(100, 204)
        Me.cboSCustomerType.Name = "cboSCustomerType"
        Me.cboSCustomerType.Size = New System.Drawing.Size(161, 21)
        Me.cboSCustomerType.TabIndex = 9
        '
        'txtSWebsite
        '
        Me.txtSWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtSWebsite.Location = New System.Drawing.Point(100, 177)
        Me.txtSWebsite.MaxLength = 50
        Me.txtSWebsite.Name = "txtSWebsite"
        Me.txtSWebsite.Size = New System.Drawing.Size(161, 21)
        Me.txtSWebsite.TabIndex = 8
        '
        'txtSEmail
        '
        Me.txtSEmail.ForeColor = System.Drawing.Color.Black
        Me.txtSEmail.Location = New System.Drawing.Point(100, 147)
        Me.txtSEmail.MaxLength = 50
        Me.txtSEmail.Name = "txtSEmail"
        Me.txtSEmail.Size = New System.Drawing.Size(161, 21)
        Me.txtSEmail.TabIndex = 7
        '
        'txtSMobileNo
        '
        Me.txtSMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtSMobileNo.Location = New System.Drawing.Point(100, 120)
        Me.txtSMobileNo.MaxLength = 50
        Me.txtSMobileNo.Name = "txtSMobileNo"
        Me.txtSMobileNo.Size = New System.Drawing.Size(161, 21)
        Me.txtSMobileNo.TabIndex = 6
        '
        'txtSTelephone
        '
        Me.txtSTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtSTelephone.Location = New System.Drawing.Point(100, 93)
        Me.txtSTelephone.MaxLength = 50
        Me.txtSTelephone.Name = "txtSTelephone"
        Me.txtSTelephone.Size = New System.Drawing.Size(161, 21)
        Me.txtSTelephone.TabIndex = 5
        '
        'txtSAddress
        '
        Me.txtSAddress.ForeColor = System.Drawing.Color.Black
        Me.txtSAddress.Location = New System.Drawing.Point(100, 66)
        Me.txtSAddress.MaxLength = 255
        Me.txtSAddress.Name = "txtSAddress"
        Me.txtSAddress.Size = New System.Drawing.Size(161, 21)
        Me.txtSAddress.TabIndex = 4
        '
        'txtSContactPerson
        '
        Me.txtSContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtSContactPerson.Location = New System.Drawing.Point(100, 39)
        Me.txtSContactPerson.MaxLength = 50
        Me.txtSContactPerson.Name = "txtSContactPerson"
        Me.txtSContactPerson.Size = New System.Drawing.Size(161, 21)
        Me.txtSContactPerson.TabIndex = 3
        '
        'txtSName
        '
        Me.txtSName.ForeColor = System.Drawing.Color.Black
        Me.txtSName.Location = New System.Drawing.Point(100, 12)
        Me.txtSName.MaxLength = 100
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(161, 21)
        Me.txtSName.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(18, 46)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Contact Person"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(18, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Name"
        '
        'grdEnquiry
        '
        Me.grdEnquiry.AllowUserToAddRows = False
        Me.grdEnquiry.AllowUserToDeleteRows = False
        Me.grdEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.grdEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdEnquiry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdEnquiry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.grdEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEnquiry.EnableHeadersVisualStyles = False
        Me.grdEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdEnquiry.Location = New System.Drawing.Point(42, 101)
        Me.grdEnquiry.MultiSelect = False
        Me.grdEnquiry.Name = "grdEnquiry"
        Me.grdEnquiry.ReadOnly = True
        Me.grdEnquiry.RowHeadersVisible = False
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.grdEnquiry.RowTemplate.Height = 18
        Me.grdEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEnquiry.Size = New System.Drawing.Size(654, 189)
        Me.grdEnquiry.TabIndex = 76
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(997, 36)
        Me.TlStrip.TabIndex = 79
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources._New
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(36, 33)
        Me.btnNew.Text = "Clear"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNew.Visible = False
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
        'ErrEnquiry
        '
        Me.ErrEnquiry.ContainerControl = Me
        '
        'utcEnquiryHistory
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance7.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        Appearance7.BorderColor = System.Drawing.Color.White
        Appearance7.FontData.BoldAsString = "False"
        Appearance7.ForeColor = System.Drawing.Color.White
        Me.utcEnquiryHistory.ActiveTabAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.FontData.SizeInPoints = 8.0!
        Appearance8.ForeColor = System.Drawing.Color.White
        Me.utcEnquiryHistory.Appearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.White
        Me.utcEnquiryHistory.ClientAreaAppearance = Appearance9
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcEnquiryHistory.Controls.Add(Me.utpcGeneral)
        Me.utcEnquiryHistory.Controls.Add(Me.utpcTeam)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl1)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl2)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl3)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl4)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl5)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl6)
        Me.utcEnquiryHistory.Controls.Add(Me.UltraTabPageControl7)
        Appearance10.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcEnquiryHistory.HotTrackAppearance = Appearance10
        Me.utcEnquiryHistory.Location = New System.Drawing.Point(42, 299)
        Me.utcEnquiryHistory.Name = "utcEnquiryHistory"
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.utcEnquiryHistory.SelectedTabAppearance = Appearance11
        Me.utcEnquiryHistory.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcEnquiryHistory.Size = New System.Drawing.Size(844, 380)
        Me.utcEnquiryHistory.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance12.BackColor = System.Drawing.Color.White
        Me.utcEnquiryHistory.TabHeaderAreaAppearance = Appearance12
        Me.utcEnquiryHistory.TabIndex = 80
        Me.utcEnquiryHistory.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab1.TabPage = Me.utpcGeneral
        UltraTab1.Text = "Followup Details"
        UltraTab2.TabPage = Me.utpcTeam
        UltraTab2.Text = "More Details"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Products"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Attachment"
        UltraTab6.TabPage = Me.UltraTabPageControl3
        UltraTab6.Text = "Link"
        UltraTab7.TabPage = Me.UltraTabPageControl4
        UltraTab7.Text = "Attachment (S)"
        UltraTab14.TabPage = Me.UltraTabPageControl6
        UltraTab14.Text = "Quotation"
        UltraTab16.TabPage = Me.UltraTabPageControl7
        UltraTab16.Text = "Re-Assign"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Status"
        Me.utcEnquiryHistory.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab6, UltraTab7, UltraTab14, UltraTab16, UltraTab5})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(842, 357)
        '
        'ugbDetails
        '
        Appearance13.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance13
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance14
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(997, 58)
        Me.ugbDetails.TabIndex = 667
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(679, 23)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(314, 18)
        Me.lblDisplay.TabIndex = 672
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(148, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(111, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "History"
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
        Me.lblEmo.Location = New System.Drawing.Point(36, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(118, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Enquiry"
        '
        'frmEnquiryHistory
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.ultraSearchGrpBox)
        Me.Controls.Add(Me.utcEnquiryHistory)
        Me.Controls.Add(Me.TlStrip)
        Me.Controls.Add(Me.grdEnquiry)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmEnquiryHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enquiry History"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcGeneral.ResumeLayout(False)
        Me.utpcGeneral.PerformLayout()
        CType(Me.grdFollowUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpboxNextFollowupDetails.ResumeLayout(False)
        Me.grpboxNextFollowupDetails.PerformLayout()
        Me.utpcTeam.ResumeLayout(False)
        Me.utpcTeam.PerformLayout()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.grdProductDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.grdFollowupLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.grdQuotation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.grdReAssign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        Me.grpPayment.ResumeLayout(False)
        Me.grpPayment.PerformLayout()
        CType(Me.grdOrderProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ultraSearchGrpBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ultraSearchGrpBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.ErrEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcEnquiryHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcEnquiryHistory.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
