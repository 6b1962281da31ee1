' Menu handlers for the main MDI window open child forms, back up and restore the document folder
' as .bup archives, check the data version and follow-up count against the database, and enable
' menu items by profile. Most handlers keep one instance per child form in a form-level field and
' reuse that instance while the field is set. wp_CheckViewRights first disables a fixed list of
' menu items and then enables each item whose module row in ProfileRights allows viewing, so its
' result depends on gl_ProfileID being set beforehand. The backup zips DMSPath\EQMS_DMS into a
' monthly subfolder of a given path, and the restore replaces that folder from an archive through
' a temporary folder. Each method catches its own exceptions and reports them in a message box
' titled Application_Name, so none of them raises to its caller.
Option Explicit On
Imports System.Data
Imports System.IO
Imports System.Security
Imports GalbetiaWinCP
Imports System.Windows.Forms.DockStyle
Imports System.Drawing

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Enquiry Management "

    ''' <summary>
    ''' Opens the new-enquiry form as an MDI child, creating it only while ObjFrmNewEnquiry is
    ''' Nothing; if the field still refers to a form, that form is maximized and focused instead of
    ''' a second copy being opened.
    ''' </summary>
    Private Sub tsmOrg_Enquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Enquiry.Click
        Try
            If IsNothing(ObjFrmNewEnquiry) Then
                ObjFrmNewEnquiry = New frmNewEnquiry
                ' MdiParent is set before Show so the form opens inside the main window rather
                ' than as a separate top-level window.
                ObjFrmNewEnquiry.MdiParent = Me
                ObjFrmNewEnquiry.Show()
            Else
                ObjFrmNewEnquiry.WindowState = FormWindowState.Maximized
                ObjFrmNewEnquiry.Focus()
            End If
        Catch ex As Exception
            ' Any failure, for example one raised by the child form's constructor or Load, is
            ' shown to the user and not passed on, so the menu click never throws.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try

    End Sub
    ''' <summary>
    ''' Same single-instance pattern as the enquiry handler, with the open form held in
    ''' ObjFrmFollowUp.
    ''' </summary>
    Private Sub tsmOrg_Followup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Followup.Click
        Try
            If IsNothing(ObjFrmFollowUp) Then
                ObjFrmFollowUp = New frmFollowUp
                ObjFrmFollowUp.MdiParent = Me
                ' LoadFolloup is assigned before Show, so the value is already in place when the
                ' form's Load event runs on its first display.
                ObjFrmFollowUp.LoadFolloup = 10
                ObjFrmFollowUp.Show()
            Else
                ' When the form already exists, LoadFolloup is not assigned again; the open form
                ' keeps whatever state it had.
                ObjFrmFollowUp.Focus()
                ObjFrmFollowUp.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the handlers around it, this one keeps no form-level field, so each click creates and
    ''' shows another status form.
    ''' </summary>
    Private Sub tsmOrg_EnquiryStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_EnquiryStatus.Click
        Try
            Dim ObjFrmEnquiryClosure As New frmEnquiryStatus
            ObjFrmEnquiryClosure.MdiParent = Me
            ' As with the follow-up form, LoadClosure is assigned before Show so it is set by the
            ' time the form loads.
            ObjFrmEnquiryClosure.LoadClosure = 11
            ObjFrmEnquiryClosure.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try
    End Sub
#End Region

#Region "Organisation"

#Region "Basic setup"

    ''' <summary>
    ''' Single-instance opener for the parameter form, held in ObjFrmParameter; an open instance is
    ''' maximized and focused.
    ''' </summary>
    Private Sub tsmOrg_Parameter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Parameter.Click
        Try
            If IsNothing(ObjFrmParameter) Then
                ObjFrmParameter = New frmParameter
                ObjFrmParameter.MdiParent = Me
                ObjFrmParameter.Show()
            Else
                ObjFrmParameter.WindowState = FormWindowState.Maximized
                ObjFrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try
    End Sub
#End Region

#Region "Product"
    ''' <summary>
    ''' Single-instance opener for the product form; an existing instance is focused and then
    ''' maximized.
    ''' </summary>
    Private Sub tsmOrg_Product_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Product.Click
        Try
            If IsNothing(ObjFrmProduct) Then
                ObjFrmProduct = New frmProduct
                ObjFrmProduct.MdiParent = Me
                ObjFrmProduct.Show()
            Else
                ObjFrmProduct.Focus()
                ObjFrmProduct.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try
    End Sub
#End Region

#Region "Customer"

    ''' <summary>
    ''' Same pattern for the customer form, reusing the instance in ObjFrmCustomer while it is set.
    ''' </summary>
    Private Sub tsmOrg_Customer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmOrg_Customer.Click
        Try
            If IsNothing(ObjFrmCustomer) Then
                ObjFrmCustomer = New frmCustomer
                ObjFrmCustomer.MdiParent = Me
                ObjFrmCustomer.Show()
            Else
                ObjFrmCustomer.Focus()
                ObjFrmCustomer.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try
    End Sub

