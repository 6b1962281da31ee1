' The start: frmLogin against Employee in the SQL Server stand-in, the globals and
' settings it sets, the licence notice the refusing licence leaves in place, and behind it the
' route to the first-run wizard or the edition's main window (TestSetup).
Imports System.Windows.Forms
Imports Xunit
Imports EQMS

''' <summary>
''' The Database collection makes xUnit run these tests one after another, never alongside other
''' classes in the same collection that change the same rows and globals.
''' </summary>
<Collection("Database")>
Public Class StartTests

    <Fact>
    Public Sub SignIn_Admin_SetsTheGlobalsAndLoadsTheSettings()
        ' Forms and message boxes need an STA thread. RunOnUiThread runs the body on one, joins
        ' it, and rethrows any failure on the test's thread.
        RunOnUiThread(
            Sub()
                TestSetup.WriteIni()
                ' The two values this test overwrites are kept first, so that the Finally block
                ' can write them back even when an assertion fails.
                Dim saved As DataTable = wf_FillStatement("SELECT sscText1, sscText3 FROM SystemSettingsChild WHERE sspID = ?", 6)
                ' The password goes in encrypted, as the program stores it. The single quote in it
                ' lets the assertion below show that the value survives the parameterised update
                ' and the decryption at sign-in unchanged.
                wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscText1 = ?, sscText3 = ? WHERE sspID = ?", "http://127.0.0.1:1/sms", ClsEncryptDecrypt.Encrypt("p'w"), 6)
                Try
                    ' Zeroed first, so the assertion that follows can only pass if this sign-in
                    ' set it, not an earlier test.
                    ObjectForm.gl_EmpID = 0
                    TestSetup.SignIn()
                    Assert.Equal(1L, ObjectForm.gl_EmpID)
                    Assert.Equal(1L, ObjectForm.gl_ProfileID)
                    Assert.Equal("Admin", ObjectForm.gl_EmployeeName)
                    ' The edition comes from the EQMS.ini that WriteIni wrote (default 4). The
                    ' next assertions tie that edition to frmMainEnterprise and to the product
                    ' name.
                    Assert.Equal(4, modLogin.lg_Edition)
                    Assert.IsType(Of frmMainEnterprise)(BasCommon.ow_Main)
                    ' The expected value is the major part of the program assembly's version, as
                    ' text.
                    Assert.Equal(CStr(GetType(frmLogin).Assembly.GetName().Version.Major), BasCommon.gs_MajorVer)
                    Assert.Equal("Enterprise", BasCommon.Product_Edition)
                    Assert.Equal("http://127.0.0.1:1/sms", BasCommon.SMSURL)
                    Assert.Equal("p'w", BasCommon.SMSPassword)
                    Assert.False(BasCommon.BackupEnable)
                Finally
                    ' All windows are disposed before the row is restored. Dispose raises no
                    ' Closing, so no exit step runs against the changed row.
                    TestSetup.CloseForms()
                    wf_ExecuteStatement("UPDATE SystemSettingsChild SET sscText1 = ?, sscText3 = ? WHERE sspID = ?", saved.Rows(0)(0), saved.Rows(0)(1), 6)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub SignIn_WrongPasswordOrEmptyLogin_IsRefusedAndTheFormStays()
        RunOnUiThread(
            Sub()
                TestSetup.WriteIni()
                ObjectForm.gl_EmpID = 0
                ' While it is alive, the answerer closes each refusal's message box with Yes and
                ' records its text in Seen.
                Using login As New frmLogin, dlg As New TestSetup.DialogAnswerer
                    login.Show()
                    Application.DoEvents()
                    ' Only the password is filled in, so the login ID is empty and OK must stop at
                    ' the missing-ID message.
                    login.txtPassword.Text = AdminPassword
                    login.btnOK.PerformClick()
                    Application.DoEvents()
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Enter the Login ID"))
                    login.txtLoginID.Text = AdminLoginID
                    ' This password differs from AdminPassword only in letter case, and the test
                    ' expects it to be refused like any wrong password.
                    login.txtPassword.Text = "Admin"
                    login.btnOK.PerformClick()
                    Application.DoEvents()
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Invalid Login ID or Password"))
                    ' After both refusals nothing is set, the login form stays up, and no licence
                    ' notice was opened.
                    Assert.Equal(0L, ObjectForm.gl_EmpID)
                    Assert.True(login.Visible)
                    Assert.Null(TestSetup.Notice())
                End Using
                TestSetup.CloseForms()
            End Sub)
    End Sub

    <Fact>
    Public Sub SignIn_EndsAtTheLicenceNotice_IAgreeDisabled()
        RunOnUiThread(
            Sub()
                Try
                    ' SignIn throws unless the notice is open, so reaching this line already means
                    ' the credentials were accepted.
                    Dim notice As Form = TestSetup.SignIn()
                    Assert.NotNull(notice)
                    Assert.True(notice.Visible)
                    ' The refusing licence leaves I Agree disabled, so a user cannot pass the
                    ' notice from here.
                    Assert.False(CType(notice, frmAMCExpired).btnIagree.Enabled)
                    ' Once sign-in succeeds, the login form's reference is expected to be cleared,
                    ' and the main window exists but stays hidden behind the notice.
                    Assert.Null(ObjectForm.ObjFrmLogin)
                    Assert.False(BasCommon.ow_Main.Visible)
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub BehindTheNotice_WizardOnEmptyUsrChild_ElseTheMainWindow()
        RunOnUiThread(
            Sub()
                ' The follow-up types (usrpID 4) are set aside, so UsrChild holds none of them.
                TestSetup.WriteIni()
                ' The rows are moved to a negative type rather than deleted, so the Finally block
                ' can move them back unchanged.
                wf_ExecuteStatement("UPDATE usrChild SET usrpID = ? WHERE usrpID = ?", -4, 4)
                ' Cleared, so the NotEqual check further down proves the main window's Load wrote
                ' a new session ID.
                BasCommon.gs_SessionID = ""
                Try
                    Using dlg As New TestSetup.DialogAnswerer
                        TestSetup.OpenBehindNotice(TestSetup.SignIn())
                        ' With no follow-up types, the route behind the notice opens the wizard
                        ' modally. The answerer closes it with Yes and records it under its type
                        ' name.
                        Assert.Contains(dlg.Seen, Function(t) t.StartsWith("frmWizard"))

                        ' One active follow-up type is enough for the same route to skip the
                        ' wizard and show the main window.
                        wf_ExecuteStatement("INSERT INTO usrChild (usrpID, usrcName, usrcIsActive) VALUES (?, ?, ?)", 4, "UT Call", 1)
                        TestSetup.OpenBehindNotice(TestSetup.SignIn())
                        Assert.IsType(Of frmMainEnterprise)(BasCommon.ow_Main)
                        Assert.True(BasCommon.ow_Main.Visible)
                        ' Its Load registered the session; the exit step clears it.
                        Assert.NotEqual("", BasCommon.gs_SessionID)
                        ' The session is stored on Employee 1's row as well as in the global, and
                        ' the two must match.
                        Assert.Equal(BasCommon.gs_SessionID, wf_FillStatement("SELECT usrSessionID FROM Employee WHERE empID = ?", 1).Rows(0)(0))
                        wp_DeletesessionID()
                        Assert.Equal("", wf_FillStatement("SELECT usrSessionID FROM Employee WHERE empID = ?", 1).Rows(0)(0))
                    End Using
                Finally
                    TestSetup.CloseForms()
                    ' The test's own row is deleted by its name first, then the set-aside rows
                    ' return to type 4. This holds even if the test failed partway.
                    wf_ExecuteStatement("DELETE FROM usrChild WHERE usrpID = ? AND usrcName = ?", 4, "UT Call")
                    wf_ExecuteStatement("UPDATE usrChild SET usrpID = ? WHERE usrpID = ?", 4, -4)
                End Try
            End Sub)
    End Sub

End Class
