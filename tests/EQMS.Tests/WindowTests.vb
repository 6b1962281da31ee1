' The edition main windows behind the licence notice (J1), the first-run wizard (J36) and the
' screens that build Infragistics controls. Menus are walked as a user offers them:
' every leaf item that is visible and enabled (with its parents) for the signed-in admin.
' A message box captioned "EQMS" is the program's error box (MsgBox(ex.Message, ..., "EQMS")).
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports EQMS

<Collection("Database")>
Public Class WindowTests

    ''' <summary>
    ''' Each edition's window opens behind the notice; every offered item (Help and Exit aside:
    ''' they start a browser or end the program) opens a screen or asks its question without an
    ''' error box, and the sampled items open the screen their handler names.
    ''' </summary>
    <Theory>
    <InlineData(1, "frmMain", "tsmMyEnquiry:frmMyNewEnquiry tsmOrg_Profile:frmProfileRights tsmOrg_INISetting:frmSQLSettings tsmRegisteredTo:frmRegister tsmOrg_CreateDatabase:frmCreateDatabase tsmOrg_SMS:frmSendSMS")>
    <InlineData(2, "frmMain", "tsmOrg_Enquiry:frmNewEnquiry tsmiforcelogout:frmForceLogin")>
    <InlineData(3, "frmMainProfessional", "tsmProfileRights:frmProfileRights tsmRegisterTo:frmRegister tsmINISettings:frmSQLSettings tsmOrg_Tax:frmTax tsmMy_Dashboard:frmMy_Dashboard")>
    <InlineData(7, "frmMainProfessional", "tsmOrg_Customer:frmCustomer tsmiTeamRepDash:frmTeamDashboard")>
    <InlineData(4, "frmMainEnterprise", "tsmINISettings:frmSQLSettings tsmMy_Dashboard:frmMy_Dashboard tsmiTeamRepDash:frmTeamDashboard tsmOrg_Report:frmReports")>
    <InlineData(6, "MyEditionMain", "tsmMyEnquiry:frmMyNewEnquiry tsmiProductMaster:frmProduct tsmRegisterTo:frmRegister")>
    Public Sub EditionWindow_OpensBehindTheNotice_AndItsOfferedItemsOpenTheirScreens(ByVal Edition As Integer, ByVal Window As String, ByVal Sample As String)
        RunOnUiThread(
            Sub()
                Dim main As Form = OpenMain(Edition)
                Try
                    Assert.Equal(Window, main.GetType().Name)
                    Assert.True(main.Visible)
                    Dim opened As Dictionary(Of String, String) = ClickAll(main)
                    Assert.True(opened.Count > 5, String.Join(", ", opened.Keys))
                    For Each pair As KeyValuePair(Of String, String) In opened
                        Assert.True(pair.Value.Trim() <> "", pair.Key & " opened nothing")
                        Assert.DoesNotContain("MessageBoxForm: EQMS", pair.Value)
                    Next
                    For Each item As String In Sample.Split(" "c)
                        Assert.StartsWith(item.Split(":"c)(1) & " ", opened(item.Split(":"c)(0)))
                    Next
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' frmMainProfessional's items that had no code ask what the same items ask in frmMain: the
    ''' attachment backup asks for a folder, the restore for a file; its reminder timer runs from
    ''' Load and opens the reminder screen once a follow-up is due.
    ''' </summary>
    <Fact>
    Public Sub Professional_AttachmentItemsAsk_AndTheReminderTimerOpensTheReminder()
        RunOnUiThread(
            Sub()
                Dim main As Form = OpenMain(3)
                Dim enqID As Long = 0
                Try
                    Using dlg As New DialogAnswerer
                        Item(main, "tsmAttachmentBackup").PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.Contains("DMS path not set"))
                        Assert.Contains(dlg.Seen, Function(t) t.StartsWith("DialogForm: Browse For Folder"))
                        dlg.Seen.Clear()
                        Item(main, "tsmAttachmentRestore").PerformClick()
                        Assert.Contains(dlg.Seen, Function(t) t.StartsWith("DialogForm: Open"))
                    End Using
                    Dim timer As System.Windows.Forms.Timer = CType(main, frmMainProfessional).tmrReminder
                    Assert.True(timer.Enabled)
                    wf_ExecuteStatement("INSERT INTO Enquiry (enqName, empID, enqStatus_syscID, enqIsReminderNeeded, enqRemindOn) VALUES (?, ?, ?, ?, ?)", "WT reminder", 1, 0, 1, Today.AddDays(-1))
                    enqID = CLng(wf_FillStatement("SELECT MAX(enqID) FROM Enquiry").Rows(0)(0))
                    Using dlg As New DialogAnswerer
                        main.GetType().GetMethod("tmrReminder_Tick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, New Object() {timer, EventArgs.Empty})
                        Application.DoEvents()
                        Assert.DoesNotContain(dlg.Seen, Function(t) t.StartsWith("MessageBoxForm: EQMS"))
                    End Using
                    Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmReminder)
                Finally
                    wf_ExecuteStatement("DELETE FROM Enquiry WHERE enqID = ?", enqID)
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    ''' <summary>My Edition's explorer bar groups open the same screens as My > Enquiry, Followup
    ''' and Closure, in the same mode.</summary>
    <Fact>
    Public Sub MyEdition_ExplorerBarGroupsOpenEnquiryFollowupAndClosure()
        RunOnUiThread(
            Sub()
                Dim main As Form = OpenMain(6)
                Try
                    Dim bar As Control = main.Controls.Find("UExplorerbar", True)(0)
                    Using dlg As New DialogAnswerer
                        For Each group As String In New String() {"Enquiry", "Follow-Up", "Closure"}
                            CType(bar.Controls(group), Button).PerformClick()
                            Application.DoEvents()
                        Next
                        Assert.Empty(dlg.Seen)
                    End Using
                    Assert.Equal(38L, ObjectForm.ObjFrmFollowUp.LoadFolloup)
                    Assert.Equal(39L, ObjectForm.ObjFrmEnquiryStatus.LoadClosure)
                    Assert.True(ObjectForm.ObjFrmMyNewEnquiry.Visible)
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    ''' <summary>The two enquiry screens open from their menus with every visible control inside
    ''' its parent and of a usable size.</summary>
    <Fact>
    Public Sub EnquiryScreens_OpenWithTheirControlsLaidOut()
        RunOnUiThread(
            Sub()
                Dim main As Form = OpenMain(4)
                ' Maximized needs a window manager, which Xvfb lacks: the window gets a maximized one's bounds.
                main.Bounds = Screen.PrimaryScreen.WorkingArea
                Try
                    For Each pair As String() In {New String() {"tsmOrg_Enquiry", "frmNewEnquiry"}, New String() {"tsmMyEnquiry", "frmMyNewEnquiry"}}
                        Using dlg As New DialogAnswerer
                            Item(main, pair(0)).PerformClick()
                            Application.DoEvents()
                            Assert.Empty(dlg.Seen)
                        End Using
                        Dim screen As Form = main.MdiChildren.First(Function(f) f.GetType().Name = pair(1))
                        Assert.True(screen.Controls.Count >= 6)
                        Assert.True(screen.Controls.Find("txtName", True)(0).Visible)
                        Assert.Equal("", Misplaced(screen))
                    Next
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' Every form with Infragistics controls opens without an error box: through the Enterprise
    ''' window's menus, or as its opener opens it (the dashboard pieces as the missing dashboard
    ''' would, with an employee and a date range; My Team from its hidden menu's handler).
    ''' </summary>
    <Fact>
    Public Sub EveryInfragisticsForm_OpensWithoutAnError()
        RunOnUiThread(
            Sub()
                Dim main As Form = OpenMain(4)
                Try
                    Dim opened As New Dictionary(Of String, String)
                    For Each pair As KeyValuePair(Of String, String) In ClickAll(main)
                        opened(pair.Value.Split(" "c)(0)) = pair.Value
                    Next
                    Dim enqID As Long = CLng(wf_FillStatement("SELECT COALESCE(MAX(enqID), 0) FROM Enquiry").Rows(0)(0))
                    Dim setup As New Dictionary(Of String, Action(Of Form)) From {
                        {"frmAssignEnquiryMoreDetail", Sub(f) CType(f, frmAssignEnquiryMoreDetail).SetEnquiryNo = enqID},
                        {"frmMISZoom", Sub(f) CType(f, frmMISZoom).DataTable = New DataTable},
                        {"frmMyTeam", Sub(f) ObjectForm.ObjFrmMyTeam = CType(f, frmMyTeam)}}
                    For Each t As Type In GetType(frmLogin).Assembly.GetTypes()
                        If Not GetType(Form).IsAssignableFrom(t) OrElse Not t.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Any(Function(fi) fi.FieldType.FullName.StartsWith("Infragistics.")) Then Continue For
                        If t.Name.StartsWith("frmMain") OrElse t Is GetType(MyEditionMain) OrElse t Is GetType(frmWizard) OrElse opened.ContainsKey(t.Name) Then Continue For
                        Using dlg As New DialogAnswerer
                            Dim f As Form = CType(Activator.CreateInstance(t), Form)
                            For Each value As KeyValuePair(Of String, Object) In New Dictionary(Of String, Object) From {{"wlEmpID", 1L}, {"wlTeamID", 0L}, {"FromDate", Today.AddDays(-30)}, {"ToDate", Today}, {"ComboIndex", 0}}
                                If t.Name.StartsWith("frmDash_") AndAlso t.GetProperty(value.Key) IsNot Nothing Then t.GetProperty(value.Key).SetValue(f, value.Value)
                            Next
                            If setup.ContainsKey(t.Name) Then setup(t.Name)(f)
                            f.MdiParent = main
                            f.Show()
                            Application.DoEvents()
                            opened(t.Name) = t.Name & " " & String.Join(" || ", dlg.Seen)
                        End Using
                    Next
                    Assert.True(opened.Count > 40, String.Join(", ", opened.Keys))
                    Assert.Contains("frmDash_PendingFollowup", opened.Keys)
                    For Each screen As String In opened.Values
                        Assert.DoesNotContain("MessageBoxForm: EQMS", screen)
                    Next
                Finally
                    TestSetup.CloseForms()
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' On an empty UsrChild (no follow-up type) the route opens the wizard. Skip on its first page
    ''' shows the main window and writes nothing; Next through the pages with employees, a team,
    ''' products and regions, then Finish, writes the rows and shows the main window.
    ''' </summary>
    <Fact>
    Public Sub Wizard_SkipShowsTheMainWindow_FinishWritesItsRows()
        RunOnUiThread(
            Sub()
                Dim before As Long() = MaxIDs()
                wf_ExecuteStatement("UPDATE usrChild SET usrpID = ? WHERE usrpID = ?", -4, 4)
                Try
                    ' Skip
                    Dim seen As List(Of String) = DriveWizard(Sub(w) w.btnIntroClose.PerformClick())
                    Assert.Empty(seen)
                    Assert.True(BasCommon.ow_Main.Visible)
                    Assert.Equal(before, MaxIDs())
                    TestSetup.CloseForms()

                    ' Next ... Finish
                    seen = DriveWizard(
                        Sub(w)
                            w.btnNxtEmployee.PerformClick()
                            w.txtEmployee.Lines = New String() {"WTa Ravi Kumar", "", "WTb Sita Rao"}
                            w.btnNextTeam.PerformClick()
                            w.rbTeam.Checked = True
                            w.txtTeam.Text = "WT Sales North"
                            w.cboTM.SelectedIndex = 0
                            w.btnNxtProduct.PerformClick()
                            w.txtProduct.Lines = New String() {"WT Pump,2500", "WT Valve", "WT Gear,300,"}
                            w.btnNxtRegion.PerformClick()
                            w.txtRegion.Lines = New String() {"WT North"}
                            w.btnNxtFollwup.PerformClick()
                            w.btnNxtStatus.PerformClick()
                            w.btnNxtFinish.PerformClick()
                            w.btnFinish.PerformClick()
                        End Sub)
                    Assert.Empty(seen)
                    Assert.True(BasCommon.ow_Main.Visible)
                    Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is frmWizard)
                    Dim emp As DataTable = wf_FillStatement("SELECT empLoginID, empPassword, profID, empID FROM Employee WHERE empID > ? ORDER BY empID", before(0))
                    Assert.Equal(2, emp.Rows.Count)
                    Assert.Equal("WTa", emp.Rows(0)("empLoginID"))
                    Assert.Equal("WTb", emp.Rows(1)("empPassword"))
                    Assert.Equal({14L, 13L}, {CLng(emp.Rows(0)("profID")), CLng(emp.Rows(1)("profID"))})
                    Dim team As DataTable = wf_FillStatement("SELECT tName, empID, tID FROM Team WHERE tID > ?", before(1))
                    Assert.Equal("WT Sales North", team.Rows(0)("tName"))
                    Assert.Equal(CLng(emp.Rows(0)("empID")), CLng(team.Rows(0)("empID")))
                    Assert.Equal(CLng(emp.Rows(1)("empID")), CLng(wf_FillStatement("SELECT empID FROM TeamEmployee WHERE tID = ?", team.Rows(0)("tID")).Rows(0)(0)))
                    Dim product As DataTable = wf_FillStatement("SELECT ProdName, ProdPrice FROM Product WHERE prodID > ? ORDER BY prodID", before(2))
                    Assert.Equal({"WT Pump", "WT Valve", "WT Gear"}, product.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
                    Assert.Equal({2500.0, 1.0, 300.0}, product.Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r(1))).ToArray())
                    Dim child As DataTable = wf_FillStatement("SELECT usrpID, COUNT(*) FROM usrChild WHERE usrcID > ? GROUP BY usrpID ORDER BY usrpID", before(3))
                    Assert.Equal({4L, 5L, 6L, 7L, 8L}, child.Rows.Cast(Of DataRow)().Select(Function(r) CLng(r(0))).ToArray())
                    Assert.Equal("WT North", wf_FillStatement("SELECT usrcName FROM usrChild WHERE usrpID = ? AND usrcID > ?", 8, before(3)).Rows(0)(0))
                Finally
                    TestSetup.CloseForms()
                    wf_ExecuteStatement("DELETE FROM TeamEmployee WHERE tID > ?", before(1))
                    wf_ExecuteStatement("DELETE FROM Team WHERE tID > ?", before(1))
                    wf_ExecuteStatement("DELETE FROM Employee WHERE empID > ?", before(0))
                    wf_ExecuteStatement("DELETE FROM Product WHERE prodID > ?", before(2))
                    wf_ExecuteStatement("DELETE FROM usrChild WHERE usrcID > ?", before(3))
                    wf_ExecuteStatement("UPDATE usrChild SET usrpID = ? WHERE usrpID = ?", 4, -4)
                End Try
            End Sub)
    End Sub