#End Region

#Region "Tool Menu"

    ''' <summary>
    ''' Zips the EQMS_DMS folder under DMSPath into a timestamped .bup file inside a monthly
    ''' subfolder of BackupPath. The parameter is ByVal and shadows the form-level field of the same
    ''' name, so the changes made to it here never reach the field that the restore dialog opens in.
    ''' </summary>
    Private Sub wp_DMSBackup(ByVal BackupPath As String)
        Try
            Dim BackupDate As String
            Dim BackupTime As String
            Dim DirPath As String
            Dim FilePath As String
            Dim zh As KellermanSoftware.SharpZipWrapper.ZipHelper
            ' Date and time come from the current culture's short date and long time formats, so
            ' the separators they contain vary by machine; the replacements below only handle
            ' slashes and colons.
            BackupDate = DateTime.Now.ToShortDateString
            BackupTime = DateTime.Now.ToLongTimeString
            DirPath = DMSPath & "\EQMS_DMS"
            zh = New KellermanSoftware.SharpZipWrapper.ZipHelper
            ' The "MMMM/yy" format gives the full month name, a separator and a two-digit year;
            ' the slash becomes a hyphen so the folder name holds no path separator, and every
            ' backup made in the same month lands in the same folder.
            BackupPath = BackupPath & "\" & Microsoft.VisualBasic.Format(Date.Today, "MMMM/yy").Replace("/", "-")
            ' The monthly folder is created only when it is missing, so later backups in the month
            ' reuse it.
            If Not wp_CheckDirectory(BackupPath) Then
                wp_CreateDirectory(BackupPath)
            End If
            ' Slashes and colons are not allowed in Windows file names, so they become
            ' underscores; a time shown as 14:05:09 turns into 14_05_09, giving a name like
            ' EQMS_DMS_<date>_14_05_09.bup, and backups taken in different seconds get different
            ' names.
            BackupDate = BackupDate.Replace("/", "_")
            BackupTime = BackupTime.Replace(":", "_")
            FilePath = BackupPath & "\EQMS_DMS_" & BackupDate & "_" & BackupTime & ".bup"
            ' The result comes back through the ByRef second argument, which here is the same
            ' variable passed as both the old and the new name.
            wp_CheckValidFileName(FilePath, FilePath)
            ' Everything matching *.* under DirPath is written into the archive at FilePath.
            zh.AddFilesToZip(FilePath, DirPath, "*.*", True, "")
            ' This message is reached only when the zip call returned normally; a failure jumps to
            ' the Catch block and no success message appears.
            MsgBox("Backup done Successfully ! " & vbNewLine & "File Name: " & FilePath, MsgBoxStyle.Information, "Backup Successful")
            BackupDate = Nothing
            BackupTime = Nothing
            FilePath = Nothing
            BackupPath = Nothing
            zh = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try

    End Sub
#Disable Warning IDE0051 ' Remove unused private members
    ''' <summary>
    ''' Returns True only when the folder exists; if the check throws, the function returns the
    ''' Boolean default False after the message box.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
