' Enables or disables the main window's menu items for the profile held in
' ObjectForm.gl_ProfileID, and opens the child windows behind those items. wp_CheckViewRights
' first disables a fixed list of items. It then reads that profile's ProfileRights rows through
' clsDataStore.Access.FillStatement and sets each item that has a row. Every click handler follows
' one pattern: the child window lives in a field of ObjectForm, is created and shown inside this
' form on the first click, and is focused and maximized on later clicks. The follow-up, assign and
' closure windows are each shared by two or three menu entries, and each entry sets a mode
' property before Show. Every method catches its own exceptions and shows them in a critical
' message box titled EQMS instead of passing them on.
Imports Microsoft.Win32
Imports EQMS.clsDataStore
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports SpinsoKey.CProtect

Partial Public Class frmMainPremium
    Inherits Form

    ''' <summary>
    ''' Builds the menu state for ObjectForm.gl_ProfileID. Every item in the reset list is disabled
    ''' first, and then each ProfileRights row for the profile turns its own item on or off. An item
    ''' with no row stays disabled. Items that are set in the loop but not in the reset list, such
    ''' as tsmMy_Followup and tsmMy_Closure, keep their
    ''' current state when the profile has no row for them.
    ''' </summary>
    Public Sub wp_CheckViewRights()
        ' If anything below throws, the Catch shows a message and the method ends there. Items
        ' already reset or already set from earlier rows keep that state, and the remaining rows
        ' are never applied.
        Try
            ' Set all rights to excess denied
            tsmOrg_Parameter.Enabled = False                        '' Org: System Parameter
            tsmOrg_Employee.Enabled = False                         '' Org: Employees
            tsmOrg_Team.Enabled = False                             '' Org: Team
            tsmOrg_Product.Enabled = False                          '' Org: Product/Item
            tsmOrg_Customer.Enabled = False                         '' Org: Customer
            tsmOrg_Tax.Enabled = False                              '' Org: Tax
            tsmOrg_Enquiry.Enabled = False                          '' Org: Enquiry
            tsmSelfEnquiry.Enabled = False                          '' Org: Self Enquiry
            tsmOrg_AssignEnquiry.Enabled = False                    '' Org: Re/Assign Enquiry
            tsmOrg_Followup.Enabled = False                         '' Org: Follow Up
            tsmOrg_EnquiryStatus.Enabled = False                    '' Org: Closure
            tsmOrg_ReAssignEnquiry.Enabled = False                  '' Org: Re-Assign Enquiry
            tsmOrg_ReOpenEnquiry.Enabled = False                    '' Org: Re-Open Enquiry
            tsmPromotionCampaign.Enabled = False                    ''PromotionCampaing
            tsmOrg_Quotation.Enabled = False
            tsmColdCall.Enabled = False
            tsmMyTeamEnquiry.Enabled = False
            tsmOrg_Upload_Product.Enabled = False
            tsmOrg_Upload_Customer.Enabled = False
            tsmOrg_Upload_Enquiry.Enabled = False
            tsmBackUP.Enabled = False                               '' Back-Up
            tsmRestore.Enabled = False                              '' Restore
            tsmProfileRights.Enabled = False                        '' Profile Rights
            ' No Case below sets tsmReportMenu or tsmMyReport, so after this method runs these two
            ' items are disabled whatever rows the profile has.
            tsmReportMenu.Enabled = False                           '' Reports
            tsmMyReport.Enabled = False                               '' Org: User: Report
            tsmMyEnquiry.Enabled = False
            tsmAdhocTeam.Enabled = False
            tsmChangePassword.Enabled = False
            tsmRegisterTo.Enabled = False

            tsmAttachmentBackup.Enabled = False
            tsmAttachmentRestore.Enabled = False
            tsmOrg_Upload_Parameter.Enabled = False
            tsmOrg_EnquiryHistory.Enabled = False
            tsmOrg_SMS.Enabled = False
            tsmOrg_Email.Enabled = False
            tsmMy_UploadEnquiry.Enabled = False
            tsmOrg_ControlPanel.Enabled = False
            tsmUpgradeDatabase.Enabled = False
            tsmOrg_Report.Enabled = False
            tsmMy_ReportsMain.Enabled = False
            tsmiMyMonthlyReport.Enabled = False
            tsmiTeamMonthlyReport.Enabled = False
            tsmiOrgMonthlyReport.Enabled = False
            tsmOrg_MIS.Enabled = False
            tsmMy_MIS.Enabled = False
            tsmTM_Closure.Enabled = False
            tsmTM_AssignEnquiry.Enabled = False
            tsmTM_ReAssignEnquiry.Enabled = False
            tsmTM_ReOpenEnquiry.Enabled = False
            tsmTM_TeamReport.Enabled = False
            tsmTM_TeamMIS.Enabled = False
            tsmTM_EnquiryHistory.Enabled = False
            ' The profile ID is turned into text and appended to the WHERE clause. The query
            ' returns one row per module right stored for the profile: the module ID and whether
            ' it can be viewed.
            Dim SQL As String = "SELECT modID, prCanView from ProfileRights WHERE profID = " & CStr(ObjectForm.gl_ProfileID)
            Dim rsRights As DataTable = New DataTable
            ' The empty DataTable created on the line above is replaced by the table that
            ' FillStatement returns. From here on, only the returned table is read.
            rsRights = clsDataStore.Access.FillStatement(SQL)

            Dim rw As DataRow
            Dim modID As Long
            Dim prCanView As Boolean
            Dim i As Integer = 0

            ' The rows are reached through Rows(i), not through rw. The counter i starts at 0 and
            ' is raised once per pass, so Rows(i) is always the same row that For Each is
            ' visiting. Without the increment, every pass would read row 0 again.
            For Each rw In rsRights.Rows
                ' The column value is converted to Long on assignment, and prCanView is converted
                ' to Boolean on the next line. A row whose modID or prCanView is DBNull fails that
                ' conversion and jumps to the Catch, so the rows after it are not applied.
                modID = rsRights.Rows(i)("modID")
                prCanView = rsRights.Rows(i)("prCanView")

                ' Each row sets only the one item its module ID maps to. A modID that matches no
                ' Case is ignored. If a profile has two rows for the same module, the later row
                ' wins: rows (Org_Tax, True) then (Org_Tax, False) leave tsmOrg_Tax disabled. A
                ' False row actively disables its item, which matters for items that are not in
                ' the reset list above.
                Select Case modID
                    Case ModuleRights.Org_SystemParameter
                        ' Org: System Parameter
                        If prCanView = True Then
                            tsmOrg_Parameter.Enabled = True
                        Else
                            tsmOrg_Parameter.Enabled = False
                        End If

                    Case ModuleRights.Org_Employees
                        ' Org: Employees
                        If prCanView = True Then
                            tsmOrg_Employee.Enabled = True
                        Else
                            tsmOrg_Employee.Enabled = False
                        End If

                    Case ModuleRights.Org_Team
                        ' Org: Team
                        If prCanView = True Then
                            tsmOrg_Team.Enabled = True
                        Else
                            tsmOrg_Team.Enabled = False
                        End If

                    Case ModuleRights.Org_Product
                        ' Org: Product/Item
                        If prCanView = True Then
                            tsmOrg_Product.Enabled = True
                        Else
                            tsmOrg_Product.Enabled = False
                        End If

                    Case ModuleRights.Org_Customer
                        ' Org: Customer
                        If prCanView = True Then
                            tsmOrg_Customer.Enabled = True
                        Else
                            tsmOrg_Customer.Enabled = False
                        End If

                    Case ModuleRights.Org_Tax
                        ' Org: Tax
                        If prCanView = True Then
                            tsmOrg_Tax.Enabled = True
                        Else
                            tsmOrg_Tax.Enabled = False
                        End If

                    Case ModuleRights.Org_Enquiry
                        ' Org: Enquiry
                        If prCanView = True Then
                            tsmOrg_Enquiry.Enabled = True
                        Else
                            tsmOrg_Enquiry.Enabled = False
                        End If

                    Case ModuleRights.Org_SelfEnquiry
                        ' Org: Self Generated Enquiry
                        If prCanView = True Then
                            tsmSelfEnquiry.Enabled = True
                        Else
                            tsmSelfEnquiry.Enabled = False
                        End If

                    Case ModuleRights.Org_AssignEnquiry
                        ' Org: Assign Enquiry
                        If prCanView = True Then
                            tsmOrg_AssignEnquiry.Enabled = True
                        Else
                            tsmOrg_AssignEnquiry.Enabled = False
                        End If
                    Case ModuleRights.Org_Followup
                        ' Org: Follow Up
                        If prCanView = True Then
                            tsmOrg_Followup.Enabled = True
                        Else
                            tsmOrg_Followup.Enabled = False
                        End If

                    Case ModuleRights.Org_EnquiryStatus
                        ' Org: Closure
                        If prCanView = True Then
                            tsmOrg_EnquiryStatus.Enabled = True
                        Else
                            tsmOrg_EnquiryStatus.Enabled = False
                        End If

                    Case ModuleRights.Org_ReAssignEnquiry
                        ' Org: Re-Assign Enquiry
                        If prCanView = True Then
                            tsmOrg_ReAssignEnquiry.Enabled = True
                        Else
                            tsmOrg_ReAssignEnquiry.Enabled = False
                        End If
                    Case ModuleRights.Org_Reopen
                        ' Org: Re-Open Enquiry
                        If prCanView = True Then
                            tsmOrg_ReOpenEnquiry.Enabled = True
                        Else
                            tsmOrg_ReOpenEnquiry.Enabled = False
                        End If
                    Case ModuleRights.Org_PromotionCampaing

                        If prCanView = True Then
                            tsmPromotionCampaign.Enabled = True
                        Else
                            tsmPromotionCampaign.Enabled = False
                        End If
                    Case ModuleRights.Org_Quotation

                        If prCanView = True Then
                            tsmOrg_Quotation.Enabled = True
                        Else
                            tsmOrg_Quotation.Enabled = False
                        End If

                    Case ModuleRights.Org_ColdCall

                        If prCanView = True Then
                            tsmColdCall.Enabled = True
                        Else
                            tsmColdCall.Enabled = False
                        End If
                    Case ModuleRights.Org_MyTeamEnquiry
                        ' My Modules My Team Enquiry
                        'When Login by User manager 
                        If prCanView = True Then
                            tsmMyTeamEnquiry.Enabled = True
                        Else
                            tsmMyTeamEnquiry.Enabled = False
                        End If
                    Case ModuleRights.Org_Product_Upload
                        If prCanView = True Then
                            tsmOrg_Upload_Product.Enabled = True
                        Else
                            tsmOrg_Upload_Product.Enabled = False
                        End If
                    Case ModuleRights.Org_Customer_Upload
                        If prCanView = True Then
                            tsmOrg_Upload_Customer.Enabled = True
                        Else
                            tsmOrg_Upload_Customer.Enabled = False
                        End If
                    Case ModuleRights.Org_Enquiry_Upload
                        If prCanView = True Then
                            tsmOrg_Upload_Enquiry.Enabled = True
                        Else
                            tsmOrg_Upload_Enquiry.Enabled = False
                        End If
                    Case ModuleRights.Org_Parameter_Upload
                        If prCanView = True Then
                            tsmOrg_Upload_Parameter.Enabled = True
                        Else
                            tsmOrg_Upload_Parameter.Enabled = False
                        End If
                    Case ModuleRights.Org_BackUP
                        ' Back-Up
                        If prCanView = True Then
                            tsmBackUP.Enabled = True
                        Else
                            tsmBackUP.Enabled = False
                        End If

                    Case ModuleRights.Org_Restore
                        ' Restore
                        If prCanView = True Then
                            tsmRestore.Enabled = True
                        Else
                            tsmRestore.Enabled = False
                        End If
                    Case ModuleRights.Org_Attachment_BackUP
                        ' Back-Up
                        If prCanView = True Then
                            tsmAttachmentBackup.Enabled = True
                        Else
                            tsmAttachmentBackup.Enabled = False
                        End If

                    Case ModuleRights.Org_Attachment_Restore
                        ' Restore
                        If prCanView = True Then
                            tsmAttachmentRestore.Enabled = True
                        Else
                            tsmAttachmentRestore.Enabled = False
                        End If
                    Case ModuleRights.Org_ProfileRights
                        ' Profile Rights
                        If prCanView = True Then
                            tsmProfileRights.Enabled = True
                        Else
                            tsmProfileRights.Enabled = False
                        End If

                    Case ModuleRights.Org_Reports
                        ' Org: Reports
                        If prCanView = True Then
                            tsmOrg_Report.Enabled = True
                        Else
                            tsmOrg_Report.Enabled = False
                        End If

                    Case ModuleRights.my_Reports
                        ' My: Reports
                        If prCanView = True Then
                            tsmMy_ReportsMain.Enabled = True
                        Else
                            tsmMy_ReportsMain.Enabled = False
                        End If

                    Case ModuleRights.my_MyEnquiry
                        ' My: Enquiry
                        If prCanView = True Then
                            tsmMyEnquiry.Enabled = True
                        Else
                            tsmMyEnquiry.Enabled = False
                        End If

                    Case ModuleRights.my_AdhocTeam
                        ' My: Adhoc Team
                        If prCanView = True Then
                            tsmAdhocTeam.Enabled = True
                        Else
                            tsmAdhocTeam.Enabled = False
                        End If

                    Case ModuleRights.my_ChangePassword
                        ' My: Change Password
                        If prCanView = True Then
                            tsmChangePassword.Enabled = True
                        Else
                            tsmChangePassword.Enabled = False
                        End If

                    ' The my_EnquirySMS right controls tsmRegisterTo. No other Case touches that
                    ' item, so tsmRegisterTo follows this row alone.
                    Case ModuleRights.my_EnquirySMS
                        ' My: Enquiry SMS
                        If prCanView = True Then
                            tsmRegisterTo.Enabled = True
                        Else
                            tsmRegisterTo.Enabled = False
                        End If

                    Case ModuleRights.Org_EnquiryHistory
                        'Org:EnquiryHistory
                        If prCanView = True Then
                            tsmOrg_EnquiryHistory.Enabled = True
                        Else
                            tsmOrg_EnquiryHistory.Enabled = False
                        End If
                    Case ModuleRights.Org_SMS
                        'Org:SMS
                        If prCanView = True Then
                            tsmOrg_SMS.Enabled = True
                        Else
                            tsmOrg_SMS.Enabled = False
                        End If
                    Case ModuleRights.Org_Email
                        'Org:Email
                        If prCanView = True Then
                            tsmOrg_Email.Enabled = True
                        Else
                            tsmOrg_Email.Enabled = False
                        End If
                    Case ModuleRights.My_UploadEnquiry
                        'My: Upload Enquiry 
                        If prCanView = True Then
                            tsmMy_UploadEnquiry.Enabled = True
                        Else
                            tsmMy_UploadEnquiry.Enabled = False
                        End If
                    ' tsmMy_Followup is enabled or disabled only here. When the profile has no
                    ' my_Followup row, the item keeps whatever state it had before the call.
                    Case ModuleRights.my_Followup
                        'My: Followup
                        If prCanView = True Then
                            tsmMy_Followup.Enabled = True
                        Else
                            tsmMy_Followup.Enabled = False
                        End If
                    Case ModuleRights.My_Closure
                        'My: Closure
                        If prCanView = True Then
                            tsmMy_Closure.Enabled = True
                        Else
                            tsmMy_Closure.Enabled = False
                        End If
                    Case ModuleRights.my_MIS
                        'My: MIS
                        If prCanView = True Then
                            tsmMy_MIS.Enabled = True
                        Else
                            tsmMy_MIS.Enabled = False
                        End If
                    ' tsmMy_EnquiryHistory, tsmMy_UtilitySMS, tsmMy_UtilityEmail, tsmMy_Profile
                    ' and tsmAdhoc_EnquiryHistory are also absent from the reset list. Like
                    ' tsmMy_Followup, each keeps its previous state unless the profile has a row
                    ' for it.
                    Case ModuleRights.my_EnquiryHistory
                        'My: EnquiryHistory
                        If prCanView = True Then
                            tsmMy_EnquiryHistory.Enabled = True
                        Else
                            tsmMy_EnquiryHistory.Enabled = False
                        End If
                    Case ModuleRights.my_Utility_SMS
                        'My: SMS
                        If prCanView = True Then
                            tsmMy_UtilitySMS.Enabled = True
                        Else
                            tsmMy_UtilitySMS.Enabled = False
                        End If
                    Case ModuleRights.my_Utility_Email
                        'My: Email
                        If prCanView = True Then
                            tsmMy_UtilityEmail.Enabled = True
                        Else
                            tsmMy_UtilityEmail.Enabled = False
                        End If
                    Case ModuleRights.my_Profile
                        'My: Profile
                        If prCanView = True Then
                            tsmMy_Profile.Enabled = True
                        Else
                            tsmMy_Profile.Enabled = False
                        End If
                    Case ModuleRights.TeamManager_Closure
                        'TeamManager: Closure
                        If prCanView = True Then
                            tsmTM_Closure.Enabled = True
                        Else
                            tsmTM_Closure.Enabled = False
                        End If
                    Case ModuleRights.TeamManager_AssignEnquiry
                        'TeamManager: AssignEnquiry
                        If prCanView = True Then
                            tsmTM_AssignEnquiry.Enabled = True
                        Else
                            tsmTM_AssignEnquiry.Enabled = False
                        End If
                    Case ModuleRights.TeamManager_ReAssignEnquiry
                        'TeamManager: ReAssignEnquiry
                        If prCanView = True Then
                            tsmTM_ReAssignEnquiry.Enabled = True
                        Else
                            tsmTM_ReAssignEnquiry.Enabled = False
                        End If
                    Case ModuleRights.TeamManager_ReopenEnquiry
                        'TeamManager: ReopenEnquiry
                        If prCanView = True Then
                            tsmTM_ReOpenEnquiry.Enabled = True
                        Else
                            tsmTM_ReOpenEnquiry.Enabled = False
                        End If
                    Case ModuleRights.TeamManager_Team_Report
                        'TeamManager: TeamReport
                        If prCanView = True Then
                            tsmTM_TeamReport.Enabled = True
                        Else
                            tsmTM_TeamReport.Enabled = False
                        End If
                    Case ModuleRights.TeamManager_Team_MIS
                        'TeamManager: TeamMIS
                        If prCanView = True Then
                            tsmTM_TeamMIS.Enabled = True
                        Else
                            tsmTM_TeamMIS.Enabled = False
                        End If
                    Case ModuleRights.TeamManager_EnquiryHistory
                        'TeamManager: EnquiryHistory
                        If prCanView = True Then
                            tsmTM_EnquiryHistory.Enabled = True
                        Else
                            tsmTM_EnquiryHistory.Enabled = False
                        End If
                    Case ModuleRights.AdhocTeam_EnquiryHistory
                        'Adhoc Team: EnquiryHistory
                        If prCanView = True Then
                            tsmAdhoc_EnquiryHistory.Enabled = True
                        Else
                            tsmAdhoc_EnquiryHistory.Enabled = False
                        End If
                    Case ModuleRights.Org_MIS
                        'Org : MIS
                        If prCanView = True Then
                            tsmOrg_MIS.Enabled = True
                        Else
                            tsmOrg_MIS.Enabled = False
                        End If
                    Case ModuleRights.Org_ControlPanel
                        'Org: ControlPanel 
                        If prCanView = True Then
                            tsmOrg_ControlPanel.Enabled = True
                        Else
                            tsmOrg_ControlPanel.Enabled = False
                        End If
                    ' This arm has no statements, so a row with this module ID changes no menu
                    ' item.
                    Case 56
                        ' My: ToDoReminder
                        ' N/A to be only found in 
                        ' desktop version.

                    Case ModuleRights.App_UpgradeDatabase
                        ' My: App
                        If prCanView = True Then
                            tsmUpgradeDatabase.Enabled = True
                        Else
                            tsmUpgradeDatabase.Enabled = False
                        End If
                    ' This arm and the ModuleRights.My_UploadEnquiry arm both set
                    ' tsmMy_UploadEnquiry. When a profile has rows for both IDs, the row that
                    ' comes later in the result decides the item's state.
                    Case 58
                        'My: UploadEnquiry
                        If prCanView = True Then
                            tsmMy_UploadEnquiry.Enabled = True
                        Else
                            tsmMy_UploadEnquiry.Enabled = False
                        End If
                    Case ModuleRights.My_MonthlyReports
                        'My: Monthly Reports

                        If prCanView = True Then
                            tsmiMyMonthlyReport.Enabled = True
                        Else
                            tsmiMyMonthlyReport.Enabled = False
                        End If
                    Case ModuleRights.Team_MonthlyReports
                        ' Team: Monthly Reports
                        If prCanView = True Then
                            tsmiTeamMonthlyReport.Enabled = True
                        Else
                            tsmiTeamMonthlyReport.Enabled = False
                        End If
                    Case ModuleRights.Org_MonthlyReports
                        ' Org: Monthly Reports
                        If prCanView = True Then
                            tsmiOrgMonthlyReport.Enabled = True
                        Else
                            tsmiOrgMonthlyReport.Enabled = False
                        End If

                End Select

                ' Keeps i in step with For Each so that the next pass reads the next row.
                i += 1


            Next
            ' These assignments only release the table reference and reset the locals. The menu
            ' state is already final at this point, and nothing after this reads these values.
            SQL = Nothing
            rsRights = Nothing
            modID = 0
            prCanView = False
            rw = Nothing
            modID = 0
            prCanView = Nothing

        Catch ex As Exception
            ' Query and conversion errors end up here. The user sees the message, and the menu
            ' stays partly updated as described at the start of the Try.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

  
    ''' <summary>
    ''' Runs wf_DataVersion with the given data version and shows any exception it raises in a
    ''' critical message box. The caller therefore continues as if the call had returned normally.
    ''' </summary>
    Private Sub wp_StartMigration(Dataversion As Integer)

        Try
            wf_DataVersion(Dataversion)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")


        End Try


    End Sub
   
    ''' <summary>
    ''' Opens the system parameter window. ObjectForm.ObjFrmParameter holds the single instance, so
    ''' repeated clicks never open a second copy.
    ''' </summary>
    Private Sub tsmOrg_Parameter_Click(sender As Object, e As EventArgs)
     
        Try
            ' Nothing in the shared field is the only test for whether the window exists. The
            ' window is built only when the field is empty.
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ' Setting MdiParent before Show makes the new window open inside this main form as
                ' an MDI child.
                ObjectForm.ObjFrmParameter.MdiParent = Me
                ObjectForm.ObjFrmParameter.Show()

            Else
                ' The window already exists, so it is maximized and brought to the front instead
                ' of being created again.
                ObjectForm.ObjFrmParameter.WindowState = FormWindowState.Maximized
                ObjectForm.ObjFrmParameter.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

   

    ''' <summary>
    ''' Opens the product window using the same single-instance pattern, held in
    ''' ObjectForm.ObjFrmProduct. An open window is focused first and then maximized.
    ''' </summary>
    Private Sub tsmOrg_Product_Click(sender As Object, e As EventArgs)

        Try

            If IsNothing(ObjectForm.ObjFrmProduct) Then
                ObjectForm.ObjFrmProduct = New frmProduct
                ObjectForm.ObjFrmProduct.MdiParent = Me
                ObjectForm.ObjFrmProduct.Show()
            Else
                ObjectForm.ObjFrmProduct.Focus()
                ObjectForm.ObjFrmProduct.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the customer window using the single-instance pattern, held in
    ''' ObjectForm.ObjFrmCustomer.
    ''' </summary>
    Private Sub tsmOrg_Customer_Click(sender As Object, e As EventArgs)
         Try
            If IsNothing(ObjectForm.ObjFrmCustomer) Then
                ObjectForm.ObjFrmCustomer = New frmCustomer
                ObjectForm.ObjFrmCustomer.MdiParent = Me
                ObjectForm.ObjFrmCustomer.Show()
            Else
                ObjectForm.ObjFrmCustomer.Focus()
                ObjectForm.ObjFrmCustomer.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the employee window using the single-instance pattern, held in
    ''' ObjectForm.ObjFrmEmployee.
    ''' </summary>
    Private Sub tsmOrg_Employee_Click(sender As Object, e As EventArgs)

        Try
            If IsNothing(ObjectForm.ObjFrmEmployee) Then
                ObjectForm.ObjFrmEmployee = New frmEmployee
                ObjectForm.ObjFrmEmployee.MdiParent = Me
                ObjectForm.ObjFrmEmployee.Show()
            Else

                ObjectForm.ObjFrmEmployee.Focus()
                ObjectForm.ObjFrmEmployee.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the team window using the single-instance pattern, held in ObjectForm.ObjFrmTeam.
    ''' </summary>
    Private Sub tsmOrg_Team_Click(sender As Object, e As EventArgs)

        Try
            If IsNothing(ObjectForm.ObjFrmTeam) Then
                ObjectForm.ObjFrmTeam = New frmTeam
                ObjectForm.ObjFrmTeam.MdiParent = Me
                ObjectForm.ObjFrmTeam.Show()
            Else

                ObjectForm.ObjFrmTeam.Focus()
                ObjectForm.ObjFrmTeam.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the tax window using the single-instance pattern, held in ObjectForm.ObjFrmTax.
    ''' </summary>
    Private Sub tsmOrg_Tax_Click(sender As Object, e As EventArgs)

        Try
            If IsNothing(ObjectForm.ObjFrmTax) Then
                ObjectForm.ObjFrmTax = New frmTax
                ObjectForm.ObjFrmTax.MdiParent = Me
                ObjectForm.ObjFrmTax.Show()
            Else

                ObjectForm.ObjFrmTax.Focus()
                ObjectForm.ObjFrmTax.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the organisation enquiry window using the single-instance pattern, held in
    ''' ObjectForm.ObjFrmNewEnquiry. An open window is maximized before it is focused.
    ''' </summary>
    Private Sub tsmOrg_Enquiry_Click(sender As Object, e As EventArgs)

        Try
            If IsNothing(ObjectForm.ObjFrmNewEnquiry) Then
                ObjectForm.ObjFrmNewEnquiry = New frmNewEnquiry
                ObjectForm.ObjFrmNewEnquiry.MdiParent = Me
                ObjectForm.ObjFrmNewEnquiry.Show()
            Else
                ObjectForm.ObjFrmNewEnquiry.WindowState = FormWindowState.Maximized
                ObjectForm.ObjFrmNewEnquiry.Focus()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the follow-up window in Org mode. This handler and tsmMy_Followup_Click share
    ''' ObjectForm.ObjFrmFollowUp.
    ''' </summary>
    Private Sub tsmOrg_Followup_Click(sender As Object, e As EventArgs)
         Try
            If IsNothing(ObjectForm.ObjFrmFollowUp) Then
                ObjectForm.ObjFrmFollowUp = New frmFollowUp
                ObjectForm.ObjFrmFollowUp.MdiParent = Me
                ' The mode is assigned before Show, so the value is already in place when the
                ' window loads. It is set only on this creation path.
                ObjectForm.ObjFrmFollowUp.LoadFolloup = ModuleRights.Org_Followup
                ObjectForm.ObjFrmFollowUp.Show()
            Else
                ' There is no mode check here, unlike the closure handlers. A follow-up window
                ' that is already open keeps the mode it was created with: if it was opened from
                ' My, clicking this entry just brings that same window forward.
                ObjectForm.ObjFrmFollowUp.Focus()
                ObjectForm.ObjFrmFollowUp.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the personal enquiry window using the single-instance pattern, held in
    ''' ObjectForm.ObjFrmMyNewEnquiry.
    ''' </summary>
    Private Sub tsmMyEnquiry_Click(sender As Object, e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmMyNewEnquiry) Then

                ObjectForm.ObjFrmMyNewEnquiry = New frmMyNewEnquiry
                ObjectForm.ObjFrmMyNewEnquiry.MdiParent = Me
                ObjectForm.ObjFrmMyNewEnquiry.Show()
            Else
                ObjectForm.ObjFrmMyNewEnquiry.Focus()
                ObjectForm.ObjFrmMyNewEnquiry.WindowState = FormWindowState.Maximized
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the assign window in TeamManager mode. This handler and tsmOrg_AssignEnquiry_Click
    ''' share ObjectForm.ObjFrmAssign.
    ''' </summary>
    Private Sub tsmTM_AssignEnquiry_Click(sender As Object, e As EventArgs)
         Try
            If IsNothing(ObjectForm.ObjFrmAssign) Then
                ObjectForm.ObjFrmAssign = New frmAssgin
                ObjectForm.ObjFrmAssign.MdiParent = Me
                ' LoadAssign is set before Show and only when the window is created here.
                ObjectForm.ObjFrmAssign.LoadAssign = ModuleRights.TeamManager_AssignEnquiry
                ObjectForm.ObjFrmAssign.Show()
            Else
                ' An assign window that is already open is reused with whatever LoadAssign it was
                ' created with. If it was opened from the Org entry, it stays in Org mode.
                ObjectForm.ObjFrmAssign.Focus()
                ObjectForm.ObjFrmAssign.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the assign window in Org mode. It uses the same shared field as the TeamManager entry,
    ''' so an open window keeps its existing mode.
    ''' </summary>
    Private Sub tsmOrg_AssignEnquiry_Click(sender As Object, e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmAssign) Then
                ObjectForm.ObjFrmAssign = New frmAssgin
                ObjectForm.ObjFrmAssign.MdiParent = Me
                ' This mode value is the only difference from the TeamManager handler above.
                ObjectForm.ObjFrmAssign.LoadAssign = ModuleRights.Org_AssignEnquiry
                ObjectForm.ObjFrmAssign.Show()
            Else
                ObjectForm.ObjFrmAssign.Focus()
                ObjectForm.ObjFrmAssign.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the follow-up window in My mode. It shares ObjectForm.ObjFrmFollowUp with the Org
    ''' entry, so an open window keeps its existing mode.
    ''' </summary>
    Private Sub tsmMy_Followup_Click(sender As Object, e As EventArgs)
         Try
            If IsNothing(ObjectForm.ObjFrmFollowUp) Then
                ObjectForm.ObjFrmFollowUp = New frmFollowUp
                ObjectForm.ObjFrmFollowUp.MdiParent = Me
                ' Passes my_Followup as the mode before Show. The value is assigned only when this
                ' handler creates the window.
                ObjectForm.ObjFrmFollowUp.LoadFolloup = ModuleRights.my_Followup
                ObjectForm.ObjFrmFollowUp.Show()
            Else
                ObjectForm.ObjFrmFollowUp.Focus()
                ObjectForm.ObjFrmFollowUp.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmMy_Closure_Click(sender As Object, e As EventArgs)
         Try
            ' ObjFrmEnquiryStatus serves the My, TeamManager and Org closure entries, and
            ' LoadClosure is read only when the window loads. A closure window open in another
            ' mode is closed (its Closing clears the field), so a new one opens in this mode.
            If Not IsNothing(ObjectForm.ObjFrmEnquiryStatus) AndAlso ObjectForm.ObjFrmEnquiryStatus.LoadClosure <> ModuleRights.My_Closure Then ObjectForm.ObjFrmEnquiryStatus.Close()
            If IsNothing(ObjectForm.ObjFrmEnquiryStatus) Then
                ObjectForm.ObjFrmEnquiryStatus = New frmEnquiryStatus
                ObjectForm.ObjFrmEnquiryStatus.MdiParent = Me
                ' The value stored here is what the mode checks in the other two closure handlers
                ' compare against. For example, a later TeamManager click sees My_Closure here and
                ' closes this window.
                ObjectForm.ObjFrmEnquiryStatus.LoadClosure = ModuleRights.My_Closure
                ObjectForm.ObjFrmEnquiryStatus.Show()
            Else
                ' This branch is reached only when the open closure window was created in My mode,
                ' so it can be reused as it is.
                ObjectForm.ObjFrmEnquiryStatus.Focus()
                ObjectForm.ObjFrmEnquiryStatus.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmTM_Closure_Click(sender As Object, e As EventArgs)
        Try
            ' The TeamManager mode applies only when the window is created, so a closure window open
            ' in another mode is closed first. One open in this mode is reused as it is.
            If Not IsNothing(ObjectForm.ObjFrmEnquiryStatus) AndAlso ObjectForm.ObjFrmEnquiryStatus.LoadClosure <> ModuleRights.TeamManager_Closure Then ObjectForm.ObjFrmEnquiryStatus.Close()
            If IsNothing(ObjectForm.ObjFrmEnquiryStatus) Then
                ObjectForm.ObjFrmEnquiryStatus = New frmEnquiryStatus
                ObjectForm.ObjFrmEnquiryStatus.MdiParent = Me
                ' The closure checks in the My and Org handlers compare against this stored value
                ' to decide whether to close this window.
                ObjectForm.ObjFrmEnquiryStatus.LoadClosure = ModuleRights.TeamManager_Closure
                ObjectForm.ObjFrmEnquiryStatus.Show()
            Else
                ' Reached only when the open closure window is already in TeamManager mode.
                ObjectForm.ObjFrmEnquiryStatus.Focus()
                ObjectForm.ObjFrmEnquiryStatus.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
   Private Sub tsmOrg_EnquiryStatus_Click(sender As Object, e As EventArgs)
        Try
            ' The Org mode applies only when the window is created, so a closure window open
            ' in another mode is closed first. One open in this mode is reused as it is.
            If Not IsNothing(ObjectForm.ObjFrmEnquiryStatus) AndAlso ObjectForm.ObjFrmEnquiryStatus.LoadClosure <> ModuleRights.Org_EnquiryStatus Then ObjectForm.ObjFrmEnquiryStatus.Close()
            If IsNothing(ObjectForm.ObjFrmEnquiryStatus) Then
                ObjectForm.ObjFrmEnquiryStatus = New frmEnquiryStatus
                ObjectForm.ObjFrmEnquiryStatus.MdiParent = Me
                ' The closure checks in the My and TeamManager handlers compare against this
                ' stored value to decide whether to close this window.
                ObjectForm.ObjFrmEnquiryStatus.LoadClosure = ModuleRights.Org_EnquiryStatus
                ObjectForm.ObjFrmEnquiryStatus.Show()
            Else
                ' Reached only when the open closure window is already in Org mode, so it is
                ' maximized and focused without being rebuilt.
                ObjectForm.ObjFrmEnquiryStatus.Focus()
                ObjectForm.ObjFrmEnquiryStatus.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