#Region "Helpers"
    ''' <summary>The edition's main window behind the notice (TestSetup.OpenMainWindow), opened
    ''' without an error box.</summary>
    Private Shared Function OpenMain(ByVal Edition As Integer) As Form
        Using dlg As New DialogAnswerer
            Dim main As Form = TestSetup.OpenMainWindow(Edition)
            Assert.Empty(dlg.Seen)
            Return main
        End Using
    End Function

    ''' <summary>
    ''' Clicks every offered leaf of the window's menus outside Help and Exit. Returns for each item
    ''' the forms it opened (then closed with Close, so their own Closing runs) and the dialogs seen.
    ''' </summary>
    Private Shared Function ClickAll(ByVal Main As Form) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each item As ToolStripMenuItem In Offered(Main.MainMenuStrip.Items).ToList()
            Dim before As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
            Using dlg As New DialogAnswerer
                item.PerformClick()
                Application.DoEvents()
                Dim opened As Form() = Application.OpenForms.Cast(Of Form)().Except(before).ToArray()
                result(item.Name) = String.Join(" ", opened.Select(Function(f) f.GetType().Name)) & " " & String.Join(" || ", dlg.Seen)
                For Each f As Form In opened
                    f.Close()
                Next
                Application.DoEvents()
            End Using
        Next
        Return result
    End Function

    Private Shared Iterator Function Offered(ByVal Items As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        For Each item As ToolStripMenuItem In Items.OfType(Of ToolStripMenuItem)()
            If Not item.Available OrElse Not item.Enabled OrElse {"Help", "Exit"}.Contains(If(item.Text, "").Replace("&", "")) Then Continue For
            If item.DropDownItems.Count = 0 Then Yield item
            For Each leaf As ToolStripMenuItem In Offered(item.DropDownItems)
                Yield leaf
            Next
        Next
    End Function

    Private Shared Function Item(ByVal Main As Form, ByVal Name As String) As ToolStripMenuItem
        Return Offered(Main.MainMenuStrip.Items).First(Function(i) i.Name = Name)
    End Function

    ''' <summary>The visible controls that reach outside their parent or have no size, by name.</summary>
    Private Shared Function Misplaced(ByVal Parent As Control) As String
        Dim bad As String = ""
        For Each c As Control In Parent.Controls
            If Not c.Visible Then Continue For
            If c.Width <= 0 OrElse c.Height <= 0 OrElse Not New Rectangle(Point.Empty, Parent.ClientSize).Contains(New Rectangle(c.Location, New Size(Math.Min(c.Width, Parent.ClientSize.Width), c.Height))) Then bad &= c.Name & " "
            bad &= Misplaced(c)
        Next
        Return bad
    End Function

    ''' <summary>
    ''' Runs the notice's route with UsrChild empty; once the wizard shows, runs Drive on it and then
    ''' answers (and returns) any message box.
    ''' </summary>
    Private Shared Function DriveWizard(ByVal Drive As Action(Of frmWizard)) As List(Of String)
        Dim seen As New List(Of String)
        Dim driven As Boolean = False
        Dim notice As Form = TestSetup.SignIn()
        Using timer As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                        If TypeOf f Is frmWizard AndAlso f.Visible AndAlso Not driven Then
                            driven = True
                            Drive(CType(f, frmWizard))
                        ElseIf f.Modal AndAlso Not TypeOf f Is frmWizard Then
                            seen.Add(f.Text)
                            f.DialogResult = DialogResult.OK
                        End If
                    Next
                End Sub
            timer.Start()
            TestSetup.OpenBehindNotice(notice)
        End Using
        Assert.True(driven)
        Return seen
    End Function

    Private Shared Function MaxIDs() As Long()
        Return {"SELECT MAX(empID) FROM Employee", "SELECT COALESCE(MAX(tID), 0) FROM Team", "SELECT COALESCE(MAX(prodID), 0) FROM Product", "SELECT COALESCE(MAX(usrcID), 0) FROM usrChild"} _
            .Select(Function(q) CLng(wf_FillStatement(q).Rows(0)(0))).ToArray()
    End Function

#End Region

End Class