#Enable Warning IDE0051 ' Remove unused private members
        Try
            If Directory.Exists(FilePath) Then
                wp_CheckDirectory = True
            Else
                wp_CheckDirectory = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try
    End Function
#Disable Warning IDE0051 ' Remove unused private members
    ''' <summary>
    ''' The function's own return value is the empty string set on the first line; the value a
    ''' caller uses is the one written to the ByRef NewFileName, which wp_DMSBackup reads back into
    ''' FilePath.
    ''' </summary>
    Private Function wp_CheckValidFileName(ByVal OldFileName As String, ByRef NewFileName As String) As String
#Enable Warning IDE0051 ' Remove unused private members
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try
    End Function
    ''' <summary>
    ''' Replaces the document store with the contents of a .bup archive the user picks. The existing
    ''' folder is removed and replaced, so files that are not in the archive do not survive the restore.
    ''' </summary>
    Private Sub wp_DMS_Restore()
        Try
            ' Lets the user pick the archive to restore, filtered to .bup files.
            Dim open As New OpenFileDialog
            open.RestoreDirectory = True
            ' BackupPath here is the form-level field, not the parameter of wp_DMSBackup.
            open.InitialDirectory = BackupPath
            open.Filter = "Galbetia Bup Files(*.bup)|*.bup"
            ' The dialog result is not read; cancelling leaves FileName empty, which the check
            ' below treats as nothing to restore.
            open.ShowDialog()
            If open.FileName = "" Then
                Exit Sub
            End If
            Dim zh As KellermanSoftware.SharpZipWrapper.ZipHelper
            zh = New KellermanSoftware.SharpZipWrapper.ZipHelper
            Dim strZipfilename As String = open.FileName
            ' The archive is extracted into a separate folder first, so the existing documents
            ' are only removed once extraction has succeeded.
            Dim tmpRestoreDir As String = DMSPath & "\EQMS_DMS_Restore"
            ' A temporary folder left behind by an earlier failed extraction is removed first so
            ' files from the new archive are not mixed with old ones.
            If Directory.Exists(tmpRestoreDir) Then Directory.Delete(tmpRestoreDir, True)
            Directory.CreateDirectory(tmpRestoreDir)
            ' If extraction throws, control goes to the outer Catch before EQMS_DMS is touched, so
            ' the current documents stay in place and the temporary folder is left for the next
            ' restore to clear.
            zh.ExtractFilesFromZip(strZipfilename, tmpRestoreDir, "")
            ' Directory.Delete with recursive True removes the folder and everything in it.
            If Directory.Exists(DMSPath & "\EQMS_DMS") Then Directory.Delete(DMSPath & "\EQMS_DMS", True)
            ' Directory.Move fails when the destination already exists, which is why the live
            ' folder is deleted just before; after the move the temporary folder name no longer
            ' exists.
            Directory.Move(tmpRestoreDir, DMSPath & "\EQMS_DMS")
            MsgBox("File restoration successful. ", MsgBoxStyle.Information, "Restoration Successful")
            Try
                zh = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Returns True only when the highest davID in DataVersion equals EQMSDataVersion; for example
    ''' "12" against a maximum of 12 gives True and against 11 gives False. With no row, or after an
    ''' exception, the Boolean default False is returned.
    ''' </summary>
    Private Function wf_IsValidDataVersion() As Boolean
        Dim dt As New DataTable
        Dim tmpSelectQry As String

        Try
            tmpSelectQry = "SELECT MAX(davID) AS MAXDavID FROM DataVersion"
            ' FillStatement_Temp fills the DataTable passed in rather than returning a new one.
            clsDataStore.Access.FillStatement_Temp(tmpSelectQry, dt)
            If dt.Rows.Count > 0 Then
                ' EQMSDataVersion is converted with CInt, so a non-numeric value throws, is
                ' reported, and the function returns False.
                If CInt(EQMSDataVersion) = dt.Rows(0).Item("MAXDavID") Then
                    wf_IsValidDataVersion = True
                Else
                    wf_IsValidDataVersion = False
                    Exit Function
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        Finally
            dt = Nothing
            tmpSelectQry = Nothing
        End Try
    End Function
