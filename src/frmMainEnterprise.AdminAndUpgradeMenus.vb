' Handles the enterprise main window's menu clicks for opening child screens, reading and raising
' the data version, checking the login session on a timer, and writing a SQL Server backup.
' Several screens are kept as one shared instance in ObjectForm fields and brought forward when
' opened again. The monthly report and force-logout screens get a new instance on each click
' instead. Every upgrade handler first reads the highest davID from DataVersion and then calls
' wp_StartMigration with a single target version, so the data moves up one version per call.
' Errors in each handler are caught and shown in a message box.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The shared ObjectForm field is created and shown as an MDI child only while it is Nothing.
    ''' Otherwise the existing window is focused and maximized. Both this handler and
    ''' tsmQuotation_Click are bound to tsmQuotation.Click, so one click runs this logic twice. The
    ''' second run takes the Else branch on the form the first run just created.
    ''' </summary>
    Private Sub QuotationToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmQuotation.Click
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub

    Private Sub tsmiTeamRepDash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTeamRepDash.Click
        Try
            ' This uses the same shared-instance pattern as the quotation screen, except that an
            ' already open dashboard is only focused and keeps its current window state.
            If IsNothing(ObjectForm.objfrmTeamDashboard) = True Then
                ObjectForm.objfrmTeamDashboard = New frmTeamDashboard()
                ObjectForm.objfrmTeamDashboard.MdiParent = Me
                ObjectForm.objfrmTeamDashboard.Show()
            Else
                ObjectForm.objfrmTeamDashboard.Focus()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub

    Private Sub tsmiWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiWizard.Click
        Try
            ' This shows the project's default frmWizard instance without giving it an MDI parent,
            ' so it opens as a separate top-level window rather than inside the main form.
            frmWizard.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub

    Private Sub tsmiMyMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMyMonthlyReport.Click
        Try
            ' A fresh report form is built on every click, so several monthly reports can be open
            ' at once. The three report handlers differ only in the Enumuser value put into
            ' LoadMonthlyReport. That value is set before Show so it is in place when the form
            ' first loads.
            Dim objfrmMonthlyReport As New frmMonthlyReport()
            objfrmMonthlyReport.MdiParent = Me
            objfrmMonthlyReport.LoadMonthlyReport = BasCommon.Enumuser.MyReport
            objfrmMonthlyReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub

    Private Sub tsmiTeamMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiTeamMonthlyReport.Click
        Try
            Dim objfrmMonthlyReport As New frmMonthlyReport()
            objfrmMonthlyReport.MdiParent = Me
            objfrmMonthlyReport.LoadMonthlyReport = BasCommon.Enumuser.TeamReport
            objfrmMonthlyReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub

    Private Sub tsmiOrgMonthlyReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOrgMonthlyReport.Click
        Try
            Dim objfrmMonthlyReport As New frmMonthlyReport()
            objfrmMonthlyReport.MdiParent = Me
            objfrmMonthlyReport.LoadMonthlyReport = BasCommon.Enumuser.OrgReport
            objfrmMonthlyReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub
    Private Sub tsmCurrentDataVersion_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmCurrentDataVersion.Click
        Dim strVersion As String = String.Empty
        Dim DBCurrentVersion As Int16 = 0

        Try
            strVersion = "SELECT MAX(davID) FROM Dataversion"
            ' The result is converted implicitly to Int16, so a highest davID above 32767 or a
            ' non-numeric result throws and is reported by the catch below.
            DBCurrentVersion = clsDataStore.Access.GetSingleValue(strVersion)

            MsgBox("Current Data Version : " & DBCurrentVersion, MsgBoxStyle.Information, gc_ApplicationName)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub
    Private Sub tsmUpgradeDatabaseFrom1To2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeDatabaseFrom1To2.Click
        Try
            Dim CurrentVersion As Integer
            Dim str_CurrentVersion As String
            str_CurrentVersion = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            ' The branches below act only for versions 1 to 5. Any other value, such as 0 or 6,
            ' matches none of them, and the click does nothing visible. Only version 1 is migrated
            ' here, to version 2.
            CurrentVersion = CInt(clsDataStore.Access.GetSingleValue(str_CurrentVersion))
            If CurrentVersion = 1 Then
                ' The wait cursor is set on the main form just around the migration call and is
                ' put back to the arrow once the call returns.
                Me.Cursor = Cursors.WaitCursor
                Call wp_StartMigration(2)
                Me.Cursor = Cursors.Arrow
            ElseIf CurrentVersion = 2 Then
                MsgBox("Data version 2 is already updated.", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 3 Then
                MsgBox("Data version 3 is already updated.", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, gc_ApplicationName)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub
    Private Sub tsmUpgradeFrom2To3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeFrom2To3.Click
        Try
            Dim CurrentVersion As Integer
            Dim str_CurrentVersion As String
            str_CurrentVersion = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            ' Version 2 is the only one this handler migrates. A database at version 1 is told to
            ' run the 1-to-2 step first, so that step cannot be skipped from this menu. Values
            ' outside 1 to 5 show nothing.
            CurrentVersion = CInt(clsDataStore.Access.GetSingleValue(str_CurrentVersion))
            If CurrentVersion = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 2 Then
                Me.Cursor = Cursors.WaitCursor
                Call wp_StartMigration(3)
                Me.Cursor = Cursors.Arrow
            ElseIf CurrentVersion = 3 Then
                MsgBox("Data version 3 is already updated !", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, gc_ApplicationName)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub
    Private Sub tsmUpgradeDatabaseFrom3To4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeDatabaseFrom3To4.Click
        Try
            Dim CurrentVersion As Integer
            Dim str_CurrentVersion As String
            str_CurrentVersion = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            CurrentVersion = CInt(clsDataStore.Access.GetSingleValue(str_CurrentVersion))

            ' Only version 3 is migrated here, to 4. Versions 1 and 2 each get a message naming
            ' the step that is still missing.
            If CurrentVersion = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 3 Then
                Me.Cursor = Cursors.WaitCursor
                Call wp_StartMigration(4)
                Me.Cursor = Cursors.Arrow
            ElseIf CurrentVersion = 4 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, gc_ApplicationName)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub


    Private Sub UpgradeDatabaseFrom4To5ToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpgradeDatabaseFrom4To5ToolStripMenuItem.Click
        Try
            Dim CurrentVersion As Integer
            Dim str_CurrentVersion As String
            str_CurrentVersion = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            CurrentVersion = CInt(clsDataStore.Access.GetSingleValue(str_CurrentVersion))
            ' This handler accepts version 3 or 4 but moves the data one step per click. From 3 it
            ' calls wp_StartMigration(4) and stops, so reaching 5 from 3 takes two clicks, with
            ' the second click running the version-4 branch with target 5.
            If CurrentVersion = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 3 Then
                Me.Cursor = Cursors.WaitCursor
                Call wp_StartMigration(4)
                Me.Cursor = Cursors.Arrow
            ElseIf CurrentVersion = 4 Then
                Me.Cursor = Cursors.WaitCursor
                Call wp_StartMigration(5)
                Me.Cursor = Cursors.Arrow
            ElseIf CurrentVersion = 5 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, gc_ApplicationName)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub

    Private Sub tsmiCreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCreateDatabase.Click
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub
    Private Sub tsmQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmQuotation.Click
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
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub
    Private Sub tmrlogout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrlogout.Tick
        Try
            ' This polls the session id stored for the logged-in employee. A value different from
            ' gs_SessionID ends the program with a message saying the login was forcibly ended or
            ' replaced by another login with the same id.
            Dim str_SessionId As String = " SELECT usrSessionID From Employee Where empId = " & ObjectForm.gl_EmpID
            Dim SessionID As String = clsDataStore.Access.GetSingleValue(str_SessionId)
            If SessionID <> gs_SessionID Then
                ' The timer is stopped before the modal message because a Windows Forms timer
                ' keeps ticking while a message box is open. Without this, one dialog would stack
                ' up per tick.
                tmrlogout.Enabled = False
                MsgBox("You login has been terminated, possible cause" & vbNewLine & "- Administrator may have terminated (Forced logout) your session" & vbNewLine & "- Another user may have logged in using same login id", MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
                Application.Exit()
            End If
        Catch ex As Exception
            ' A failed query also stops the timer, so a lasting database error is shown once
            ' rather than on every tick.
            tmrlogout.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub
    Private Sub tsmiforcelogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiforcelogout.Click
        Try
            ' A new force-logout window is made on each click rather than a shared one.
            Dim objfrmForceLogin As New frmForceLogin()
            objfrmForceLogin.MdiParent = Me
            objfrmForceLogin.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub
    Private Sub tsmupgradedatabase5to6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmupgradedatabase5to6.Click
        Try
            Dim CurrentVersion As Integer
            Dim str_CurrentVersion As String
            str_CurrentVersion = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
            CurrentVersion = CInt(clsDataStore.Access.GetSingleValue(str_CurrentVersion))

            ' This uses the same one-step-per-click scheme, extended to version 6. A database at
            ' version 3 needs three clicks, going to 4, then 5, then 6. Values outside 1 to 6 show
            ' nothing.
            If CurrentVersion = 1 Then
                MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 2 Then
                MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, gc_ApplicationName)
            ElseIf CurrentVersion = 3 Then
                Me.Cursor = Cursors.WaitCursor
                Call wp_StartMigration(4)
                Me.Cursor = Cursors.Arrow
            ElseIf CurrentVersion = 4 Then
                Me.Cursor = Cursors.WaitCursor
                Call wp_StartMigration(5)
                Me.Cursor = Cursors.Arrow
            ElseIf CurrentVersion = 5 Then
                Me.Cursor = Cursors.WaitCursor
                Call wp_StartMigration(6)
                Me.Cursor = Cursors.Arrow
            ElseIf CurrentVersion = 6 Then
                MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, gc_ApplicationName)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, BasCommon.gc_ApplicationName)
        End Try
    End Sub
    Private Sub wp_SqlBackup(ByVal BackupPath As String)
        Try
            Dim str_Qry As String
            Dim DB As String
            Dim BackupFile As String
            ' Backups go into a monthly subfolder named from the full month name, a hyphen and the
            ' two-digit year. In Format the slash stands for the culture's date separator, so the
            ' Replace turns it into a hyphen only where that separator is a slash.
            BackupPath = BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")
            If Not wp_CheckDirectory(BackupPath) Then
                wp_CreateDirectory(BackupPath)
            End If
            ' The database name read here is used three times below: in the file name, as the
            ' bracketed database identifier, and in the backup set name.
            DB = modConnection.wf_ReadINI_SQLDBName()
            ' The file name is the database name, then the date, then the time with a 24-hour hour
            ' field.
            BackupFile = BackupPath & "\" & DB & "_" & Format(Now, "yyyyMMMdd_HHmmss") & ".bak"
            ' Each embedded value is escaped for its own context. A closing bracket in the name is
            ' doubled inside the [ ] identifier, so Sales]Db becomes [Sales]]Db], and single
            ' quotes are doubled inside the N'...' literals. NOINIT appends to an existing file
            ' instead of overwriting it, though the seconds in the file name normally make each
            ' file new. STATS = 10 asks the server for progress every 10 percent.
            str_Qry = "Backup Database[" & Replace(DB, "]", "]]") & "] TO DISK = N'" & Replace(BackupFile, "'", "''") & "' WITH NOFORMAT, NOINIT, NAME = N'" & Replace(DB, "'", "''") & "-Full Database Backup', SKIP, NOREWIND, NOUNLOAD, STATS = 10"
            ' BACKUP TO DISK is carried out by the SQL Server service, so the path is resolved on
            ' the server machine and must be writable by that service, even though the folder
            ' check above runs in this program.
            clsDataStore.Access.UpdateStatement(str_Qry)
            MsgBox("Backup done Successfully ! " & vbNewLine & "File Name: " & BackupFile, MsgBoxStyle.Information, "Backup Successful")
        Catch ex As Exception
            ' Error number 5, which a failed BACKUP statement gives, is shown as a backup that can
            ' only be taken from the server, followed by the server's own message. Any other
            ' failure shows its own message.
            If Err.Number = 5 Then
                MsgBox("Data backup failed Backup can be taken only from server " & vbNewLine & ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End If
        End Try
    End Sub

End Class
