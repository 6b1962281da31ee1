' Main MDI window for the professional edition. On load it starts the reminder and logout timers,
' enables menu items from the signed-in profile's rights, sets the title and opens a session; on
' close it clears that session and ends the application. The rights step first disables most menu
' items, then runs one ProfileRights query whose rows switch single items on or off. Backup zips
' the EQMS_DMS folder under DMSPath into a month-named subfolder, and restore extracts a chosen
' archive into a scratch folder before putting it in place. Globals such as gl_EmpID,
' gl_ProfileID, gs_SessionID and DMSPath link these steps, and menu clicks open child windows with
' this form as their MDI parent.
Imports System.Data.SqlClient
Imports KellermanSoftware.SharpZipWrapper
Imports System.IO
Partial Public Class frmMainProfessional
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The window's load steps, as frmMain does them: the timers, rights, the title and the
    ''' session.
    ''' </summary>
    Private Sub frmMainProfessional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All load steps share one Try. If GetSessionID throws, wp_updatesessionID is skipped and
        ' only the message is shown. wp_CheckViewRights catches its own exceptions, so a failure
        ' there does not stop the title or session steps.
        Try
            ' Both timers start for every user. The Sys Admin branch below turns the logout timer
            ' off again, and the Closing handler later reads tmrlogout.Enabled to decide whether
            ' there is a session to delete.
            tmrReminder.Enabled = True
            tmrlogout.Enabled = True
            ' A gl_EmpID of -1 skips the rights check and the session, and shows the Sys Admin items.
            If gl_EmpID <> -1 Then
                wp_CheckViewRights()
            Else
                tmrlogout.Enabled = False
                tsmZap.Visible = False
                tsmUpgradeDatabase.Visible = True
                tsmiSysAdmin.Visible = True
            End If
            ' The title follows the pattern "Name - Version Edition [Employee]". It is built from
            ' the product globals plus the signed-in employee name, with single spaces between
            ' version and edition.
            Me.Text = Product_Name & " - " & Product_Version & " " & Product_Edition & " [" & gl_EmployeeName & "]"
            ' A session ID is fetched only when gs_SessionID is still empty, so an ID that is
            ' already held is reused. gs_SessionID is set before wp_updatesessionID runs. The -1
            ' login never gets a session, and its timer is off, which matches this check.
            If gl_EmpID <> -1 And gs_SessionID = "" Then
                gs_SessionID = og_License.GetSessionID()
                wp_updatesessionID()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' This window has no wp_Exit (no backup step): closing clears the session and ends the
    ''' program. Application.Exit raises Closing again, so wb_Exiting lets it run once.
    ''' </summary>
    Private wb_Exiting As Boolean
    Private Sub frmMainProfessional_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If wb_Exiting Then Exit Sub
        ' The flag is set before any work is done, so the nested Closing raised by
        ' Application.Exit returns at once. Because it is never reset, a second close attempt in
        ' the same run also returns at once.
        wb_Exiting = True
        Try
            ' Only users who took the session branch at load still have the logout timer enabled,
            ' so the Sys Admin login skips wp_DeletesessionID. If the delete throws, the catch
            ' shows the message and Application.Exit is not reached from here.
            If tmrlogout.Enabled Then wp_DeletesessionID()
            Application.Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Exit goes through Close rather than ending the program directly, so the Closing handler's
    ''' session cleanup and Application.Exit still run.
    ''' </summary>
    Private Sub tsmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExit.Click
        Me.Close()
    End Sub

