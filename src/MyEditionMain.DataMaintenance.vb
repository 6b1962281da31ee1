' Runs the main form's data-maintenance and housekeeping actions: stepwise database upgrades,
' zipped backups of the database folder, wiping business tables, scheduling the follow-up
' reminder, shutdown and a few menu commands. Each upgrade handler reads the highest DataVersion
' id and calls wp_StartMigration only when the database is exactly one step below the target.
' wp_StartMigration then picks the migration module by license type and edition. Backup runs from
' wp_BackUp() (path check, optional folder prompt, saving the path to SystemSettingsChild) into
' wp_BackUp(path), which zips the database folder into a month-named subfolder. wp_ShowReminder
' uses wp_FollowupCount to choose between opening the reminder form and re-arming tmrReminder, and
' wp_Exit guards itself with wb_Exiting because shutdown can re-enter it.
Option Explicit On

Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Microsoft.Win32

Imports System.IO
Imports KellermanSoftware.SharpZipWrapper

Partial Public Class MyEditionMain
    Inherits System.Windows.Forms.Form

#Region "Transaction | Data Maintainence | Database Upgrade - From 1 To 2 To 3 To 4"
    ''' <summary>
    ''' Runs the 2-to-3 migration only when the stored version is exactly 2. Version 1 is told to
    ''' migrate first, and versions 3 to 5 get an "already updated" notice. Any other value matches
    ''' no branch and returns without a message.
    ''' </summary>
    Private Sub tsmUpgradeFrom2To3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeFrom2To3.Click
        Try
            Dim lsSQL As String
            Dim lnDataVer As Integer

            lsSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            lnDataVer = CInt(clsDataStore.Access.GetSingleValue(lsSQL))

            If lnDataVer = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf lnDataVer = 2 Then ''migration 2 to 3
                ' wp_StartMigration catches and shows its own errors, so the arrow cursor below is
                ' restored even when the migration fails.
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(3)
                Me.Cursor = Cursors.Arrow
            ElseIf lnDataVer = 3 Then
                MsgBox("Data version 3 is already updated !", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf lnDataVer = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf lnDataVer = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Same ladder as the 2-to-3 handler, shifted one step: only version 3 migrates, while 1 and 2
    ''' are told which earlier migration to run first.
    ''' </summary>
    Private Sub tsmUpgradeDatabaseFrom3To4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeDatabaseFrom3To4.Click
        Try
            Dim lsSQL As String
            Dim lnDataVer As Integer

            lsSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            lnDataVer = CInt(clsDataStore.Access.GetSingleValue(lsSQL))

            If lnDataVer = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf lnDataVer = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf lnDataVer = 3 Then ''migration 3 to 4
                Me.Cursor = Cursors.WaitCursor
                wp_StartMigration(4)
                Me.Cursor = Cursors.Arrow
            ElseIf lnDataVer = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf lnDataVer = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Help | Getting Started"
    Private Sub tsmGettingStarted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGettingStarted.Click
        Dim lsFileName As String
        lsFileName = String.Empty

        Try

            ' The help document is looked up beneath the application folder held in modConnection.
            ' Process.Start then opens it with the program the shell associates with its file
            ' type.
            lsFileName = modConnection.sl_ApplicationPath & "\Help\Getting started-EQMS.doc"
            If File.Exists(lsFileName) Then
                System.Diagnostics.Process.Start(lsFileName)
            Else
                MsgBox("Specified file not found", MsgBoxStyle.Critical, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmOnlineTutorialVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOnlineTutorialVideo.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' wp_ProcessInfo shows its own error box, so this Catch only sees failures outside the
            ' launch itself.
            wp_ProcessInfo("http://www.productsite.example/EQMS/Video/Index.htm")
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Back Up"
    ''' <summary>
    ''' Entry point for an interactive backup. When the stored BackupPath folder exists, it backs up
    ''' at once and returns True. Otherwise it asks to pick a folder, stores the choice in two
    ''' SystemSettingsChild rows and in BasCommon.BackupPath, then backs up. A cancelled dialog
    ''' returns an empty path, which warns and returns False. Declining the first prompt, backing up
    ''' after choosing a path, or an exception all reach End Function without a Return, so the
    ''' result is the default False.
    ''' </summary>
    Private Function wp_BackUp() As Boolean
        Try
            Dim lsSql As String
            Dim lsPath As String

            lsPath = BasCommon.BackupPath
            If Not Directory.Exists(lsPath) Then
                If MessageBox.Show("Backup path not set." & vbNewLine & "To continue with backup please select a Backup Path" & vbNewLine & vbNewLine & "Do you wish to continue ?", "Backup path not defined", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    lsPath = wp_ShowBackupDialog()
                    If lsPath <> "" Then

                        ' Switches on the backup flag row, so the settings show backup as enabled
                        ' alongside the path written next.
                        lsSql = "UPDATE SystemSettingsChild " & _
                                " SET sscYesNo1 = " & ClsValueParser.BooleanValue(True) & "" & _
                                " WHERE sspID = " & modLogin.eSystemSettingsParent.Backup & ""
                        clsDataStore.Access.UpdateStatement(lsSql)

                        ' Single quotes in the folder path are doubled so the path can sit inside
                        ' the SQL string literal; for example, a path ending in Q'1 is stored as
                        ' Q''1.
                        lsSql = "UPDATE SystemSettingsChild " & _
                                 "SET sscText1 = '" & lsPath.Replace("'", "''") & "' " & _
                                 "WHERE sspID = " & modLogin.eSystemSettingsParent.BackupPath & ""
                        clsDataStore.Access.UpdateStatement(lsSql)

                        ' Updating the cached path lets later backups in this session take the
                        ' direct branch without prompting again.
                        BasCommon.BackupPath = lsPath
                        wp_BackUp(lsPath)
                    Else
                        MsgBox("Please set the Backup Path.", MsgBoxStyle.Exclamation, "Invalid Folder Selection")
                        Return False
                    End If
                End If
            Else
                wp_BackUp(lsPath)
                Return True
            End If
            lsPath = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
    ''' <summary>
    ''' Zips the files of the DB folder beside the configured database path into a .bup archive. The
    ''' archive goes into a month subfolder of BackupPath, created on demand. Its name carries the
    ''' current short date and long time with separators made file-safe. Failures are shown in a
    ''' message box and not passed back to the caller.
    ''' </summary>
    Private Sub wp_BackUp(ByVal BackupPath As String)
        Try
            Dim lsDD As String
            Dim lsmm As String
            Dim lsDatabasePath As String
            Dim lsBakFile As String

            lsDD = DateTime.Now.ToShortDateString()
            lsmm = DateTime.Now.ToLongTimeString()
            ' The source folder comes from the INI-configured database path plus \DB, independent
            ' of the BackupPath argument.
            lsDatabasePath = modConnection.wf_ReadINI_DBPath() & "\DB"

            Dim zip As New ZipHelper
            ' The MMMM/yy format gives the full month name and a two-digit year. The slash is
            ' replaced so the result stays a single folder name, such as <MonthName>-24 for year
            ' 24.
            BackupPath = BackupPath & "\" & Format(DateTime.Today, "MMMM/yy").Replace("/", "-")
            If wp_CheckDirectory(BackupPath) = False Then
                wp_CreateDirectory(BackupPath)
            End If

            ' The date and time text follow the current culture. Slashes and colons are swapped
            ' for underscores because Windows file names cannot contain them; for example,
            ' 10:15:30 AM becomes 10_15_30 AM.
            lsDD = lsDD.Replace("/", "_")
            lsmm = lsmm.Replace(":", "_")

            lsBakFile = BackupPath & "\EQMS_Data_" & lsDD & "_" & lsmm & ".bup"
            wp_CheckValidFileName(lsBakFile, lsBakFile)

            ' Everything matching *.* in the database folder is added to the archive named by
            ' lsBakFile.
            zip.AddFilesToZip(lsBakFile, lsDatabasePath, "*.*", True, "")
            MsgBox("Backup done Successfully ! " & vbNewLine & "File Name: " & lsBakFile, MsgBoxStyle.Information, "Backup Successful")
            lsDD = Nothing
            lsmm = Nothing
            lsBakFile = Nothing
            BackupPath = Nothing
            zip = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Directory.Exists returns False rather than throwing for invalid or inaccessible paths, so
    ''' the result is normally decided before the Catch.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Try
            If Not Directory.Exists(FilePath) Then
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
    ''' <summary>
    ''' Opens a document or URL through the shell and asks for a maximized window. The launch goes
    ''' through the shared Process.Start with myPsi; myProcess only holds the start info and is
    ''' disposed afterwards.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim myProcess As New Process()
            Dim myPsi As New ProcessStartInfo()
            myPsi.FileName = ProcessName
            ' UseShellExecute lets a URL or document path open in its associated program instead
            ' of being run as an executable.
            myPsi.UseShellExecute = True
            myPsi.WindowStyle = ProcessWindowStyle.Maximized
            myProcess.StartInfo = myPsi
            Diagnostics.Process.Start(myPsi)
            myProcess.Dispose()
            myPsi = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the chosen folder, or an empty string when the dialog is cancelled or nothing is
    ''' picked; wp_BackUp() treats the empty string as no selection.
    ''' </summary>
    Private Function wp_ShowBackupDialog() As String
        Using lfolderDlg As New FolderBrowserDialog
            lfolderDlg.ShowDialog()
            Return lfolderDlg.SelectedPath
        End Using
    End Function
    ''' <summary>
    ''' The result reaches the caller through the ByRef NewFileName, which receives OldFileName. The
    ''' function's own return value is always an empty string.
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
#End Region

#Region "Verify Database Version"
    ''' <summary>
    ''' Reads the highest DataVersion id and returns True only when it equals 6. An empty result
    ''' table or an exception reaches End Function without a Return, so the result is False.
    ''' </summary>
    Private Function wf_IsValidDataVersion() As Boolean
        ' --- Verify the database version
        Dim lrsDataV As New DataTable
        Dim lsSql As String
        Try
            lsSql = "SELECT MAX(davID) AS MAXDavID FROM DataVersion"
            Call clsDataStore.Access.FillStatement_Temp(lsSql, lrsDataV)
            If lrsDataV.Rows.Count > 0 Then
                If 6 = lrsDataV.Rows(0).Item("MAXDavID") Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            lrsDataV = Nothing
            lsSql = Nothing
        End Try
    End Function
#End Region

#Region "Zap"
    ''' <summary>
    ''' Deletes all rows from 32 business tables, keeping employees with empID up to 1 and profiles
    ''' and profile rights with ProfID up to 1. It then empties and recreates the document folder
    ''' under DMSPath. Each delete runs on its own, so a failure stops the loop partway and leaves
    ''' the earlier tables emptied. The error is then shown and the folder step is skipped.
    ''' </summary>
    Private Sub wp_Zap()
        Try
            Dim i As Integer
            ' The upper bound 31 gives 32 slots. A new table needs a higher bound, or its
            ' assignment throws IndexOutOfRangeException.
            Dim arrsQueryList(31) As String
            arrsQueryList(0) = "DELETE * FROM ColdCall"
            arrsQueryList(1) = "DELETE * FROM ColdCallFollowup"
            arrsQueryList(2) = "DELETE * FROM Customer"
            arrsQueryList(3) = "DELETE * FROM CustomerContacts"
            arrsQueryList(4) = "DELETE * FROM CustomerImpDates"
            arrsQueryList(5) = "DELETE * FROM Employee WHERE empID>1"
            arrsQueryList(6) = "DELETE * FROM Enquiry"
            arrsQueryList(7) = "DELETE * FROM EnquiryAttachment"
            arrsQueryList(8) = "DELETE * FROM EnquiryLink"
            arrsQueryList(9) = "DELETE * FROM EnquiryProduct"
            arrsQueryList(10) = "DELETE * FROM EnquiryReassignHistory"
            arrsQueryList(11) = "DELETE * FROM EnquiryTentativeClosureHistory"
            arrsQueryList(12) = "DELETE * FROM Followup"
            arrsQueryList(13) = "DELETE * FROM Product"
            arrsQueryList(14) = "DELETE * FROM ProductAttachment"
            arrsQueryList(15) = "DELETE * FROM ProductLink"
            arrsQueryList(16) = "DELETE * FROM ProductOffer"
            arrsQueryList(17) = "DELETE * FROM Promotion"
            arrsQueryList(18) = "DELETE * FROM PromotionProduct"
            arrsQueryList(19) = "DELETE * FROM QuotationDetails"
            arrsQueryList(20) = "DELETE * FROM QuotationHeader"
            arrsQueryList(21) = "DELETE * FROM QuotationTax"
            arrsQueryList(22) = "DELETE * FROM QuotationTerms"
            arrsQueryList(23) = "DELETE * FROM Tax"
            arrsQueryList(24) = "DELETE * FROM Team"
            arrsQueryList(25) = "DELETE * FROM TeamEmployee"
            arrsQueryList(26) = "DELETE * FROM UsrChild"
            arrsQueryList(27) = "DELETE * FROM Profile WHERE ProfID > 1"
            arrsQueryList(28) = "DELETE * FROM ProfileRights WHERE ProfID > 1"
            arrsQueryList(29) = "DELETE * FROM OrderProduct"
            arrsQueryList(30) = "DELETE * FROM AdhocTeam"
            arrsQueryList(31) = "DELETE * FROM AdhocEmployee"

            For i = 0 To arrsQueryList.Length - 1

                clsDataStore.Access.DeleteStatement(arrsQueryList(i))
            Next
            ' A recursive delete followed by CreateDirectory always leaves an empty document
            ' folder, whether or not it existed before.
            If Directory.Exists(BasCommon.DMSPath & "\EQMS_DMS") Then Directory.Delete((BasCommon.DMSPath & "\EQMS_DMS"), True)
            Directory.CreateDirectory(BasCommon.DMSPath & "\EQMS_DMS")

            MsgBox("Database Zapped Successfully.", MsgBoxStyle.Information, "Database Maintainence Complete")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Reminder"
    ''' <summary>
    ''' Either shows due follow-ups or schedules the next check. With due follow-ups, it opens
    ''' frmReminder (or restores and focuses the one already open) and stops the timer. Otherwise it
    ''' finds the current employee's soonest pending reminder later today and sets tmrReminder to
    ''' fire at that moment. A non-positive gap falls back to 7200000 ms, which is two hours. Any
    ''' failure disables the timer and shows the message.
    ''' </summary>
    Private Sub wp_ShowReminder()
        Dim ldTimeNow As Date
        ' Converting the short time string back with CDate drops the seconds and the date part,
        ' leaving only hours and minutes. The reminder value read below is also time-only, so
        ' DateDiff compares two times of day.
        ldTimeNow = CDate(Now.ToShortTimeString)
        Dim ldTimeReminder As DateTime
        Dim llTimeDiff As Long = 0
        Dim objCB_DBQuery As New ClsConditionBuilder
        Dim lsSQL As String
        Try
            If wp_FollowupCount() > 0 Then
                If IsNothing(ObjectForm.ObjFrmReminder) = True Then
                    ObjectForm.ObjFrmReminder = New frmReminder()
                    ObjectForm.ObjFrmReminder.Show()
                    tmrReminder.Enabled = False
                Else
                    ObjectForm.ObjFrmReminder.Focus()
                    ObjectForm.ObjFrmReminder.WindowState = FormWindowState.Normal
                End If
            Else


                ' Stops the timer before the query, so it is re-armed only after a new interval
                ' has been worked out.
                tmrReminder.Enabled = False
                lsSQL = "SELECT top 1 " & ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmm, ":") & " as RemindMeOn " & _
                         " FROM Enquiry "
                objCB_DBQuery.BaseQuery = lsSQL
                ' Only reminders dated today whose time is after now qualify. With the ORDER BY
                ' below, TOP 1 then picks the soonest one.
                objCB_DBQuery.Add(ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.DateType, Now.ToShortTimeString, Nothing, False)
                objCB_DBQuery.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
                objCB_DBQuery.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
                objCB_DBQuery.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, Nothing, True)
                objCB_DBQuery.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eEnum.clsPSM_enqStatus_syscID.Pending, Nothing, True)

                lsSQL = objCB_DBQuery.GetQuery & " ORDER BY Enquiry.enqRemindOn"
                ldTimeReminder = CDate(clsDataStore.Access.GetSingleValue(lsSQL))
                ' Worked example: at 10:15 with a reminder at 10:45, DateDiff gives 1800 seconds.
                llTimeDiff = DateDiff(DateInterval.Second, ldTimeNow, ldTimeReminder)
                If llTimeDiff <= 0 Then
                    tmrReminder.Interval = 7200000
                Else
                    ' Timer.Interval is in milliseconds and must fit an Integer, so 1800 seconds
                    ' becomes 1800000.
                    tmrReminder.Interval = CInt((llTimeDiff * 1000))
                End If
                tmrReminder.Enabled = True
            End If
        Catch ex As Exception
            tmrReminder.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Counts the current employee's pending enquiries whose reminder is due: those dated today at
    ''' or before now, plus those dated before today. Two condition builders produce the two groups,
    ''' which are joined with OR after a single SELECT Count(*). On error, the message is shown and
    ''' the function returns 0, which sends wp_ShowReminder into its scheduling branch.
    ''' </summary>
    Private Function wp_FollowupCount() As Long
        Dim llCount As Long = 0
        Dim objCB_DBQuery As New ClsConditionBuilder
        Dim lsSQL1 As String
        Dim lsSql2 As String
        Dim lsSql3 As String

        Dim lsSQL As String
        Try
            ' The opening parenthesis here is closed in the concatenation below. Both builders
            ' start from an empty base query, so their output can be spliced inside the
            ' parentheses.
            lsSQL1 = "SELECT Count(*) AS Total FROM Enquiry WHERE ("
            lsSql2 = String.Empty
            objCB_DBQuery.BaseQuery = lsSql2
            ' Format with HH:mm:ss gives a 24-hour time such as 14:05:09, matching the hhmmss
            ' formatting applied to the column.
            objCB_DBQuery.Add(ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.TimeType, Format(Now, "HH:mm:ss"), Nothing, False)
            objCB_DBQuery.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
            objCB_DBQuery.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
            objCB_DBQuery.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, Nothing, True)
            objCB_DBQuery.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eEnum.clsPSM_enqStatus_syscID.Pending, Nothing, True)
            lsSql2 = objCB_DBQuery.GetQuery
            ' A fresh builder keeps the second group from inheriting the conditions added for the
            ' first.
            objCB_DBQuery = New ClsConditionBuilder
            lsSql3 = String.Empty
            objCB_DBQuery.BaseQuery = lsSql3
            objCB_DBQuery.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.LesserThan, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
            objCB_DBQuery.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
            objCB_DBQuery.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, Nothing, True)
            objCB_DBQuery.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, eEnum.clsPSM_enqStatus_syscID.Pending, Nothing, True)
            lsSql3 = objCB_DBQuery.GetQuery

            ' Produces SELECT Count(*) AS Total FROM Enquiry WHERE (<today and due>) OR (<earlier
            ' days>).
            lsSQL = lsSQL1 & lsSql2 & ") OR (" & lsSql3 & ")"

            llCount = CLng(clsDataStore.Access.GetSingleValue(lsSQL))
            Return llCount

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
#End Region

