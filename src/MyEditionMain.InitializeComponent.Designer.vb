Partial Class MyEditionMain
  Inherits System.Windows.Forms.Form

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
    Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
    Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
    Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
    Dim UltraExplorerBarGroup5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
    Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim UltraExplorerBarGroup6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
    Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
    Dim DockableControlPane2 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("98401df1-0d7f-4100-b208-0a5dbb517757"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("aad9fa8f-cbea-4dcd-9689-60df0b987b0a"), -1)
    Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("aad9fa8f-cbea-4dcd-9689-60df0b987b0a"))
    Dim Appearance1 As Infragistics.Win.Appearance
    Dim resources As System.ComponentModel.ComponentResourceManager
    Me.UExplorerbar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
    Me.mnuMain = New System.Windows.Forms.MenuStrip()
    Me.tsmMy = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMyEnquiry = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMy_Followup = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMy_Closure = New System.Windows.Forms.ToolStripMenuItem()
    Me.tssMyClosure = New System.Windows.Forms.ToolStripSeparator()
    Me.tsmMyReports = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMy_ReportsMain = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMy_MIS = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMy_EnquiryHistory = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMy_Dashboard = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmiMyMonthlyReport = New System.Windows.Forms.ToolStripMenuItem()
    Me.tss_Report = New System.Windows.Forms.ToolStripSeparator()
    Me.tsmMy_Reminder = New System.Windows.Forms.ToolStripMenuItem()
    Me.tssMyReminder = New System.Windows.Forms.ToolStripSeparator()
    Me.tsmMy_Utility = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMy_UtilitySMS = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMy_UtilityEmail = New System.Windows.Forms.ToolStripMenuItem()
    Me.tssutility = New System.Windows.Forms.ToolStripSeparator()
    Me.UploadToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMy_UploadEnquiry = New System.Windows.Forms.ToolStripMenuItem()
    Me.tssMyUplaod = New System.Windows.Forms.ToolStripSeparator()
    Me.tsmMy_Profile = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmChangePassword = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmiMaster = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmiParameterMaster = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmiProductMaster = New System.Windows.Forms.ToolStripMenuItem()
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
    Me.tssClosure = New System.Windows.Forms.ToolStripSeparator()
    Me.tsmOrg_AssignEnquiry = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_ReAssignEnquiry = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_ReOpenEnquiry = New System.Windows.Forms.ToolStripMenuItem()
    Me.tssReopen = New System.Windows.Forms.ToolStripSeparator()
    Me.tsmOrg_ReportsMenu = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Report = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_MIS = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_EnquiryHistory = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmiOrgMonthlyReport = New System.Windows.Forms.ToolStripMenuItem()
    Me.tssReport = New System.Windows.Forms.ToolStripSeparator()
    Me.UtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_SMS = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Email = New System.Windows.Forms.ToolStripMenuItem()
    Me.UploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Upload_Parameter = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Upload_Product = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Upload_Customer = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Upload_Enquiry = New System.Windows.Forms.ToolStripMenuItem()
    Me.tssUpload = New System.Windows.Forms.ToolStripSeparator()
    Me.tsmOrg_Master = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Parameter = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Product = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Customer = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Employee = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Team = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOrg_Tax = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmiOrgQuo = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmAdmin = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmSettings = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmRegisterTo = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmINISettings = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmiControlPanel = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmData = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmBackUP = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmRestore = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmZap = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmUpgradeDatabase = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmCurrentDataVersion = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
    Me.tsmUpgradeDatabaseFrom1To2 = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmUpgradeFrom2To3 = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmUpgradeDatabaseFrom3To4 = New System.Windows.Forms.ToolStripMenuItem()
    Me.UpgradeDatabaseFrom4To5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmiWizard = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmWebsite = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmwwwspinsocom = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmwwwspinsocomEQMS = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmGettingStarted = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmOnlineTutorialVideo = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmReports = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmMyReport = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmUpload = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmUploadProduct = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmUploadEnquiry = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmWindow = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsmShowSteps = New System.Windows.Forms.ToolStripMenuItem()
    Me.tmrReminder = New System.Windows.Forms.Timer(Me.components)
    Me.UltraDockManager = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
    Me._MyEditionMainUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
    Me._MyEditionMainUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
    Me._MyEditionMainUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
    Me._MyEditionMainUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea()
    Me._MyEditionMainAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl()
    Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow()
    Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea()
    CType(Me.UExplorerbar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.mnuMain.SuspendLayout()
    CType(Me.UltraDockManager, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.DockableWindow1.SuspendLayout()
    Me.WindowDockingArea1.SuspendLayout()
    Me.SuspendLayout()
    '
    'UExplorerbar
    '
    Appearance1 = New Infragistics.Win.Appearance()
    Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer))
    Appearance1.BackColor2 = System.Drawing.Color.White
    Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
    Me.UExplorerbar.Appearance = Appearance1
    Me.UExplorerbar.ColumnSpacing = 0
    UltraExplorerBarGroup1.ItemSettings.Style = Infragistics.Win.UltraWinExplorerBar.ItemStyle.StateButton
    UltraExplorerBarGroup1.Settings.AllowDrag = Infragistics.Win.DefaultableBoolean.[False]
    UltraExplorerBarGroup1.Settings.AllowEdit = Infragistics.Win.DefaultableBoolean.[False]
    UltraExplorerBarGroup1.Settings.AllowItemDrop = Infragistics.Win.DefaultableBoolean.[False]
    UltraExplorerBarGroup1.Settings.AllowItemUncheck = Infragistics.Win.DefaultableBoolean.[False]
    Appearance41.BackColor = System.Drawing.Color.Transparent
    Appearance41.BorderColor3DBase = System.Drawing.Color.Transparent
    Appearance41.Cursor = System.Windows.Forms.Cursors.Default
    Appearance41.FontData.SizeInPoints = 18.0!
    UltraExplorerBarGroup1.Settings.AppearancesSmall.HeaderAppearance = Appearance41
    UltraExplorerBarGroup1.Text = " Manage Your leads in 3 Easy  Steps"
    UltraExplorerBarGroup2.Key = "Enquiry"
    UltraExplorerBarGroup2.Text = "Enquiry"
    UltraExplorerBarGroup3.Expanded = False
    Appearance42.BackColor = System.Drawing.Color.Transparent
    Appearance42.Cursor = System.Windows.Forms.Cursors.Default
    Appearance42.Image = My.Resources.Resources.Down
    Appearance42.ImageHAlign = Infragistics.Win.HAlign.Right
    UltraExplorerBarGroup3.Settings.AppearancesSmall.HeaderAppearance = Appearance42
    UltraExplorerBarGroup3.Settings.HeaderButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
    UltraExplorerBarGroup3.Text = ""
    UltraExplorerBarGroup4.Key = "Follow-Up"
    UltraExplorerBarGroup4.Text = "Follow-Up"
    Appearance43.BackColor = System.Drawing.Color.Transparent
    Appearance43.Cursor = System.Windows.Forms.Cursors.Default
    Appearance43.Image = My.Resources.Resources.Down
    Appearance43.ImageHAlign = Infragistics.Win.HAlign.Right
    UltraExplorerBarGroup5.Settings.AppearancesSmall.HeaderAppearance = Appearance43
    UltraExplorerBarGroup5.Settings.HeaderButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
    UltraExplorerBarGroup5.Text = ""
    UltraExplorerBarGroup6.Key = "Closure"
    UltraExplorerBarGroup6.Text = "Closure"
    Me.UExplorerbar.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3, UltraExplorerBarGroup4, UltraExplorerBarGroup5, UltraExplorerBarGroup6})
    Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer))
    Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.None
    Appearance44.BorderColor3DBase = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer))
    Appearance44.FontData.BoldAsString = "False"
    Appearance44.FontData.SizeInPoints = 15.0!
    Appearance44.ForeColor = System.Drawing.Color.White
    Appearance44.TextHAlignAsString = "Center"
    Appearance44.TextVAlignAsString = "Middle"
    Me.UExplorerbar.GroupSettings.AppearancesSmall.HeaderAppearance = Appearance44
    Me.UExplorerbar.GroupSettings.HeaderButtonStyle = CType(10, Infragistics.Win.UIElementButtonStyle)
    Me.UExplorerbar.GroupSettings.HotTracking = Infragistics.Win.DefaultableBoolean.[True]
    Me.UExplorerbar.GroupSettings.MaxLines = 3
    Me.UExplorerbar.GroupSettings.ShowExpansionIndicator = Infragistics.Win.DefaultableBoolean.[False]
    Me.UExplorerbar.GroupSpacing = 32
    Me.UExplorerbar.Location = New System.Drawing.Point(0, 27)
    Me.UExplorerbar.Margins.Top = 37
    Me.UExplorerbar.Name = "UExplorerbar"
    Me.UExplorerbar.ShowDefaultContextMenu = False
    Me.UExplorerbar.Size = New System.Drawing.Size(261, 695)
    Me.UExplorerbar.TabIndex = 10
    Me.UExplorerbar.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.OutlookNavigationPane
    '
    'mnuMain
    '
    Me.mnuMain.BackColor = System.Drawing.Color.White
    Me.mnuMain.GripMargin = New System.Windows.Forms.Padding(0, 2, 0, 2)
    Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMy, Me.tsmiMaster, Me.tsmTeamManager, Me.tsmAdhoc, Me.tsmOrganization, Me.tsmAdmin, Me.tsmHelp, Me.tsmReports, Me.tsmUpload, Me.tsmWindow, Me.tsmExit})
    Me.mnuMain.Location = New System.Drawing.Point(0, 0)
    Me.mnuMain.Name = "mnuMain"
    Me.mnuMain.Padding = New System.Windows.Forms.Padding(0, 2, 0, 2)
    Me.mnuMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
    Me.mnuMain.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.mnuMain.Size = New System.Drawing.Size(1028, 24)
    Me.mnuMain.TabIndex = 3
    Me.mnuMain.Text = "Main Menu"
    '
    'tsmMy
    '
    Me.tsmMy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMyEnquiry, Me.tsmMy_Followup, Me.tsmMy_Closure, Me.tssMyClosure, Me.tsmMyReports, Me.tss_Report, Me.tsmMy_Reminder, Me.tssMyReminder, Me.tsmMy_Utility, Me.tssutility, Me.UploadToolStripMenuItem1, Me.tssMyUplaod, Me.tsmMy_Profile, Me.tsmChangePassword})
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
    'tssMyClosure
    '
    Me.tssMyClosure.Name = "tssMyClosure"
    Me.tssMyClosure.Size = New System.Drawing.Size(168, 6)
    '
    'tsmMyReports
    '
    Me.tsmMyReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMy_ReportsMain, Me.tsmMy_MIS, Me.tsmMy_EnquiryHistory, Me.tsmMy_Dashboard, Me.tsmiMyMonthlyReport})
    Me.tsmMyReports.Name = "tsmMyReports"
    Me.tsmMyReports.Size = New System.Drawing.Size(171, 22)
    Me.tsmMyReports.Text = "Report"
    '
    'tsmMy_ReportsMain
    '
    Me.tsmMy_ReportsMain.Name = "tsmMy_ReportsMain"
    Me.tsmMy_ReportsMain.Size = New System.Drawing.Size(159, 22)
    Me.tsmMy_ReportsMain.Text = "Report"
    Me.tsmMy_ReportsMain.Visible = False
    '
    'tsmMy_MIS
    '
    Me.tsmMy_MIS.Name = "tsmMy_MIS"
    Me.tsmMy_MIS.Size = New System.Drawing.Size(159, 22)
    Me.tsmMy_MIS.Text = "MIS"
    Me.tsmMy_MIS.Visible = False
    '
    'tsmMy_EnquiryHistory
    '
    Me.tsmMy_EnquiryHistory.Name = "tsmMy_EnquiryHistory"
    Me.tsmMy_EnquiryHistory.Size = New System.Drawing.Size(159, 22)
    Me.tsmMy_EnquiryHistory.Text = "Enquiry History"
    Me.tsmMy_EnquiryHistory.Visible = False
    '
    'tsmMy_Dashboard
    '
    Me.tsmMy_Dashboard.Name = "tsmMy_Dashboard"
    Me.tsmMy_Dashboard.Size = New System.Drawing.Size(159, 22)
    Me.tsmMy_Dashboard.Text = "Dashboard"
    Me.tsmMy_Dashboard.Visible = False
    '
    'tsmiMyMonthlyReport
    '
    Me.tsmiMyMonthlyReport.Name = "tsmiMyMonthlyReport"
    Me.tsmiMyMonthlyReport.Size = New System.Drawing.Size(159, 22)
    Me.tsmiMyMonthlyReport.Text = "Monthly Report"
    Me.tsmiMyMonthlyReport.Visible = False
    '
    'tss_Report
    '
    Me.tss_Report.Name = "tss_Report"
    Me.tss_Report.Size = New System.Drawing.Size(168, 6)
    '
    'tsmMy_Reminder
    '
    Me.tsmMy_Reminder.Name = "tsmMy_Reminder"
    Me.tsmMy_Reminder.Size = New System.Drawing.Size(171, 22)
    Me.tsmMy_Reminder.Text = "&Reminder"
    '
    'tssMyReminder
    '
    Me.tssMyReminder.Name = "tssMyReminder"
    Me.tssMyReminder.Size = New System.Drawing.Size(168, 6)
    '
    'tsmMy_Utility
    '
    Me.tsmMy_Utility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMy_UtilitySMS, Me.tsmMy_UtilityEmail})
    Me.tsmMy_Utility.Name = "tsmMy_Utility"
    Me.tsmMy_Utility.Size = New System.Drawing.Size(171, 22)
    Me.tsmMy_Utility.Text = "Utility"
    Me.tsmMy_Utility.Visible = False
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
    'tssutility
    '
    Me.tssutility.Name = "tssutility"
    Me.tssutility.Size = New System.Drawing.Size(168, 6)
    Me.tssutility.Visible = False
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
    'tssMyUplaod
    '
    Me.tssMyUplaod.Name = "tssMyUplaod"
    Me.tssMyUplaod.Size = New System.Drawing.Size(168, 6)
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
    'tsmiMaster
    '
    Me.tsmiMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiParameterMaster, Me.tsmiProductMaster})
    Me.tsmiMaster.Name = "tsmiMaster"
    Me.tsmiMaster.Size = New System.Drawing.Size(52, 20)
    Me.tsmiMaster.Text = "Master"
    '
    'tsmiParameterMaster
    '
    Me.tsmiParameterMaster.Name = "tsmiParameterMaster"
    Me.tsmiParameterMaster.Size = New System.Drawing.Size(135, 22)
    Me.tsmiParameterMaster.Text = "Parameter"
    '
    'tsmiProductMaster
    '
    Me.tsmiProductMaster.Name = "tsmiProductMaster"
    Me.tsmiProductMaster.Size = New System.Drawing.Size(135, 22)
    Me.tsmiProductMaster.Text = "Product"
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
    Me.tsmOrganization.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOrg_Enquiry, Me.tsmOrg_Followup, Me.tsmOrg_EnquiryStatus, Me.tssClosure, Me.tsmOrg_AssignEnquiry, Me.tsmOrg_ReAssignEnquiry, Me.tsmOrg_ReOpenEnquiry, Me.tssReopen, Me.tsmOrg_ReportsMenu, Me.tssReport, Me.UtilityToolStripMenuItem, Me.UploadToolStripMenuItem, Me.tssUpload, Me.tsmOrg_Master, Me.tsmiOrgQuo})
    Me.tsmOrganization.Name = "tsmOrganization"
    Me.tsmOrganization.Size = New System.Drawing.Size(80, 20)
    Me.tsmOrganization.Text = "Organization"
    Me.tsmOrganization.Visible = False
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
    '
    'tsmOrg_EnquiryStatus
    '
    Me.tsmOrg_EnquiryStatus.Name = "tsmOrg_EnquiryStatus"
    Me.tsmOrg_EnquiryStatus.Size = New System.Drawing.Size(171, 22)
    Me.tsmOrg_EnquiryStatus.Text = "&Closure"
    '
    'tssClosure
    '
    Me.tssClosure.Name = "tssClosure"
    Me.tssClosure.Size = New System.Drawing.Size(168, 6)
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
    'tssReopen
    '
    Me.tssReopen.Name = "tssReopen"
    Me.tssReopen.Size = New System.Drawing.Size(168, 6)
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
    'tssReport
    '
    Me.tssReport.Name = "tssReport"
    Me.tssReport.Size = New System.Drawing.Size(168, 6)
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
    'tsmiOrgQuo
    '
    Me.tsmiOrgQuo.Name = "tsmiOrgQuo"
    Me.tsmiOrgQuo.Size = New System.Drawing.Size(171, 22)
    Me.tsmiOrgQuo.Text = "Quotation"
    '
    'tsmExit
    '
    Me.tsmExit.Name = "tsmExit"
    Me.tsmExit.Size = New System.Drawing.Size(37, 20)
    Me.tsmExit.Text = "E&xit"
    '
    'tsmAdmin
    '
    Me.tsmAdmin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSettings, Me.tsmData, Me.tsmZap, Me.tsmUpgradeDatabase, Me.tsmiWizard})
    Me.tsmAdmin.Name = "tsmAdmin"
    Me.tsmAdmin.Size = New System.Drawing.Size(48, 20)
    Me.tsmAdmin.Text = "&Admin"
    '
    'tsmSettings
    '
    Me.tsmSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRegisterTo, Me.tsmINISettings, Me.tsmiControlPanel})
    Me.tsmSettings.Name = "tsmSettings"
    Me.tsmSettings.Size = New System.Drawing.Size(175, 22)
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
    Me.tsmINISettings.Visible = False
    '
    'tsmiControlPanel
    '
    Me.tsmiControlPanel.Name = "tsmiControlPanel"
    Me.tsmiControlPanel.Size = New System.Drawing.Size(152, 22)
    Me.tsmiControlPanel.Text = "Control Panel"
    '
    'tsmData
    '
    Me.tsmData.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmBackUP, Me.tsmRestore})
    Me.tsmData.Name = "tsmData"
    Me.tsmData.Size = New System.Drawing.Size(175, 22)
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
    'tsmZap
    '
    Me.tsmZap.Name = "tsmZap"
    Me.tsmZap.Size = New System.Drawing.Size(175, 22)
    Me.tsmZap.Text = "Zap"
    Me.tsmZap.Visible = False
    '
    'tsmUpgradeDatabase
    '
    Me.tsmUpgradeDatabase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCurrentDataVersion, Me.ToolStripSeparator12, Me.tsmUpgradeDatabaseFrom1To2, Me.tsmUpgradeFrom2To3, Me.tsmUpgradeDatabaseFrom3To4, Me.UpgradeDatabaseFrom4To5ToolStripMenuItem})
    Me.tsmUpgradeDatabase.Name = "tsmUpgradeDatabase"
    Me.tsmUpgradeDatabase.Size = New System.Drawing.Size(175, 22)
    Me.tsmUpgradeDatabase.Text = "Upgrade Database"
    Me.tsmUpgradeDatabase.Visible = False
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
    'tsmiWizard
    '
    Me.tsmiWizard.Name = "tsmiWizard"
    Me.tsmiWizard.Size = New System.Drawing.Size(175, 22)
    Me.tsmiWizard.Text = "Wizard"
    Me.tsmiWizard.Visible = False
    '
    'tsmHelp
    '
    Me.tsmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmWebsite, Me.tsmGettingStarted, Me.tsmOnlineTutorialVideo})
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
    Me.tsmwwwspinsocom.Text = "www.&galbetia.com"
    '
    'tsmwwwspinsocomEQMS
    '
    Me.tsmwwwspinsocomEQMS.Name = "tsmwwwspinsocomEQMS"
    Me.tsmwwwspinsocomEQMS.Size = New System.Drawing.Size(198, 22)
    Me.tsmwwwspinsocomEQMS.Text = "www.galbetia.com/&EQMS"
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
    'tsmReports
    '
    Me.tsmReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMyReport})
    Me.tsmReports.Name = "tsmReports"
    Me.tsmReports.Size = New System.Drawing.Size(57, 20)
    Me.tsmReports.Text = "&Reports"
    Me.tsmReports.Visible = False
    '
    'tsmMyReport
    '
    Me.tsmMyReport.Name = "tsmMyReport"
    Me.tsmMyReport.Size = New System.Drawing.Size(135, 22)
    Me.tsmMyReport.Text = "&My Report"
    '
    'tsmUpload
    '
    Me.tsmUpload.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmUploadProduct, Me.tsmUploadEnquiry})
    Me.tsmUpload.Name = "tsmUpload"
    Me.tsmUpload.Size = New System.Drawing.Size(52, 20)
    Me.tsmUpload.Text = "&Upload"
    Me.tsmUpload.Visible = False
    '
    'tsmUploadProduct
    '
    Me.tsmUploadProduct.Name = "tsmUploadProduct"
    Me.tsmUploadProduct.Size = New System.Drawing.Size(122, 22)
    Me.tsmUploadProduct.Text = "P&roduct"
    '
    'tsmUploadEnquiry
    '
    Me.tsmUploadEnquiry.Name = "tsmUploadEnquiry"
    Me.tsmUploadEnquiry.Size = New System.Drawing.Size(122, 22)
    Me.tsmUploadEnquiry.Text = "&Enquiry"
    '
    'tsmWindow
    '
    Me.tsmWindow.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.tsmWindow.Checked = True
    Me.tsmWindow.CheckOnClick = True
    Me.tsmWindow.CheckState = System.Windows.Forms.CheckState.Checked
    Me.tsmWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmShowSteps})
    Me.tsmWindow.Name = "tsmWindow"
    Me.tsmWindow.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.tsmWindow.Size = New System.Drawing.Size(57, 20)
    Me.tsmWindow.Text = "Window"
    Me.tsmWindow.Visible = False
    '
    'tsmShowSteps
    '
    Me.tsmShowSteps.Name = "tsmShowSteps"
    Me.tsmShowSteps.Size = New System.Drawing.Size(141, 22)
    Me.tsmShowSteps.Text = "Show Steps"
    '
    'tmrReminder
    '
    Me.tmrReminder.Interval = 5000
    '
    'UltraDockManager
    '
    Me.UltraDockManager.CaptionStyle = Infragistics.Win.UltraWinDock.CaptionStyle.Mixed
    DockableControlPane2.Control = Me.UExplorerbar
    DockableControlPane2.FlyoutSize = New System.Drawing.Size(242, -1)
    DockableControlPane2.OriginalControlBounds = New System.Drawing.Rectangle(209, 113, 244, 291)
    DockableControlPane2.Size = New System.Drawing.Size(100, 100)
    DockableControlPane2.Text = "EQMS My Edition"
    DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane2})
    DockAreaPane1.Size = New System.Drawing.Size(261, 722)
    Me.UltraDockManager.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1})
    Me.UltraDockManager.HostControl = Me
    Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer))
    Appearance3.BackColor2 = System.Drawing.Color.White
    Appearance3.BackGradientStyle = CType(31, Infragistics.Win.GradientStyle)
    Me.UltraDockManager.UnpinnedTabAreaAppearance = Appearance3
    Me.UltraDockManager.UnpinnedTabStyle = Infragistics.Win.UltraWinTabs.TabStyle.VS2005
    Me.UltraDockManager.Visible = False
    Me.UltraDockManager.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.Office2007
    '
    '_MyEditionMainUnpinnedTabAreaLeft
    '
    Me._MyEditionMainUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
    Me._MyEditionMainUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._MyEditionMainUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 24)
    Me._MyEditionMainUnpinnedTabAreaLeft.Name = "_MyEditionMainUnpinnedTabAreaLeft"
    Me._MyEditionMainUnpinnedTabAreaLeft.Owner = Me.UltraDockManager
    Me._MyEditionMainUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 722)
    Me._MyEditionMainUnpinnedTabAreaLeft.TabIndex = 5
    '
    '_MyEditionMainUnpinnedTabAreaRight
    '
    Me._MyEditionMainUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
    Me._MyEditionMainUnpinnedTabAreaRight.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._MyEditionMainUnpinnedTabAreaRight.Location = New System.Drawing.Point(1028, 24)
    Me._MyEditionMainUnpinnedTabAreaRight.Name = "_MyEditionMainUnpinnedTabAreaRight"
    Me._MyEditionMainUnpinnedTabAreaRight.Owner = Me.UltraDockManager
    Me._MyEditionMainUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 722)
    Me._MyEditionMainUnpinnedTabAreaRight.TabIndex = 6
    '
    '_MyEditionMainUnpinnedTabAreaTop
    '
    Me._MyEditionMainUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
    Me._MyEditionMainUnpinnedTabAreaTop.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._MyEditionMainUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 24)
    Me._MyEditionMainUnpinnedTabAreaTop.Name = "_MyEditionMainUnpinnedTabAreaTop"
    Me._MyEditionMainUnpinnedTabAreaTop.Owner = Me.UltraDockManager
    Me._MyEditionMainUnpinnedTabAreaTop.Size = New System.Drawing.Size(1028, 0)
    Me._MyEditionMainUnpinnedTabAreaTop.TabIndex = 7
    '
    '_MyEditionMainUnpinnedTabAreaBottom
    '
    Me._MyEditionMainUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
    Me._MyEditionMainUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._MyEditionMainUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 746)
    Me._MyEditionMainUnpinnedTabAreaBottom.Name = "_MyEditionMainUnpinnedTabAreaBottom"
    Me._MyEditionMainUnpinnedTabAreaBottom.Owner = Me.UltraDockManager
    Me._MyEditionMainUnpinnedTabAreaBottom.Size = New System.Drawing.Size(1028, 0)
    Me._MyEditionMainUnpinnedTabAreaBottom.TabIndex = 8
    '
    '_MyEditionMainAutoHideControl
    '
    Me._MyEditionMainAutoHideControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._MyEditionMainAutoHideControl.Location = New System.Drawing.Point(22, 24)
    Me._MyEditionMainAutoHideControl.Name = "_MyEditionMainAutoHideControl"
    Me._MyEditionMainAutoHideControl.Owner = Me.UltraDockManager
    Me._MyEditionMainAutoHideControl.Size = New System.Drawing.Size(247, 722)
    Me._MyEditionMainAutoHideControl.TabIndex = 9
    '
    'DockableWindow1
    '
    Me.DockableWindow1.Controls.Add(Me.UExplorerbar)
    Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
    Me.DockableWindow1.Name = "DockableWindow1"
    Me.DockableWindow1.Owner = Me.UltraDockManager
    Me.DockableWindow1.Size = New System.Drawing.Size(261, 722)
    Me.DockableWindow1.TabIndex = 14
    '
    'WindowDockingArea1
    '
    Me.WindowDockingArea1.Controls.Add(Me.DockableWindow1)
    Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Left
    Me.WindowDockingArea1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 24)
    Me.WindowDockingArea1.Name = "WindowDockingArea1"
    Me.WindowDockingArea1.Owner = Me.UltraDockManager
    Me.WindowDockingArea1.Size = New System.Drawing.Size(266, 722)
    Me.WindowDockingArea1.TabIndex = 12
    '
    'MyEditionMain
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackgroundImage = My.Resources.Resources.main
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.ClientSize = New System.Drawing.Size(1028, 746)
    Me.Controls.Add(Me._MyEditionMainAutoHideControl)
    Me.Controls.Add(Me.WindowDockingArea1)
    Me.Controls.Add(Me._MyEditionMainUnpinnedTabAreaTop)
    Me.Controls.Add(Me._MyEditionMainUnpinnedTabAreaBottom)
    Me.Controls.Add(Me._MyEditionMainUnpinnedTabAreaRight)
    Me.Controls.Add(Me._MyEditionMainUnpinnedTabAreaLeft)
    Me.Controls.Add(Me.mnuMain)
    Me.DoubleBuffered = True
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ForeColor = System.Drawing.Color.Black
    resources = New System.ComponentModel.ComponentResourceManager(GetType(MyEditionMain))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.IsMdiContainer = True
    Me.MainMenuStrip = Me.mnuMain
    Me.Name = "MyEditionMain"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "EQMS My Edition"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    CType(Me.UExplorerbar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.mnuMain.ResumeLayout(False)
    Me.mnuMain.PerformLayout()
    CType(Me.UltraDockManager, System.ComponentModel.ISupportInitialize).EndInit()
    Me.DockableWindow1.ResumeLayout(False)
    Me.WindowDockingArea1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
End Class
