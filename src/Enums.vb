' Global enums the screens use unqualified. Module ids are ProfileRights.modID (1-63) from the
' Select Case in frmMainEnterprise.ViewRightsAndMyMenus.vb; screen modes are the same ids the forms test as literals;
' edition and licence values are lg_Edition (1 Basic, 2 Standard, 3 Professional, 4 Enterprise,
' 6 My, 7 Premium; 4 and 7 on SQL Server) and lg_LicenseType (0 none, 1 Trial, 2 Subscribe,
' 3 Online, 4 Buy, 5 Dealer Copy). Where one name stands for one of several numbers, the number is
' the one a parallel form uses with a literal at the same place.

#Region "Module ids (ProfileRights.modID)"
''' <summary>
''' frmMainProfessional's menu rights, frmReOpenEnquiry and frmMyTeamReports.
''' </summary>
Public Enum EnumModules
    Parameter = 1
    Employee = 2
    Team = 3
    Product = 4
    Customer = 5
    Tax = 6
    Enquiry = 7
    NewEnquiry = 8
    AssignEnquiry = 9
    Followup = 10
    Closure = 11
    ReAssign = 12
    ReOpen = 13
    enumOrganizationEnquiry = 13
    PromotionalCampaign = 14
    Quotation = 15
    ColdCall = 16
    MyTeamEnquiry = 17
    Upload_Product = 18
    Upload_Customer = 19
    Upload_Enquiry = 20
    Backup = 21
    Restore = 22
    ProfileRights = 24
    Org_ReportMain = 25
    My_ReportMain = 26
    MyReport = 26
    My_Enquiry = 27
    AdhocTeam = 28
    ChangePassword = 29
    RegisterTo = 30
    AttachmentBackUp = 31
    AttachmentRestore = 32
    Upload_Parameter = 33
    Org_EnquiryHistory = 34
    Org_SMS = 35
    Org_Email = 36
    My_FollowUp = 38
    My_Closure = 39
    My_MIS = 40
    My_EnquiryHistory = 41
    My_Dashboard = 42
    My_UtilitySMS = 43
    My_UtilityEmail = 44
    My_Profile = 45
    TM_Closure = 46
    TM_AssignEnquiry = 47
    TM_ReAssignEnquiry = 48
    TM_ReOpenEnquiry = 49
    enumTeamEnquiry = 49
    TM_TeamReport = 50
    TM_TeamMIS = 51
    TM_EnquiryHistory = 52
    Adhoc_EnquiryHistory = 53
    Org_MIS = 54
    Org_ControlPanel = 55
    Org_CreateDatabase = 56
    UpgradeDatabase = 57
    My_UploadEnquiry = 58
    My_MonthlyReport = 59
    Team_MonthlyReport = 60
    Organiation_MonthlyReport = 61
    TEAM_ReportDashBoard = 62
    Org_ForceLogout = 63
End Enum

''' <summary>
''' frmMainPremium's menu rights. my_EnquirySMS is the Register To menu (30).
''' </summary>
Public Enum ModuleRights
    Org_SystemParameter = 1
    Org_Employees = 2
    Org_Team = 3
    Org_Product = 4
    Org_Customer = 5
    Org_Tax = 6
    Org_Enquiry = 7
    Org_SelfEnquiry = 8
    Org_AssignEnquiry = 9
    Org_Followup = 10
    Org_EnquiryStatus = 11
    Org_ReAssignEnquiry = 12
    Org_Reopen = 13
    Org_PromotionCampaing = 14
    Org_Quotation = 15
    Org_ColdCall = 16
    Org_MyTeamEnquiry = 17
    Org_Product_Upload = 18
    Org_Customer_Upload = 19
    Org_Enquiry_Upload = 20
    Org_BackUP = 21
    Org_Restore = 22
    Org_ProfileRights = 24
    Org_Reports = 25
    my_Reports = 26
    my_MyEnquiry = 27
    my_AdhocTeam = 28
    my_ChangePassword = 29
    my_EnquirySMS = 30
    Org_Attachment_BackUP = 31
    Org_Attachment_Restore = 32
    Org_Parameter_Upload = 33
    Org_EnquiryHistory = 34
    Org_SMS = 35
    Org_Email = 36
    my_Followup = 38
    My_Closure = 39
    my_MIS = 40
    my_EnquiryHistory = 41
    my_Utility_SMS = 43
    my_Utility_Email = 44
    my_Profile = 45
    TeamManager_Closure = 46
    TeamManager_AssignEnquiry = 47
    TeamManager_ReAssignEnquiry = 48
    TeamManager_ReopenEnquiry = 49
    TeamManager_Team_Report = 50
    TeamManager_Team_MIS = 51
    TeamManager_EnquiryHistory = 52
    AdhocTeam_EnquiryHistory = 53
    Org_MIS = 54
    Org_ControlPanel = 55
    App_UpgradeDatabase = 57
    My_UploadEnquiry = 58
    My_MonthlyReports = 59
    Team_MonthlyReports = 60
    Org_MonthlyReports = 61
