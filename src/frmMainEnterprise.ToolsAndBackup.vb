' Runs the Tools, Help and backup menu commands of the main MDI form, exits the application, and
' schedules follow-up reminders. The INI settings and dashboard handlers keep one shared
' child-form instance that is created on first use and then only refocused. Backup menu items go
' through wp_BackUp or wp_DMSBackup. Each asks for a folder when the stored backup path is
' missing, saves that folder to SystemSettingsChild, and then zips a source folder into a monthly
' subfolder. wp_Exit can offer a backup and opens a web page for some license types before it
' calls Application.Exit. wp_ShowReminder re-arms tmrReminder for the next reminder due today.
Imports EQMS.clsDataStore
Imports EQMS.BasCommon
Imports EQMS.ClsFieldParser
Imports GalbetiaKey.SoftwareLicense
Imports EQMS.modLogin
Imports EQMS.modConnection
Imports EQMS.ObjectForm
Imports Microsoft.Win32
Imports System.IO

Partial Public Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The admin window is kept as a single instance. A click creates it only while ObjFrmAdmin is
    ''' Nothing; otherwise the open window is brought forward and un-minimized.
    ''' wp_EditionINISettings must assign ObjFrmAdmin, because the next line uses it straight away.
    ''' </summary>
    Private Sub tsmINISettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmINISettings.Click
        Try
            If IsNothing(ObjFrmAdmin) Then
                wp_EditionINISettings()
                ObjFrmAdmin.MdiParent = Me
                ObjFrmAdmin.Show()
            Else
                ObjFrmAdmin.Focus()
                ObjFrmAdmin.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Each tick rechecks reminders. wp_ShowReminder also resets this timer's interval, so the
    ''' period varies from tick to tick.
    ''' </summary>
    Private Sub tmrReminder_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrReminder.Tick
        wp_ShowReminder()
    End Sub

    ''' <summary>
    ''' The wait cursor covers the delay of the shell launch. wp_ProcessInfo catches its own errors,
    ''' so the cursor is always restored.
    ''' </summary>
    Private Sub tsmwwwspinsocom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmwwwspinsocom.Click
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.vendor.example?Source=EQMS_Exe")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmwwwspinsocomEQMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmwwwspinsocomEQMS.Click
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.vendor.example/EQMS?Source=EQMS_Exe")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmAboutUs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAboutUs.Click
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Failures that escape the restore routine are shown as a critical message box, so they do not
    ''' crash the menu loop.
    ''' </summary>
    Private Sub tsmAttachmentRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAttachmentRestore.Click
        Try
            wp_DMS_Restore()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' The Boolean result of wp_DMSBackup is ignored here. Its own dialogs tell the user the
    ''' outcome.
    ''' </summary>
    Private Sub tsmAttachmentBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAttachmentBackup.Click
        Try
            wp_DMSBackup()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the parameterless overload, which resolves the backup folder (asking for one if needed)
    ''' before choosing the backup method.
    ''' </summary>
    Private Sub tsmBackUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmBackUP.Click
        Try
            wp_BackUp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    Private Sub tsmRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRestore.Click
        Try
            wp_Restore()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Same single-instance pattern as the admin window, except that an existing dashboard is
    ''' restored maximized rather than normal.
    ''' </summary>
    Private Sub tsmDashBoard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDashBoard.Click
        Try
            If IsNothing(ObjFrmDashBoard) Then
                ObjFrmDashBoard = New frmDashBoard
                ObjFrmDashBoard.MdiParent = Me
                ObjFrmDashBoard.Show()
            Else
                ObjFrmDashBoard.Focus()
                ObjFrmDashBoard.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    Private Sub tsmUpgradeFrom2To3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub tsmUpgradeDatabaseFrom1To2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub tsmUpgradeDatabaseFrom3To4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The guide is opened through its shell file association, so whichever program is registered
    ''' for .doc files shows it. A missing file only produces a message box.
    ''' </summary>
    Private Sub tsmGettingStarted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGettingStarted.Click
        Dim strUserManual As String = String.Empty

        Try
            strUserManual = sl_ApplicationPath & "\Help\" & "Getting started-EQMS.doc"
            If IO.File.Exists(strUserManual) = True Then
                Process.Start(strUserManual)
            Else
                MsgBox("Specified file not found", MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    Private Sub tsmOnlineTutorialVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOnlineTutorialVideo.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            wp_ProcessInfo("http://www.vendor.example/EQMS/Video/Index.htm")
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)

        End Try
    End Sub


    ''' <summary>
    ''' Empties the business tables with 32 DELETE statements run in array order. The first employee
    ''' and the first profile (with its rights) are kept, because of the empID&gt;1 and ProfID&gt;1
    ''' filters. It then recreates an empty DMS attachment folder.
    ''' </summary>
    Private Sub wp_Zap()
        Try
            Dim ls_Sql(31) As String
            Dim ln_cnt As Integer
            ls_Sql(0) = "DELETE FROM ColdCall"
            ls_Sql(1) = "DELETE FROM ColdCallFollowup"
            ls_Sql(2) = "DELETE FROM Customer"
            ls_Sql(3) = "DELETE FROM CustomerContacts"
            ls_Sql(4) = "DELETE FROM CustomerImpDates"
            ls_Sql(5) = "DELETE FROM Employee WHERE empID>1"
            ls_Sql(6) = "DELETE FROM Enquiry"
            ls_Sql(7) = "DELETE FROM EnquiryAttachment"
            ls_Sql(8) = "DELETE FROM EnquiryLink"
            ls_Sql(9) = "DELETE FROM EnquiryProduct"
            ls_Sql(10) = "DELETE FROM EnquiryReassignHistory"
            ls_Sql(11) = "DELETE FROM EnquiryTentativeClosureHistory"
            ls_Sql(12) = "DELETE FROM Followup"
            ls_Sql(13) = "DELETE FROM Product"
            ls_Sql(14) = "DELETE FROM ProductAttachment"
            ls_Sql(15) = "DELETE FROM ProductLink"
            ls_Sql(16) = "DELETE FROM ProductOffer"
            ls_Sql(17) = "DELETE FROM Promotion"
            ls_Sql(18) = "DELETE FROM PromotionProduct"
            ls_Sql(19) = "DELETE FROM QuotationDetails"
            ls_Sql(20) = "DELETE FROM QuotationHeader"
            ls_Sql(21) = "DELETE FROM QuotationTax"
            ls_Sql(22) = "DELETE FROM QuotationTerms"
            ls_Sql(23) = "DELETE FROM Tax"
            ls_Sql(24) = "DELETE FROM Team"
            ls_Sql(25) = "DELETE FROM TeamEmployee"
            ls_Sql(26) = "DELETE FROM UsrChild"
            ls_Sql(27) = "DELETE FROM Profile WHERE ProfID > 1"
            ls_Sql(28) = "DELETE FROM ProfileRights WHERE ProfID > 1"
            ls_Sql(29) = "DELETE FROM OrderProduct"
            ls_Sql(30) = "DELETE FROM AdhocTeam"
            ls_Sql(31) = "DELETE FROM AdhocEmployee"

            ' If a DeleteStatement call throws, the remaining statements are skipped and the DMS
            ' folder is left as it was, because the Catch covers the whole routine.
            For ln_cnt = 0 To ls_Sql.Length - 1
                Access.DeleteStatement(ls_Sql(ln_cnt))
            Next

            ' Deleting recursively and then recreating leaves the folder present but empty, so
            ' later attachment code still finds it.
            If Directory.Exists(DMSPath & "\EQMS_DMS") Then Directory.Delete(DMSPath & "\EQMS_DMS", True)
            Directory.CreateDirectory(DMSPath & "\EQMS_DMS")

            MsgBox("Database Zapped Successfully.", MsgBoxStyle.Information, "Database Maintainence Complete")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the reminder form when wp_FollowupCount reports pending follow-ups. When it reports
    ''' none, it schedules the next tick for the earliest open reminder due later today for the
    ''' logged-in employee.
    ''' </summary>
    Private Sub wp_ShowReminder()
        Dim ls_Sql As String = String.Empty
        ' Only the time of day is kept, so this value and the time string returned by the query
        ' compare as times on the same day.
        Dim ld_Now As DateTime = Now.ToShortTimeString
        Dim ldt_remind As DateTime
        Dim ln_DateDiffinSec As Long = 0
        Dim cBuilder As New ClsConditionBuilder

        Try
            If wp_FollowupCount() > 0 Then
                If IsNothing(ObjFrmReminder) = True Then
                    ObjFrmReminder = New frmReminder
                    ObjFrmReminder.Show()
                Else
                    ObjFrmReminder.Focus()
                    ObjFrmReminder.WindowState = FormWindowState.Normal
                End If
            Else
                ' The timer stays off while the next interval is worked out. An exception leaves
                ' it disabled, so reminders stop until something re-enables it.
                tmrReminder.Enabled = False
                ls_Sql = "SELECT top 1 " & FormatTimeField("Enquiry.enqRemindOn", TimeFormat.hhmm, ":") & " as RemindMeOn  " & _
                " FROM Enquiry "
                cBuilder.BaseQuery = ls_Sql

                ' The filters ask for a reminder time after now and a reminder date equal to
                ' today. The reminder flag must be set, the row must belong to gl_EmpID, and
                ' enqStatus_syscID must be 0. Together with TOP 1 and ORDER BY enqRemindOn, this
                ' picks the soonest matching reminder.
                cBuilder.Add(FormatTimeField("Enquiry.enqRemindOn", TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.DateType, Now.ToShortTimeString)
                cBuilder.Add(FormatDateField("Enquiry.enqRemindOn", dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date)
                cBuilder.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, , True)
                cBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
                cBuilder.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, , True)

                ls_Sql = cBuilder.GetQuery & " ORDER BY Enquiry.enqRemindOn"
                ldt_remind = Access.GetSingleValue(ls_Sql)
                ' Worked example: the time now is 10:00 and the reminder is at 10:30. That gives
                ' 1800 seconds, so the interval becomes 1,800,000 ms and the timer fires at the
                ' reminder time.
                ln_DateDiffinSec = DateDiff(Microsoft.VisualBasic.DateInterval.Second, ld_Now, ldt_remind)
                ' A zero or negative difference means no usable future time, so the timer falls
                ' back to a two-hour poll.
                If ln_DateDiffinSec <= 0 Then
                    tmrReminder.Interval = 2 * 60 * 60000 '7200000
                Else
                    tmrReminder.Interval = ln_DateDiffinSec * 1000
                End If
                tmrReminder.Enabled = True
            End If

        Catch ex As Exception
            tmrReminder.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Application.Exit raises Closing again (under Mono without end), and Closing calls this, so
    ''' wb_Exiting lets it run once.
    ''' </summary>
    Private wb_Exiting As Boolean
    ''' <summary>
    ''' Shuts the application down. Depending on rights, it offers a backup first. It then clears
    ''' the temporary DMS folder, removes the session entry and, for some license types, opens a web
    ''' page.
    ''' </summary>
    Private Sub wp_Exit()
        If wb_Exiting Then Exit Sub
        wb_Exiting = True
        Dim mb_result As Boolean
        Dim ln_CustNo As Integer
        Dim r_obj As New Random
        Dim ls_sql As String

        Try
            Me.Cursor = Cursors.WaitCursor
            ' The backup prompt is skipped for these license type and edition values.
            If lg_LicenseType = 3 Or lg_Edition = 4 Then
                '' Don't ask for backup
            Else

                ' The prompt appears only when the user's profile has view rights on the
                ' Export_Backup module. The default button is No, so pressing Enter does not start
                ' a backup.
                ls_sql = "SELECT prCanView FROM ProfileRights WHERE modID=" + CStr(eModules.Export_Backup) + " AND ProfID=" + CStr(gl_ProfileID)
                mb_result = Access.GetSingleValue(ls_sql)
                If mb_result Then

                    mb_result = MessageBox.Show("Do you wish to take backup now ?", "Backup Reminder", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes
                    If mb_result Then
                        wp_BackUp()
                    End If
                End If
            End If

            Try
                If Directory.Exists("C:\Temp\EQMS_DMS") Then Directory.Delete("C:\Temp\EQMS_DMS", True)
            Catch ex As Exception
                If Err.Number <> 57 Then ''57,  "Device I/O error" Can not rectify so ignore this error
                    MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
                End If
            End Try

            ' The session record is deleted only when the logout timer is running.
            If tmrlogout.Enabled Then wp_DeletesessionID()

            If lg_LicenseType = 0 Or lg_LicenseType = 1 Then
                ' Random.Next excludes its upper bound, so the value is 1, 2 or 3 and each of the
                ' three pages is equally likely.
                ln_CustNo = r_obj.Next(1, 4)
                Select Case lg_Edition
                    Case eEdition.Enterprise
                        Select Case ln_CustNo
                            Case 1
                                wp_ProcessInfo("http://www.vendor.example/index.htm?Source=EQMS_Enterprise_Exe")
                            Case 2
                                wp_ProcessInfo("http://www.vendor.example/EQMS/index.htm?Source=EQMS_Enterprise_Exe")
                            Case 3
                                wp_ProcessInfo("http://www.vendor.example/software_products/index.htm?Source=EQMS_Enterprise_Exe")
                        End Select

                End Select
            End If

            ' A separate page choice applies to an expired trial. Its URLs carry a different
            ' Source tag from the ones above.
            If lg_LicenseType = eLicenseType.Trial Then
                If og_License.IsExpired Then
                    ln_CustNo = r_obj.Next(1, 4)
                    Select Case lg_Edition
                        Case eEdition.Enterprise
                            Select Case ln_CustNo
                                Case 1
                                    wp_ProcessInfo("http://www.vendor.example/index.htm?Source=EQMS_Enterprise_Exe_Exp")
                                Case 2
                                    wp_ProcessInfo("http://www.vendor.example/EQMS/index.htm?Source=EQMS_Enterprise_Exe_Exp")
                                Case 3
                                    wp_ProcessInfo("http://www.vendor.example/software_products/index.htm?Source=EQMS_Enterprise_Exe_Exp")
                            End Select
                    End Select
                End If
            End If

            Application.Exit()
            Me.Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the backup folder and then runs the edition's backup. The Enterprise edition uses
    ''' wp_SqlBackup; other editions zip the database folder with wp_BackUp(String). It returns True
    ''' after a backup to an existing stored folder, and False when the user chooses no folder.
    ''' </summary>
    Private Function wp_BackUp() As Boolean
        Try
            Dim BackupPath As String = ""
            Dim strSqlquery As String = String.Empty

            BackupPath = BasCommon.BackupPath
            ' A stored path that no longer exists on disk is treated the same as one that was
            ' never set.
            If IO.Directory.Exists(BackupPath) = False Then
                If MessageBox.Show("Backup path not set." + ControlChars.CrLf + "To continue with backup please select a Backup Path" + _
                                  ControlChars.CrLf + ControlChars.CrLf + "Do you wish to continue ?", _
                                  "Backup path not defined", MessageBoxButtons.YesNo, _
                                  MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then

                    BackupPath = wp_ShowBackupDialog
                    If Not BackupPath = "" Then

                        ' Two settings rows are written: the flag on the Backup row is set to
                        ' true, and the folder on the PathSetting row is stored. This way the next
                        ' run finds the path without asking.
                        strSqlquery = "UPDATE SystemSettingsChild  SET sscYesNo1 = " & ClsValueParser.BooleanValue(True) & "" & _
                        " WHERE sspID = " & eSystemSettingsParent.Backup & ""
                        Access.UpdateStatement(strSqlquery)

                        ' Single quotes are doubled so that a folder name containing an apostrophe
                        ' stays a valid SQL string literal.
                        strSqlquery = "UPDATE SystemSettingsChild SET sscText1 = '" & BackupPath.Replace("'", "''") & "' WHERE sspID = " & eSystemSettingsParent.PathSetting & ""
                        Access.UpdateStatement(strSqlquery)

                        ' Updating the in-memory copy keeps later backups in this session from
                        ' asking again.
                        BasCommon.BackupPath = BackupPath

                        If lg_Edition = eEdition.Enterprise Then
                            wp_SqlBackup(BasCommon.BackupPath)
                        Else
                            wp_BackUp(BackupPath)
                        End If
                    Else
                        MsgBox("Please set the Backup Path.", MsgBoxStyle.Exclamation, "Invalid Folder Selection")
                        Return False
                    End If
                End If
            Else

                If lg_Edition = eEdition.Enterprise Then
                    wp_SqlBackup(BasCommon.BackupPath)
                Else
                    wp_BackUp(BackupPath)
                End If
                Return True
            End If
            BackupPath = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Function

    ''' <summary>
    ''' Same folder resolution and settings writes as wp_BackUp. The difference is that it always
    ''' zips the DMS attachment folder, whatever the edition.
    ''' </summary>
    Private Function wp_DMSBackup() As Boolean
        Try
            Dim BackupPath As String = ""
            Dim strSqlquery As String = String.Empty

            BackupPath = BasCommon.BackupPath
            If IO.Directory.Exists(BackupPath) = False Then

                If MessageBox.Show("DMS path not set." + ControlChars.CrLf + "To continue with backup please select a Backup Path" + _
                                  ControlChars.CrLf + ControlChars.CrLf + "Do you wish to continue ?", _
                                  "DMS path not defined", MessageBoxButtons.YesNo, _
                                  MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then

                    BackupPath = wp_ShowBackupDialog
                    If Not BackupPath = "" Then
                        strSqlquery = "UPDATE SystemSettingsChild  SET sscYesNo1 = " & ClsValueParser.BooleanValue(True) & "" & _
                        " WHERE sspID = " & eSystemSettingsParent.Backup & ""
                        Access.UpdateStatement(strSqlquery)

                        strSqlquery = "UPDATE SystemSettingsChild SET sscText1 = '" & BackupPath.Replace("'", "''") & "' WHERE sspID = " & eSystemSettingsParent.PathSetting & ""
                        Access.UpdateStatement(strSqlquery)

                        BasCommon.BackupPath = BackupPath
                        ' This branch gives no explicit result and does not reset the cursor,
                        ' unlike the branch that already had a folder.
                        wp_DMSBackup(BackupPath)
                    Else
                        Me.Cursor = Cursors.Arrow
                        Return False
                    End If
                End If
            Else
                wp_DMSBackup(BackupPath)
                Me.Cursor = Cursors.Arrow
                Return True
            End If
            BackupPath = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Function

    ''' <summary>
    ''' If the dialog is cancelled, the caller gets SelectedPath unchanged. Callers treat an empty
    ''' result as no selection.
    ''' </summary>
    Private Function wp_ShowBackupDialog() As String
        Using dlgFolderPath As New FolderBrowserDialog()
            dlgFolderPath.ShowDialog()
            Return dlgFolderPath.SelectedPath
        End Using
    End Function

    ''' <summary>
    ''' With UseShellExecute set, the string can be a URL or a document path, and Windows opens it
    ''' with its registered handler, such as the default browser.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim ps As New Process
            Dim psi As New ProcessStartInfo
            psi.FileName = ProcessName
            psi.UseShellExecute = True
            psi.WindowStyle = ProcessWindowStyle.Maximized
            ps.StartInfo = psi
            ' The shared Process.Start(psi) does the launch. The separate Process object is only
            ' disposed and is never started.
            Process.Start(psi)
            ps.Dispose()
            psi = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Zips everything under the database folder named in the INI file, into one .bup file inside a
    ''' subfolder for the current month.
    ''' </summary>
    Private Sub wp_BackUp(ByVal BackupPath As String)
        Try
            Dim strDate As String = Date.Now.ToShortDateString
            Dim strTime As String = Date.Now.ToLongTimeString
            Dim strSourceFolderName As String = wf_ReadINI_DBPath() & "\DB"
            Dim objZipHelper As New KellermanSoftware.SharpZipWrapper.ZipHelper
            Dim strFilename As String = String.Empty

            ' The monthly subfolder name is the full month name, a hyphen and the two-digit year.
            ' The date separator is replaced so that the name does not create nested folders.
            BackupPath = BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")
            If wp_CheckDirectory(BackupPath) = False Then
                wp_CreateDirectory(BackupPath)
            End If
            ' Slashes in the date and colons in the time are replaced with underscores, because
            ' both characters are not allowed in Windows file names. Each backup therefore gets a
            ' distinct, timestamped name, down to the second.
            strDate = strDate.Replace("/", "_")
            strTime = strTime.Replace(":", "_")
            strFilename = BackupPath & "\" & "EQMS_Data_" & strDate & "_" & strTime & ".bup"
            wp_CheckValidFileName(strFilename, strFilename)
            objZipHelper.AddFilesToZip(strFilename, strSourceFolderName, "*.*", True, "")

            MsgBox("Backup done Successfully ! " + vbNewLine + "File Name: " + strFilename, MsgBoxStyle.Information, "Backup Successful")

            strDate = Nothing
            strTime = Nothing
            strFilename = Nothing
            BackupPath = Nothing
            objZipHelper = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Same naming scheme as the database backup, with an EQMS_DMS_ prefix, but the source is the
    ''' attachment folder under DMSPath.
    ''' </summary>
    Private Sub wp_DMSBackup(ByVal BackupPath As String)
        Try
            Dim strDate As String = Date.Now.ToShortDateString
            Dim strTime As String = Date.Now.ToLongTimeString
            Dim strSourceFolderName As String = DMSPath & "\EQMS_DMS"
            Dim objZipHelper As New KellermanSoftware.SharpZipWrapper.ZipHelper
            Dim strFilename As String = String.Empty

            BackupPath = BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")
            If wp_CheckDirectory(BackupPath) = False Then
                wp_CreateDirectory(BackupPath)
            End If
            strDate = strDate.Replace("/", "_")
            strTime = strTime.Replace(":", "_")
            strFilename = BackupPath & "\" & "EQMS_DMS_" & strDate & "_" & strTime & ".bup"
            wp_CheckValidFileName(strFilename, strFilename)
            objZipHelper.AddFilesToZip(strFilename, strSourceFolderName, "*.*", True, "")

            MsgBox("Backup done Successfully ! " + vbNewLine + "File Name: " + strFilename, MsgBoxStyle.Information, "Backup Successful")

            strDate = Nothing
            strTime = Nothing
            strFilename = Nothing
            BackupPath = Nothing
            objZipHelper = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Returns whether the folder exists. Directory.Exists returns False for a null or invalid path
    ''' rather than throwing.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Try
            If IO.Directory.Exists(FilePath) = False Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
    End Function

    ''' <summary>
    ''' Callers pass the same variable as both arguments, so any result reaches them through the
    ''' ByRef NewFileName, not through the returned string.
    ''' </summary>
    Private Function wp_CheckValidFileName(ByVal OldFileName As String, ByRef NewFileName As String) As String
        Dim strString As String = ""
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.AssemblyName)
        End Try
        Return strString
    End Function

End Class