#Region "Exit"
    ''' <summary>
    ''' Application.Exit raises Closing again (under Mono without end), and Closing calls this, so
    ''' wb_Exiting lets it run once.
    ''' </summary>
    Private wb_Exiting As Boolean
    ''' <summary>
    ''' Shutdown routine. Unless the install uses license type 3 or the SS edition, it checks
    ''' whether the user's profile may view the backup feature and, if so, offers a backup with No
    ''' as the default. It then removes the temporary document folder under C:\Temp. It may also
    ''' open a product web page for license types 0 and 1, or for an expired type 4 license, on
    ''' MyEdition. Finally it calls Application.Exit.
    ''' </summary>
    Private Sub wp_Exit()
        ' Setting wb_Exiting before any prompt makes a Closing event raised during the backup
        ' dialog, or by Application.Exit, return here immediately.
        If wb_Exiting Then Exit Sub
        wb_Exiting = True
        Dim rand As System.Random = New System.Random
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim lsSQL As String
            Dim lbr_CheckForBackup As Boolean
            Dim RandomHits As Integer

            ' The empty Then branch means license type 3 and the SS edition skip the backup offer.
            ' wp_StartMigration uses the same test to choose the SQL migration module.
            If ((modLogin.lg_LicenseType = 3) Or _
                (modLogin.lg_Edition = modConstant.eEdition.SS)) Then

            Else
                lsSQL = "SELECT prCanView FROM ProfileRights WHERE modID=" & modConstant.FeatureKey.BackUp & _
                                        " AND ProfID=" & ObjectForm.gl_ProfileID

                ' The backup feature's prCanView right in the user's profile decides whether the
                ' offer is shown.
                lbr_CheckForBackup = CBool(clsDataStore.Access.GetSingleValue(lsSQL))
                If lbr_CheckForBackup = True Then
                    If MessageBox.Show("Do you wish to take backup now ?", "Backup Reminder", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        wp_BackUp()
                    End If
                End If
            End If

            ' The folder delete has its own Try, so a failure there does not stop the rest of the
            ' exit sequence.
            Try
                If Directory.Exists("C:\Temp\EQMS_DMS") Then
                    Directory.Delete("C:\Temp\EQMS_DMS", True)
                End If
            Catch exT As Exception
                If Err.Number <> 57 Then
                    MsgBox(exT.Message, MsgBoxStyle.Critical, "EQMS")
                End If
            End Try


            If (modLogin.lg_LicenseType = 0) Or _
                (modLogin.lg_LicenseType = 1) Then
                ' Random.Next(1, 4) returns 1, 2 or 3 because the upper bound is exclusive. A page
                ' opens only when its clsPSM_Random member equals that roll.
                RandomHits = rand.Next(1, 4)
                Select Case modLogin.lg_Edition
                    Case modConstant.eEdition.MyEdition
                        Select Case RandomHits
                            Case clsPSM_Random.Galbetia_Ecommerce_Site
                                wp_ProcessInfo("http://www.productsite.example/index.htm?Source=EQMS_MyEdition_Exe")
                            Case clsPSM_Random.EQMS_Product_Page
                                wp_ProcessInfo("http://www.productsite.example/EQMS/index.htm?Source=EQMS_MyEdition_Exe")
                            Case clsPSM_Random.Software_Products_Page
                                wp_ProcessInfo("http://www.productsite.example/software_products/index.htm?Source=EQMS_MyEdition_Exe")
                        End Select
                End Select
            End If

            ' Type 4 licenses open a page only once BasCommon.og_License reports expiry, and those
            ' links carry the _Exp source tag.
            If modLogin.lg_LicenseType = 4 Then

                If BasCommon.og_License.IsExpired() = True Then
                    RandomHits = rand.Next(1, 4)
                    Select Case modLogin.lg_Edition
                        Case modConstant.eEdition.MyEdition
                            Select Case RandomHits
                                Case clsPSM_Random.Galbetia_Ecommerce_Site
                                    wp_ProcessInfo("http://www.productsite.example/index.htm?Source=EQMS_MyEdition_Exe_Exp")
                                Case clsPSM_Random.EQMS_Product_Page
                                    wp_ProcessInfo("http://www.productsite.example/EQMS/index.htm?Source=EQMS_MyEdition_Exe_Exp")
                                Case clsPSM_Random.Software_Products_Page
                                    wp_ProcessInfo("http://www.productsite.example/software_products/index.htm?Source=EQMS_MyEdition_Exe_Exp")
                            End Select
                    End Select
                End If
            End If
            ' Application.Exit closes all forms and so raises Closing on this form again;
            ' wb_Exiting makes that nested call return at once.
            Application.Exit()
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Private Data Version"
    ''' <summary>
    ''' Routes a migration to the target version: license type 3 or the SS edition use
    ''' modSQLDataVersion, and all others use modDataVersion. Errors are shown here instead of
    ''' propagating, so callers continue and reset their cursor.
    ''' </summary>
    Private Sub wp_StartMigration(ByVal Dataversion As Integer)
        Try
            If ((modLogin.lg_LicenseType = 3) Or _
                 (modLogin.lg_Edition = modConstant.eEdition.SS)) Then
                modSQLDataVersion.wf_DataVersion(Dataversion)
            Else
                modDataVersion.wf_DataVersion(Dataversion)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Menu Strip Item / Organization / Parameter"
    ''' <summary>
    ''' Keeps a single Parameter window through ObjectForm.ObjFrmParameter. On first use it is
    ''' created as an MDI child of this form; after that it is maximized and focused.
    ''' </summary>
    Private Sub tsmOrg_Parameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Parameter.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) = True Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = Me
                ObjectForm.ObjFrmParameter.Show()
            Else
                ObjectForm.ObjFrmParameter.WindowState = FormWindowState.Maximized
                ObjectForm.ObjFrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Same single-instance pattern for the Product window, held in ObjectForm.ObjFrmProduct; here
    ''' focus is given before maximizing.
    ''' </summary>
    Private Sub tsmOrg_Product_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Product.Click
        Try
            If IsNothing(ObjectForm.ObjFrmProduct) = True Then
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
#End Region

End Class
