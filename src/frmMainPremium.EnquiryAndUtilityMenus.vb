' Menu click handlers for the main MDI window that open child windows for enquiries, quotations,
' uploads, SMS and e-mail, password and profile, MIS, reports and the dashboard. Each handler
' follows the same single-instance pattern. It reads a shared slot on ObjectForm; if the slot is
' Nothing, it builds the form, makes this window its MDI parent where it does so, sets any mode
' property and shows it. Otherwise it focuses the window already in the slot and resizes it.
' Several menu items share one slot and differ only in the mode value they pass, which is applied
' only when the form is built. Any exception is shown in a critical message box titled EQMS and
' does not leave the click handler.
Imports Infragistics.Win.UltraWinExplorerBar
Imports SpinsoKey.SpinsoKey
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports System.Security
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win

Partial Public Class frmMainPremium
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the re-assign enquiry window in TM mode. It shares ObjFrmReAssignEnquiry with the Org
    ''' handler below. If an Org-mode window is already open, this click only focuses and maximizes
    ''' it, and LoadReAssign stays Org_ReAssignEnquiry.
    ''' </summary>
    Private Sub tsmTM_ReAssignEnquiry_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmReAssignEnquiry) Then
                ObjectForm.ObjFrmReAssignEnquiry = New frmReAssignEnquiry
                ' MdiParent and the mode are assigned before Show, so both are already in place
                ' when the form first loads and appears inside this window.
                ObjectForm.ObjFrmReAssignEnquiry.MdiParent = Me
                ObjectForm.ObjFrmReAssignEnquiry.LoadReAssign = enumObject.TM_ReAssignEnquiry
                ' The slot is assigned before Show. If Show throws, the instance stays in the
                ' slot, and a later click takes the focus branch instead of building a new form.
                ObjectForm.ObjFrmReAssignEnquiry.Show()
            Else
                ' Any non-Nothing reference in the slot is treated as a live window; nothing here
                ' checks whether it has been closed or disposed.
                ObjectForm.ObjFrmReAssignEnquiry.Focus()
                ObjectForm.ObjFrmReAssignEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            ' Exceptions from building, configuring or showing the form all end here as a message,
            ' so the menu click never throws.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Org-mode counterpart of the TM handler above, using the same slot. If this item builds the
    ''' window first, it keeps Org_ReAssignEnquiry even when the TM item is clicked later.
    ''' </summary>
    Private Sub tsmOrg_ReAssignEnquiry_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmReAssignEnquiry) Then
                ObjectForm.ObjFrmReAssignEnquiry = New frmReAssignEnquiry
                ObjectForm.ObjFrmReAssignEnquiry.MdiParent = Me
                ObjectForm.ObjFrmReAssignEnquiry.LoadReAssign = enumObject.Org_ReAssignEnquiry
                ObjectForm.ObjFrmReAssignEnquiry.Show()
            Else
                ObjectForm.ObjFrmReAssignEnquiry.Focus()
                ObjectForm.ObjFrmReAssignEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Re-open enquiry window in Org mode. It and the TM handler below share ObjFrmReOpenEnquiry,
    ''' so LoadReOpen is fixed by whichever item builds the window.
    ''' </summary>
    Private Sub tsmOrg_ReOpenEnquiry_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmReOpenEnquiry) Then
                ObjectForm.ObjFrmReOpenEnquiry = New frmReOpenEnquiry
                ObjectForm.ObjFrmReOpenEnquiry.MdiParent = Me
                ObjectForm.ObjFrmReOpenEnquiry.LoadReOpen = enumObject.Org_ReOpenEnquiry
                ObjectForm.ObjFrmReOpenEnquiry.Show()
            Else
                ObjectForm.ObjFrmReOpenEnquiry.Focus()
                ObjectForm.ObjFrmReOpenEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' TM-mode entry to the same re-open window; the mode value is only applied on the build
    ''' branch.
    ''' </summary>
    Private Sub tsmTM_ReOpenEnquiry_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmReOpenEnquiry) Then
                ObjectForm.ObjFrmReOpenEnquiry = New frmReOpenEnquiry
                ObjectForm.ObjFrmReOpenEnquiry.MdiParent = Me
                ObjectForm.ObjFrmReOpenEnquiry.LoadReOpen = enumObject.TM_ReOpenEnquiry
                ObjectForm.ObjFrmReOpenEnquiry.Show()
            Else
                ObjectForm.ObjFrmReOpenEnquiry.Focus()
                ObjectForm.ObjFrmReOpenEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the quotation header form. The Org quotation handler further down does the same with
    ''' the same slot, so either item reaches the one window.
    ''' </summary>
    Private Sub tsmQuotation_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try
            If IsNothing(ObjectForm.ObjFrmQuotation) Then
                ObjectForm.ObjFrmQuotation = New frmQuotationHeader
                ObjectForm.ObjFrmQuotation.MdiParent = Me
                ObjectForm.ObjFrmQuotation.Show()
            Else
                ObjectForm.ObjFrmQuotation.Focus()
                ObjectForm.ObjFrmQuotation.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmMy_Reminder_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try
            If IsNothing(ObjectForm.ObjFrmReminder) Then
                ' No MdiParent is set here, so the reminder opens as a separate top-level window
                ' rather than inside this MDI container.
                ObjectForm.ObjFrmReminder = New frmReminder
                ObjectForm.ObjFrmReminder.Show()
            Else
                ObjectForm.ObjFrmReminder.Focus()
                ' Because the reminder is top-level, maximizing it on refocus fills the screen
                ' rather than this window's client area.
                ObjectForm.ObjFrmReminder.WindowState = FormWindowState.Maximized

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' The Org, My and TM enquiry history items share ObjFrmEnquiryHistory and differ only in
    ''' LoadEnqHistroy. None of them closes a window of another kind first, unlike the MIS items.
    ''' For example, with a My-mode history open, clicking Org just focuses the My-mode window.
    ''' </summary>
    Private Sub tsmOrg_EnquiryHistory_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmEnquiryHistory) Then
                ObjectForm.ObjFrmEnquiryHistory = New frmEnquiryHistory
                ObjectForm.ObjFrmEnquiryHistory.MdiParent = Me
                ObjectForm.ObjFrmEnquiryHistory.LoadEnqHistroy = enumObject.Org_EnquiryHistory
                ObjectForm.ObjFrmEnquiryHistory.Show()
            Else
                ObjectForm.ObjFrmEnquiryHistory.Focus()
                ObjectForm.ObjFrmEnquiryHistory.WindowState = FormWindowState.Maximized

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' My-mode history; the shared-slot rule from the Org handler above applies.
    ''' </summary>
    Private Sub tsmMy_EnquiryHistory_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmEnquiryHistory) Then
                ObjectForm.ObjFrmEnquiryHistory = New frmEnquiryHistory
                ObjectForm.ObjFrmEnquiryHistory.MdiParent = Me
                ObjectForm.ObjFrmEnquiryHistory.LoadEnqHistroy = enumObject.My_EnquiryHistory
                ObjectForm.ObjFrmEnquiryHistory.Show()
            Else
                ObjectForm.ObjFrmEnquiryHistory.Focus()
                ObjectForm.ObjFrmEnquiryHistory.WindowState = FormWindowState.Maximized

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' This builds frmAdhocTeamEnquiry in its own slot and sets no mode property, so it is
    ''' independent of the shared history window.
    ''' </summary>
    Private Sub tsmAdhoc_EnquiryHistory_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmAdhocTeamEnquiry) Then
                ObjectForm.ObjFrmAdhocTeamEnquiry = New frmAdhocTeamEnquiry
                ObjectForm.ObjFrmAdhocTeamEnquiry.MdiParent = Me
                ObjectForm.ObjFrmAdhocTeamEnquiry.Show()
            Else
                ObjectForm.ObjFrmAdhocTeamEnquiry.Focus()
                ObjectForm.ObjFrmAdhocTeamEnquiry.WindowState = FormWindowState.Maximized

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' TM-mode history, again only effective when this item is the one that builds the window.
    ''' </summary>
    Private Sub tsmTM_EnquiryHistory_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmEnquiryHistory) Then
                ObjectForm.ObjFrmEnquiryHistory = New frmEnquiryHistory
                ObjectForm.ObjFrmEnquiryHistory.MdiParent = Me
                ObjectForm.ObjFrmEnquiryHistory.LoadEnqHistroy = enumObject.TM_EnquiryHistory
                ObjectForm.ObjFrmEnquiryHistory.Show()
            Else
                ObjectForm.ObjFrmEnquiryHistory.Focus()
                ObjectForm.ObjFrmEnquiryHistory.WindowState = FormWindowState.Maximized

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Same behaviour as tsmQuotation_Click, sharing ObjFrmQuotation, so both items lead to one
    ''' quotation window.
    ''' </summary>
    Private Sub tsmOrg_Quotation_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmQuotation) Then
                ObjectForm.ObjFrmQuotation = New frmQuotationHeader
                ObjectForm.ObjFrmQuotation.MdiParent = Me
                ObjectForm.ObjFrmQuotation.Show()
            Else
                ObjectForm.ObjFrmQuotation.Focus()
                ObjectForm.ObjFrmQuotation.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#Region "Organizer-UploadUtility"
    ''' <summary>
    ''' Upload parameter window with its own slot and no mode property.
    ''' </summary>
    Private Sub tsmOrg_Upload_Parameter_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmUploadParameter) Then
                ObjectForm.ObjFrmUploadParameter = New frmUploadParameter
                ObjectForm.ObjFrmUploadParameter.MdiParent = Me
                ObjectForm.ObjFrmUploadParameter.Show()
            Else
                ObjectForm.ObjFrmUploadParameter.Focus()
                ObjectForm.ObjFrmUploadParameter.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmOrg_Upload_Product_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmUploadProduct) Then
                ' The product upload slot is filled with an instance of lblWarining. The handler
                ' relies only on it supporting MdiParent, Show, Focus and WindowState.
                ObjectForm.ObjFrmUploadProduct = New lblWarining
                ObjectForm.ObjFrmUploadProduct.MdiParent = Me
                ObjectForm.ObjFrmUploadProduct.Show()
            Else
                ObjectForm.ObjFrmUploadProduct.Focus()
                ObjectForm.ObjFrmUploadProduct.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Customer upload window with its own slot and no mode.
    ''' </summary>
    Private Sub tsmOrg_Upload_Customer_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmUploadCustomer) Then
                ObjectForm.ObjFrmUploadCustomer = New frmUploadCustomer
                ObjectForm.ObjFrmUploadCustomer.MdiParent = Me
                ObjectForm.ObjFrmUploadCustomer.Show()
            Else
                ObjectForm.ObjFrmUploadCustomer.Focus()
                ObjectForm.ObjFrmUploadCustomer.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Org upload enquiry shares ObjFrmUploadEnquiry with the My handler below and leaves
    ''' SetFormName at the value the form starts with.
    ''' </summary>
    Private Sub tsmOrg_Upload_Enquiry_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmUploadEnquiry) Then
                ObjectForm.ObjFrmUploadEnquiry = New frmUploadEnquiry
                ObjectForm.ObjFrmUploadEnquiry.MdiParent = Me
                ObjectForm.ObjFrmUploadEnquiry.Show()
            Else
                ObjectForm.ObjFrmUploadEnquiry.Focus()
                ObjectForm.ObjFrmUploadEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmMy_UploadEnquiry_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmUploadEnquiry) Then
                ObjectForm.ObjFrmUploadEnquiry = New frmUploadEnquiry
                ObjectForm.ObjFrmUploadEnquiry.MdiParent = Me
                ' SetFormName is set only when this item builds the window. If the Org item built
                ' it first, this click focuses that window and "MyEnquiry" is never assigned.
                ObjectForm.ObjFrmUploadEnquiry.SetFormName = "MyEnquiry"
                ObjectForm.ObjFrmUploadEnquiry.Show()
            Else
                ObjectForm.ObjFrmUploadEnquiry.Focus()
                ObjectForm.ObjFrmUploadEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region
