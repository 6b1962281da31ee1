' Adds to the main MDI form the attachment restore from a .bup archive, a check of the database
' data version, a count of the logged-in employee's due follow-up reminders, menu enabling driven
' by profile rights, and click handlers that open child forms. wp_CheckViewRights reads
' ProfileRights for gl_ProfileID and switches each menu item on or off by module ID. The handlers
' can only run while their menu item is enabled, and each one passes the child form the module ID
' of the item clicked. These are the same IDs the rights switch uses, such as 38 for
' tsmMy_Followup and 9 for tsmOrg_AssignEnquiry. State shared with the rest of the form includes
' DMSPath, BackupPath, gl_EmpID, gl_ProfileID and the single-instance form fields
' ObjFrmMyNewEnquiry and ObjFrmFollowUp.
#Region "Imports"

Imports System.Data.OleDb
Imports System.IO
Imports System.IO.Path
Imports System.IO.DirectoryInfo
Imports System.Data.SqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Win32
Imports ReportManagerEnterprise.ReportList
Imports CrystalDecisions.CrystalReports.Engine
Imports KellermanSoftware.SharpZipWrapper
Imports GalbetiaKey
Imports System.Runtime.InteropServices
Imports System.Data.Sql
Imports System.Management

#End Region

Partial Public Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