End Enum

''' <summary>
''' The parameter (lookup) module, for the right to add an attachment type (frmFollowupAttacment).
''' </summary>
Public Enum eModule
    Parameter = 1
End Enum

''' <summary>
''' The employee module (frmAdhocEmployee).
''' </summary>
Public Enum enumModule
    Employee = 2
End Enum

''' <summary>
''' The product module (frmEnquiryProductDetail).
''' </summary>
Public Enum EnumFromToolStrip
    Product = 4
End Enum
#End Region

#Region "Screen modes (Load* properties)"
''' <summary>
''' frmMain's modes. MyEnquiryHistory is what frmMain sets for the team history menu, so it is
''' the team id 52.
''' </summary>
Public Enum EnumDisplay
    ReAssignEnquiry = 48
    ReOpenEnquiry = 49
    TeamMIS = 51
    OrgMIS = 54
    MyEnquiryHistory = 52
    SendSMS = 35
    SendMail = 36
    MyMonthlyReport = 59
    TeamMonthlyReport = 60
    OrganisationMonthlyReport = 61
End Enum

''' <summary>
''' frmMainPremium's modes.
''' </summary>
Public Enum enumObject
    Org_ReAssignEnquiry = 12
    Org_ReOpenEnquiry = 13
    Org_EnquiryHistory = 34
    Org_SMS = 35
    Org_Email = 36
    My_ReportsMain = 26
    My_MIS = 40
    My_EnquiryHistory = 41
    My_UtilitySMS = 43
    My_UtilityEmail = 44
    TM_ReAssignEnquiry = 48
    TM_ReOpenEnquiry = 49
    TM_TeamMIS = 51
    TM_EnquiryHistory = 52
End Enum

''' <summary>
''' frmMonthlyReport's modes from frmMainPremium (its wf_CheckModuleRights uses 59/60/61).
''' </summary>
Public Enum SchedulerType
    MonthlyReport = 59
    TeamMonthlyReport = 60
    OrgMonthlyReport = 61
End Enum

''' <summary>
''' The organisation MIS (54).
''' </summary>
Public Enum MIS
    Full_Report = 54
End Enum

''' <summary>
''' frmEnquiryHistory module rules. The history is only ever opened with 34, 41 or 52, so these
''' take the module ids their names give: re-assign 12, follow-up 10, enquiry history 34.
''' </summary>
Public Enum hgModuleId
    FollowUp = 10
    ReAssignEnq = 12
    EnquiryHistory = 34
End Enum
#End Region