#Disable Warning IDE0051 ' Remove unused private members
    ''' <summary>
    ''' Counts the current employee's enquiries whose reminders are due: reminders set for today at
    ''' or before the current time, plus reminders from any earlier day. Both groups also require
    ''' the reminder flag, empID equal to gl_EmpID and status enuEnquiryStatus.Nisy. On any failure
    ''' the 0 set on the first line is returned.
    ''' </summary>
    Private Function wp_FollowupCount() As Long
#Enable Warning IDE0051 ' Remove unused private members
        wp_FollowupCount = 0 : Dim CB As New ClsConditionBuilder
        Dim FirstQry, NormalBaseQry, OverDueBaseQry, TotalQry As String
        Try
            ' FirstQry leaves a parenthesis open; the first group's conditions fill it and
            ' TotalQry closes it before adding the second group.
            FirstQry = "SELECT Count(*) AS Total FROM Enquiry WHERE ("
            NormalBaseQry = String.Empty
            ' The builder starts from an empty base query, so its output is placed between the
            ' parentheses opened by FirstQry.
            CB.BaseQuery = NormalBaseQry
            ' The time part of enqRemindOn is compared as HH:mm:ss text with the current time, and
            ' the next line limits it to today. At 10:30:00, a reminder for today at 09:15:00
            ' matches, while one for today at 11:00:00 does not match yet.
            CB.Add(ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.TimeType, Microsoft.VisualBasic.Format(Now(), "HH:mm:ss"), Nothing, False)
            CB.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
            CB.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
            CB.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            CB.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, enuEnquiryStatus.Nisy, Nothing, True)
            NormalBaseQry = CB.GetQuery()


            ' A fresh builder keeps the first group's conditions out of the second group.
            CB = New ClsConditionBuilder
            OverDueBaseQry = String.Empty
            CB.BaseQuery = OverDueBaseQry
            ' The overdue group has no time test, so any reminder dated before today counts at any
            ' time of day; a reminder for yesterday at 23:00 is included all day today.
            CB.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.LesserThan, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
            CB.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
            CB.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            CB.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, enuEnquiryStatus.Nisy, Nothing, True)
            OverDueBaseQry = CB.GetQuery()
            ' The result has the form SELECT Count(*) AS Total FROM Enquiry WHERE (<due today>) OR
            ' (<overdue>); since both groups sit in one WHERE, a row matching either is counted
            ' once.
            TotalQry = FirstQry & NormalBaseQry & ") OR (" & OverDueBaseQry & ")"
            ' The single value is converted with CLng; if the query or the conversion throws, the
            ' error is shown and the function keeps its initial 0.
            wp_FollowupCount = CLng(clsDataStore.Access.GetSingleValue(TotalQry))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try
    End Function

    ''' <summary>
    ''' Sets the Enabled state of the main menu items from the ProfileRights rows of gl_ProfileID,
    ''' one module ID per menu item.
    ''' </summary>
    Public Sub wp_CheckViewRights()
        Dim viewRights As Boolean
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim index As Integer = 0
        Dim modID As Long
        Dim SqlStr As String

        Try
            ' The items in this list are disabled first, so any of them without a row for the
            ' profile stays disabled and only a row with prCanView True enables it. Items matched
            ' below but absent from this list, such as tsmMy_Followup, tsmMy_Profile,
            ' tsmOrg_CreateDatabase and tsmimyUploadEnquiry, keep their previous state when no row
            ' exists. No case below enables tsmReportMenu or tsmMyReport.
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
            tsmOrg_Backup.Enabled = False
            tsmOrg_Restore.Enabled = False
            tsmOrg_Profile.Enabled = False
            tsmReportMenu.Enabled = False
            tsmMyReport.Enabled = False
            tsmMyEnquiry.Enabled = False
            tsmAdhocTeam.Enabled = False
            tsmChangePassword.Enabled = False
            tsmRegisteredTo.Enabled = False
            tsmOrg_AttachBackup.Enabled = False
            tsmOrg_AttachRestore.Enabled = False
            tsmOrg_Upload_Parameter.Enabled = False
            tsmOrg_EnquiryHistory.Enabled = False
            tsmOrg_SMS.Enabled = False
            tsmOrg_Email.Enabled = False
            tsmiforcelogout.Enabled = False
            tsmOrg_ControlPanel.Enabled = False
            tsmOrg_UpgradeDataVersion.Enabled = False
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
            tsmiTMRepDashboard.Enabled = False

            ' Returns one modID and view flag for each module row stored for the current profile.
            SqlStr = "SELECT modID, prCanView from ProfileRights " & _
                     "WHERE profID = " & gl_ProfileID

            dt = clsDataStore.Access.FillStatement(SqlStr)
            ' dr is the loop variable, but fields are read through index, which advances once per
            ' row at the bottom of the loop, so both refer to the same row.
            For Each dr In dt.Rows
                modID = CLng(dt.Rows(index).Item("modID")) 'module id
                ' prCanView is converted implicitly to Boolean; a value that cannot be converted
                ' throws, the loop ends, and the items already handled keep their new state while
                ' the rest stay as set above.
                viewRights = dt.Rows(index).Item("prCanView") ' rights for particular module

                ' Each case maps one module ID constant to one menu item, and an ID without a case
                ' is ignored. If a module appears in more than one row, the last row read decides
                ' its item's state.
                Select Case modID
                    Case Is = Enquiry_Parameter
                        If viewRights = True Then
                            tsmOrg_Parameter.Enabled = True
                        Else
                            tsmOrg_Parameter.Enabled = False
                        End If
                    Case Is = Enquiry_Employee
                        If viewRights = True Then
                            tsmOrg_Employee.Enabled = True
                        Else
                            tsmOrg_Employee.Enabled = False
                        End If
                    Case Is = Enquiry_Team
                        If viewRights = True Then
                            tsmOrg_Team.Enabled = True
                        Else
                            tsmOrg_Team.Enabled = False
                        End If
                    Case Is = Enquiry_Product
                        If viewRights = True Then
                            tsmOrg_Product.Enabled = True
                        Else
                            tsmOrg_Product.Enabled = False
                        End If
                    Case Is = Enquiry_Customer
                        If viewRights = True Then
                            tsmOrg_Customer.Enabled = True
                        Else
                            tsmOrg_Customer.Enabled = False
                        End If
                    Case Is = Enquiry_Tax
                        If viewRights = True Then
                            tsmOrg_Tax.Enabled = True
                        Else
                            tsmOrg_Tax.Enabled = False
                        End If
                    Case Is = Enquiry_NewEnquiry
                        If viewRights = True Then
                            tsmOrg_Enquiry.Enabled = True
                        Else
                            tsmOrg_Enquiry.Enabled = False
                        End If
                    Case Is = Enquiry_SelfEnquiry
                        If viewRights = True Then
                            tsmSelfEnquiry.Enabled = True
                        Else
                            tsmSelfEnquiry.Enabled = False
                        End If
                    Case Is = Enquiry_AssignEnquiry
                        If viewRights = True Then
                            tsmOrg_AssignEnquiry.Enabled = True
                        Else
                            tsmOrg_AssignEnquiry.Enabled = False
                        End If
                    Case Is = Enquiry_FollowUp
                        If viewRights = True Then
                            tsmOrg_Followup.Enabled = True
                        Else
                            tsmOrg_Followup.Enabled = False
                        End If
                    Case Is = Enquiry_Status
                        If viewRights = True Then
                            tsmOrg_EnquiryStatus.Enabled = True
                        Else
                            tsmOrg_EnquiryStatus.Enabled = False
                        End If
                    Case Is = Enquiry_ReAssignEnquiry
                        If viewRights = True Then
                            tsmOrg_ReAssignEnquiry.Enabled = True
                        Else
                            tsmOrg_ReAssignEnquiry.Enabled = False
                        End If
                    Case Is = Enquiry_ReOpenEnquiry
                        If viewRights = True Then
                            tsmOrg_ReOpenEnquiry.Enabled = True
                        Else
                            tsmOrg_ReOpenEnquiry.Enabled = False
                        End If
                    Case Is = Enquiry_Campaign
                        If viewRights = True Then
                            tsmPromotionCampaign.Enabled = True
                        Else
                            tsmPromotionCampaign.Enabled = False
                        End If
                    Case Is = Enquiry_Quotation
                        If viewRights = True Then
                            tsmiQuotation.Enabled = True
                        Else
                            tsmiQuotation.Enabled = False
                        End If
                    Case Is = SalesCycle_ColdCalling
                        If viewRights = True Then
                            tsmColdCall.Enabled = True
                        Else
                            tsmColdCall.Enabled = False
                        End If
                    Case Is = Enquiry_MyTeamEnquiry
                        If viewRights = True Then
                            tsmMyTeamEnquiry.Enabled = True
                        Else
                            tsmMyTeamEnquiry.Enabled = False
                        End If
                    Case Is = Enquiry_Upload_Product
                        If viewRights = True Then
                            tsmOrg_Upload_Product.Enabled = True
                        Else
                            tsmOrg_Upload_Product.Enabled = False
                        End If
                    Case Is = Enquiry_Upload_Customer
                        If viewRights = True Then
                            tsmOrg_Upload_Customer.Enabled = True
                        Else
                            tsmOrg_Upload_Customer.Enabled = False
                        End If
                    Case Is = Enquiry_Upload_Enquiry
                        If viewRights = True Then
                            tsmOrg_Upload_Enquiry.Enabled = True
                        Else
                            tsmOrg_Upload_Enquiry.Enabled = False
                        End If
                    Case Is = Enquiry_Upload_Parameter
                        If viewRights = True Then
                            tsmOrg_Upload_Parameter.Enabled = True
                        Else
                            tsmOrg_Upload_Parameter.Enabled = False
                        End If
                    Case Is = Enquiry_BackUp
                        If viewRights = True Then
                            tsmOrg_Backup.Enabled = True
                        Else
                            tsmOrg_Backup.Enabled = False
                        End If
                    Case Is = Enquiry_Restore
                        If viewRights = True Then
                            tsmOrg_Restore.Enabled = True
                        Else
                            tsmOrg_Restore.Enabled = False
                        End If
                    Case Is = Enquiry_AttachBackup
                        If viewRights = True Then
                            tsmOrg_AttachBackup.Enabled = True
                        Else
                            tsmOrg_AttachBackup.Enabled = False
                        End If
                    Case Is = Enquiry_AttachRestore
                        If viewRights = True Then
                            tsmOrg_AttachRestore.Enabled = True
                        Else
                            tsmOrg_AttachRestore.Enabled = False
                        End If
                    Case Is = Enquiry_Profile
                        If viewRights = True Then
                            tsmOrg_Profile.Enabled = True
                        Else
                            tsmOrg_Profile.Enabled = False
                        End If
                    Case Is = Enquiry_Report
                        If viewRights = True Then
                            tsmOrg_Report.Enabled = True
                        Else
                            tsmOrg_Report.Enabled = False
                        End If
                    Case Is = Enquiry_My_Reports
                        Dim varEdition As Long = lg_Edition
                        If viewRights = True Then
                            tsmMy_ReportsMain.Enabled = True
                        Else
                            tsmMy_ReportsMain.Enabled = False
                        End If
                    Case Is = Enquiry_My_MyReports
                        If viewRights = True Then
                            tsmMyEnquiry.Enabled = True
                        Else
                            tsmMyEnquiry.Enabled = False
                        End If
                    Case Is = Enquiry_My_AdhocTeamReports
                        If viewRights = True Then
                            tsmAdhocTeam.Enabled = True
                        Else
                            tsmAdhocTeam.Enabled = False
                        End If
                    Case Is = Enquiry_My_ChangePwd
                        If viewRights = True Then
                            tsmChangePassword.Enabled = True
                        Else
                            tsmChangePassword.Enabled = False
                        End If
                    Case Is = Enquiry_My_RegisteredUser
                        If viewRights = True Then
                            tsmRegisteredTo.Enabled = True
                        Else
                            tsmRegisteredTo.Enabled = False
                        End If
                    Case Is = Enquiry_EnquiryHistory
                        If viewRights = True Then
                            tsmOrg_EnquiryHistory.Enabled = True
                        Else
                            tsmOrg_EnquiryHistory.Enabled = False
                        End If
                    Case Is = Enquiry_SMS
                        If viewRights = True Then
                            tsmOrg_SMS.Enabled = True
                        Else
                            tsmOrg_SMS.Enabled = False
                        End If
                    Case Is = Enquiry_Email
                        If viewRights = True Then
                            tsmOrg_Email.Enabled = True
                        Else
                            tsmOrg_Email.Enabled = False
                        End If
                    ' From here on, several items, such as tsmMy_Followup and tsmMy_Closure, are
                    ' changed only when their module row exists, because the reset list above does
                    ' not include them.
                    Case Is = Enquiry_My_Followup
                        If viewRights = True Then
                            tsmMy_Followup.Enabled = True
                        Else
                            tsmMy_Followup.Enabled = False
                        End If
                    Case Is = Enquiry_My_Closure
                        If viewRights = True Then
                            tsmMy_Closure.Enabled = True
                        Else
                            tsmMy_Closure.Enabled = False
                        End If
                    Case Is = Enquiry_My_MIS
                        If viewRights = True Then
                            tsmMy_MIS.Enabled = True
                        Else
                            tsmMy_MIS.Enabled = False
                        End If
                    Case Is = Enquiry_My_EnquiryHistory
                        If viewRights = True Then
                            tsmMy_EnquiryHistory.Enabled = True
                        Else
                            tsmMy_EnquiryHistory.Enabled = False
                        End If
                    Case Is = Enquiry_My_Dashboard
                        If viewRights = True Then
                            tsmMy_Dashboard.Enabled = True
                        Else
                            tsmMy_Dashboard.Enabled = False
                        End If
                    Case Is = Enquiry_My_UtilitySMS
                        If viewRights = True Then
                            tsmMy_UtilitySMS.Enabled = True
                        Else
                            tsmMy_UtilitySMS.Enabled = False
                        End If
                    Case Is = Enquiry_My_UtilityEmail
                        If viewRights = True Then
                            tsmMy_UtilityEmail.Enabled = True
                        Else
                            tsmMy_UtilityEmail.Enabled = False
                        End If
                    Case Is = Enquiry_My_Profile
                        If viewRights = True Then
                            tsmMy_Profile.Enabled = True
                        Else
                            tsmMy_Profile.Enabled = False
                        End If
                    Case Is = Enquiry_TM_Closure
                        If viewRights = True Then
                            tsmTM_Closure.Enabled = True
                        Else
                            tsmTM_Closure.Enabled = False
                        End If
                    Case Is = Enquiry_TM_AssignEnquiry
                        If viewRights = True Then
                            tsmTM_AssignEnquiry.Enabled = True
                        Else
                            tsmTM_AssignEnquiry.Enabled = False
                        End If
                    Case Is = Enquiry_TM_ReAssignEnquiry
                        If viewRights = True Then
                            tsmTM_ReAssignEnquiry.Enabled = True
                        Else
                            tsmTM_ReAssignEnquiry.Enabled = False
                        End If
                    Case Is = Enquiry_TM_ReOpenEnquiry
                        If viewRights = True Then
                            tsmTM_ReOpenEnquiry.Enabled = True
                        Else
                            tsmTM_ReOpenEnquiry.Enabled = False
                        End If
                    Case Is = Enquiry_TM_TeamReport
                        If viewRights = True Then
                            tsmTM_TeamReport.Enabled = True
                        Else
                            tsmTM_TeamReport.Enabled = False
                        End If
                    Case Is = Enquiry_TM_TeamMIS
                        If viewRights = True Then
                            tsmTM_TeamMIS.Enabled = True
                        Else
                            tsmTM_TeamMIS.Enabled = False
                        End If
                    Case Is = Enquiry_TM_EnquiryHistory
                        If viewRights = True Then
                            tsmTM_EnquiryHistory.Enabled = True
                        Else
                            tsmTM_EnquiryHistory.Enabled = False
                        End If
                    Case Is = Enquiry_Adhoc_EnquiryHistory
                        If viewRights = True Then
                            tsmAdhoc_EnquiryHistory.Enabled = True
                        Else
                            tsmAdhoc_EnquiryHistory.Enabled = False
                        End If
                    Case Is = Enquiry_MIS
                        If viewRights = True Then
                            tsmOrg_MIS.Enabled = True
                        Else
                            tsmOrg_MIS.Enabled = False
                        End If
                    Case Is = Enquiry_ControlPanel
                        If viewRights = True Then
                            tsmOrg_ControlPanel.Enabled = True
                        Else
                            tsmOrg_ControlPanel.Enabled = False
                        End If
                    ' tsmOrg_CreateDatabase is also left out of the reset list, so without a row
                    ' it keeps its earlier Enabled state.
                    Case Is = Enquiry_CreateDatabase
                        If viewRights = True Then
                            tsmOrg_CreateDatabase.Enabled = True
                        Else
                            tsmOrg_CreateDatabase.Enabled = False
                        End If
                    Case Is = Enquiry_UpgradeDatabase
                        If viewRights = True Then
                            tsmOrg_UpgradeDataVersion.Enabled = True
                        Else
                            tsmOrg_UpgradeDataVersion.Enabled = False
                        End If
                    Case Is = Enquiry_TMRep_Dashboard
                        If viewRights = True Then
                            tsmiTMRepDashboard.Enabled = True
                        Else
                            tsmiTMRepDashboard.Enabled = False
                        End If
                    Case Is = Enquiry_My_UploadEnquiry
                        If viewRights = True Then
                            tsmimyUploadEnquiry.Enabled = True
                        Else
                            tsmimyUploadEnquiry.Enabled = False
                        End If
                    Case Is = Enquiry_My_MonthlyReport
                        If viewRights = True Then
                            tsmiMyMonthlyReport.Enabled = True
                        Else
                            tsmiMyMonthlyReport.Enabled = False
                        End If
                    Case Is = Enquiry_TM_MonthlyReport
                        If viewRights = True Then
                            tsmiTeamMonthlyReport.Enabled = True
                        Else
                            tsmiTeamMonthlyReport.Enabled = False
                        End If
                    Case Is = Enquiry_Org_MonthlyReport
                        If viewRights = True Then
                            tsmiOrgMonthlyReport.Enabled = True
                        Else
                            tsmiOrgMonthlyReport.Enabled = False
                        End If
                    Case Is = Enquiry_ForceLogout
                        If viewRights = True Then
                            tsmiforcelogout.Enabled = True
                        Else
                            tsmiforcelogout.Enabled = False
                        End If
                End Select
                ' index must advance in step with the For Each; without it every iteration would
                ' read row 0.
                index += 1
            Next
            SqlStr = Nothing
            dt = Nothing
            modID = Nothing
            viewRights = Nothing
            dr = Nothing
            modID = Nothing
            viewRights = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)
        End Try

    End Sub
#Disable Warning IDE0051 ' Remove unused private members
    ''' <summary>
    ''' Runs the data-version migration for the given version through one of two modules, both
    ''' receiving the same Dataversion; errors are shown in a message box, not raised.
    ''' </summary>
    Private Sub wp_StartMigration(ByVal Dataversion As Integer)
#Enable Warning IDE0051 ' Remove unused private members
        Try
            ' Either condition alone selects modSQLDataVersion; every other combination of
            ' lg_LicenseType and lg_Edition goes to modDataVersion.
            If lg_LicenseType = 3 Or lg_Edition = 4 Then
                Call modSQLDataVersion.wf_DataVersion(Dataversion)
            Else
                Call modDataVersion.wf_DataVersion(Dataversion)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Application_Name)

        End Try
    End Sub

#End Region

End Class
