Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.tsmMy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMyEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMy_Followup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMy_Closure = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmMyReports = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMy_ReportsMain = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMy_MIS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMy_EnquiryHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMy_Dashboard = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMyMonthlyReport = New System.Windows.Forms.ToolStripMenuItem
        Me.tssReport = New System.Windows.Forms.ToolStripSeparator
        Me.tsmMy_Reminder = New System.Windows.Forms.ToolStripMenuItem
        Me.tssReminder = New System.Windows.Forms.ToolStripSeparator
        Me.tsmMy_Utility = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMy_UtilitySMS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMy_UtilityEmail = New System.Windows.Forms.ToolStripMenuItem
        Me.tssUtility = New System.Windows.Forms.ToolStripSeparator
        Me.tsmimyUploadEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMy_UploadEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tssProfile = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiQuotation = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMy_Profile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmChangePassword = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTeamManager = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTM_Closure = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmTM_AssignEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTM_ReAssignEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTM_ReOpenEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmTM_Reports = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTM_TeamReport = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTM_TeamMIS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmTM_EnquiryHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTMRepDashboard = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTeamMonthlyReport = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAdhoc = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAdhoc_Reports = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAdhoc_EnquiryHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrganization = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Enquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Followup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_EnquiryStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmOrg_AssignEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_ReAssignEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_ReOpenEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmOrg_ReportsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Report = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_MIS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_EnquiryHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgMonthlyReport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiOrgUtility = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_SMS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Email = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrgUpload = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Upload_Parameter = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Upload_Product = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Upload_Customer = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Upload_Enquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tssUpload = New System.Windows.Forms.ToolStripSeparator
        Me.tsmOrg_Master = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Parameter = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Product = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Customer = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Employee = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Team = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Tax = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Admin = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Profile = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmRegisteredTo = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_INISetting = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_ControlPanel = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Data = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Backup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Restore = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Attachment = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_AttachBackup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_AttachRestore = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_CreateDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Zap = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiWizard = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiforcelogout = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmORg_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.WebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Galbetia = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_GalbetiaEQMS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_GettingStarted = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_OnlineTutorialVideo = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Aboutus = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSysAdmin = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_UpgradeDataVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_CurrentDatabaseVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmOrg_Upgrade1to2 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Upgrade2to3 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOrg_Upgrade3to4 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmUpgradeFrom4To5 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmupgradedatabase5to6 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCreateDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSelfEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmPromotionCampaign = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmQuotation = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDashBoard = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMyTeam = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMyTeamEnquiry = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAdhocTeam = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmReports = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmMyReport = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmColdCalls = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmColdCall = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLater = New System.Windows.Forms.ToolStripMenuItem
        Me.TaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelfEnquiryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PromotionCampaignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuotationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColdCallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrReminder = New System.Windows.Forms.Timer(Me.components)
        Me.tmrlogout = New System.Windows.Forms.Timer(Me.components)
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.AllowDrop = True
        Me.mnuMain.BackColor = System.Drawing.Color.White
        Me.mnuMain.GripMargin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMy, Me.tsmTeamManager, Me.tsmAdhoc, Me.tsmOrganization, Me.tsmOrg_Admin, Me.tsmORg_Help, Me.tsmiSysAdmin, Me.tsmExit, Me.tsmEnquiry, Me.tsmMyTeam, Me.tsmReports, Me.tsmColdCalls, Me.tsmLater})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.mnuMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.mnuMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mnuMain.Size = New System.Drawing.Size(1028, 24)
        Me.mnuMain.TabIndex = 2
        Me.mnuMain.Text = "Main Menu"
        '
        'tsmMy
        '
        Me.tsmMy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMyEnquiry, Me.tsmMy_Followup, Me.tsmMy_Closure, Me.ToolStripSeparator1, Me.tsmMyReports, Me.tssReport, Me.tsmMy_Reminder, Me.tssReminder, Me.tsmMy_Utility, Me.tssUtility, Me.tsmimyUploadEnquiry, Me.tssProfile, Me.tsmiQuotation, Me.tsmMy_Profile, Me.tsmChangePassword})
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
        'tssReport
        '
        Me.tssReport.Name = "tssReport"
        Me.tssReport.Size = New System.Drawing.Size(168, 6)
        '
        'tsmMy_Reminder
        '
        Me.tsmMy_Reminder.Name = "tsmMy_Reminder"
        Me.tsmMy_Reminder.Size = New System.Drawing.Size(171, 22)
        Me.tsmMy_Reminder.Text = "&Reminder"
        '
        'tssReminder
        '
        Me.tssReminder.Name = "tssReminder"
        Me.tssReminder.Size = New System.Drawing.Size(168, 6)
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
        'tssUtility
        '
        Me.tssUtility.Name = "tssUtility"
        Me.tssUtility.Size = New System.Drawing.Size(168, 6)
        '
        'tsmimyUploadEnquiry
        '
        Me.tsmimyUploadEnquiry.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMy_UploadEnquiry})
        Me.tsmimyUploadEnquiry.Name = "tsmimyUploadEnquiry"
        Me.tsmimyUploadEnquiry.Size = New System.Drawing.Size(171, 22)
        Me.tsmimyUploadEnquiry.Text = "Upload"
        '
        'tsmMy_UploadEnquiry
        '
        Me.tsmMy_UploadEnquiry.Name = "tsmMy_UploadEnquiry"
        Me.tsmMy_UploadEnquiry.Size = New System.Drawing.Size(121, 22)
        Me.tsmMy_UploadEnquiry.Text = "Enquiry"
        '
        'tssProfile
        '
        Me.tssProfile.Name = "tssProfile"
        Me.tssProfile.Size = New System.Drawing.Size(168, 6)
        '
        'tsmiQuotation
        '
        Me.tsmiQuotation.Name = "tsmiQuotation"
        Me.tsmiQuotation.Size = New System.Drawing.Size(171, 22)
        Me.tsmiQuotation.Text = "Quotation"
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
        Me.tsmTM_Reports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTM_TeamReport, Me.tsmTM_TeamMIS, Me.tsmTM_EnquiryHistory, Me.tsmiTMRepDashboard, Me.tsmiTeamMonthlyReport})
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
        'tsmiTMRepDashboard
        '
        Me.tsmiTMRepDashboard.Name = "tsmiTMRepDashboard"
        Me.tsmiTMRepDashboard.Size = New System.Drawing.Size(159, 22)
        Me.tsmiTMRepDashboard.Text = "Dashboard"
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
        Me.tsmOrganization.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_Enquiry, Me.tsmOrg_Followup, Me.tsmOrg_EnquiryStatus, Me.ToolStripSeparator7, Me.tsmOrg_AssignEnquiry, Me.tsmOrg_ReAssignEnquiry, Me.tsmOrg_ReOpenEnquiry, Me.ToolStripSeparator8, Me.tsmOrg_ReportsMenu, Me.ToolStripSeparator9, Me.tsmiOrgUtility, Me.tsmiOrgUpload, Me.tssUpload, Me.tsmOrg_Master})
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
        'tsmiOrgUtility
        '
        Me.tsmiOrgUtility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_SMS, Me.tsmOrg_Email})
        Me.tsmiOrgUtility.Name = "tsmiOrgUtility"
        Me.tsmiOrgUtility.Size = New System.Drawing.Size(171, 22)
        Me.tsmiOrgUtility.Text = "Utility"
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
        'tsmiOrgUpload
        '
        Me.tsmiOrgUpload.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_Upload_Parameter, Me.tsmOrg_Upload_Product, Me.tsmOrg_Upload_Customer, Me.tsmOrg_Upload_Enquiry})
        Me.tsmiOrgUpload.Name = "tsmiOrgUpload"
        Me.tsmiOrgUpload.Size = New System.Drawing.Size(171, 22)
        Me.tsmiOrgUpload.Text = "Upload"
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
        'tssUpload
        '
        Me.tssUpload.Name = "tssUpload"
        Me.tssUpload.Size = New System.Drawing.Size(168, 6)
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
        'tsmOrg_Admin
        '
        Me.tsmOrg_Admin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_Profile, Me.SettingsToolStripMenuItem, Me.tsmOrg_Data, Me.tsmOrg_Attachment, Me.tsmOrg_CreateDatabase, Me.tsmOrg_Zap, Me.tsmiWizard, Me.tsmiforcelogout})
        Me.tsmOrg_Admin.Name = "tsmOrg_Admin"
        Me.tsmOrg_Admin.Size = New System.Drawing.Size(48, 20)
        Me.tsmOrg_Admin.Text = "Admin"
        '
        'tsmOrg_Profile
        '
        Me.tsmOrg_Profile.Name = "tsmOrg_Profile"
        Me.tsmOrg_Profile.Size = New System.Drawing.Size(167, 22)
        Me.tsmOrg_Profile.Text = "Profile"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRegisteredTo, Me.tsmOrg_INISetting, Me.tsmOrg_ControlPanel})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'tsmRegisteredTo
        '
        Me.tsmRegisteredTo.Name = "tsmRegisteredTo"
        Me.tsmRegisteredTo.Size = New System.Drawing.Size(152, 22)
        Me.tsmRegisteredTo.Text = "Registered To"
        '
        'tsmOrg_INISetting
        '
        Me.tsmOrg_INISetting.Name = "tsmOrg_INISetting"
        Me.tsmOrg_INISetting.Size = New System.Drawing.Size(152, 22)
        Me.tsmOrg_INISetting.Text = "INI Setting"
        '
        'tsmOrg_ControlPanel
        '
        Me.tsmOrg_ControlPanel.Name = "tsmOrg_ControlPanel"
        Me.tsmOrg_ControlPanel.Size = New System.Drawing.Size(152, 22)
        Me.tsmOrg_ControlPanel.Text = "Control Panel"
        '
        'tsmOrg_Data
        '
        Me.tsmOrg_Data.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_Backup, Me.tsmOrg_Restore})
        Me.tsmOrg_Data.Name = "tsmOrg_Data"
        Me.tsmOrg_Data.Size = New System.Drawing.Size(167, 22)
        Me.tsmOrg_Data.Text = "Data"
        '
        'tsmOrg_Backup
        '
        Me.tsmOrg_Backup.Name = "tsmOrg_Backup"
        Me.tsmOrg_Backup.Size = New System.Drawing.Size(123, 22)
        Me.tsmOrg_Backup.Text = "Backup"
        '
        'tsmOrg_Restore
        '
        Me.tsmOrg_Restore.Name = "tsmOrg_Restore"
        Me.tsmOrg_Restore.Size = New System.Drawing.Size(123, 22)
        Me.tsmOrg_Restore.Text = "Restore"
        '
        'tsmOrg_Attachment
        '
        Me.tsmOrg_Attachment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_AttachBackup, Me.tsmOrg_AttachRestore})
        Me.tsmOrg_Attachment.Name = "tsmOrg_Attachment"
        Me.tsmOrg_Attachment.Size = New System.Drawing.Size(167, 22)
        Me.tsmOrg_Attachment.Text = "Attachment"
        '
        'tsmOrg_AttachBackup
        '
        Me.tsmOrg_AttachBackup.Name = "tsmOrg_AttachBackup"
        Me.tsmOrg_AttachBackup.Size = New System.Drawing.Size(123, 22)
        Me.tsmOrg_AttachBackup.Text = "Backup"
        '
        'tsmOrg_AttachRestore
        '
        Me.tsmOrg_AttachRestore.Name = "tsmOrg_AttachRestore"
        Me.tsmOrg_AttachRestore.Size = New System.Drawing.Size(123, 22)
        Me.tsmOrg_AttachRestore.Text = "Restore"
        '
        'tsmOrg_CreateDatabase
        '
        Me.tsmOrg_CreateDatabase.Name = "tsmOrg_CreateDatabase"
        Me.tsmOrg_CreateDatabase.Size = New System.Drawing.Size(167, 22)
        Me.tsmOrg_CreateDatabase.Text = "Create Database"
        '
        'tsmOrg_Zap
        '
        Me.tsmOrg_Zap.Name = "tsmOrg_Zap"
        Me.tsmOrg_Zap.Size = New System.Drawing.Size(167, 22)
        Me.tsmOrg_Zap.Text = "Zap"
        Me.tsmOrg_Zap.Visible = False
        '
        'tsmiWizard
        '
        Me.tsmiWizard.Name = "tsmiWizard"
        Me.tsmiWizard.Size = New System.Drawing.Size(167, 22)
        Me.tsmiWizard.Text = "Wizard"
        Me.tsmiWizard.Visible = False
        '
        'tsmiforcelogout
        '
        Me.tsmiforcelogout.Name = "tsmiforcelogout"
        Me.tsmiforcelogout.Size = New System.Drawing.Size(167, 22)
        Me.tsmiforcelogout.Text = "Force Logout"
        '
        'tsmORg_Help
        '
        Me.tsmORg_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WebsiteToolStripMenuItem, Me.tsmOrg_GettingStarted, Me.tsmOrg_OnlineTutorialVideo, Me.tsmOrg_Aboutus})
        Me.tsmORg_Help.Name = "tsmORg_Help"
        Me.tsmORg_Help.Size = New System.Drawing.Size(40, 20)
        Me.tsmORg_Help.Text = "Help"
        '
        'WebsiteToolStripMenuItem
        '
        Me.WebsiteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_Galbetia, Me.tsmOrg_GalbetiaEQMS})
        Me.WebsiteToolStripMenuItem.Name = "WebsiteToolStripMenuItem"
        Me.WebsiteToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.WebsiteToolStripMenuItem.Text = "Website"
        '
        'tsmOrg_Galbetia
        '
        Me.tsmOrg_Galbetia.Name = "tsmOrg_Galbetia"
        Me.tsmOrg_Galbetia.Size = New System.Drawing.Size(198, 22)
        Me.tsmOrg_Galbetia.Text = "www.&galbetia.com"
        '
        'tsmOrg_GalbetiaEQMS
        '
        Me.tsmOrg_GalbetiaEQMS.Name = "tsmOrg_GalbetiaEQMS"
        Me.tsmOrg_GalbetiaEQMS.Size = New System.Drawing.Size(198, 22)
        Me.tsmOrg_GalbetiaEQMS.Text = "www.galbetia.com/&EQMS"
        '
        'tsmOrg_GettingStarted
        '
        Me.tsmOrg_GettingStarted.Name = "tsmOrg_GettingStarted"
        Me.tsmOrg_GettingStarted.Size = New System.Drawing.Size(191, 22)
        Me.tsmOrg_GettingStarted.Text = "Getting Started"
        '
        'tsmOrg_OnlineTutorialVideo
        '
        Me.tsmOrg_OnlineTutorialVideo.Name = "tsmOrg_OnlineTutorialVideo"
        Me.tsmOrg_OnlineTutorialVideo.Size = New System.Drawing.Size(191, 22)
        Me.tsmOrg_OnlineTutorialVideo.Text = "Online Tutorial (Video)"
        '
        'tsmOrg_Aboutus
        '
        Me.tsmOrg_Aboutus.Name = "tsmOrg_Aboutus"
        Me.tsmOrg_Aboutus.Size = New System.Drawing.Size(191, 22)
        Me.tsmOrg_Aboutus.Text = "About Us"
        Me.tsmOrg_Aboutus.Visible = False
        '
        'tsmiSysAdmin
        '
        Me.tsmiSysAdmin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_UpgradeDataVersion, Me.tsmiCreateDatabase})
        Me.tsmiSysAdmin.Name = "tsmiSysAdmin"
        Me.tsmiSysAdmin.Size = New System.Drawing.Size(68, 20)
        Me.tsmiSysAdmin.Text = "Sys Admin"
        Me.tsmiSysAdmin.Visible = False
        '
        'tsmOrg_UpgradeDataVersion
        '
        Me.tsmOrg_UpgradeDataVersion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_CurrentDatabaseVersion, Me.ToolStripSeparator12, Me.tsmOrg_Upgrade1to2, Me.tsmOrg_Upgrade2to3, Me.tsmOrg_Upgrade3to4, Me.tsmUpgradeFrom4To5, Me.tsmupgradedatabase5to6})
        Me.tsmOrg_UpgradeDataVersion.Name = "tsmOrg_UpgradeDataVersion"
        Me.tsmOrg_UpgradeDataVersion.Size = New System.Drawing.Size(213, 22)
        Me.tsmOrg_UpgradeDataVersion.Text = "Upgrade Database Version"
        '
        'tsmOrg_CurrentDatabaseVersion
        '
        Me.tsmOrg_CurrentDatabaseVersion.Name = "tsmOrg_CurrentDatabaseVersion"
        Me.tsmOrg_CurrentDatabaseVersion.Size = New System.Drawing.Size(209, 22)
        Me.tsmOrg_CurrentDatabaseVersion.Text = "Current Database Version"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(206, 6)
        '
        'tsmOrg_Upgrade1to2
        '
        Me.tsmOrg_Upgrade1to2.Name = "tsmOrg_Upgrade1to2"
        Me.tsmOrg_Upgrade1to2.Size = New System.Drawing.Size(209, 22)
        Me.tsmOrg_Upgrade1to2.Text = "Database From 1 to 2"
        '
        'tsmOrg_Upgrade2to3
        '
        Me.tsmOrg_Upgrade2to3.Name = "tsmOrg_Upgrade2to3"
        Me.tsmOrg_Upgrade2to3.Size = New System.Drawing.Size(209, 22)
        Me.tsmOrg_Upgrade2to3.Text = "Database From 2 to 3"
        '
        'tsmOrg_Upgrade3to4
        '
        Me.tsmOrg_Upgrade3to4.Name = "tsmOrg_Upgrade3to4"
        Me.tsmOrg_Upgrade3to4.Size = New System.Drawing.Size(209, 22)
        Me.tsmOrg_Upgrade3to4.Text = "Database From 3 to 4"
        '
        'tsmUpgradeFrom4To5
        '
        Me.tsmUpgradeFrom4To5.Name = "tsmUpgradeFrom4To5"
        Me.tsmUpgradeFrom4To5.Size = New System.Drawing.Size(209, 22)
        Me.tsmUpgradeFrom4To5.Text = "Database From 4 To 5"
        '
        'tsmupgradedatabase5to6
        '
        Me.tsmupgradedatabase5to6.Name = "tsmupgradedatabase5to6"
        Me.tsmupgradedatabase5to6.Size = New System.Drawing.Size(209, 22)
        Me.tsmupgradedatabase5to6.Text = "Database From 5 to 6"
        '
        'tsmiCreateDatabase
        '
        Me.tsmiCreateDatabase.Name = "tsmiCreateDatabase"
        Me.tsmiCreateDatabase.Size = New System.Drawing.Size(213, 22)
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
        Me.tsmEnquiry.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSelfEnquiry, Me.tsmPromotionCampaign, Me.tsmQuotation, Me.tsmDashBoard})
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
        'tsmQuotation
        '
        Me.tsmQuotation.Name = "tsmQuotation"
        Me.tsmQuotation.Size = New System.Drawing.Size(187, 22)
        Me.tsmQuotation.Text = "-Quotation"
        Me.tsmQuotation.Visible = False
        '
        'tsmDashBoard
        '
        Me.tsmDashBoard.Name = "tsmDashBoard"
        Me.tsmDashBoard.Size = New System.Drawing.Size(187, 22)
        Me.tsmDashBoard.Text = "Dash Board"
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
        Me.tsmColdCalls.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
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
        Me.Name = "frmMain"
        Me.Text = "EQMS"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
