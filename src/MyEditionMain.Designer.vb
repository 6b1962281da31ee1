<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyEditionMain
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
    Friend WithEvents tsmUpload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUploadProduct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUploadEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAdmin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRegisterTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBackUP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmZap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmWebsite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmwwwspinsocom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmwwwspinsocomEQMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrReminder As System.Windows.Forms.Timer
    Friend WithEvents UltraDockManager As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents UExplorerbar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents _MyEditionMainAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents _MyEditionMainUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _MyEditionMainUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _MyEditionMainUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _MyEditionMainUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents tsmWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmShowSteps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpgradeDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpgradeDatabaseFrom1To2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpgradeFrom2To3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmUpgradeDatabaseFrom3To4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmINISettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmGettingStarted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOnlineTutorialVideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMyEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_Followup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_Closure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssMyClosure As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmMyReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_ReportsMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_MIS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_EnquiryHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_Dashboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tss_Report As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmMy_Reminder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssMyReminder As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmMy_Utility As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_UtilitySMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_UtilityEmail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssutility As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UploadToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMy_UploadEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssMyUplaod As System.Windows.Forms.ToolStripSeparator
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
    Friend WithEvents tssClosure As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmOrg_AssignEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_ReAssignEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_ReOpenEnquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssReopen As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmOrg_ReportsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Report As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_MIS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_EnquiryHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssReport As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UtilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_SMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Email As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Upload_Parameter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Upload_Product As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Upload_Customer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Upload_Enquiry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssUpload As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmOrg_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Parameter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Product As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Customer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Employee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Team As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOrg_Tax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCurrentDataVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UpgradeDatabaseFrom4To5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOrgQuo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTeamRepDash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMyMonthlyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTeamMonthlyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOrgMonthlyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiControlPanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiParameterMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProductMaster As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiWizard As System.Windows.Forms.ToolStripMenuItem
End Class
