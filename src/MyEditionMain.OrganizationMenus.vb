Imports System.Drawing.Drawing2D


Partial Public Class MyEditionMain
    Inherits System.Windows.Forms.Form

#Region "Organization Menues"
    ''' <summary>
    ''' Every menu handler here follows one rule: a screen is created only while its slot in
    ''' ObjectForm is Nothing. A later click reuses and focuses that instance instead of opening a
    ''' second one (MIS first closes a window the My or Team item opened). Any error while creating
    ''' or showing it is reported in a critical message box titled EQMS and is not passed on.
    ''' </summary>
    Private Sub tsmOrg_ReAssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_ReAssignEnquiry.Click
        Try
            ' IsNothing tests only the reference held in the slot, not whether the window is still
            ' open. A slot that still refers to a form the user has closed takes the Else branch,
            ' so a new window is built only after the slot has been set back to Nothing.
            If IsNothing(ObjectForm.ObjFrmReAssignEnquiry) Then
                ' The slot is filled before Show. If Show throws, the slot still holds this
                ' instance, so the next click takes the Else branch and focuses it instead of
                ' building a new one.
                ObjectForm.ObjFrmReAssignEnquiry = New frmReAssignEnquiry
                ' MdiParent must be set before Show so the form opens as a child inside this main
                ' window, not as a separate top-level window.
                ObjectForm.ObjFrmReAssignEnquiry.MdiParent = Me
                ' The number is assigned before Show because the form's Load event fires on its
                ' first Show. A value set after Show would arrive only after Load had already run.
                ObjectForm.ObjFrmReAssignEnquiry.LoadReAssign = 12
                ' If the constructor throws, the assignment above never completes and the slot
                ' stays Nothing, so the next click tries again from scratch. An exception from
                ' MdiParent, the number or Show leaves the slot already filled.
                ObjectForm.ObjFrmReAssignEnquiry.Show()
            Else
                ' An existing instance keeps the number it was created with; this branch never
                ' reassigns it.
                ObjectForm.ObjFrmReAssignEnquiry.Focus()
                ' Focus runs first and then the form is maximized, so it fills this main window's
                ' MDI client area even if the user had minimized or resized it.
                ObjectForm.ObjFrmReAssignEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            ' Only ex.Message is shown. The exception type and stack trace are dropped, and the
            ' handler returns normally, so the menu stays usable after a failure.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' This is the same create-or-focus pattern as the reassign item. Here 13 goes into LoadReOpen
    ''' before the first Show, and a later click on an open window never changes that value.
    ''' </summary>
    Private Sub tsmOrg_ReOpenEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_ReOpenEnquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmReOpenEnquiry) Then
                ObjectForm.ObjFrmReOpenEnquiry = New frmReOpenEnquiry
                ObjectForm.ObjFrmReOpenEnquiry.MdiParent = Me
                ObjectForm.ObjFrmReOpenEnquiry.LoadReOpen = 13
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
    ''' Unlike the enquiry screens, frmReports gets no load number. It is only given its MDI parent
    ''' before Show.
    ''' </summary>
    Private Sub tsmOrg_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Report.Click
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
    Private Sub tsmOrg_MIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_MIS.Click
        ' AndAlso short-circuits, so LoadMIS is read only when the slot holds a form. With plain
        ' And, a Nothing slot would raise a NullReferenceException that the Catch below turns into
        ' a message box.
        Try
            ' The My and Team MIS items share ObjFrmMyMIS, so a window open in their mode is
            ' closed first.
            If Not IsNothing(ObjectForm.ObjFrmMyMIS) AndAlso ObjectForm.ObjFrmMyMIS.LoadMIS <> 54 Then ObjectForm.ObjFrmMyMIS.Close()
            ' This test runs after the possible Close. If the slot holds a form with LoadMIS 54,
            ' no Close happens and the Else branch focuses and maximizes it. If it holds a form
            ' with any other value, Close runs first, and a new mode-54 form is built only if the
            ' slot is Nothing at this point.
            If IsNothing(ObjectForm.ObjFrmMyMIS) Then
                ObjectForm.ObjFrmMyMIS = New frmMyMIS
                ObjectForm.ObjFrmMyMIS.MdiParent = Me
                ' This 54 is the value the check at the top compares against, so the two literals
                ' must stay equal. If this one were 55, each later click would see 55 <> 54, close
                ' the window it had just opened and rebuild it.
                ObjectForm.ObjFrmMyMIS.LoadMIS = 54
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
    ''' The enquiry history screen follows the shared pattern, with 34 written into LoadEnqHistroy,
    ''' spelled as the property is named, before the first Show.
    ''' </summary>
    Private Sub tsmOrg_EnquiryHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_EnquiryHistory.Click
        Try
            If IsNothing(ObjectForm.ObjFrmEnquiryHistory) Then
                ObjectForm.ObjFrmEnquiryHistory = New frmEnquiryHistory
                ObjectForm.ObjFrmEnquiryHistory.MdiParent = Me
                ObjectForm.ObjFrmEnquiryHistory.LoadEnqHistroy = 34
                ObjectForm.ObjFrmEnquiryHistory.Show()
            Else
                ObjectForm.ObjFrmEnquiryHistory.Focus()
                ObjectForm.ObjFrmEnquiryHistory.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmOrg_SMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_SMS.Click
        Try
            ' The SMS screen receives 35 in LoadSMS only when it is created. A repeat click keeps
            ' that value and takes the Else branch.
            If IsNothing(ObjectForm.ObjFrmSendSms) Then
                ObjectForm.ObjFrmSendSms = New frmSendSMS
                ObjectForm.ObjFrmSendSms.MdiParent = Me
                ObjectForm.ObjFrmSendSms.LoadSMS = 35
                ObjectForm.ObjFrmSendSms.Show()
            Else
                ' The state is set to Normal after Focus. A minimized SMS window is restored, and
                ' a maximized one is also shrunk back to its normal size.
                ObjectForm.ObjFrmSendSms.Focus()
                ' Unlike most screens, the SMS screen is restored to normal size when reopened,
                ' not maximized.
                ObjectForm.ObjFrmSendSms.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmOrg_Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Email.Click
        Try
            If IsNothing(ObjectForm.ObjFrmSendMail) Then
                ObjectForm.ObjFrmSendMail = New frmSendMail
                ObjectForm.ObjFrmSendMail.MdiParent = Me
                ObjectForm.ObjFrmSendMail.LoadMail = 36
                ObjectForm.ObjFrmSendMail.Show()
            Else
                ' Like the SMS screen, a maximized mail window is reduced to normal size on a
                ' repeat click, not just restored from minimized. LoadMail keeps the 36 it was
                ' created with.
                ObjectForm.ObjFrmSendMail.Focus()
                ' As with SMS, the mail screen is restored to normal size here, not maximized.
                ObjectForm.ObjFrmSendMail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmOrg_Upload_Parameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Parameter.Click
        Try
            ' None of the four upload items passes a load number. Each screen gets only its MDI
            ' parent and is shown, or is focused and maximized if its slot is already filled.
            If IsNothing(ObjectForm.ObjFrmUploadParameter) Then
                ObjectForm.ObjFrmUploadParameter = New frmUploadParameter
                ObjectForm.ObjFrmUploadParameter.MdiParent = Me
                ObjectForm.ObjFrmUploadParameter.Show()
            Else
                ObjectForm.ObjFrmUploadParameter.Focus()
                ObjectForm.ObjFrmUploadParameter.WindowState = FormWindowState.Maximized
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmOrg_Upload_Product_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Product.Click
        Try
            If IsNothing(ObjectForm.ObjFrmUploadProduct) Then
                ' The ObjFrmUploadProduct slot receives a new lblWarining instance, named as it
                ' stands. It is given this window as MDI parent and shown like the other upload
                ' screens.
                ObjectForm.ObjFrmUploadProduct = New lblWarining
                ObjectForm.ObjFrmUploadProduct.MdiParent = Me
                ObjectForm.ObjFrmUploadProduct.Show()
            Else
                ObjectForm.ObjFrmUploadProduct.Focus()
                ObjectForm.ObjFrmUploadProduct.WindowState = FormWindowState.Maximized
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmOrg_Upload_Customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Customer.Click
        Try
            ' ObjFrmUploadCustomer is a separate slot from ObjFrmCustomer, so the customer upload
            ' screen and the customer master screen can be open side by side.
            If IsNothing(ObjectForm.ObjFrmUploadCustomer) Then
                ObjectForm.ObjFrmUploadCustomer = New frmUploadCustomer
                ObjectForm.ObjFrmUploadCustomer.MdiParent = Me
                ObjectForm.ObjFrmUploadCustomer.Show()
            Else
                ObjectForm.ObjFrmUploadCustomer.Focus()
                ObjectForm.ObjFrmUploadCustomer.WindowState = FormWindowState.Maximized
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmOrg_Upload_Enquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Enquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmUploadEnquiry) Then
                ObjectForm.ObjFrmUploadEnquiry = New frmUploadEnquiry
                ObjectForm.ObjFrmUploadEnquiry.MdiParent = Me
                ObjectForm.ObjFrmUploadEnquiry.Show()
            Else
                ObjectForm.ObjFrmUploadEnquiry.Focus()
                ObjectForm.ObjFrmUploadEnquiry.WindowState = FormWindowState.Maximized
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmOrg_Customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Customer.Click
        Try
            ' The customer, employee, team and tax items use the plain pattern. They set no load
            ' number, and on a repeat click they focus and then maximize the existing window.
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
    Private Sub tsmOrg_Employee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Employee.Click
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
    Private Sub tsmOrg_Team_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Team.Click
        Try
            ' ObjFrmTeam is its own slot, apart from the team dashboard, the team MIS and the team
            ' monthly report. Opening this screen never focuses or closes those.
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
    Private Sub tsmOrg_Tax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Tax.Click
        Try
            ' The tax screen is reused in the same way. Only one frmTax exists through this menu
            ' while the slot is filled.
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
#End Region

