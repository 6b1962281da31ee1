' Menu click handlers on the MDI main window open child forms for task management, team and
' organisation reports, monthly reports, quotations and admin tools, and two timers poll for
' reminders and forced logout. Single-instance forms live in ObjectForm fields: a handler creates
' and shows one only when its field is Nothing, and otherwise brings the existing window forward.
' Multi-instance forms are created anew on each click and told which view to load through an
' EnumDisplay property set before Show. The upgrade handlers read the highest davID in DataVersion
' and call wp_StartMigration for one next step, so the database climbs one version per click. Each
' handler catches exceptions and shows the message in a critical box so the menu stays usable.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "TaskManagement"

    ''' <summary>
    ''' A new form is created on every click, so several re-assign windows can be open at once;
    ''' LoadReAssign is set before Show, so its value is already in place when the form's Load event
    ''' runs.
    ''' </summary>
    Private Sub tsmTM_ReAssignEnquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTM_ReAssignEnquiry.Click
        Try
            Dim objfrmReAssignEnquiry As frmReAssignEnquiry

            objfrmReAssignEnquiry = New frmReAssignEnquiry
            ' Assigning MdiParent before Show makes the child open inside the main window instead
            ' of as a separate top-level window.
            objfrmReAssignEnquiry.MdiParent = Me
            objfrmReAssignEnquiry.LoadReAssign = EnumDisplay.ReAssignEnquiry
            objfrmReAssignEnquiry.Show()
        Catch ex As Exception
            ' The exception is not rethrown, so a failure while building or showing the form only
            ' produces this message box.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same create-and-show pattern as re-assign; the mode goes through LoadReOpen before the form
    ''' is shown.
    ''' </summary>
    Private Sub tsmTM_ReOpenEnquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTM_ReOpenEnquiry.Click
        Try
            Dim objfrmReOpenEnquiry As frmReOpenEnquiry

            objfrmReOpenEnquiry = New frmReOpenEnquiry
            objfrmReOpenEnquiry.MdiParent = Me
            objfrmReOpenEnquiry.LoadReOpen = EnumDisplay.ReOpenEnquiry
            objfrmReOpenEnquiry.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Team MIS and Org MIS (further down) use the same frmMyMIS class; only the LoadMIS value
    ''' differs, TeamMIS here and OrgMIS there.
    ''' </summary>
    Private Sub tsmTM_TeamMIS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTM_TeamMIS.Click
        Try
            Dim objfrmTeamMIS As frmMyMIS

            objfrmTeamMIS = New frmMyMIS
            objfrmTeamMIS.MdiParent = Me
            objfrmTeamMIS.LoadMIS = EnumDisplay.TeamMIS
            objfrmTeamMIS.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a fresh history window each click, passing EnumDisplay.MyEnquiryHistory as the mode;
    ''' no team-specific value is set here.
    ''' </summary>
    Private Sub tsmTM_EnquiryHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTM_EnquiryHistory.Click
        Try

            Dim objfrm As frmEnquiryHistory
            objfrm = New frmEnquiryHistory
            objfrm.MdiParent = Me
            objfrm.LoadEnqHistroy = EnumDisplay.MyEnquiryHistory
            objfrm.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Reuse depends only on whether the ObjectForm field is Nothing; any form object left in that
    ''' field is focused and maximised rather than replaced.
    ''' </summary>
    Private Sub tsmAdhoc_EnquiryHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmAdhoc_EnquiryHistory.Click
        Try
            If IsNothing(ObjectForm.ObjFrmAdhocTeamEnquiry) = True Then
                ObjectForm.ObjFrmAdhocTeamEnquiry = New frmAdhocTeamEnquiry
                ObjectForm.ObjFrmAdhocTeamEnquiry.MdiParent = Me

                ObjectForm.ObjFrmAdhocTeamEnquiry.Show()
            Else
                ' Focus brings the existing child to the front, then it is maximised within the
                ' main window.
                ObjectForm.ObjFrmAdhocTeamEnquiry.Focus()
                ObjectForm.ObjFrmAdhocTeamEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance upload window opened in "MyEnquiry" mode; the reuse test ignores
    ''' SetFormName, so an open upload window is reused with whatever name it was first given.
    ''' </summary>
    Private Sub tsmMy_UploadEnquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_UploadEnquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmUploadEnquiry) = True Then
                ObjectForm.ObjFrmUploadEnquiry = New frmUploadEnquiry
                ObjectForm.ObjFrmUploadEnquiry.MdiParent = Me
                ' Set before Show so the form has its name when it loads.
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
#Region "ReportsNew(Team)"

    Private Sub tsmOrg_CurrentDatabaseVersion_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub
    ''' <summary>
    ''' A Tick event means a Windows Forms timer, so wp_ShowReminder runs on the UI thread once per
    ''' timer interval.
    ''' </summary>
    Private Sub tmrReminder_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReminder.Tick
        wp_ShowReminder()
    End Sub

    ''' <summary>
    ''' Single-instance reports window; a second click focuses and maximises the one already open.
    ''' </summary>
    Private Sub tsmOrg_Report_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Report.Click
        Try
            If IsNothing(ObjectForm.ObjFrmReports) = True Then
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

    ''' <summary>
    ''' Organisation-level MIS view through the shared frmMyMIS form, selected by LoadMIS = OrgMIS.
    ''' </summary>
    Private Sub tsmOrg_MIS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_MIS.Click
        Try
            Dim objfrmOrgMIS As frmMyMIS

            objfrmOrgMIS = New frmMyMIS
            objfrmOrgMIS.MdiParent = Me
            objfrmOrgMIS.LoadMIS = EnumDisplay.OrgMIS
            objfrmOrgMIS.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Migrates only from version 4 to 5; versions 1 to 3 get a message naming the earlier step to
    ''' run first, 5 reports already updated, and any other value, such as 6, matches no branch and
    ''' nothing is shown.
    ''' </summary>
    Private Sub tsmUpgradeFrom4To5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmUpgradeFrom4To5.Click
        Dim sSQL As String
        Dim iCurrentVersion As Integer

        Try
            ' MAX(davID) is read as the current data version, so the latest row in DataVersion
            ' decides which branch runs.
            sSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "

            iCurrentVersion = CInt(clsDataStore.Access.GetSingleValue(sSQL))


            If iCurrentVersion = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 3 Then
                ' The wait cursor here only surrounds a message box; version 3 runs no migration
                ' in this handler.
                Me.Cursor = Cursors.WaitCursor
                MsgBox("Please first migrate From 3 To 4", MsgBoxStyle.Exclamation, "EQMS")
                Me.Cursor = Cursors.Arrow
            ElseIf iCurrentVersion = 4 Then
                ' The arrow cursor comes back only after wp_StartMigration returns.
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(5)
                Me.Cursor = Cursors.Arrow
            ElseIf iCurrentVersion = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance child held in ObjectForm. Unlike most other forms here, an existing SMS
    ''' window is restored to Normal rather than maximised. A window the My SMS item opened in its
    ''' mode is closed first.
    ''' </summary>
    Private Sub tsmOrg_SMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_SMS.Click
        Try

            ' After Close, the next line tests the ObjectForm field again, so a new SMS form is
            ' created only if closing also set that field to Nothing; otherwise the Else branch
            ' focuses the closed form object.
            If IsNothing(ObjectForm.ObjFrmSendSms) = False AndAlso ObjectForm.ObjFrmSendSms.LoadSMS <> EnumDisplay.SendSMS Then ObjectForm.ObjFrmSendSms.Close()
            If IsNothing(ObjectForm.ObjFrmSendSms) = True Then
                ObjectForm.ObjFrmSendSms = New frmSendSMS
                ObjectForm.ObjFrmSendSms.MdiParent = Me
                ObjectForm.ObjFrmSendSms.LoadSMS = EnumDisplay.SendSMS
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
    ''' Mirrors the SMS handler: a mail window opened in another LoadMail mode is closed first, one
    ''' SendMail window is kept in ObjectForm, and an existing one is restored to Normal rather than
    ''' maximised.
    ''' </summary>
    Private Sub tsmOrg_Email_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Email.Click
        Try

            If IsNothing(ObjectForm.ObjFrmSendMail) = False AndAlso ObjectForm.ObjFrmSendMail.LoadMail <> EnumDisplay.SendMail Then ObjectForm.ObjFrmSendMail.Close()
            If IsNothing(ObjectForm.ObjFrmSendMail) = True Then
                ObjectForm.ObjFrmSendMail = New frmSendMail
                ObjectForm.ObjFrmSendMail.MdiParent = Me
                ObjectForm.ObjFrmSendMail.LoadMail = EnumDisplay.SendMail
                ObjectForm.ObjFrmSendMail.Show()
            Else
                ObjectForm.ObjFrmSendMail.Focus()
                ObjectForm.ObjFrmSendMail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Single-instance team dashboard; unlike most handlers here, an existing window is only
    ''' focused and its window state is left as it is.
    ''' </summary>
    Private Sub tsmiTMRepDashboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiTMRepDashboard.Click
        Try
            If IsNothing(ObjectForm.objfrmTeamDashboard) = True Then
                ObjectForm.objfrmTeamDashboard = New frmTeamDashboard
                ObjectForm.objfrmTeamDashboard.MdiParent = Me
                ObjectForm.objfrmTeamDashboard.Show()
            Else
                ObjectForm.objfrmTeamDashboard.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region


#Region "Monthly report"
    ''' <summary>
    ''' All three monthly-report items create a new frmMonthlyReport each click and differ only in
    ''' the LoadMonthlyReport value set before Show.
    ''' </summary>
    Private Sub tsmiMyMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMyMonthlyReport.Click
        Try
            Dim objfrm As frmMonthlyReport


            objfrm = New frmMonthlyReport
            objfrm.MdiParent = Me
            objfrm.LoadMonthlyReport = EnumDisplay.MyMonthlyReport
            objfrm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Team scope: LoadMonthlyReport = TeamMonthlyReport.
    ''' </summary>
    Private Sub tsmiTeamMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTeamMonthlyReport.Click
        Try
            Dim objfrm As frmMonthlyReport


            objfrm = New frmMonthlyReport
            objfrm.MdiParent = Me
            objfrm.LoadMonthlyReport = EnumDisplay.TeamMonthlyReport
            objfrm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Organisation scope: LoadMonthlyReport = OrganisationMonthlyReport.
    ''' </summary>
    Private Sub tsmiOrgMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgMonthlyReport.Click
        Try
            Dim objfrm As frmMonthlyReport


            objfrm = New frmMonthlyReport
            objfrm.MdiParent = Me
            objfrm.LoadMonthlyReport = EnumDisplay.OrganisationMonthlyReport
            objfrm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "----------- Admin Menu -----------"

    ''' <summary>
    ''' Single-instance control panel kept in ObjectForm.ObjFrmControlPanel; a repeat click focuses
    ''' and maximises it.
    ''' </summary>
    Private Sub tsmOrg_ControlPanel_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_ControlPanel.Click
        Try

            If IsNothing(ObjectForm.ObjFrmControlPanel) = True Then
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
    ''' Reads MAX(davID) and shows it in an information box; CShort throws if the value exceeds
    ''' 32767, and that error is shown through the catch.
    ''' </summary>
    Private Sub tsmOrg_CurrentDatabaseVersion_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_CurrentDatabaseVersion.Click
        Dim sSQL As String = String.Empty
        Dim davID As Int16 = 0

        Try
            sSQL = "SELECT MAX(davID) FROM Dataversion"
            davID = CShort(clsDataStore.Access.GetSingleValue(sSQL))

            MsgBox("Current Data Version : " & davID, MsgBoxStyle.Information, "EQMS")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Only version 1 triggers a migration, to 2; versions 2 and 3 name themselves as already
    ''' updated, 4 and 5 get a general message, and values above 5 show nothing.
    ''' </summary>
    Private Sub tsmOrg_Upgrade1to2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Upgrade1to2.Click
        Dim sSQL As String
        Dim iCurrentVersion As Integer

        Try
            sSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "

            iCurrentVersion = CInt(clsDataStore.Access.GetSingleValue(sSQL))

            If iCurrentVersion = 1 Then
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(2)
                Me.Cursor = Cursors.Arrow
            ElseIf iCurrentVersion = 2 Then
                MsgBox("Data version 2 is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 3 Then
                MsgBox("Data version 3 is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Requires version 2: at 1 the user is told to run 1 to 2 first, at 2 wp_StartMigration(3)
    ''' runs, at 3 to 5 an already-updated message appears, and higher values show nothing.
    ''' </summary>
    Private Sub tsmOrg_Upgrade2to3_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Upgrade2to3.Click
        Dim sSQL As String
        Dim iCurrentVersion As Integer

        Try
            sSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "

            iCurrentVersion = CInt(clsDataStore.Access.GetSingleValue(sSQL))


            If iCurrentVersion = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 2 Then
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(3)
                Me.Cursor = Cursors.Arrow
            ElseIf iCurrentVersion = 3 Then
                MsgBox("Data version 3 is already updated !", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Requires version 3: at 1 or 2 the user is pointed to the earlier step, at 3
    ''' wp_StartMigration(4) runs, 4 and 5 report already updated, and higher values show nothing.
    ''' </summary>
    Private Sub tsmOrg_Upgrade3to4_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Upgrade3to4.Click
        Dim sSQL As String
        Dim iCurrentVersion As Integer

        Try
            sSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "

            iCurrentVersion = CInt(clsDataStore.Access.GetSingleValue(sSQL))


            If iCurrentVersion = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 3 Then
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(4)
                Me.Cursor = Cursors.Arrow
            ElseIf iCurrentVersion = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region
#Region "BaseOptions"
    Private Sub tsmMyReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMyReports.Click
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region


    Private Sub tsmiQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Single-instance create-database window; a repeat click focuses and maximises the existing
    ''' one.
    ''' </summary>
    Private Sub tsmiCreateDatabase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCreateDatabase.Click
        Try

            If IsNothing(ObjectForm.ObjFrmCreateDatabase) = True Then
                ObjectForm.ObjFrmCreateDatabase = New frmCreateDatabase
                ObjectForm.ObjFrmCreateDatabase.MdiParent = Me
                ObjectForm.ObjFrmCreateDatabase.Show()
            Else
                ObjectForm.ObjFrmCreateDatabase.Focus()
                ObjectForm.ObjFrmCreateDatabase.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' Handles two menu items, tsmiQuotation and tsmQuotation, so both open or bring forward the
    ''' same single quotation window held in ObjectForm.ObjFrmQuotation.
    ''' </summary>
    Private Sub tsmiQuotation_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQuotation.Click, tsmQuotation.Click
        Try
            If IsNothing(ObjectForm.ObjFrmQuotation) = True Then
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

    Private Sub tsmiWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiWizard.Click
        Try
            ' My.Forms gives the project's default frmWizard instance, creating it when needed, so
            ' repeated clicks show the same window; no MdiParent is set, so it opens outside the
            ' main window.
            My.Forms.frmWizard.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' A new force-logout form is created on every click, so more than one can be open at a time.
    ''' </summary>
    Private Sub tsmiforcelogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiforcelogout.Click
        Try
            Dim objfrm As frmForceLogin

            objfrm = New frmForceLogin
            objfrm.MdiParent = Me
            objfrm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Each tick reads the session ID stored in the database for this employee and compares it with
    ''' the one this client holds in BasCommon.gs_SessionID; when they differ, for example after
    ''' another login writes a new ID, the client shows a message and exits.
    ''' </summary>
    Private Sub tmrlogout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrlogout.Tick
        Try

            ' empId is added to the query as text from ObjectForm.gl_EmpID, the employee logged in
            ' on this client.
            Dim sql As String = " SELECT usrSessionID From Employee Where empId = " & CStr(ObjectForm.gl_EmpID)
            Dim userId As String = CStr(clsDataStore.Access.GetSingleValue(sql))

            If userId <> BasCommon.gs_SessionID Then
                ' The timer is stopped before the modal message box so later ticks cannot run the
                ' check again while the box is open.
                tmrlogout.Enabled = False
                MsgBox("Your session has been forcefully logged out by administrator." & vbCrLf & _
                "Kindly contact administrator for more details", MsgBoxStyle.Critical, "EQMS")
                ' Application.Exit closes all forms once the user has dismissed the message.
                Application.Exit()
            End If
        Catch ex As Exception
            ' Stopping the timer on error keeps a repeating failure from raising a message box on
            ' every tick, but it also ends the logout check for the rest of the session.
            tmrlogout.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Climbs one step per click from version 3, 4 or 5: at 3 it migrates to 4, at 4 to 5 and at 5
    ''' to 6, so a database at 3 needs three clicks to reach 6; 1 and 2 are sent to the earlier
    ''' steps, 6 reports already updated, and higher values show nothing.
    ''' </summary>
    Private Sub tsmupgradedatabase5to6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmupgradedatabase5to6.Click
        Dim sSQL As String
        Dim iCurrentVersion As Integer

        Try
            sSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "

            iCurrentVersion = CInt(clsDataStore.Access.GetSingleValue(sSQL))


            If iCurrentVersion = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf iCurrentVersion = 3 Then
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(4)
                Me.Cursor = Cursors.Arrow
            ElseIf iCurrentVersion = 4 Then
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(5)
                Me.Cursor = Cursors.Arrow
            ElseIf iCurrentVersion = 5 Then
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(6)
                Me.Cursor = Cursors.Arrow
            ElseIf iCurrentVersion = 6 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
