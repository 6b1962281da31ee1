' Handles this main window's administration, reporting, database-upgrade and help menu items, and
' two timers. Most screens open as MDI children of this window. Several are kept as single
' instances in ObjectForm fields, so a second click brings the existing window forward instead of
' opening another. Each upgrade item reads MAX(davID) from DataVersion and calls wp_StartMigration
' with the version to move to. tmrlogout polls the employee's stored session ID, and tmrReminder
' reschedules itself through wp_ShowReminder. wp_SqlBackup and wp_DMSBackup handle database and
' attachment backups.
Partial Public Class frmMainProfessional
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so tmrlogout_Tick can attach through Handles; nothing in these handlers
    ''' starts it.
    ''' </summary>
    Friend WithEvents tmrlogout As System.Windows.Forms.Timer

    ''' <summary>
    ''' Single-instance pattern shared by the Team, Tax, Control Panel, Create Database, Quotation
    ''' and Profile Rights items. The reference lives in ObjectForm, so the first click creates the
    ''' form and shows it inside this MDI window. Later clicks focus that same instance and maximise
    ''' it instead of opening a copy.
    ''' </summary>
    Private Sub tsmOrg_Team_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Team.Click
        Try
            If IsNothing(ObjectForm.ObjFrmTeam) = True Then
                ObjectForm.ObjFrmTeam = New frmTeam
                ObjectForm.ObjFrmTeam.MdiParent = Me
                ObjectForm.ObjFrmTeam.Show()
            Else
                ObjectForm.ObjFrmTeam.Focus()
                ObjectForm.ObjFrmTeam.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmOrg_Tax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_Tax.Click
        Try
            If IsNothing(ObjectForm.ObjFrmTax) = True Then
                ObjectForm.ObjFrmTax = New frmTax
                ObjectForm.ObjFrmTax.MdiParent = Me
                ObjectForm.ObjFrmTax.Show()
            Else
                ObjectForm.ObjFrmTax.Focus()
                ObjectForm.ObjFrmTax.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmOrg_CurrentDatabaseVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tsmOrg_ControlPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tsmOrg_CreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tsmUpgradeDatabaseFrom4To5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Same single-instance pattern, but an existing dashboard only gets focus; its window state is
    ''' left as the user set it.
    ''' </summary>
    Private Sub tsmiTeamRepDash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTeamRepDash.Click
        Try
            If IsNothing(ObjectForm.objfrmTeamDashboard) = True Then
                ObjectForm.objfrmTeamDashboard = New frmTeamDashboard
                ObjectForm.objfrmTeamDashboard.MdiParent = Me
                ObjectForm.objfrmTeamDashboard.Show()
            Else
                ObjectForm.objfrmTeamDashboard.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Each of the three monthly-report items builds a new frmMonthlyReport on every click, so
    ''' several can be open at once. They differ only in the value given to LoadMonthlyReport (59,
    ''' 60 or 61).
    ''' </summary>
    Private Sub tsmiMyMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMyMonthlyReport.Click
        Try
            Dim objfrmMonthlyReport As New frmMonthlyReport
            objfrmMonthlyReport.MdiParent = Me
            ' Assigned before Show so the value is already in place when the form first loads.
            objfrmMonthlyReport.LoadMonthlyReport = 59
            objfrmMonthlyReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmiTeamMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTeamMonthlyReport.Click
        Try
            Dim objfrmMonthlyReport As New frmMonthlyReport
            objfrmMonthlyReport.MdiParent = Me
            objfrmMonthlyReport.LoadMonthlyReport = 60
            objfrmMonthlyReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmiOrgMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgMonthlyReport.Click
        Try
            Dim objfrmMonthlyReport As New frmMonthlyReport
            objfrmMonthlyReport.MdiParent = Me
            objfrmMonthlyReport.LoadMonthlyReport = 61
            objfrmMonthlyReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmOrg_ControlPanel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_ControlPanel.Click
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
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the highest davID in Dataversion as the current data version.
    ''' </summary>
    Private Sub tsmOrg_CurrentDatabaseVersion_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_CurrentDatabaseVersion.Click
        Dim strQuery As String = String.Empty
        ' Int16 holds at most 32767, so a larger MAX(davID) overflows in the implicit conversion
        ' and ends in the Catch message.
        Dim iDbVer As Int16 = 0
        Try
            strQuery = "SELECT MAX(davID) FROM Dataversion"
            iDbVer = clsDataStore.Access.GetSingleValue(strQuery)
            MsgBox("Current Data Version : " & iDbVer, vbInformation, "EQMS")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' All upgrade handlers share one shape. Each reads MAX(davID) and runs wp_StartMigration only
    ''' when the database is at that step's starting version. Otherwise it warns that an earlier
    ''' step is missing or that the version is already reached. Values outside the listed cases, for
    ''' example 0 or 6 here, match no branch, and the click does nothing.
    ''' </summary>
    Private Sub tsmUpgradeDatabaseFrom1To2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeDatabaseFrom1To2.Click
        Dim VerID As Integer
        Dim strVER As String
        Try
            strVER = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            VerID = clsDataStore.Access.GetSingleValue(strVER)
            If VerID = 1 Then
                ' The wait cursor covers the migration, which runs on the UI thread; the arrow
                ' comes back only after wp_StartMigration returns normally.
                Cursor = Cursors.WaitCursor
                Call wp_StartMigration(2)
                Cursor = Cursors.Arrow
            ElseIf VerID = 2 Then
                MsgBox("Data version 2 is already updated.", MsgBoxStyle.Exclamation, "EQMS")

            ElseIf VerID = 3 Then
                MsgBox("Data version 3 is already updated.", MsgBoxStyle.Exclamation, "EQMS")

            ElseIf VerID = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf VerID = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmUpgradeFrom2To3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeFrom2To3.Click
        Dim VerID As Integer
        Dim strVER As String
        Try
            strVER = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            VerID = clsDataStore.Access.GetSingleValue(strVER)
            If VerID = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf VerID = 2 Then
                Cursor = Cursors.WaitCursor
                Call wp_StartMigration(3)
                Cursor = Cursors.Arrow
            ElseIf VerID = 3 Then
                MsgBox("Data version 3 is already updated !", MsgBoxStyle.Exclamation, "EQMS")

            ElseIf VerID = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf VerID = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmUpgradeDatabaseFrom3To4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeDatabaseFrom3To4.Click
        Dim VerID As Integer
        Dim strVER As String
        Try
            strVER = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            VerID = clsDataStore.Access.GetSingleValue(strVER)
            If VerID = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf VerID = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf VerID = 3 Then
                Cursor = Cursors.WaitCursor
                Call wp_StartMigration(4)
                Cursor = Cursors.Arrow
            ElseIf VerID = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf VerID = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the earlier steps, this one also accepts version 3. There it runs only the 3-to-4
    ''' migration, so a database at 3 reaches 5 on a second click, when VerID reads 4.
    ''' </summary>
    Private Sub tsmUpgradeDatabaseFrom4To5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeDatabaseFrom4To5.Click
        Dim VerID As Integer
        Dim strVER As String
        Try
            strVER = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            VerID = clsDataStore.Access.GetSingleValue(strVER)
            If VerID = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf VerID = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf VerID = 3 Then
                Cursor = Cursors.WaitCursor
                Call wp_StartMigration(4)
                Cursor = Cursors.Arrow
            ElseIf VerID = 4 Then
                Cursor = Cursors.WaitCursor
                Call wp_StartMigration(5)
                Cursor = Cursors.Arrow
            ElseIf VerID = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmiQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub tsmOrg_CreateDatabase_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOrg_CreateDatabase.Click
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
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmiQuotation_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuotation.Click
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
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' My.Forms returns the project's default frmWizard instance, creating it when needed, so
    ''' repeated clicks reuse one window; it is shown without an MDI parent.
    ''' </summary>
    Private Sub tsmiWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiWizard.Click
        Try
            My.Forms.frmWizard.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Forced-logout check. The session ID stored on this employee's row is compared with
    ''' gs_SessionID held by this process. Once the row's value changes, the two differ, and the
    ''' application shows a message and exits.
    ''' </summary>
    Private Sub tmrlogout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrlogout.Tick
        Try
            Dim strSql As String
            Dim strSessionID As String
            strSql = " SELECT usrSessionID From Employee Where empId = " & ObjectForm.gl_EmpID
            strSessionID = clsDataStore.Access.GetSingleValue(strSql)

            If strSessionID <> gs_SessionID Then
                ' The timer stops before the modal message; the message loop keeps running while
                ' the box is open, so further ticks would otherwise stack a new box on each
                ' interval.
                tmrlogout.Enabled = False
                MsgBox("Your session has been forcefully logged out by administrator." & vbCrLf & _
                       "Kindly contact administrator for more details", MsgBoxStyle.Critical, "EQMS")
                Call Application.Exit()
            End If
        Catch ex As Exception
            ' A failed query also stops polling, so a lost connection gives one message instead of
            ' one per tick; the application keeps running in that case.
            tmrlogout.Enabled = False
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' A new frmForceLogin is created on every click; it is not tracked in ObjectForm.
    ''' </summary>
    Private Sub tsmiforcelogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiforcelogout.Click
        Try
            Dim ObjFrmForceLogin As New frmForceLogin
            ObjFrmForceLogin.MdiParent = Me
            ObjFrmForceLogin.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same ladder, one rung longer. From version 3 or 4, one click advances a single step, and
    ''' only a database already at 5 is migrated to 6. Versions 1 and 2 are sent back to the earlier
    ''' items.
    ''' </summary>
    Private Sub tsmupgradedatabase5to6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmupgradedatabase5to6.Click
        Dim VerID As Integer
        Dim strVER As String
        Try
            strVER = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            VerID = clsDataStore.Access.GetSingleValue(strVER)
            If VerID = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf VerID = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "EQMS")
            ElseIf VerID = 3 Then
                Cursor = Cursors.WaitCursor
                Call wp_StartMigration(4)
                Cursor = Cursors.Arrow
            ElseIf VerID = 4 Then
                Cursor = Cursors.WaitCursor
                Call wp_StartMigration(5)
                Cursor = Cursors.Arrow
            ElseIf VerID = 5 Then
                Cursor = Cursors.WaitCursor
                Call wp_StartMigration(6)
                Cursor = Cursors.Arrow
            ElseIf VerID = 6 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Builds and runs a T-SQL BACKUP DATABASE statement into a per-month subfolder of BackupPath,
    ''' then reports the full .bak file name.
    ''' </summary>
    Private Sub wp_SqlBackup(ByVal BackupPath As String)
        Try
            Dim strQuery As String
            Dim strDBName As String
            Dim strStamp As String
            ' The subfolder is the full month name and two-digit year; any slash is replaced with
            ' a dash so it is not read as a path separator.
            BackupPath = BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")
            If wp_CheckDirectory(BackupPath) = False Then
                wp_CreateDirectory(BackupPath)
            End If
            strDBName = wf_ReadINI_SQLDBName()
            ' A timestamp down to the second keeps each file in the month folder distinct; with
            ' NOINIT, a repeated name would append to the existing media instead of overwriting
            ' it.
            strStamp = Format(Now(), "yyyyMMMdd_HHmmss")
            ' The database name is escaped differently in each place. Inside [ ] a closing bracket
            ' is doubled, and inside the N'...' literals a single quote is doubled, so names
            ' containing either character still form one valid statement.
            strQuery = "Backup Database[" & strDBName.Replace("]", "]]") & "] TO DISK = N'" & (BackupPath & "\" & strDBName & "_" & strStamp).Replace("'", "''") & ".bak' WITH NOFORMAT, NOINIT, NAME = N'" & strDBName.Replace("'", "''") & _
                        "-Full Database Backup', SKIP, NOREWIND, NOUNLOAD, STATS = 10"
            ' The SQL Server process opens the TO DISK path itself, so BackupPath must be a
            ' location the server can reach, not only this client.
            clsDataStore.Access.UpdateStatement(strQuery)
            MsgBox("Backup done Successfully ! " & vbCrLf & _
                      "File Name: " & BackupPath & "\" & strDBName & "_" & strStamp & ".bak", MsgBoxStyle.Information, "Backup Successful")
        Catch ex As Exception
            ' Err.Number 5, which a failed BACKUP statement gives, is reported as a server-only
            ' failure, followed by the server's own message. Every other error shows its message.
            If Err.Number = 5 Then
                MsgBox("Data backup failed Backup can be taken only from server " & vbCrLf & ex.Message, MsgBoxStyle.Critical, "EQMS")
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End If
        End Try
    End Sub

#Region "Items this window had no code for (the same items' handlers in frmMain)"
    Private Sub tsmProfileRights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmProfileRights.Click
        Try
            If IsNothing(ObjectForm.ObjFrmProfileRights) = True Then
                ObjectForm.ObjFrmProfileRights = New frmProfileRights
                ObjectForm.ObjFrmProfileRights.MdiParent = Me
                ObjectForm.ObjFrmProfileRights.Show()
            Else
                ObjectForm.ObjFrmProfileRights.Focus()
                ObjectForm.ObjFrmProfileRights.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' frmRegister is the default instance, parented to ow_Main rather than Me; with no Nothing
    ''' check, a second click re-shows that same instance.
    ''' </summary>
    Private Sub tsmRegisterTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRegisterTo.Click
        Try
            frmRegister.MdiParent = ow_Main
            frmRegister.Show()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmINISettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmINISettings.Click
        Try
            ' When ObjFrmAdmin is Nothing, wp_EditionINISettings must leave it assigned, because
            ' the next line sets its MdiParent. An existing admin window is restored to Normal
            ' rather than maximised.
            If IsNothing(ObjFrmAdmin) Then
                wp_EditionINISettings()
                ObjFrmAdmin.MdiParent = Me
                ObjFrmAdmin.Show()
            Else
                ObjFrmAdmin.Focus()
                ObjFrmAdmin.WindowState = FormWindowState.Normal
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmAttachmentBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAttachmentBackup.Click
        Try
            wp_DMSBackup()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmAttachmentRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAttachmentRestore.Click
        Try
            wp_DMS_Restore()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Backs the attachments up into the saved backup folder; when that folder does not exist it
    ''' asks for one first and saves it in the Backup settings row.
    ''' </summary>
    Private Function wp_DMSBackup() As Boolean
        ' Works on a local copy of the shared BackupPath, so the field changes only after a folder
        ' has been picked and saved.
        Dim ls_BackupPath As String = BackupPath
        Try
            If Not IO.Directory.Exists(ls_BackupPath) Then
                If (MessageBox.Show("DMS path not set." & vbCrLf & _
                                    "To continue with backup please select a Backup Path" & vbCrLf & vbCrLf & _
                                    "Do you wish to continue ?", "DMS path not defined", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes) Then
                    ' Using disposes the dialog. Its result is not checked, so a cancel shows up
                    ' only as SelectedPath having no value, which leads to the Else message.
                    Using folderDlg As New System.Windows.Forms.FolderBrowserDialog
                        folderDlg.ShowDialog()
                        ls_BackupPath = folderDlg.SelectedPath
                    End Using
                    If ls_BackupPath <> "" Then
                        ' Both statements target the Backup settings entry, keyed by sspID from
                        ' eSystemSettingsParent.Backup: sscYesNo1 is set to true and sscText1
                        ' stores the folder. Passing them as ? parameters means the path needs no
                        ' quoting.
                        clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscYesNo1 = ? WHERE sspID = ?", ClsValueParser.BooleanValue(True), CInt(eSystemSettingsParent.Backup))
                        clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText1 = ? WHERE sspID = ?", ls_BackupPath, CInt(eSystemSettingsParent.Backup))
                        ' Updating the shared field lets later calls find the folder and go
                        ' straight to the backup without asking again.
                        BackupPath = ls_BackupPath
                        wp_DMSBackup(ls_BackupPath)
                    Else
                        MsgBox("Please set the DMS Backup Path.", MsgBoxStyle.Exclamation, "Invalid Folder Selection")
                        Return False
                    End If
                End If
            Else
                ' Only this branch returns True. A declined prompt, a cancelled choice, a newly
                ' chosen folder and a caught error all end with the Function's default False.
                wp_DMSBackup(ls_BackupPath)
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    ''' <summary>
    ''' The help-menu web items each pass a fixed address to wp_ProcessInfo, which opens it in the
    ''' default browser.
    ''' </summary>
    Private Sub tsmwwwspinsocom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmwwwspinsocom.Click
        wp_ProcessInfo("http://www.vendor.example?Source=EQMS_Exe")
    End Sub

    Private Sub tsmwwwspinsocomEQMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmwwwspinsocomEQMS.Click
        wp_ProcessInfo("http://www.vendor.example/EQMS?Source=EQMS_Exe")
    End Sub

    Private Sub tsmOnlineTutorialVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOnlineTutorialVideo.Click
        wp_ProcessInfo("http://www.vendor.example/EQMS/Video/Index.htm")
    End Sub

    Private Sub tsmGettingStarted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGettingStarted.Click
        ' Existence is checked first, so a missing help document gives a clear message instead of
        ' a shell error.
        If IO.File.Exists(sl_ApplicationPath & "\Help\Getting started-EQMS.doc") Then
            wp_ProcessInfo(sl_ApplicationPath & "\Help\Getting started-EQMS.doc")
        Else
            MsgBox("Specified file not found", MsgBoxStyle.Critical, "EQMS")
        End If
    End Sub

    ''' <summary>Opens a web address or a document in its default program.</summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            ' UseShellExecute = True makes the shell open the target with its associated program.
            ' With it off, the default on .NET Core, Process.Start would try to run the address or
            ' .doc file as an executable and fail.
            Process.Start(New ProcessStartInfo(ProcessName) With {.UseShellExecute = True})
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The tick does no work of its own; wp_ShowReminder both shows due reminders and sets the next
    ''' Interval.
    ''' </summary>
    Private Sub tmrReminder_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReminder.Tick
        wp_ShowReminder()
    End Sub

    ''' <summary>
    ''' Shows the reminder screen when follow-ups are due (wp_FollowupCount). Otherwise it rearms
    ''' the timer to fire at a reminder later today, or after two hours if none is ahead.
    ''' </summary>
    Private Sub wp_ShowReminder()
        ' Only the time of day counts. Turning the short time string back into a Date gives it a
        ' fixed date part, and the value read from the database is formatted hh:mm, so DateDiff
        ' measures seconds within one day.
        Dim lm_ToDayDate As Date = Now.ToShortTimeString
        Dim lm_secondsdiff As Long
        Dim lm_clsCondCollection As New ClsConditionBuilder
        Try
            If wp_FollowupCount() > 0 Then
                ' The reminder window is single-instance through ObjectForm and opens as a
                ' separate window, not an MDI child. The timer is left unchanged on this branch
                ' and keeps its current interval.
                If IsNothing(ObjectForm.ObjFrmReminder) Then
                    ObjectForm.ObjFrmReminder = New frmReminder()
                    ObjectForm.ObjFrmReminder.Show()
                Else
                    ObjectForm.ObjFrmReminder.Focus()
                    ObjectForm.ObjFrmReminder.WindowState = FormWindowState.Normal
                End If
            Else
                ' Stopped before the query, so an exception leaves the timer off instead of firing
                ' again at the old interval.
                tmrReminder.Enabled = False
                ' Finds the earliest reminder still ahead today for the current employee. The
                ' conditions are: a time later than now, today's date, the reminder flag set,
                ' empID equal to gl_EmpID and status 0. TOP 1 with ORDER BY enqRemindOn then picks
                ' the soonest.
                lm_clsCondCollection.BaseQuery = "SELECT top 1 " & ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmm, ":") & " as RemindMeOn  FROM Enquiry "
                lm_clsCondCollection.Add(ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.DateType, Now.ToShortTimeString(), Nothing, False)
                lm_clsCondCollection.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
                lm_clsCondCollection.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
                lm_clsCondCollection.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
                lm_clsCondCollection.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)
                lm_secondsdiff = DateDiff(DateInterval.Second, lm_ToDayDate, CDate(clsDataStore.Access.GetSingleValue(lm_clsCondCollection.GetQuery() & " ORDER BY Enquiry.enqRemindOn")))
                ' Example: at 14:30 with a reminder at 15:00, the difference is 1800 s and the
                ' interval becomes 1,800,000 ms. A zero or negative difference falls back to
                ' 7,200,000 ms.
                If lm_secondsdiff <= 0 Then
                    tmrReminder.Interval = 2 * 60 * 60 * 1000 '2hours
                Else
                    ' Within one day the difference is at most 86,400 s, so the product of at most
                    ' 86,400,000 ms fits in the Int32 Interval.
                    tmrReminder.Interval = CInt(lm_secondsdiff * 1000)
                End If
                tmrReminder.Enabled = True
            End If
        Catch ex As Exception
            tmrReminder.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

End Class
