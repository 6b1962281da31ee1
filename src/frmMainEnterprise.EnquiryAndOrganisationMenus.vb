' Menu click handlers of the main MDI window that open the enquiry, reminder, dashboard,
' messaging, profile, organisation set-up, upload and report screens. Two patterns recur. Screens
' held in form-level fields are created once, parented to this window and shown, and later clicks
' focus and resize the held instance instead. Screens held only in a local variable are built anew
' on each click, so several copies can be open at once. Where one screen class serves several menu
' items, a value from clsEnumerators or a name string is assigned before Show, and every handler
' reports any exception's message in a critical box titled "EQMS" rather than letting it leave the
' click event.
Imports Microsoft.Win32
Imports SpinsoKey.Regloader
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Imports System.Management
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office
Partial Public Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

#Region "Enquiry"

    ''' <summary>
    ''' A new frmNewEnquiry is built only while ObjFrmNewEnquiry is Nothing; any other click reuses
    ''' the instance that field already holds.
    ''' </summary>
    Private Sub tsmOrg_Enquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Enquiry.Click
        Try
            If IsNothing(ObjFrmNewEnquiry) Then
                ObjFrmNewEnquiry = New frmNewEnquiry()
                ' MdiParent is set before Show so the form opens as a child inside this window's
                ' client area rather than as a separate top-level window.
                ObjFrmNewEnquiry.MdiParent = Me
                ' The field is assigned before Show runs, so if Show throws, ObjFrmNewEnquiry
                ' still holds the new instance and the next click takes the Else branch instead of
                ' building another.
                ObjFrmNewEnquiry.Show()
            Else
                ' Here the held form is maximized before Focus is called, the reverse of most
                ' handlers below; maximizing also restores a child the user had minimized.
                ObjFrmNewEnquiry.WindowState = FormWindowState.Maximized
                ObjFrmNewEnquiry.Focus()
            End If
        Catch ex As Exception
            ' Only the message text is shown; the exception type and stack trace are not kept, and
            ' the click ends with no further action.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The reference lives only in a local, so each click builds another frmReAssignEnquiry and
    ''' repeated clicks leave several re-assign windows open.
    ''' </summary>
    Private Sub tsmTM_ReAssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_ReAssignEnquiry.Click
        Try
            Dim objFrmReAssign As frmReAssignEnquiry
            objFrmReAssign = New frmReAssignEnquiry
            objFrmReAssign.MdiParent = Me
            ' The mode is assigned before Show, so it is in place from the form's first display;
            ' the organisation handler below differs only in this value.
            objFrmReAssign.LoadReAssign = clsEnumerators.Re_AssignEnquiry.TMReassignEnq
            objFrmReAssign.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same construction as the team-manager re-assign handler with OrgReassignEnq as the mode; no
    ''' instance is kept between clicks.
    ''' </summary>
    Private Sub tsmOrg_ReAssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_ReAssignEnquiry.Click
        Try
            Dim objFrmReAssign As frmReAssignEnquiry
            objFrmReAssign = New frmReAssignEnquiry
            objFrmReAssign.MdiParent = Me
            objFrmReAssign.LoadReAssign = clsEnumerators.Re_AssignEnquiry.OrgReassignEnq
            objFrmReAssign.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' One fresh frmReOpenEnquiry per click, told through LoadReOpen which variant to run before it
    ''' is shown.
    ''' </summary>
    Private Sub tsmTM_ReOpenEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_ReOpenEnquiry.Click
        Try
            Dim objFrmReOpen As frmReOpenEnquiry
            objFrmReOpen = New frmReOpenEnquiry
            objFrmReOpen.MdiParent = Me
            objFrmReOpen.LoadReOpen = clsEnumerators.ReOpen_Enquiry.TMReopenEnq
            objFrmReOpen.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Organisation counterpart of the re-open handler, passing OrgReopenEnq; it also opens a new
    ''' window on every click.
    ''' </summary>
    Private Sub tsmOrg_ReOpenEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_ReOpenEnquiry.Click
        Try
            Dim objFrmReOpen As frmReOpenEnquiry
            objFrmReOpen = New frmReOpenEnquiry
            objFrmReOpen.MdiParent = Me
            objFrmReOpen.LoadReOpen = clsEnumerators.ReOpen_Enquiry.OrgReopenEnq

            objFrmReOpen.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Reminder"

    ''' <summary>
    ''' The reminder screen is kept in ObjFrmReminder and reused on later clicks instead of being
    ''' rebuilt.
    ''' </summary>
    Private Sub tsmMy_Reminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Reminder.Click
        Try
            If IsNothing(ObjFrmReminder) Then
                ' No MdiParent is assigned, so unlike the other screens here the reminder opens as
                ' its own top-level window, and maximizing it on a later click fills the screen
                ' rather than this window's client area.
                ObjFrmReminder = New frmReminder()
                ObjFrmReminder.Show()
            Else
                ' Focus is called before the maximize, the same order as most create-once handlers
                ' in this file.
                ObjFrmReminder.Focus()
                ObjFrmReminder.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Enquiry History"

    ''' <summary>
    ''' The three enquiry-history items share frmEnquiryHistory and differ only in the
    ''' LoadEnqHistroy value; each click builds a separate instance, so the same variant can be open
    ''' more than once.
    ''' </summary>
    Private Sub tsmOrg_EnquiryHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_EnquiryHistory.Click
        Try
            Dim objFrmEnquiryHistory As frmEnquiryHistory
            objFrmEnquiryHistory = New frmEnquiryHistory
            objFrmEnquiryHistory.MdiParent = Me
            objFrmEnquiryHistory.LoadEnqHistroy = clsEnumerators.Enquiry_History.OrgEnqHistory
            objFrmEnquiryHistory.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same construction as the organisation history handler, with MyEnqHistory as the value passed
    ''' before Show.
    ''' </summary>
    Private Sub tsmMy_EnquiryHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_EnquiryHistory.Click
        Try
            Dim objFrmEnquiryHistory As frmEnquiryHistory
            objFrmEnquiryHistory = New frmEnquiryHistory
            objFrmEnquiryHistory.MdiParent = Me
            objFrmEnquiryHistory.LoadEnqHistroy = clsEnumerators.Enquiry_History.MyEnqHistory
            objFrmEnquiryHistory.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same construction again, with TeamEnqHistory as the value.
    ''' </summary>
    Private Sub tsmTM_EnquiryHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_EnquiryHistory.Click
        Try
            Dim objFrmEnquiryHistory As frmEnquiryHistory
            objFrmEnquiryHistory = New frmEnquiryHistory
            objFrmEnquiryHistory.MdiParent = Me
            objFrmEnquiryHistory.LoadEnqHistroy = clsEnumerators.Enquiry_History.TeamEnqHistory
            objFrmEnquiryHistory.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Dashboard"

    ''' <summary>
    ''' The dashboard follows the create-once pattern through ObjFrmMyDashboard, so clicking again
    ''' brings the held instance forward and maximizes it.
    ''' </summary>
    Private Sub tsmMy_Dashboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Dashboard.Click
        Try
            If IsNothing(ObjFrmMyDashboard) Then
                ObjFrmMyDashboard = New frmMy_Dashboard()
                ObjFrmMyDashboard.MdiParent = Me
                ObjFrmMyDashboard.Show()
            Else
                ObjFrmMyDashboard.Focus()
                ObjFrmMyDashboard.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Utility"
    ''' <summary>
    ''' Shares ObjFrmSendSms and frmSendSMS with tsmOrg_SMS_Click; this handler always asks for
    ''' MyUtilitySMS.
    ''' </summary>
    Private Sub tsmMy_UtilitySMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_UtilitySMS.Click
        Try
            ' LoadSMS is set only when the form is created. A held instance the other SMS item
            ' opened in its mode is closed first; one in this mode is reused.
            If Not IsNothing(ObjFrmSendSms) AndAlso ObjFrmSendSms.LoadSMS <> clsEnumerators.Utility.MyUtilitySMS Then ObjFrmSendSms.Close()
            If IsNothing(ObjFrmSendSms) Then
                ObjFrmSendSms = New frmSendSMS()
                ObjFrmSendSms.MdiParent = Me
                ObjFrmSendSms.LoadSMS = clsEnumerators.Utility.MyUtilitySMS
                ObjFrmSendSms.Show()
            Else
                ObjFrmSendSms.Focus()
                ' A reused SMS form is set to Normal rather than Maximized, so it returns to its
                ' restored size instead of filling the MDI client area.
                ObjFrmSendSms.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of tsmMy_UtilitySMS_Click with OrgDirectory as the requested mode; the two handlers
    ''' must keep comparing against their own value for the close-then-reopen switch to work.
    ''' </summary>
    Private Sub tsmOrg_SMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_SMS.Click
        Try
            ' The Org and My SMS items share ObjFrmSendSms, and LoadSMS is set only when the form
            ' is created. A held instance opened as MyUtilitySMS is closed first, so a new one
            ' opens as OrgDirectory; one already in that mode is brought forward.
            If Not IsNothing(ObjFrmSendSms) AndAlso ObjFrmSendSms.LoadSMS <> clsEnumerators.Utility.OrgDirectory Then ObjFrmSendSms.Close()
            If IsNothing(ObjFrmSendSms) Then
                ObjFrmSendSms = New frmSendSMS()
                ObjFrmSendSms.MdiParent = Me
                ObjFrmSendSms.LoadSMS = clsEnumerators.Utility.OrgDirectory
                ObjFrmSendSms.Show()
            Else
                ObjFrmSendSms.Focus()
                ' As with the other SMS item, a reused window is restored to Normal size, not
                ' maximized.
                ObjFrmSendSms.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shares ObjFrmSendMail and frmSendMail with tsmOrg_Email_Click; this handler always asks for
    ''' MyUtilityMail.
    ''' </summary>
    Private Sub tsmMy_UtilityEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_UtilityEmail.Click
        Try
            ' LoadMail is assigned only on creation. A held form the other e-mail item opened in
            ' its mode is closed first; one in this mode is brought forward.
            If Not IsNothing(ObjFrmSendMail) AndAlso ObjFrmSendMail.LoadMail <> clsEnumerators.Utility.MyUtilityMail Then ObjFrmSendMail.Close()
            If IsNothing(ObjFrmSendMail) Then
                ObjFrmSendMail = New frmSendMail()
                ObjFrmSendMail.MdiParent = Me
                ObjFrmSendMail.LoadMail = clsEnumerators.Utility.MyUtilityMail
                ObjFrmSendMail.Show()

            Else
                ObjFrmSendMail.Focus()
                ' The reuse path sets Normal, matching the SMS handlers rather than the maximize
                ' used by the create-once screens.
                ObjFrmSendMail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of tsmMy_UtilityEmail_Click; the comparison value OrgDirectoryMail must match the
    ''' value assigned on creation below, or every click would close the form it had just opened.
    ''' </summary>
    Private Sub tsmOrg_Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Email.Click
        Try
            ' The Org and My e-mail items share ObjFrmSendMail, and LoadMail is set only when the
            ' form is created. A held instance opened as MyUtilityMail is closed first, so a new
            ' one opens as OrgDirectoryMail.
            If Not IsNothing(ObjFrmSendMail) AndAlso ObjFrmSendMail.LoadMail <> clsEnumerators.Utility.OrgDirectoryMail Then ObjFrmSendMail.Close()
            If IsNothing(ObjFrmSendMail) Then
                ObjFrmSendMail = New frmSendMail()
                ObjFrmSendMail.MdiParent = Me
                ObjFrmSendMail.LoadMail = clsEnumerators.Utility.OrgDirectoryMail
                ObjFrmSendMail.Show()

            Else
                ObjFrmSendMail.Focus()
                ' A held e-mail form in this mode is focused and restored to Normal size.
                ObjFrmSendMail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Profile"

    ''' <summary>
    ''' Shares ObjFrmUploadEnquiry with tsmOrg_Upload_Enquiry_Click, and unlike the SMS and e-mail
    ''' items no mode check is made before reuse. Example: clicking the organisation upload item
    ''' first creates the form without SetFormName; clicking this item next finds the field not
    ''' Nothing, so that same form is focused and maximized with SetFormName still unassigned.
    ''' </summary>
    Private Sub tsmMy_UploadEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_UploadEnquiry.Click
        Try

            If IsNothing(ObjFrmUploadEnquiry) Then
                ObjFrmUploadEnquiry = New frmUploadEnquiry()
                ObjFrmUploadEnquiry.MdiParent = Me
                ' The string "MyEnquiry" is written only when this handler creates the form; the
                ' organisation handler leaves SetFormName untouched.
                ObjFrmUploadEnquiry.SetFormName = "MyEnquiry"
                ObjFrmUploadEnquiry.Show()
            Else
                ObjFrmUploadEnquiry.Focus()
                ObjFrmUploadEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The profile screen is created once through ObjFrmMyProfile and reused afterwards.
    ''' </summary>
    Private Sub tsmMy_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Profile.Click
        Try
            If IsNothing(ObjFrmMyProfile) Then
                ObjFrmMyProfile = New frmMy_Profile()
                ObjFrmMyProfile.MdiParent = Me
                ObjFrmMyProfile.Show()

            Else
                ObjFrmMyProfile.Focus()
                ObjFrmMyProfile.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Create-once pattern through ObjFrmChangePassword; a second click focuses and maximizes the
    ''' held window.
    ''' </summary>
    Private Sub tsmChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmChangePassword.Click
        Try
            If IsNothing(ObjFrmChangePassword) Then
                ObjFrmChangePassword = New frmChangePassword()
                ObjFrmChangePassword.MdiParent = Me
                ObjFrmChangePassword.Show()
            Else
                ObjFrmChangePassword.Focus()
                ObjFrmChangePassword.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Control Panel"

#Region "Organisation"

    ''' <summary>
    ''' Each organisation set-up screen in this region keeps its own field, so opening one never
    ''' closes or reuses another.
    ''' </summary>
    Private Sub tsmOrg_Tax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Tax.Click
        Try
            If IsNothing(ObjFrmTax) Then
                ObjFrmTax = New frmTax()
                ObjFrmTax.MdiParent = Me
                ObjFrmTax.Show()
            Else
                ObjFrmTax.Focus()
                ObjFrmTax.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Create-once through ObjFrmParameter.
    ''' </summary>
    Private Sub tsmOrg_Parameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Parameter.Click
        Try
            If IsNothing(ObjFrmParameter) Then
                ObjFrmParameter = New frmParameter()
                ObjFrmParameter.MdiParent = Me
                ObjFrmParameter.Show()
            Else
                ' The held parameter form is maximized before Focus, as in the enquiry handler.
                ObjFrmParameter.WindowState = FormWindowState.Maximized
                ObjFrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Create-once through ObjFrmProduct; a held instance is focused, then maximized.
    ''' </summary>
    Private Sub tsmOrg_Product_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Product.Click
        Try
            If IsNothing(ObjFrmProduct) Then
                ObjFrmProduct = New frmProduct()
                ObjFrmProduct.MdiParent = Me
                ObjFrmProduct.Show()
            Else
                ObjFrmProduct.Focus()
                ObjFrmProduct.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Create-once through ObjFrmCustomer.
    ''' </summary>
    Private Sub tsmOrg_Customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Customer.Click
        Try
            If IsNothing(ObjFrmCustomer) Then
                ObjFrmCustomer = New frmCustomer()
                ObjFrmCustomer.MdiParent = Me
                ObjFrmCustomer.Show()
            Else
                ObjFrmCustomer.Focus()
                ObjFrmCustomer.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Create-once through ObjFrmEmployee.
    ''' </summary>
    Private Sub tsmOrg_Employee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Employee.Click
        Try
            If IsNothing(ObjFrmEmployee) Then
                ObjFrmEmployee = New frmEmployee()
                ObjFrmEmployee.MdiParent = Me
                ObjFrmEmployee.Show()
            Else
                ObjFrmEmployee.Focus()
                ObjFrmEmployee.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Create-once through ObjFrmTeam.
    ''' </summary>
    Private Sub tsmOrg_Team_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Team.Click
        Try
            If IsNothing(ObjFrmTeam) Then
                ObjFrmTeam = New frmTeam()
                ObjFrmTeam.MdiParent = Me
                ObjFrmTeam.Show()
            Else
                ObjFrmTeam.Focus()
                ObjFrmTeam.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Create-once through ObjFrmUploadParameter.
    ''' </summary>
    Private Sub tsmOrg_Upload_Parameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Parameter.Click
        Try
            If IsNothing(ObjFrmUploadParameter) Then
                ObjFrmUploadParameter = New frmUploadParameter()
                ObjFrmUploadParameter.MdiParent = Me
                ObjFrmUploadParameter.Show()
            Else
                ObjFrmUploadParameter.Focus()
                ObjFrmUploadParameter.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmOrg_Upload_Product_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Product.Click

        Try
            If IsNothing(ObjFrmUploadProduct) Then

                ' The instance placed in ObjFrmUploadProduct is of class lblWarining, so that
                ' class is the screen this menu item opens.
                ObjFrmUploadProduct = New lblWarining()
                ObjFrmUploadProduct.MdiParent = Me
                ObjFrmUploadProduct.Show()
            Else

                ObjFrmUploadProduct.Focus()
                ObjFrmUploadProduct.WindowState = FormWindowState.Maximized

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Create-once through ObjFrmUploadCustomer, with the same focus-then-maximize reuse path.
    ''' </summary>
    Private Sub tsmOrg_Upload_Customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Customer.Click

        Try
            If IsNothing(ObjFrmUploadCustomer) Then

                ObjFrmUploadCustomer = New frmUploadCustomer()
                ObjFrmUploadCustomer.MdiParent = Me
                ObjFrmUploadCustomer.Show()
            Else

                ObjFrmUploadCustomer.Focus()
                ObjFrmUploadCustomer.WindowState = FormWindowState.Maximized

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same field as tsmMy_UploadEnquiry_Click but never assigns SetFormName, so whether
    ''' that value is set depends on which of the two items created the held form.
    ''' </summary>
    Private Sub tsmOrg_Upload_Enquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Enquiry.Click
        Try
            If IsNothing(ObjFrmUploadEnquiry) Then
                ObjFrmUploadEnquiry = New frmUploadEnquiry()
                ObjFrmUploadEnquiry.MdiParent = Me
                ObjFrmUploadEnquiry.Show()
            Else
                ObjFrmUploadEnquiry.Focus()
                ObjFrmUploadEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#End Region