#Region "Quotation Menues"
    Private Sub tsmiOrgQuo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgQuo.Click
        Try
            ' ObjFrmQuotation receives a frmQuotationHeader instance. On a repeat click, the Else
            ' branch focuses and maximizes whatever instance the slot currently holds.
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
#End Region

#Region "DashBorad Report"
    Private Sub tsmiTeamRepDash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTeamRepDash.Click
        Try
            ' The team dashboard gets no load number. This differs from the monthly reports below,
            ' where a number chooses the variant.
            If IsNothing(ObjectForm.objfrmTeamDashboard) Then
                ObjectForm.objfrmTeamDashboard = New frmTeamDashboard
                ObjectForm.objfrmTeamDashboard.MdiParent = Me
                ObjectForm.objfrmTeamDashboard.Show()
            Else
                ' The dashboard is only focused. Its window state, including minimized, is left as
                ' it is.
                ObjectForm.objfrmTeamDashboard.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Monthly Report"
    ''' <summary>
    ''' The personal, team and organisation monthly report items all share the one slot
    ''' objfrmMonthlyReport. The number 59, 60 or 61 is applied only when the form is created. While
    ''' the form is open, clicking a different item just focuses it, and it keeps the number of the
    ''' item that first opened it.
    ''' </summary>
    Private Sub tsmiMyMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMyMonthlyReport.Click
        Try
            If IsNothing(ObjectForm.objfrmMonthlyReport) Then
                ObjectForm.objfrmMonthlyReport = New frmMonthlyReport
                ObjectForm.objfrmMonthlyReport.MdiParent = Me
                ' 59 is set only in this creating branch. If the team item had opened the form
                ' first with 60, this click only focuses that window, and the report stays at 60.
                ObjectForm.objfrmMonthlyReport.LoadMonthlyReport = 59
                ObjectForm.objfrmMonthlyReport.Show()
            Else
                ' Only Focus is called, so a minimized monthly report stays minimized.
                ObjectForm.objfrmMonthlyReport.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Trace: the personal report is open with 59 and the user picks this team item. The slot is
    ''' not Nothing, so only Focus runs and LoadMonthlyReport stays 59. Showing 60 needs the open
    ''' report closed and its slot back at Nothing first.
    ''' </summary>
    Private Sub tsmiTeamMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTeamMonthlyReport.Click
        Try
            If IsNothing(ObjectForm.objfrmMonthlyReport) Then
                ObjectForm.objfrmMonthlyReport = New frmMonthlyReport
                ObjectForm.objfrmMonthlyReport.MdiParent = Me
                ObjectForm.objfrmMonthlyReport.LoadMonthlyReport = 60
                ObjectForm.objfrmMonthlyReport.Show()
            Else
                ObjectForm.objfrmMonthlyReport.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' The organisation item writes 61 under the same rule. It reaches the form only when this
    ''' click is the one that creates it. Otherwise it just focuses the report already open under 59
    ''' or 60.
    ''' </summary>
    Private Sub tsmiOrgMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgMonthlyReport.Click
        Try
            If IsNothing(ObjectForm.objfrmMonthlyReport) Then
                ObjectForm.objfrmMonthlyReport = New frmMonthlyReport
                ObjectForm.objfrmMonthlyReport.MdiParent = Me
                ObjectForm.objfrmMonthlyReport.LoadMonthlyReport = 61
                ObjectForm.objfrmMonthlyReport.Show()
            Else
                ObjectForm.objfrmMonthlyReport.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region
