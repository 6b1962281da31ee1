' Opens the application's child windows from menu items on this MDI parent form, with one Click
' handler per item. Some handlers build a new form on every click, set its MdiParent to this form
' and pass it a Long value, so one form class can be opened from several menus with different
' values. Others keep a single instance in a field of ObjectForm: they create it on the first
' click, and later clicks only focus and resize it. The SMS and mail windows are single instances
' shared by two menus each, so their handlers first compare the stored Load value with their own.
' Every handler catches any exception and shows its message in a critical OK-only box titled EQMS.
Partial Public Class frmMainProfessional
    Inherits System.Windows.Forms.Form

#Region " MDI Events "
    ''' <summary>
    ''' Builds a new frmReAssignEnquiry on every click, so repeated clicks stack several windows.
    ''' The 48L given to LoadReAssign is the only thing that sets this tsmTM entry apart from the
    ''' tsmOrg entry below, which opens the same form with 12L.
    ''' </summary>
    Private Sub tsmTM_ReAssignEnquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTM_ReAssignEnquiry.Click
        Try
            Dim obj As New frmReAssignEnquiry()
            ' Setting MdiParent before Show makes the form open inside this window's client area
            ' rather than as a separate top-level window.
            obj.MdiParent = Me
            ' Assigned before Show so the value is already in place when the form's Load event
            ' runs on first display.
            obj.LoadReAssign = 48L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same form class as the handler above, opened with 12L. No reference is kept, so windows from
    ''' both menus can be open at once.
    ''' </summary>
    Private Sub tsmOrg_ReAssignEnquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_ReAssignEnquiry.Click
        Try
            Dim obj As New frmReAssignEnquiry()
            obj.MdiParent = Me
            obj.LoadReAssign = 12L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Each click opens a new frmReOpenEnquiry. This tsmTM entry passes 49L and the tsmOrg entry
    ''' below passes 13L; that value is the only difference between the two handlers.
    ''' </summary>
    Private Sub tsmTM_ReOpenEnquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTM_ReOpenEnquiry.Click
        Try
            Dim obj As New frmReOpenEnquiry()
            obj.MdiParent = Me
            obj.LoadReOpen = 49L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Organisation counterpart of the re-open handler above, using 13L.
    ''' </summary>
    Private Sub tsmOrg_ReOpenEnquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_ReOpenEnquiry.Click
        Try
            Dim obj As New frmReOpenEnquiry()
            obj.MdiParent = Me
            obj.LoadReOpen = 13L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance handler: ObjectForm.ObjFrmReminder holds the open form, and a second click
    ''' focuses and maximizes it instead of building another.
    ''' </summary>
    Private Sub tsmMy_Reminder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_Reminder.Click
        Try
            If IsNothing(ObjectForm.ObjFrmReminder) Then
                ' No MdiParent is set here, unlike the other handlers in this file, so the
                ' reminder opens as its own top-level window.
                ObjectForm.ObjFrmReminder = New frmReminder
                ObjectForm.ObjFrmReminder.Show()
            Else
                ' This branch runs whenever the field still holds a reference. A new instance is
                ' created only after the field is set back to Nothing, and this code never does
                ' that.
                ObjectForm.ObjFrmReminder.Focus()
                ObjectForm.ObjFrmReminder.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same single-instance pattern for frmNewEnquiry, but here the existing window is maximized
    ''' before it is focused. Most other handlers focus it first.
    ''' </summary>
    Private Sub tsmOrg_Enquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Enquiry.Click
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
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' frmEnquiryHistory is opened from three menus, each creating a new instance with a different
    ''' LoadEnqHistroy value: 34L here, 41L for tsmMy_EnquiryHistory and 52L for
    ''' tsmTM_EnquiryHistory.
    ''' </summary>
    Private Sub tsmOrg_EnquiryHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_EnquiryHistory.Click
        Try
            Dim obj As New frmEnquiryHistory()
            obj.MdiParent = Me
            obj.LoadEnqHistroy = 34L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Personal menu entry for enquiry history, using 41L.
    ''' </summary>
    Private Sub tsmMy_EnquiryHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_EnquiryHistory.Click
        Try
            Dim obj As New frmEnquiryHistory()
            obj.MdiParent = Me
            obj.LoadEnqHistroy = 41L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' tsmTM menu entry for enquiry history, using 52L.
    ''' </summary>
    Private Sub tsmTM_EnquiryHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTM_EnquiryHistory.Click
        Try
            Dim obj As New frmEnquiryHistory()
            obj.MdiParent = Me
            obj.LoadEnqHistroy = 52L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' This enquiry-history item opens frmAdhocTeamEnquiry, not frmEnquiryHistory, and keeps it as
    ''' a single instance in ObjectForm.
    ''' </summary>
    Private Sub tsmAdhoc_EnquiryHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmAdhoc_EnquiryHistory.Click
        Try
            If IsNothing(ObjectForm.ObjFrmAdhocTeamEnquiry) Then
                ObjectForm.ObjFrmAdhocTeamEnquiry = New frmAdhocTeamEnquiry()
                ObjectForm.ObjFrmAdhocTeamEnquiry.MdiParent = Me
                ObjectForm.ObjFrmAdhocTeamEnquiry.Show()
            Else
                ObjectForm.ObjFrmAdhocTeamEnquiry.Focus()
                ObjectForm.ObjFrmAdhocTeamEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' ObjectForm.ObjFrmChangePassword limits this to one window; later clicks bring that window
    ''' forward, maximized.
    ''' </summary>
    Private Sub tsmChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmChangePassword.Click
        Try
            If IsNothing(ObjectForm.ObjFrmChangePassword) Then
                ObjectForm.ObjFrmChangePassword = New frmChangePassword()
                ObjectForm.ObjFrmChangePassword.MdiParent = Me
                ObjectForm.ObjFrmChangePassword.Show()
            Else
                ObjectForm.ObjFrmChangePassword.Focus()
                ObjectForm.ObjFrmChangePassword.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance profile window, shown inside this MDI parent.
    ''' </summary>
    Private Sub tsmMy_Profile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_Profile.Click
        Try
            If IsNothing(ObjectForm.ObjFrmMyProfile) Then
                ObjectForm.ObjFrmMyProfile = New frmMy_Profile()
                ObjectForm.ObjFrmMyProfile.MdiParent = Me
                ObjectForm.ObjFrmMyProfile.Show()
            Else
                ObjectForm.ObjFrmMyProfile.Focus()
                ObjectForm.ObjFrmMyProfile.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' ObjFrmUploadEnquiry is shared with tsmOrg_Upload_Enquiry_Click further down. SetFormName is
    ''' written only when this handler creates the form, so if the organisation menu created it
    ''' first, a click here just refocuses that window.
    ''' </summary>
    Private Sub tsmMy_UploadEnquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_UploadEnquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmUploadEnquiry) Then
                ObjectForm.ObjFrmUploadEnquiry = New frmUploadEnquiry()
                ObjectForm.ObjFrmUploadEnquiry.MdiParent = Me
                ' Example: opening from this menu first gives SetFormName = "MyEnquiry". A later
                ' tsmOrg_Upload_Enquiry click reuses the same instance and leaves that value
                ' unchanged.
                ObjectForm.ObjFrmUploadEnquiry.SetFormName = "MyEnquiry"
                ObjectForm.ObjFrmUploadEnquiry.Show()
            Else
                ObjectForm.ObjFrmUploadEnquiry.Focus()
                ObjectForm.ObjFrmUploadEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub tsmMy_UtilitySMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_UtilitySMS.Click
        Try
            ' This is the same form instance the organisation SMS menu uses; a form it opened
            ' with its own LoadSMS value is closed first, so this menu's value is shown.
            If Not IsNothing(ObjectForm.ObjFrmSendSms) AndAlso ObjectForm.ObjFrmSendSms.LoadSMS <> 43L Then ObjectForm.ObjFrmSendSms.Close()
            ' A new form is built only if the field is Nothing once the Close above has returned.
            ' Example: a form opened by the organisation menu has 35L, which is not 43L, so it is
            ' closed and a fresh one gets 43L; a second click here finds 43L and only focuses it.
            If IsNothing(ObjectForm.ObjFrmSendSms) Then
                ObjectForm.ObjFrmSendSms = New frmSendSMS()
                ObjectForm.ObjFrmSendSms.MdiParent = Me
                ObjectForm.ObjFrmSendSms.LoadSMS = 43L
                ObjectForm.ObjFrmSendSms.Show()
            Else
                ObjectForm.ObjFrmSendSms.Focus()
                ' The shared SMS and mail windows are restored to Normal size, not maximized like
                ' the other single-instance forms.
                ObjectForm.ObjFrmSendSms.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the SMS handler for the shared ObjFrmSendMail. 44 is this menu's value and 36L is
    ''' the organisation menu's, so switching menus closes the open mail form and reopens it with
    ''' the other value.
    ''' </summary>
    Private Sub tsmMy_UtilityEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_UtilityEmail.Click
        Try
            ' AndAlso short-circuits, so LoadMail is read only when a form is stored; with no form
            ' open this line does nothing.
            If Not IsNothing(ObjectForm.ObjFrmSendMail) AndAlso ObjectForm.ObjFrmSendMail.LoadMail <> 44 Then ObjectForm.ObjFrmSendMail.Close()
            If IsNothing(ObjectForm.ObjFrmSendMail) Then
                ObjectForm.ObjFrmSendMail = New frmSendMail()
                ObjectForm.ObjFrmSendMail.MdiParent = Me
                ObjectForm.ObjFrmSendMail.LoadMail = 44
                ObjectForm.ObjFrmSendMail.Show()
            Else
                ObjectForm.ObjFrmSendMail.Focus()
                ObjectForm.ObjFrmSendMail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new frmMyTeamReports with LoadMyReport 26L on every click. tsmTM_TeamReport opens
    ''' the same form class.
    ''' </summary>
    Private Sub tsmMy_ReportsMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_ReportsMain.Click
        Try
            Dim obj As New frmMyTeamReports()
            obj.MdiParent = Me
            obj.LoadMyReport = 26L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' frmMyMIS is opened by three menus, each as a new window: LoadMIS is 40L here, 51L for
    ''' tsmTM_TeamMIS and 54L for tsmOrg_MIS.
    ''' </summary>
    Private Sub tsmMy_MIS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_MIS.Click
        Try
            Dim obj As New frmMyMIS()
            obj.MdiParent = Me
            obj.LoadMIS = 40L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance dashboard. A repeat click maximizes the existing window instead of opening
    ''' another.
    ''' </summary>
    Private Sub tsmMy_Dashboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_Dashboard.Click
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
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike tsmMy_ReportsMain, this assigns no LoadMyReport value, so the form runs with whatever
    ''' initial value frmMyTeamReports gives that property.
    ''' </summary>
    Private Sub tsmTM_TeamReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTM_TeamReport.Click
        Try
            Dim obj As New frmMyTeamReports()
            obj.MdiParent = Me
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Team MIS entry: a new frmMyMIS with LoadMIS 51L.
    ''' </summary>
    Private Sub tsmTM_TeamMIS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTM_TeamMIS.Click
        Try
            Dim obj As New frmMyMIS()
            obj.MdiParent = Me
            obj.LoadMIS = 51L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance follow-up form. LoadFolloup is set to 10L only at creation, so later clicks
    ''' reuse the window with the value it was created with.
    ''' </summary>
    Private Sub tsmOrg_Followup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Followup.Click
        Try
            If IsNothing(ObjectForm.ObjFrmFollowUp) Then
                ObjectForm.ObjFrmFollowUp = New frmFollowUp()
                ObjectForm.ObjFrmFollowUp.MdiParent = Me
                ObjectForm.ObjFrmFollowUp.LoadFolloup = 10L
                ObjectForm.ObjFrmFollowUp.Show()
            Else
                ObjectForm.ObjFrmFollowUp.Focus()
                ObjectForm.ObjFrmFollowUp.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance reports window, held in ObjectForm.ObjFrmReports.
    ''' </summary>
    Private Sub tsmOrg_Report_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Report.Click
        Try
            If IsNothing(ObjectForm.ObjFrmReports) Then
                ObjectForm.ObjFrmReports = New frmReports()
                ObjectForm.ObjFrmReports.MdiParent = Me
                ObjectForm.ObjFrmReports.Show()
            Else
                ObjectForm.ObjFrmReports.Focus()
                ObjectForm.ObjFrmReports.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Organisation MIS entry: a new frmMyMIS with LoadMIS 54L on every click.
    ''' </summary>
    Private Sub tsmOrg_MIS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_MIS.Click
        Try
            Dim obj As New frmMyMIS()
            obj.MdiParent = Me
            obj.LoadMIS = 54L
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub tsmOrg_SMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_SMS.Click
        Try
            ' This handler shares ObjectForm.ObjFrmSendSms with the My SMS menu, and LoadSMS is
            ' set only when the form is created. A form the My SMS menu opened with 43L is closed
            ' first, so a new one opens with 35L; one already at 35L is brought forward.
            If Not IsNothing(ObjectForm.ObjFrmSendSms) AndAlso ObjectForm.ObjFrmSendSms.LoadSMS <> 35L Then ObjectForm.ObjFrmSendSms.Close()
            If IsNothing(ObjectForm.ObjFrmSendSms) Then
                ObjectForm.ObjFrmSendSms = New frmSendSMS()
                ObjectForm.ObjFrmSendSms.MdiParent = Me
                ObjectForm.ObjFrmSendSms.LoadSMS = 35L
                ObjectForm.ObjFrmSendSms.Show()
            Else
                ObjectForm.ObjFrmSendSms.Focus()
                ObjectForm.ObjFrmSendSms.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Organisation counterpart of tsmMy_UtilityEmail, opening the shared mail form with 36L.
    ''' </summary>
    Private Sub tsmOrg_Email_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Email.Click
        Try
            ' Example: a mail form opened from the My menu has LoadMail 44, which differs from
            ' 36L, so it is closed here before the IsNothing check below decides whether to build
            ' a fresh one.
            If Not IsNothing(ObjectForm.ObjFrmSendMail) AndAlso ObjectForm.ObjFrmSendMail.LoadMail <> 36L Then ObjectForm.ObjFrmSendMail.Close()
            If IsNothing(ObjectForm.ObjFrmSendMail) Then
                ObjectForm.ObjFrmSendMail = New frmSendMail()
                ObjectForm.ObjFrmSendMail.MdiParent = Me
                ' LoadMail is set only on creation.
                ObjectForm.ObjFrmSendMail.LoadMail = 36L
                ObjectForm.ObjFrmSendMail.Show()
            Else
                ObjectForm.ObjFrmSendMail.Focus()
                ObjectForm.ObjFrmSendMail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance parameter upload window, created once and then only refocused.
    ''' </summary>
    Private Sub tsmOrg_Upload_Parameter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Parameter.Click
        Try
            If IsNothing(ObjectForm.ObjFrmUploadParameter) Then
                ObjectForm.ObjFrmUploadParameter = New frmUploadParameter()
                ObjectForm.ObjFrmUploadParameter.MdiParent = Me
                ObjectForm.ObjFrmUploadParameter.Show()
            Else
                ObjectForm.ObjFrmUploadParameter.Focus()
                ObjectForm.ObjFrmUploadParameter.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The product upload entry stores an instance of lblWarining in
    ''' ObjectForm.ObjFrmUploadProduct, so that field's declared type must be able to hold a
    ''' lblWarining.
    ''' </summary>
    Private Sub tsmOrg_Upload_Product_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Product.Click
        Try
            If IsNothing(ObjectForm.ObjFrmUploadProduct) Then
                ObjectForm.ObjFrmUploadProduct = New lblWarining()
                ObjectForm.ObjFrmUploadProduct.MdiParent = Me
                ObjectForm.ObjFrmUploadProduct.Show()
            Else
                ObjectForm.ObjFrmUploadProduct.Focus()
                ObjectForm.ObjFrmUploadProduct.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance customer upload window, following the same create-or-refocus pattern.
    ''' </summary>
    Private Sub tsmOrg_Upload_Customer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Customer.Click
        Try
            If IsNothing(ObjectForm.ObjFrmUploadCustomer) Then
                ObjectForm.ObjFrmUploadCustomer = New frmUploadCustomer()
                ObjectForm.ObjFrmUploadCustomer.MdiParent = Me
                ObjectForm.ObjFrmUploadCustomer.Show()
            Else
                ObjectForm.ObjFrmUploadCustomer.Focus()
                ObjectForm.ObjFrmUploadCustomer.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shares ObjFrmUploadEnquiry with tsmMy_UploadEnquiry but never sets SetFormName. A form
    ''' created here keeps that property's initial value, and a form created by the My menu keeps
    ''' "MyEnquiry".
    ''' </summary>
    Private Sub tsmOrg_Upload_Enquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Enquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmUploadEnquiry) Then
                ObjectForm.ObjFrmUploadEnquiry = New frmUploadEnquiry()
                ObjectForm.ObjFrmUploadEnquiry.MdiParent = Me
                ObjectForm.ObjFrmUploadEnquiry.Show()
            Else
                ObjectForm.ObjFrmUploadEnquiry.Focus()
                ObjectForm.ObjFrmUploadEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance parameter window. Like the new-enquiry handler, it maximizes the existing
    ''' window before focusing it.
    ''' </summary>
    Private Sub tsmOrg_Parameter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Parameter.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter()
                ObjectForm.ObjFrmParameter.MdiParent = Me
                ObjectForm.ObjFrmParameter.Show()
            Else
                ObjectForm.ObjFrmParameter.WindowState = FormWindowState.Maximized
                ObjectForm.ObjFrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance product window, created on the first click and refocused on later ones.
    ''' </summary>
    Private Sub tsmOrg_Product_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Product.Click
        Try
            If IsNothing(ObjectForm.ObjFrmProduct) Then
                ObjectForm.ObjFrmProduct = New frmProduct()
                ObjectForm.ObjFrmProduct.MdiParent = Me
                ObjectForm.ObjFrmProduct.Show()
            Else
                ObjectForm.ObjFrmProduct.Focus()
                ObjectForm.ObjFrmProduct.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance customer window, using the same create-or-refocus pattern.
    ''' </summary>
    Private Sub tsmOrg_Customer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Customer.Click
        Try
            If IsNothing(ObjectForm.ObjFrmCustomer) Then
                ObjectForm.ObjFrmCustomer = New frmCustomer()
                ObjectForm.ObjFrmCustomer.MdiParent = Me
                ObjectForm.ObjFrmCustomer.Show()
            Else
                ObjectForm.ObjFrmCustomer.Focus()
                ObjectForm.ObjFrmCustomer.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance employee window. Like every handler here, any exception is reported in the
    ''' EQMS message box rather than passed on.
    ''' </summary>
    Private Sub tsmOrg_Employee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Employee.Click
        Try
            If IsNothing(ObjectForm.ObjFrmEmployee) Then
                ObjectForm.ObjFrmEmployee = New frmEmployee()
                ObjectForm.ObjFrmEmployee.MdiParent = Me
                ObjectForm.ObjFrmEmployee.Show()
            Else
                ObjectForm.ObjFrmEmployee.Focus()
                ObjectForm.ObjFrmEmployee.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub
#End Region

End Class
