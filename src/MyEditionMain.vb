' Main MDI window for the single-user edition: it sets up the menus and title at startup, and
' routes menu and explorer-bar clicks to child forms and to shared routines. Each child form is
' kept in a global field. A click creates the form and parents it here when that field is Nothing,
' and otherwise brings the existing instance forward, so at most one copy of each form is open per
' field. Exit, backup, restore, zap, reminders and data migration are handed to wp_ routines.
' Every handler reports exceptions in a message box rather than letting them escape.
Imports Microsoft.Win32
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.Clipboard
Imports System.Data.OleDb

Partial Public Class MyEditionMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the shared exit routine whenever the form is about to close, so closing the window and
    ''' choosing Exit go through the same wp_Exit path. A failure is only shown to the user;
    ''' e.Cancel is never set, so the close still proceeds.
    ''' </summary>
    Private Sub MyEditionMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            Call wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub

    Private Sub MyEditionMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' Prepares the window once at load: it starts the reminder timer, adjusts maintenance items by
    ''' the global employee id, builds the caption and hides menus this edition does not offer.
    ''' </summary>
    Private Sub MyEditionMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Enabling the timer here means tmrReminder_Tick starts calling wp_ShowReminder as
            ' soon as the form loads.
            tmrReminder.Enabled = True
            Dim lsVer, lsVer1 As String
            ' Only when gl_EmpID is -1 is zapping hidden and the database upgrade and data version
            ' items shown; for any other id these items keep their designer visibility.
            If gl_EmpID = -1 Then
                tsmZap.Visible = False
                tsmUpgradeDatabase.Visible = True
                tsmCurrentDataVersion.Visible = True
            End If
            ' For example, major "2", minor "1" and build "5" give a caption of the project name
            ' followed by " - 2 R 1.5  My Edition [" plus the employee name and "]".
            Me.Text = gc_ProjectName & " - " & gs_MajorVer & " R " & gs_MinorVer & "." & gs_BuildVer & "  My Edition [" & gl_EmployeeName & "]"
            ' These items and separators are hidden on every load regardless of the employee or
            ' licence, leaving only the personal menus of this edition.
            Me.tsmTeamManager.Visible = False
            Me.tsmAdhoc.Visible = False
            Me.tsmOrg_Enquiry.Visible = False
            Me.tsmOrg_Followup.Visible = False
            Me.tsmOrg_EnquiryStatus.Visible = False
            Me.tsmOrg_AssignEnquiry.Visible = False
            Me.tsmOrg_ReAssignEnquiry.Visible = False
            Me.tsmOrg_ReOpenEnquiry.Visible = False
            Me.tsmOrg_ReportsMenu.Visible = False
            Me.UtilityToolStripMenuItem.Visible = False
            Me.UploadToolStripMenuItem.Visible = False
            Me.tsmiOrgQuo.Visible = False
            Me.tssClosure.Visible = False
            Me.tssReopen.Visible = False
            Me.tssReport.Visible = False
            Me.tssUpload.Visible = False
            Me.tsmOrg_Customer.Visible = False
            Me.tsmOrg_Employee.Visible = False
            Me.tsmOrg_Team.Visible = False
            Me.tsmOrg_Tax.Visible = False
            Me.tsmMy_Reminder.Visible = False
            Me.tsmMy_Utility.Visible = False
            Me.UploadToolStripMenuItem1.Visible = False
            Me.tsmMy_Profile.Visible = False
            Me.tsmChangePassword.Visible = False
            Me.tssMyReminder.Visible = False
            Me.tssutility.Visible = False
            Me.tssMyUplaod.Visible = False
            Me.tss_Report.Visible = False
            ' Or evaluates both comparisons; either licence type 3 or edition 4 alone is enough to
            ' hide the Data menu.
            If lg_LicenseType = 3 Or lg_Edition = 4 Then
                tsmData.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub


    Private Sub tsmExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExit.Click
        Try
            Call wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub

    ''' <summary>
    ''' Same single-instance pattern as the other menu handlers, but the form created here is of
    ''' type lblWarining.
    ''' </summary>
    Private Sub tsmUploadProduct_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmUploadProduct.Click
        Try

            If IsNothing(ObjFrmUploadProduct) = True Then
                ObjFrmUploadProduct = New lblWarining
                ObjFrmUploadProduct.MdiParent = Me
                ObjFrmUploadProduct.Show()
            Else
                ' An instance already exists, so it is focused and maximized instead of opening a
                ' second window.
                ObjFrmUploadProduct.Focus()
                ObjFrmUploadProduct.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub

    Private Sub tsmUploadEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUploadEnquiry.Click
        Try
            If IsNothing(ObjFrmUploadEnquiry) = True Then
                ObjFrmUploadEnquiry = New frmUploadEnquiry
                ObjFrmUploadEnquiry.MdiParent = Me
                ObjFrmUploadEnquiry.Show()
            Else
                ObjFrmUploadEnquiry.Focus()
                ObjFrmUploadEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the default instance of frmRegister and parents it to ow_Main rather than Me, so no
    ''' global field guards against repeated opens.
    ''' </summary>
    Private Sub tsmRegisterTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRegisterTo.Click
        Try

            frmRegister.MdiParent = ow_Main
            frmRegister.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub

    Private Sub tsmINISettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmINISettings.Click
        Try

            ' wp_EditionINISettings must leave ObjFrmAdmin assigned, because the next two lines
            ' use that field directly.
            If IsNothing(ObjFrmAdmin) = True Then
                Call wp_EditionINISettings()
                ObjFrmAdmin.MdiParent = Me
                ObjFrmAdmin.Show()
            Else
                ObjFrmAdmin.Focus()
                ' Unlike the other child forms, an existing settings window is restored to Normal
                ' size rather than maximized.
                ObjFrmAdmin.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub

    Private Sub tsmZap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmZap.Click
        Try

            ' The second button (No) is the default, so pressing Enter on the warning cancels
            ' instead of deleting the data.
            If MessageBox.Show("Warning !!! This operation will delete all the data." & vbCrLf & "Are you sure you want to delete the data ?", "Zap Database", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Call wp_Zap()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub

    Private Sub tsmBackUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmBackUP.Click
        Try
            Call wp_BackUp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub

    Private Sub tsmRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRestore.Click
        Try
            Call wp_Restore()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub

    Private Sub tsmMyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMyReport.Click
        Try
            If IsNothing(ObjFrmMyTeamReports) = True Then
                ObjFrmMyTeamReports = New frmMyTeamReports
                ObjFrmMyTeamReports.MdiParent = Me
                ObjFrmMyTeamReports.Show()
            Else
                ObjFrmMyTeamReports.Focus()
                ObjFrmMyTeamReports.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub

    Private Sub tsmwwwspinsocom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmwwwspinsocom.Click
        ' The wait cursor covers the call to wp_ProcessInfo with the product site address and is
        ' reset to the arrow once the call returns.
        Me.Cursor = Cursors.WaitCursor
        Call wp_ProcessInfo("http://www.vendor.example?Source=EQMS_Exe")
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmwwwspinsocomEQMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmwwwspinsocomEQMS.Click
        Me.Cursor = Cursors.WaitCursor
        Call wp_ProcessInfo("http://www.vendor.example/EQMS?Source=EQMS_Exe")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fires repeatedly while the timer enabled at load stays on; any error from wp_ShowReminder is
    ''' reported on each tick.
    ''' </summary>
    Private Sub tmrReminder_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReminder.Tick
        Try
            Call wp_ShowReminder()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub


    Private Sub ULDocmanager_BeforeDockChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinDock.BeforeDockChangeEventArgs)

    End Sub

    ''' <summary>
    ''' Opens the personal enquiry, follow-up or closure form that matches the clicked group's Key.
    ''' Any other key falls through the Select Case and does nothing. Errors inside a case are
    ''' reported under the project name, and anything else under the title "GroupClick()".
    ''' </summary>
    Private Sub UExplorerbar_GroupClick(ByVal sender As System.Object, _
                                        ByVal e As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs) _
                                        Handles UExplorerbar.GroupClick
        Dim lsGroupKey As String
        Try
            lsGroupKey = e.Group.Key
            Select Case lsGroupKey
                Case "Enquiry"
                    If IsNothing(ObjFrmMyNewEnquiry) = True Then
                        ObjFrmMyNewEnquiry = New frmMyNewEnquiry
                        ObjFrmMyNewEnquiry.MdiParent = Me
                        ObjFrmMyNewEnquiry.Show()

                    Else
                        ObjFrmMyNewEnquiry.Focus()
                        ObjFrmMyNewEnquiry.WindowState = FormWindowState.Maximized
                    End If
                Case "Follow-Up"
                    Try
                        If IsNothing(ObjFrmFollowUp) = True Then
                            ObjFrmFollowUp = New frmFollowUp
                            ObjFrmFollowUp.MdiParent = Me
                            ' LoadFolloup is set to 38 before Show so that it is already in place
                            ' while the form loads.
                            ObjFrmFollowUp.LoadFolloup = 38
                            ObjFrmFollowUp.Show()
                        Else
                            ObjFrmFollowUp.Focus()
                            ObjFrmFollowUp.WindowState = FormWindowState.Maximized
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
                    End Try
                Case "Closure"
                    Try
                        ' The team and organisation closure items share this field in other modes.
                        If IsNothing(ObjFrmEnquiryStatus) = False AndAlso ObjFrmEnquiryStatus.LoadClosure <> 39 Then ObjFrmEnquiryStatus.Close()
                        If IsNothing(ObjFrmEnquiryStatus) = True Then
                            ObjFrmEnquiryStatus = New frmEnquiryStatus
                            ObjFrmEnquiryStatus.MdiParent = Me
                            ' 39 is assigned before Show, and it is the value the check above
                            ' compares against on later clicks.
                            ObjFrmEnquiryStatus.LoadClosure = 39
                            ObjFrmEnquiryStatus.Show()
                        Else
                            ObjFrmEnquiryStatus.Focus()
                            ObjFrmEnquiryStatus.WindowState = FormWindowState.Maximized
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
                    End Try
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "GroupClick()")
        End Try
    End Sub

    Private Sub tsmShowSteps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmShowSteps.Click
        Try

            ' Re-shows the first pane of the dock manager, in case the user has closed or hidden
            ' it.
            UltraDockManager.ControlPanes(0).Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub


    ''' <summary>
    ''' Reads the highest version number from DataVersion to decide whether migration is needed. It
    ''' migrates only from version 1 to 2, and reports versions 2 to 5 as already updated.
    ''' </summary>
    Private Sub tsmUpgradeDatabaseFrom1To2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeDatabaseFrom1To2.Click
        Dim lsSQL As String
        Dim lnDVerID As Integer
        Try
            '****  DataVersion 
            'davID, davDate, davDetail
            lsSQL = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            ' For example, rows with davID 1 and 2 give MAX of 2, so the "version 2 is already
            ' updated" message appears and no migration runs.
            lnDVerID = CInt(clsDataStore.Access.GetSingleValue(lsSQL))
            If lnDVerID = 1 Then
                Me.Cursor = Cursors.WaitCursor
                ' The wait cursor is shown while wp_StartMigration(2) runs and is set back to the
                ' arrow after it returns.
                wp_StartMigration(2)

                Me.Cursor = Cursors.Arrow
            Else
                If lnDVerID = 2 Then
                    MsgBox("Data version 2 is already updated.", MsgBoxStyle.Exclamation, gc_ProjectName)
                Else
                    ' Versions 4 and 5 get a generic message. Any value outside 1 to 5 produces
                    ' neither a message nor a migration.
                    If lnDVerID = 3 Then
                        MsgBox("Data version 3 is already updated.", MsgBoxStyle.Exclamation, gc_ProjectName)
                    Else
                        If lnDVerID = 4 Then
                            MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, gc_ProjectName)
                        Else
                            If lnDVerID = 5 Then
                                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, gc_ProjectName)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ProjectName)
        End Try
    End Sub


End Class