#Region "Lookup ids"
''' <summary>
''' usrParent.usrpID: customer type 1 (fills cboCustType, as ContactType does), source 2 (fills
''' cboSource, as EnquiryType does), priority 3, region 8.
''' </summary>
Public Enum enumEnquirySubControls
    ContactType = 1
    EnquiryType = 2
    Priority = 3
    Region = 8
End Enum

''' <summary>
''' usrParent.usrpID: customer type 1, region 8.
''' </summary>
Public Enum enumUserLookup
    ulCustomerType = 1
    ulRegion = 8
End Enum

''' <summary>
''' sysChild.syspID of the enquiry statuses (frmMyMIS uses the literal 1 for the same list).
''' </summary>
Public Enum enumDefaultLookup
    lookupEnquiryStatus = 1
End Enum

''' <summary>
''' The usrParent id whose usrChild rows tell whether the first-run wizard has run: the follow-up
''' types (4), which the wizard fills.
''' </summary>
Public Enum EN_RIGHTS
    WIZARD = 4
End Enum

''' <summary>
''' SystemSettingsChild.sspID of the local DMS row, the same row as
''' modLogin.eSystemSettingsParent.Attachment.
''' </summary>
Public Enum enumSystemSettingParent
    DMSPath = 2
End Enum

''' <summary>
''' enqStatus_syscID of an open enquiry; the other main forms pass the literal 0.
''' </summary>
Public Enum enuEnquiryStatus
    Nisy = 0
End Enum

''' <summary>
''' enqRemindBefore_syscID values frmFollowupDetails builds its combo from and reads back.
''' FourteenDay is the "15 days" entry.
''' </summary>
Public Enum RemindBefore
    OneFive = 4
    OneTen = 5
    OneThirty = 6
    OneHour = 7
    Ontime = 8
    TwoHour = 9
    FourHour = 10
    OneDay = 11
    TwoDay = 12
    SevenDay = 13
    FourteenDay = 14
    ThirtyDay = 15
End Enum

''' <summary>
''' The profile id that skips the rights checks (frmReOpenEnquiry): -1, as the other forms test
''' gl_ProfileID against -1 at the same place.
''' </summary>
Public Enum enumAdministrator
    Administrator = -1
End Enum

''' <summary>
''' The three pages MyEditionMain opens at random with Random.Next(1, 4).
''' </summary>
Public Enum clsPSM_Random
    Galbetia_Ecommerce_Site = 1
    EQMS_Product_Page = 2
    Software_Products_Page = 3
End Enum

''' <summary>
''' frmMyTeamReports tree-node tags (frmMyTeamReports.EditionColumnsAndTrees.vb), matched by each report's query. The
''' three reports that run no query take group-node tags, which also only clear the grid.
''' </summary>
Public Enum ReportType
    Source = 0
    Enquire_All = 1
    Enquiry_List = 2
    Followup_list = 3
    Status_List = 4
    Booked_List = 5
    Attachments = 6
    Link = 7
    Product = 8
    MyPerformance_EnquiryList = 10
    MyPerformance_Followuplist = 11
    MyPerformance_StatusList = 12
    MyPerformance_BookedList = 13
    MyPerfomance_Attachments = 14
    MyPerformance_Link = 15
    MyPerformance_ProductWiseEnquiry = 16
    MyPerfomance_FollowupPending = 17
    FollowupPending_perEmpid = 18
    MyPerformance_Quotationlist_Customer = 19
    MyPerformance_Quotationlist_Employee = 20
    MyPerformance_Attachments = 21
    MyPerformance_ProductWiseQuotation = 22
    MyPerformance_BookedStatusList = 23
    MyPerformance_AttachmentsPerEmpid = 24
    MyPerformance_ProductWisePerEmp = 25
    MyPerformance_BookedStatusListPerEmpid = 26
    Enquiry_Status = 3001
End Enum
#End Region

#Region "Editions (lg_Edition)"
''' <summary>
''' Express and Standard_Edition pick the SQL Server syntax in ClsFieldParser, as 4 and 7 do in
''' ClsValueParser; Ultimate and Trial build SQL Server SQL, the other four Access SQL
''' (frmDash_NewEnquiryMore). Standard and Professional as frmLicence names 2 and 3; Enterprise
''' and Elite take the other Access editions.
''' </summary>
Public Enum Edition
    Elite = 1
    Standard = 2
    Professional = 3
    Express = 4
    Ultimate = 4
    Enterprise = 6
    Standard_Edition = 7
    Trial = 7
End Enum

''' <summary>
''' frontline, Growth, Enterprise and enterpriseMOD build Access SQL, Entrprisesmall and
''' EnterpriseTal SQL Server SQL (frmDash_NewEnquiryMore.EnquiryListAndDetails.vb). In frmMyTeamReports STA and VAL
''' get the basic personal report with no team report: the single-user editions 1 and 6. The
''' code gives no more than that split for the rest; EXP, the one that keeps toolbar item 3, is
''' taken as 4.
''' </summary>
Public Enum enumEdition
    frontline = 1
    Growth = 2
    Enterprise = 3
    enterpriseMOD = 6
    Entrprisesmall = 4
    EnterpriseTal = 7
    STA = 1
    VAL = 6
    ENT_SOL = 2
    AUTO = 3
    EXP = 4
    PRO = 7
End Enum

''' <summary>
''' Enterprise, Professional, Premium and LifeBroker build Access SQL, UK and UKLifeBroker SQL
''' Server SQL (frmDash_CancelEnquiry.TeamChartsAndGridStyles.vb).
''' </summary>
Public Enum eEditions
    Enterprise = 1
    Professional = 2
    Premium = 3
    LifeBroker = 6
    UK = 4
    UKLifeBroker = 7
End Enum

''' <summary>
''' frmNewEnquiry's tab rules, matched to frmMyNewEnquiry's by edition number: editions 1 and 6
''' hide tabs 2 and 4, editions 2, 3 and 7 hide tabs 3 and 4, edition 4 follows the switches.
''' </summary>
Public Enum CRMEdition
    Professional1 = 1
    Professional2 = 6
    Lite1 = 2
    Lite2 = 3
    Lite3 = 7
    Basic = 4
End Enum

''' <summary>
''' The editions that hide the enquiry time column in frmReOpenEnquiry: the Access editions 1 and
''' 6 that also hide the time-dependent reminders (frmFollowupDetails).
''' </summary>
Public Enum enumEquipment
    enumBasic = 1
    enumAcquisition = 6
End Enum

''' <summary>
''' frmControlPanel's icon sets. Large follows the FTP and DMS switches as frmControlPanel.wp_Fill
''' does for edition 4. The code gives no number for FTP; it takes 5, an id no edition uses.
''' </summary>
Public Enum elgEdition
    Free = 1
    Small = 2
    Medium = 3
    Large = 4
    FTP = 5
    Maintenance = 6
    MaintenancePlus = 7
End Enum

''' <summary>
''' The code gives no number; 5 is an id no edition uses, so the two profiles stay listed.
''' </summary>
Public Enum eu_ProductEdition
    eu_Pharma = 5
End Enum

''' <summary>
''' The SQL Server editions, whose unnamed time column the data adapter calls Column1 (Access
''' calls it Expr1002) in frmMyNewEnquiry.
''' </summary>
Public Enum EditionType
    FASTRACK = 4
    STANDARD = 7
End Enum
#End Region

#Region "Licence types (lg_LicenseType)"
''' <summary>
''' Personal is the Online licence 3 (ClsFieldParser, as ClsValueParser tests lg_LicenseType = 3);
''' Trial is 1.
''' </summary>
Public Enum eLicenseType
    Trial = 1
    Personal = 3
End Enum

''' <summary>
''' Trial 1 as BasCommon maps "Trial". Full and Hosted are the two types frmNewEnquiry leaves
''' without the expiry cap (4 and 0). Lease is the Online licence 3 on SQL Server (the Column1
''' name in frmMyNewEnquiry).
''' </summary>
Public Enum LicenseType
    Hosted = 0
    Trial = 1
    Lease = 3
    Full = 4
End Enum

''' <summary>
''' frmMyNewEnquiry's tests, matched to frmNewEnquiry's literals at the same place: Trial is 0
''' ("0-Value is Trial", the trial counter), Demo_Not_Expiring_After_6_Months is 4.
''' </summary>
Public Enum enumLicenseType
    Trial = 0
    Demo_Not_Expiring_After_6_Months = 4
End Enum

''' <summary>
''' The licence type frmAMCExpired warns about: the bought licence 4, the one with a support
''' contract.
''' </summary>
Public Enum EN_LICENSE_TYPE
    AMC = 4
End Enum
#End Region
