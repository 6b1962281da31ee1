Partial Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainEnterprise))
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.tsmMy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMy_Followup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMy_Closure = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmMyReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMy_ReportsMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMy_MIS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMy_EnquiryHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMy_Dashboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMyMonthlyReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmMy_Reminder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmMy_Utility = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMy_UtilitySMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMy_UtilityEmail = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.UploadToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMy_UploadEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmQuotation = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMy_Profile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmChangePassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTeamManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTM_Closure = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmTM_AssignEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTM_ReAssignEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTM_ReOpenEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmTM_Reports = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTM_TeamReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTM_TeamMIS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTM_EnquiryHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeamRepDash = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeamMonthlyReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAdhoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAdhoc_Reports = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAdhoc_EnquiryHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrganization = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Enquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Followup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_EnquiryStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmOrg_AssignEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_ReAssignEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_ReOpenEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmOrg_ReportsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Report = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_MIS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_EnquiryHistory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOrgMonthlyReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.UtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_SMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Email = New System.Windows.Forms.ToolStripMenuItem()
        Me.UploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Upload_Parameter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Upload_Product = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Upload_Customer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Upload_Enquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmOrg_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Parameter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Product = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Customer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Employee = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Team = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_Tax = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAdmin = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProfileRights = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRegisterTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmINISettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOrg_ControlPanel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmData = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmBackUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAttachment = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAttachmentBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAttachmentRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmZap = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiWizard = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiforcelogout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmWebsite = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmwwwspinsocom = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmwwwspinsocomEQMS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmGettingStarted = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOnlineTutorialVideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAboutUs = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSysAdmin = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUpgradeDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCurrentDataVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmUpgradeDatabaseFrom1To2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUpgradeFrom2To3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUpgradeDatabaseFrom3To4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpgradeDatabaseFrom4To5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCreateDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSelfEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPromotionCampaign = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmQuotation1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDashBoard = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyTeam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyTeamEnquiry = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAdhocTeam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmReportMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMyReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmColdCalls = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmColdCall = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLater = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelfEnquiryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PromotionCampaignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuotationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColdCallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrReminder = New System.Windows.Forms.Timer(Me.components)
        Me.tmrlogout = New System.Windows.Forms.Timer(Me.components)
        Me.tsmupgradedatabase5to6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.BackColor = System.Drawing.Color.White
        Me.mnuMain.GripMargin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMy, Me.tsmTeamManager, Me.tsmAdhoc, Me.tsmOrganization, Me.tsmAdmin, Me.tsmHelp, Me.tsmiSysAdmin, Me.tsmExit, Me.tsmEnquiry, Me.tsmMyTeam, Me.tsmReports, Me.tsmColdCalls, Me.tsmLater})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.mnuMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.mnuMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mnuMain.Size = New System.Drawing.Size(1028, 24)
        Me.mnuMain.TabIndex = 4
        Me.mnuMain.Text = "Main Menu"
        '
        'tsmMy
        '
        Me.tsmMy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMyEnquiry, Me.tsmMy_Followup, Me.tsmMy_Closure, Me.ToolStripSeparator1, Me.tsmMyReports, Me.ToolStripSeparator2, Me.tsmMy_Reminder, Me.ToolStripSeparator3, Me.tsmMy_Utility, Me.ToolStripSeparator4, Me.UploadToolStripMenuItem1, Me.ToolStripSeparator11, Me.tsmQuotation, Me.tsmMy_Profile, Me.tsmChangePassword})
        Me.tsmMy.Name = "tsmMy"
        Me.tsmMy.Size = New System.Drawing.Size(33, 20)
        Me.tsmMy.Text = "My"
        '
        'tsmMyEnquiry
        '
        Me.tsmMyEnquiry.Name = "tsmMyEnquiry"
        Me.tsmMyEnquiry.Size = New System.Drawing.Size(171, 22)
        Me.tsmMyEnquiry.Text = "Enquiry / Lead"
        '
        'tsmMy_Followup
        '
        Me.tsmMy_Followup.Name = "tsmMy_Followup"
        Me.tsmMy_Followup.Size = New System.Drawing.Size(171, 22)
        Me.tsmMy_Followup.Text = "Followup"
        '
        'tsmMy_Closure
        '
        Me.tsmMy_Closure.Name = "tsmMy_Closure"
        Me.tsmMy_Closure.Size = New System.Drawing.Size(171, 22)
        Me.tsmMy_Closure.Text = "Closure"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(168, 6)
        '
        'tsmMyReports
        '
        Me.tsmMyReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMy_ReportsMain, Me.tsmMy_MIS, Me.tsmMy_EnquiryHistory, Me.tsmMy_Dashboard, Me.tsmiMyMonthlyReport})
        Me.tsmMyReports.Name = "tsmMyReports"
        Me.tsmMyReports.Size = New System.Drawing.Size(171, 22)
        Me.tsmMyReports.Text = "Reports"
        '
        'tsmMy_ReportsMain
        '
        Me.tsmMy_ReportsMain.Name = "tsmMy_ReportsMain"
        Me.tsmMy_ReportsMain.Size = New System.Drawing.Size(159, 22)
        Me.tsmMy_ReportsMain.Text = "Report"
        '
        'tsmMy_MIS
        '
        Me.tsmMy_MIS.Name = "tsmMy_MIS"
        Me.tsmMy_MIS.Size = New System.Drawing.Size(159, 22)
        Me.tsmMy_MIS.Text = "MIS"
        '
        'tsmMy_EnquiryHistory
        '
        Me.tsmMy_EnquiryHistory.Name = "tsmMy_EnquiryHistory"
        Me.tsmMy_EnquiryHistory.Size = New System.Drawing.Size(159, 22)
        Me.tsmMy_EnquiryHistory.Text = "Enquiry History"
        '
        'tsmMy_Dashboard
        '
        Me.tsmMy_Dashboard.Name = "tsmMy_Dashboard"
        Me.tsmMy_Dashboard.Size = New System.Drawing.Size(159, 22)
        Me.tsmMy_Dashboard.Text = "Dashboard"
        '
        'tsmiMyMonthlyReport
        '
        Me.tsmiMyMonthlyReport.Name = "tsmiMyMonthlyReport"
        Me.tsmiMyMonthlyReport.Size = New System.Drawing.Size(159, 22)
        Me.tsmiMyMonthlyReport.Text = "Monthly Report"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(168, 6)
        '
        'tsmMy_Reminder
        '
        Me.tsmMy_Reminder.Name = "tsmMy_Reminder"
        Me.tsmMy_Reminder.Size = New System.Drawing.Size(171, 22)
        Me.tsmMy_Reminder.Text = "&Reminder"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(168, 6)
        '
        'tsmMy_Utility
        '
        Me.tsmMy_Utility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMy_UtilitySMS, Me.tsmMy_UtilityEmail})
        Me.tsmMy_Utility.Name = "tsmMy_Utility"
        Me.tsmMy_Utility.Size = New System.Drawing.Size(171, 22)
        Me.tsmMy_Utility.Text = "Utility"
        '
        'tsmMy_UtilitySMS
        '
        Me.tsmMy_UtilitySMS.Name = "tsmMy_UtilitySMS"
        Me.tsmMy_UtilitySMS.Size = New System.Drawing.Size(109, 22)
        Me.tsmMy_UtilitySMS.Text = "SMS"
        '
        'tsmMy_UtilityEmail
        '
        Me.tsmMy_UtilityEmail.Name = "tsmMy_UtilityEmail"
        Me.tsmMy_UtilityEmail.Size = New System.Drawing.Size(109, 22)
        Me.tsmMy_UtilityEmail.Text = "Email"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(168, 6)
        '
        'UploadToolStripMenuItem1
        '
        Me.UploadToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMy_UploadEnquiry})
        Me.UploadToolStripMenuItem1.Name = "UploadToolStripMenuItem1"
        Me.UploadToolStripMenuItem1.Size = New System.Drawing.Size(171, 22)
        Me.UploadToolStripMenuItem1.Text = "Upload"
        '
        'tsmMy_UploadEnquiry
        '
        Me.tsmMy_UploadEnquiry.Name = "tsmMy_UploadEnquiry"
        Me.tsmMy_UploadEnquiry.Size = New System.Drawing.Size(121, 22)
        Me.tsmMy_UploadEnquiry.Text = "Enquiry"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(168, 6)
        '
        'tsmQuotation
        '
        Me.tsmQuotation.Name = "tsmQuotation"
        Me.tsmQuotation.Size = New System.Drawing.Size(171, 22)
        Me.tsmQuotation.Text = "Quotation"
        '
        'tsmMy_Profile
        '
        Me.tsmMy_Profile.Name = "tsmMy_Profile"
        Me.tsmMy_Profile.Size = New System.Drawing.Size(171, 22)
        Me.tsmMy_Profile.Text = "My Profile"
        '
        'tsmChangePassword
        '
        Me.tsmChangePassword.Name = "tsmChangePassword"
        Me.tsmChangePassword.Size = New System.Drawing.Size(171, 22)
        Me.tsmChangePassword.Text = "&Change Password"
        '
        'tsmTeamManager
        '
        Me.tsmTeamManager.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTM_Closure, Me.ToolStripSeparator5, Me.tsmTM_AssignEnquiry, Me.tsmTM_ReAssignEnquiry, Me.tsmTM_ReOpenEnquiry, Me.ToolStripSeparator6, Me.tsmTM_Reports})
        Me.tsmTeamManager.Name = "tsmTeamManager"
        Me.tsmTeamManager.Size = New System.Drawing.Size(90, 20)
        Me.tsmTeamManager.Text = "Team Manager"
        '
        'tsmTM_Closure
        '
        Me.tsmTM_Closure.Name = "tsmTM_Closure"
        Me.tsmTM_Closure.Size = New System.Drawing.Size(171, 22)
        Me.tsmTM_Closure.Text = "Closure"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(168, 6)
        '
        'tsmTM_AssignEnquiry
        '
        Me.tsmTM_AssignEnquiry.Name = "tsmTM_AssignEnquiry"
        Me.tsmTM_AssignEnquiry.Size = New System.Drawing.Size(171, 22)
        Me.tsmTM_AssignEnquiry.Text = "Assign Enquiry"
        '
        'tsmTM_ReAssignEnquiry
        '
        Me.tsmTM_ReAssignEnquiry.Name = "tsmTM_ReAssignEnquiry"
        Me.tsmTM_ReAssignEnquiry.Size = New System.Drawing.Size(171, 22)
        Me.tsmTM_ReAssignEnquiry.Text = "Re Assign Enquiry"
        '
        'tsmTM_ReOpenEnquiry
        '
        Me.tsmTM_ReOpenEnquiry.Name = "tsmTM_ReOpenEnquiry"
        Me.tsmTM_ReOpenEnquiry.Size = New System.Drawing.Size(171, 22)
        Me.tsmTM_ReOpenEnquiry.Text = "Re Open Enquiry"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(168, 6)
        '
        'tsmTM_Reports
        '
        Me.tsmTM_Reports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTM_TeamReport, Me.tsmTM_TeamMIS, Me.tsmTM_EnquiryHistory, Me.tsmiTeamRepDash, Me.tsmiTeamMonthlyReport})
        Me.tsmTM_Reports.Name = "tsmTM_Reports"
        Me.tsmTM_Reports.Size = New System.Drawing.Size(171, 22)
        Me.tsmTM_Reports.Text = "Reports"
        '
        'tsmTM_TeamReport
        '
        Me.tsmTM_TeamReport.Name = "tsmTM_TeamReport"
        Me.tsmTM_TeamReport.Size = New System.Drawing.Size(159, 22)
        Me.tsmTM_TeamReport.Text = "Team Report"
        '
        'tsmTM_TeamMIS
        '
        Me.tsmTM_TeamMIS.Name = "tsmTM_TeamMIS"
        Me.tsmTM_TeamMIS.Size = New System.Drawing.Size(159, 22)
        Me.tsmTM_TeamMIS.Text = "Team MIS"
        '
        'tsmTM_EnquiryHistory
        '
        Me.tsmTM_EnquiryHistory.Name = "tsmTM_EnquiryHistory"
        Me.tsmTM_EnquiryHistory.Size = New System.Drawing.Size(159, 22)
        Me.tsmTM_EnquiryHistory.Text = "Enquiry History"
        '
        'tsmiTeamRepDash
        '
        Me.tsmiTeamRepDash.Name = "tsmiTeamRepDash"
        Me.tsmiTeamRepDash.Size = New System.Drawing.Size(159, 22)
        Me.tsmiTeamRepDash.Text = "Dashboard"
        '
        'tsmiTeamMonthlyReport
        '
        Me.tsmiTeamMonthlyReport.Name = "tsmiTeamMonthlyReport"
        Me.tsmiTeamMonthlyReport.Size = New System.Drawing.Size(159, 22)
        Me.tsmiTeamMonthlyReport.Text = "Monthly Report"
        '
        'tsmAdhoc
        '
        Me.tsmAdhoc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAdhoc_Reports})
        Me.tsmAdhoc.Name = "tsmAdhoc"
        Me.tsmAdhoc.Size = New System.Drawing.Size(49, 20)
        Me.tsmAdhoc.Text = "Adhoc"
        '
        'tsmAdhoc_Reports
        '
        Me.tsmAdhoc_Reports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAdhoc_EnquiryHistory})
        Me.tsmAdhoc_Reports.Name = "tsmAdhoc_Reports"
        Me.tsmAdhoc_Reports.Size = New System.Drawing.Size(123, 22)
        Me.tsmAdhoc_Reports.Text = "Reports"
        '
        'tsmAdhoc_EnquiryHistory
        '
        Me.tsmAdhoc_EnquiryHistory.Name = "tsmAdhoc_EnquiryHistory"
        Me.tsmAdhoc_EnquiryHistory.Size = New System.Drawing.Size(158, 22)
        Me.tsmAdhoc_EnquiryHistory.Text = "Enquiry History"
        '
        'tsmOrganization
        '
        Me.tsmOrganization.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_Enquiry, Me.tsmOrg_Followup, Me.tsmOrg_EnquiryStatus, Me.ToolStripSeparator7, Me.tsmOrg_AssignEnquiry, Me.tsmOrg_ReAssignEnquiry, Me.tsmOrg_ReOpenEnquiry, Me.ToolStripSeparator8, Me.tsmOrg_ReportsMenu, Me.ToolStripSeparator9, Me.UtilityToolStripMenuItem, Me.UploadToolStripMenuItem, Me.ToolStripSeparator10, Me.tsmOrg_Master})
        Me.tsmOrganization.Name = "tsmOrganization"
        Me.tsmOrganization.Size = New System.Drawing.Size(80, 20)
        Me.tsmOrganization.Text = "Organization"
        '
        'tsmOrg_Enquiry
        '
        Me.tsmOrg_Enquiry.Name = "tsmOrg_Enquiry"
        Me.tsmOrg_Enquiry.Size = New System.Drawing.Size(171, 22)
        Me.tsmOrg_Enquiry.Text = "Enquiry / Lead"
        '
        'tsmOrg_Followup
        '
        Me.tsmOrg_Followup.Name = "tsmOrg_Followup"
        Me.tsmOrg_Followup.Size = New System.Drawing.Size(171, 22)
        Me.tsmOrg_Followup.Text = "Followup"
        Me.tsmOrg_Followup.Visible = False
        '
        'tsmOrg_EnquiryStatus
        '
        Me.tsmOrg_EnquiryStatus.Name = "tsmOrg_EnquiryStatus"
        Me.tsmOrg_EnquiryStatus.Size = New System.Drawing.Size(171, 22)
        Me.tsmOrg_EnquiryStatus.Text = "&Closure"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(168, 6)
        '
        'tsmOrg_AssignEnquiry
        '
        Me.tsmOrg_AssignEnquiry.Name = "tsmOrg_AssignEnquiry"
        Me.tsmOrg_AssignEnquiry.Size = New System.Drawing.Size(171, 22)
        Me.tsmOrg_AssignEnquiry.Text = "Assign Enquiry"
        '
        'tsmOrg_ReAssignEnquiry
        '
        Me.tsmOrg_ReAssignEnquiry.Name = "tsmOrg_ReAssignEnquiry"
        Me.tsmOrg_ReAssignEnquiry.Size = New System.Drawing.Size(171, 22)
        Me.tsmOrg_ReAssignEnquiry.Text = "Re Assign Enquiry"
        '
        'tsmOrg_ReOpenEnquiry
        '
        Me.tsmOrg_ReOpenEnquiry.Name = "tsmOrg_ReOpenEnquiry"
        Me.tsmOrg_ReOpenEnquiry.Size = New System.Drawing.Size(171, 22)
        Me.tsmOrg_ReOpenEnquiry.Text = "Re Open Enquiry"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(168, 6)
        '
        'tsmOrg_ReportsMenu
        '
        Me.tsmOrg_ReportsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_Report, Me.tsmOrg_MIS, Me.tsmOrg_EnquiryHistory, Me.tsmiOrgMonthlyReport})
        Me.tsmOrg_ReportsMenu.Name = "tsmOrg_ReportsMenu"
        Me.tsmOrg_ReportsMenu.Size = New System.Drawing.Size(171, 22)
        Me.tsmOrg_ReportsMenu.Text = "Reports"
        '
        'tsmOrg_Report
        '
        Me.tsmOrg_Report.Name = "tsmOrg_Report"
        Me.tsmOrg_Report.Size = New System.Drawing.Size(159, 22)
        Me.tsmOrg_Report.Text = "Report"
        '
        'tsmOrg_MIS
        '
        Me.tsmOrg_MIS.Name = "tsmOrg_MIS"
        Me.tsmOrg_MIS.Size = New System.Drawing.Size(159, 22)
        Me.tsmOrg_MIS.Text = "MIS"
        '
        'tsmOrg_EnquiryHistory
        '
        Me.tsmOrg_EnquiryHistory.Name = "tsmOrg_EnquiryHistory"
        Me.tsmOrg_EnquiryHistory.Size = New System.Drawing.Size(159, 22)
        Me.tsmOrg_EnquiryHistory.Text = "Enquiry History"
        '
        'tsmiOrgMonthlyReport
        '
        Me.tsmiOrgMonthlyReport.Name = "tsmiOrgMonthlyReport"
        Me.tsmiOrgMonthlyReport.Size = New System.Drawing.Size(159, 22)
        Me.tsmiOrgMonthlyReport.Text = "Monthly Report"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(168, 6)
        '
        'UtilityToolStripMenuItem
        '
        Me.UtilityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_SMS, Me.tsmOrg_Email})
        Me.UtilityToolStripMenuItem.Name = "UtilityToolStripMenuItem"
        Me.UtilityToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.UtilityToolStripMenuItem.Text = "Utility"
        '
        'tsmOrg_SMS
        '
        Me.tsmOrg_SMS.Name = "tsmOrg_SMS"
        Me.tsmOrg_SMS.Size = New System.Drawing.Size(109, 22)
        Me.tsmOrg_SMS.Text = "SMS"
        '
        'tsmOrg_Email
        '
        Me.tsmOrg_Email.Name = "tsmOrg_Email"
        Me.tsmOrg_Email.Size = New System.Drawing.Size(109, 22)
        Me.tsmOrg_Email.Text = "Email"
        '
        'UploadToolStripMenuItem
        '
        Me.UploadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_Upload_Parameter, Me.tsmOrg_Upload_Product, Me.tsmOrg_Upload_Customer, Me.tsmOrg_Upload_Enquiry})
        Me.UploadToolStripMenuItem.Name = "UploadToolStripMenuItem"
        Me.UploadToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.UploadToolStripMenuItem.Text = "Upload"
        '
        'tsmOrg_Upload_Parameter
        '
        Me.tsmOrg_Upload_Parameter.Name = "tsmOrg_Upload_Parameter"
        Me.tsmOrg_Upload_Parameter.Size = New System.Drawing.Size(135, 22)
        Me.tsmOrg_Upload_Parameter.Text = "Parameter"
        '
        'tsmOrg_Upload_Product
        '
        Me.tsmOrg_Upload_Product.Name = "tsmOrg_Upload_Product"
        Me.tsmOrg_Upload_Product.Size = New System.Drawing.Size(135, 22)
        Me.tsmOrg_Upload_Product.Text = "Product"
        '
        'tsmOrg_Upload_Customer
        '
        Me.tsmOrg_Upload_Customer.Name = "tsmOrg_Upload_Customer"
        Me.tsmOrg_Upload_Customer.Size = New System.Drawing.Size(135, 22)
        Me.tsmOrg_Upload_Customer.Text = "Customer"
        '
        'tsmOrg_Upload_Enquiry
        '
        Me.tsmOrg_Upload_Enquiry.Name = "tsmOrg_Upload_Enquiry"
        Me.tsmOrg_Upload_Enquiry.Size = New System.Drawing.Size(135, 22)
        Me.tsmOrg_Upload_Enquiry.Text = "Enquiry"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(168, 6)
        '
        'tsmOrg_Master
        '
        Me.tsmOrg_Master.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_Parameter, Me.tsmOrg_Product, Me.tsmOrg_Customer, Me.tsmOrg_Employee, Me.tsmOrg_Team, Me.tsmOrg_Tax})
        Me.tsmOrg_Master.Name = "tsmOrg_Master"
        Me.tsmOrg_Master.Size = New System.Drawing.Size(171, 22)
        Me.tsmOrg_Master.Text = "Master"
        '
        'tsmOrg_Parameter
        '
        Me.tsmOrg_Parameter.Name = "tsmOrg_Parameter"
        Me.tsmOrg_Parameter.Size = New System.Drawing.Size(135, 22)
        Me.tsmOrg_Parameter.Text = "Parameter"
        '
        'tsmOrg_Product
        '
        Me.tsmOrg_Product.Name = "tsmOrg_Product"
        Me.tsmOrg_Product.Size = New System.Drawing.Size(135, 22)
        Me.tsmOrg_Product.Text = "Product"
        '
        'tsmOrg_Customer
        '
        Me.tsmOrg_Customer.Name = "tsmOrg_Customer"
        Me.tsmOrg_Customer.Size = New System.Drawing.Size(135, 22)
        Me.tsmOrg_Customer.Text = "Customer"
        '
        'tsmOrg_Employee
        '
        Me.tsmOrg_Employee.Name = "tsmOrg_Employee"
        Me.tsmOrg_Employee.Size = New System.Drawing.Size(135, 22)
        Me.tsmOrg_Employee.Text = "Employee"
        '
        'tsmOrg_Team
        '
        Me.tsmOrg_Team.Name = "tsmOrg_Team"
        Me.tsmOrg_Team.Size = New System.Drawing.Size(135, 22)
        Me.tsmOrg_Team.Text = "Team"
        '
        'tsmOrg_Tax
        '
        Me.tsmOrg_Tax.Name = "tsmOrg_Tax"
        Me.tsmOrg_Tax.Size = New System.Drawing.Size(135, 22)
        Me.tsmOrg_Tax.Text = "Tax"
        '
        'tsmAdmin
        '
        Me.tsmAdmin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmProfileRights, Me.tsmSettings, Me.tsmData, Me.tsmAttachment, Me.tsmZap, Me.tsmiWizard, Me.tsmiforcelogout})
        Me.tsmAdmin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmAdmin.Name = "tsmAdmin"
        Me.tsmAdmin.Size = New System.Drawing.Size(48, 20)
        Me.tsmAdmin.Text = "&Admin"
        '
        'tsmProfileRights
        '
        Me.tsmProfileRights.Name = "tsmProfileRights"
        Me.tsmProfileRights.Size = New System.Drawing.Size(152, 22)
        Me.tsmProfileRights.Text = "&Profile Rights"
        '
        'tsmSettings
        '
        Me.tsmSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRegisterTo, Me.tsmINISettings, Me.tsmOrg_ControlPanel})
        Me.tsmSettings.Name = "tsmSettings"
        Me.tsmSettings.Size = New System.Drawing.Size(152, 22)
        Me.tsmSettings.Text = "&Settings"
        '
        'tsmRegisterTo
        '
        Me.tsmRegisterTo.Name = "tsmRegisterTo"
        Me.tsmRegisterTo.Size = New System.Drawing.Size(152, 22)
        Me.tsmRegisterTo.Text = "&Registered To"
        '
        'tsmINISettings
        '
        Me.tsmINISettings.Name = "tsmINISettings"
        Me.tsmINISettings.Size = New System.Drawing.Size(152, 22)
        Me.tsmINISettings.Text = "&INI Settings"
        '
        'tsmOrg_ControlPanel
        '
        Me.tsmOrg_ControlPanel.Name = "tsmOrg_ControlPanel"
        Me.tsmOrg_ControlPanel.Size = New System.Drawing.Size(152, 22)
        Me.tsmOrg_ControlPanel.Text = "Contol Panel"
        '
        'tsmData
        '
        Me.tsmData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmBackUP, Me.tsmRestore})
        Me.tsmData.Name = "tsmData"
        Me.tsmData.Size = New System.Drawing.Size(152, 22)
        Me.tsmData.Text = "Data"
        '
        'tsmBackUP
        '
        Me.tsmBackUP.Name = "tsmBackUP"
        Me.tsmBackUP.Size = New System.Drawing.Size(123, 22)
        Me.tsmBackUP.Text = "&Backup"
        '
        'tsmRestore
        '
        Me.tsmRestore.Name = "tsmRestore"
        Me.tsmRestore.Size = New System.Drawing.Size(123, 22)
        Me.tsmRestore.Text = "&Restore"
        '
        'tsmAttachment
        '
        Me.tsmAttachment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAttachmentBackup, Me.tsmAttachmentRestore})
        Me.tsmAttachment.Name = "tsmAttachment"
        Me.tsmAttachment.Size = New System.Drawing.Size(152, 22)
        Me.tsmAttachment.Text = "Attachment"
        '
        'tsmAttachmentBackup
        '
        Me.tsmAttachmentBackup.Name = "tsmAttachmentBackup"
        Me.tsmAttachmentBackup.Size = New System.Drawing.Size(182, 22)
        Me.tsmAttachmentBackup.Text = "Attachment Backu&p"
        '
        'tsmAttachmentRestore
        '
        Me.tsmAttachmentRestore.Name = "tsmAttachmentRestore"
        Me.tsmAttachmentRestore.Size = New System.Drawing.Size(182, 22)
        Me.tsmAttachmentRestore.Text = "Attachment &Restore"
        '
        'tsmZap
        '
        Me.tsmZap.Name = "tsmZap"
        Me.tsmZap.Size = New System.Drawing.Size(152, 22)
        Me.tsmZap.Text = "&Zap"
        Me.tsmZap.Visible = False
        '
        'tsmiWizard
        '
        Me.tsmiWizard.Name = "tsmiWizard"
        Me.tsmiWizard.Size = New System.Drawing.Size(152, 22)
        Me.tsmiWizard.Text = "Wizard"
        Me.tsmiWizard.Visible = False
        '
        'tsmiforcelogout
        '
        Me.tsmiforcelogout.Name = "tsmiforcelogout"
        Me.tsmiforcelogout.Size = New System.Drawing.Size(152, 22)
        Me.tsmiforcelogout.Text = "Force Logout"
        '
        'tsmHelp
        '
        Me.tsmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmWebsite, Me.tsmGettingStarted, Me.tsmOnlineTutorialVideo, Me.tsmAboutUs})
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.Size = New System.Drawing.Size(40, 20)
        Me.tsmHelp.Text = "&Help"
        '
        'tsmWebsite
        '
        Me.tsmWebsite.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmwwwspinsocom, Me.tsmwwwspinsocomEQMS})
        Me.tsmWebsite.Name = "tsmWebsite"
        Me.tsmWebsite.Size = New System.Drawing.Size(191, 22)
        Me.tsmWebsite.Text = "&Website"
        '
        'tsmwwwspinsocom
        '
        Me.tsmwwwspinsocom.Name = "tsmwwwspinsocom"
        Me.tsmwwwspinsocom.Size = New System.Drawing.Size(198, 22)
        Me.tsmwwwspinsocom.Text = "www.&galbetia.example"
        '
        'tsmwwwspinsocomEQMS
        '
        Me.tsmwwwspinsocomEQMS.Name = "tsmwwwspinsocomEQMS"
        Me.tsmwwwspinsocomEQMS.Size = New System.Drawing.Size(198, 22)
        Me.tsmwwwspinsocomEQMS.Text = "www.galbetia.example/&EQMS"
        '
        'tsmGettingStarted
        '
        Me.tsmGettingStarted.Name = "tsmGettingStarted"
        Me.tsmGettingStarted.Size = New System.Drawing.Size(191, 22)
        Me.tsmGettingStarted.Text = "&Getting Started"
        '
        'tsmOnlineTutorialVideo
        '
        Me.tsmOnlineTutorialVideo.Name = "tsmOnlineTutorialVideo"
        Me.tsmOnlineTutorialVideo.Size = New System.Drawing.Size(191, 22)
        Me.tsmOnlineTutorialVideo.Text = "Online Tutorial (Video)"
        '
        'tsmAboutUs
        '
        Me.tsmAboutUs.Name = "tsmAboutUs"
        Me.tsmAboutUs.Size = New System.Drawing.Size(191, 22)
        Me.tsmAboutUs.Text = "&About Us"
        Me.tsmAboutUs.Visible = False
        '
        'tsmiSysAdmin
        '
        Me.tsmiSysAdmin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmUpgradeDatabase, Me.tsmiCreateDatabase})
        Me.tsmiSysAdmin.Name = "tsmiSysAdmin"
        Me.tsmiSysAdmin.Size = New System.Drawing.Size(68, 20)
        Me.tsmiSysAdmin.Text = "Sys Admin"
        Me.tsmiSysAdmin.Visible = False
        '
        'tsmUpgradeDatabase
        '
        Me.tsmUpgradeDatabase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCurrentDataVersion, Me.ToolStripSeparator12, Me.tsmUpgradeDatabaseFrom1To2, Me.tsmUpgradeFrom2To3, Me.tsmUpgradeDatabaseFrom3To4, Me.UpgradeDatabaseFrom4To5ToolStripMenuItem, Me.tsmupgradedatabase5to6})
        Me.tsmUpgradeDatabase.Name = "tsmUpgradeDatabase"
        Me.tsmUpgradeDatabase.Size = New System.Drawing.Size(175, 22)
        Me.tsmUpgradeDatabase.Text = "Upgrade Database"
        '
        'tsmCurrentDataVersion
        '
        Me.tsmCurrentDataVersion.Name = "tsmCurrentDataVersion"
        Me.tsmCurrentDataVersion.Size = New System.Drawing.Size(233, 22)
        Me.tsmCurrentDataVersion.Text = "Current Data Version"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(230, 6)
        '
        'tsmUpgradeDatabaseFrom1To2
        '
        Me.tsmUpgradeDatabaseFrom1To2.Name = "tsmUpgradeDatabaseFrom1To2"
        Me.tsmUpgradeDatabaseFrom1To2.Size = New System.Drawing.Size(233, 22)
        Me.tsmUpgradeDatabaseFrom1To2.Text = "Upgrade Database From 1 to 2"
        '
        'tsmUpgradeFrom2To3
        '
        Me.tsmUpgradeFrom2To3.Name = "tsmUpgradeFrom2To3"
        Me.tsmUpgradeFrom2To3.Size = New System.Drawing.Size(233, 22)
        Me.tsmUpgradeFrom2To3.Text = "Upgrade Database From 2 to 3"
        '
        'tsmUpgradeDatabaseFrom3To4
        '
        Me.tsmUpgradeDatabaseFrom3To4.Name = "tsmUpgradeDatabaseFrom3To4"
        Me.tsmUpgradeDatabaseFrom3To4.Size = New System.Drawing.Size(233, 22)
        Me.tsmUpgradeDatabaseFrom3To4.Text = "Upgrade Database From 3 to 4"
        '
        'UpgradeDatabaseFrom4To5ToolStripMenuItem
        '
        Me.UpgradeDatabaseFrom4To5ToolStripMenuItem.Name = "UpgradeDatabaseFrom4To5ToolStripMenuItem"
        Me.UpgradeDatabaseFrom4To5ToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.UpgradeDatabaseFrom4To5ToolStripMenuItem.Text = "Upgrade Database From 4 to 5"
        '
        'tsmiCreateDatabase
        '
        Me.tsmiCreateDatabase.Name = "tsmiCreateDatabase"
        Me.tsmiCreateDatabase.Size = New System.Drawing.Size(175, 22)
        Me.tsmiCreateDatabase.Text = "Create Database"
        '
        'tsmExit
        '
        Me.tsmExit.Name = "tsmExit"
        Me.tsmExit.Size = New System.Drawing.Size(37, 20)
        Me.tsmExit.Text = "E&xit"
        '
        'tsmEnquiry
        '
        Me.tsmEnquiry.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSelfEnquiry, Me.tsmPromotionCampaign, Me.tsmQuotation1, Me.tsmDashBoard})
        Me.tsmEnquiry.Name = "tsmEnquiry"
        Me.tsmEnquiry.Size = New System.Drawing.Size(55, 20)
        Me.tsmEnquiry.Text = "&Enquiry"
        Me.tsmEnquiry.Visible = False
        '
        'tsmSelfEnquiry
        '
        Me.tsmSelfEnquiry.Name = "tsmSelfEnquiry"
        Me.tsmSelfEnquiry.Size = New System.Drawing.Size(187, 22)
        Me.tsmSelfEnquiry.Text = "-Self Enquiry"
        Me.tsmSelfEnquiry.Visible = False
        '
        'tsmPromotionCampaign
        '
        Me.tsmPromotionCampaign.Name = "tsmPromotionCampaign"
        Me.tsmPromotionCampaign.Size = New System.Drawing.Size(187, 22)
        Me.tsmPromotionCampaign.Text = "-Promotion Campaign"
        Me.tsmPromotionCampaign.Visible = False
        '
        'tsmQuotation1
        '
        Me.tsmQuotation1.Name = "tsmQuotation1"
        Me.tsmQuotation1.Size = New System.Drawing.Size(187, 22)
        Me.tsmQuotation1.Text = "-Quotation"
        Me.tsmQuotation1.Visible = False
        '
        'tsmDashBoard
        '
        Me.tsmDashBoard.Name = "tsmDashBoard"
        Me.tsmDashBoard.Size = New System.Drawing.Size(187, 22)
        Me.tsmDashBoard.Text = "&Dash Board"
        '
        'tsmMyTeam
        '
        Me.tsmMyTeam.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMyTeamEnquiry, Me.tsmAdhocTeam})
        Me.tsmMyTeam.Name = "tsmMyTeam"
        Me.tsmMyTeam.Size = New System.Drawing.Size(62, 20)
        Me.tsmMyTeam.Text = "My &Team"
        Me.tsmMyTeam.Visible = False
        '
        'tsmMyTeamEnquiry
        '
        Me.tsmMyTeamEnquiry.Name = "tsmMyTeamEnquiry"
        Me.tsmMyTeamEnquiry.Size = New System.Drawing.Size(144, 22)
        Me.tsmMyTeamEnquiry.Text = "&Enquiry"
        '
        'tsmAdhocTeam
        '
        Me.tsmAdhocTeam.Name = "tsmAdhocTeam"
        Me.tsmAdhocTeam.Size = New System.Drawing.Size(144, 22)
        Me.tsmAdhocTeam.Text = "&Adhoc Team"
        '
        'tsmReports
        '
        Me.tsmReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmReportMenu, Me.tsmMyReport})
        Me.tsmReports.Name = "tsmReports"
        Me.tsmReports.Size = New System.Drawing.Size(57, 20)
        Me.tsmReports.Text = "&Reports"
        Me.tsmReports.Visible = False
        '
        'tsmReportMenu
        '
        Me.tsmReportMenu.Name = "tsmReportMenu"
        Me.tsmReportMenu.Size = New System.Drawing.Size(135, 22)
        Me.tsmReportMenu.Text = "&Reports"
        '
        'tsmMyReport
        '
        Me.tsmMyReport.Name = "tsmMyReport"
        Me.tsmMyReport.Size = New System.Drawing.Size(135, 22)
        Me.tsmMyReport.Text = "&My Report"
        '
        'tsmColdCalls
        '
        Me.tsmColdCalls.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmColdCall})
        Me.tsmColdCalls.Name = "tsmColdCalls"
        Me.tsmColdCalls.Size = New System.Drawing.Size(64, 20)
        Me.tsmColdCalls.Text = "-Cold Call"
        Me.tsmColdCalls.Visible = False
        '
        'tsmColdCall
        '
        Me.tsmColdCall.Name = "tsmColdCall"
        Me.tsmColdCall.Size = New System.Drawing.Size(126, 22)
        Me.tsmColdCall.Text = "Cold Call"
        '
        'tsmLater
        '
        Me.tsmLater.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TaxToolStripMenuItem, Me.SelfEnquiryToolStripMenuItem, Me.PromotionCampaignToolStripMenuItem, Me.QuotationToolStripMenuItem, Me.ColdCallToolStripMenuItem})
        Me.tsmLater.Name = "tsmLater"
        Me.tsmLater.Size = New System.Drawing.Size(44, 20)
        Me.tsmLater.Text = "Later"
        Me.tsmLater.Visible = False
        '
        'TaxToolStripMenuItem
        '
        Me.TaxToolStripMenuItem.Name = "TaxToolStripMenuItem"
        Me.TaxToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.TaxToolStripMenuItem.Text = "Tax"
        '
        'SelfEnquiryToolStripMenuItem
        '
        Me.SelfEnquiryToolStripMenuItem.Name = "SelfEnquiryToolStripMenuItem"
        Me.SelfEnquiryToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.SelfEnquiryToolStripMenuItem.Text = "Self Enquiry"
        '
        'PromotionCampaignToolStripMenuItem
        '
        Me.PromotionCampaignToolStripMenuItem.Name = "PromotionCampaignToolStripMenuItem"
        Me.PromotionCampaignToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.PromotionCampaignToolStripMenuItem.Text = "Promotion Campaign"
        '
        'QuotationToolStripMenuItem
        '
        Me.QuotationToolStripMenuItem.Name = "QuotationToolStripMenuItem"
        Me.QuotationToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.QuotationToolStripMenuItem.Text = "-Quotation"
        '
        'ColdCallToolStripMenuItem
        '
        Me.ColdCallToolStripMenuItem.Name = "ColdCallToolStripMenuItem"
        Me.ColdCallToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ColdCallToolStripMenuItem.Text = "-Cold Call"
        '
        'tmrReminder
        '
        Me.tmrReminder.Interval = 5000
        '
        'tmrlogout
        '
        Me.tmrlogout.Interval = 300000
        '
        'tsmupgradedatabase5to6
        '
        Me.tsmupgradedatabase5to6.Name = "tsmupgradedatabase5to6"
        Me.tsmupgradedatabase5to6.Size = New System.Drawing.Size(233, 22)
        Me.tsmupgradedatabase5to6.Text = "Upgrade Database From 5 to 6"
        '
        'frmMainEnterprise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.main
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.mnuMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMainEnterprise"
        Me.Text = "EQMS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