#Region "Hide"
    Private Sub tsmiControlPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
#End Region

    ''' <summary>
    ''' This method carries the Handles clause for tsmiControlPanel.Click, so the control panel menu
    ''' item opens its screen through here with the usual create-or-focus pattern.
    ''' </summary>
    Private Sub tsmiControlPanel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiControlPanel.Click
        Try
            If IsNothing(ObjectForm.ObjFrmControlPanel) Then
                ObjectForm.ObjFrmControlPanel = New frmControlPanel
                ObjectForm.ObjFrmControlPanel.MdiParent = Me
                ObjectForm.ObjFrmControlPanel.Show()
            Else
                ObjectForm.ObjFrmControlPanel.Focus()
                ObjectForm.ObjFrmControlPanel.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' The My Reports item stores its form in ObjFrmMyTeamReports and passes 26 to LoadMyReport
    ''' before the first Show. A later click reaches that instance with 26 unchanged.
    ''' </summary>
    Private Sub tsmMyReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyReports.Click
        Try
            If IsNothing(ObjectForm.ObjFrmMyTeamReports) Then
                ObjectForm.ObjFrmMyTeamReports = New frmMyTeamReports
                ObjectForm.ObjFrmMyTeamReports.MdiParent = Me
                ObjectForm.ObjFrmMyTeamReports.LoadMyReport = 26
                ObjectForm.ObjFrmMyTeamReports.Show()
            Else
                ObjectForm.ObjFrmMyTeamReports.Focus()
                ObjectForm.ObjFrmMyTeamReports.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmiParameterMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiParameterMaster.Click
        Try
            ' The parameter master screen takes no load number. Apart from maximizing before
            ' focusing on a repeat click, it is handled like the other master screens.
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = Me
                ObjectForm.ObjFrmParameter.Show()
            Else
                ' Here the window is maximized before it is focused, the reverse order from the
                ' other handlers.
                ObjectForm.ObjFrmParameter.WindowState = FormWindowState.Maximized
                ObjectForm.ObjFrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmiProductMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiProductMaster.Click
        Try
            ' ObjFrmProduct is distinct from ObjFrmUploadProduct, so the product master and the
            ' product upload screen are tracked separately and can both be open.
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
    ''' This uses the My.Forms default instance, which is created anew on access when it is Nothing
    ''' or disposed. Repeated clicks while the wizard is open therefore reach the same form. No
    ''' MdiParent is set, so it opens as a top-level window, not as a child of this one.
    ''' </summary>
    Private Sub tsmiWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiWizard.Click
        Try
            ' No Focus or WindowState call follows Show, so a repeat click makes no change to the
            ' wizard's size or state, whether it is minimized or maximized.
            My.Forms.frmWizard.Show()
        Catch ex As Exception
            ' An exception from building the default instance or from Show ends up here and is
            ' reported in the same EQMS message box as the MDI screens.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
End Class