#Region "Backup"
    ''' <summary>
    ''' Builds a time-stamped archive name, makes sure the monthly folder exists, zips the whole
    ''' DMSPath\EQMS_DMS folder and reports the file name. Example: a short date dd/MM/yy becomes
    ''' dd_MM_yy and a time hh:mm:ss becomes hh_mm_ss, so the result is
    ''' BackupPath\MonthName-yy\EQMS_DMS_dd_MM_yy_hh_mm_ss.bup. Both strings come from the current
    ''' culture, so only "/" and ":" are replaced.
    ''' </summary>
    Private Sub wp_DMSBackup(ByVal BackupPath As String)
        Try
            ' Date and time come from two separate reads of Now, so a backup that starts at
            ' midnight can pair one day's date with the next day's time.
            Dim strCurrentdate As String = System.DateTime.Now.ToShortDateString()
            Dim strCurrentTime As String = System.DateTime.Now.ToLongTimeString()
            Dim dmsDirectoty As String = DMSPath + "\EQMS_DMS"
            Dim BUObj As ZipHelper
            BUObj = New ZipHelper
            Dim DestnPath As String = ""
            ' "MMMM/yy" gives the full month name, the culture's date separator and a two-digit
            ' year. The Replace turns "/" into "-", so every backup taken in one month goes into
            ' the same subfolder.
            BackupPath = BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")
            If wp_CheckDirectory(BackupPath) = False Then
                wp_CreateDirectory(BackupPath)
            End If
            strCurrentdate = strCurrentdate.Replace("/", "_")
            strCurrentTime = strCurrentTime.Replace(":", "_")
            DestnPath = BackupPath + "\EQMS_DMS_" + strCurrentdate + "_" + strCurrentTime + ".bup"
            ' DestnPath is passed as both arguments, so whatever wp_CheckValidFileName writes to
            ' its ByRef parameter becomes the archive path. Its return value is not used.
            wp_CheckValidFileName(DestnPath, DestnPath)
            ' Every file matching "*.*" under EQMS_DMS is packed into the .bup file through
            ' ZipHelper. The Boolean and the empty string are passed to the library exactly as
            ' written.
            BUObj.AddFilesToZip(DestnPath, dmsDirectoty, "*.*", True, "")
            MsgBox("Backup done Successfully ! " & vbCrLf & "File Name: " & DestnPath, MsgBoxStyle.Information, "Backup Successful")

            strCurrentdate = Nothing
            strCurrentTime = Nothing
            DestnPath = Nothing
            BackupPath = Nothing
            BUObj = Nothing

        Catch ex As Exception
            ' Any exception from the folder, naming or zip steps lands here, so the success
            ' message only appears after AddFilesToZip returns without throwing.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the directory exists. Directory.Exists returns False for empty, null
    ''' or malformed paths instead of throwing. If anything did throw, the function falls through
    ''' after the message and returns the Boolean default, False.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Try
            If Not Directory.Exists(FilePath) Then
                Return (False)
            End If
            Return (True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
    ''' <summary>
    ''' The function's own return value is always the empty string assigned first. Callers read the
    ''' result through the ByRef NewFileName.
    ''' </summary>
    Private Function wp_CheckValidFileName(ByVal OldFileName As String, ByRef NewFileName As String) As String
        wp_CheckValidFileName = ""
        Try
            OldFileName.Replace("&", " ")
            OldFileName.Replace("/", " ")
            OldFileName.Replace("*", " ")
            OldFileName.Replace(".", " ")
            OldFileName.Replace("(", " ")
            OldFileName.Replace(")", " ")
            OldFileName.Replace("@", " ")
            OldFileName.Replace("$", " ")
            NewFileName = OldFileName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
    ''' <summary>
    ''' Lets the user pick a .bup archive, extracts it and puts the extracted folder in place as
    ''' DMSPath\EQMS_DMS. BackupPath here is the class or global value, because this method takes no
    ''' parameter of that name.
    ''' </summary>
    Private Sub wp_DMS_Restore()
        Try
            Dim dlgLoadDocument As New OpenFileDialog()
            dlgLoadDocument.RestoreDirectory = True
            dlgLoadDocument.InitialDirectory = BackupPath
            dlgLoadDocument.Filter = "Galbetia Bup Files(*.bup)|*.bup"
            dlgLoadDocument.ShowDialog()
            ' Cancelling the dialog leaves FileName empty, so the method returns before any folder
            ' is touched.
            If dlgLoadDocument.FileName = "" Then Exit Sub
            Dim BUObj As New ZipHelper
            Dim strFile As String = dlgLoadDocument.FileName
            ' The archive is first extracted into a separate folder. If extraction throws, the
            ' existing folder is left untouched and the outer catch only shows the message.
            Dim strTempPath As String = DMSPath + "\EQMS_DMS_Restore"
            ' A scratch folder left by an earlier restore is removed with all of its contents.
            ' This way each extraction starts from an empty folder and old files cannot mix with
            ' the new ones.
            If Directory.Exists(strTempPath) Then Directory.Delete(strTempPath, True)
            Directory.CreateDirectory(strTempPath)
            BUObj.ExtractFilesFromZip(strFile, strTempPath, "")
            ' Only after a successful extraction is the existing folder replaced.
            If Directory.Exists(DMSPath + "\EQMS_DMS") Then Directory.Delete(DMSPath + "\EQMS_DMS", True)
            ' The scratch folder and the target both sit under DMSPath, and Directory.Move renames
            ' one into the other, so the extracted contents are not copied a second time.
            Directory.Move(strTempPath, DMSPath + "\EQMS_DMS")

            MsgBox("File restoration successful. ", MsgBoxStyle.Information, "Restoration Successful")

            Try
                BUObj = Nothing

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Reads the highest davID in DataVersion and returns True only when it equals 6. If no row
    ''' comes back, or the query or comparison throws, the function ends without a Return, and VB
    ''' gives the Boolean default, False.
    ''' </summary>
    Private Function wf_IsValidDataVersion() As Boolean
        Dim dt_Version As New DataTable
        Dim strQuery As String
        Try
            strQuery = "SELECT MAX(davID) AS MAXDavID FROM DataVersion"
            clsDataStore.Access.FillStatement_Temp(strQuery, dt_Version)
            If dt_Version.Rows.Count > 0 Then
                If 6 = dt_Version.Rows(0)("MAXDavID") Then
                    Return (True)
                Else
                    Return (False)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            dt_Version = Nothing
            strQuery = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Counts this employee's enquiries with enqStatus_syscID 0 and enqIsReminderNeeded true whose
    ''' reminder is due. A reminder is due when it falls on today's date at or before the current
    ''' time, or on any earlier date. Example at 10:30: a reminder today at 09:00 counts, a reminder
    ''' on an earlier day at 23:00 counts, and a reminder today at 11:00 does not.
    ''' </summary>
    Private Function wp_FollowupCount() As Long
        Dim lngTotalEnquiry As Long = 0
        Dim objConditionBuilder As ClsConditionBuilder = New ClsConditionBuilder
        Dim strCurrentCondition, strPriorCondition, strSQLWhere, strQuery As String
        Try
            ' The final query has the shape "SELECT Count(*) AS Total FROM Enquiry WHERE (" +
            ' today group + ") OR (" + earlier group + ")". Each builder's GetQuery text is pasted
            ' inside one pair of parentheses.
            strCurrentCondition = "SELECT Count(*) AS Total FROM Enquiry WHERE ("
            strSQLWhere = String.Empty
            objConditionBuilder.BaseQuery = strSQLWhere
            ' The time part of enqRemindOn is compared with Now formatted as "HH:mm:ss". HH is the
            ' 24-hour clock, so an afternoon reminder compares as 14:00, not 02:00.
            objConditionBuilder.Add(ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.TimeType, Format(Now, "HH:mm:ss"), Nothing, False)
            objConditionBuilder.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
            objConditionBuilder.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
            objConditionBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            objConditionBuilder.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
            strSQLWhere = objConditionBuilder.GetQuery
            ' A new builder is used for the earlier-date group so that the today-only time and
            ' date conditions do not carry over into it.
            objConditionBuilder = New ClsConditionBuilder
            strPriorCondition = String.Empty
            objConditionBuilder.BaseQuery = strPriorCondition
            ' Here only the date part is compared, with LesserThan, so any reminder dated before
            ' today matches whatever its time.
            objConditionBuilder.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.LesserThan, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
            objConditionBuilder.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
            objConditionBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            objConditionBuilder.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
            strPriorCondition = objConditionBuilder.GetQuery
            strQuery = strCurrentCondition + strSQLWhere + ") OR (" + strPriorCondition + ")"
            ' The single value is converted with CLng. If the query or conversion throws, the
            ' message is shown and the function returns the Long default, 0.
            lngTotalEnquiry = CLng(clsDataStore.Access.GetSingleValue(strQuery))
            Return lngTotalEnquiry
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function


    ''' <summary>
    ''' Sets each menu item's Enabled state from the ProfileRights rows of gl_ProfileID. Items are
    ''' switched off first, then every row whose modID matches a case sets its item on or off from
    ''' prCanView.
    ''' </summary>
    Sub wp_CheckViewRights()
        Dim dtRights As New DataTable
        Dim rowRights As DataRow
        Dim Autonumber As Integer
        Dim strSQLQuery As String
        Dim lngModId As Long
        Dim blnCanView As Boolean
        Try

            ' Most items start disabled, so a module with no ProfileRights row for this profile
            ' stays off. tsmReportMenu is switched off here and no case below enables it. Items
            ' that only appear in the cases below keep their designer state when no row exists for
            ' them.
            tsmOrg_Parameter.Enabled = False
            tsmOrg_Employee.Enabled = False

            tsmOrg_Team.Enabled = False
            tsmOrg_Product.Enabled = False
            tsmOrg_Customer.Enabled = False
            tsmOrg_Tax.Enabled = False
            tsmOrg_Enquiry.Enabled = False
            tsmSelfEnquiry.Enabled = False
            tsmOrg_AssignEnquiry.Enabled = False
            tsmOrg_Followup.Enabled = False
            tsmOrg_EnquiryStatus.Enabled = False
            tsmOrg_ReAssignEnquiry.Enabled = False
            tsmOrg_ReOpenEnquiry.Enabled = False
            tsmPromotionCampaign.Enabled = False
            tsmiQuotation.Enabled = False
            tsmColdCall.Enabled = False
            tsmMyTeamEnquiry.Enabled = False

            tsmOrg_Upload_Product.Enabled = False

            tsmOrg_Upload_Customer.Enabled = False

            tsmOrg_Upload_Enquiry.Enabled = False
            tsmBackUP.Enabled = False
            tsmRestore.Enabled = False
            tsmProfileRights.Enabled = False

            tsmReportMenu.Enabled = False
            tsmMyReport.Enabled = False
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
            tsmiTeamRepDash.Enabled = False
            tsmiforcelogout.Enabled = False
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

            ' The profile ID is added straight into the SQL text, and only modID and prCanView are
            ' read back.
            strSQLQuery = "SELECT modID, prCanView from ProfileRights WHERE profID = " & gl_ProfileID

            dtRights = clsDataStore.Access.FillStatement(strSQLQuery)
            For Each rowRights In dtRights.Rows
                ' Autonumber starts at 0 and goes up by one at the end of every pass, so
                ' Rows(Autonumber) is always the same row as rowRights.
                lngModId = dtRights.Rows(Autonumber)("modID")
                ' A DBNull in modID or prCanView throws on conversion. The catch then shows the
                ' message, and the rows after it are not applied.
                blnCanView = dtRights.Rows(Autonumber)("prCanView")
                ' modID values with no case here are ignored. If the same modID appears twice, the
                ' later row wins, because every case sets Enabled both ways.
                Select Case lngModId
                    Case EnumModules.Parameter
                        If blnCanView = True Then
                            tsmOrg_Parameter.Enabled = True
                        Else
                            tsmOrg_Parameter.Enabled = False
                        End If

                    Case EnumModules.Employee
                        If blnCanView = True Then
                            tsmOrg_Employee.Enabled = True
                        Else
                            tsmOrg_Employee.Enabled = False
                        End If

                    Case EnumModules.Team
                        If blnCanView = True Then
                            tsmOrg_Team.Enabled = True
                        Else
                            tsmOrg_Team.Enabled = False
                        End If

                    Case EnumModules.Product
                        If blnCanView = True Then
                            tsmOrg_Product.Enabled = True
                        Else
                            tsmOrg_Product.Enabled = False
                        End If

                    Case EnumModules.Customer
                        If blnCanView = True Then
                            tsmOrg_Customer.Enabled = True
                        Else
                            tsmOrg_Customer.Enabled = False
                        End If

                    Case EnumModules.Tax
                        If blnCanView = True Then
                            tsmOrg_Tax.Enabled = True
                        Else
                            tsmOrg_Tax.Enabled = False
                        End If

                    Case EnumModules.Enquiry
                        If blnCanView = True Then
                            tsmOrg_Enquiry.Enabled = True
                        Else
                            tsmOrg_Enquiry.Enabled = False
                        End If


                    Case EnumModules.NewEnquiry
                        If blnCanView = True Then
                            tsmSelfEnquiry.Enabled = True
                        Else
                            tsmSelfEnquiry.Enabled = False
                        End If

                    Case EnumModules.AssignEnquiry
                        If blnCanView = True Then
                            tsmOrg_AssignEnquiry.Enabled = True
                        Else
                            tsmOrg_AssignEnquiry.Enabled = False
                        End If

                    Case EnumModules.Followup
                        If blnCanView = True Then
                            tsmOrg_Followup.Enabled = True
                        Else
                            tsmOrg_Followup.Enabled = False
                        End If

                    Case EnumModules.Closure
                        If blnCanView = True Then
                            tsmOrg_EnquiryStatus.Enabled = True
                        Else
                            tsmOrg_EnquiryStatus.Enabled = False
                        End If


                    Case EnumModules.ReAssign
                        If blnCanView = True Then
                            tsmOrg_ReAssignEnquiry.Enabled = True
                        Else
                            tsmOrg_ReAssignEnquiry.Enabled = False
                        End If
                    Case EnumModules.ReOpen
                        If blnCanView = True Then
                            tsmOrg_ReOpenEnquiry.Enabled = True
                        Else
                            tsmOrg_ReOpenEnquiry.Enabled = False
                        End If

                    Case EnumModules.PromotionalCampaign
                        If blnCanView = True Then
                            tsmPromotionCampaign.Enabled = True
                        Else
                            tsmPromotionCampaign.Enabled = False
                        End If
                    Case EnumModules.Quotation
                        If blnCanView = True Then
                            tsmiQuotation.Enabled = True
                        Else
                            tsmiQuotation.Enabled = False
                        End If
                    Case EnumModules.ColdCall
                        If blnCanView = True Then
                            tsmColdCall.Enabled = True
                        Else
                            tsmColdCall.Enabled = False
                        End If

                    Case EnumModules.MyTeamEnquiry
                        If blnCanView = True Then
                            tsmMyTeamEnquiry.Enabled = True
                        Else
                            tsmMyTeamEnquiry.Enabled = False
                        End If


                    Case EnumModules.Upload_Product
                        If blnCanView = True Then
                            tsmOrg_Upload_Product.Enabled = True
                        Else
                            tsmOrg_Upload_Product.Enabled = False
                        End If

                    Case EnumModules.Upload_Customer
                        If blnCanView = True Then
                            tsmOrg_Upload_Customer.Enabled = True
                        Else
                            tsmOrg_Upload_Customer.Enabled = False
                        End If

                    Case EnumModules.Upload_Enquiry
                        If blnCanView = True Then
                            tsmOrg_Upload_Enquiry.Enabled = True
                        Else
                            tsmOrg_Upload_Enquiry.Enabled = False
                        End If

                    Case EnumModules.Upload_Parameter
                        If blnCanView = True Then
                            tsmOrg_Upload_Parameter.Enabled = True
                        Else
                            tsmOrg_Upload_Parameter.Enabled = False
                        End If

                    Case EnumModules.Backup
                        If blnCanView = True Then
                            tsmBackUP.Enabled = True
                        Else
                            tsmBackUP.Enabled = False
                        End If
                    Case EnumModules.Restore
                        If blnCanView = True Then
                            tsmRestore.Enabled = True
                        Else
                            tsmRestore.Enabled = False
                        End If

                    Case EnumModules.AttachmentBackUp
                        If blnCanView = True Then
                            tsmAttachmentBackup.Enabled = True
                        Else
                            tsmAttachmentBackup.Enabled = False
                        End If

                    Case EnumModules.AttachmentRestore
                        If blnCanView = True Then
                            tsmAttachmentRestore.Enabled = True
                        Else
                            tsmAttachmentRestore.Enabled = False
                        End If

                    Case EnumModules.ProfileRights
                        If blnCanView = True Then
                            tsmProfileRights.Enabled = True
                        Else
                            tsmProfileRights.Enabled = False
                        End If

                    Case EnumModules.Org_ReportMain
                        If blnCanView = True Then
                            tsmOrg_Report.Enabled = True
                        Else
                            tsmOrg_Report.Enabled = False
                        End If
                    Case EnumModules.My_ReportMain
                        If blnCanView = True Then
                            tsmMy_ReportsMain.Enabled = True
                        Else
                            tsmMy_ReportsMain.Enabled = False
                        End If

                    Case EnumModules.My_Enquiry
                        If blnCanView = True Then
                            tsmMyEnquiry.Enabled = True
                        Else
                            tsmMyEnquiry.Enabled = False
                        End If
                    Case EnumModules.AdhocTeam
                        If blnCanView = True Then
                            tsmAdhocTeam.Enabled = True
                        Else
                            tsmAdhocTeam.Enabled = False
                        End If
                    Case EnumModules.ChangePassword
                        If blnCanView = True Then
                            tsmChangePassword.Enabled = True
                        Else
                            tsmChangePassword.Enabled = False
                        End If
                    Case EnumModules.RegisterTo
                        If blnCanView = True Then
                            tsmRegisterTo.Enabled = True
                        Else
                            tsmRegisterTo.Enabled = False
                        End If

                    Case EnumModules.Org_EnquiryHistory
                        If blnCanView = True Then
                            tsmOrg_EnquiryHistory.Enabled = True
                        Else
                            tsmOrg_EnquiryHistory.Enabled = False
                        End If

                    Case EnumModules.Org_SMS
                        If blnCanView = True Then
                            tsmOrg_SMS.Enabled = True
                        Else
                            tsmOrg_SMS.Enabled = False
                        End If
                    Case EnumModules.Org_Email
                        If blnCanView = True Then
                            tsmOrg_Email.Enabled = True
                        Else
                            tsmOrg_Email.Enabled = False
                        End If

                    Case EnumModules.TEAM_ReportDashBoard
                        If blnCanView = True Then
                            tsmiTeamRepDash.Enabled = True
                        Else
                            tsmiTeamRepDash.Enabled = False
                        End If

                    ' The My_ items in this and the following cases are not in the disable list
                    ' above, so they change only when a row for their module is present.
                    Case EnumModules.My_FollowUp
                        If blnCanView = True Then
                            tsmMy_Followup.Enabled = True
                        Else
                            tsmMy_Followup.Enabled = False
                        End If

                    Case EnumModules.My_Closure
                        If blnCanView = True Then
                            tsmMy_Closure.Enabled = True
                        Else
                            tsmMy_Closure.Enabled = False
                        End If

                    Case EnumModules.My_MIS
                        If blnCanView = True Then
                            tsmMy_MIS.Enabled = True
                        Else
                            tsmMy_MIS.Enabled = False
                        End If

                    Case EnumModules.My_EnquiryHistory
                        If blnCanView = True Then
                            tsmMy_EnquiryHistory.Enabled = True
                        Else
                            tsmMy_EnquiryHistory.Enabled = False
                        End If

                    Case EnumModules.My_Dashboard
                        If blnCanView = True Then
                            tsmMy_Dashboard.Enabled = True
                        Else
                            tsmMy_Dashboard.Enabled = False
                        End If


                    Case EnumModules.My_UtilitySMS
                        If blnCanView = True Then
                            tsmMy_UtilitySMS.Enabled = True
                        Else
                            tsmMy_UtilitySMS.Enabled = False
                        End If

                    Case EnumModules.My_UtilityEmail
                        If blnCanView = True Then
                            tsmMy_UtilityEmail.Enabled = True
                        Else
                            tsmMy_UtilityEmail.Enabled = False
                        End If

                    Case EnumModules.My_Profile
                        If blnCanView = True Then
                            tsmMy_Profile.Enabled = True
                        Else
                            tsmMy_Profile.Enabled = False
                        End If

                    Case EnumModules.TM_Closure
                        If blnCanView = True Then
                            tsmTM_Closure.Enabled = True
                        Else
                            tsmTM_Closure.Enabled = False
                        End If

                    Case EnumModules.TM_AssignEnquiry
                        If blnCanView = True Then
                            tsmTM_AssignEnquiry.Enabled = True
                        Else
                            tsmTM_AssignEnquiry.Enabled = False
                        End If

                    Case EnumModules.TM_ReAssignEnquiry
                        If blnCanView = True Then
                            tsmTM_ReAssignEnquiry.Enabled = True
                        Else
                            tsmTM_ReAssignEnquiry.Enabled = False
                        End If

                    Case EnumModules.TM_ReOpenEnquiry
                        If blnCanView = True Then
                            tsmTM_ReOpenEnquiry.Enabled = True
                        Else
                            tsmTM_ReOpenEnquiry.Enabled = False
                        End If

                    Case EnumModules.TM_TeamReport
                        If blnCanView = True Then
                            tsmTM_TeamReport.Enabled = True
                        Else
                            tsmTM_TeamReport.Enabled = False
                        End If

                    Case EnumModules.TM_TeamMIS
                        If blnCanView = True Then
                            tsmTM_TeamMIS.Enabled = True
                        Else
                            tsmTM_TeamMIS.Enabled = False
                        End If

                    Case EnumModules.TM_EnquiryHistory
                        If blnCanView = True Then
                            tsmTM_EnquiryHistory.Enabled = True
                        Else
                            tsmTM_EnquiryHistory.Enabled = False
                        End If

                    Case EnumModules.Adhoc_EnquiryHistory
                        If blnCanView = True Then
                            tsmAdhoc_EnquiryHistory.Enabled = True
                        Else
                            tsmAdhoc_EnquiryHistory.Enabled = False
                        End If

                    Case EnumModules.Org_MIS
                        If blnCanView = True Then
                            tsmOrg_MIS.Enabled = True
                        Else
                            tsmOrg_MIS.Enabled = False
                        End If


                    Case EnumModules.Org_ControlPanel
                        If blnCanView = True Then
                            tsmOrg_ControlPanel.Enabled = True
                        Else
                            tsmOrg_ControlPanel.Enabled = False
                        End If

                    ' tsmOrg_CreateDatabase is also missing from the initial disable list and
                    ' depends on a row for this module.
                    Case EnumModules.Org_CreateDatabase
                        If blnCanView = True Then
                            tsmOrg_CreateDatabase.Enabled = True
                        Else
                            tsmOrg_CreateDatabase.Enabled = False
                        End If

                    ' For the -1 login this method never runs, and the load handler shows
                    ' tsmUpgradeDatabase directly; for everyone else its Enabled state comes from
                    ' this row.
                    Case EnumModules.UpgradeDatabase
                        If blnCanView = True Then
                            tsmUpgradeDatabase.Enabled = True
                        Else
                            tsmUpgradeDatabase.Enabled = False
                        End If

                    Case EnumModules.My_UploadEnquiry
                        If blnCanView = True Then
                            tsmMy_UploadEnquiry.Enabled = True
                        Else
                            tsmMy_UploadEnquiry.Enabled = False
                        End If
                    Case EnumModules.My_MonthlyReport
                        If blnCanView = True Then
                            tsmiMyMonthlyReport.Enabled = True
                        Else
                            tsmiMyMonthlyReport.Enabled = False
                        End If
                    Case EnumModules.Team_MonthlyReport
                        If blnCanView = True Then
                            tsmiTeamMonthlyReport.Enabled = True
                        Else
                            tsmiTeamMonthlyReport.Enabled = False
                        End If
                    Case EnumModules.Organiation_MonthlyReport
                        If blnCanView = True Then
                            tsmiOrgMonthlyReport.Enabled = True
                        Else
                            tsmiOrgMonthlyReport.Enabled = False
                        End If

                    Case EnumModules.Org_ForceLogout
                        If blnCanView = True Then
                            tsmiforcelogout.Enabled = True
                        Else
                            tsmiforcelogout.Enabled = False
                        End If

                End Select
                Autonumber += 1

            Next

            strSQLQuery = Nothing
            dtRights = Nothing
            lngModId = Nothing
            blnCanView = Nothing

            rowRights = Nothing
            lngModId = Nothing
            blnCanView = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#Region "Update data version"

    ''' <summary>
    ''' Passes Dataversion to one of two migration modules. modSQLDataVersion is used when
    ''' lg_LicenseType is 3 or lg_Edition is 4; otherwise modDataVersion is used. VB's Or evaluates
    ''' both comparisons.
    ''' </summary>
    Private Sub wp_StartMigration(ByVal Dataversion As Integer)
        Try


            If lg_LicenseType = 3 Or lg_Edition = 4 Then
                modSQLDataVersion.wf_DataVersion(Dataversion)
            Else
                modDataVersion.wf_DataVersion(Dataversion)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Menu click"


    ''Purpose: Self enquiry creation
    Private Sub tsmMyEnquiry_Click(sender As System.Object, e As System.EventArgs) Handles tsmMyEnquiry.Click
        Try
            ' One instance is kept in ObjFrmMyNewEnquiry. A new window is created only while the
            ' variable is Nothing; otherwise the window it holds is focused and maximised again.
            If IsNothing(ObjFrmMyNewEnquiry) Then
                ObjFrmMyNewEnquiry = New frmMyNewEnquiry
                ObjFrmMyNewEnquiry.MdiParent = Me
                ObjFrmMyNewEnquiry.Show()
            Else
                ObjFrmMyNewEnquiry.Focus()
                ObjFrmMyNewEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


#Region "My Menu"

    Private Sub tsmMy_Followup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Followup.Click
        Try

            If IsNothing(ObjFrmFollowUp) Then
                ObjFrmFollowUp = New frmFollowUp
                ObjFrmFollowUp.MdiParent = Me
                ' LoadFolloup is set before Show, so the mode is already in place when the form's
                ' Load event runs. A reused instance keeps the mode it was created with.
                ObjFrmFollowUp.LoadFolloup = EnumModules.My_FollowUp
                ObjFrmFollowUp.Show()
            Else
                ObjFrmFollowUp.Focus()
                ObjFrmFollowUp.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmMy_Closure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Closure.Click
        Try

            ' A new frmEnquiryStatus is created on every click, so several closure windows can be
            ' open at once. LoadClosure is set before Show to choose the My_Closure mode.
            Dim MyClosure As New frmEnquiryStatus
            MyClosure.MdiParent = Me
            MyClosure.LoadClosure = EnumModules.My_Closure
            MyClosure.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Team Manager"

    Private Sub tsmTM_AssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_AssignEnquiry.Click
        Try

            Dim AssignEnquiry As New frmAssgin
            AssignEnquiry.MdiParent = Me
            ' frmAssgin serves both the team manager and the organisation assign menus.
            ' LoadAssign, set before Show, tells it which module it is opened for.
            AssignEnquiry.LoadAssign = EnumModules.TM_AssignEnquiry
            AssignEnquiry.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmOrg_AssignEnquiry_Click(sender As System.Object, e As System.EventArgs) Handles tsmOrg_AssignEnquiry.Click
        Try
            Dim AssignEnquiry As New frmAssgin
            AssignEnquiry.MdiParent = Me
            ' Same form as the team manager entry, opened with the organisation-wide AssignEnquiry
            ' module instead of TM_AssignEnquiry.
            AssignEnquiry.LoadAssign = EnumModules.AssignEnquiry
            AssignEnquiry.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmTM_Closure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_Closure.Click
        Try

            Dim MyClosure As New frmEnquiryStatus
            MyClosure.MdiParent = Me
            ' The team manager closure opens another new frmEnquiryStatus, with TM_Closure as its
            ' mode.
            MyClosure.LoadClosure = EnumModules.TM_Closure
            MyClosure.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Org setup"
    Private Sub tsmOrg_EnquiryStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_EnquiryStatus.Click
        Try
            Dim MyClosure As New frmEnquiryStatus
            MyClosure.MdiParent = Me
            ' The organisation closure menu uses the same form with the Closure module. Each click
            ' again opens a separate window.
            MyClosure.LoadClosure = EnumModules.Closure
            MyClosure.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region
#End Region

End Class
