<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewEnquiry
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
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.utpcGeneral = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnWww = New System.Windows.Forms.Button()
        Me.lblEnquiryNo = New System.Windows.Forms.Label()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.lblEnqDate = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.lblEnqTime = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnRefreshRegion = New System.Windows.Forms.Button()
        Me.bntRefreshPriority = New System.Windows.Forms.Button()
        Me.btnAddRegion = New System.Windows.Forms.Button()
        Me.lblContactPerson = New System.Windows.Forms.Label()
        Me.btnCustomerRefresh = New System.Windows.Forms.Button()
        Me.btnAddPriority = New System.Windows.Forms.Button()
        Me.btnAddCustomerType = New System.Windows.Forms.Button()
        Me.dtpEnqDate = New System.Windows.Forms.DateTimePicker()
        Me.cboPromoNo = New System.Windows.Forms.ComboBox()
        Me.btnRefreshSource = New System.Windows.Forms.Button()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.txtEnquiryNo = New System.Windows.Forms.TextBox()
        Me.lblPromoNo = New System.Windows.Forms.Label()
        Me.btnAddSource = New System.Windows.Forms.Button()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.txtContactPerson = New System.Windows.Forms.TextBox()
        Me.cboRegion = New System.Windows.Forms.ComboBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblRegion = New System.Windows.Forms.Label()
        Me.btnCustOpen = New System.Windows.Forms.Button()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.cboCustType = New System.Windows.Forms.ComboBox()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.lblCusname = New System.Windows.Forms.Label()
        Me.txtEmailId = New System.Windows.Forms.TextBox()
        Me.cboSource = New System.Windows.Forms.ComboBox()
        Me.txtMobileNo = New System.Windows.Forms.TextBox()
        Me.dtpEnqTime = New System.Windows.Forms.DateTimePicker()
        Me.txtTelNo = New System.Windows.Forms.TextBox()
        Me.cboPriority = New System.Windows.Forms.ComboBox()
        Me.lblCustType = New System.Windows.Forms.Label()
        Me.lblReferredby = New System.Windows.Forms.Label()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.lblEmailId = New System.Windows.Forms.Label()
        Me.txtAttendedBy = New System.Windows.Forms.TextBox()
        Me.lblMobile = New System.Windows.Forms.Label()
        Me.lblSource = New System.Windows.Forms.Label()
        Me.lblTelephone = New System.Windows.Forms.Label()
        Me.txtReferredBy = New System.Windows.Forms.TextBox()
        Me.lblAttendedBy = New System.Windows.Forms.Label()
        Me.utpcTeam = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdProductDetail = New System.Windows.Forms.DataGridView()
        Me.ContextMenuProduct = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblProductDetails = New System.Windows.Forms.Label()
        Me.btnProdAdd = New System.Windows.Forms.Button()
        Me.btnProdDelete = New System.Windows.Forms.Button()
        Me.btnProdEdit = New System.Windows.Forms.Button()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnDeleteFile = New System.Windows.Forms.Button()
        Me.grdAttachment = New System.Windows.Forms.DataGridView()
        Me.btnAddFile = New System.Windows.Forms.Button()
        Me.lblAttDetails = New System.Windows.Forms.Label()
        Me.btnViewFile = New System.Windows.Forms.Button()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnDeleteLink = New System.Windows.Forms.Button()
        Me.lblLinkDetails = New System.Windows.Forms.Label()
        Me.btnAddLink = New System.Windows.Forms.Button()
        Me.grdLink = New System.Windows.Forms.DataGridView()
        Me.btnViewLink = New System.Windows.Forms.Button()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.btnDeleteFTP = New System.Windows.Forms.Button()
        Me.lblFTPDetails = New System.Windows.Forms.Label()
        Me.btnAddFTP = New System.Windows.Forms.Button()
        Me.grdFTP = New System.Windows.Forms.DataGridView()
        Me.btnViewFTP = New System.Windows.Forms.Button()
        Me.TlStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.grdNewEnquiry = New System.Windows.Forms.DataGridView()
        Me.ErrNewEnquiry = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SearchBox = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.cboSRegion = New System.Windows.Forms.ComboBox()
        Me.cboSCustomerType = New System.Windows.Forms.ComboBox()
        Me.txtSWebsite = New System.Windows.Forms.TextBox()
        Me.txtSEmailID = New System.Windows.Forms.TextBox()
        Me.txtSMobileNo = New System.Windows.Forms.TextBox()
        Me.txtSTelephone = New System.Windows.Forms.TextBox()
        Me.txtSAddress = New System.Windows.Forms.TextBox()
        Me.txtSCPName = New System.Windows.Forms.TextBox()
        Me.txtSName = New System.Windows.Forms.TextBox()
        Me.btnShowAll = New System.Windows.Forms.Button()
        Me.btnSerach = New System.Windows.Forms.Button()
        Me.lblSRegion = New System.Windows.Forms.Label()
        Me.lblSCutomerType = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.contextmenuNameCase = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripUpperCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripLowerCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripProperCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.contxtMenuCPCase = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.toolstripCPuppercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripCpLowercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolstripCpPropercase = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblEnqTotal = New System.Windows.Forms.Label()
        Me.tooltipNewEnq = New System.Windows.Forms.ToolTip(Me.components)
        Me.utcNewEnquiry = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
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
        Me.TlStrip.SuspendLayout()
        CType(Me.grdNewEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrNewEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchBox.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel2.SuspendLayout()
        Me.contextmenuNameCase.SuspendLayout()
        Me.contxtMenuCPCase.SuspendLayout()
        CType(Me.utcNewEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcNewEnquiry.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'utpcGeneral
        '
        Me.utpcGeneral.Controls.Add(Me.btnWww)
        Me.utpcGeneral.Controls.Add(Me.lblEnquiryNo)
        Me.utpcGeneral.Controls.Add(Me.btnEmail)
        Me.utpcGeneral.Controls.Add(Me.lblEnqDate)
        Me.utpcGeneral.Controls.Add(Me.txtStatus)
        Me.utpcGeneral.Controls.Add(Me.lblEnqTime)
        Me.utpcGeneral.Controls.Add(Me.lblStatus)
        Me.utpcGeneral.Controls.Add(Me.lblName)
        Me.utpcGeneral.Controls.Add(Me.btnRefreshRegion)
        Me.utpcGeneral.Controls.Add(Me.bntRefreshPriority)
        Me.utpcGeneral.Controls.Add(Me.btnAddRegion)
        Me.utpcGeneral.Controls.Add(Me.lblContactPerson)
        Me.utpcGeneral.Controls.Add(Me.btnCustomerRefresh)
        Me.utpcGeneral.Controls.Add(Me.btnAddPriority)
        Me.utpcGeneral.Controls.Add(Me.btnAddCustomerType)
        Me.utpcGeneral.Controls.Add(Me.dtpEnqDate)
        Me.utpcGeneral.Controls.Add(Me.cboPromoNo)
        Me.utpcGeneral.Controls.Add(Me.btnRefreshSource)
        Me.utpcGeneral.Controls.Add(Me.txtRemarks)
        Me.utpcGeneral.Controls.Add(Me.txtEnquiryNo)
        Me.utpcGeneral.Controls.Add(Me.lblPromoNo)
        Me.utpcGeneral.Controls.Add(Me.btnAddSource)
        Me.utpcGeneral.Controls.Add(Me.lblRemarks)
        Me.utpcGeneral.Controls.Add(Me.txtContactPerson)
        Me.utpcGeneral.Controls.Add(Me.cboRegion)
        Me.utpcGeneral.Controls.Add(Me.txtAddress)
        Me.utpcGeneral.Controls.Add(Me.lblRegion)
        Me.utpcGeneral.Controls.Add(Me.btnCustOpen)
        Me.utpcGeneral.Controls.Add(Me.txtAmount)
        Me.utpcGeneral.Controls.Add(Me.txtName)
        Me.utpcGeneral.Controls.Add(Me.lblAmount)
        Me.utpcGeneral.Controls.Add(Me.lblAddress)
        Me.utpcGeneral.Controls.Add(Me.cboCustType)
        Me.utpcGeneral.Controls.Add(Me.txtWebsite)
        Me.utpcGeneral.Controls.Add(Me.lblCusname)
        Me.utpcGeneral.Controls.Add(Me.txtEmailId)
        Me.utpcGeneral.Controls.Add(Me.cboSource)
        Me.utpcGeneral.Controls.Add(Me.txtMobileNo)
        Me.utpcGeneral.Controls.Add(Me.dtpEnqTime)
        Me.utpcGeneral.Controls.Add(Me.txtTelNo)
        Me.utpcGeneral.Controls.Add(Me.cboPriority)
        Me.utpcGeneral.Controls.Add(Me.lblCustType)
        Me.utpcGeneral.Controls.Add(Me.lblReferredby)
        Me.utpcGeneral.Controls.Add(Me.lblWebsite)
        Me.utpcGeneral.Controls.Add(Me.lblPriority)
        Me.utpcGeneral.Controls.Add(Me.lblEmailId)
        Me.utpcGeneral.Controls.Add(Me.txtAttendedBy)
        Me.utpcGeneral.Controls.Add(Me.lblMobile)
        Me.utpcGeneral.Controls.Add(Me.lblSource)
        Me.utpcGeneral.Controls.Add(Me.lblTelephone)
        Me.utpcGeneral.Controls.Add(Me.txtReferredBy)
        Me.utpcGeneral.Controls.Add(Me.lblAttendedBy)
        Me.utpcGeneral.Location = New System.Drawing.Point(1, 22)
        Me.utpcGeneral.Name = "utpcGeneral"
        Me.utpcGeneral.Size = New System.Drawing.Size(897, 354)
        '
        'btnWww
        '
        Me.btnWww.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWww.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnWww.Location = New System.Drawing.Point(335, 246)
        Me.btnWww.Name = "btnWww"
        Me.btnWww.Size = New System.Drawing.Size(30, 22)
        Me.btnWww.TabIndex = 10
        Me.btnWww.Text = "..."
        Me.tooltipNewEnq.SetToolTip(Me.btnWww, "Goto website.")
        Me.btnWww.UseVisualStyleBackColor = True
        '
        'lblEnquiryNo
        '
        Me.lblEnquiryNo.AutoSize = True
        Me.lblEnquiryNo.BackColor = System.Drawing.Color.Transparent
        Me.lblEnquiryNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnquiryNo.Location = New System.Drawing.Point(13, 16)
        Me.lblEnquiryNo.Name = "lblEnquiryNo"
        Me.lblEnquiryNo.Size = New System.Drawing.Size(59, 13)
        Me.lblEnquiryNo.TabIndex = 63
        Me.lblEnquiryNo.Text = "Enquiry No"
        '
        'btnEmail
        '
        Me.btnEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEmail.Location = New System.Drawing.Point(335, 223)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(30, 22)
        Me.btnEmail.TabIndex = 8
        Me.btnEmail.Text = "..."
        Me.tooltipNewEnq.SetToolTip(Me.btnEmail, "Click to send mail.")
        Me.btnEmail.UseVisualStyleBackColor = True
        '
        'lblEnqDate
        '
        Me.lblEnqDate.AutoSize = True
        Me.lblEnqDate.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqDate.Location = New System.Drawing.Point(187, 16)
        Me.lblEnqDate.Name = "lblEnqDate"
        Me.lblEnqDate.Size = New System.Drawing.Size(30, 13)
        Me.lblEnqDate.TabIndex = 64
        Me.lblEnqDate.Text = "Date"
        '
        'txtStatus
        '
        Me.txtStatus.ForeColor = System.Drawing.Color.Black
        Me.txtStatus.Location = New System.Drawing.Point(489, 244)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(180, 21)
        Me.txtStatus.TabIndex = 27
        Me.tooltipNewEnq.SetToolTip(Me.txtStatus, "Enquiry Status")
        '
        'lblEnqTime
        '
        Me.lblEnqTime.AutoSize = True
        Me.lblEnqTime.BackColor = System.Drawing.Color.Transparent
        Me.lblEnqTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqTime.Location = New System.Drawing.Point(353, 18)
        Me.lblEnqTime.Name = "lblEnqTime"
        Me.lblEnqTime.Size = New System.Drawing.Size(29, 13)
        Me.lblEnqTime.TabIndex = 65
        Me.lblEnqTime.Text = "Time"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(419, 249)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 13)
        Me.lblStatus.TabIndex = 117
        Me.lblStatus.Text = "Status"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(13, 58)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(43, 13)
        Me.lblName.TabIndex = 66
        Me.lblName.Text = "Name *"
        '
        'btnRefreshRegion
        '
        Me.btnRefreshRegion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshRegion.Location = New System.Drawing.Point(370, 293)
        Me.btnRefreshRegion.Name = "btnRefreshRegion"
        Me.btnRefreshRegion.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshRegion.TabIndex = 16
        Me.btnRefreshRegion.Text = "R"
        Me.tooltipNewEnq.SetToolTip(Me.btnRefreshRegion, "Refresh Region List")
        Me.btnRefreshRegion.UseVisualStyleBackColor = True
        '
        'bntRefreshPriority
        '
        Me.bntRefreshPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bntRefreshPriority.Location = New System.Drawing.Point(724, 83)
        Me.bntRefreshPriority.Name = "bntRefreshPriority"
        Me.bntRefreshPriority.Size = New System.Drawing.Size(30, 22)
        Me.bntRefreshPriority.TabIndex = 23
        Me.bntRefreshPriority.Text = "R"
        Me.tooltipNewEnq.SetToolTip(Me.bntRefreshPriority, "Refresh Priority List")
        Me.bntRefreshPriority.UseVisualStyleBackColor = True
        '
        'btnAddRegion
        '
        Me.btnAddRegion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddRegion.Location = New System.Drawing.Point(335, 292)
        Me.btnAddRegion.Name = "btnAddRegion"
        Me.btnAddRegion.Size = New System.Drawing.Size(30, 22)
        Me.btnAddRegion.TabIndex = 15
        Me.btnAddRegion.Text = "+"
        Me.tooltipNewEnq.SetToolTip(Me.btnAddRegion, "Add Region")
        Me.btnAddRegion.UseVisualStyleBackColor = True
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPerson.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactPerson.Location = New System.Drawing.Point(13, 82)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(81, 13)
        Me.lblContactPerson.TabIndex = 67
        Me.lblContactPerson.Text = "Contact Person"
        '
        'btnCustomerRefresh
        '
        Me.btnCustomerRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomerRefresh.Location = New System.Drawing.Point(370, 269)
        Me.btnCustomerRefresh.Name = "btnCustomerRefresh"
        Me.btnCustomerRefresh.Size = New System.Drawing.Size(30, 22)
        Me.btnCustomerRefresh.TabIndex = 13
        Me.btnCustomerRefresh.Text = "R"
        Me.tooltipNewEnq.SetToolTip(Me.btnCustomerRefresh, "Refresh Customer Type List")
        Me.btnCustomerRefresh.UseVisualStyleBackColor = True
        '
        'btnAddPriority
        '
        Me.btnAddPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddPriority.Location = New System.Drawing.Point(689, 83)
        Me.btnAddPriority.Name = "btnAddPriority"
        Me.btnAddPriority.Size = New System.Drawing.Size(30, 22)
        Me.btnAddPriority.TabIndex = 22
        Me.btnAddPriority.Text = "+"
        Me.tooltipNewEnq.SetToolTip(Me.btnAddPriority, "Add Priority ")
        Me.btnAddPriority.UseVisualStyleBackColor = True
        '
        'btnAddCustomerType
        '
        Me.btnAddCustomerType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCustomerType.Location = New System.Drawing.Point(335, 269)
        Me.btnAddCustomerType.Name = "btnAddCustomerType"
        Me.btnAddCustomerType.Size = New System.Drawing.Size(30, 22)
        Me.btnAddCustomerType.TabIndex = 12
        Me.btnAddCustomerType.Text = "+"
        Me.tooltipNewEnq.SetToolTip(Me.btnAddCustomerType, "Add Customer Type")
        Me.btnAddCustomerType.UseVisualStyleBackColor = True
        '
        'dtpEnqDate
        '
        Me.dtpEnqDate.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpEnqDate.CustomFormat = ""
        Me.dtpEnqDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnqDate.Location = New System.Drawing.Point(223, 13)
        Me.dtpEnqDate.Name = "dtpEnqDate"
        Me.dtpEnqDate.Size = New System.Drawing.Size(93, 21)
        Me.dtpEnqDate.TabIndex = 26
        Me.tooltipNewEnq.SetToolTip(Me.dtpEnqDate, "Enquiry Date")
        '
        'cboPromoNo
        '
        Me.cboPromoNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPromoNo.FormattingEnabled = True
        Me.cboPromoNo.Location = New System.Drawing.Point(689, 328)
        Me.cboPromoNo.Name = "cboPromoNo"
        Me.cboPromoNo.Size = New System.Drawing.Size(180, 21)
        Me.cboPromoNo.TabIndex = 107
        Me.tooltipNewEnq.SetToolTip(Me.cboPromoNo, "Promo Number")
        Me.cboPromoNo.Visible = False
        '
        'btnRefreshSource
        '
        Me.btnRefreshSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshSource.Location = New System.Drawing.Point(724, 57)
        Me.btnRefreshSource.Name = "btnRefreshSource"
        Me.btnRefreshSource.Size = New System.Drawing.Size(30, 22)
        Me.btnRefreshSource.TabIndex = 20
        Me.btnRefreshSource.Text = "R"
        Me.tooltipNewEnq.SetToolTip(Me.btnRefreshSource, "Refresh Source List")
        Me.btnRefreshSource.UseVisualStyleBackColor = True
        '
        'txtRemarks
        '
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(489, 156)
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(180, 85)
        Me.txtRemarks.TabIndex = 26
        Me.tooltipNewEnq.SetToolTip(Me.txtRemarks, "Enquiry Remarks")
        '
        'txtEnquiryNo
        '
        Me.txtEnquiryNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnquiryNo.ForeColor = System.Drawing.Color.Black
        Me.txtEnquiryNo.Location = New System.Drawing.Point(97, 13)
        Me.txtEnquiryNo.MaxLength = 10
        Me.txtEnquiryNo.Name = "txtEnquiryNo"
        Me.txtEnquiryNo.Size = New System.Drawing.Size(77, 21)
        Me.txtEnquiryNo.TabIndex = 76
        Me.tooltipNewEnq.SetToolTip(Me.txtEnquiryNo, "Enquiry Number")
        '
        'lblPromoNo
        '
        Me.lblPromoNo.AutoSize = True
        Me.lblPromoNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPromoNo.Location = New System.Drawing.Point(626, 331)
        Me.lblPromoNo.Name = "lblPromoNo"
        Me.lblPromoNo.Size = New System.Drawing.Size(57, 13)
        Me.lblPromoNo.TabIndex = 105
        Me.lblPromoNo.Text = "Promo No."
        Me.lblPromoNo.Visible = False
        '
        'btnAddSource
        '
        Me.btnAddSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSource.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddSource.Location = New System.Drawing.Point(689, 57)
        Me.btnAddSource.Name = "btnAddSource"
        Me.btnAddSource.Size = New System.Drawing.Size(30, 22)
        Me.btnAddSource.TabIndex = 19
        Me.btnAddSource.Text = "+"
        Me.tooltipNewEnq.SetToolTip(Me.btnAddSource, "Add Source")
        Me.btnAddSource.UseVisualStyleBackColor = True
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemarks.Location = New System.Drawing.Point(419, 162)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 106
        Me.lblRemarks.Text = "Remarks"
        '
        'txtContactPerson
        '
        Me.txtContactPerson.ForeColor = System.Drawing.Color.Black
        Me.txtContactPerson.Location = New System.Drawing.Point(97, 79)
        Me.txtContactPerson.MaxLength = 50
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(219, 21)
        Me.txtContactPerson.TabIndex = 3
        Me.tooltipNewEnq.SetToolTip(Me.txtContactPerson, "Enter Contact Person Name")
        '
        'cboRegion
        '
        Me.cboRegion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRegion.ForeColor = System.Drawing.Color.Black
        Me.cboRegion.FormattingEnabled = True
        Me.cboRegion.Location = New System.Drawing.Point(96, 295)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(220, 21)
        Me.cboRegion.TabIndex = 14
        '
        'txtAddress
        '
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(97, 103)
        Me.txtAddress.MaxLength = 255
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(219, 67)
        Me.txtAddress.TabIndex = 4
        Me.tooltipNewEnq.SetToolTip(Me.txtAddress, "Enter Address")
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblRegion.Location = New System.Drawing.Point(13, 298)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblRegion.TabIndex = 91
        Me.lblRegion.Text = "Region"
        '
        'btnCustOpen
        '
        Me.btnCustOpen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustOpen.Location = New System.Drawing.Point(335, 56)
        Me.btnCustOpen.Name = "btnCustOpen"
        Me.btnCustOpen.Size = New System.Drawing.Size(29, 23)
        Me.btnCustOpen.TabIndex = 2
        Me.btnCustOpen.Text = "...."
        Me.btnCustOpen.UseVisualStyleBackColor = True
        '
        'txtAmount
        '
        Me.txtAmount.ForeColor = System.Drawing.Color.Black
        Me.txtAmount.Location = New System.Drawing.Point(96, 319)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.Size = New System.Drawing.Size(220, 21)
        Me.txtAmount.TabIndex = 17
        Me.tooltipNewEnq.SetToolTip(Me.txtAmount, "Sum of Product Amount(Product Details tab)")
        '
        'txtName
        '
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(97, 55)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(219, 21)
        Me.txtName.TabIndex = 1
        Me.tooltipNewEnq.SetToolTip(Me.txtName, "Enter Customer Name")
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Location = New System.Drawing.Point(13, 322)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(44, 13)
        Me.lblAmount.TabIndex = 88
        Me.lblAmount.Text = "Amount"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(13, 108)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblAddress.TabIndex = 68
        Me.lblAddress.Text = "Address"
        '
        'cboCustType
        '
        Me.cboCustType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCustType.ForeColor = System.Drawing.Color.Black
        Me.cboCustType.FormattingEnabled = True
        Me.cboCustType.Location = New System.Drawing.Point(97, 271)
        Me.cboCustType.Name = "cboCustType"
        Me.cboCustType.Size = New System.Drawing.Size(219, 21)
        Me.cboCustType.TabIndex = 11
        Me.tooltipNewEnq.SetToolTip(Me.cboCustType, "Select Customer Type")
        '
        'txtWebsite
        '
        Me.txtWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtWebsite.Location = New System.Drawing.Point(97, 247)
        Me.txtWebsite.MaxLength = 50
        Me.txtWebsite.Name = "txtWebsite"
        Me.txtWebsite.Size = New System.Drawing.Size(219, 21)
        Me.txtWebsite.TabIndex = 9
        Me.tooltipNewEnq.SetToolTip(Me.txtWebsite, "Enter Website")
        '
        'lblCusname
        '
        Me.lblCusname.BackColor = System.Drawing.Color.Transparent
        Me.lblCusname.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCusname.Location = New System.Drawing.Point(97, 35)
        Me.lblCusname.Name = "lblCusname"
        Me.lblCusname.Size = New System.Drawing.Size(219, 19)
        Me.lblCusname.TabIndex = 94
        '
        'txtEmailId
        '
        Me.txtEmailId.ForeColor = System.Drawing.Color.Black
        Me.txtEmailId.Location = New System.Drawing.Point(97, 223)
        Me.txtEmailId.MaxLength = 255
        Me.txtEmailId.Name = "txtEmailId"
        Me.txtEmailId.Size = New System.Drawing.Size(219, 21)
        Me.txtEmailId.TabIndex = 7
        Me.tooltipNewEnq.SetToolTip(Me.txtEmailId, "Enter Email ID")
        '
        'cboSource
        '
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.ForeColor = System.Drawing.Color.Black
        Me.cboSource.FormattingEnabled = True
        Me.cboSource.Location = New System.Drawing.Point(489, 58)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(180, 21)
        Me.cboSource.TabIndex = 18
        Me.tooltipNewEnq.SetToolTip(Me.cboSource, "Select Source")
        '
        'txtMobileNo
        '
        Me.txtMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtMobileNo.Location = New System.Drawing.Point(97, 199)
        Me.txtMobileNo.MaxLength = 255
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(219, 21)
        Me.txtMobileNo.TabIndex = 6
        Me.tooltipNewEnq.SetToolTip(Me.txtMobileNo, "Enter Mobile Number")
        '
        'dtpEnqTime
        '
        Me.dtpEnqTime.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpEnqTime.CustomFormat = "hh:mm tt"
        Me.dtpEnqTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnqTime.Location = New System.Drawing.Point(398, 14)
        Me.dtpEnqTime.Name = "dtpEnqTime"
        Me.dtpEnqTime.ShowUpDown = True
        Me.dtpEnqTime.Size = New System.Drawing.Size(74, 21)
        Me.dtpEnqTime.TabIndex = 27
        Me.tooltipNewEnq.SetToolTip(Me.dtpEnqTime, "Enquiry Time")
        '
        'txtTelNo
        '
        Me.txtTelNo.ForeColor = System.Drawing.Color.Black
        Me.txtTelNo.Location = New System.Drawing.Point(97, 175)
        Me.txtTelNo.MaxLength = 255
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Size = New System.Drawing.Size(219, 21)
        Me.txtTelNo.TabIndex = 5
        Me.tooltipNewEnq.SetToolTip(Me.txtTelNo, "Enter Telephone Number")
        '
        'cboPriority
        '
        Me.cboPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPriority.ForeColor = System.Drawing.Color.Black
        Me.cboPriority.FormattingEnabled = True
        Me.cboPriority.Location = New System.Drawing.Point(489, 82)
        Me.cboPriority.Name = "cboPriority"
        Me.cboPriority.Size = New System.Drawing.Size(180, 21)
        Me.cboPriority.TabIndex = 21
        Me.tooltipNewEnq.SetToolTip(Me.cboPriority, "Select Priority")
        '
        'lblCustType
        '
        Me.lblCustType.AutoSize = True
        Me.lblCustType.BackColor = System.Drawing.Color.Transparent
        Me.lblCustType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustType.Location = New System.Drawing.Point(13, 277)
        Me.lblCustType.Name = "lblCustType"
        Me.lblCustType.Size = New System.Drawing.Size(77, 13)
        Me.lblCustType.TabIndex = 73
        Me.lblCustType.Text = "CustomerType"
        '
        'lblReferredby
        '
        Me.lblReferredby.AutoSize = True
        Me.lblReferredby.BackColor = System.Drawing.Color.Transparent
        Me.lblReferredby.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReferredby.Location = New System.Drawing.Point(419, 114)
        Me.lblReferredby.Name = "lblReferredby"
        Me.lblReferredby.Size = New System.Drawing.Size(65, 13)
        Me.lblReferredby.TabIndex = 104
        Me.lblReferredby.Text = "Referred By"
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lblWebsite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(13, 254)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(46, 13)
        Me.lblWebsite.TabIndex = 72
        Me.lblWebsite.Text = "Website"
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.BackColor = System.Drawing.Color.Transparent
        Me.lblPriority.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority.Location = New System.Drawing.Point(419, 88)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Size = New System.Drawing.Size(41, 13)
        Me.lblPriority.TabIndex = 103
        Me.lblPriority.Text = "Priority"
        '
        'lblEmailId
        '
        Me.lblEmailId.AutoSize = True
        Me.lblEmailId.BackColor = System.Drawing.Color.Transparent
        Me.lblEmailId.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailId.Location = New System.Drawing.Point(13, 228)
        Me.lblEmailId.Name = "lblEmailId"
        Me.lblEmailId.Size = New System.Drawing.Size(45, 13)
        Me.lblEmailId.TabIndex = 71
        Me.lblEmailId.Text = "Email ID"
        '
        'txtAttendedBy
        '
        Me.txtAttendedBy.ForeColor = System.Drawing.Color.Black
        Me.txtAttendedBy.Location = New System.Drawing.Point(489, 130)
        Me.txtAttendedBy.MaxLength = 50
        Me.txtAttendedBy.Name = "txtAttendedBy"
        Me.txtAttendedBy.Size = New System.Drawing.Size(180, 21)
        Me.txtAttendedBy.TabIndex = 25
        Me.tooltipNewEnq.SetToolTip(Me.txtAttendedBy, "Attended By")
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobile.Location = New System.Drawing.Point(13, 204)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(57, 13)
        Me.lblMobile.TabIndex = 70
        Me.lblMobile.Text = "Mobile No."
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.BackColor = System.Drawing.Color.Transparent
        Me.lblSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSource.Location = New System.Drawing.Point(419, 62)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(40, 13)
        Me.lblSource.TabIndex = 101
        Me.lblSource.Text = "Source"
        '
        'lblTelephone
        '
        Me.lblTelephone.AutoSize = True
        Me.lblTelephone.BackColor = System.Drawing.Color.Transparent
        Me.lblTelephone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTelephone.Location = New System.Drawing.Point(13, 180)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(77, 13)
        Me.lblTelephone.TabIndex = 69
        Me.lblTelephone.Text = "Telephone No."
        '
        'txtReferredBy
        '
        Me.txtReferredBy.ForeColor = System.Drawing.Color.Black
        Me.txtReferredBy.Location = New System.Drawing.Point(489, 106)
        Me.txtReferredBy.MaxLength = 50
        Me.txtReferredBy.Name = "txtReferredBy"
        Me.txtReferredBy.Size = New System.Drawing.Size(180, 21)
        Me.txtReferredBy.TabIndex = 24
        Me.tooltipNewEnq.SetToolTip(Me.txtReferredBy, "Referred By")
        '
        'lblAttendedBy
        '
        Me.lblAttendedBy.AutoSize = True
        Me.lblAttendedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblAttendedBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttendedBy.Location = New System.Drawing.Point(419, 138)
        Me.lblAttendedBy.Name = "lblAttendedBy"
        Me.lblAttendedBy.Size = New System.Drawing.Size(67, 13)
        Me.lblAttendedBy.TabIndex = 102
        Me.lblAttendedBy.Text = "Attended By"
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
        Me.utpcTeam.Size = New System.Drawing.Size(897, 354)
        '
        'grdProductDetail
        '
        Me.grdProductDetail.AllowUserToAddRows = False
        Me.grdProductDetail.AllowUserToDeleteRows = False
        Me.grdProductDetail.AllowUserToOrderColumns = True
        Me.grdProductDetail.AllowUserToResizeColumns = False
        Me.grdProductDetail.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProductDetail.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdProductDetail.BackgroundColor = System.Drawing.Color.White
        Me.grdProductDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdProductDetail.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdProductDetail.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdProductDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdProductDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProductDetail.ContextMenuStrip = Me.ContextMenuProduct
        Me.grdProductDetail.EnableHeadersVisualStyles = False
        Me.grdProductDetail.GridColor = System.Drawing.Color.Gray
        Me.grdProductDetail.Location = New System.Drawing.Point(19, 38)
        Me.grdProductDetail.MultiSelect = False
        Me.grdProductDetail.Name = "grdProductDetail"
        Me.grdProductDetail.ReadOnly = True
        Me.grdProductDetail.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdProductDetail.RowsDefaultCellStyle = DataGridViewCellStyle3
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
        Me.lblProductDetails.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductDetails.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lblProductDetails.Location = New System.Drawing.Point(19, 17)
        Me.lblProductDetails.Name = "lblProductDetails"
        Me.lblProductDetails.Size = New System.Drawing.Size(462, 18)
        Me.lblProductDetails.TabIndex = 38
        Me.lblProductDetails.Text = "Product Details"
        '
        'btnProdAdd
        '
        Me.btnProdAdd.Location = New System.Drawing.Point(487, 94)
        Me.btnProdAdd.Name = "btnProdAdd"
        Me.btnProdAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnProdAdd.TabIndex = 1
        Me.btnProdAdd.Text = "Add"
        Me.tooltipNewEnq.SetToolTip(Me.btnProdAdd, "Add Product")
        Me.btnProdAdd.UseVisualStyleBackColor = True
        '
        'btnProdDelete
        '
        Me.btnProdDelete.Location = New System.Drawing.Point(487, 152)
        Me.btnProdDelete.Name = "btnProdDelete"
        Me.btnProdDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnProdDelete.TabIndex = 3
        Me.btnProdDelete.Text = "Delete"
        Me.tooltipNewEnq.SetToolTip(Me.btnProdDelete, "Delete Product")
        Me.btnProdDelete.UseVisualStyleBackColor = True
        '
        'btnProdEdit
        '
        Me.btnProdEdit.Location = New System.Drawing.Point(487, 123)
        Me.btnProdEdit.Name = "btnProdEdit"
        Me.btnProdEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnProdEdit.TabIndex = 2
        Me.btnProdEdit.Text = "Edit"
        Me.tooltipNewEnq.SetToolTip(Me.btnProdEdit, "Edit Product Details")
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
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(897, 354)
        '
        'btnDeleteFile
        '
        Me.btnDeleteFile.Location = New System.Drawing.Point(487, 142)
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
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdAttachment.BackgroundColor = System.Drawing.Color.White
        Me.grdAttachment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAttachment.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdAttachment.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAttachment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdAttachment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAttachment.DefaultCellStyle = DataGridViewCellStyle6
        Me.grdAttachment.EnableHeadersVisualStyles = False
        Me.grdAttachment.GridColor = System.Drawing.Color.Gray
        Me.grdAttachment.Location = New System.Drawing.Point(19, 38)
        Me.grdAttachment.MultiSelect = False
        Me.grdAttachment.Name = "grdAttachment"
        Me.grdAttachment.RowHeadersVisible = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAttachment.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdAttachment.RowTemplate.Height = 18
        Me.grdAttachment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAttachment.Size = New System.Drawing.Size(462, 231)
        Me.grdAttachment.TabIndex = 76
        '
        'btnAddFile
        '
        Me.btnAddFile.Location = New System.Drawing.Point(487, 113)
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
        Me.lblAttDetails.Location = New System.Drawing.Point(19, 17)
        Me.lblAttDetails.Name = "lblAttDetails"
        Me.lblAttDetails.Size = New System.Drawing.Size(343, 18)
        Me.lblAttDetails.TabIndex = 80
        Me.lblAttDetails.Text = "Attachment Details"
        '
        'btnViewFile
        '
        Me.btnViewFile.Location = New System.Drawing.Point(487, 84)
        Me.btnViewFile.Name = "btnViewFile"
        Me.btnViewFile.Size = New System.Drawing.Size(75, 23)
        Me.btnViewFile.TabIndex = 1
        Me.btnViewFile.Text = "View File"
        Me.btnViewFile.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.btnDeleteLink)
        Me.UltraTabPageControl2.Controls.Add(Me.lblLinkDetails)
        Me.UltraTabPageControl2.Controls.Add(Me.btnAddLink)
        Me.UltraTabPageControl2.Controls.Add(Me.grdLink)
        Me.UltraTabPageControl2.Controls.Add(Me.btnViewLink)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(897, 354)
        '
        'btnDeleteLink
        '
        Me.btnDeleteLink.Location = New System.Drawing.Point(487, 136)
        Me.btnDeleteLink.Name = "btnDeleteLink"
        Me.btnDeleteLink.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteLink.TabIndex = 3
        Me.btnDeleteLink.Text = "Delete"
        Me.btnDeleteLink.UseVisualStyleBackColor = True
        '
        'lblLinkDetails
        '
        Me.lblLinkDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblLinkDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinkDetails.Location = New System.Drawing.Point(19, 17)
        Me.lblLinkDetails.Name = "lblLinkDetails"
        Me.lblLinkDetails.Size = New System.Drawing.Size(343, 18)
        Me.lblLinkDetails.TabIndex = 85
        Me.lblLinkDetails.Text = "Link Details"
        '
        'btnAddLink
        '
        Me.btnAddLink.Location = New System.Drawing.Point(487, 107)
        Me.btnAddLink.Name = "btnAddLink"
        Me.btnAddLink.Size = New System.Drawing.Size(75, 23)
        Me.btnAddLink.TabIndex = 2
        Me.btnAddLink.Text = "Add"
        Me.btnAddLink.UseVisualStyleBackColor = True
        '
        'grdLink
        '
        Me.grdLink.AllowUserToAddRows = False
        Me.grdLink.AllowUserToDeleteRows = False
        Me.grdLink.AllowUserToResizeRows = False
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLink.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdLink.BackgroundColor = System.Drawing.Color.White
        Me.grdLink.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLink.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLink.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLink.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdLink.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLink.EnableHeadersVisualStyles = False
        Me.grdLink.GridColor = System.Drawing.Color.Gray
        Me.grdLink.Location = New System.Drawing.Point(19, 38)
        Me.grdLink.MultiSelect = False
        Me.grdLink.Name = "grdLink"
        Me.grdLink.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLink.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdLink.RowTemplate.Height = 18
        Me.grdLink.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLink.Size = New System.Drawing.Size(462, 231)
        Me.grdLink.TabIndex = 81
        '
        'btnViewLink
        '
        Me.btnViewLink.Location = New System.Drawing.Point(487, 78)
        Me.btnViewLink.Name = "btnViewLink"
        Me.btnViewLink.Size = New System.Drawing.Size(75, 23)
        Me.btnViewLink.TabIndex = 1
        Me.btnViewLink.Text = "View File"
        Me.btnViewLink.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.btnDeleteFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.lblFTPDetails)
        Me.UltraTabPageControl3.Controls.Add(Me.btnAddFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.grdFTP)
        Me.UltraTabPageControl3.Controls.Add(Me.btnViewFTP)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(897, 354)
        '
        'btnDeleteFTP
        '
        Me.btnDeleteFTP.Location = New System.Drawing.Point(487, 137)
        Me.btnDeleteFTP.Name = "btnDeleteFTP"
        Me.btnDeleteFTP.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteFTP.TabIndex = 3
        Me.btnDeleteFTP.Text = "Delete"
        Me.btnDeleteFTP.UseVisualStyleBackColor = True
        '
        'lblFTPDetails
        '
        Me.lblFTPDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblFTPDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFTPDetails.Location = New System.Drawing.Point(19, 17)
        Me.lblFTPDetails.Name = "lblFTPDetails"
        Me.lblFTPDetails.Size = New System.Drawing.Size(343, 18)
        Me.lblFTPDetails.TabIndex = 90
        Me.lblFTPDetails.Text = "Attachment (S) Details"
        '
        'btnAddFTP
        '
        Me.btnAddFTP.Location = New System.Drawing.Point(487, 108)
        Me.btnAddFTP.Name = "btnAddFTP"
        Me.btnAddFTP.Size = New System.Drawing.Size(75, 23)
        Me.btnAddFTP.TabIndex = 2
        Me.btnAddFTP.Text = "Add"
        Me.btnAddFTP.UseVisualStyleBackColor = True
        '
        'grdFTP
        '
        Me.grdFTP.AllowUserToAddRows = False
        Me.grdFTP.AllowUserToDeleteRows = False
        Me.grdFTP.AllowUserToResizeRows = False
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.grdFTP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grdFTP.BackgroundColor = System.Drawing.Color.White
        Me.grdFTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFTP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdFTP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdFTP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdFTP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdFTP.EnableHeadersVisualStyles = False
        Me.grdFTP.GridColor = System.Drawing.Color.Gray
        Me.grdFTP.Location = New System.Drawing.Point(19, 38)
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
        Me.grdFTP.TabIndex = 86
        '
        'btnViewFTP
        '
        Me.btnViewFTP.Location = New System.Drawing.Point(487, 79)
        Me.btnViewFTP.Name = "btnViewFTP"
        Me.btnViewFTP.Size = New System.Drawing.Size(75, 23)
        Me.btnViewFTP.TabIndex = 1
        Me.btnViewFTP.Text = "View File"
        Me.btnViewFTP.UseVisualStyleBackColor = True
        '
        'TlStrip
        '
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator1, Me.btnSave, Me.ToolStripSeparator4, Me.btnDelete, Me.ToolStripSeparator7, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(999, 36)
        Me.TlStrip.TabIndex = 21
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
        'grdNewEnquiry
        '
        Me.grdNewEnquiry.AllowUserToAddRows = False
        Me.grdNewEnquiry.AllowUserToDeleteRows = False
        Me.grdNewEnquiry.AllowUserToOrderColumns = True
        Me.grdNewEnquiry.AllowUserToResizeRows = False
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNewEnquiry.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grdNewEnquiry.BackgroundColor = System.Drawing.Color.White
        Me.grdNewEnquiry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNewEnquiry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdNewEnquiry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNewEnquiry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdNewEnquiry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNewEnquiry.EnableHeadersVisualStyles = False
        Me.grdNewEnquiry.GridColor = System.Drawing.Color.Gray
        Me.grdNewEnquiry.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grdNewEnquiry.Location = New System.Drawing.Point(33, 102)
        Me.grdNewEnquiry.MultiSelect = False
        Me.grdNewEnquiry.Name = "grdNewEnquiry"
        Me.grdNewEnquiry.ReadOnly = True
        Me.grdNewEnquiry.RowHeadersVisible = False
        Me.grdNewEnquiry.RowHeadersWidth = 15
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNewEnquiry.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grdNewEnquiry.RowTemplate.Height = 18
        Me.grdNewEnquiry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNewEnquiry.Size = New System.Drawing.Size(631, 195)
        Me.grdNewEnquiry.TabIndex = 25
        Me.grdNewEnquiry.TabStop = False
        '
        'ErrNewEnquiry
        '
        Me.ErrNewEnquiry.ContainerControl = Me
        '
        'SearchBox
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.SearchBox.Appearance = Appearance2
        Appearance4.BackColor = System.Drawing.Color.White
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Me.SearchBox.ContentAreaAppearance = Appearance4
        Me.SearchBox.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.SearchBox.Expanded = False
        Me.SearchBox.ExpandedSize = New System.Drawing.Size(329, 335)
        Me.SearchBox.ExpansionIndicator = Infragistics.Win.Misc.GroupBoxExpansionIndicator.Checkbox
        Me.SearchBox.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.SearchBox.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom
        Appearance5.BorderColor = System.Drawing.Color.DarkGray
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.SearchBox.HeaderAppearance = Appearance5
        Me.SearchBox.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.SearchBox.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.Select
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.BorderColor = System.Drawing.Color.DarkGray
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderCollapsedAppearance = Appearance10
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance6.BorderColor = System.Drawing.Color.DarkGray
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.ForeColor = System.Drawing.Color.White
        Me.SearchBox.HeaderExpandedAppearance = Appearance6
        Appearance12.ForeColor = System.Drawing.Color.Gainsboro
        Me.SearchBox.HeaderHotTrackingAppearance = Appearance12
        Me.SearchBox.Location = New System.Drawing.Point(670, 102)
        Me.SearchBox.Name = "SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(329, 28)
        Me.SearchBox.TabIndex = 600
        Me.SearchBox.Text = "Search"
        Me.SearchBox.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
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
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSCutomerType)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label9)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label8)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label7)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label5)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label3)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label2)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.Label1)
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(323, 324)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        Me.UltraExpandableGroupBoxPanel2.Visible = False
        '
        'cboSRegion
        '
        Me.cboSRegion.ForeColor = System.Drawing.Color.Black
        Me.cboSRegion.FormattingEnabled = True
        Me.cboSRegion.Location = New System.Drawing.Point(119, 233)
        Me.cboSRegion.Name = "cboSRegion"
        Me.cboSRegion.Size = New System.Drawing.Size(189, 21)
        Me.cboSRegion.TabIndex = 9
        '
        'cboSCustomerType
        '
        Me.cboSCustomerType.ForeColor = System.Drawing.Color.Black
        Me.cboSCustomerType.FormattingEnabled = True
        Me.cboSCustomerType.Location = New System.Drawing.Point(119, 202)
        Me.cboSCustomerType.MaxLength = 10
        Me.cboSCustomerType.Name = "cboSCustomerType"
        Me.cboSCustomerType.Size = New System.Drawing.Size(189, 21)
        Me.cboSCustomerType.TabIndex = 8
        '
        'txtSWebsite
        '
        Me.txtSWebsite.ForeColor = System.Drawing.Color.Black
        Me.txtSWebsite.Location = New System.Drawing.Point(119, 173)
        Me.txtSWebsite.MaxLength = 50
        Me.txtSWebsite.Name = "txtSWebsite"
        Me.txtSWebsite.Size = New System.Drawing.Size(189, 21)
        Me.txtSWebsite.TabIndex = 7
        '
        'txtSEmailID
        '
        Me.txtSEmailID.ForeColor = System.Drawing.Color.Black
        Me.txtSEmailID.Location = New System.Drawing.Point(119, 146)
        Me.txtSEmailID.MaxLength = 50
        Me.txtSEmailID.Name = "txtSEmailID"
        Me.txtSEmailID.Size = New System.Drawing.Size(189, 21)
        Me.txtSEmailID.TabIndex = 6
        '
        'txtSMobileNo
        '
        Me.txtSMobileNo.ForeColor = System.Drawing.Color.Black
        Me.txtSMobileNo.Location = New System.Drawing.Point(119, 119)
        Me.txtSMobileNo.MaxLength = 50
        Me.txtSMobileNo.Name = "txtSMobileNo"
        Me.txtSMobileNo.Size = New System.Drawing.Size(189, 21)
        Me.txtSMobileNo.TabIndex = 5
        '
        'txtSTelephone
        '
        Me.txtSTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtSTelephone.Location = New System.Drawing.Point(119, 92)
        Me.txtSTelephone.MaxLength = 50
        Me.txtSTelephone.Name = "txtSTelephone"
        Me.txtSTelephone.Size = New System.Drawing.Size(189, 21)
        Me.txtSTelephone.TabIndex = 4
        '
        'txtSAddress
        '
        Me.txtSAddress.ForeColor = System.Drawing.Color.Black
        Me.txtSAddress.Location = New System.Drawing.Point(119, 65)
        Me.txtSAddress.MaxLength = 255
        Me.txtSAddress.Name = "txtSAddress"
        Me.txtSAddress.Size = New System.Drawing.Size(189, 21)
        Me.txtSAddress.TabIndex = 3
        '
        'txtSCPName
        '
        Me.txtSCPName.ForeColor = System.Drawing.Color.Black
        Me.txtSCPName.Location = New System.Drawing.Point(119, 38)
        Me.txtSCPName.MaxLength = 50
        Me.txtSCPName.Name = "txtSCPName"
        Me.txtSCPName.Size = New System.Drawing.Size(189, 21)
        Me.txtSCPName.TabIndex = 2
        '
        'txtSName
        '
        Me.txtSName.ForeColor = System.Drawing.Color.Black
        Me.txtSName.Location = New System.Drawing.Point(119, 12)
        Me.txtSName.MaxLength = 100
        Me.txtSName.Name = "txtSName"
        Me.txtSName.Size = New System.Drawing.Size(189, 21)
        Me.txtSName.TabIndex = 1
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(233, 276)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 11
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSerach
        '
        Me.btnSerach.Location = New System.Drawing.Point(119, 276)
        Me.btnSerach.Name = "btnSerach"
        Me.btnSerach.Size = New System.Drawing.Size(75, 23)
        Me.btnSerach.TabIndex = 10
        Me.btnSerach.Text = "Search"
        Me.btnSerach.UseVisualStyleBackColor = True
        '
        'lblSRegion
        '
        Me.lblSRegion.AutoSize = True
        Me.lblSRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblSRegion.Location = New System.Drawing.Point(19, 241)
        Me.lblSRegion.Name = "lblSRegion"
        Me.lblSRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblSRegion.TabIndex = 8
        Me.lblSRegion.Text = "Region"
        '
        'lblSCutomerType
        '
        Me.lblSCutomerType.AutoSize = True
        Me.lblSCutomerType.BackColor = System.Drawing.Color.Transparent
        Me.lblSCutomerType.Location = New System.Drawing.Point(19, 210)
        Me.lblSCutomerType.Name = "lblSCutomerType"
        Me.lblSCutomerType.Size = New System.Drawing.Size(80, 13)
        Me.lblSCutomerType.TabIndex = 7
        Me.lblSCutomerType.Text = "Customer Type"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(19, 181)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Website"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(19, 154)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Email ID"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(19, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Mobile No."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(19, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Telephone"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(19, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(19, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Contact Person"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(19, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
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
        Me.lblEnqTotal.Location = New System.Drawing.Point(491, 300)
        Me.lblEnqTotal.Name = "lblEnqTotal"
        Me.lblEnqTotal.Size = New System.Drawing.Size(176, 15)
        Me.lblEnqTotal.TabIndex = 601
        Me.lblEnqTotal.Text = "Trial Version Total : 0/10"
        Me.lblEnqTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tooltipNewEnq
        '
        Me.tooltipNewEnq.ForeColor = System.Drawing.Color.Black
        '
        'utcNewEnquiry
        '
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Appearance14.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(56, Byte), Integer))
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance14.BorderColor = System.Drawing.Color.White
        Appearance14.FontData.BoldAsString = "False"
        Appearance14.ForeColor = System.Drawing.Color.White
        Me.utcNewEnquiry.ActiveTabAppearance = Appearance14
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance1.FontData.BoldAsString = "False"
        Appearance1.FontData.SizeInPoints = 8.0!
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.utcNewEnquiry.Appearance = Appearance1
        Appearance7.BackColor = System.Drawing.Color.White
        Me.utcNewEnquiry.ClientAreaAppearance = Appearance7
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcNewEnquiry.Controls.Add(Me.utpcGeneral)
        Me.utcNewEnquiry.Controls.Add(Me.utpcTeam)
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabPageControl1)
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabPageControl2)
        Me.utcNewEnquiry.Controls.Add(Me.UltraTabPageControl3)
        Appearance8.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcNewEnquiry.HotTrackAppearance = Appearance8
        Me.utcNewEnquiry.Location = New System.Drawing.Point(35, 303)
        Me.utcNewEnquiry.Name = "utcNewEnquiry"
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.ForeColor = System.Drawing.Color.Black
        Me.utcNewEnquiry.SelectedTabAppearance = Appearance9
        Me.utcNewEnquiry.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcNewEnquiry.Size = New System.Drawing.Size(899, 377)
        Me.utcNewEnquiry.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.WindowsXPTabControl
        Appearance11.BackColor = System.Drawing.Color.White
        Me.utcNewEnquiry.TabHeaderAreaAppearance = Appearance11
        Me.utcNewEnquiry.TabIndex = 602
        Me.utcNewEnquiry.TabPadding = New System.Drawing.Size(10, 2)
        UltraTab1.TabPage = Me.utpcGeneral
        UltraTab1.Text = "Enquiry Details"
        UltraTab2.TabPage = Me.utpcTeam
        UltraTab2.Text = "Product Details"
        UltraTab3.TabPage = Me.UltraTabPageControl1
        UltraTab3.Text = "Attachment"
        UltraTab4.TabPage = Me.UltraTabPageControl2
        UltraTab4.Text = "Link"
        UltraTab7.TabPage = Me.UltraTabPageControl3
        UltraTab7.Text = "Attachment (S)"
        Me.utcNewEnquiry.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab7})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(897, 354)
        '
        'ugbDetails
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.ugbDetails.Appearance = Appearance3
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance15.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance15
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.BottomCenter
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(999, 58)
        Me.ugbDetails.TabIndex = 1003
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(28, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(186, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Organization"
        '
        'lblDisplay
        '
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(662, 23)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(351, 18)
        Me.lblDisplay.TabIndex = 673
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(208, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(139, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Enquiries"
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
        'frmNewEnquiry
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblEnqTotal)
        Me.Controls.Add(Me.utcNewEnquiry)
        Me.Controls.Add(Me.grdNewEnquiry)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmNewEnquiry"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Enquiry"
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
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        CType(Me.grdNewEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrNewEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchBox.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.PerformLayout()
        Me.contextmenuNameCase.ResumeLayout(False)
        Me.contxtMenuCPCase.ResumeLayout(False)
        CType(Me.utcNewEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcNewEnquiry.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
