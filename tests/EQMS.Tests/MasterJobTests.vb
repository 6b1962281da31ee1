' The master jobs run from frmMainEnterprise's menus as a user would:
' J16 the parameter master and its "+" quick add from enquiry entry (frmParameter), J19 the
' employee master with login, profile and adhoc team (frmEmployee, frmAdhocTeam), J20 the team
' master (frmTeam, FrmTeamMember), J22 profile rights applied at the next sign-in
' (frmProfileRights), J29 change own password (frmChangePassword), J30 my profile
' (frmMy_Profile); then the rules they rest on (duplicates refused, the user limit where the code
' applies it, one team per member, the password checks). Each test makes its own rows with a
' unique stamp. J17, J18 and J21 are in MasterFormsTests.
Imports System.Windows.Forms
Imports Xunit
Imports EQMS

''' <summary>
''' Drives the organisation masters end to end: each test opens the main window, reaches a form
''' through its menu item, fills its controls and presses its buttons. It then checks the result in
''' the database through Scalar queries, and also in the dialog texts a DialogAnswerer collects in
''' Seen or in a form's errProvider. Rows the screens need but do not create themselves, such as
''' teams, employees, profiles and an enquiry, are inserted directly with wf_ExecuteStatement. The
''' helpers at the end build employees and profiles from the same stamp, so a name, its login and
''' its password stay linked. The xUnit "Database" collection keeps these tests from running in
''' parallel with other tests in that collection, because they share one database and the signed-in
''' state in modLogin and ObjectForm.
''' </summary>
<Collection("Database")>
Public Class MasterJobTests

    <Fact>
    Public Sub J16_Parameter_AddedEditedDeactivatedDeleted_AndQuickAddedFromEnquiry()
        RunOnUiThread(
            Sub()
                ' The stamp makes the name unique to this run, so the lookups by name below find
                ' only this row.
                Dim name As String = "UT Src " & Stamp()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New DialogAnswerer
                    ' Enquiry entry's "+" beside Source opens the shared parameter screen inside
                    ' the main window.
                    Dim enq As frmNewEnquiry = Open(Of frmNewEnquiry)(main, "tsmOrg_Enquiry")
                    enq.btnAddSource.PerformClick()
                    ' DoEvents processes the window messages queued by the click before the shared
                    ' form reference is read.
                    Application.DoEvents()
                    Dim par As frmParameter = ObjectForm.ObjFrmParameter
                    Assert.NotNull(par)
                    ' The parameter form must be a child of the same main window that the enquiry
                    ' form came from.
                    Assert.Same(main, par.MdiParent)

                    par.cboParaType.SelectedValue = CInt(eUsrParent.Source)
                    par.TxtParameterName.Text = name
                    Press(par.btnSave)
                    ' The query finds the new row by parent type, name and active flag, so it also
                    ' proves that a new parameter is saved as active. The ? markers are filled in
                    ' order from the arguments that follow.
                    Dim id As Integer = CInt(Scalar("SELECT usrcID FROM usrChild WHERE usrpID = ? AND usrcName = ? AND usrcIsActive = ?", 2, name, 1))
                    ' Back in the enquiry, R reloads the list with the new source.
                    enq.btnRefreshSource.PerformClick()
                    ' Values returns the bound ids of the combo, so the check compares ids, not
                    ' display text.
                    Assert.Contains(id, Values(enq.cboSource))

                    ' Picked in the grid, renamed and deactivated: the enquiry no longer offers it.
                    ClickRow(par, par.grdParameter, "grdParameter_CellClick", id)
                    ' Loading through the grid's CellClick handler must fill the editor, and the
                    ' name check proves this before the name is changed.
                    Assert.Equal(name, par.TxtParameterName.Text)
                    par.TxtParameterName.Text = name & " old"
                    par.chkIsActive.Checked = False
                    Press(par.btnSave)
                    ' The rename and the deactivation go through one save, and each is checked on
                    ' its own column.
                    Assert.Equal(name & " old", Scalar("SELECT usrcName FROM usrChild WHERE usrcID = ?", id))
                    Assert.False(CBool(Scalar("SELECT usrcIsActive FROM usrChild WHERE usrcID = ?", id)))
                    enq.btnRefreshSource.PerformClick()
                    ' After the refresh the id is gone from the list even though the row still
                    ' exists, so the enquiry lists only active sources.
                    Assert.DoesNotContain(id, Values(enq.cboSource))

                    ' Unused, it is deleted once the user confirms.
                    ClickRow(par, par.grdParameter, "grdParameter_CellClick", id)
                    Press(par.btnDelete)
                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM usrChild WHERE usrcID = ?", id)))
                    ' The message shown after the delete is part of the result, so its text is
                    ' looked for among every message seen in this block.
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Record Deleted"))
                End Using
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J16_Parameter_SameNameRefusedWithinAType_AllowedInAnother_InUseNotDeleted()
        RunOnUiThread(
            Sub()
                Dim name As String = "UT Dup " & Stamp()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New DialogAnswerer
                    Dim par As frmParameter = Open(Of frmParameter)(main, "tsmOrg_Parameter")
                    ' Worked trace: the first pass saves the name under type 2, the second repeats
                    ' type 2 and must be refused, and the third uses type 3 and must be accepted.
                    ' Both counts below are therefore 1; a count of 2 for type 2 would mean the
                    ' repeat was stored.
                    For Each type As Integer In New Integer() {2, 2, 3}
                        ' The same open form is reused on every pass, and only the type and the
                        ' name are set again before each save.
                        par.cboParaType.SelectedValue = type
                        par.TxtParameterName.Text = name
                        Press(par.btnSave)
                    Next
                    Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM usrChild WHERE usrpID = ? AND usrcName = ?", 2, name)))
                    Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM usrChild WHERE usrpID = ? AND usrcName = ?", 3, name)))

                    ' A priority an enquiry uses stays.
                    Dim id As Integer = CInt(Scalar("SELECT usrcID FROM usrChild WHERE usrpID = ? AND usrcName = ?", 3, name))
                    ' The enquiry links to the type-3 parameter through enqPriority_usrcID, and
                    ' this link is what puts the parameter in use.
                    wf_ExecuteStatement("INSERT INTO Enquiry (enqName, enqPriority_usrcID) VALUES (?, ?)", name, id)
                    Try
                        ClickRow(par, par.grdParameter, "grdParameter_CellClick", id)
                        Press(par.btnDelete)
                        ' The refused delete leaves the count at 1, and the user is shown the
                        ' "Cannot Delete" text.
                        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM usrChild WHERE usrcID = ?", id)))
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Cannot Delete"))
                    Finally
                        ' The enquiry row is removed even when an assertion above fails, so the
                        ' reference does not outlive the test.
                        wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqName = ?", name)
                    End Try
                End Using
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J19_Employee_SavedWithLoginProfileAndTeam_Edited_Searched_SignsIn()
        RunOnUiThread(
            Sub()
                Dim s As String = Stamp()
                ' The team is inserted directly, led by employee 1, so that frmAdhocTeam has an
                ' active team to offer. Its id is then read back by its stamped name.
                wf_ExecuteStatement("INSERT INTO Team (tName, empID, tIsActive) VALUES (?, ?, ?)", "UT Team " & s, 1, 1)
                Dim teamID As Integer = CInt(Scalar("SELECT tID FROM Team WHERE tName = ?", "UT Team " & s))
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim emp As frmEmployee = Open(Of frmEmployee)(main, "tsmOrg_Employee")
                emp.txtName.Text = "UT Emp " & s
                ' The mobile number carries the stamp, so the values before and after the edit can
                ' be told apart; for example, stamp "123" gives "98123" here and "97123" after the
                ' edit.
                emp.txtMobNo.Text = "98" & s
                emp.txtLogin.Text = "ut" & s
                emp.txtPassword.Text = "pw" & s
                emp.cboProfile.SelectedValue = 13
                ' Adhoc > Add: the team is picked in frmAdhocTeam and listed on the employee.
                Using dlg As New DialogAnswerer
                    ' The answer for frmAdhocTeam is registered before btnAddTeam is pressed,
                    ' because that form appears only during the press. Registered afterwards,
                    ' nothing would fill it.
                    Drive(Of frmAdhocTeam)(dlg,
                        Sub(d)
                            d.cboTeam.SelectedValue = teamID
                            d.btnSave.PerformClick()
                        End Sub)
                    Press(emp, "btnAddTeam")
                End Using
                Using dlg As New DialogAnswerer
                    ' This single save writes the employee, its login, its profile and its adhoc
                    ' team together.
                    Press(emp.btnSave)
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Record Saved"))
                End Using
                Dim id As Integer = CInt(Scalar("SELECT empID FROM Employee WHERE empName = ?", "UT Emp " & s))
                Assert.Equal(13, CInt(Scalar("SELECT profID FROM Employee WHERE empID = ?", id)))
                Assert.Equal("ut" & s, CStr(Scalar("SELECT empLoginID FROM Employee WHERE empID = ?", id)))
                Assert.True(CBool(Scalar("SELECT empIsActive FROM Employee WHERE empID = ?", id)))
                ' The adhoc link is keyed by attReportingTo_EmpID, so it is found from the new
                ' employee's id.
                Assert.Equal(teamID, CInt(Scalar("SELECT tID FROM AdhocTeam WHERE attReportingTo_EmpID = ?", id)))
                ' The edition-4 licence type is none (0), where the code applies no user limit.
                Assert.Equal(0, modLogin.lg_LicenseType)

                Using dlg As New DialogAnswerer
                    ' Searched by name, picked, edited.
                    emp.txtSearchName.Text = "UT Emp " & s
                    ' The search runs through btnSearch_Click, called by name with the real button
                    ' as sender. The stamped name must match exactly one grid row.
                    Invoke(emp, "btnSearch_Click", emp.btnSearch, EventArgs.Empty)
                    Assert.Equal(1, emp.grdEmployee.Rows.Count)
                    ClickRow(emp, emp.grdEmployee, "grdEmployee_CellClick", id)
                    Assert.Equal("98" & s, emp.txtMobNo.Text)
                    ' Picking the employee must also reload its adhoc team into grdAdhocTeam.
                    Assert.Equal(1, emp.grdAdhocTeam.Rows.Count)
                    emp.txtMobNo.Text = "97" & s
                    Press(emp.btnSave)
                    Assert.Equal("97" & s, Scalar("SELECT empMobileNo FROM Employee WHERE empID = ?", id))
                    ' One AdhocTeam row after the second save shows that saving an edit does not
                    ' add the team again.
                    Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM AdhocTeam WHERE attReportingTo_EmpID = ?", id)))
                    ' Every message seen in this block must be a "Record Saved" text, so the
                    ' search, the pick and the second save raised no other dialog.
                    Assert.All(dlg.Seen, Sub(t) Assert.Contains("Record Saved", t))
                End Using
                Forget()
                ' The login typed is the one the sign-in takes.
                Assert.NotNull(SignIn(Login:="ut" & s, Password:="pw" & s))
                Assert.Equal(CLng(id), ObjectForm.gl_EmpID)
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J19_Employee_TakenLoginRefused_UserLimitAppliesWhereTheLicenceTypeIsSet()
        RunOnUiThread(
            Sub()
                Dim s As String = Stamp()
                ' An employee with login "ut" plus the stamp exists before the form opens, so the
                ' same login typed below is already taken.
                NewEmployee(s, 13)
                Try
                    Dim main As frmMainEnterprise = OpenMainWindow()
                    Dim emp As frmEmployee = Open(Of frmEmployee)(main, "tsmOrg_Employee")
                    ' FillEmployee gives a new name but the existing login, so only the login
                    ' makes this save invalid.
                    FillEmployee(emp, "UT Twin " & s, "ut" & s)
                    Using dlg As New DialogAnswerer
                        Press(emp.btnSave)
                    End Using
                    ' The refusal appears as error text on the login box rather than as a dialog,
                    ' and nothing with the new name reaches Employee.
                    Assert.Equal("LoginID already exist.", emp.errProvider.GetError(emp.txtLogin))
                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Employee WHERE empName = ?", "UT Twin " & s)))
                    Forget()

                    ' Editions 1, 2, 3, 6 and 7 on SQL Server take licence type 3 and check
                    ' NoOfUsers, which the refusing licence gives as 0: a new employee is refused.
                    TestSetup.SignIn(2)
                    Assert.Equal(3, modLogin.lg_LicenseType)
                    ' frmEmployee is created and shown directly under the edition-2 sign-in, and
                    ' Using disposes both the form and the answerer.
                    Using emp2 As New frmEmployee, dlg As New DialogAnswerer
                        emp2.Show()
                        Application.DoEvents()
                        FillEmployee(emp2, "UT Over " & s, "uo" & s)
                        Press(emp2.btnSave)
                        ' The message quotes the limit itself, which is 0 under this licence.
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("maximum limit of 0 user license"))
                    End Using
                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Employee WHERE empName = ?", "UT Over " & s)))
                Finally
                    ' The Finally block signs in again with the defaults and closes the forms, so
                    ' licence type 3 and its zero user limit do not carry into later tests.
                    Forget()
                    TestSetup.SignIn()
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J19_Employee_InATeamNotDeleted_UnusedDeleted()
        RunOnUiThread(
            Sub()
                Dim s As String = Stamp()
                ' The two employees share the stamp with "m" or "u" appended, so their logins
                ' differ; for example, stamp "123" gives the logins "ut123m" and "ut123u".
                Dim member As Integer = NewEmployee(s & "m", 13)
                Dim unused As Integer = NewEmployee(s & "u", 13)
                ' Only a TeamEmployee row naming the member is added, with tID 0 and no team
                ' created. The refusal below is expected from this membership row alone.
                wf_ExecuteStatement("INSERT INTO TeamEmployee (tID, empID) VALUES (?, ?)", 0, member)
                Try
                    Dim main As frmMainEnterprise = OpenMainWindow()
                    Using dlg As New DialogAnswerer
                        Dim emp As frmEmployee = Open(Of frmEmployee)(main, "tsmOrg_Employee")
                        ClickRow(emp, emp.grdEmployee, "grdEmployee_CellClick", member)
                        Press(emp.btnDelete)
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Cannot Delete"))
                        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM Employee WHERE empID = ?", member)))
                        ' One answerer covers both attempts, so Seen holds the messages from both
                        ' deletes, and each check looks for its own text.
                        ClickRow(emp, emp.grdEmployee, "grdEmployee_CellClick", unused)
                        Press(emp.btnDelete)
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("Record Deleted"))
                        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Employee WHERE empID = ?", unused)))
                    End Using
                Finally
                    ' The membership row is removed whether or not the assertions passed.
                    wf_ExecuteStatement("DELETE FROM TeamEmployee WHERE empID = ?", member)
                    Forget()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub J20_Team_SavedWithOwnerAndMember_MemberRemoved()
        RunOnUiThread(
            Sub()
                Dim s As String = Stamp()
                ' The owner and the member are different employees, so the checks can tell
                ' Team.empID (the owner) apart from TeamEmployee.empID (the member).
                Dim owner As Integer = NewEmployee(s & "o", 13)
                Dim member As Integer = NewEmployee(s & "m", 13)
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim team As frmTeam = Open(Of frmTeam)(main, "tsmOrg_Team")
                team.txtTeamName.Text = "UT Team " & s
                team.cboOwner.SelectedValue = owner
                ' AddMember also asserts that the grid now lists exactly one member.
                AddMember(team, member)
                Using dlg As New DialogAnswerer
                    Press(team.btnSave)
                    Dim id As Integer = CInt(Scalar("SELECT tID FROM Team WHERE tName = ?", "UT Team " & s))
                    Assert.Equal(owner, CInt(Scalar("SELECT empID FROM Team WHERE tID = ?", id)))
                    Assert.Equal(member, CInt(Scalar("SELECT empID FROM TeamEmployee WHERE tID = ?", id)))

                    ' Picked again, its member is listed; removed and saved, the member leaves.
                    ClickRow(team, team.grdTeam, "grdTeam_CellClick", id)
                    Assert.Equal("UT Team " & s, team.txtTeamName.Text)
                    Assert.Equal(owner, CInt(team.cboOwner.SelectedValue))
                    Assert.Equal(1, team.grdTeamMember.Rows.Count)
                    ' Making row 0 current lets btnDel remove that member from the grid, but the
                    ' removal reaches the database only with the next save.
                    CurrentRow(team.grdTeamMember, 0)
                    team.btnDel.PerformClick()
                    Press(team.btnSave)
                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM TeamEmployee WHERE tID = ?", id)))
                    ' The team keeps its owner after its only member is removed.
                    Assert.Equal(owner, CInt(Scalar("SELECT empID FROM Team WHERE tID = ?", id)))
                End Using
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J20_Team_MemberOfAnotherTeamRefused()
        RunOnUiThread(
            Sub()
                Dim s As String = Stamp()
                Dim member As Integer = NewEmployee(s, 13)
                ' The member is first put in another team by SQL, with employee 1 as that team's
                ' owner.
                wf_ExecuteStatement("INSERT INTO Team (tName, empID, tIsActive) VALUES (?, ?, ?)", "UT First " & s, 1, 1)
                wf_ExecuteStatement("INSERT INTO TeamEmployee (tID, empID) VALUES (?, ?)", CInt(Scalar("SELECT tID FROM Team WHERE tName = ?", "UT First " & s)), member)
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim team As frmTeam = Open(Of frmTeam)(main, "tsmOrg_Team")
                team.txtTeamName.Text = "UT Second " & s
                ' The owner is employee 1 again, so only the member makes this save invalid.
                team.cboOwner.SelectedValue = 1
                AddMember(team, member)
                Using dlg As New DialogAnswerer
                    Press(team.btnSave)
                    ' The refusal is error text on the member grid. The whole second team is left
                    ' unsaved, not saved without its member.
                    Assert.Contains("already belongs to another team", team.errProvider.GetError(team.grdTeamMember))
                    Assert.Equal(0L, CLng(Scalar("SELECT COUNT(1) FROM Team WHERE tName = ?", "UT Second " & s)))
                End Using
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J22_ProfileRights_Saved_DenyMenusAndButtonsAtTheNextSignIn()
        RunOnUiThread(
            Sub()
                Dim s As String = Stamp()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New DialogAnswerer
                    ' Admin > Profile Rights: a new profile that may view products, nothing else.
                    Dim pr As frmProfileRights = Open(Of frmProfileRights)(main, "tsmProfileRights")
                    pr.txtProfile.Text = "UT Prof " & s
                    ' Each grid row is one module, with the module id in cell 0. Only the row with
                    ' id 4 gets True in cell 2, which the checks below read back as prCanView.
                    For Each row As DataGridViewRow In pr.grdProfileDetails.Rows
                        If CInt(row.Cells(0).Value) = 4 Then row.Cells(2).Value = True
                    Next
                    Press(pr.btnSave)
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Record Saved"))
                End Using
                Dim prof As Integer = CInt(Scalar("SELECT profID FROM Profile WHERE profName = ?", "UT Prof " & s))
                Assert.True(CBool(Scalar("SELECT prCanView FROM ProfileRights WHERE profID = ? AND modID = ?", prof, 4)))
                ' An unticked right reads back false, whether it is another flag of module 4 or
                ' the view flag of module 1, whose row was left untouched.
                Assert.False(CBool(Scalar("SELECT prCanAdd FROM ProfileRights WHERE profID = ? AND modID = ?", prof, 4)))
                Assert.False(CBool(Scalar("SELECT prCanView FROM ProfileRights WHERE profID = ? AND modID = ?", prof, 1)))
                Forget()

                ' An employee holding it signs in: only Product is offered, and read-only.
                NewEmployee(s, prof)
                ' The rights are read at sign-in, so a new main window is opened under this login.
                main = OpenMainWindow(Login:="ut" & s, Password:="pw" & s)
                Assert.True(main.tsmOrg_Product.Enabled)
                Assert.False(main.tsmOrg_Parameter.Enabled)
                Assert.False(main.tsmOrg_Employee.Enabled)
                Assert.False(main.tsmProfileRights.Enabled)
                Dim prod As frmProduct = Open(Of frmProduct)(main, "tsmOrg_Product")
                ' With only the view right, the Product form opens, but its new, save and delete
                ' buttons are disabled.
                Assert.False(prod.btnNew.Enabled)
                Assert.False(prod.btnSave.Enabled)
                Assert.False(prod.btnDelete.Enabled)
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J29_ChangePassword_Changed_OldOneThenRefusedAtSignIn()
        RunOnUiThread(
            Sub()
                Dim s As String = Stamp()
                ' SelfProfile gives the employee just enough rights to reach Change Password and
                ' My Profile.
                NewEmployee(s, SelfProfile(s))
                Dim main As frmMainEnterprise = OpenMainWindow(Login:="ut" & s, Password:="pw" & s)
                Using dlg As New DialogAnswerer
                    Dim cp As frmChangePassword = Open(Of frmChangePassword)(main, "tsmChangePassword")
                    cp.txtOldPwd.Text = "pw" & s
                    cp.txtNewPwd.Text = "new" & s
                    cp.txtConfirmPwd.Text = "new" & s
                    Press(cp.btnSave)
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Record Saved"))
                End Using
                Forget()
                ' The login form is driven directly, not through SignIn, so that its refusal
                ' message is captured in Seen.
                Using login As New frmLogin, dlg As New DialogAnswerer
                    login.Show()
                    Application.DoEvents()
                    login.txtLoginID.Text = "ut" & s
                    ' The old password is typed here, and after the change it must be refused.
                    login.txtPassword.Text = "pw" & s
                    login.btnOK.PerformClick()
                    Application.DoEvents()
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Invalid Login ID or Password"))
                End Using
                ' Only the new password signs in now.
                Assert.NotNull(SignIn(Login:="ut" & s, Password:="new" & s))
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J29_ChangePassword_WrongOldPasswordOrMismatchedConfirmation_Refused()
        RunOnUiThread(
            Sub()
                Dim s As String = Stamp()
                Dim id As Integer = NewEmployee(s, SelfProfile(s))
                Dim main As frmMainEnterprise = OpenMainWindow(Login:="ut" & s, Password:="pw" & s)
                Using dlg As New DialogAnswerer
                    Dim cp As frmChangePassword = Open(Of frmChangePassword)(main, "tsmChangePassword")
                    ' Three refusals are tried on one open form, each changing one input: first a
                    ' wrong old password, then the right old password with a confirmation that
                    ' differs, then an empty new password.
                    cp.txtOldPwd.Text = "wrong"
                    cp.txtNewPwd.Text = "new" & s
                    cp.txtConfirmPwd.Text = "new" & s
                    Press(cp.btnSave)
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Old Password Did Not Match"))
                    cp.txtOldPwd.Text = "pw" & s
                    cp.txtConfirmPwd.Text = "other" & s
                    Press(cp.btnSave)
                    Assert.Contains(dlg.Seen, Function(t) t.Contains("Confirm Password Did Not Match"))
                    cp.txtNewPwd.Text = ""
                    Press(cp.btnSave)
                    ' The empty case shows as error text on the new-password box, not as a dialog
                    ' like the other two cases.
                    Assert.Equal("Please Enter New Password", cp.errProvider.GetError(cp.txtNewPwd))
                End Using
                ' After all three refusals the stored password is still the plain value that
                ' NewEmployee wrote.
                Assert.Equal("pw" & s, Scalar("SELECT empPassword FROM Employee WHERE empID = ?", id))
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J30_MyProfile_ShowsTheSignedInEmployeeAndTeams()
        RunOnUiThread(
            Sub()
                Dim s As String = Stamp()
                Dim id As Integer = NewEmployee(s, SelfProfile(s))
                ' The email and mobile number are set by SQL because NewEmployee leaves them
                ' empty.
                wf_ExecuteStatement("UPDATE Employee SET empEmail = ?, empMobileNo = ? WHERE empID = ?", s & "@corp.test", "96" & s, id)
                ' A member of one team (led by Admin), the leader of another.
                wf_ExecuteStatement("INSERT INTO Team (tName, empID, tIsActive) VALUES (?, ?, ?)", "UT In " & s, 1, 1)
                wf_ExecuteStatement("INSERT INTO TeamEmployee (tID, empID) VALUES (?, ?)", CInt(Scalar("SELECT tID FROM Team WHERE tName = ?", "UT In " & s)), id)
                ' The second team is led by the new employee and has no member rows.
                wf_ExecuteStatement("INSERT INTO Team (tName, empID, tIsActive) VALUES (?, ?, ?)", "UT Led " & s, id, 1)
                Dim main As frmMainEnterprise = OpenMainWindow(Login:="ut" & s, Password:="pw" & s)
                Using dlg As New DialogAnswerer
                    Dim mp As frmMy_Profile = Open(Of frmMy_Profile)(main, "tsmMy_Profile")
                    Assert.Equal("UT Emp " & s, mp.lblEmpName.Text)
                    Assert.Equal(s & "@corp.test", mp.lblEmpEmailID.Text)
                    Assert.Equal("96" & s, mp.lblEmpMobileNo.Text)
                    Dim teams As New List(Of String)
                    ' The list items are DataRowView rows, and the text of each is read from its
                    ' tName column.
                    For Each item As DataRowView In mp.lstTeamList.Items
                        teams.Add(CStr(item("tName")))
                    Next
                    ' Each entry is the team name followed by its leader in brackets, and the
                    ' order is asserted too; for example, stamp "123" expects "UT In 123 (Admin)"
                    ' then "UT Led 123 (UT Emp 123)".
                    Assert.Equal(New String() {"UT In " & s & " (Admin)", "UT Led " & s & " (UT Emp " & s & ")"}, teams.ToArray())
                    ' No dialog of any kind may appear while My Profile loads.
                    Assert.Empty(dlg.Seen)
                End Using
                Forget()
            End Sub)
    End Sub

#Region "Helpers"

    ''' <summary>An active employee "UT Emp stamp", login "utstamp", password "pwstamp".</summary>
    Private Shared Function NewEmployee(ByVal S As String, ByVal ProfID As Integer) As Integer
        ' The employee is inserted as active with the profile given, and no email or mobile number
        ' is set.
        wf_ExecuteStatement("INSERT INTO Employee (empName, empLoginID, empPassword, profID, empIsActive) VALUES (?, ?, ?, ?, ?)",
                            "UT Emp " & S, "ut" & S, "pw" & S, ProfID, 1)
        ' The id is read back by login, so this relies on no other employee holding the same
        ' stamped login.
        Return CInt(Scalar("SELECT empID FROM Employee WHERE empLoginID = ?", "ut" & S))
    End Function

    ''' <summary>A profile that may view My Profile and view and edit Change Password.</summary>
    Private Shared Function SelfProfile(ByVal S As String) As Integer
        ' The profile is read back by its stamped name. The two rights rows give view and edit on
        ' module 29 and view only on module 45, with every other flag 0.
        wf_ExecuteStatement("INSERT INTO Profile (profName) VALUES (?)", "UT Self " & S)
        Dim prof As Integer = CInt(Scalar("SELECT profID FROM Profile WHERE profName = ?", "UT Self " & S))
        wf_ExecuteStatement("INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (?, 29, 1, 0, 1, 0, 0, 0, 0)", prof)
        wf_ExecuteStatement("INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanCancel, prCanExport) VALUES (?, 45, 1, 0, 0, 0, 0, 0, 0)", prof)
        Return prof
    End Function

    ''' <summary>
    ''' Only the name, the login, a fixed password "pw" and profile 13 are filled. Callers choose
    ''' the login to decide whether the save runs into a taken login.
    ''' </summary>
    Private Shared Sub FillEmployee(ByVal Emp As frmEmployee, ByVal Name As String, ByVal Login As String)
        Emp.txtName.Text = Name
        Emp.txtLogin.Text = Login
        Emp.txtPassword.Text = "pw"
        Emp.cboProfile.SelectedValue = 13
    End Sub

    ''' <summary>Team Member > Add: the employee is picked in FrmTeamMember.</summary>
    Private Shared Sub AddMember(ByVal Team As frmTeam, ByVal EmpID As Integer)
        ' The answer for FrmTeamMember is registered before btnAdd opens it. The row count check
        ' at the end means this helper suits only a team whose member grid was empty.
        Using dlg As New DialogAnswerer
            Drive(Of FrmTeamMember)(dlg,
                Sub(d)
                    d.cboTeamMember.SelectedValue = EmpID
                    d.btnSave.PerformClick()
                End Sub)
            Press(Team, "btnAdd")
        End Using
        Assert.Equal(1, Team.grdTeamMember.Rows.Count)
    End Sub

    ''' <summary>
    ''' Each combo item must be a DataRowView that holds the ValueMember column, so the combo has to
    ''' be bound to a data view; an empty combo gives an empty list.
    ''' </summary>
    Private Shared Function Values(ByVal Combo As ComboBox) As List(Of Integer)
        Dim list As New List(Of Integer)
        For Each item As DataRowView In Combo.Items
            list.Add(CInt(item(Combo.ValueMember)))
        Next
        Return list
    End Function

#End Region

End Class
