' Handles the frame's My, Team, Adhoc and Organisation menu items. Most items open one child
' window held in a shared ObjectForm field. Many also set a numeric mode property on that window
' after creating it and before Show, and an item that finds a window already open keeps that
' window as it is. Only the closure/status items and the MIS items check the stored mode and
' replace a window that another item opened. Two items read MAX(davID) from DataVersion through
' clsDataStore.Access.GetSingleValue, one to display it and one to choose which wp_StartMigration
' step to run.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms

Partial Public Class MyEditionMain
    Inherits System.Windows.Forms.Form

#Region "Methods / Functions"
    ''' <summary>
    ''' Every menu handler here follows one pattern. The child form lives in a shared ObjectForm
    ''' field and is created only when that field is Nothing, then shown inside this MDI frame.
    ''' Otherwise the existing window is focused and its state set. Reuse depends on the field being
    ''' Nothing whenever no window exists. The closure and MIS items first close a window that
    ''' another item opened in another mode.
    ''' </summary>
    Private Sub tsmMyEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyEnquiry.Click
        ' Any exception raised while creating, showing or focusing the form is caught and shown in
        ' a critical EQMS message box instead of leaving the handler; every handler in this file
        ' uses the same Try/Catch.
        Try
            ' A Nothing field is the only signal that no window exists, so this test decides
            ' between creating a new form and reusing the current one.
            If IsNothing(ObjectForm.ObjFrmMyNewEnquiry) Then
                ObjectForm.ObjFrmMyNewEnquiry = New frmMyNewEnquiry

                ' MdiParent is set before Show so the window opens inside this frame rather than
                ' as a separate desktop window.
                ObjectForm.ObjFrmMyNewEnquiry.MdiParent = Me
                ObjectForm.ObjFrmMyNewEnquiry.Show()
            Else
                ' Focus brings the existing window forward, and the line below maximises it again
                ' if the user minimised or restored it.
                ObjectForm.ObjFrmMyNewEnquiry.Focus()
                ObjectForm.ObjFrmMyNewEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmMy_Followup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Followup.Click
        Try
            If IsNothing(ObjectForm.ObjFrmFollowUp) Then
                ObjectForm.ObjFrmFollowUp = New frmFollowUp

                ObjectForm.ObjFrmFollowUp.MdiParent = Me
                ' The mode 38 is set only when this handler creates the window. The organisation
                ' follow-up item uses the same field with 10 and does no close check, so the value
                ' of whichever item opened the window first stays in effect until that window is
                ' gone.
                ObjectForm.ObjFrmFollowUp.LoadFolloup = 38
                ObjectForm.ObjFrmFollowUp.Show()
            Else
                ObjectForm.ObjFrmFollowUp.Focus()
                ObjectForm.ObjFrmFollowUp.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmMy_Closure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Closure.Click
        ' The check below uses AndAlso, so LoadClosure is read only when a window exists and a
        ' Nothing field cannot raise an error.
        Try
            ' The same frmEnquiryStatus field also serves the team closure item with 46 and the
            ' organisation status item with 11. LoadClosure is read only when the form loads, so
            ' a window open in another mode is closed (its Closing clears the field) and a new
            ' one opens in this mode. One already open in this mode is brought forward.
            If Not IsNothing(ObjectForm.ObjFrmEnquiryStatus) AndAlso ObjectForm.ObjFrmEnquiryStatus.LoadClosure <> 39 Then ObjectForm.ObjFrmEnquiryStatus.Close()
            ' This test runs after the conditional Close, so a window closed there for being in
            ' another mode is replaced in the same click. A window already in mode 39 skips the
            ' Close and goes to the Else branch.
            If IsNothing(ObjectForm.ObjFrmEnquiryStatus) Then
                ObjectForm.ObjFrmEnquiryStatus = New frmEnquiryStatus

                ObjectForm.ObjFrmEnquiryStatus.MdiParent = Me
                ' The value stored here is the one the team closure and organisation status items
                ' compare against. For example, a later team closure click sees 39 <> 46, closes
                ' this window and opens a new one with 46.
                ObjectForm.ObjFrmEnquiryStatus.LoadClosure = 39
                ObjectForm.ObjFrmEnquiryStatus.Show()
            Else
                ObjectForm.ObjFrmEnquiryStatus.Focus()
                ObjectForm.ObjFrmEnquiryStatus.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmMy_Reminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Reminder.Click
        Try
            If IsNothing(ObjectForm.ObjFrmReminder) Then
                ' The reminder form is created without an MdiParent, so Show opens it as its own
                ' top-level window outside this frame.
                ObjectForm.ObjFrmReminder = New frmReminder

                ObjectForm.ObjFrmReminder.Show()
            Else
                ObjectForm.ObjFrmReminder.Focus()
                ' Here WindowState acts on a standalone window, so it fills the screen rather than
                ' the frame's client area.
                ObjectForm.ObjFrmReminder.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmMy_UploadEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_UploadEnquiry.Click
        Try
            ' The upload form takes no mode value and follows the basic create-or-reuse steps.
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

    Private Sub tsmMy_ReportsMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_ReportsMain.Click
        Try
            If IsNothing(ObjectForm.ObjFrmMyTeamReports) Then
                ObjectForm.ObjFrmMyTeamReports = New frmMyTeamReports

                ObjectForm.ObjFrmMyTeamReports.MdiParent = Me
                ' LoadMyReport is set to 26 only here. The team report item creates the same form
                ' in ObjFrmMyTeamReports without setting it, and neither item closes the other's
                ' window, so the first opener decides the mode.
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

    Private Sub tsmMy_MIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_MIS.Click
        Try
            ' The team (51) and organisation (54) MIS items share ObjFrmMyMIS, and LoadMIS is read
            ' only when the form loads, so a window open in another mode is closed first.
            If Not IsNothing(ObjectForm.ObjFrmMyMIS) AndAlso ObjectForm.ObjFrmMyMIS.LoadMIS <> 40 Then ObjectForm.ObjFrmMyMIS.Close()
            If IsNothing(ObjectForm.ObjFrmMyMIS) Then
                ObjectForm.ObjFrmMyMIS = New frmMyMIS

                ObjectForm.ObjFrmMyMIS.MdiParent = Me
                ' Example: with the team MIS window open in mode 51, this click sees 51 <> 40,
                ' closes it and comes here to create a fresh form in mode 40.
                ObjectForm.ObjFrmMyMIS.LoadMIS = 40
                ObjectForm.ObjFrmMyMIS.Show()
            Else
                ObjectForm.ObjFrmMyMIS.Focus()
                ObjectForm.ObjFrmMyMIS.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmMy_EnquiryHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_EnquiryHistory.Click
        Try
            If IsNothing(ObjectForm.ObjFrmEnquiryHistory) Then
                ObjectForm.ObjFrmEnquiryHistory = New frmEnquiryHistory

                ObjectForm.ObjFrmEnquiryHistory.MdiParent = Me
                ' Mode 41 applies only on creation. The team history item puts 52 on the same
                ' ObjFrmEnquiryHistory field without a close check, so an open window keeps
                ' whichever value it was created with.
                ObjectForm.ObjFrmEnquiryHistory.LoadEnqHistroy = 41
                ObjectForm.ObjFrmEnquiryHistory.Show()
            Else
                ObjectForm.ObjFrmEnquiryHistory.Focus()
                ObjectForm.ObjFrmEnquiryHistory.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmMy_Dashboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Dashboard.Click
        Try
            ' The dashboard takes no mode value. It is created once and reused while the field is
            ' set.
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

    Private Sub tsmMy_UtilitySMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_UtilitySMS.Click
        Try
            If IsNothing(ObjectForm.ObjFrmSendSms) Then
                ObjectForm.ObjFrmSendSms = New frmSendSMS

                ObjectForm.ObjFrmSendSms.MdiParent = Me
                ' LoadSMS is 43 and is set only by this item in this file.
                ObjectForm.ObjFrmSendSms.LoadSMS = 43
                ObjectForm.ObjFrmSendSms.Show()
            Else
                ObjectForm.ObjFrmSendSms.Focus()
                ' Unlike most items, the SMS window is restored to Normal size instead of
                ' maximised when it is reused.
                ObjectForm.ObjFrmSendSms.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmMy_UtilityEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_UtilityEmail.Click
        Try
            If IsNothing(ObjectForm.ObjFrmSendMail) Then
                ObjectForm.ObjFrmSendMail = New frmSendMail

                ObjectForm.ObjFrmSendMail.MdiParent = Me
                ' LoadMail is 44. As with SMS, the existing window is restored to Normal size
                ' rather than maximised.
                ObjectForm.ObjFrmSendMail.LoadMail = 44
                ObjectForm.ObjFrmSendMail.Show()
            Else
                ObjectForm.ObjFrmSendMail.Focus()
                ObjectForm.ObjFrmSendMail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmMy_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Profile.Click
        Try
            ' The profile window has no mode. The password item below works the same way with its
            ' own field.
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

    Private Sub tsmChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmChangePassword.Click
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
    ''' Runs at most one migration step per click, chosen from the current data version. Versions 1
    ''' and 2 are refused with a prompt, 3 and 4 start a step, and 5 reports that nothing is left to
    ''' do.
    ''' </summary>
    Private Sub UpgradeDatabaseFrom4To5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpgradeDatabaseFrom4To5ToolStripMenuItem.Click
        Try
            Dim strSql As String
            Dim dataver As Integer

            ' The highest davID in DataVersion is taken as the current data version.
            strSql = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            ' CInt converts whatever GetSingleValue returns. A result that cannot be converted
            ' raises an exception, which the Catch shows as a message.
            dataver = CInt(clsDataStore.Access.GetSingleValue(strSql))

            ' Versions are matched exactly. A value outside 1 to 5 matches no branch, so the click
            ' ends without any message.
            If dataver = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf dataver = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf dataver = 3 Then
                ' The wait cursor is set on this form only while wp_StartMigration runs, and it
                ' changes back to the arrow once the call returns.
                Cursor = Cursors.WaitCursor
                ' Example: a stored version of 3 runs wp_StartMigration(4). The next click reads
                ' the table again and runs step 5 only if the highest davID is then 4.
                wp_StartMigration(4)
                Cursor = Cursors.Arrow
            ElseIf dataver = 4 Then
                Cursor = Cursors.WaitCursor
                ' Version 4 leads to step 5, the last step this handler can start.
                wp_StartMigration(5)
                Cursor = Cursors.Arrow
            ElseIf dataver = 5 Then
                ' Version 5 is treated as the top level and only produces this message.
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the highest davID in DataVersion as the current data version, using the same query as
    ''' the upgrade handler.
    ''' </summary>
    Private Sub tsmCurrentDataVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCurrentDataVersion.Click
        ' Both locals are set before the Try, so the query text and version exist even if the
        ' lookup fails.
        Dim _str As String = String.Empty
        Dim davver As Int16 = 0
        Try
            _str = "SELECT MAX(davID) FROM Dataversion"
            ' CShort narrows the result to Int16. A value above 32767, or one that cannot be
            ' converted, raises an exception that the Catch reports.
            davver = CShort(clsDataStore.Access.GetSingleValue(_str))

            ' The & operator turns the number into text, so a version of 5 displays as "Current
            ' Data Version : 5".
            MsgBox("Current Data Version : " & davver, MsgBoxStyle.Information, "EQMS")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmTM_Closure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_Closure.Click
        Try
            ' Same close-then-create logic as the personal closure item, with 46 as this item's
            ' mode. A window left in 39 or 11 is closed. One already in 46 is kept and brought
            ' forward.
            If Not IsNothing(ObjectForm.ObjFrmEnquiryStatus) AndAlso ObjectForm.ObjFrmEnquiryStatus.LoadClosure <> 46 Then ObjectForm.ObjFrmEnquiryStatus.Close()
            If IsNothing(ObjectForm.ObjFrmEnquiryStatus) Then
                ObjectForm.ObjFrmEnquiryStatus = New frmEnquiryStatus

                ObjectForm.ObjFrmEnquiryStatus.MdiParent = Me
                ' Storing 46 lets a later click on the personal closure item (39) or the
                ' organisation status item (11) see a mismatch and replace this window.
                ObjectForm.ObjFrmEnquiryStatus.LoadClosure = 46
                ObjectForm.ObjFrmEnquiryStatus.Show()
            Else
                ObjectForm.ObjFrmEnquiryStatus.Focus()
                ObjectForm.ObjFrmEnquiryStatus.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmTM_AssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_AssignEnquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmAssign) Then
                ' The form class frmAssgin is used as named. LoadAssign 47 is set only on
                ' creation, and the organisation assign item sets 9 on the same field without a
                ' close check.
                ObjectForm.ObjFrmAssign = New frmAssgin

                ObjectForm.ObjFrmAssign.MdiParent = Me
                ObjectForm.ObjFrmAssign.LoadAssign = 47
                ObjectForm.ObjFrmAssign.Show()
            Else
                ObjectForm.ObjFrmAssign.Focus()
                ObjectForm.ObjFrmAssign.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmTM_ReAssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_ReAssignEnquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmReAssignEnquiry) Then
                ObjectForm.ObjFrmReAssignEnquiry = New frmReAssignEnquiry

                ObjectForm.ObjFrmReAssignEnquiry.MdiParent = Me
                ' LoadReAssign 48 is set once, when the window is created, and only this item sets
                ' it.
                ObjectForm.ObjFrmReAssignEnquiry.LoadReAssign = 48
                ObjectForm.ObjFrmReAssignEnquiry.Show()
            Else
                ObjectForm.ObjFrmReAssignEnquiry.Focus()
                ObjectForm.ObjFrmReAssignEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmTM_ReOpenEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_ReOpenEnquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmReOpenEnquiry) Then
                ObjectForm.ObjFrmReOpenEnquiry = New frmReOpenEnquiry

                ObjectForm.ObjFrmReOpenEnquiry.MdiParent = Me
                ' LoadReOpen 49 is set once at creation. A reused window is only focused and
                ' maximised.
                ObjectForm.ObjFrmReOpenEnquiry.LoadReOpen = 49
                ObjectForm.ObjFrmReOpenEnquiry.Show()
            Else
                ObjectForm.ObjFrmReOpenEnquiry.Focus()
                ObjectForm.ObjFrmReOpenEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmTM_TeamReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_TeamReport.Click
        Try
            If IsNothing(ObjectForm.ObjFrmMyTeamReports) Then
                ObjectForm.ObjFrmMyTeamReports = New frmMyTeamReports

                ObjectForm.ObjFrmMyTeamReports.MdiParent = Me
                ' No LoadMyReport is assigned, so the form keeps the value it starts with. The 26
                ' set by the personal reports item does not apply to a window created here.
                ObjectForm.ObjFrmMyTeamReports.Show()
            Else
                ObjectForm.ObjFrmMyTeamReports.Focus()
                ObjectForm.ObjFrmMyTeamReports.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmTM_EnquiryHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_EnquiryHistory.Click
        Try
            If IsNothing(ObjectForm.ObjFrmEnquiryHistory) Then
                ObjectForm.ObjFrmEnquiryHistory = New frmEnquiryHistory

                ObjectForm.ObjFrmEnquiryHistory.MdiParent = Me
                ' Mode 52 is the team counterpart of the 41 used by the personal history item.
                ' There is no close check, so an open window created by the other item is reused
                ' unchanged.
                ObjectForm.ObjFrmEnquiryHistory.LoadEnqHistroy = 52
                ObjectForm.ObjFrmEnquiryHistory.Show()
            Else
                ObjectForm.ObjFrmEnquiryHistory.Focus()
                ObjectForm.ObjFrmEnquiryHistory.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmTM_TeamMIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_TeamMIS.Click
        Try
            ' ObjFrmMyMIS is shared with the personal MIS item, which passes 40. The value 51
            ' applies only if this item creates the form, so a window open in another mode is
            ' closed first.
            If Not IsNothing(ObjectForm.ObjFrmMyMIS) AndAlso ObjectForm.ObjFrmMyMIS.LoadMIS <> 51 Then ObjectForm.ObjFrmMyMIS.Close()
            If IsNothing(ObjectForm.ObjFrmMyMIS) Then
                ObjectForm.ObjFrmMyMIS = New frmMyMIS

                ObjectForm.ObjFrmMyMIS.MdiParent = Me
                ' Example: a window opened by the personal item holds 40. A click here sees 40 <>
                ' 51, closes it, and this branch creates a new form in mode 51.
                ObjectForm.ObjFrmMyMIS.LoadMIS = 51
                ObjectForm.ObjFrmMyMIS.Show()
            Else
                ObjectForm.ObjFrmMyMIS.Focus()
                ObjectForm.ObjFrmMyMIS.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmAdhoc_EnquiryHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAdhoc_EnquiryHistory.Click
        Try
            ' The adhoc team enquiry form has no mode property set here and follows the basic
            ' create-or-reuse steps.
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

    Private Sub tsmOrg_Enquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Enquiry.Click
        Try
            ' ObjFrmNewEnquiry is a separate field from ObjFrmMyNewEnquiry, so this organisation
            ' window and the personal enquiry window can both be open at once.
            If IsNothing(ObjectForm.ObjFrmNewEnquiry) Then
                ObjectForm.ObjFrmNewEnquiry = New frmNewEnquiry

                ObjectForm.ObjFrmNewEnquiry.MdiParent = Me
                ObjectForm.ObjFrmNewEnquiry.Show()
            Else
                ' Here the window is maximised before it receives focus, the reverse of the order
                ' the other handlers use.
                ObjectForm.ObjFrmNewEnquiry.WindowState = FormWindowState.Maximized
                ObjectForm.ObjFrmNewEnquiry.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmOrg_Followup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Followup.Click
        Try
            If IsNothing(ObjectForm.ObjFrmFollowUp) Then
                ObjectForm.ObjFrmFollowUp = New frmFollowUp

                ObjectForm.ObjFrmFollowUp.MdiParent = Me
                ' LoadFolloup 10 shares ObjFrmFollowUp with the personal follow-up item (38).
                ' Neither item closes the other's window, so the first value set stays while that
                ' window is open.
                ObjectForm.ObjFrmFollowUp.LoadFolloup = 10
                ObjectForm.ObjFrmFollowUp.Show()
            Else
                ObjectForm.ObjFrmFollowUp.Focus()
                ObjectForm.ObjFrmFollowUp.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmOrg_EnquiryStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_EnquiryStatus.Click
        Try
            ' The organisation status item reuses the closure form in mode 11. Any window open in
            ' 39 or 46 is closed first so that 11 takes effect.
            If Not IsNothing(ObjectForm.ObjFrmEnquiryStatus) AndAlso ObjectForm.ObjFrmEnquiryStatus.LoadClosure <> 11 Then ObjectForm.ObjFrmEnquiryStatus.Close()
            If IsNothing(ObjectForm.ObjFrmEnquiryStatus) Then
                ObjectForm.ObjFrmEnquiryStatus = New frmEnquiryStatus

                ObjectForm.ObjFrmEnquiryStatus.MdiParent = Me
                ObjectForm.ObjFrmEnquiryStatus.LoadClosure = 11
                ObjectForm.ObjFrmEnquiryStatus.Show()
            Else
                ObjectForm.ObjFrmEnquiryStatus.Focus()
                ObjectForm.ObjFrmEnquiryStatus.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmOrg_AssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_AssignEnquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmAssign) Then
                ObjectForm.ObjFrmAssign = New frmAssgin

                ObjectForm.ObjFrmAssign.MdiParent = Me
                ' LoadAssign 9 shares ObjFrmAssign with the team assign item (47). There is no
                ' close check, so an open window keeps the mode it was created with.
                ObjectForm.ObjFrmAssign.LoadAssign = 9
                ObjectForm.ObjFrmAssign.Show()
            Else
                ObjectForm.ObjFrmAssign.Focus()
                ObjectForm.ObjFrmAssign.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

End Class
