''' <summary>
''' Keeps program-wide shared state: one public field per form type, employee and profile
''' identifiers with a name, and a few values passed between forms. Members of a Visual Basic module
''' are shared and visible across the project without qualification, so any form can read or replace
''' these references and values directly. Every form field starts as Nothing and stays that way
''' until some code assigns an instance, so callers must assign a field before using it. Only
''' dt_followup is constructed here, when the module is first used.
''' </summary>
Module ObjectForm
    Public ObjFrmRegister As frmRegister
    Public ObjFrmParameter As frmParameter
    Public ObjFrmEmployee As frmEmployee
    Public ObjFrmTeam As frmTeam
    Public ObjFrmCustomer As frmCustomer
    Public ObjFrmProduct As frmProduct
    Public ObjFrmProductOffer As frmProductOffer
    Public ObjFrmEnquiryProductDetail As frmEnquiryProductDetail
    ''' <summary>
    ''' A Date field defaults to Date.MinValue, so reading it before any assignment returns that
    ''' minimum value rather than raising an error.
    ''' </summary>
    Public gs_nextfupdate As Date
    Public ObjFrmTax As frmTax
    Public ObjFrmAssign As frmAssgin
    Public ObjFrmAssignEnquiryMoreDetails As frmAssignEnquiryMoreDetail
    Public ObjFrmEnquiryStatus As frmEnquiryStatus
    Public ObjFrmNewEnquiry As frmNewEnquiry
    Public ObjFrmSelfEnquiry As frmSelfEnquiry
    Public ObjFrmFollowUp As frmFollowUp
    Public ObjFrmFollowUpDetail As frmFollowupDetails
    ''' <summary>
    ''' Created once and shared by reference, so rows or columns added by one form are seen by every
    ''' other form using it. It starts with no columns.
    ''' </summary>
    Public dt_followup As New DataTable
    Public ObjFrmEnquiryCustomer As frmEnquiryCustomer
    Public ObjFrmMyNewEnquiry As frmMyNewEnquiry
    Public ObjFrmEnquiryHistory As frmEnquiryHistory
    Public ObjFrmColdCallFollowUp As frmColdCallFollowUp
    Public ObjFrmColdCallFollowUpDetail As frmColdCallFollowUpDetail
    Public ObjFrmContactPerson As frmCusContactPersonDetail
    Public ObjFrmfrmImportantDate As frmCusImportantDate
    Public ObjFrmQuotation As frmQuotationHeader
    Public ObjFrmQuotationDetail As frmQuotationDetail
    Public ObjFrmQuotaitionTermsCondition As frmQuotationTerms
    Public ObjFrmQuotationTax As frmQuotationTax
    Public ObjFrmReAssignEnquiry As frmReAssignEnquiry
    Public ObjFrmReOpenEnquiry As frmReOpenEnquiry
    Public ObjFrmPromotion As frmPromotion
    Public ObjFrmPromotionProduct As frmPromotionProduct
    Public ObjFrmReports As frmReports
    Public ObjFrmMyTeamReports As frmMyTeamReports
    Public ObjFrmMyTeam As frmMyTeam
    Public ObjFrmLogin As frmLogin
    Public ObjFrmMain As frmMain
    Public ObjFrmMyEditionMain As MyEditionMain
    Public ObjFrmProfessional As frmMainProfessional
    Public ObjFrmPremium As frmMainPremium
    Public ObjFrmProfileRights As frmProfileRights
    Public ObjFrmAboutAs As frmAboutUs
    Public ObjFrmUploadProduct As lblWarining
    Public ObjFrmUploadCustomer As frmUploadCustomer
    Public ObjFrmUploadEnquiry As frmUploadEnquiry
    Public ObjFrmUploadParameter As frmUploadParameter
    ''' <summary>
    ''' These Long values default to 0, so any reader sees 0 until some code sets them.
    ''' </summary>
    Public gl_EmpID As Long
    Public gl_ProfileID As Long
    ''' <summary>
    ''' Nothing until assigned. Concatenation treats Nothing as an empty string, but calling a
    ''' method on it throws.
    ''' </summary>
    Public gl_EmployeeName As String

    Public gs_Dialog As String
    Public ObjFrmFollowupAttachment As frmFollowupAttacment
    Public ObjFrmFollowupLink As frmFollowupLink
    Public ObjFrmAdhocTeam As frmAdhocTeam
    Public ObjFrmAdhocEmployee As frmAdhocEmployee
    Public ObjFrmAdhocTeamEnquiry As frmAdhocTeamEnquiry
    Public ObjFrmChangePassword As frmChangePassword
    Public ObjFrmChangeEnquiryType As frmChangeEnquiryType
    Public ObjfrmChangeClosureDate As frmChangeClosureDate
    Public ObjFrmReminder As frmReminder
    Public ObjLicence As frmLicence
    Public ObjFrmLkey As Lkey
    Public ObjFrmSplash As frmSplash
    Public ObjFrmDashBoard As frmDashBoard
    Public ObjFrmDash_NewEnquiryMore As frmDash_NewEnquiryMore
    Public ObjFrmDash_BookedEnquiry As frmDash_BookedEnquiry
    Public ObjFrmDash_LossEnquiry As frmDash_LossEnquiry
    Public ObjFrmDash_CancelEnquiry As frmDash_CancelEnquiry
    Public ObjFrmDash_Followup As frmDash_Followup
    Public ObjFrmDash_Attachment As frmDash_Attachment
    Public ObjFrmDash_TypeOfEnquiry As frmDash_TypeOfEnquiry
    Public ObjFrmDash_PendingFollowup As frmDash_PendingFollowup
    Public ObjFrmDash_OpenEnquiryDetail As frmDash_OpenEnquiryDetail
    Public ObjFrmDash_BookLossCancelEnquiry As frmDash_BookLossCancelEnquiry
    Public ObjFrmSendSms As frmSendSMS
    Public ObjFrmSendMail As frmSendMail
    Public ObjFrmMyMIS As frmMyMIS
    ''' <summary>
    ''' Same form type as objfrmTeamDashboard below, but the two fields are independent: assigning
    ''' an instance to one leaves the other Nothing unless it is set too.
    ''' </summary>
    Public ObjFrmTeamMIS As frmTeamDashboard
    Public ObjFrmOrgMIS As frmMISZoom
    Public ObjFrmMyDashboard As frmMy_Dashboard
    Public ObjFrmMyProfile As frmMy_Profile
    Public ObjFrmControlPanel As frmControlPanel
    Public ObjFrmCreateDatabase As frmCreateDatabase
    Public objfrmTeamDashboard As frmTeamDashboard
    Public objfrmMonthlyReport As frmMonthlyReport
End Module
