' Main MDI window of the application: it opens each child form as a single shared instance held in
' ObjectForm, times enquiry reminders through tmrReminder, and runs a shutdown path that can offer
' a backup, remove the session and temporary files and open a web page before the program ends.
' Load starts both timers and, for ordinary users, checks rights and registers a session ID. A
' gl_EmpID of -1 turns the logout timer off, which later tells wp_Exit there is no session to
' delete. Closing leads into wp_Exit once, guarded by wb_Exiting. Backups zip the database folder
' into a month folder under the configured backup path; when the stored path does not exist, the
' user is asked for one and it is saved to SystemSettingsChild.
Imports KellermanSoftware.SharpZipWrapper
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The window's load steps: timers, rights, the title and the session, as frmMainEnterprise does.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every load step sits in one Try, so a failure in the rights check or the session call
        ' shows a message and skips the remaining steps, including setting the title.
        Try
            tmrReminder.Enabled = True
            tmrlogout.Enabled = True
            ' A gl_EmpID of -1 skips the rights check and the session, and shows the Sys Admin items.
            If gl_EmpID <> -1 Then
                wp_CheckViewRights()
            Else
                ' Keeping the logout timer off also makes wp_Exit skip wp_DeletesessionID, because
                ' no session is ever created for this login.
                tmrlogout.Enabled = False
                ' For this login the Zap item is hidden, while the data version items and the Sys
                ' Admin menu are shown.
                tsmOrg_Zap.Visible = False
                tsmOrg_UpgradeDataVersion.Visible = True
                tsmOrg_CurrentDatabaseVersion.Visible = True
                tsmiSysAdmin.Visible = True
            End If
            Me.Text = Product_Name & " - " & Product_Version & " " & Product_Edition & " [" & gl_EmployeeName & "]"
            ' A session ID is fetched only while gs_SessionID is empty, so an ID already held is
            ' reused rather than registered again.
            If gl_EmpID <> -1 And gs_SessionID = "" Then
                gs_SessionID = og_License.GetSessionID()
                ' Called only after gs_SessionID holds the new ID, so anything it reads from that
                ' variable sees the fresh value.
                wp_updatesessionID()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Closing the window and the Exit item both end here, in wp_Exit. Its Application.Exit raises
    ''' Closing again (under Mono without end), so wb_Exiting lets wp_Exit run once.
    ''' </summary>
    Private wb_Exiting As Boolean
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The second Closing returns early without cancelling the event, so the close goes on
        ' without running the exit steps again.
        If wb_Exiting Then Exit Sub
        wb_Exiting = True
        wp_Exit()
    End Sub

    ''' <summary>
    ''' Empty; all shutdown work is done from frmMain_Closing.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub tsmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExit.Click
        ' Close raises Closing, so the Exit item goes through the same wp_Exit path as the
        ' window's close box.
        Me.Close()
    End Sub

    Private Sub tsmSelfEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSelfEnquiry.Click
        Try
            ' Child forms follow one pattern: while the ObjectForm slot is Nothing, a new form is
            ' made a child of this window and shown; otherwise the existing instance is focused
            ' and maximized. Choosing the same menu item twice therefore never creates a second
            ' copy while the slot holds a form.
            If IsNothing(ObjectForm.ObjFrmSelfEnquiry) Then
                ObjectForm.ObjFrmSelfEnquiry = New frmSelfEnquiry()
                ObjectForm.ObjFrmSelfEnquiry.MdiParent = Me
                ObjectForm.ObjFrmSelfEnquiry.Show()
            Else
                ObjectForm.ObjFrmSelfEnquiry.Focus()
                ObjectForm.ObjFrmSelfEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same single-instance rule, keyed on its own slot, so Promotion can be open beside any other
    ''' child form.
    ''' </summary>
    Private Sub tsmPromotionCampaign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPromotionCampaign.Click
        Try
            If IsNothing(ObjectForm.ObjFrmPromotion) Then
                ObjectForm.ObjFrmPromotion = New frmPromotion()
                ObjectForm.ObjFrmPromotion.MdiParent = Me
                ObjectForm.ObjFrmPromotion.Show()
            Else
                ObjectForm.ObjFrmPromotion.Focus()
                ObjectForm.ObjFrmPromotion.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Cold call follow-ups use the ObjFrmColdCallFollowUp slot; a second click brings that window
    ''' forward maximized.
    ''' </summary>
    Private Sub tsmColdCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmColdCall.Click
        Try
            If IsNothing(ObjectForm.ObjFrmColdCallFollowUp) Then
                ObjectForm.ObjFrmColdCallFollowUp = New frmColdCallFollowUp()
                ObjectForm.ObjFrmColdCallFollowUp.MdiParent = Me
                ObjectForm.ObjFrmColdCallFollowUp.Show()
            Else
                ObjectForm.ObjFrmColdCallFollowUp.Focus()
                ObjectForm.ObjFrmColdCallFollowUp.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' My Team, My Enquiry and Adhoc Team each keep a separate ObjectForm slot, so these three
    ''' forms can be open side by side.
    ''' </summary>
    Private Sub tsmMyTeamEnquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMyTeamEnquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmMyTeam) Then
                ObjectForm.ObjFrmMyTeam = New frmMyTeam()
                ObjectForm.ObjFrmMyTeam.MdiParent = Me
                ObjectForm.ObjFrmMyTeam.Show()
            Else
                ObjectForm.ObjFrmMyTeam.Focus()
                ObjectForm.ObjFrmMyTeam.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Reports and My Report use separate slots and separate form types, so both can be open at
    ''' once.
    ''' </summary>
    Private Sub tsmReportMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmReportMenu.Click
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The handler's name differs from its menu item; the Handles clause is what ties it to
    ''' tsmMyReport.
    ''' </summary>
    Private Sub mnuMyReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMyReport.Click
        Try
            If IsNothing(ObjectForm.ObjFrmMyTeamReports) Then
                ObjectForm.ObjFrmMyTeamReports = New frmMyTeamReports()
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

    Private Sub tsmMyEnquiry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMyEnquiry.Click
        Try
            If IsNothing(ObjectForm.ObjFrmMyNewEnquiry) Then
                ObjectForm.ObjFrmMyNewEnquiry = New frmMyNewEnquiry()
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

    Private Sub tsmAdhocTeam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmAdhocTeam.Click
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if attached with AddHandler; its body
    ''' matches tsmMy_Reminder_Click. The reminder form gets no MdiParent, so it opens as a separate
    ''' top-level window.
    ''' </summary>
    Private Sub tsmReminder_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmReminder) Then
                ObjectForm.ObjFrmReminder = New frmReminder()
                ObjectForm.ObjFrmReminder.Show()
            Else
                ObjectForm.ObjFrmReminder.Focus()
                ObjectForm.ObjFrmReminder.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Empty and without a Handles clause, so nothing happens here.
    ''' </summary>
    Private Sub tsmUploadParameter_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' A dashboard that is already open is maximized again, even if the user had restored it to a
    ''' smaller size.
    ''' </summary>
    Private Sub tsmDashBoard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmDashBoard.Click
        Try
            If IsNothing(ObjectForm.ObjFrmDashBoard) Then
                ObjectForm.ObjFrmDashBoard = New frmDashBoard()
                ObjectForm.ObjFrmDashBoard.MdiParent = Me
                ObjectForm.ObjFrmDashBoard.Show()
            Else
                ObjectForm.ObjFrmDashBoard.Focus()
                ObjectForm.ObjFrmDashBoard.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' An SMS form that is already open is set to Normal instead of maximized; like tsmMail_Click,
    ''' this handler has no Handles clause.
    ''' </summary>
    Private Sub tsmSMS_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmSendSms) Then
                ObjectForm.ObjFrmSendSms = New frmSendSMS()
                ObjectForm.ObjFrmSendSms.MdiParent = Me
                ObjectForm.ObjFrmSendSms.Show()
            Else
                ObjectForm.ObjFrmSendSms.Focus()
                ObjectForm.ObjFrmSendSms.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmMail_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If IsNothing(ObjectForm.ObjFrmSendMail) Then
                ObjectForm.ObjFrmSendMail = New frmSendMail()
                ObjectForm.ObjFrmSendMail.MdiParent = Me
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
    ''' Shares ObjectForm.ObjFrmReminder with wp_ShowReminder, so the reminder opened by the timer
    ''' and the one opened from this menu are the same window.
    ''' </summary>
    Private Sub tsmMy_Reminder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmMy_Reminder.Click
        Try
            If IsNothing(ObjectForm.ObjFrmReminder) Then
                ObjectForm.ObjFrmReminder = New frmReminder()
                ObjectForm.ObjFrmReminder.Show()
            Else
                ObjectForm.ObjFrmReminder.Focus()
                ObjectForm.ObjFrmReminder.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Change Password opens as an MDI child like the others, not as a modal dialog.
    ''' </summary>
    Private Sub tsmChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmChangePassword.Click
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#Region "Private Function "

    ''' <summary>
    ''' Empties the business data: the DELETE statements run in array order, and then the attachment
    ''' folder is recreated. Employee rows with empID up to 1, and Profile and ProfileRights rows
    ''' with ProfID up to 1, survive; every other listed table is emptied.
    ''' </summary>
    Private Sub wp_Zap()
        Try
            ' SQLStr(31) declares indexes 0 through 31, which gives 32 slots, and each one is
            ' filled below.
            Dim SQLStr(31) As String
            Dim iCounter As Integer

            SQLStr(0) = "DELETE FROM ColdCall"
            SQLStr(1) = "DELETE FROM ColdCallFollowup"
            SQLStr(2) = "DELETE FROM Customer"
            SQLStr(3) = "DELETE FROM CustomerContacts"
            SQLStr(4) = "DELETE FROM CustomerImpDates"
            SQLStr(5) = "DELETE FROM Employee WHERE empID>1"
            SQLStr(6) = "DELETE FROM Enquiry"
            SQLStr(7) = "DELETE FROM EnquiryAttachment"
            SQLStr(8) = "DELETE FROM EnquiryLink"
            SQLStr(9) = "DELETE FROM EnquiryProduct"
            SQLStr(10) = "DELETE FROM EnquiryReassignHistory"
            SQLStr(11) = "DELETE FROM EnquiryTentativeClosureHistory"
            SQLStr(12) = "DELETE FROM Followup"
            SQLStr(13) = "DELETE FROM Product"
            SQLStr(14) = "DELETE FROM ProductAttachment"
            SQLStr(15) = "DELETE FROM ProductLink"
            SQLStr(16) = "DELETE FROM ProductOffer"
            SQLStr(17) = "DELETE FROM Promotion"
            SQLStr(18) = "DELETE FROM PromotionProduct"
            SQLStr(19) = "DELETE FROM QuotationDetails"
            SQLStr(20) = "DELETE FROM QuotationHeader"
            SQLStr(21) = "DELETE FROM QuotationTax"
            SQLStr(22) = "DELETE FROM QuotationTerms"
            SQLStr(23) = "DELETE FROM Tax"
            SQLStr(24) = "DELETE FROM Team"
            SQLStr(25) = "DELETE FROM TeamEmployee"
            SQLStr(26) = "DELETE FROM UsrChild"
            SQLStr(27) = "DELETE FROM Profile WHERE ProfID > 1"
            SQLStr(28) = "DELETE FROM ProfileRights WHERE ProfID > 1"
            SQLStr(29) = "DELETE FROM OrderProduct"
            SQLStr(30) = "DELETE FROM AdhocTeam"
            SQLStr(31) = "DELETE FROM AdhocEmployee"


            ' Each statement goes to the database separately; if one throws, the loop stops, the
            ' remaining deletes and the folder reset are skipped, and the catch shows the message.
            For iCounter = 0 To SQLStr.Length - 1
                clsDataStore.Access.DeleteStatement(SQLStr(iCounter))
            Next

            ' The recursive delete removes every stored attachment. It runs only when the folder
            ' exists, and the folder is then created again.
            If System.IO.Directory.Exists(DMSPath & "\EQMS_DMS") Then
                System.IO.Directory.Delete(DMSPath & "\EQMS_DMS", True)
            End If
            ' Runs whether or not the folder existed, so a zap that finishes leaves an empty
            ' EQMS_DMS folder under DMSPath.
            System.IO.Directory.CreateDirectory(DMSPath & "\EQMS_DMS")


            ' Reached only when every delete and both folder steps completed without an exception.
            MsgBox("Database Zapped Successfully.", MsgBoxStyle.Information, "Database Maintainence Complete")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Either shows the reminder form when follow-ups are pending, or sets tmrReminder to fire at
    ''' the next reminder due later today for this employee.
    ''' </summary>
    Private Sub wp_ShowReminder()

        Dim lm_ReminderDate As New Date
        Dim lm_ToDayDate As Date = Now.ToShortTimeString
        Dim lm_secondsdiff As Long = 0
        Dim ls_SQLString As String = String.Empty

        Dim lm_clsCondCollection As New ClsConditionBuilder

        Try
            ' When follow-ups are pending, the form is shown and tmrReminder is left unchanged;
            ' only the other branch stops and reschedules the timer.
            If wp_FollowupCount() > 0 Then
                If IsNothing(ObjectForm.ObjFrmReminder) Then
                    ObjectForm.ObjFrmReminder = New frmReminder()
                    ObjectForm.ObjFrmReminder.Show()
                Else
                    ObjectForm.ObjFrmReminder.Focus()
                    ObjectForm.ObjFrmReminder.WindowState = FormWindowState.Normal
                End If
            Else

                ' The timer is stopped while the next due time is worked out, and is enabled again
                ' only if that succeeds; the catch leaves it off.
                tmrReminder.Enabled = False

                ' TOP 1, combined with the ORDER BY added below, picks the earliest matching
                ' reminder time, formatted as hours and minutes.
                ls_SQLString = "SELECT top 1 " & ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmm, ":") & " as RemindMeOn  FROM Enquiry "
                lm_clsCondCollection.BaseQuery = ls_SQLString

                ' current system time
                lm_clsCondCollection.Add(ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.DateType, Now.ToShortTimeString(), Nothing, False)
                lm_clsCondCollection.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
                ' Together with the two time and date conditions above, this narrows the rows to
                ' today's reminders, later than now, that are flagged as needed, owned by gl_EmpID
                ' and have status ID 0.
                lm_clsCondCollection.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
                lm_clsCondCollection.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
                lm_clsCondCollection.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                ls_SQLString = lm_clsCondCollection.GetQuery() & " ORDER BY Enquiry.enqRemindOn"

                ' If the query fails or its value cannot be turned into a Date, the exception
                ' reaches the catch, which stops the timer.
                lm_ReminderDate = CDate(clsDataStore.Access.GetSingleValue(ls_SQLString))

                ' Worked example: at 10:00:00 with a reminder at 10:15, the difference is 900
                ' seconds and the Interval becomes 900000 ms, so the tick lands on the reminder. A
                ' zero or negative difference falls back to two hours.
                lm_secondsdiff = DateDiff(DateInterval.Second, lm_ToDayDate, lm_ReminderDate)
                If lm_secondsdiff <= 0 Then
                    tmrReminder.Interval = 2 * 60 * 60 * 1000 '2hours
                Else
                    ' Interval is in milliseconds, which is why the second count is multiplied by
                    ' 1000.
                    tmrReminder.Interval = CInt(lm_secondsdiff * 1000)
                End If
                tmrReminder.Enabled = True
            End If

        Catch ex As Exception
            tmrReminder.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shutdown in order: an optional backup prompt, removal of the temporary DMS folder, session
    ''' deletion, opening a web page for some licence types, then Application.Exit.
    ''' </summary>
    Private Sub wp_Exit()
        Dim PermissionStr As String
        Dim CanView As Boolean
        Dim iCounter, intPoss As Integer
        Dim ResponseChoice As Boolean

        ' One Random instance serves both page choices below.
        Dim rndObject As New Random
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Demo licences and Trial editions skip the backup prompt; the empty Then branch is
            ' how the condition is negated.
            If lg_LicenseType = ClsMain.enumLicenseType.Demo Or lg_Edition = ClsMain.enumEdition.Trial Then
            Else
                PermissionStr = "SELECT prCanView " & _
                                "FROM ProfileRights " & _
                                "WHERE modID=" & ClsMain.enumModule.Backup & " AND ProfID=" & gl_ProfileID
                ' The prompt appears only when the current profile's ProfileRights row for the
                ' Backup module allows viewing. Button2 makes No the default answer.
                CanView = CType(clsDataStore.Access.GetSingleValue(PermissionStr), Boolean)
                If CanView Then
                    ResponseChoice = (MessageBox.Show("Do you wish to take backup now ?", "Backup Reminder", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes)
                    If ResponseChoice Then
                        ' wp_BackUp may first ask for a folder; declining or cancelling there
                        ' still lets the rest of shutdown continue.
                        wp_BackUp()
                    End If
                End If
            End If

            ' This inner Try keeps a failed folder delete from skipping the session removal and
            ' Application.Exit.
            Try
                If System.IO.Directory.Exists("C:\Temp" & "\" & "EQMS_DMS") = True Then
                    System.IO.Directory.Delete("C:\Temp" & "\" & "EQMS_DMS", True)
                End If
            Catch ex As Exception
                If Err.Number <> 57 Then
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
                End If
            End Try

            ' frmMain_Load turns the logout timer off for the gl_EmpID -1 login, which never
            ' obtained a session, so that case skips the delete.
            If tmrlogout.Enabled = True Then
                wp_DeletesessionID()
            End If

            If lg_LicenseType = ClsMain.enumLicenseType.Read_Only Or lg_LicenseType = ClsMain.enumLicenseType.Evaluation_Full Then
                ' Random.Next(1, 4) excludes its upper bound, giving 1, 2 or 3, one for each Case
                ' below. Editions other than Standard and Basic open nothing.
                intPoss = rndObject.Next(1, 4)
                Select Case lg_Edition
                    Case ClsMain.enumEdition.Standard
                        Select Case intPoss
                            Case 1
                                wp_ProcessInfo("http://www.vendor-site.example/index.htm?Source=EQMS_Standard_Exe")
                            Case 2
                                wp_ProcessInfo("http://www.vendor-site.example/EQMS/index.htm?Source=EQMS_Standard_Exe")
                            Case 3
                                wp_ProcessInfo("http://www.vendor-site.example/software_Products/index.htm?Source=EQMS_Standard_Exe")
                        End Select
                    Case ClsMain.enumEdition.Basic
                        Select Case intPoss
                            Case 1
                                wp_ProcessInfo("http://www.vendor-site.example/index.htm?Source=EQMS_Basic_Exe")
                            Case 2
                                wp_ProcessInfo("http://www.vendor-site.example/EQMS/index.htm?Source=EQMS_Basic_Exe")
                            Case 3
                                wp_ProcessInfo("http://www.vendor-site.example/software_products/index.htm?Source=EQMS_Basic_Exe")
                        End Select
                End Select
            End If
            ' An Evaluation_Expired licence opens a page only when og_License.IsExpired is also
            ' true; these pages carry their own source tag.
            If lg_LicenseType = ClsMain.enumLicenseType.Evaluation_Expired Then
                If og_License.IsExpired Then
                    intPoss = rndObject.Next(1, 4)
                    Select Case lg_Edition
                        Case ClsMain.enumEdition.Standard
                            Select Case intPoss
                                Case 1
                                    wp_ProcessInfo("http://www.vendor-site.example/index.htm?Source=EQMS_Standard_Exe_Exp")
                                Case 2
                                    wp_ProcessInfo("http://www.vendor-site.example/EQMS/index.htm?Source=EQMS_Standard_Exe_Exp")
                                Case 3
                                    wp_ProcessInfo("http://www.vendor-site.example/software_Products/index.htm?Source=EQMS_Standard_Exe_Exp")
                            End Select
                        Case ClsMain.enumEdition.Basic
                            Select Case intPoss
                                Case 1
                                    wp_ProcessInfo("http://www.vendor-site.example/index.htm?Source=EQMS_Basic_Exe_Exp")
                                Case 2
                                    wp_ProcessInfo("http://www.vendor-site.example/EQMS/index.htm?Source=EQMS_Basic_Exe_Exp")
                                Case 3
                                    wp_ProcessInfo("http://www.vendor-site.example/software_products/index.htm?Source=EQMS_Basic_Exe_Exp")
                            End Select
                    End Select
                End If
            End If

            ' Application.Exit raises Closing on this form again; when wp_Exit came from
            ' frmMain_Closing, wb_Exiting is already True and the second call returns at once. An
            ' exception earlier in this Try skips Application.Exit.
            Application.Exit()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' When the stored BackupPath does not exist, asks for a folder, saves the choice and zips the
    ''' data through the wp_BackUp(String) overload. Returns True when the stored path was used and
    ''' False when no folder was picked; declining the first question skips the backup.
    ''' </summary>
    Private Function wp_BackUp() As Boolean
        Dim ls_SQLString As String = String.Empty
        Dim ls_BackupPath As String
        Try
            ls_BackupPath = BackupPath
            If Not IO.Directory.Exists(ls_BackupPath) Then
                ' Here Yes is the default button, unlike the backup question in wp_Exit.
                If (MessageBox.Show("Backup path not set." & vbCrLf & _
                                    "To continue with backup please select a Backup Path" & vbCrLf & vbCrLf & _
                                    "Do you wish to continue ?", "Backup path not defined", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes) Then
                    ls_BackupPath = wp_ShowBackupDialog()
                    If ls_BackupPath <> "" Then
                        ' Two updates on the SystemSettingsChild row for the Backup parent:
                        ' sscYesNo1 gets ClsValueParser's True value and sscText1 gets the folder.
                        ' Single quotes are doubled, so a folder named It's is written as 'It''s'.
                        ls_SQLString = "UPDATE SystemSettingsChild " & _
                                        " SET sscYesNo1 = " & ClsValueParser.BooleanValue(True) & "" & _
                                        " WHERE sspID = " & eSystemSettingsParent.Backup
                        clsDataStore.Access.UpdateStatement(ls_SQLString)
                        ls_SQLString = "UPDATE SystemSettingsChild " & _
                                        "SET sscText1 = '" & ls_BackupPath.Replace("'", "''") & "'" & _
                                        " WHERE sspID = " & CStr(eSystemSettingsParent.Backup)
                        clsDataStore.Access.UpdateStatement(ls_SQLString)
                        ' assign back the path
                        BackupPath = ls_BackupPath
                        wp_BackUp(ls_BackupPath)
                    Else
                        MsgBox("Please set the Backup Path.", MsgBoxStyle.Exclamation, "Invalid Folder Selection")
                        Return False
                    End If
                End If
            Else
                wp_BackUp(ls_BackupPath)
                Return True
            End If
            ls_BackupPath = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
    ''' <summary>
    ''' Same flow as wp_BackUp, with DMS wording, handing the folder to the wp_DMSBackup(String)
    ''' overload. It reads and saves the same BackupPath and the same Backup setting row.
    ''' </summary>
    Private Function wp_DMSBackup() As Boolean
        Dim ls_SQLString As String = String.Empty
        Dim ls_BackupPath As String
        Try
            ls_BackupPath = BackupPath
            If Not IO.Directory.Exists(ls_BackupPath) Then
                If (MessageBox.Show("DMS path not set." & vbCrLf & _
                                    "To continue with backup please select a Backup Path" & vbCrLf & vbCrLf & _
                                    "Do you wish to continue ?", "DMS path not defined", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes) Then
                    ls_BackupPath = wp_ShowBackupDialog()
                    If ls_BackupPath <> "" Then
                        ls_SQLString = "UPDATE SystemSettingsChild " & _
                                        " SET sscYesNo1 = " & ClsValueParser.BooleanValue(True) & "" & _
                                        " WHERE sspID = " & eSystemSettingsParent.Backup
                        clsDataStore.Access.UpdateStatement(ls_SQLString)
                        ls_SQLString = "UPDATE SystemSettingsChild " & _
                                        "SET sscText1 = '" & ls_BackupPath.Replace("'", "''") & "'" & _
                                        " WHERE sspID = " & CStr(eSystemSettingsParent.Backup)
                        clsDataStore.Access.UpdateStatement(ls_SQLString)
                        ' assign back the path
                        BackupPath = ls_BackupPath
                        wp_DMSBackup(ls_BackupPath)
                    Else
                        MsgBox("Please set the DMS Backup Path.", MsgBoxStyle.Exclamation, "Invalid Folder Selection")
                        Return False
                    End If
                End If
            Else
                wp_DMSBackup(ls_BackupPath)
                Return True
            End If
            ls_BackupPath = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
    ''' <summary>
    ''' The ShowDialog result is ignored; a fresh dialog's SelectedPath is empty, so cancelling
    ''' returns "", which the callers treat as no folder chosen.
    ''' </summary>
    Private Function wp_ShowBackupDialog() As String
        Using folderDlg As New System.Windows.Forms.FolderBrowserDialog
            folderDlg.ShowDialog()
            Return folderDlg.SelectedPath
        End Using
    End Function
    ''' <summary>
    ''' With UseShellExecute, the shell opens the string with its associated program, so a web
    ''' address opens in the default browser. A failure shows a message and does not stop the exit.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim myProc As New Process
            Dim myprocinfo As New ProcessStartInfo
            myprocinfo.FileName = ProcessName
            myprocinfo.UseShellExecute = True
            myprocinfo.WindowStyle = ProcessWindowStyle.Maximized
            myProc.StartInfo = myprocinfo
            System.Diagnostics.Process.Start(myprocinfo)
            myProc.Dispose()
            myprocinfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Zips every file in the database's DB folder into a .bup file inside a month subfolder of the
    ''' given path. The parameter BackupPath hides the member of the same name, so the changes below
    ''' affect only this local value.
    ''' </summary>
    Private Sub wp_BackUp(ByVal BackupPath As String)
        Dim lm_ZipHelper As ZipHelper
        Dim ls_DataDir, ls_FileName, ls_ZipFile, ls_FolderPath As String
        Try

            ' The name is built from the culture's short date and long time. The / and :
            ' characters are replaced by _ below, because neither is allowed in Windows file
            ' names; for example, a time of 10:05:30 becomes 10_05_30.
            ls_FileName = Date.Now.ToShortDateString()
            ls_ZipFile = Date.Now.ToLongTimeString
            ls_DataDir = wf_ReadINI_DBPath() & "\DB"
            lm_ZipHelper = New ZipHelper

            ' In Format, / becomes the culture's date separator, and any / that results is turned
            ' into a dash, giving a month name, a dash and a two-digit year.
            BackupPath = BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")

            ' The month folder is created on the first backup of that month.
            If Not wp_CheckDirectory(BackupPath) Then
                wp_CreateDirectory(BackupPath)
            End If

            ls_FileName = ls_FileName.Replace("/", "_")
            ls_ZipFile = ls_ZipFile.Replace(":", "_")

            ' The result has the form EQMS_Data_, the date part, _, the time part and .bup, inside
            ' the month folder.
            ls_FolderPath = BackupPath & "\EQMS_Data_" & ls_FileName & "_" & ls_ZipFile & ".bup"
            wp_CheckValidFileName(ls_FolderPath, ls_FolderPath)

            ' The "*.*" pattern selects every file in ls_DataDir, and the zip is written straight
            ' to ls_FolderPath.
            lm_ZipHelper.AddFilesToZip(ls_FolderPath, ls_DataDir, "*.*", True, "")

            ' The full path is shown so the user can find the new backup file.
            MsgBox("Backup done Successfully ! " & vbCrLf & "File Name: " & ls_FolderPath, MsgBoxStyle.Information, "Backup Successful")

            ls_FileName = Nothing
            ls_ZipFile = Nothing
            ls_FolderPath = Nothing
            BackupPath = Nothing
            lm_ZipHelper = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region
End Class