#Region "Backup Zip"

    ''' <summary>
    ''' Replaces the DMSPath\EQMS_DMS attachment folder with the contents of a chosen .bup archive:
    ''' extract to a temporary sibling folder, delete the live folder, then rename the temporary
    ''' folder into its place. Any exception in these steps is shown in a message box and the rest
    ''' of the steps are skipped.
    ''' </summary>
    Private Sub wp_DMS_Restore()
        Try
            Dim objOpenDialog As New OpenFileDialog
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so relative paths used elsewhere are not moved by the user's browsing.
            objOpenDialog.RestoreDirectory = True
            objOpenDialog.InitialDirectory = BackupPath
            objOpenDialog.Filter = "Galbetia Bup Files(*.bup)|*.bup"
            ' The dialog result is not checked. A cancelled dialog leaves FileName empty, and the
            ' next line uses that to stop before any folder is touched.
            objOpenDialog.ShowDialog()
            If objOpenDialog.FileName = "" Then Exit Sub
            ' The helper is created only after a file was chosen, so a cancel does no archive
            ' work.
            Dim ObjzipHlp As New ZipHelper
            Dim strfilepath As String = objOpenDialog.FileName

            ' The archive is first extracted into a separate folder beside EQMS_DMS. An error in
            ' the archive leaves the existing attachments untouched.
            Dim strTempPath As String = DMSPath & "\" & "EQMS_DMS_Restore"
            ' A temporary folder left by an earlier restore that failed after extraction is
            ' removed first. Without this, stale files from that run would be merged into this
            ' extraction and then moved into EQMS_DMS.
            If System.IO.Directory.Exists(strTempPath) Then
                System.IO.Directory.Delete(strTempPath, True)
            End If
            System.IO.Directory.CreateDirectory(strTempPath)
            ' If extraction throws, control jumps to the outer Catch. The partly filled temporary
            ' folder stays on disk until the next restore clears it, and EQMS_DMS is not touched.
            ObjzipHlp.ExtractFilesFromZip(strfilepath, strTempPath, "")

            ' The existing folder and all of its subfolders are deleted only after extraction
            ' succeeded, so files that are not in the archive do not survive the restore.
            If System.IO.Directory.Exists(DMSPath & "\" & "EQMS_DMS") Then
                ' The recursive delete is also required by the move below, because Directory.Move
                ' throws an IOException when the destination directory already exists.
                System.IO.Directory.Delete(DMSPath & "\" & "EQMS_DMS", True)
            End If
            ' The extracted folder takes the place of DMSPath\EQMS_DMS. Any change to this path
            ' must also change the delete step above.
            System.IO.Directory.Move(strTempPath, DMSPath & "\" & "EQMS_DMS")
            ' The success message appears only after the move, so it means the new folder is in
            ' place under the live name.
            MsgBox("File restoration successful. ", MsgBoxStyle.Information, "Restoration Successful")
            ' The helper reference is released inside its own Try, so an error here is reported
            ' separately and does not hide the success message already shown.
            Try
                ObjzipHlp = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try

        Catch ex As Exception
            ' An error from the move itself, for example a file locked inside the temporary
            ' folder, lands here after EQMS_DMS has already been deleted. The extracted files then
            ' remain only in EQMS_DMS_Restore.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Check DataVersion"

    ''' <summary>
    ''' Reports whether the highest davID in the DataVersion table is exactly 6. Callers can use it
    ''' to tell whether the database schema matches this build before they rely on it.
    ''' </summary>
    Private Function wf_IsValidDataVersion() As Boolean
        Dim objDT As New DataTable
        Dim strSQL As String
        Try
            strSQL = "SELECT MAX(davID) AS MAXDavID FROM DataVersion"
            ' MAX always yields one row even when the table is empty, so the value read below may
            ' be DBNull rather than a number.
            clsDataStore.Access.FillStatement_Temp(strSQL, objDT)
            ' When no row comes back, the function ends without a Return and Visual Basic gives
            ' the Boolean default, False.
            If objDT.Rows.Count > 0 Then
                ' Only 6 is accepted. A database at version 5 or at version 7 both give False, so
                ' an older and a newer data version are treated the same way.
                If 6 = objDT.Rows(0)("MAXDavID") Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            ' After an error the message is shown and the function again falls through to the
            ' default False, so callers cannot tell a failed query from a wrong version.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' The Finally block runs on every path, including the early Returns above, and only
            ' drops the local references.
            objDT = Nothing
            strSQL = Nothing
        End Try
    End Function
#End Region

#Region "Get Count"

    ''' <summary>
    ''' Counts the open enquiries of the current employee whose reminder is due now. One group of
    ''' conditions covers a reminder time already passed today, and the other covers a reminder date
    ''' before today. The count runs as a single SELECT with the two groups joined by OR.
    ''' </summary>
    Private Function wp_FollowupCount() As Long
        ' Count starts at 0, and the Catch path returns without setting it. A query error
        ' therefore reports zero pending follow-ups rather than stopping the caller.
        Dim Count As Long = 0
        Dim objClsConditionBuilder As New ClsConditionBuilder

        Try

            Dim strSQL, strSQL_MainReminder, strSQL_FOReminder, StrOR As String
            ' The opening parenthesis here is closed by the ") OR (" inserted when the query is
            ' assembled, so the first condition group sits inside its own brackets.
            strSQL = "SELECT Count(*) AS Total FROM Enquiry WHERE ("

            ' Reminder is due today at or before the current time.

            strSQL_MainReminder = String.Empty
            ' The builder starts from an empty base so that GetQuery returns only the joined
            ' conditions, which are then spliced between the brackets of strSQL.
            objClsConditionBuilder.BaseQuery = strSQL_MainReminder
            ' The reminder's time part is formatted as hh:mm:ss and compared with the current
            ' 24-hour time. For example, at 14:30:05 a reminder set for 10:00:00 passes and one
            ' set for 16:00:00 does not.
            objClsConditionBuilder.Add(ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.TimeType, Format(Now, "HH:mm:ss"), Nothing, False)
            ' The date part must equal today, so the time test above only applies to reminders
            ' falling on the current day.
            objClsConditionBuilder.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
            ' These three filters are repeated in the second group because OR would otherwise let
            ' reminders that are not needed, reminders of other employees, or other statuses in
            ' through either branch. Status 0 and gl_EmpID restrict the count to the logged-in
            ' employee's enquiries with that status.
            objClsConditionBuilder.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
            objClsConditionBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            objClsConditionBuilder.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

            strSQL_MainReminder = objClsConditionBuilder.GetQuery
            ' A fresh builder is needed so that the five conditions of the first group do not
            ' carry over into the second group's query.
            objClsConditionBuilder = New ClsConditionBuilder


            ' Reminder date is before the current date.
            strSQL_FOReminder = String.Empty
            objClsConditionBuilder.BaseQuery = strSQL_FOReminder
            ' Any reminder dated before today counts whatever its time, so overdue reminders from
            ' earlier days stay in the total.
            objClsConditionBuilder.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.LesserThan, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
            objClsConditionBuilder.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
            objClsConditionBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            objClsConditionBuilder.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
            strSQL_FOReminder = objClsConditionBuilder.GetQuery
            ' The query reads "SELECT Count(*) AS Total FROM Enquiry WHERE (today-and-passed) OR
            ' (before-today)". On a given day at 14:30, one reminder at 09:00 today, one at 18:00
            ' today and one from yesterday give a count of 2.
            StrOR = strSQL & strSQL_MainReminder & ") OR (" & strSQL_FOReminder & ")"

            ' GetSingleValue returns the scalar Total, which is converted implicitly to Long when
            ' assigned to Count.
            Count = clsDataStore.Access.GetSingleValue(StrOR)
            Return Count
        Catch ex As Exception
            ' After the error message the function ends without a Return, and the Long default of
            ' 0 comes back.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

#End Region

#Region "Check Rights View"

    ''' <summary>
    ''' Sets the Enabled state of every rights-controlled menu item for the logged-in profile. It
    ''' first disables them all, then enables each item whose ProfileRights row has prCanView set,
    ''' with the row's modID choosing the item.
    ''' </summary>
    Public Sub wp_CheckViewRights()
        Try
            Dim flg_CanView As Boolean
            Dim objDT As New DataTable
            Dim dr As DataRow
            Dim i As Integer = 0
            ' Everything starts disabled so that a module with no ProfileRights row for this
            ' profile stays unavailable. Because of this, running the method again for a different
            ' profile leaves no item enabled from the previous one.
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
            tsmQuotation.Enabled = False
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
            tsmMy_Followup.Enabled = False
            tsmMy_Closure.Enabled = False
            tsmMy_MIS.Enabled = False
            tsmMy_EnquiryHistory.Enabled = False
            tsmMy_Dashboard.Enabled = False
            tsmMy_UtilitySMS.Enabled = False
            tsmMy_UtilityEmail.Enabled = False
            tsmMy_Profile.Enabled = False

            tsmTM_Closure.Enabled = False
            tsmTM_AssignEnquiry.Enabled = False
            tsmTM_ReAssignEnquiry.Enabled = False
            tsmTM_ReOpenEnquiry.Enabled = False
            tsmTM_TeamReport.Enabled = False
            tsmTM_TeamMIS.Enabled = False
            tsmTM_EnquiryHistory.Enabled = False

            tsmAdhoc_EnquiryHistory.Enabled = False
            tsmOrg_MIS.Enabled = False

            tsmOrg_ControlPanel.Enabled = False

            ' tsmMy_UploadEnquiry was already disabled earlier in this list, so this second
            ' assignment does not change the result.
            tsmMy_UploadEnquiry.Enabled = False

            tsmiMyMonthlyReport.Enabled = False
            tsmiTeamMonthlyReport.Enabled = False
            tsmiOrgMonthlyReport.Enabled = False
            tsmiTeamRepDash.Enabled = False
            tsmiforcelogout.Enabled = False
            tsmUpgradeDatabase.Enabled = False
            tsmOrg_Report.Enabled = False
            tsmMy_ReportsMain.Enabled = False
            ' gl_ProfileID is joined directly into the SQL text, so the value must be numeric for
            ' the statement to parse.
            Dim strSQL As String = "SELECT modID, prCanView from ProfileRights WHERE profID = " & gl_ProfileID
            objDT = clsDataStore.Access.FillStatement(strSQL)

            Dim modId As Long
            ' The rows are read through the index i rather than dr. i is incremented once per
            ' pass, so both always refer to the same row.
            For Each dr In objDT.Rows
                ' CType throws on a DBNull modID or prCanView. The Catch then reports it and stops
                ' the loop, so items handled by earlier rows keep their new state and later ones
                ' stay disabled.
                modId = CType(objDT.Rows(i)("modID"), Long)
                flg_CanView = CType(objDT.Rows(i)("prCanView"), Boolean)
                ' Each modID maps to exactly one menu item. A modID that matches no Case, such as
                ' 23 or 37, changes nothing, so its item keeps the disabled state set above.
                Select Case modId
                    ' Example: a row with modID 1 and prCanView True enables tsmOrg_Parameter. If
                    ' the table held a second row for modID 1 with False, the later row would win
                    ' and disable it again.
                    Case 1
                        If flg_CanView Then
                            tsmOrg_Parameter.Enabled = True
                        Else
                            tsmOrg_Parameter.Enabled = False
                        End If

                    Case 2
                        If flg_CanView Then
                            tsmOrg_Employee.Enabled = True
                        Else
                            tsmOrg_Employee.Enabled = False
                        End If

                    Case 3
                        If flg_CanView Then
                            tsmOrg_Team.Enabled = True
                        Else
                            tsmOrg_Team.Enabled = False
                        End If

                    Case 4
                        If flg_CanView Then
                            tsmOrg_Product.Enabled = True
                        Else
                            tsmOrg_Product.Enabled = False
                        End If

                    Case 5
                        If flg_CanView Then
                            tsmOrg_Customer.Enabled = True
                        Else
                            tsmOrg_Customer.Enabled = False
                        End If

                    Case 6
                        If flg_CanView Then
                            tsmOrg_Tax.Enabled = True
                        Else
                            tsmOrg_Tax.Enabled = False
                        End If

                    Case 7
                        If flg_CanView Then
                            tsmOrg_Enquiry.Enabled = True
                        Else
                            tsmOrg_Enquiry.Enabled = False
                        End If

                    Case 8
                        If flg_CanView Then
                            tsmSelfEnquiry.Enabled = True
                        Else
                            tsmSelfEnquiry.Enabled = False
                        End If

                    Case 9
                        If flg_CanView Then
                            tsmOrg_AssignEnquiry.Enabled = True
                        Else
                            tsmOrg_AssignEnquiry.Enabled = False
                        End If

                    Case 10
                        If flg_CanView Then
                            tsmOrg_Followup.Enabled = True
                        Else
                            tsmOrg_Followup.Enabled = False
                        End If

                    Case 11
                        If flg_CanView Then
                            tsmOrg_EnquiryStatus.Enabled = True
                        Else
                            tsmOrg_EnquiryStatus.Enabled = False
                        End If

                    Case 12
                        If flg_CanView Then
                            tsmOrg_ReAssignEnquiry.Enabled = True
                        Else
                            tsmOrg_ReAssignEnquiry.Enabled = False
                        End If

                    Case 13
                        If flg_CanView Then
                            tsmOrg_ReOpenEnquiry.Enabled = True
                        Else
                            tsmOrg_ReOpenEnquiry.Enabled = False
                        End If

                    Case 14
                        If flg_CanView Then
                            tsmPromotionCampaign.Enabled = True
                        Else
                            tsmPromotionCampaign.Enabled = False
                        End If

                    Case 15
                        If flg_CanView Then
                            tsmQuotation.Enabled = True
                        Else
                            tsmQuotation.Enabled = False
                        End If

                    Case 16
                        If flg_CanView Then
                            tsmColdCall.Enabled = True
                        Else
                            tsmColdCall.Enabled = False
                        End If

                    Case 17
                        If flg_CanView Then
                            tsmMyTeamEnquiry.Enabled = True
                        Else
                            tsmMyTeamEnquiry.Enabled = False
                        End If

                    Case 18
                        If flg_CanView Then
                            tsmOrg_Upload_Product.Enabled = True
                        Else
                            tsmOrg_Upload_Product.Enabled = False
                        End If

                    Case 19
                        If flg_CanView Then
                            tsmOrg_Upload_Customer.Enabled = True
                        Else
                            tsmOrg_Upload_Customer.Enabled = False
                        End If

                    Case 20
                        If flg_CanView Then
                            tsmOrg_Upload_Enquiry.Enabled = True
                        Else
                            tsmOrg_Upload_Enquiry.Enabled = False
                        End If

                    ' The order of the Case blocks does not affect matching. Module 33 is grouped
                    ' here with the other upload items even though its number is higher than the
                    ' cases that follow.
                    Case 33
                        If flg_CanView Then
                            tsmOrg_Upload_Parameter.Enabled = True
                        Else
                            tsmOrg_Upload_Parameter.Enabled = False
                        End If

                    Case 21
                        If flg_CanView Then
                            tsmBackUP.Enabled = True
                        Else
                            tsmBackUP.Enabled = False
                        End If

                    Case 22
                        If flg_CanView Then
                            tsmRestore.Enabled = True
                        Else
                            tsmRestore.Enabled = False
                        End If

                    Case 31
                        If flg_CanView Then
                            tsmAttachmentBackup.Enabled = True
                        Else
                            tsmAttachmentBackup.Enabled = False
                        End If

                    Case 32
                        If flg_CanView Then
                            tsmAttachmentRestore.Enabled = True
                        Else
                            tsmAttachmentRestore.Enabled = False
                        End If

                    Case 24
                        If flg_CanView Then
                            tsmProfileRights.Enabled = True
                        Else
                            tsmProfileRights.Enabled = False
                        End If

                    Case 25
                        If flg_CanView Then
                            tsmOrg_Report.Enabled = True
                        Else
                            tsmOrg_Report.Enabled = False
                        End If

                    Case 26
                        If flg_CanView Then
                            tsmMy_ReportsMain.Enabled = True
                        Else
                            tsmMy_ReportsMain.Enabled = False
                        End If


                    Case 27
                        If flg_CanView Then
                            tsmMyEnquiry.Enabled = True
                        Else
                            tsmMyEnquiry.Enabled = False
                        End If

                    Case 28
                        If flg_CanView Then
                            tsmAdhocTeam.Enabled = True
                        Else
                            tsmAdhocTeam.Enabled = False
                        End If

                    Case 29
                        If flg_CanView Then
                            tsmChangePassword.Enabled = True
                        Else
                            tsmChangePassword.Enabled = False
                        End If

                    Case 30
                        If flg_CanView Then
                            tsmRegisterTo.Enabled = True
                        Else
                            tsmRegisterTo.Enabled = False
                        End If

                    Case 34
                        If flg_CanView Then
                            tsmOrg_EnquiryHistory.Enabled = True
                        Else
                            tsmOrg_EnquiryHistory.Enabled = False
                        End If

                    Case 35
                        If flg_CanView Then
                            tsmOrg_SMS.Enabled = True
                        Else
                            tsmOrg_SMS.Enabled = False
                        End If

                    Case 36
                        If flg_CanView Then
                            tsmOrg_Email.Enabled = True
                        Else
                            tsmOrg_Email.Enabled = False
                        End If

                    ' Module 62 controls tsmiTeamRepDash even though it sits between the Case 36
                    ' and Case 38 blocks.
                    Case 62
                        If flg_CanView Then
                            tsmiTeamRepDash.Enabled = True
                        Else
                            tsmiTeamRepDash.Enabled = False
                        End If

                    Case 38
                        If flg_CanView Then
                            tsmMy_Followup.Enabled = True
                        Else
                            tsmMy_Followup.Enabled = False
                        End If

                    Case 39
                        If flg_CanView Then
                            tsmMy_Closure.Enabled = True
                        Else
                            tsmMy_Closure.Enabled = False
                        End If

                    Case 40
                        If flg_CanView Then
                            tsmMy_MIS.Enabled = True
                        Else
                            tsmMy_MIS.Enabled = False
                        End If

                    Case 41
                        If flg_CanView Then
                            tsmMy_EnquiryHistory.Enabled = True
                        Else
                            tsmMy_EnquiryHistory.Enabled = False
                        End If

                    Case 42
                        If flg_CanView Then
                            tsmMy_Dashboard.Enabled = True
                        Else
                            tsmMy_Dashboard.Enabled = False
                        End If

                    Case 43
                        If flg_CanView Then
                            tsmMy_UtilitySMS.Enabled = True
                        Else
                            tsmMy_UtilitySMS.Enabled = False
                        End If

                    Case 44
                        If flg_CanView Then
                            tsmMy_UtilityEmail.Enabled = True
                        Else
                            tsmMy_UtilityEmail.Enabled = False
                        End If


                    Case 45
                        If flg_CanView Then
                            tsmMy_Profile.Enabled = True
                        Else
                            tsmMy_Profile.Enabled = False
                        End If

                    Case 46
                        If flg_CanView Then
                            tsmTM_Closure.Enabled = True
                        Else
                            tsmTM_Closure.Enabled = False
                        End If

                    Case 47
                        If flg_CanView Then
                            tsmTM_AssignEnquiry.Enabled = True
                        Else
                            tsmTM_AssignEnquiry.Enabled = False
                        End If

                    Case 48
                        If flg_CanView Then
                            tsmTM_ReAssignEnquiry.Enabled = True
                        Else
                            tsmTM_ReAssignEnquiry.Enabled = False
                        End If


                    Case 49
                        If flg_CanView Then
                            tsmTM_ReOpenEnquiry.Enabled = True
                        Else
                            tsmTM_ReOpenEnquiry.Enabled = False
                        End If

                    Case 50
                        If flg_CanView Then
                            tsmTM_TeamReport.Enabled = True
                        Else
                            tsmTM_TeamReport.Enabled = False
                        End If

                    Case 51
                        If flg_CanView Then
                            tsmTM_TeamMIS.Enabled = True
                        Else
                            tsmTM_TeamMIS.Enabled = False
                        End If

                    Case 52
                        If flg_CanView Then
                            tsmTM_EnquiryHistory.Enabled = True
                        Else
                            tsmTM_EnquiryHistory.Enabled = False
                        End If

                    Case 53
                        If flg_CanView Then
                            tsmAdhoc_EnquiryHistory.Enabled = True
                        Else
                            tsmAdhoc_EnquiryHistory.Enabled = False
                        End If

                    Case 54
                        If flg_CanView Then
                            tsmOrg_MIS.Enabled = True
                        Else
                            tsmOrg_MIS.Enabled = False
                        End If

                    Case 55
                        If flg_CanView Then
                            tsmOrg_ControlPanel.Enabled = True
                        Else
                            tsmOrg_ControlPanel.Enabled = False
                        End If

                    ' Case 56 has an empty body, so a row for module 56 is read but leaves every
                    ' menu item as it is.
                    Case 56

                    Case 57

                        If flg_CanView Then
                            tsmUpgradeDatabase.Enabled = True
                        Else
                            tsmUpgradeDatabase.Enabled = False
                        End If

                    ' Module 58 is the only source that can enable tsmMy_UploadEnquiry.
                    Case 58

                        If flg_CanView Then
                            tsmMy_UploadEnquiry.Enabled = True
                        Else
                            tsmMy_UploadEnquiry.Enabled = False
                        End If

                    Case 59

                        If flg_CanView Then
                            tsmiMyMonthlyReport.Enabled = True
                        Else
                            tsmiMyMonthlyReport.Enabled = False
                        End If

                    Case 60

                        If flg_CanView Then
                            tsmiTeamMonthlyReport.Enabled = True
                        Else
                            tsmiTeamMonthlyReport.Enabled = False
                        End If

                    Case 61

                        If flg_CanView Then
                            tsmiOrgMonthlyReport.Enabled = True
                        Else
                            tsmiOrgMonthlyReport.Enabled = False
                        End If

                    ' Module 63 controls tsmiforcelogout and is the highest module ID handled
                    ' here.
                    Case 63
                        If flg_CanView Then
                            tsmiforcelogout.Enabled = True
                        Else
                            tsmiforcelogout.Enabled = False
                        End If

                End Select
                ' Keeping i in step with the For Each is what makes objDT.Rows(i) the current row.
                ' Removing this line would make every pass read row 0.
                i += 1
            Next
            ' These assignments only drop local references after a successful loop. They are
            ' skipped when the Catch runs.
            strSQL = Nothing
            objDT = Nothing
            modId = Nothing
            flg_CanView = Nothing
            dr = Nothing
            modId = Nothing
            flg_CanView = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Data Migration"
    ''' <summary>
    ''' Passes the requested data version to wf_DataVersion and turns any exception it raises into a
    ''' critical message box, so a failed migration does not stop the caller.
    ''' </summary>
    Private Sub wp_StartMigration(ByVal Dataversion As Integer)
        Try
            Call wf_DataVersion(Dataversion)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "New Enquiry"

    ''' <summary>
    ''' Keeps one instance of the new-enquiry form. The first click creates it as an MDI child of
    ''' this form, and later clicks bring the existing window forward and maximize it.
    ''' </summary>
    Private Sub tsmMyEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyEnquiry.Click
        Try
            If IsNothing(ObjFrmMyNewEnquiry) Then
                ObjFrmMyNewEnquiry = New frmMyNewEnquiry()
                ObjFrmMyNewEnquiry.MdiParent = Me
                ObjFrmMyNewEnquiry.Show()
            Else
                ' This branch runs only while ObjFrmMyNewEnquiry still holds a form. Clicks go
                ' back to creating a new form only if that field is set to Nothing again.
                ObjFrmMyNewEnquiry.Focus()
                ObjFrmMyNewEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Follow Up"

    ''' <summary>
    ''' Opens the follow-up screen with module ID 38, the same ID wp_CheckViewRights uses to enable
    ''' tsmMy_Followup.
    ''' </summary>
    Private Sub tsmMy_Followup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Followup.Click
        Try
            ' ObjFrmFollowUp is also used by tsmOrg_Followup_Click. If the organisation follow-up
            ' screen is already open, this click only focuses it, and the screen keeps the
            ' LoadFolloup value of 10 it was opened with.
            If IsNothing(ObjFrmFollowUp) Then
                ObjFrmFollowUp = New frmFollowUp()
                ObjFrmFollowUp.MdiParent = Me
                ' LoadFolloup is set before Show so the form has its module ID by the time it is
                ' first displayed.
                ObjFrmFollowUp.LoadFolloup = 38
                ObjFrmFollowUp.Show()
            Else
                ObjFrmFollowUp.Focus()
                ObjFrmFollowUp.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

#End Region

#Region "Closure"
    ''' <summary>
    ''' Creates a new enquiry-status form on every click, so several closure windows can be open at
    ''' once. Module ID 39 matches the rights Case that enables tsmMy_Closure.
    ''' </summary>
    Private Sub tsmMy_Closure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Closure.Click
        Try
            Dim objfrmenqstatus As New frmEnquiryStatus()
            objfrmenqstatus.MdiParent = Me
            objfrmenqstatus.LoadClosure = 39
            objfrmenqstatus.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Team Closure"
    ''' <summary>
    ''' Opens a separate enquiry-status window with module ID 46, the ID that enables tsmTM_Closure.
    ''' frmEnquiryStatus receives 39, 46 or 11 depending on which menu item opened it.
    ''' </summary>
    Private Sub tsmTM_Closure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_Closure.Click
        Try
            Dim objfrmEnqStatus As New frmEnquiryStatus()
            objfrmEnqStatus.MdiParent = Me
            objfrmEnqStatus.LoadClosure = 46
            objfrmEnqStatus.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Organization Enquiry Status"

    ''' <summary>
    ''' Uses the same frmEnquiryStatus as the closure menus but passes 11, the module ID that
    ''' enables tsmOrg_EnquiryStatus.
    ''' </summary>
    Private Sub tsmOrg_EnquiryStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_EnquiryStatus.Click
        Try
            Dim objfrmEnqStatus As New frmEnquiryStatus()
            objfrmEnqStatus.MdiParent = Me
            objfrmEnqStatus.LoadClosure = 11
            objfrmEnqStatus.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

#End Region

#Region "Organization Follow Up"

    ''' <summary>
    ''' Shares the single follow-up form field with tsmMy_Followup_Click. Module ID 10 is passed
    ''' only when this click creates the form, and a form opened earlier with 38 is just focused and
    ''' maximized.
    ''' </summary>
    Private Sub tsmOrg_Followup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Followup.Click
        Try
            If IsNothing(ObjFrmFollowUp) Then
                ObjFrmFollowUp = New frmFollowUp()
                ObjFrmFollowUp.MdiParent = Me
                ObjFrmFollowUp.LoadFolloup = 10
                ObjFrmFollowUp.Show()
            Else
                ObjFrmFollowUp.Focus()
                ObjFrmFollowUp.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

#End Region

#Region "My Reports"

    ''' <summary>
    ''' A new report window is created on each click. Module ID 26 matches the rights Case that
    ''' enables tsmMy_ReportsMain.
    ''' </summary>
    Private Sub tsmMy_ReportsMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_ReportsMain.Click
        Try
            Dim objfrmMyTeamReports As New frmMyTeamReports()
            objfrmMyTeamReports.MdiParent = Me
            objfrmMyTeamReports.LoadMyReport = 26
            objfrmMyTeamReports.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "My MIS"
    ''' <summary>
    ''' Opens a new MIS window each time with module ID 40, the same ID that enables tsmMy_MIS in
    ''' wp_CheckViewRights.
    ''' </summary>
    Private Sub tsmMy_MIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_MIS.Click
        Try
            Dim objFrmMyMIS As New frmMyMIS()
            objFrmMyMIS.MdiParent = Me
            objFrmMyMIS.LoadMIS = 40
            objFrmMyMIS.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Team Assin"

    ''' <summary>
    ''' Opens the assignment form with module ID 47, the ID that enables tsmTM_AssignEnquiry.
    ''' </summary>
    Private Sub tsmTM_AssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_AssignEnquiry.Click
        Try
            Dim objfrmAssgin As New frmAssgin()
            objfrmAssgin.MdiParent = Me
            objfrmAssgin.LoadAssign = 47
            objfrmAssgin.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Org Assign"
    ''' <summary>
    ''' Uses the same assignment form as the team menu but passes 9, the module ID that enables
    ''' tsmOrg_AssignEnquiry.
    ''' </summary>
    Private Sub tsmOrg_AssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_AssignEnquiry.Click
        Try
            Dim objfrmAssgin As New frmAssgin()
            objfrmAssgin.MdiParent = Me
            objfrmAssgin.LoadAssign = 9
            objfrmAssgin.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

End Class
