<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMyNewEnquiry
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.chkSFD = New System.Windows.Forms.CheckBox
        Me.txtNextFupRemarks = New System.Windows.Forms.TextBox
        Me.lblNextFupRemarks = New System.Windows.Forms.Label
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.lblNextFupTime = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblNextfupDate = New System.Windows.Forms.Label
        Me.lblEnquiryNo = New System.Windows.Forms.Label
        Me.dtpNextFupTime = New System.Windows.Forms.DateTimePicker
        Me.lblEnqDate = New System.Windows.Forms.Label
        Me.dtpNextFupDate = New System.Windows.Forms.DateTimePicker
        Me.lblEnqTime = New System.Windows.Forms.Label
        Me.btnRefreshRegion = New System.Windows.Forms.Button
        Me.dtpEnqTime = New System.Windows.Forms.DateTimePicker
        Me.btnAddRegion = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.btnRefreshCustType = New System.Windows.Forms.Button
        Me.dtpEnqDate = New System.Windows.Forms.DateTimePicker
        Me.btnAddCustomerType = New System.Windows.Forms.Button
        Me.txtEnquiryNo = New System.Windows.Forms.TextBox
        Me.cboRegion = New System.Windows.Forms.ComboBox
        Me.btnWww = New System.Windows.Forms.Button
        Me.lblRegion = New System.Windows.Forms.Label
        Me.btnCustOpen = New System.Windows.Forms.Button
        Me.lblAmount = New System.Windows.Forms.Label
        Me.btnEmail = New System.Windows.Forms.Button
        Me.cboCustType = New System.Windows.Forms.ComboBox
        Me.lblCusname = New System.Windows.Forms.Label
        Me.lblCustType = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblPromoNo = New System.Windows.Forms.Label
        Me.bntRefreshPriority = New System.Windows.Forms.Button
        Me.lblSource = New System.Windows.Forms.Label
        Me.btnAddPriority = New System.Windows.Forms.Button
        Me.cboSource = New System.Windows.Forms.ComboBox
        Me.cboPromoNo = New System.Windows.Forms.ComboBox
        Me.btnAddSource = New System.Windows.Forms.Button
        Me.btnRefreshSource = New System.Windows.Forms.Button
        Me.lblContactPerson = New System.Windows.Forms.Label
        Me.cboPriority = New System.Windows.Forms.ComboBox
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.lblMobile = New System.Windows.Forms.Label
        Me.txtAttendedBy = New System.Windows.Forms.TextBox
        Me.lblEmailId = New System.Windows.Forms.Label
        Me.txtReferredBy = New System.Windows.Forms.TextBox
        Me.lblWebsite = New System.Windows.Forms.Label
        Me.lblAttendedBy = New System.Windows.Forms.Label
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.lblPriority = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblReferredby = New System.Windows.Forms.Label
        Me.txtTelNo = New System.Windows.Forms.TextBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtMobileNo = New System.Windows.Forms.TextBox
        Me.txtEmailId = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtWebsite = New System.Windows.Forms.TextBox
        Me.utpcTeam = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grdProductDetail = New System.Windows.Forms.DataGridView
        Me.ContextMenuProduct = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.lblProductDetails = New System.Windows.Forms.Label
        Me.btnProdAdd = New System.Windows.Forms.Button
        Me.btnProdDelete = New System.Windows.Forms.Button
        Me.btnProdEdit = New System.Windows.Forms.Button
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnDeleteFile = New System.Windows.Forms.Button
        Me.grdAttachment = New System.Windows.Forms.DataGridView
        Me.btnAddFile = New System.Windows.Forms.Button
        Me.lblAttDetails = New System.Windows.Forms.Label
        Me.btnViewFile = New System.Windows.Forms.Button
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnDeleteLink = New System.Windows.Forms.Button
        Me.grdLink = New System.Windows.Forms.DataGridView
        Me.btnAddLink = New System.Windows.Forms.Button
        Me.lblLinkDetails = New System.Windows.Forms.Label
        Me.btnViewLink = New System.Windows.Forms.Button
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnDeleteFTP = New System.Windows.Forms.Button
        Me.grdFTP = New System.Windows.Forms.DataGridView
        Me.btnAddFTP = New System.Windows.Forms.Button
        Me.lblFTPDetails = New System.Windows.Forms.Label
        Me.btnViewFTP = New System.Windows.Forms.Button
        Me.cboSRegion = New System.Windows.Forms.ComboBox
        Me.cboSCustomerType = New System.Windows.Forms.ComboBox
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.txtSWebsite = New System.Windows.Forms.TextBox
        Me.txtSEmailID = New System.Windows.Forms.TextBox
        Me.txtSMobileNo = New System.Windows.Forms.TextBox
        Me.txtSTelephone = New System.Windows.Forms.TextBox
        Me.txtSAddress = New System.Windows.Forms.TextBox
        Me.txtSCPName = New System.Windows.Forms.TextBox
        Me.txtSName = New System.Windows.Forms.TextBox
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSerach = New System.Windows.Forms.Button
        Me.lblSRegion = New System.Windows.Forms.Label
        Me.lblSCusType = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblSEmail = New System.Windows.Forms.Label
        Me.lblSMobNo = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNewEnquiry = New System.Windows.Forms.Label
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDelete = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnNew = New System.Windows.Forms.ToolStripButton
        Me.grdMyEnquiry = New System.Windows.Forms.DataGridView
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.ErrNewEnquiry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.contextmenuNameCase = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripUpperCase = New System.Windows.Forms.ToolStripMenuItem
        Me.toolstripLowerCase = New System.Windows.Forms.ToolStripMenuItem
        Me.toolstripProperCase = New System.Windows.Forms.ToolStripMenuItem
        Me.contxtMenuCPCase = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripCPuppercase = New System.Windows.Forms.ToolStripMenuItem
        Me.toolstripCpLowercase = New System.Windows.Forms.ToolStripMenuItem
        Me.toolstripCpPropercase = New System.Windows.Forms.ToolStripMenuItem
        Me.lblEnqTotal = New System.Windows.Forms.Label
        Me.tooltipMyNewEnq = New System.Windows.Forms.ToolTip(Me.components)
        Me.utcMyEnquiry = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblEmo = New System.Windows.Forms.Label
        Me.utpcGeneral.SuspendLayout()
        Me.utpcTeam.SuspendLayout()
        CType(Me.grdProductDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuProduct.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExpandableGroupBoxPanel2.SuspendLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        CType(Me.grdMyEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlStrip.SuspendLayout()
        CType(Me.ErrNewEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.contextmenuNameCase.SuspendLayout()
        Me.contxtMenuCPCase.SuspendLayout()
        CType(Me.utcMyEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcMyEnquiry.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Controls.Add(Me.txtAmount)
        Me.utpcGeneral.Controls.Add(Me.chkSFD)
        Me.utpcGeneral.Controls.Add(Me.txtNextFupRemarks)
        Me.utpcGeneral.Controls.Add(Me.lblNextFupRemarks)
        Me.utpcGeneral.Controls.Add(Me.txtStatus)
        Me.utpcGeneral.Controls.Add(Me.lblNextFupTime)
        Me.utpcGeneral.Controls.Add(Me.txtName)
        Me.utpcGeneral.Controls.Add(Me.lblNextfupDate)
        Me.utpcGeneral.Controls.Add(Me.lblEnquiryNo)
        Me.utpcGeneral.Controls.Add(Me.dtpNextFupTime)
        Me.utpcGeneral.Controls.Add(Me.lblEnqDate)
        Me.utpcGeneral.Controls.Add(Me.dtpNextFupDate)
        Me.utpcGeneral.Controls.Add(Me.lblEnqTime)
        Me.utpcGeneral.Controls.Add(Me.btnRefreshRegion)
        Me.utpcGeneral.Controls.Add(Me.dtpEnqTime)
        Me.utpcGeneral.Controls.Add(Me.btnAddRegion)
        Me.utpcGeneral.Controls.Add(Me.lblName)
        Me.utpcGeneral.Controls.Add(Me.btnRefreshCustType)
        Me.utpcGeneral.Controls.Add(Me.dtpEnqDate)
        Me.utpcGeneral.Controls.Add(Me.btnAddCustomerType)
        Me.utpcGeneral.Controls.Add(Me.txtEnquiryNo)
        Me.utpcGeneral.Controls.Add(Me.cboRegion)
        Me.utpcGeneral.Controls.Add(Me.btnWww)
        Me.utpcGeneral.Controls.Add(Me.lblRegion)
        Me.utpcGeneral.Controls.Add(Me.btnCustOpen)
        Me.utpcGeneral.Controls.Add(Me.lblAmount)
        Me.utpcGeneral.Controls.Add(Me.btnEmail)
        Me.utpcGeneral.Controls.Add(Me.cboCustType)
        Me.utpcGeneral.Controls.Add(Me.lblCusname)
        Me.utpcGeneral.Controls.Add(Me.lblCustType)
        Me.utpcGeneral.Controls.Add(Me.lblStatus)
        Me.utpcGeneral.Controls.Add(Me.lblPromoNo)
        Me.utpcGeneral.Controls.Add(Me.bntRefreshPriority)
        Me.utpcGeneral.Controls.Add(Me.lblSource)
        Me.utpcGeneral.Controls.Add(Me.btnAddPriority)
        Me.utpcGeneral.Controls.Add(Me.cboSource)
        Me.utpcGeneral.Controls.Add(Me.cboPromoNo)
        Me.utpcGeneral.Controls.Add(Me.btnAddSource)
        Me.utpcGeneral.Controls.Add(Me.btnRefreshSource)
        Me.utpcGeneral.Controls.Add(Me.lblContactPerson)
        Me.utpcGeneral.Controls.Add(Me.cboPriority)
        Me.utpcGeneral.Controls.Add(Me.lblTelephone)
        Me.utpcGeneral.Controls.Add(Me.txtRemarks)
        Me.utpcGeneral.Controls.Add(Me.lblMobile)
        Me.utpcGeneral.Controls.Add(Me.txtAttendedBy)
        Me.utpcGeneral.Controls.Add(Me.lblEmailId)
        Me.utpcGeneral.Controls.Add(Me.txtReferredBy)
        Me.utpcGeneral.Controls.Add(Me.lblWebsite)
        Me.utpcGeneral.Controls.Add(Me.lblAttendedBy)
        Me.utpcGeneral.Controls.Add(Me.txtContactPerson)
        Me.utpcGeneral.Controls.Add(Me.lblPriority)
        Me.utpcGeneral.Controls.Add(Me.txtAddress)
        Me.utpcGeneral.Controls.Add(Me.lblReferredby)
        Me.utpcGeneral.Controls.Add(Me.txtTelNo)
        Me.utpcGeneral.Controls.Add(Me.lblRemarks)
        Me.utpcGeneral.Controls.Add(Me.txtMobileNo)
        Me.utpcGeneral.Controls.Add(Me.txtEmailId)
        Me.utpcGeneral.Controls.Add(Me.lblAddress)
        Me.utpcGeneral.Controls.Add(Me.txtWebsite)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 22)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(893, 397)
        '
        'txtAmount
        '
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.Location = New System.Drawing.Point(97, 339)
        Me.txtAmount.MaxLength = 255
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAmount.Size = New System.Drawing.Size(220, 21)
        Me.txtAmount.TabIndex = 17
        '
        'chkSFD
        '
        Me.chkSFD.BackColor = System.Drawing.Color.Transparent
        Me.chkSFD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSFD.Location = New System.Drawing.Point(427, 257)
        Me.chkSFD.Name = "chkSFD"
        Me.chkSFD.Size = New System.Drawing.Size(151, 19)
        Me.chkSFD.TabIndex = 28
        Me.chkSFD.Text = "Show Followup Details"
        Me.chkSFD.UseVisualStyleBackColor = False
        '
        'txtNextFupRemarks
        '
        Me.txtNextFupRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtNextFupRemarks.Location = New System.Drawing.Point(562, 338)
        Me.txtNextFupRemarks.MaxLength = 255
        Me.txtNextFupRemarks.Multiline = True
        Me.txtNextFupRemarks.Name = "txtNextFupRemarks"
        Me.txtNextFupRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNextFupRemarks.Size = New System.Drawing.Size(241, 47)
        Me.txtNextFupRemarks.TabIndex = 31
        Me.txtNextFupRemarks.Visible = False
        '
        'lblNextFupRemarks
        '
        Me.lblNextFupRemarks.AutoSize = True
        Me.lblNextFupRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblNextFupRemarks.Location = New System.Drawing.Point(427, 340)
        Me.lblNextFupRemarks.Name = "lblNextFupRemarks"
        Me.lblNextFupRemarks.Size = New System.Drawing.Size(123, 13)
        Me.lblNextFupRemarks.TabIndex = 615
        Me.lblNextFupRemarks.Text = "Next Follow Up Remarks"
        Me.lblNextFupRemarks.Visible = False
        '
        'txtStatus
        '
        Me.txtStatus.ForeColor = System.Drawing.Color.Black
        Me.txtStatus.Location = New System.Drawing.Point(561, 230)
        Me.txtStatus.MaxLength = 255
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtStatus.Size = New System.Drawing.Size(180, 21)
        Me.txtStatus.TabIndex = 27
        '
        'lblNextFupTime
        '
        Me.lblNextFupTime.AutoSize = True
        Me.lblNextFupTime.BackColor = System.Drawing.Color.Transparent
        Me.lblNextFupTime.Location = New System.Drawing.Point(427, 315)
        Me.lblNextFupTime.Name = "lblNextFupTime"
        Me.lblNextFupTime.Size = New System.Drawing.Size(104, 13)
        Me.lblNextFupTime.TabIndex = 614
        Me.lblNextFupTime.Text = "Next Follow Up Time"
        Me.lblNextFupTime.Visible = False
        '
        'txtName
        '
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(99, 53)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(219, 21)
        Me.txtName.TabIndex = 1
        Me.tooltipMyNewEnq.SetToolTip(Me.txtName, "Enter Customer Name")
        '
        'lblNextfupDate
        '
        Me.lblNextfupDate.AutoSize = True
        Me.lblNextfupDate.BackColor = System.Drawing.Color.Transparent
        Me.lblNextfupDate.Location = New System.Drawing.Point(426, 289)
        Me.lblNextfupDate.Name = "lblNextfupDate"
        Me.lblNextfupDate.Size = New System.Drawing.Size(105, 13)
        Me.lblNextfupDate.TabIndex = 613
        Me.lblNextfupDate.Text = "Next Follow Up Date"
        Me.lblNextfupDate.Visible = False
        '
        'lblEnquiryNo
        '
        Me.lblEnquiryNo.AutoSize = True
        Me.lblEnquiryNo.BackColor = System.Drawing.Color.Transparent
        Me.lblEnquiryNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnquiryNo.Location = New System.Drawing.Point(15, 14)
        Me.lblEnquiryNo.Name = "lblEnquiryNo"
        Me.lblEnquiryNo.Size = New System.Drawing.Size(59, 13)
        Me.lblEnquiryNo.TabIndex = 63
        Me.lblEnquiryNo.Text = "Enquiry No"
        '
        'dtpNextFupTime
        '
        Me.dtpNextFupTime.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpNextFupTime.CustomFormat = "hh:mm tt"
        Me.dtpNextFupTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNextFupTime.Location = New System.Drawing.Point(563, 311)
        Me.dtpNextFupTime.Name = "dtpNextFupTime"
        Me.dtpNextFupTime.ShowUpDown = True
        Me.dtpNextFupTime.Size = New System.Drawing.Size(94, 21)
        Me.dtpNextFupTime.TabIndex = 30
        Me.dtpNextFupTime.Visible = False
        '
        'lblEnqDate
        '
        Me.lblEnqDate.AutoSize = True
        Me.lblEnqDate.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqDate.Location = New System.Drawing.Point(189, 14)
        Me.lblEnqDate.Name = "lblEnqDate"
        Me.lblEnqDate.Size = New System.Drawing.Size(30, 13)
        Me.lblEnqDate.TabIndex = 64
        Me.lblEnqDate.Text = "Date"
        '
        'dtpNextFupDate
        '
        Me.dtpNextFupDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpNextFupDate.CustomFormat = ""
        Me.dtpNextFupDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpNextFupDate.Location = New System.Drawing.Point(563, 285)
        Me.dtpNextFupDate.Name = "dtpNextFupDate"
        Me.dtpNextFupDate.Size = New System.Drawing.Size(94, 21)
        Me.dtpNextFupDate.TabIndex = 29
        Me.dtpNextFupDate.Visible = False
        '
        'lblEnqTime
        '
        Me.lblEnqTime.AutoSize = True
        Me.lblEnqTime.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqTime.Location = New System.Drawing.Point(340, 15)
        Me.lblEnqTime.Name = "lblEnqTime"
        Me.lblEnqTime.Size = New System.Drawing.Size(29, 13)
        Me.lblEnqTime.TabIndex = 65
        Me.lblEnqTime.Text = "Time"
        '
        'btnRefreshRegion
        '
        Me.btnRefreshRegion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshRegion.Location = New System.Drawing.Point(373, 310)
        Me.btnRefreshRegion.Name = "btnRefreshRegion"
        Me.btnRefreshRegion.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshRegion.TabIndex = 16
        Me.btnRefreshRegion.Text = "R"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnRefreshRegion, "Refresh Region List")
        Me.btnRefreshRegion.UseVisualStyleBackColor = True
        '
        'dtpEnqTime
        '
        Me.dtpEnqTime.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpEnqTime.CustomFormat = "hh:mm tt"
        Me.dtpEnqTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnqTime.Location = New System.Drawing.Point(391, 10)
        Me.dtpEnqTime.Name = "dtpEnqTime"
        Me.dtpEnqTime.ShowUpDown = True
        Me.dtpEnqTime.Size = New System.Drawing.Size(74, 21)
        Me.dtpEnqTime.TabIndex = 34
        '
        'btnAddRegion
        '
        Me.btnAddRegion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddRegion.Location = New System.Drawing.Point(336, 310)
        Me.btnAddRegion.Name = "btnAddRegion"
        Me.btnAddRegion.Size = New System.Drawing.Size(30, 22)
        Me.btnAddRegion.TabIndex = 15
        Me.btnAddRegion.Text = "+"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnAddRegion, "Add Region")
        Me.btnAddRegion.UseVisualStyleBackColor = True
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(15, 56)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(43, 13)
        Me.lblName.TabIndex = 66
        Me.lblName.Text = "Name *"
        '
        'btnRefreshCustType
        '
        Me.btnRefreshCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshCustType.Location = New System.Drawing.Point(373, 286)
        Me.btnRefreshCustType.Name = "btnRefreshCustType"
        Me.btnRefreshCustType.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshCustType.TabIndex = 13
        Me.btnRefreshCustType.Text = "R"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnRefreshCustType, "Refresh Customer Type List")
        Me.btnRefreshCustType.UseVisualStyleBackColor = True
        '
        'dtpEnqDate
        '
        Me.dtpEnqDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpEnqDate.CustomFormat = ""
        Me.dtpEnqDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnqDate.Location = New System.Drawing.Point(225, 11)
        Me.dtpEnqDate.Name = "dtpEnqDate"
        Me.dtpEnqDate.Size = New System.Drawing.Size(93, 21)
        Me.dtpEnqDate.TabIndex = 33
        Me.tooltipMyNewEnq.SetToolTip(Me.dtpEnqDate, "Enter Enquiry Date")
        '
        'btnAddCustomerType
        '
        Me.btnAddCustomerType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCustomerType.Location = New System.Drawing.Point(337, 287)
        Me.btnAddCustomerType.Name = "btnAddCustomerType"
        Me.btnAddCustomerType.Size = New System.Drawing.Size(30, 22)
        Me.btnAddCustomerType.TabIndex = 12
        Me.btnAddCustomerType.Text = "+"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnAddCustomerType, "Add Customer Type")
        Me.btnAddCustomerType.UseVisualStyleBackColor = True
        '
        'txtEnquiryNo
        '
        Me.txtEnquiryNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnquiryNo.Location = New System.Drawing.Point(99, 11)
        Me.txtEnquiryNo.MaxLength = 10
        Me.txtEnquiryNo.Name = "txtEnquiryNo"
        Me.txtEnquiryNo.Size = New System.Drawing.Size(77, 21)
        Me.txtEnquiryNo.TabIndex = 32
        Me.tooltipMyNewEnq.SetToolTip(Me.txtEnquiryNo, "Enter Enquiry Number")
        '
        'cboRegion
        '
        Me.cboRegion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRegion.ForeColor = System.Drawing.Color.Black
        Me.cboRegion.FormattingEnabled = True
        Me.cboRegion.Location = New System.Drawing.Point(97, 312)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(220, 21)
        Me.cboRegion.TabIndex = 14
        Me.tooltipMyNewEnq.SetToolTip(Me.cboRegion, "Select Region")
        '
        'btnWww
        '
        Me.btnWww.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWww.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnWww.Location = New System.Drawing.Point(337, 257)
        Me.btnWww.Name = "btnWww"
        Me.btnWww.Size = New System.Drawing.Size(30, 22)
        Me.btnWww.TabIndex = 10
        Me.btnWww.Text = "..."
        Me.tooltipMyNewEnq.SetToolTip(Me.btnWww, "Goto website.")
        Me.btnWww.UseVisualStyleBackColor = True
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblRegion.Location = New System.Drawing.Point(15, 315)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblRegion.TabIndex = 91
        Me.lblRegion.Text = "Region"
        '
        'btnCustOpen
        '
        Me.btnCustOpen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustOpen.Location = New System.Drawing.Point(336, 52)
        Me.btnCustOpen.Name = "btnCustOpen"
        Me.btnCustOpen.Size = New System.Drawing.Size(29, 23)
        Me.btnCustOpen.TabIndex = 2
        Me.btnCustOpen.Text = "...."
        Me.btnCustOpen.UseVisualStyleBackColor = True
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Location = New System.Drawing.Point(15, 341)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(44, 13)
        Me.lblAmount.TabIndex = 88
        Me.lblAmount.Text = "Amount"
        '
        'btnEmail
        '
        Me.btnEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEmail.Location = New System.Drawing.Point(337, 230)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(30, 22)
        Me.btnEmail.TabIndex = 8
        Me.btnEmail.Text = "..."
        Me.tooltipMyNewEnq.SetToolTip(Me.btnEmail, "Click to send mail.")
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'cboCustType
        '
        Me.cboCustType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCustType.ForeColor = System.Drawing.Color.Black
        Me.cboCustType.FormattingEnabled = True
        Me.cboCustType.Location = New System.Drawing.Point(98, 286)
        Me.cboCustType.Name = "cboCustType"
        Me.cboCustType.Size = New System.Drawing.Size(219, 21)
        Me.cboCustType.TabIndex = 11
        Me.tooltipMyNewEnq.SetToolTip(Me.cboCustType, "Select Customer Type")
        '
        'lblCusname
        '
        Me.lblCusname.BackColor = System.Drawing.Color.Transparent
        Me.lblCusname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCusname.Location = New System.Drawing.Point(99, 33)
        Me.lblCusname.Name = "lblCusname"
        Me.lblCusname.Size = New System.Drawing.Size(219, 19)
        Me.lblCusname.TabIndex = 94
        '
        'lblCustType
        '
        Me.lblCustType.AutoSize = True
        Me.lblCustType.BackColor = System.Drawing.Color.Transparent
        Me.lblCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustType.Location = New System.Drawing.Point(15, 289)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Size = New System.Drawing.Size(77, 13)
        Me.lblCustType.TabIndex = 73
        Me.lblCustType.Text = "CustomerType"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(426, 236)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblStatus.TabIndex = 119
        Me.lblStatus.Text = "Status"
        '
        'lblPromoNo
        '
        Me.lblPromoNo.AutoSize = True
        Me.lblPromoNo.BackColor = System.Drawing.Color.Transparent
        Me.lblPromoNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromoNo.ForeColor = System.Drawing.Color.Black
        Me.lblPromoNo.Location = New System.Drawing.Point(761, 2)
        Me.lblPromoNo.Name = "lblPromoNo"
        Me.lblPromoNo.Size = New System.Drawing.Size(57, 13)
        Me.lblPromoNo.TabIndex = 105
        Me.lblPromoNo.Text = "Promo No."
        Me.lblPromoNo.Visible = False
        '
        'bntRefreshPriority
        '
        Me.bntRefreshPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntRefreshPriority.Location = New System.Drawing.Point(800, 80)
        Me.bntRefreshPriority.Name = "bntRefreshPriority"
        Me.bntRefreshPriority.Size = New System.Drawing.Size(30, 22)
        Me.bntRefreshPriority.TabIndex = 23
        Me.bntRefreshPriority.Text = "R"
        Me.tooltipMyNewEnq.SetToolTip(Me.bntRefreshPriority, "Refresh Priority List")
        Me.bntRefreshPriority.UseVisualStyleBackColor = True
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.BackColor = System.Drawing.Color.Transparent
        Me.lblSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSource.Location = New System.Drawing.Point(424, 56)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(40, 13)
        Me.lblSource.TabIndex = 101
        Me.lblSource.Text = "Source"
        '
        'btnAddPriority
        '
        Me.btnAddPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddPriority.Location = New System.Drawing.Point(764, 81)
        Me.btnAddPriority.Name = "btnAddPriority"
        Me.btnAddPriority.Size = New System.Drawing.Size(30, 22)
        Me.btnAddPriority.TabIndex = 22
        Me.btnAddPriority.Text = "+"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnAddPriority, "Add Priority")
        Me.btnAddPriority.UseVisualStyleBackColor = True
        '
        'cboSource
        '
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.ForeColor = System.Drawing.Color.Black
        Me.cboSource.FormattingEnabled = True
        Me.cboSource.Location = New System.Drawing.Point(561, 53)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(180, 21)
        Me.cboSource.TabIndex = 18
        Me.tooltipMyNewEnq.SetToolTip(Me.cboSource, "Select Source")
        '
        'cboPromoNo
        '
        Me.cboPromoNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPromoNo.ForeColor = System.Drawing.Color.Black
        Me.cboPromoNo.FormattingEnabled = True
        Me.cboPromoNo.Location = New System.Drawing.Point(824, -1)
        Me.cboPromoNo.Name = "cboPromoNo"
        Me.cboPromoNo.Size = New System.Drawing.Size(47, 21)
        Me.cboPromoNo.TabIndex = 107
        Me.tooltipMyNewEnq.SetToolTip(Me.cboPromoNo, "Select Promo Number")
        Me.cboPromoNo.Visible = False
        '
        'btnAddSource
        '
        Me.btnAddSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSource.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddSource.Location = New System.Drawing.Point(764, 52)
        Me.btnAddSource.Name = "btnAddSource"
        Me.btnAddSource.Size = New System.Drawing.Size(30, 21)
        Me.btnAddSource.TabIndex = 19
        Me.btnAddSource.Text = "+"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnAddSource, "Add Source")
        Me.btnAddSource.UseVisualStyleBackColor = True
        '
        'btnRefreshSource
        '
        Me.btnRefreshSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSource.Location = New System.Drawing.Point(800, 51)
        Me.btnRefreshSource.Name = "btnRefreshSource"
        Me.btnRefreshSource.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshSource.TabIndex = 20
        Me.btnRefreshSource.Text = "R"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnRefreshSource, "Refresh Source List")
        Me.btnRefreshSource.UseVisualStyleBackColor = True
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactPerson.Location = New System.Drawing.Point(15, 84)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(81, 13)
        Me.lblContactPerson.TabIndex = 67
        Me.lblContactPerson.Text = "Contact Person"
        '
        'cboPriority
        '
        Me.cboPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPriority.ForeColor = System.Drawing.Color.Black
        Me.cboPriority.FormattingEnabled = True
        Me.cboPriority.Location = New System.Drawing.Point(561, 82)
        Me.cboPriority.Name = "cboPriority"
        Me.cboPriority.Size = New System.Drawing.Size(180, 21)
        Me.cboPriority.TabIndex = 21
        Me.tooltipMyNewEnq.SetToolTip(Me.cboPriority, "Select Priority")
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelephone.Location = New System.Drawing.Point(15, 183)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(77, 13)
        Me.lblTelephone.TabIndex = 69
        Me.lblTelephone.Text = "Telephone No."
        '
        'txtRemarks
        '
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(562, 161)
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(179, 64)
        Me.txtRemarks.TabIndex = 26
        Me.tooltipMyNewEnq.SetToolTip(Me.txtRemarks, "Enter Remarks")
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.Location = New System.Drawing.Point(15, 209)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(57, 13)
        Me.lblMobile.TabIndex = 70
        Me.lblMobile.Text = "Mobile No."
        '
        'txtAttendedBy
        '
        Me.txtAttendedBy.ForeColor = System.Drawing.Color.Black
        Me.txtAttendedBy.Location = New System.Drawing.Point(561, 135)
        Me.txtAttendedBy.MaxLength = 50
        Me.txtAttendedBy.Name = "txtAttendedBy"
        Me.txtAttendedBy.Size = New System.Drawing.Size(180, 21)
        Me.txtAttendedBy.TabIndex = 25
        Me.tooltipMyNewEnq.SetToolTip(Me.txtAttendedBy, "Attended By")
        '
        'lblEmailId
        '
        Me.lblEmailId.AutoSize = True
        Me.lblEmailId.BackColor = System.Drawing.Color.Transparent
        Me.lblEmailId.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailId.Location = New System.Drawing.Point(15, 235)
        Me.lblEmailId.Name = "lblEmailId"
        Me.lblEmailId.Size = New System.Drawing.Size(45, 13)
        Me.lblEmailId.TabIndex = 71
        Me.lblEmailId.Text = "Email ID"
        '
        'txtReferredBy
        '
        Me.txtReferredBy.ForeColor = System.Drawing.Color.Black
        Me.txtReferredBy.Location = New System.Drawing.Point(561, 108)
        Me.txtReferredBy.MaxLength = 50
        Me.txtReferredBy.Name = "txtReferredBy"
        Me.txtReferredBy.Size = New System.Drawing.Size(180, 21)
        Me.txtReferredBy.TabIndex = 24
        Me.tooltipMyNewEnq.SetToolTip(Me.txtReferredBy, "Enter Referred By")
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lblWebsite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(15, 262)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(46, 13)
        Me.lblWebsite.TabIndex = 72
        Me.lblWebsite.Text = "Website"
        '
        'lblAttendedBy
        '
        Me.lblAttendedBy.AutoSize = True
        Me.lblAttendedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblAttendedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendedBy.Location = New System.Drawing.Point(425, 140)
        Me.lblAttendedBy.Name = "lblAttendedBy"
        Me.lblAttendedBy.Size = New System.Drawing.Size(67, 13)
        Me.lblAttendedBy.TabIndex = 102
        Me.lblAttendedBy.Text = "Attended By"
        '
        'txtContactPerson
        '
        Me.txtContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtContactPerson.Location = New System.Drawing.Point(99, 81)
        Me.txtContactPerson.MaxLength = 50
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(219, 21)
        Me.txtContactPerson.TabIndex = 3
        Me.tooltipMyNewEnq.SetToolTip(Me.txtContactPerson, "Enter Contact Person")
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.BackColor = System.Drawing.Color.Transparent
        Me.lblPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(424, 85)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(41, 13)
        Me.lblPriority.TabIndex = 103
        Me.lblPriority.Text = "Priority"
        '
        'txtAddress
        '
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(99, 107)
        Me.txtAddress.MaxLength = 255
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(219, 67)
        Me.txtAddress.TabIndex = 4
        Me.tooltipMyNewEnq.SetToolTip(Me.txtAddress, "Enter Address")
        '
        'lblReferredby
        '
        Me.lblReferredby.AutoSize = True
        Me.lblReferredby.BackColor = System.Drawing.Color.Transparent
        Me.lblReferredby.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferredby.Location = New System.Drawing.Point(424, 111)
        Me.lblReferredby.Name = "lblReferredby"
        Me.lblReferredby.Size = New System.Drawing.Size(65, 13)
        Me.lblReferredby.TabIndex = 104
        Me.lblReferredby.Text = "Referred By"
        '
        'txtTelNo
        '
        Me.txtTelNo.ForeColor = System.Drawing.Color.Black
        Me.txtTelNo.Location = New System.Drawing.Point(99, 178)
        Me.txtTelNo.MaxLength = 255
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Size = New System.Drawing.Size(219, 21)
        Me.txtTelNo.TabIndex = 5
        Me.tooltipMyNewEnq.SetToolTip(Me.txtTelNo, "Enter Telephone Number")
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.Location = New System.Drawing.Point(426, 164)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 106
        Me.lblRemarks.Text = "Remarks"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtMobileNo.Location = New System.Drawing.Point(99, 204)
        Me.txtMobileNo.MaxLength = 255
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(219, 21)
        Me.txtMobileNo.TabIndex = 6
        Me.tooltipMyNewEnq.SetToolTip(Me.txtMobileNo, "Enter Mobile Number")
        '
        'txtEmailId
        '
        Me.txtEmailId.ForeColor = System.Drawing.Color.Black
        Me.txtEmailId.Location = New System.Drawing.Point(99, 230)
        Me.txtEmailId.MaxLength = 255
        Me.txtEmailId.Name = "txtEmailId"
        Me.txtEmailId.Size = New System.Drawing.Size(219, 21)
        Me.txtEmailId.TabIndex = 7
        Me.tooltipMyNewEnq.SetToolTip(Me.txtEmailId, "Enter Email ID")
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(15, 112)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblAddress.TabIndex = 68
        Me.lblAddress.Text = "Address"
        '
        'txtWebsite
        '
        Me.txtWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtWebsite.Location = New System.Drawing.Point(99, 257)
        Me.txtWebsite.MaxLength = 50
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(219, 21)
        Me.txtWebsite.TabIndex = 9
        Me.tooltipMyNewEnq.SetToolTip(Me.txtWebsite, "Enter Website")
        '
        'utpcTeam
        '
        Me.utpcTeam.Controls.Add(Me.grdProductDetail)
        Me.utpcTeam.Controls.Add(Me.lblProductDetails)
        Me.utpcTeam.Controls.Add(Me.btnProdAdd)
        Me.utpcTeam.Controls.Add(Me.btnProdDelete)
        Me.utpcTeam.Controls.Add(Me.btnProdEdit)
        Me.utpcTeam.Location = New System.Drawing.Point(-10000, -10000)
        Me.utpcTeam.Name = "utpcTeam"
        Me.utpcTeam.Size = New System.Drawing.Size(893, 397)
        '
        'grdProductDetail
        '
        Me.grdProductDetail.AllowUserToAddRows = False
        Me.grdProductDetail.AllowUserToDeleteRows = False
        Me.grdProductDetail.AllowUserToOrderColumns = True
        Me.grdProductDetail.AllowUserToResizeColumns = False
        Me.grdProductDetail.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProductDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdProductDetail.BackgroundColor = System.Drawing.Color.White
        Me.grdProductDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProductDetail.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProductDetail.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdProductDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProductDetail.ContextMenuStrip = Me.ContextMenuProduct
        Me.grdProductDetail.EnableHeadersVisualStyles = False
        Me.grdProductDetail.GridColor = System.Drawing.Color.Gray
        Me.grdProductDetail.Location = New System.Drawing.Point(17, 40)
        Me.grdProductDetail.MultiSelect = False
        Me.grdProductDetail.Name = "grdProductDetail"
        Me.grdProductDetail.ReadOnly = True
        Me.grdProductDetail.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProductDetail.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdProductDetail.RowTemplate.Height = 18
        Me.grdProductDetail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProductDetail.Size = New System.Drawing.Size(462, 231)
        Me.grdProductDetail.TabIndex = 602
        Me.grdProductDetail.TabStop = False
        '
        'ContextMenuProduct
        '
        Me.ContextMenuProduct.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAdd, Me.tsmEdit, Me.tsmDelete})
        Me.ContextMenuProduct.Name = "ContextMenuProduct"
        Me.ContextMenuProduct.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuProduct.Size = New System.Drawing.Size(117, 70)
        '
        'tsmAdd
        '
        Me.tsmAdd.ForeColor = System.Drawing.Color.Black
        Me.tsmAdd.Name = "tsmAdd"
        Me.tsmAdd.Size = New System.Drawing.Size(116, 22)
        Me.tsmAdd.Text = "Add"
        '
        'tsmEdit
        '
        Me.tsmEdit.ForeColor = System.Drawing.Color.Black
        Me.tsmEdit.Name = "tsmEdit"
        Me.tsmEdit.Size = New System.Drawing.Size(116, 22)
        Me.tsmEdit.Text = "Edit"
        '
        'tsmDelete
        '
        Me.tsmDelete.ForeColor = System.Drawing.Color.Black
        Me.tsmDelete.Name = "tsmDelete"
        Me.tsmDelete.Size = New System.Drawing.Size(116, 22)
        Me.tsmDelete.Text = "Delete"
        '
        'lblProductDetails
        '
        Me.lblProductDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblProductDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductDetails.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblProductDetails.Location = New System.Drawing.Point(17, 19)
        Me.lblProductDetails.Name = "lblProductDetails"
        Me.lblProductDetails.Size = New System.Drawing.Size(462, 18)
        Me.lblProductDetails.TabIndex = 38
        Me.lblProductDetails.Text = "Product Details"
        '
        'btnProdAdd
        '
        Me.btnProdAdd.ForeColor = System.Drawing.Color.Black
        Me.btnProdAdd.Location = New System.Drawing.Point(485, 86)
        Me.btnProdAdd.Name = "btnProdAdd"
        Me.btnProdAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnProdAdd.TabIndex = 1
        Me.btnProdAdd.Text = "Add"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnProdAdd, "Add Product")
        Me.btnProdAdd.UseVisualStyleBackColor = True
        '
        'btnProdDelete
        '
        Me.btnProdDelete.ForeColor = System.Drawing.Color.Black
        Me.btnProdDelete.Location = New System.Drawing.Point(485, 144)
        Me.btnProdDelete.Name = "btnProdDelete"
        Me.btnProdDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnProdDelete.TabIndex = 3
        Me.btnProdDelete.Text = "Delete"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnProdDelete, "Delete Product")
        Me.btnProdDelete.UseVisualStyleBackColor = True
        '
        'btnProdEdit
        '
        Me.btnProdEdit.ForeColor = System.Drawing.Color.Black
        Me.btnProdEdit.Location = New System.Drawing.Point(485, 115)
        Me.btnProdEdit.Name = "btnProdEdit"
        Me.btnProdEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnProdEdit.TabIndex = 2
        Me.btnProdEdit.Text = "Edit"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnProdEdit, "Edit Product Detail")
        Me.btnProdEdit.UseVisualStyleBackColor = True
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
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(893, 397)
        '
        'btnDeleteFile
        '
        Me.btnDeleteFile.Location = New System.Drawing.Point(485, 147)
        Me.btnDeleteFile.Name = "btnDeleteFile"
        Me.btnDeleteFile.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteFile.TabIndex = 3
        Me.btnDeleteFile.Text = "Delete"
        Me.btnDeleteFile.UseVisualStyleBackColor = True
        '
        'grdAttachment
        '
        Me.grdAttachment.AllowUserToAddRows = False
        Me.grdAttachment.AllowUserToDeleteRows = False
        Me.grdAttachment.AllowUserToResizeRows = False
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdAttachment.BackgroundColor = System.Drawing.Color.White
        Me.grdAttachment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttachment.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdAttachment.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAttachment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdAttachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAttachment.EnableHeadersVisualStyles = False
        Me.grdAttachment.GridColor = System.Drawing.Color.Gray
        Me.grdAttachment.Location = New System.Drawing.Point(17, 40)
        Me.grdAttachment.MultiSelect = False
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdAttachment.RowTemplate.Height = 18
        Me.grdAttachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttachment.Size = New System.Drawing.Size(462, 231)
        Me.grdAttachment.TabIndex = 71
        '
        'btnAddFile
        '
        Me.btnAddFile.Location = New System.Drawing.Point(485, 118)
        Me.btnAddFile.Name = "btnAddFile"
        Me.btnAddFile.Size = New System.Drawing.Size(75, 23)
        Me.btnAddFile.TabIndex = 2
        Me.btnAddFile.Text = "Add"
        Me.btnAddFile.UseVisualStyleBackColor = True
        '
        'lblAttDetails
        '
        Me.lblAttDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblAttDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttDetails.Location = New System.Drawing.Point(17, 19)
        Me.lblAttDetails.Name = "lblAttDetails"
        Me.lblAttDetails.Size = New System.Drawing.Size(343, 18)
        Me.lblAttDetails.TabIndex = 75
        Me.lblAttDetails.Text = "Attachment Details"
        '
        'btnViewFile
        '
        Me.btnViewFile.Location = New System.Drawing.Point(485, 89)
        Me.btnViewFile.Name = "btnViewFile"
        Me.btnViewFile.Size = New System.Drawing.Size(75, 23)
        Me.btnViewFile.TabIndex = 1
        Me.btnViewFile.Text = "View File"
        Me.btnViewFile.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.btnDeleteLink)
        Me.UltraTabPageControl2.Controls.Add(Me.grdLink)
        Me.UltraTabPageControl2.Controls.Add(Me.btnAddLink)
        Me.UltraTabPageControl2.Controls.Add(Me.lblLinkDetails)
        Me.UltraTabPageControl2.Controls.Add(Me.btnViewLink)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(893, 397)
        '
        'btnDeleteLink
        '
        Me.btnDeleteLink.Location = New System.Drawing.Point(485, 149)
        Me.btnDeleteLink.Name = "btnDeleteLink"
        Me.btnDeleteLink.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteLink.TabIndex = 3
        Me.btnDeleteLink.Text = "Delete"
        Me.btnDeleteLink.UseVisualStyleBackColor = True
        '
        'grdLink
        '
        Me.grdLink.AllowUserToAddRows = False
        Me.grdLink.AllowUserToDeleteRows = False
        Me.grdLink.AllowUserToResizeRows = False
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLink.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grdLink.BackgroundColor = System.Drawing.Color.White
        Me.grdLink.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLink.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLink.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLink.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdLink.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLink.EnableHeadersVisualStyles = False
        Me.grdLink.GridColor = System.Drawing.Color.Gray
        Me.grdLink.Location = New System.Drawing.Point(17, 40)
        Me.grdLink.MultiSelect = False
        Me.grdLink.Name = "grdLink"
        Me.grdLink.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLink.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdLink.RowTemplate.Height = 18
        Me.grdLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLink.Size = New System.Drawing.Size(462, 231)
        Me.grdLink.TabIndex = 76
        '
        'btnAddLink
        '
        Me.btnAddLink.Location = New System.Drawing.Point(485, 120)
        Me.btnAddLink.Name = "btnAddLink"
        Me.btnAddLink.Size = New System.Drawing.Size(75, 23)
        Me.btnAddLink.TabIndex = 2
        Me.btnAddLink.Text = "Add"
        Me.btnAddLink.UseVisualStyleBackColor = True
        '
        'lblLinkDetails
        '
        Me.lblLinkDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblLinkDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkDetails.Location = New System.Drawing.Point(17, 19)
        Me.lblLinkDetails.Name = "lblLinkDetails"
        Me.lblLinkDetails.Size = New System.Drawing.Size(343, 18)
        Me.lblLinkDetails.TabIndex = 80
        Me.lblLinkDetails.Text = "Link Details"
        '
        'btnViewLink
        '
        Me.btnViewLink.Location = New System.Drawing.Point(485, 91)
        Me.btnViewLink.Name = "btnViewLink"
        Me.btnViewLink.Size = New System.Drawing.Size(75, 23)
        Me.btnViewLink.TabIndex = 1
        Me.btnViewLink.Text = "View File"
        Me.btnViewLink.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.btnDeleteFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.grdFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.btnAddFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.lblFTPDetails)
        Me.UltraTabPageControl3.Controls.Add(Me.btnViewFTP)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(893, 397)
        '
        'btnDeleteFTP
        '
        Me.btnDeleteFTP.Location = New System.Drawing.Point(485, 138)
        Me.btnDeleteFTP.Name = "btnDeleteFTP"
        Me.btnDeleteFTP.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteFTP.TabIndex = 3
        Me.btnDeleteFTP.Text = "Delete"
        Me.btnDeleteFTP.UseVisualStyleBackColor = True
        '
        'grdFTP
        '
        Me.grdFTP.AllowUserToAddRows = False
        Me.grdFTP.AllowUserToDeleteRows = False
        Me.grdFTP.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdFTP.BackgroundColor = System.Drawing.Color.White
        Me.grdFTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFTP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFTP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFTP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdFTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFTP.EnableHeadersVisualStyles = False
        Me.grdFTP.GridColor = System.Drawing.Color.Gray
        Me.grdFTP.Location = New System.Drawing.Point(17, 40)
        Me.grdFTP.MultiSelect = False
        Me.grdFTP.Name = "grdFTP"
        Me.grdFTP.RowHeadersVisible = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdFTP.RowTemplate.Height = 18
        Me.grdFTP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFTP.Size = New System.Drawing.Size(462, 231)
        Me.grdFTP.TabIndex = 81
        '
        'btnAddFTP
        '
        Me.btnAddFTP.Location = New System.Drawing.Point(485, 109)
        Me.btnAddFTP.Name = "btnAddFTP"
        Me.btnAddFTP.Size = New System.Drawing.Size(75, 23)
        Me.btnAddFTP.TabIndex = 2
        Me.btnAddFTP.Text = "Add"
        Me.btnAddFTP.UseVisualStyleBackColor = True
        '
        'lblFTPDetails
        '
        Me.lblFTPDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblFTPDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFTPDetails.Location = New System.Drawing.Point(17, 19)
        Me.lblFTPDetails.Name = "lblFTPDetails"
        Me.lblFTPDetails.Size = New System.Drawing.Size(343, 18)
        Me.lblFTPDetails.TabIndex = 85
        Me.lblFTPDetails.Text = "Attachment (S)  Details"
        '
        'btnViewFTP
        '
        Me.btnViewFTP.Location = New System.Drawing.Point(485, 80)
        Me.btnViewFTP.Name = "btnViewFTP"
        Me.btnViewFTP.Size = New System.Drawing.Size(75, 23)
        Me.btnViewFTP.TabIndex = 1
        Me.btnViewFTP.Text = "View File"
        Me.btnViewFTP.UseVisualStyleBackColor = True
        '
        'cboSRegion
        '
        Me.cboSRegion.ForeColor = System.Drawing.Color.Black
        Me.cboSRegion.FormattingEnabled = True
        Me.cboSRegion.Location = New System.Drawing.Point(107, 233)
        Me.cboSRegion.MaxLength = 30
        Me.cboSRegion.Name = "cboSRegion"
        Me.cboSRegion.Size = New System.Drawing.Size(189, 21)
        Me.cboSRegion.TabIndex = 9
        Me.tooltipMyNewEnq.SetToolTip(Me.cboSRegion, "Select Region")
        '
        'cboSCustomerType
        '
        Me.cboSCustomerType.ForeColor = System.Drawing.Color.Black
        Me.cboSCustomerType.FormattingEnabled = True
        Me.cboSCustomerType.Location = New System.Drawing.Point(107, 202)
        Me.cboSCustomerType.Name = "cboSCustomerType"
        Me.cboSCustomerType.Size = New System.Drawing.Size(189, 21)
        Me.cboSCustomerType.TabIndex = 8
        Me.tooltipMyNewEnq.SetToolTip(Me.cboSCustomerType, "Select Customer Type")
        '
        'UltraExpandableGroupBoxPanel2
        '
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSRegion)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSCustomerType)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSWebsite)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSEmailID)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSMobileNo)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSTelephone)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSAddress)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSCPName)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSName)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnShowAll)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.btnSerach)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSRegion)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSCusType)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label9)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSEmail)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSMobNo)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label5)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label3)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label2)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label1)
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(310, 324)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel2.Visible = False
        '
        'txtSWebsite
        '
        Me.txtSWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtSWebsite.Location = New System.Drawing.Point(107, 173)
        Me.txtSWebsite.MaxLength = 50
        Me.txtSWebsite.Name = "txtSWebsite"
        Me.txtSWebsite.Size = New System.Drawing.Size(189, 21)
        Me.txtSWebsite.TabIndex = 7
        Me.tooltipMyNewEnq.SetToolTip(Me.txtSWebsite, "Enter Website")
        '
        'txtSEmailID
        '
        Me.txtSEmailID.ForeColor = System.Drawing.Color.Black
        Me.txtSEmailID.Location = New System.Drawing.Point(107, 146)
        Me.txtSEmailID.MaxLength = 50
        Me.txtSEmailID.Name = "txtSEmailID"
        Me.txtSEmailID.Size = New System.Drawing.Size(189, 21)
        Me.txtSEmailID.TabIndex = 6
        Me.tooltipMyNewEnq.SetToolTip(Me.txtSEmailID, "Enter Email ID")
        '
        'txtSMobileNo
        '
        Me.txtSMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtSMobileNo.Location = New System.Drawing.Point(107, 119)
        Me.txtSMobileNo.MaxLength = 50
        Me.txtSMobileNo.Name = "txtSMobileNo"
        Me.txtSMobileNo.Size = New System.Drawing.Size(189, 21)
        Me.txtSMobileNo.TabIndex = 5
        Me.tooltipMyNewEnq.SetToolTip(Me.txtSMobileNo, "Enter Mobile Number")
        '
        'txtSTelephone
        '
        Me.txtSTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtSTelephone.Location = New System.Drawing.Point(107, 92)
        Me.txtSTelephone.MaxLength = 50
        Me.txtSTelephone.Name = "txtSTelephone"
        Me.txtSTelephone.Size = New System.Drawing.Size(189, 21)
        Me.txtSTelephone.TabIndex = 4
        Me.tooltipMyNewEnq.SetToolTip(Me.txtSTelephone, "Enter Telephone")
        '
        'txtSAddress
        '
        Me.txtSAddress.ForeColor = System.Drawing.Color.Black
        Me.txtSAddress.Location = New System.Drawing.Point(107, 65)
        Me.txtSAddress.MaxLength = 255
        Me.txtSAddress.Name = "txtSAddress"
        Me.txtSAddress.Size = New System.Drawing.Size(189, 21)
        Me.txtSAddress.TabIndex = 3
        Me.tooltipMyNewEnq.SetToolTip(Me.txtSAddress, "Enter Address")
        '
        'txtSCPName
        '
        Me.txtSCPName.ForeColor = System.Drawing.Color.Black
        Me.txtSCPName.Location = New System.Drawing.Point(107, 38)
        Me.txtSCPName.MaxLength = 50
        Me.txtSCPName.Name = "txtSCPName"
        Me.txtSCPName.Size = New System.Drawing.Size(189, 21)
        Me.txtSCPName.TabIndex = 2
        Me.tooltipMyNewEnq.SetToolTip(Me.txtSCPName, "Enter Contact Person")
        '
        'txtSName
        '
        Me.txtSName.ForeColor = System.Drawing.Color.Black
        Me.txtSName.Location = New System.Drawing.Point(107, 12)
        Me.txtSName.MaxLength = 100
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(189, 21)
        Me.txtSName.TabIndex = 1
        Me.tooltipMyNewEnq.SetToolTip(Me.txtSName, "Enter Customer Name")
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(221, 280)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 11
        Me.btnShowAll.Text = "Show All"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnShowAll, "Show All")
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSerach
        '
        Me.btnSerach.Location = New System.Drawing.Point(107, 280)
        Me.btnSerach.Name = "btnSerach"
        Me.btnSerach.Size = New System.Drawing.Size(75, 23)
        Me.btnSerach.TabIndex = 10
        Me.btnSerach.Text = "Search"
        Me.tooltipMyNewEnq.SetToolTip(Me.btnSerach, "Search")
        Me.btnSerach.UseVisualStyleBackColor = True
        '
        'lblSRegion
        '
        Me.lblSRegion.AutoSize = True
        Me.lblSRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblSRegion.Location = New System.Drawing.Point(16, 236)
        Me.lblSRegion.Name = "lblSRegion"
        Me.lblSRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblSRegion.TabIndex = 8
        Me.lblSRegion.Text = "Region"
        '
        'lblSCusType
        '
        Me.lblSCusType.AutoSize = True
        Me.lblSCusType.BackColor = System.Drawing.Color.Transparent
        Me.lblSCusType.Location = New System.Drawing.Point(16, 210)
        Me.lblSCusType.Name = "lblSCusType"
        Me.lblSCusType.Size = New System.Drawing.Size(80, 13)
        Me.lblSCusType.TabIndex = 7
        Me.lblSCusType.Text = "Customer Type"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(16, 181)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Website"
        '
        'lblSEmail
        '
        Me.lblSEmail.AutoSize = True
        Me.lblSEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblSEmail.Location = New System.Drawing.Point(16, 154)
        Me.lblSEmail.Name = "lblSEmail"
        Me.lblSEmail.Size = New System.Drawing.Size(45, 13)
        Me.lblSEmail.TabIndex = 5
        Me.lblSEmail.Text = "Email ID"
        '
        'lblSMobNo
        '
        Me.lblSMobNo.AutoSize = True
        Me.lblSMobNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSMobNo.Location = New System.Drawing.Point(16, 127)
        Me.lblSMobNo.Name = "lblSMobNo"
        Me.lblSMobNo.Size = New System.Drawing.Size(57, 13)
        Me.lblSMobNo.TabIndex = 4
        Me.lblSMobNo.Text = "Mobile No."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(16, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Telephone"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(16, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(16, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Contact Person"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(16, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'lblNewEnquiry
        '
        Me.lblNewEnquiry.BackColor = System.Drawing.Color.Transparent
        Me.lblNewEnquiry.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewEnquiry.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblNewEnquiry.Location = New System.Drawing.Point(670, 138)
        Me.lblNewEnquiry.Name = "lblNewEnquiry"
        Me.lblNewEnquiry.Size = New System.Drawing.Size(260, 18)
        Me.lblNewEnquiry.TabIndex = 603
        Me.lblNewEnquiry.Text = "Enquiry List"
        Me.lblNewEnquiry.Visible = False
        '
        'SearchBox
        '
        Appearance21.BackColor = System.Drawing.Color.White
        Appearance21.BackColor2 = System.Drawing.Color.White
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.BorderColor = System.Drawing.Color.Silver
        Me.SearchBox.Appearance = Appearance21
        Appearance22.BackColor = System.Drawing.Color.White
        Appearance22.BackColor2 = System.Drawing.Color.White
        Appearance22.BorderColor = System.Drawing.Color.Silver
        Me.SearchBox.ContentAreaAppearance = Appearance22
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.SearchBox.Expanded = False
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(316, 346)
        Me.SearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Far
        Me.SearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.SearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance11.BorderColor = System.Drawing.Color.DarkGray
        Appearance11.ForeColor = System.Drawing.Color.Black
        Me.SearchBox.HeaderAppearance = Appearance11
        Me.SearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.TwoColor
        Me.SearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.Color.DarkGray
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderCollapsedAppearance = Appearance12
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance15.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance15.BorderColor = System.Drawing.Color.DarkGray
        Appearance15.FontData.BoldAsString = "False"
        Appearance15.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderExpandedAppearance = Appearance15
        Appearance13.ForeColor = System.Drawing.Color.Gainsboro
        Me.SearchBox.HeaderHotTrackingAppearance = Appearance13
        Me.SearchBox.Location = New System.Drawing.Point(673, 101)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(316, 28)
        Me.SearchBox.TabIndex = 1000
        Me.SearchBox.Text = "Search"
        Me.SearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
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
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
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
        'grdMyEnquiry
        '
        Me.grdMyEnquiry.AllowUserToAddRows = False
        Me.grdMyEnquiry.AllowUserToDeleteRows = False
        Me.grdMyEnquiry.AllowUserToOrderColumns = True
        Me.grdMyEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMyEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdMyEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdMyEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMyEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grdMyEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMyEnquiry.EnableHeadersVisualStyles = False
        Me.grdMyEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdMyEnquiry.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdMyEnquiry.Location = New System.Drawing.Point(33, 101)
        Me.grdMyEnquiry.MultiSelect = False
        Me.grdMyEnquiry.Name = "grdMyEnquiry"
        Me.grdMyEnquiry.ReadOnly = True
        Me.grdMyEnquiry.RowHeadersVisible = False
        Me.grdMyEnquiry.RowHeadersWidth = 15
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMyEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grdMyEnquiry.RowTemplate.Height = 18
        Me.grdMyEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMyEnquiry.Size = New System.Drawing.Size(631, 183)
        Me.grdMyEnquiry.TabIndex = 602
        Me.grdMyEnquiry.TabStop = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 36)
        Me.ToolStripSeparator7.Visible = False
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
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnDelete, Me.ToolStripSeparator7, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(989, 36)
        Me.TlStrip.TabIndex = 601
        Me.TlStrip.Text = "ToolStrip"
        '
        'ErrNewEnquiry
        '
        Me.ErrNewEnquiry.ContainerControl = Me
        '
        'contextmenuNameCase
        '
        Me.contextmenuNameCase.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripUpperCase, Me.toolstripLowerCase, Me.toolstripProperCase})
        Me.contextmenuNameCase.Name = "contextmenuCase"
        Me.contextmenuNameCase.Size = New System.Drawing.Size(145, 70)
        '
        'toolstripUpperCase
        '
        Me.toolstripUpperCase.Name = "toolstripUpperCase"
        Me.toolstripUpperCase.Size = New System.Drawing.Size(144, 22)
        Me.toolstripUpperCase.Text = "Upper Case"
        '
        'toolstripLowerCase
        '
        Me.toolstripLowerCase.Name = "toolstripLowerCase"
        Me.toolstripLowerCase.Size = New System.Drawing.Size(144, 22)
        Me.toolstripLowerCase.Text = "Lower Case"
        '
        'toolstripProperCase
        '
        Me.toolstripProperCase.Name = "toolstripProperCase"
        Me.toolstripProperCase.Size = New System.Drawing.Size(144, 22)
        Me.toolstripProperCase.Text = "Proper Case"
        '
        'contxtMenuCPCase
        '
        Me.contxtMenuCPCase.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolstripCPuppercase, Me.toolstripCpLowercase, Me.toolstripCpPropercase})
        Me.contxtMenuCPCase.Name = "contextmenuCase"
        Me.contxtMenuCPCase.Size = New System.Drawing.Size(145, 70)
        '
        'toolstripCPuppercase
        '
        Me.toolstripCPuppercase.Name = "toolstripCPuppercase"
        Me.toolstripCPuppercase.Size = New System.Drawing.Size(144, 22)
        Me.toolstripCPuppercase.Text = "Upper Case"
        '
        'toolstripCpLowercase
        '
        Me.toolstripCpLowercase.Name = "toolstripCpLowercase"
        Me.toolstripCpLowercase.Size = New System.Drawing.Size(144, 22)
        Me.toolstripCpLowercase.Text = "Lower Case"
        '
        'toolstripCpPropercase
        '
        Me.toolstripCpPropercase.Name = "toolstripCpPropercase"
        Me.toolstripCpPropercase.Size = New System.Drawing.Size(144, 22)
        Me.toolstripCpPropercase.Text = "Proper Case"
        '
        'lblEnqTotal
        '
        Me.lblEnqTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqTotal.ForeColor = System.Drawing.Color.Red
        Me.lblEnqTotal.Location = New System.Drawing.Point(487, 289)
        Me.lblEnqTotal.Name = "lblEnqTotal"
        Me.lblEnqTotal.Size = New System.Drawing.Size(176, 15)
        Me.lblEnqTotal.TabIndex = 607
        Me.lblEnqTotal.Text = "Trial Version Total : 0/10"
        Me.lblEnqTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tooltipMyNewEnq
        '
        Me.tooltipMyNewEnq.ForeColor = System.Drawing.Color.Black
        '
        'utcMyEnquiry
        '
        Appearance19.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance19.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance19.BorderColor = System.Drawing.Color.White
        Appearance19.FontData.BoldAsString = "False"
        Appearance19.ForeColor = System.Drawing.Color.White
        Me.utcMyEnquiry.ActiveTabAppearance = Appearance19
        Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance18.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance18.FontData.BoldAsString = "False"
        Appearance18.FontData.SizeInPoints = 8.0!
        Appearance18.ForeColor = System.Drawing.Color.White
        Me.utcMyEnquiry.Appearance = Appearance18
        Appearance24.BackColor = System.Drawing.Color.White
        Me.utcMyEnquiry.ClientAreaAppearance = Appearance24
        Me.utcMyEnquiry.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcMyEnquiry.Controls.Add(Me.utpcGeneral)
        Me.utcMyEnquiry.Controls.Add(Me.utpcTeam)
        Me.utcMyEnquiry.Controls.Add(Me.UltraTabPageControl1)
        Me.utcMyEnquiry.Controls.Add(Me.UltraTabPageControl2)
        Me.utcMyEnquiry.Controls.Add(Me.UltraTabPageControl3)
        Appearance25.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcMyEnquiry.HotTrackAppearance = Appearance25
        Me.utcMyEnquiry.Location = New System.Drawing.Point(33, 289)
        Me.utcMyEnquiry.Name = "utcMyEnquiry"
        Appearance23.FontData.BoldAsString = "False"
        Appearance23.ForeColor = System.Drawing.Color.Black
        Me.utcMyEnquiry.SelectedTabAppearance = Appearance23
        Me.utcMyEnquiry.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcMyEnquiry.Size = New System.Drawing.Size(895, 420)
        Me.utcMyEnquiry.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Appearance16.BackColor = System.Drawing.Color.White
        Me.utcMyEnquiry.TabHeaderAreaAppearance = Appearance16
        Me.utcMyEnquiry.TabIndex = 1001
        Me.utcMyEnquiry.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab1.TabPage = Me.utpcGeneral
        UltraTab1.Text = "Enquiry Details"
        UltraTab2.TabPage = Me.utpcTeam
        UltraTab2.Text = "Product Details"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Attachment"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Link"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Attachment (S)"
        Me.utcMyEnquiry.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(893, 397)
        '
        'ugbDetails
        '
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance17
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance14
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(989, 58)
        Me.ugbDetails.TabIndex = 1002
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(667, 23)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(334, 18)
        Me.lblDisplay.TabIndex = 672
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(141, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(62, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "List"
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
        Me.lblEmo.Size = New System.Drawing.Size(118, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Enquiry"
        '
        'frmMyNewEnquiry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblEnqTotal)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.utcMyEnquiry)
        Me.Controls.Add(Me.grdMyEnquiry)
        Me.Controls.Add(Me.lblNewEnquiry)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmMyNewEnquiry"
        Me.ShowInTaskbar = False
        Me.Text = "My Enquiry"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.utpcGeneral.ResumeLayout(False)
        Me.utpcGeneral.PerformLayout()
        Me.utpcTeam.ResumeLayout(False)
        CType(Me.grdProductDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuProduct.ResumeLayout(False)
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.grdAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.grdLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.grdFTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExpandableGroupBoxPanel2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.PerformLayout()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        CType(Me.grdMyEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.ErrNewEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.contextmenuNameCase.ResumeLayout(False)
        Me.contxtMenuCPCase.ResumeLayout(False)
        CType(Me.utcMyEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcMyEnquiry.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