#Region "Reports"

    ''' <summary>
    ''' Create-once through ObjFrmReports.
    ''' </summary>
    Private Sub tsmOrg_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Report.Click
        Try
            If IsNothing(ObjFrmReports) Then
                ObjFrmReports = New frmReports()
                ObjFrmReports.MdiParent = Me
                ObjFrmReports.Show()
            Else
                ObjFrmReports.Focus()
                ObjFrmReports.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new frmMyMIS on every click with OrgMIS as its mode; nothing is kept between
    ''' clicks.
    ''' </summary>
    Private Sub tsmOrg_MIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_MIS.Click
        Try

            Dim objFrmMisOrg As frmMyMIS
            objFrmMisOrg = New frmMyMIS
            objFrmMisOrg.MdiParent = Me
            objFrmMisOrg.LoadMIS = clsEnumerators.Enquiry_Mis.OrgMIS
            objFrmMisOrg.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same construction as the organisation MIS handler, passing TeamMIS.
    ''' </summary>
    Private Sub tsmTM_TeamMIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_TeamMIS.Click
        Try

            Dim objFrmMisTM As frmMyMIS
            objFrmMisTM = New frmMyMIS
            objFrmMisTM.MdiParent = Me
            objFrmMisTM.LoadMIS = clsEnumerators.Enquiry_Mis.TeamMIS
            objFrmMisTM.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' A new frmMyTeamReports is opened per click, and no mode property is set before Show.
    ''' </summary>
    Private Sub tsmTM_TeamReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_TeamReport.Click
        Try

            Dim objFrmMyTeamReport As frmMyTeamReports
            objFrmMyTeamReport = New frmMyTeamReports
            objFrmMyTeamReport.MdiParent = Me
            objFrmMyTeamReport.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#Region "Adhoc Team"

    ''' <summary>
    ''' Create-once through ObjFrmAdhocTeamEnquiry, reused and maximized on later clicks.
    ''' </summary>
    Private Sub tsmAdhoc_EnquiryHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAdhoc_EnquiryHistory.Click
        Try

            If IsNothing(ObjFrmAdhocTeamEnquiry) Then
                ObjFrmAdhocTeamEnquiry = New frmAdhocTeamEnquiry()
                ObjFrmAdhocTeamEnquiry.MdiParent = Me
                ObjFrmAdhocTeamEnquiry.Show()

            Else
                ObjFrmAdhocTeamEnquiry.Focus()
                ObjFrmAdhocTeamEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#End Region

#Region "Logout"

    ''' <summary>
    ''' This handler has no Handles clause, so this declaration binds it to no menu event, and its
    ''' body performs no work.
    ''' </summary>
    Private Sub tsmCurrentDataVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub UpgradeDatabaseFrom4To5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

    ''' <summary>
    ''' Like the two handlers above, it has the event-handler signature but no Handles clause and an
    ''' empty body.
    ''' </summary>
    Private Sub tsmOrg_ControlPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
