<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSelfEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPromotionCampaign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmQuotation1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDashBoard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyTeam As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyTeamEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdhocTeam As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdmin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmProfileRights As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRegisterTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmINISettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBackUP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAttachment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAttachmentBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAttachmentRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmZap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAboutUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmWebsite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmwwwspinsocom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmwwwspinsocomEQMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmColdCalls As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmColdCall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLater As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelfEnquiryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PromotionCampaignToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuotationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColdCallToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrReminder As System.Windows.Forms.Timer
    Friend WithEvents tsmGettingStarted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOnlineTutorialVideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_Followup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_Closure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmMyReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_ReportsMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_MIS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_EnquiryHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_Dashboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmMy_Reminder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmMy_Utility As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_UtilitySMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_UtilityEmail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UploadToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_UploadEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmMy_Profile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTeamManager As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTM_Closure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmTM_AssignEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTM_ReAssignEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTM_ReOpenEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmTM_Reports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTM_TeamReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTM_TeamMIS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmTM_EnquiryHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdhoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdhoc_Reports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdhoc_EnquiryHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrganization As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Enquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Followup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_EnquiryStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmOrg_AssignEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_ReAssignEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_ReOpenEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmOrg_ReportsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Report As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_MIS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_EnquiryHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UtilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_SMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Email As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Upload_Parameter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Upload_Product As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Upload_Customer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Upload_Enquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmOrg_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Parameter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Product As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Customer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Employee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Team As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Tax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTeamRepDash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiWizard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMyMonthlyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTeamMonthlyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOrgMonthlyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_ControlPanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSysAdmin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpgradeDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCurrentDataVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmUpgradeDatabaseFrom1To2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpgradeFrom2To3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpgradeDatabaseFrom3To4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpgradeDatabaseFrom4To5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCreateDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmQuotation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiforcelogout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrlogout As System.Windows.Forms.Timer
    Friend WithEvents tsmupgradedatabase5to6 As System.Windows.Forms.ToolStripMenuItem
End Class
