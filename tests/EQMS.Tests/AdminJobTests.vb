' The administration jobs of the Enterprise window (edition 4), each from its menu item as a user
' runs it: INI / SQL settings (J32; also edition 6's plain settings form, from its own window),
' backup and restore (J33), force logout (J37), the data-version steps (J38), Registered To (J39),
' Help (J40) and Exit (J41); then the branches they rest on.
' Create Database (J34) is AdminPiecesTests'.
Imports System.Linq
Imports System.Windows.Forms
Imports EQMS

''' <summary>
''' The xUnit collection keeps these tests from running in parallel with others in the "Database"
''' collection; they change shared database rows, INI values and session columns.
''' </summary>
<Collection("Database")>
Public Class AdminJobTests

    <Fact>
    Public Sub J32_IniSettings_VerifiesTheServer_AndSaveKeepsTheEditionForTheNextStart()
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        main.tsmINISettings.PerformClick()
                        Dim settings As frmSQLSettings = Assert.IsType(Of frmSQLSettings)(BasCommon.ObjFrmAdmin)
                        Assert.True(settings.Visible)
                        ' These expected values must match the INI as it stands when the window
                        ' opens; the Finally calls TestSetup.WriteIni so the user id saved below
                        ' does not carry into later tests.
                        Assert.Equal("127.0.0.1,14333", settings.txtServer.Text)
                        Assert.Equal("x", settings.txtpwd.Text)

                        settings.btnVerify.PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("SQL Connection ...  OK"))
                        ' A password may hold a semicolon.
                        settings.txtpwd.Text = "x;y"
                        settings.btnVerify.PerformClick()
                        Assert.DoesNotContain(dlg.Seen, Function(t) t.Contains("Not OK"))
                        ' The password goes back to "x" before Save, which is why the INI
                        ' read-back below expects "x".
                        settings.txtpwd.Text = "x"

                        settings.txtuserid.Text = "eqms"
                        settings.btnSave.PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Record Saved !"))
                    End Using
                    ' These reads run after the answerer is disposed and check the values Save
                    ' wrote, including edition 4 of the window that opened the form.
                    Assert.Equal("eqms", wf_ReadINI_SQLUserID())
                    Assert.Equal("x", wf_ReadINI_SQLPassword())
                    Assert.Equal("4", wf_ReadINI_Edition())
                Finally
                    TestSetup.CloseForms()
                    TestSetup.WriteIni()
                End Try
            End Sub)
    End Sub

    ''' <summary>Edition 6 without a SQL database name gets the plain settings form, whose one row is
    ''' the backup path: Save keeps the path typed there.</summary>
    <Fact>
    Public Sub J32_IniSettings_Edition6_SaveKeepsTheEditedBackupPath()
        RunOnUiThread(
            Sub()
                Try
                    Dim main As MyEditionMain = CType(OpenMainWindow(6), MyEditionMain)
                    ' The empty database name is what leads this edition's menu item to the plain
                    ' frmAdmin form, as the summary says; the backup path is written first so the
                    ' form's load shows it.
                    INIReadWrite.INIWrite(sl_INIPath, "SqlServer", "DatabaseName", "")
                    INIReadWrite.INIWrite(sl_INIPath, "App", "BackupPath", "/tmp/old-backups")
                    Using dlg As New DialogAnswerer
                        main.tsmINISettings.PerformClick()
                        Dim settings As frmAdmin = Assert.IsType(Of frmAdmin)(BasCommon.ObjFrmAdmin)
                        Assert.True(settings.txtBkpPath.Visible)
                        Assert.Equal("/tmp/old-backups", settings.txtBkpPath.Text)
                        settings.txtBkpPath.Text = "/tmp/new-backups"
                        settings.btnSave.PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Record Saved !"))
                    End Using
                    Assert.Equal("/tmp/new-backups", wf_ReadIni_BackupPath())
                Finally
                    TestSetup.CloseForms()
                    TestSetup.WriteIni()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J33_BackupAndRestore_OfTheDataAndTheAttachments()
        ' Stamp() makes the root folder unique, so repeated or overlapping runs do not share
        ' files; both folders are created before the Try, so Restore's recursive delete finds the
        ' root.
        Dim ls_Root As String = Path.Combine(Path.GetTempPath(), "eqms-j33-" & Stamp())
        Dim ls_Backup As String = Path.Combine(ls_Root, "backup")
        Dim ls_Quote As String = Path.Combine(ls_Root, "dms", "EQMS_DMS", "Enquiry", "1", "quote.txt")
        ' The settings rows are saved before they are changed so the Finally can put them back,
        ' whether or not the assertions pass.
        Dim saved As DataTable = SaveSettings()
        Directory.CreateDirectory(ls_Backup)
        Directory.CreateDirectory(Path.GetDirectoryName(ls_Quote))
        File.WriteAllText(ls_Quote, "v1")
        ' The backup folder and the attachment folder as the control panel saves them.
        wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscYesNo1 = ?, sscText1 = ? WHERE sspID = ?", True, ls_Backup, 5)
        wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscText1 = ? WHERE sspID = ?", Path.Combine(ls_Root, "dms"), 2)
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        main.tsmBackUP.PerformClick()
                        main.tsmAttachmentBackup.PerformClick()
                        ' One success message is expected for each menu item: the data backup and
                        ' the attachment backup.
                        Assert.Equal(2, dlg.Seen.Where(Function(t) t.Contains("Backup done Successfully")).Count())
                        ' Both go into the month folder under the backup folder.
                        Dim bak As String = Directory.GetFiles(ls_Backup, "*.bak", SearchOption.AllDirectories).Single()
                        Dim bup As String = Directory.GetFiles(ls_Backup, "EQMS_DMS_*.bup", SearchOption.AllDirectories).Single()
                        ' The folder that holds the .bak must start with the current month's full
                        ' name (format MMMM).
                        Assert.StartsWith(Format(Date.Today, "MMMM"), Path.GetFileName(Path.GetDirectoryName(bak)))

                        ' Three changes made after the backup (a changed file, a new file and a
                        ' new enquiry row) let the two restores below prove they bring back the
                        ' backed-up state.
                        File.WriteAllText(ls_Quote, "v2")
                        File.WriteAllText(Path.Combine(ls_Root, "dms", "EQMS_DMS", "extra.txt"), "later")
                        wf_ExecuteStatement("INSERT INTO Enquiry (enqDate, empID, enqName, enqStatus_syscID) VALUES (?, 1, ?, 0)", Date.Today, "UT J33 after backup")

                        ' The answerer hands this path to the file dialog that the restore opens.
                        dlg.FileName = bup
                        main.tsmAttachmentRestore.PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("File restoration successful"))
                        Assert.Equal("v1", File.ReadAllText(ls_Quote))
                        ' The file added after the backup must be gone, so the attachment restore
                        ' replaces the folder's content rather than merging into it.
                        Assert.False(File.Exists(Path.Combine(ls_Root, "dms", "EQMS_DMS", "extra.txt")))

                        ' Restore is hidden in this window (its Load); frmMain's and MyEditionMain's
                        ' Restore items call this same wp_Restore.
                        dlg.FileName = bak
                        modRestore.wp_Restore()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Restore done Successfully"))
                        Assert.Equal(0, wf_FillStatement("SELECT enqID FROM Enquiry WHERE enqName = ?", "UT J33 after backup").Rows.Count)
                    End Using
                Finally
                    TestSetup.CloseForms()
                    ' The row is deleted here as well, so a failed restore does not leave it
                    ' behind for other tests.
                    wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName = ?", "UT J33 after backup")
                    Restore(saved, ls_Root)
                End Try
            End Sub)
    End Sub

    ''' <summary>With no backup folder yet, Backup and Attachment Backup each ask for one, save it and
    ''' back up into it.</summary>
    <Fact>
    Public Sub J33_FirstBackup_AsksForTheFolder_AndBacksUpIntoIt()
        Dim ls_Root As String = Path.Combine(Path.GetTempPath(), "eqms-j33f-" & Stamp())
        Dim saved As DataTable = SaveSettings()
        Directory.CreateDirectory(Path.Combine(ls_Root, "dms", "EQMS_DMS"))
        File.WriteAllText(Path.Combine(ls_Root, "dms", "EQMS_DMS", "quote.txt"), "v1")
        ' A false flag and an empty folder give the no-folder-yet case that makes Backup ask for
        ' one.
        wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscYesNo1 = ?, sscText1 = ? WHERE sspID = ?", False, "", 5)
        wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscText1 = ? WHERE sspID = ?", Path.Combine(ls_Root, "dms"), 2)
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        ' Mono's folder dialog: the folder as if picked in its tree, then OK.
                        dlg.Handlers(GetType(Form).Assembly.GetType("System.Windows.Forms.CommonDialog+DialogForm")) =
                            Sub(f)
                                CType(f.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), FolderBrowserDialog).SelectedPath = ls_Root
                                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                            End Sub
                        main.tsmBackUP.PerformClick()
                        ' The chosen folder must be saved into row sspID 5, not just used once.
                        Assert.Equal(ls_Root, CStr(Scalar("SELECT sscText1 FROM SystemSettingsChild WHERE sspID = ?", 5)))
                        ' As on a fresh start, Attachment Backup asks too.
                        BasCommon.BackupPath = ""
                        main.tsmAttachmentBackup.PerformClick()
                        Assert.Equal(2, dlg.Seen.Where(Function(t) t.Contains("Backup done Successfully")).Count())
                        ' These calls are assertions in themselves: Single() throws unless exactly
                        ' one file of each kind was written under the picked folder.
                        Directory.GetFiles(ls_Root, "*.bak", SearchOption.AllDirectories).Single()
                        Directory.GetFiles(ls_Root, "EQMS_DMS_*.bup", SearchOption.AllDirectories).Single()
                    End Using
                Finally
                    TestSetup.CloseForms()
                    Restore(saved, ls_Root)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J37_ForceLogout_ClearsTheSession_AndThatWindowEnds()
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    ' Employee 1 must hold this window's session id before the force logout, so
                    ' the cleared value below comes from the save.
                    Assert.Equal(BasCommon.gs_SessionID, Session(1))
                    Using dlg As New DialogAnswerer
                        main.tsmiforcelogout.PerformClick()
                        Dim force As frmForceLogin = main.MdiChildren.OfType(Of frmForceLogin)().Single()
                        Dim admin As DataGridViewRow = force.grdforcelogin.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("empName").Value) = "Admin")
                        ' Ticking Islogout on the Admin row and saving clears that employee's
                        ' session; the row then drops out of the refreshed grid.
                        admin.Cells("Islogout").Value = True
                        force.tsbSave.PerformClick()
                        Assert.Equal("", Session(1))
                        Assert.DoesNotContain(force.grdforcelogin.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells("empName").Value) = "Admin")

                        ' The signed-out window's own session check, on its next tick.
                        main.tmrlogout.Interval = 100
                        Dim until As Date = Now.AddSeconds(10)
                        Do While Not main.IsDisposed AndAlso Now < until
                            Application.DoEvents()
                        Loop
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("You login has been terminated"))
                        Assert.True(main.IsDisposed)
                    End Using
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J38_DataVersion_ShowsTheVersion_AndUpgradesOneStepAtATime()
        ' Every version row above 1 is saved before the test deletes any, and the Finally restores
        ' exactly these rows.
        Dim saved As DataTable = wf_FillStatement("SELECT davID, davDate, davDetail FROM DataVersion WHERE davID > ?", 1)
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    ' Sys Admin is the special login's (gl_EmpID -1) menu: an administrator has none.
                    Assert.False(main.tsmiSysAdmin.Visible)
                    Using dlg As New DialogAnswerer
                        main.tsmCurrentDataVersion.PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Current Data Version : 6"))

                        ' Removing rows above 5 leaves 5 as the highest, so the 5-to-6 step has
                        ' something to do; the second click must then refuse.
                        wf_ExecuteStatement("DELETE FROM DataVersion WHERE davID > ?", 5)
                        main.tsmupgradedatabase5to6.PerformClick()
                        Assert.Equal(6, MaxVersion())
                        main.tsmupgradedatabase5to6.PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Data version is already updated."))

                        ' With only version 1 left, the 2-to-3 step must refuse and change nothing
                        ' (MAX stays 1); after 1-to-2 it goes on to 3.
                        wf_ExecuteStatement("DELETE FROM DataVersion WHERE davID > ?", 1)
                        main.tsmUpgradeFrom2To3.PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Please first migrate From 1 To 2"))
                        Assert.Equal(1, MaxVersion())
                        main.tsmUpgradeDatabaseFrom1To2.PerformClick()
                        main.tsmUpgradeFrom2To3.PerformClick()
                        Assert.Equal(3, MaxVersion())
                    End Using
                Finally
                    TestSetup.CloseForms()
                    wf_ExecuteStatement("DELETE FROM DataVersion WHERE davID > ?", 1)
                    For Each row As DataRow In saved.Rows
                        wf_ExecuteStatement("INSERT INTO DataVersion (davID, davDate, davDetail) VALUES (?, ?, ?)", row("davID"), row("davDate"), row("davDetail"))
                    Next
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J39_RegisteredTo_ShowsTheRefusedLicence()
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    main.tsmRegisterTo.PerformClick()
                    Dim register As frmRegister = main.MdiChildren.OfType(Of frmRegister)().Single()
                    ' With no licence in the test setup, the form shows no type, an expired date
                    ' and zero users.
                    Assert.StartsWith("Enterprise", register.txtEdition.Text)
                    Assert.Equal("None", register.txtLicenseType.Text)
                    Assert.EndsWith("(Expired)", register.txtExpiryDate.Text)
                    Assert.Equal("0", register.txtNoOfUsers.Text)
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J40_Help_WithNothingToOpenThem_ShowsTheMessages()
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    Using dlg As New DialogAnswerer
                        main.tsmGettingStarted.PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Specified file not found"))
                        ' No browser here: Process.Start fails and wp_ProcessInfo reports it.
                        main.tsmwwwspinsocom.PerformClick()
                        main.tsmwwwspinsocomEQMS.PerformClick()
                        main.tsmOnlineTutorialVideo.PerformClick()
                        ' Four messages in all: the missing getting-started file plus one failure
                        ' report for each of the three web links.
                        Assert.Equal(4, dlg.Seen.Count)
                        Assert.True(main.Visible)
                    End Using
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J41_Exit_ClearsTheSession_AndEndsTheProgramOnce()
        RunOnUiThread(
            Sub()
                Try
                    Dim main As frmMainEnterprise = CType(OpenMainWindow(), frmMainEnterprise)
                    ' A non-empty session before Exit makes the empty value checked afterwards
                    ' meaningful.
                    Assert.NotEqual("", Session(1))
                    Using dlg As New DialogAnswerer
                        main.tsmExit.PerformClick()
                        ' DoEvents lets the queued closing run before the message count is taken.
                        Application.DoEvents()
                        ' The unlicensed copy's vendor page: one attempt, although Application.Exit
                        ' closes the window again (Closing → wp_Exit).
                        Assert.Equal(1, dlg.Seen.Count)
                    End Using
                    Assert.Equal("", Session(1))
                    Assert.True(main.IsDisposed)
                    ' No form is left open, so Exit ends the whole program and not just the main
                    ' window.
                    Assert.Equal(0, Application.OpenForms.Count)
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Session_ClearingKeepsALaterSignInsSession()
        ' gl_EmpID is shared state, so it is saved and put back in the Finally; the session column
        ' is emptied there as well.
        Dim saved As Long = ObjectForm.gl_EmpID
        Try
            ObjectForm.gl_EmpID = 1
            BasCommon.gs_SessionID = "UT-A"
            wp_updatesessionID()
            Assert.Equal("UT-A", Session(1))
            ' The same login signed in elsewhere.
            wf_ExecuteStatement("UPDATE Employee SET usrSessionID = ? WHERE empID = ?", "UT-B", 1)
            wp_DeletesessionID()
            Assert.Equal("UT-B", Session(1))
            Assert.Equal("", BasCommon.gs_SessionID)
        Finally
            wf_ExecuteStatement("UPDATE Employee SET usrSessionID = ? WHERE empID = ?", "", 1)
            ObjectForm.gl_EmpID = saved
        End Try
    End Sub

    <Fact>
    Public Sub SqlSettings_VerifyReportsAWrongServer()
        RunOnUiThread(
            Sub()
                ' The INI is rewritten first, so this test does not depend on values an earlier
                ' test saved.
                TestSetup.WriteIni()
                Try
                    Using dlg As New DialogAnswerer
                        Dim settings As New frmSQLSettings
                        settings.Show()
                        ' Port 1 on the loopback address is used so the connection attempt fails.
                        settings.txtServer.Text = "127.0.0.1,1"
                        settings.btnVerify.PerformClick()
                        ' The match is literal, spaces included, and differs in spacing from the
                        ' success text checked in J32.
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("SQL Connection ...   Not OK"))
                    End Using
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    ''' <summary>Puts back the attachment and backup settings J33 changed and removes its folder.</summary>
    Private Shared Sub Restore(ByVal Saved As DataTable, ByVal Root As String)
        RestoreSettings(Saved)
        ' The recursive delete removes the whole temp tree; Directory.Delete throws if the folder
        ' is missing, which cannot happen here because both callers create it before their Try.
        Directory.Delete(Root, True)
    End Sub

    Private Shared Function Session(ByVal EmpID As Long) As String
        Dim value As Object = Scalar("SELECT usrSessionID FROM Employee WHERE empID = ?", EmpID)
        ' A NULL session column reads as "", so the tests compare only against strings.
        Return If(IsDBNull(value), "", CStr(value))
    End Function

    Private Shared Function MaxVersion() As Integer
        ' CInt of a NULL MAX would throw; the tests delete only rows with davID above 1, so row 1
        ' keeps the result non-null.
        Return CInt(Scalar("SELECT MAX(davID) FROM DataVersion"))
    End Function

End Class
