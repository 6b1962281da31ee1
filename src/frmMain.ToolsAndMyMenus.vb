' Handles the tsmOrg_, tsmMy_ and tsmTM_ menu items of the main MDI window. Each click opens a
' child window inside this form, starts an external target or runs a maintenance routine. Many
' screens keep one window in a shared ObjectForm field: when the field is Nothing the window is
' built, parented and shown, otherwise it is focused and resized. Other screens get a new window
' on every click, with a numeric Load* property set before Show, so one form class can open with
' different values from different menus. Backup, restore, zap and settings items hand their work
' to wp_ routines.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    '--------------------------------------------
    ' Name                  : tsmOrg_Employee_Click
    ' Description           : Employee Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Employee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Employee.Click
        Try
            ' IsNothing tests the shared ObjectForm field, not the list of open MDI children, so
            ' whether a new Employee window is built depends only on whether that field holds a
            ' reference.
            If IsNothing(ObjectForm.ObjFrmEmployee) Then
                ObjectForm.ObjFrmEmployee = New frmEmployee()
                ' Assigning MdiParent before Show makes the window appear inside this main form
                ' from its first display instead of as a separate top-level window.
                ObjectForm.ObjFrmEmployee.MdiParent = Me
                ObjectForm.ObjFrmEmployee.Show()
            Else
                ' A repeat click brings the existing window forward and maximises it instead of
                ' building a duplicate, so whatever the user left in it stays as it was.
                ObjectForm.ObjFrmEmployee.Focus()
                ObjectForm.ObjFrmEmployee.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            ' Any exception from construction, parenting or showing ends here, so it never leaves
            ' the menu handler; only its message text is shown, in a critical box titled with the
            ' application name.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_Team_Click
    ' Description           : Team Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Team_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Team.Click
        Try
            ' Same single-instance scheme as the Employee item, keyed on ObjectForm.ObjFrmTeam:
            ' build and show when Nothing, otherwise focus and maximise.
            If IsNothing(ObjectForm.ObjFrmTeam) Then
                ObjectForm.ObjFrmTeam = New frmTeam()
                ObjectForm.ObjFrmTeam.MdiParent = Me
                ObjectForm.ObjFrmTeam.Show()
            Else
                ObjectForm.ObjFrmTeam.Focus()
                ObjectForm.ObjFrmTeam.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_AssignEnquiry_Click
    ' Description           : AssignEnquiry Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_AssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_AssignEnquiry.Click
        Try
            ' A new frmAssgin is built on every click and is not stored in ObjectForm, so several
            ' assignment windows can be open at the same time.
            Dim objAssign As New frmAssgin
            objAssign.MdiParent = Me
            ' LoadAssign is set before Show so the value is already in place when the form's Load
            ' event runs; tsmTM_AssignEnquiry_Click opens the same form with 47 instead of 9.
            objAssign.LoadAssign = 9

            objAssign.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_ReAssignEnquiry_Click
    ' Description           : ReAssignEnquiry Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_ReAssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_ReAssignEnquiry.Click
        Try
            ' Like the assign item, this builds a fresh window per click with no shared field, so
            ' repeated clicks stack windows rather than reuse one.
            Dim objReAssignEnquiry As New frmReAssignEnquiry
            objReAssignEnquiry.MdiParent = Me
            ' LoadReAssign is assigned before Show, so the form can read it during its first load.
            objReAssignEnquiry.LoadReAssign = 12

            objReAssignEnquiry.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_ReOpenEnquiry_Click
    ' Description           : ReOpenEnquiry Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_ReOpenEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_ReOpenEnquiry.Click
        Try
            ' Another per-click window; nothing here checks whether a re-open window is already
            ' showing.
            Dim FrmReOpnEnqry As New frmReOpenEnquiry
            FrmReOpnEnqry.MdiParent = Me
            ' LoadReOpen gets its value before Show, in the same order as the other per-click
            ' forms.
            FrmReOpnEnqry.LoadReOpen = 13

            FrmReOpnEnqry.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_EnquiryHistory_Click
    ' Description           : EnquiryHistory Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_EnquiryHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_EnquiryHistory.Click
        Try

            ' frmEnquiryHistory is also opened by tsmMy_EnquiryHistory_Click; the two handlers
            ' differ only in the LoadEnqHistroy value, 34 here and 41 there.
            Dim FrmEnqHstry As New frmEnquiryHistory
            FrmEnqHstry.MdiParent = Me
            FrmEnqHstry.LoadEnqHistroy = 34
            FrmEnqHstry.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmOrg_Upload_Parameter_Click
    ' Description           : Upload_Parameter Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Upload_Parameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Parameter.Click
        Try
            ' Single-instance scheme keyed on ObjectForm.ObjFrmUploadParameter; a second click
            ' maximises the window already open.
            If IsNothing(ObjectForm.ObjFrmUploadParameter) Then
                ObjectForm.ObjFrmUploadParameter = New frmUploadParameter()
                ObjectForm.ObjFrmUploadParameter.MdiParent = Me
                ObjectForm.ObjFrmUploadParameter.Show()
            Else
                ObjectForm.ObjFrmUploadParameter.Focus()
                ObjectForm.ObjFrmUploadParameter.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmOrg_OnlineTutorialVideo_Click
    ' Description           : tsmOrg_OnlineTutorialVideo Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_OnlineTutorialVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_OnlineTutorialVideo.Click
        Try
            ' The wait cursor covers only the wp_ProcessInfo call and is set back to the arrow
            ' once that call returns.
            Me.Cursor = Cursors.WaitCursor
            wp_ProcessInfo("http://www.vendor.example/EQMS/Video/Index.htm")
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmOrg_ControlPanel_Click
    ' Description           : ControlPanel Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_ControlPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    '--------------------------------------------
    ' Name                  : tsmOrg_CreateDatabase_Click
    ' Description           : CreateDatabase Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_CreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_CreateDatabase.Click
        Try
            ' Single-instance scheme keyed on ObjectForm.ObjFrmCreateDatabase, so at most one
            ' window from this item is built while the field holds a reference.
            If IsNothing(ObjectForm.ObjFrmCreateDatabase) Then
                ObjectForm.ObjFrmCreateDatabase = New frmCreateDatabase()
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

    '--------------------------------------------
    ' Name                  : tsmOrg_GettingStarted_Click
    ' Description           : GettingStarted Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_GettingStarted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_GettingStarted.Click
        ' Starts empty and receives the full document path inside the Try.
        Dim SSol_Path As String = String.Empty

        Try
            ' The path is joined by plain concatenation, so with sl_ApplicationPath = C:\App the
            ' result is C:\App\Help\ followed by the document's file name.
            SSol_Path = sl_ApplicationPath & "\Help\Getting started-EQMS.doc"
            ' File.Exists gives False for a missing file and also for an empty or inaccessible
            ' path, so each of those cases reaches the not-found message instead of an exception.
            If System.IO.File.Exists(SSol_Path) Then
                ' Process.Start with a document path hands it to the Windows shell, which opens it
                ' in the program registered for that file type; a failure to launch is caught
                ' below.
                System.Diagnostics.Process.Start(SSol_Path)
            Else
                MsgBox("Specified file not found", MsgBoxStyle.Critical, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmOrg_Galbetia_Click
    ' Description           : Company Website Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Galbetia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Galbetia.Click
        ' This handler has no Try block; the wait cursor is shown while wp_ProcessInfo runs and is
        ' reset after it returns.
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.vendor.example?Source=EQMS_Exe")
        Me.Cursor = Cursors.Arrow
    End Sub
    '--------------------------------------------
    ' Name                  : tsmOrg_GalbetiaEQMS_Click
    ' Description           : EQMS Website Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_GalbetiaEQMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_GalbetiaEQMS.Click
        ' Same cursor bracketing as the company-website item; only the address given to
        ' wp_ProcessInfo differs.
        Me.Cursor = Cursors.WaitCursor
        wp_ProcessInfo("http://www.vendor.example/EQMS?Source=EQMS_Exe")
        Me.Cursor = Cursors.Arrow
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_AttachBackup_Click
    ' Description           : AttachBackup Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_AttachBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_AttachBackup.Click

        Try
            ' All of the backup work happens inside wp_DMSBackup; this handler only turns an
            ' exception from it into a message box.
            wp_DMSBackup()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_AttachRestore_Click
    ' Description           : AttachRestore Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_AttachRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_AttachRestore.Click
        Try
            ' The restore work happens inside wp_DMS_Restore; an exception from it is shown as a
            ' message and goes no further.
            wp_DMS_Restore()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_Backup_Click
    ' Description           : Backup Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Backup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Backup.Click
        Try
            ' A thin wrapper: wp_BackUp does the work and any exception it raises is shown by the
            ' Catch.
            wp_BackUp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_Restore_Click
    ' Description           : Restore Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Restore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Restore.Click
        Try
            ' A thin wrapper around wp_Restore, with the same exception reporting as the backup
            ' item.
            wp_Restore()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : tsmRegisteredTo_Click
    ' Description           : RegisteredTo Tool Menu Click
    '--------------------------------------------
    Private Sub tsmRegisteredTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRegisteredTo.Click
        Try
            ' frmRegister is the form's class name used as an object, the Visual Basic default
            ' instance, so repeated clicks act on that one instance; its parent comes from ow_Main
            ' rather than Me.
            frmRegister.MdiParent = ow_Main
            frmRegister.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmOrg_INISetting_Click
    ' Description           : INISetting Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_INISetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_INISetting.Click
        Try


            ' This item tests ObjFrmAdmin directly, not a field of ObjectForm as the other
            ' single-instance items do.
            If IsNothing(ObjFrmAdmin) Then

                ' wp_EditionINISettings must leave ObjFrmAdmin assigned, because the next two
                ' lines use it at once; if it is still Nothing they throw a
                ' NullReferenceException, which the Catch below shows as a message.
                wp_EditionINISettings()
                ObjFrmAdmin.MdiParent = Me
                ObjFrmAdmin.Show()

            Else
                ObjFrmAdmin.Focus()
                ' An existing settings window is restored to Normal size, whereas most
                ' single-instance items in this class maximise it.
                ObjFrmAdmin.WindowState = FormWindowState.Normal

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_Upload_Product_Click
    ' Description           : Upload_Product Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Upload_Product_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Product.Click
        Try
            If IsNothing(ObjectForm.ObjFrmUploadProduct) Then
                ' The shared field is filled with an instance of lblWarining; that is the form
                ' type this menu item shows.
                ObjectForm.ObjFrmUploadProduct = New lblWarining()
                ObjectForm.ObjFrmUploadProduct.MdiParent = Me
                ObjectForm.ObjFrmUploadProduct.Show()
            Else
                ObjectForm.ObjFrmUploadProduct.Focus()
                ObjectForm.ObjFrmUploadProduct.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmOrg_Upload_Customer_Click
    ' Description           : Upload_Customer Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Upload_Customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Customer.Click
        Try
            ' Single-instance scheme keyed on ObjectForm.ObjFrmUploadCustomer.
            If IsNothing(ObjectForm.ObjFrmUploadCustomer) Then
                ObjectForm.ObjFrmUploadCustomer = New frmUploadCustomer()
                ObjectForm.ObjFrmUploadCustomer.MdiParent = Me
                ObjectForm.ObjFrmUploadCustomer.Show()
            Else
                ObjectForm.ObjFrmUploadCustomer.Focus()
                ObjectForm.ObjFrmUploadCustomer.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmOrg_Upload_Enquiry_Click
    ' Description           : Upload_Enquiry Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Upload_Enquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Upload_Enquiry.Click
        Try
            ' Single-instance scheme keyed on ObjectForm.ObjFrmUploadEnquiry; a repeat click
            ' maximises the existing window.
            If IsNothing(ObjectForm.ObjFrmUploadEnquiry) Then
                ObjectForm.ObjFrmUploadEnquiry = New frmUploadEnquiry()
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

    '--------------------------------------------
    ' Name                  : tsmOrg_Tax_Click
    ' Description           : Tax Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Tax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Tax.Click
        Try
            ' Single-instance scheme keyed on ObjectForm.ObjFrmTax.
            If IsNothing(ObjectForm.ObjFrmTax) Then
                ObjectForm.ObjFrmTax = New frmTax()
                ObjectForm.ObjFrmTax.MdiParent = Me
                ObjectForm.ObjFrmTax.Show()
            Else
                ObjectForm.ObjFrmTax.Focus()
                ObjectForm.ObjFrmTax.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_Upgrade1to2_Click
    ' Description           : Upgrade1to2 Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Upgrade1to2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Vairstr issue will not create more array
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_Upgrade2to3_Click
    ' Description           : Upgrade2to3 Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Upgrade2to3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Vairstr issue will not create more array
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_Upgrade3to4_Click
    ' Description           : Upgrade3to4 Tool Menu Click 
    '--------------------------------------------
    Private Sub tsmOrg_Upgrade3to4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Vairstr issue will not create more array
    End Sub

    '--------------------------------------------
    ' Name                  : tsmOrg_Zap_Click
    ' Description           : Zap Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Zap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Zap.Click
        Try
            ' Button2, which is No, is the default button, so pressing Enter declines; wp_Zap runs
            ' only when the user picks Yes, and choosing No does nothing.
            If MessageBox.Show("Warning !!! This operation will delete all the data." + vbNewLine + "Are you sure you want to delete the data ?", "Zap Database", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ' Reached only after the Yes answer; an exception raised inside wp_Zap is shown by
                ' the Catch below.
                wp_Zap()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    Private Sub tsmOrg_Aboutus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Aboutus.Click
        Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub



    '--------------------------------------------
    ' Name                  : tsmMy_Followup_Click
    ' Description           : My_Followup Tool Menu Click
    '--------------------------------------------
    Private Sub tsmMy_Followup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Followup.Click
        Try
            ' Single-instance scheme keyed on ObjectForm.ObjFrmFollowUp, with one extra property
            ' set during creation.
            If IsNothing(ObjectForm.ObjFrmFollowUp) Then
                ObjectForm.ObjFrmFollowUp = New frmFollowUp()
                ObjectForm.ObjFrmFollowUp.MdiParent = Me
                ' LoadFolloup is assigned only when the window is first built; a later click
                ' focuses the existing window and leaves this value unchanged.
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
    '--------------------------------------------
    ' Name                  : tsmMy_Closure_Click
    ' Description           : My_Closure Tool Menu Click
    '--------------------------------------------
    Private Sub tsmMy_Closure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Closure.Click
        Try
            ' A new frmEnquiryStatus is created on every click; tsmTM_Closure_Click opens the same
            ' form with 46 in place of 39.
            Dim Frmentqstat As New frmEnquiryStatus
            Frmentqstat.MdiParent = Me
            ' LoadClosure is set before Show, so the form has this value during its first load.
            Frmentqstat.LoadClosure = 39
            Frmentqstat.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmMy_MIS_Click
    ' Description           : My_MIS Tool Menu Click
    '--------------------------------------------
    Private Sub tsmMy_MIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_MIS.Click
        Try
            ' A new frmMyMIS per click, not tracked in ObjectForm.
            Dim objMyMIS As New frmMyMIS
            objMyMIS.MdiParent = Me
            ' LoadMIS is assigned before Show, in the same order as the other per-click forms.
            objMyMIS.LoadMIS = 40
            objMyMIS.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmMy_EnquiryHistory_Click
    ' Description           : My_EnquiryHistory Tool Menu Click
    '--------------------------------------------
    Private Sub tsmMy_EnquiryHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_EnquiryHistory.Click
        Try
            ' This history window is built fresh each time, like the organisation history item.
            Dim FrmEnqHstry As New frmEnquiryHistory
            FrmEnqHstry.MdiParent = Me
            ' The same form is opened by tsmOrg_EnquiryHistory_Click with 34; this My-menu item
            ' passes 41.
            FrmEnqHstry.LoadEnqHistroy = 41
            FrmEnqHstry.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmMy_Dashboard_Click
    ' Description           : My_Dashboard Tool Menu Click
    '--------------------------------------------
    Private Sub tsmMy_Dashboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Dashboard.Click
        Try
            ' Single-instance scheme keyed on ObjectForm.ObjFrmMyDashboard.
            If IsNothing(ObjectForm.ObjFrmMyDashboard) Then
                ObjectForm.ObjFrmMyDashboard = New frmMy_Dashboard()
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
    '--------------------------------------------
    ' Name                  : tsmOrg_Profile_Click
    ' Description           : Profile Tool Menu Click
    '--------------------------------------------
    Private Sub tsmOrg_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Profile.Click
        Try
            ' Single-instance scheme keyed on ObjectForm.ObjFrmProfileRights; a repeat click
            ' maximises the open window.
            If IsNothing(ObjectForm.ObjFrmProfileRights) Then
                ObjectForm.ObjFrmProfileRights = New frmProfileRights()
                ObjectForm.ObjFrmProfileRights.MdiParent = Me
                ObjectForm.ObjFrmProfileRights.Show()
            Else
                ObjectForm.ObjFrmProfileRights.Focus()
                ObjectForm.ObjFrmProfileRights.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : MyReportToolStripMenuItem_Click
    ' Description           : MyTeamReport Tool Menu Click
    ' Date                  : 02 Feb 2010
    '--------------------------------------------
    Private Sub MyReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_ReportsMain.Click
        Try
            ' A new frmMyTeamReports per click, so several report windows can be open at once.
            Dim Frmmyteamreport As New frmMyTeamReports
            Frmmyteamreport.MdiParent = Me
            ' LoadMyReport is set to 26 before Show; tsmTM_TeamReport_Click opens the same form
            ' class without assigning it.
            Frmmyteamreport.LoadMyReport = 26
            Frmmyteamreport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmTM_TeamReport_Click
    ' Description           : TM_TeamReport Tool Menu Click
    ' Date                  : 02 Feb 2010
    Private Sub tsmTM_TeamReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_TeamReport.Click
        Try
            ' Unlike MyReportToolStripMenuItem_Click, no LoadMyReport value is assigned here, so
            ' the window opens with whatever value that property has by default.
            Dim Frmmyteamreport As New frmMyTeamReports
            Frmmyteamreport.MdiParent = Me
            Frmmyteamreport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmMy_UtilitySMS_Click
    ' Description           : My_UtilitySMS Tool Menu Click
    '--------------------------------------------
    Private Sub tsmMy_UtilitySMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_UtilitySMS.Click
        Try
            ' This uses the single-instance rule, held in ObjectForm.ObjFrmSendSms, which the
            ' organisation SMS item shares with 35. A window open in that mode is closed first.
            If Not IsNothing(ObjectForm.ObjFrmSendSms) AndAlso ObjectForm.ObjFrmSendSms.LoadSMS <> 43 Then ObjectForm.ObjFrmSendSms.Close()
            ' The creation branch in this same click runs only if ObjectForm.ObjFrmSendSms is
            ' Nothing once Close has returned; Close itself does not change what the field refers
            ' to.
            If IsNothing(ObjectForm.ObjFrmSendSms) Then
                ObjectForm.ObjFrmSendSms = New frmSendSMS()

                ObjectForm.ObjFrmSendSms.MdiParent = Me
                ' LoadSMS is set only on first creation and before Show.
                ObjectForm.ObjFrmSendSms.LoadSMS = 43
                ObjectForm.ObjFrmSendSms.Show()
            Else
                ObjectForm.ObjFrmSendSms.Focus()
                ' An SMS window already open with 43 is focused and restored to Normal rather than
                ' maximised.
                ObjectForm.ObjFrmSendSms.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

    '--------------------------------------------
    ' Name                  : tsmMy_UtilityEmail_Click
    ' Description           : My_UtilityEmail Tool Menu Click
    Private Sub tsmMy_UtilityEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_UtilityEmail.Click
        Try
            ' This uses the single-instance rule, held in ObjectForm.ObjFrmSendMail, which the
            ' organisation e-mail item shares with 36. A window open in that mode is closed first.
            If Not IsNothing(ObjectForm.ObjFrmSendMail) AndAlso ObjectForm.ObjFrmSendMail.LoadMail <> 44 Then ObjectForm.ObjFrmSendMail.Close()
            ' As with the SMS item, the creation branch depends on ObjectForm.ObjFrmSendMail being
            ' Nothing once Close has returned.
            If IsNothing(ObjectForm.ObjFrmSendMail) Then
                ObjectForm.ObjFrmSendMail = New frmSendMail()

                ObjectForm.ObjFrmSendMail.MdiParent = Me
                ' LoadMail is set only on first creation and before Show.
                ObjectForm.ObjFrmSendMail.LoadMail = 44
                ObjectForm.ObjFrmSendMail.Show()
            Else
                ObjectForm.ObjFrmSendMail.Focus()
                ' A mail window already open with 44 is focused and restored to Normal size.
                ObjectForm.ObjFrmSendMail.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmMy_Profile_Click
    ' Description           : My_Profile Tool Menu Click
    '--------------------------------------------
    Private Sub tsmMy_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmMy_Profile.Click
        Try
            ' Single-instance scheme keyed on ObjectForm.ObjFrmMyProfile.
            If IsNothing(ObjectForm.ObjFrmMyProfile) Then
                ObjectForm.ObjFrmMyProfile = New frmMy_Profile()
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

    '--------------------------------------------
    ' Name                  : tsmTM_Closure_Click
    ' Description           : TM_Closure Tool Menu Click
    Private Sub tsmTM_Closure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_Closure.Click
        Try
            ' A new frmEnquiryStatus per click; this team item shares the form class with
            ' tsmMy_Closure_Click.
            Dim Frmentqstat As New frmEnquiryStatus
            Frmentqstat.MdiParent = Me
            ' LoadClosure gets 46 here, against 39 from tsmMy_Closure_Click, and is set before
            ' Show.
            Frmentqstat.LoadClosure = 46
            Frmentqstat.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
    '--------------------------------------------
    ' Name                  : tsmTM_AssignEnquiry_Click
    ' Description           : TM_AssignEnquiry Tool Menu Click
    '--------------------------------------------
    Private Sub tsmTM_AssignEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTM_AssignEnquiry.Click
        Try
            ' A new frmAssgin per click, the same form class as tsmOrg_AssignEnquiry_Click uses.
            Dim objAssign As New frmAssgin
            objAssign.MdiParent = Me
            ' LoadAssign gets 47 here, against 9 from the organisation menu, and is assigned
            ' before Show.
            objAssign.LoadAssign = 47
            objAssign.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub

End Class