#Region "Organizer-SMS & Email"

    ''' <summary>
    ''' SMS window in My mode, shared with the Org SMS item through ObjFrmSendSms; LoadSMS is fixed
    ''' at build time.
    ''' </summary>
    Private Sub tsmMy_UtilitySMS_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmSendSms) Then
                ObjectForm.ObjFrmSendSms = New frmSendSMS
                ObjectForm.ObjFrmSendSms.MdiParent = Me
                ObjectForm.ObjFrmSendSms.LoadSMS = enumObject.My_UtilitySMS
                ObjectForm.ObjFrmSendSms.Show()
            Else
                ObjectForm.ObjFrmSendSms.Focus()
                ' Unlike most handlers here, an already open SMS window is restored to Normal size
                ' rather than maximized.
                ObjectForm.ObjFrmSendSms.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Org-mode SMS, with the same shared slot and Normal restore as the My handler above.
    ''' </summary>
    Private Sub tsmOrg_SMS_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmSendSms) Then
                ObjectForm.ObjFrmSendSms = New frmSendSMS
                ObjectForm.ObjFrmSendSms.MdiParent = Me
                ObjectForm.ObjFrmSendSms.LoadSMS = enumObject.Org_SMS
                ObjectForm.ObjFrmSendSms.Show()
            Else
                ObjectForm.ObjFrmSendSms.Focus()
                ObjectForm.ObjFrmSendSms.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' E-mail window in My mode. ObjFrmSendMail is shared with the Org e-mail item, and LoadMail is
    ''' fixed by whichever item builds it.
    ''' </summary>
    Private Sub tsmMy_UtilityEmail_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmSendMail) Then
                ObjectForm.ObjFrmSendMail = New frmSendMail
                ObjectForm.ObjFrmSendMail.MdiParent = Me
                ObjectForm.ObjFrmSendMail.LoadMail = enumObject.My_UtilityEmail
                ObjectForm.ObjFrmSendMail.Show()
            Else
                ObjectForm.ObjFrmSendMail.Focus()
                ' Restored to Normal, matching the SMS windows rather than the maximized ones.
                ObjectForm.ObjFrmSendMail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Org-mode e-mail; if a My-mode mail window is open, it is only focused and keeps
    ''' My_UtilityEmail.
    ''' </summary>
    Private Sub tsmOrg_Email_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmSendMail) Then
                ObjectForm.ObjFrmSendMail = New frmSendMail
                ObjectForm.ObjFrmSendMail.MdiParent = Me
                ObjectForm.ObjFrmSendMail.LoadMail = enumObject.Org_Email
                ObjectForm.ObjFrmSendMail.Show()
            Else
                ObjectForm.ObjFrmSendMail.Focus()
                ObjectForm.ObjFrmSendMail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Change password window with its own slot; an open one is focused and maximized.
    ''' </summary>
    Private Sub tsmChangePassword_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmChangePassword) Then
                ObjectForm.ObjFrmChangePassword = New frmChangePassword
                ObjectForm.ObjFrmChangePassword.MdiParent = Me
                ObjectForm.ObjFrmChangePassword.Show()
            Else
                ObjectForm.ObjFrmChangePassword.Focus()
                ObjectForm.ObjFrmChangePassword.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Profile window with its own slot and no mode property.
    ''' </summary>
    Private Sub tsmMy_Profile_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmMyProfile) Then
                ObjectForm.ObjFrmMyProfile = New frmMy_Profile
                ObjectForm.ObjFrmMyProfile.MdiParent = Me
                ObjectForm.ObjFrmMyProfile.Show()
            Else
                ObjectForm.ObjFrmMyProfile.Focus()
                ObjectForm.ObjFrmMyProfile.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' The My, TM and Org MIS menus share ObjFrmMyMIS, and LoadMIS is applied only on creation,
    ''' so an MIS window open in another kind is closed first and a new one opens in this kind.
    ''' </summary>
    Private Sub tsmMy_MIS_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Worked case: with a TM MIS window open, LoadMIS is TM_TeamMIS, the comparison with
            ' My_MIS is true and the window is closed. With a My MIS window open, the test is
            ' false and the Else branch just focuses it. AndAlso keeps LoadMIS from being read
            ' when the slot is Nothing.
            If Not IsNothing(ObjectForm.ObjFrmMyMIS) AndAlso ObjectForm.ObjFrmMyMIS.LoadMIS <> enumObject.My_MIS Then ObjectForm.ObjFrmMyMIS.Close()
            If IsNothing(ObjectForm.ObjFrmMyMIS) Then
                ObjectForm.ObjFrmMyMIS = New frmMyMIS
                ObjectForm.ObjFrmMyMIS.MdiParent = Me
                ObjectForm.ObjFrmMyMIS.LoadMIS = enumObject.My_MIS
                ObjectForm.ObjFrmMyMIS.Show()
            Else
                ObjectForm.ObjFrmMyMIS.Focus()
                ObjectForm.ObjFrmMyMIS.WindowState = FormWindowState.Maximized

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Reports window in My mode. It shares ObjFrmMyTeamReports with the TM team report item, which
    ''' sets no LoadMyReport.
    ''' </summary>
    Private Sub tsmMy_ReportsMain_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmMyTeamReports) Then
                ObjectForm.ObjFrmMyTeamReports = New frmMyTeamReports
                ObjectForm.ObjFrmMyTeamReports.MdiParent = Me
                ObjectForm.ObjFrmMyTeamReports.LoadMyReport = enumObject.My_ReportsMain
                ObjectForm.ObjFrmMyTeamReports.Show()
            Else

                ObjectForm.ObjFrmMyTeamReports.Focus()
                ObjectForm.ObjFrmMyTeamReports.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Dashboard window with its own slot; an open one is focused and maximized.
    ''' </summary>
    Private Sub tsmMy_Dashboard_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmMyDashboard) Then
                ObjectForm.ObjFrmMyDashboard = New frmMy_Dashboard
                ObjectForm.ObjFrmMyDashboard.MdiParent = Me
                ObjectForm.ObjFrmMyDashboard.Show()
            Else
                ObjectForm.ObjFrmMyDashboard.Focus()
                ObjectForm.ObjFrmMyDashboard.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same report form as the My reports item but leaves LoadMyReport at the form's own
    ''' initial value. If the My item built the window first, this click focuses that My_ReportsMain
    ''' window.
    ''' </summary>
    Private Sub tsmTM_TeamReport_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmMyTeamReports) Then
                ObjectForm.ObjFrmMyTeamReports = New frmMyTeamReports
                ObjectForm.ObjFrmMyTeamReports.MdiParent = Me
                ObjectForm.ObjFrmMyTeamReports.Show()
            Else

                ObjectForm.ObjFrmMyTeamReports.Focus()
                ObjectForm.ObjFrmMyTeamReports.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmTM_TeamMIS_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Same close-on-mismatch step as the My MIS handler, tested against TM_TeamMIS, so a
            ' My-mode MIS window is closed before a TM-mode one is built.
            If Not IsNothing(ObjectForm.ObjFrmMyMIS) AndAlso ObjectForm.ObjFrmMyMIS.LoadMIS <> enumObject.TM_TeamMIS Then ObjectForm.ObjFrmMyMIS.Close()
            If IsNothing(ObjectForm.ObjFrmMyMIS) Then
                ObjectForm.ObjFrmMyMIS = New frmMyMIS
                ObjectForm.ObjFrmMyMIS.MdiParent = Me
                ObjectForm.ObjFrmMyMIS.LoadMIS = enumObject.TM_TeamMIS
                ObjectForm.ObjFrmMyMIS.Show()
            Else
                ObjectForm.ObjFrmMyMIS.Focus()
                ObjectForm.ObjFrmMyMIS.WindowState = FormWindowState.Maximized

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Org reports use a separate frmReports in ObjFrmReports, not the slot shared by the My and TM
    ''' report items.
    ''' </summary>
    Private Sub tsmOrg_Report_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmReports) Then
                ObjectForm.ObjFrmReports = New frmReports
                ObjectForm.ObjFrmReports.MdiParent = Me
                ObjectForm.ObjFrmReports.Show()
            Else
                ObjectForm.ObjFrmReports.Focus()
                ObjectForm.ObjFrmReports.WindowState = FormWindowState.Maximized


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
