' The report jobs run from frmMainEnterprise's menus on enquiries the test
' enters in the columns the program writes: J23 My / Team reports (frmMyTeamReports) and the
' Organisation report (frmReports), J24 enquiry history (frmEnquiryHistory, frmAdhocTeamEnquiry),
' J25 MIS (frmMyMIS, frmMISZoom), J26 dashboards (frmMy_Dashboard, frmTeamDashboard), J27 the
' monthly report (frmMonthlyReport); then the rules they rest on (a quick date's range, export).
' Each test makes its own employee / team / enquiries with a unique stamp, so rows that other tests
' leave for the administrator do not matter.
Imports System.Reflection
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Xunit
Imports EQMS

<Collection("Database")>
Public Class ReportJobTests

    <Fact>
    Public Sub J23_MyAndTeamReport_ListTheEnteredEnquiries()
        RunOnUiThread(
            Sub()
                Dim d As Entered = Enter()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New DialogAnswerer
                    ' My > Reports > Report: the signed-in employee's enquiries of this month.
                    Dim myRep As frmMyTeamReports = Open(Of frmMyTeamReports)(main, "tsmMy_ReportsMain")
                    SelectNode(myRep.tvReports, "EQMS\Enquiry\List")
                    Dim names As List(Of String) = Column(myRep.ultragrdReports, "Customer Name")
                    Assert.Contains(d.Name & " mine", names)
                    Assert.DoesNotContain(d.Name & " member", names)
                    Assert.DoesNotContain(d.Name & " old", names)
                    myRep.Close()

                    ' Team Manager > Reports > Team Report: the team member's and the leader's own.
                    Dim team As frmMyTeamReports = Open(Of frmMyTeamReports)(main, "tsmTM_TeamReport")
                    SelectNode(team.tvReports, "EQMS\Team\Enquiry\List")
                    names = Column(team.ultragrdReports, "Customer Name")
                    Assert.Contains(d.Name & " member", names)
                    Assert.Contains(d.Name & " mine", names)
                    Dim i As Integer = names.IndexOf(d.Name & " member")
                    Assert.Equal(d.Name & " emp", CStr(team.ultragrdReports.Rows(i).Cells("Employee").Value))
                    Assert.Equal("RJ Team " & d.Stamp, CStr(team.ultragrdReports.Rows(i).Cells("Team").Value))
                    Assert.Empty(dlg.Seen)
                End Using
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J23_OrganisationReport_ListsEveryEmployeesEnquiries()
        RunOnUiThread(
            Sub()
                Dim d As Entered = Enter()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New DialogAnswerer
                    Dim org As frmReports = Open(Of frmReports)(main, "tsmOrg_Report")
                    SelectNode(org.tvReports, "EQMS\Enquiry List")
                    Dim names As List(Of String) = Column(org.ultragrdReports, "Customer Name")
                    Assert.Contains(d.Name & " mine", names)
                    Assert.Contains(d.Name & " member", names)
                    Assert.DoesNotContain(d.Name & " old", names)
                    SelectNode(org.tvReports, "EQMS\Status")
                    names = Column(org.ultragrdReports, "Customer Name")
                    Assert.Contains(d.Name & " member", names)
                    Assert.Equal("Lost", CStr(org.ultragrdReports.Rows(names.IndexOf(d.Name & " member")).Cells("Status").Value))
                    Assert.DoesNotContain(d.Name & " mine", names)
                    Assert.Empty(dlg.Seen)
                End Using
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J24_EnquiryHistory_ListsAndShowsTheEnquiry_AndAdhocTeam()
        RunOnUiThread(
            Sub()
                Dim d As Entered = Enter()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New DialogAnswerer
                    ' Organization > Reports > Enquiry History: every enquiry; a click shows its details.
                    Dim hist As frmEnquiryHistory = Open(Of frmEnquiryHistory)(main, "tsmOrg_EnquiryHistory")
                    Dim row As Integer = RowOf(hist.grdEnquiry, 4, d.Name & " member")
                    Assert.True(row >= 0)
                    ClickCell(hist.grdEnquiry, row)
                    Assert.Equal(d.Name & " member", hist.txtName.Text)
                    Assert.Equal(2, hist.grdProductDetails.Rows.Count)
                    Assert.Equal("RJ Pump " & d.Stamp, CStr(hist.grdProductDetails(0, 0).Value))
                    hist.Close()

                    ' My > Reports > Enquiry History: only the signed-in employee's.
                    hist = Open(Of frmEnquiryHistory)(main, "tsmMy_EnquiryHistory")
                    Assert.True(RowOf(hist.grdEnquiry, 4, d.Name & " mine") >= 0)
                    Assert.True(RowOf(hist.grdEnquiry, 4, d.Name & " member") < 0)
                    hist.Close()

                    ' Adhoc > Reports > Enquiry History: the adhoc team's open enquiries.
                    Dim adhoc As frmAdhocTeamEnquiry = Open(Of frmAdhocTeamEnquiry)(main, "tsmAdhoc_EnquiryHistory")
                    Dim node As TreeNode = Find(adhoc.tvMyAdhocTeam.Nodes, Function(n) CStr(n.Tag) = "T" & d.AdhocTeamID)
                    Assert.NotNull(node)
                    adhoc.tvMyAdhocTeam.SelectedNode = node
                    Application.DoEvents()
                    Assert.True(RowOf(adhoc.grdEnquiry, 4, d.Name & " adhoc") >= 0)
                    Assert.Empty(dlg.Seen)
                End Using
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J25_MyAndTeamMIS_ChartThisMonthsEnquiries_AndZoomExportsThem()
        RunOnUiThread(
            Sub()
                Dim d As Entered = Enter()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Dim png As String = Path.Combine(Path.GetTempPath(), "RJ_MIS_" & d.Stamp & ".png")
                Dim mis As frmMyMIS
                Dim chart As DataTable
                Using dlg As New DialogAnswerer
                    mis = Open(Of frmMyMIS)(main, "tsmMy_MIS")
                    SelectNode(mis.tvMIS, "My MIS\Enquiry\Source Wise")
                    ' The screen opens with Status <<All>> and this month's range: today's enquiry
                    ' counts, last month's does not.
                    Assert.Equal("<<All>>", mis.cboStatus.Text)
                    chart = CType(Field(mis, "ucMIS").DataSource, DataTable)
                    Assert.Equal(1L, CLng(chart.Select("Source = 'RJ Src " & d.Stamp & "'").Single()("Count")))
                    Assert.Empty(dlg.Seen)
                End Using

                ' Zoom shows the same data; its Export saves the chart as a PNG (the save dialog is
                ' answered with the file name).
                Dim zoomed As DataTable = Nothing
                Using dlg As New DialogAnswerer
                    dlg.FileName = png
                    dlg.Handlers(GetType(frmMISZoom)) =
                        Sub(f)
                            Dim z As frmMISZoom = CType(f, frmMISZoom)
                            zoomed = CType(Field(z, "ucMIS").DataSource, DataTable)
                            ' Mono's dialog refuses to start in a folder that is gone.
                            z.sfd_MIS.InitialDirectory = Path.GetDirectoryName(png)
                            z.tsbExport.PerformClick()
                            z.Close()
                        End Sub
                    mis.btnZoom.PerformClick()
                    Assert.Same(chart, zoomed)
                    Assert.True(File.Exists(png))
                    Assert.Contains(dlg.Seen, Function(s) s.Contains("MIS Save Sucessfully") AndAlso s.Contains(png))
                End Using
                File.Delete(png)

                ' Team Manager > MIS with the team chosen: its member's enquiry of this month.
                Using dlg As New DialogAnswerer
                    mis = Open(Of frmMyMIS)(main, "tsmTM_TeamMIS")
                    mis.cboTeam.SelectedIndex = mis.cboTeam.FindStringExact("RJ Team " & d.Stamp)
                    Invoke(mis, "cboTeam_SelectionChangeCommitted", mis.cboTeam, EventArgs.Empty)
                    SelectNode(mis.tvMIS, "Team MIS\Enquiry\Source Wise")
                    chart = CType(Field(mis, "ucMIS").DataSource, DataTable)
                    Assert.Equal(1L, CLng(chart.Select("Source = 'RJ Src " & d.Stamp & "'").Single()("Count")))
                    Assert.Empty(dlg.Seen)
                End Using
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J26_Dashboards_CountTheEnteredEnquiries()
        RunOnUiThread(
            Sub()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New DialogAnswerer
                    ' My Dashboard: this month's new enquiries "count/amount" grow by the one entered.
                    Dim dash As frmMy_Dashboard = Open(Of frmMy_Dashboard)(main, "tsmMy_Dashboard")
                    Dim before() As String = dash.txtNew.Text.Split("/"c)
                    dash.Close()
                    Dim d As Entered = Enter()
                    dash = Open(Of frmMy_Dashboard)(main, "tsmMy_Dashboard")
                    Dim after() As String = dash.txtNew.Text.Split("/"c)
                    Assert.Equal(CLng(before(0)) + 1, CLng(after(0)))
                    Assert.Equal(CDbl(before(1)) + 450, CDbl(after(1)))
                    Dim types As DataTable = CType(Field(dash, "ucOpenEnq").DataSource, DataTable)
                    ' Open by type: the open enquiries of this month and last month.
                    Assert.Equal(2L, CLng(types.Select("usrcName = 'RJ Type " & d.Stamp & "'").Single()("Count")))
                    dash.Close()

                    ' Team Manager > Reports > Dashboard: the member's open enquiries and this month's new ones.
                    Dim team As frmTeamDashboard = Open(Of frmTeamDashboard)(main, "tsmiTeamRepDash")
                    Dim openRows As DataTable = CType(team.grdEmpWiseOpenEnq.DataSource, DataTable)
                    Dim member As DataRow = openRows.Select("Employee = '" & d.Name & " emp'").Single()
                    Assert.Equal(1L, CLng(member("Count")))
                    Assert.Equal(450.0, CDbl(member("Amount")))
                    Assert.Equal("Total", CStr(openRows.Rows(openRows.Rows.Count - 1)("Employee")))
                    Dim recent As DataTable = CType(team.grdRecentEnquiry.DataSource, DataTable)
                    Assert.Equal(2L, CLng(recent.Select("Employee = '" & d.Name & " emp'").Single()("Count")))

                    ' The detail dashboards, opened as the dashboard window would: the member's lost
                    ' product values 200 and 250 share 44.44 and 55.56 percent, and a cancelled
                    ' enquiry whose lines total 0 keeps shares of 0, without an error.
                    Dim emp As Long = CLng(Scalar("SELECT empID FROM Employee WHERE empName = ?", d.Name & " emp"))
                    Dim loss As New frmDash_LossEnquiry With {.wlEmpID = emp, .wlTeamID = 0L, .FromDate = Today, .ToDate = Today, .MdiParent = main}
                    loss.Show()
                    Dim shares As DataTable = CType(loss.grdProductValue.DataSource, DataTable)
                    Assert.Equal(44.44, CDbl(shares.Select("[Product Name] = 'RJ Pump " & d.Stamp & "'").Single()("%")))
                    Dim cancelled As Long = Enquiry(d.Name & " cancelled", emp, Format(Today, "yyyy-MM-dd"), 3, 0, 0)
                    wf_ExecuteStatement("INSERT INTO EnquiryProduct(enqID, prodID, epQuantity, epRate, epAmount) VALUES(?, ?, 1, 0, 0)", cancelled, Scalar("SELECT prodID FROM Product WHERE prodName = ?", "RJ Pump " & d.Stamp))
                    Dim cancel As New frmDash_CancelEnquiry With {.wlEmpID = emp, .wlTeamID = 0L, .FromDate = Today, .ToDate = Today, .MdiParent = main}
                    cancel.Show()
                    Assert.Equal(0.0, CDbl(CType(cancel.grdProductValue.DataSource, DataTable).Rows(0)("%")))
                    Assert.Empty(dlg.Seen)
                End Using
                Forget()
            End Sub)
    End Sub

    <Fact>
    Public Sub J27_TeamMonthlyReport_SumsTheTeamsMonth()
        RunOnUiThread(
            Sub()
                Dim d As Entered = Enter()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New DialogAnswerer
                    Dim rep As frmMonthlyReport = Open(Of frmMonthlyReport)(main, "tsmiTeamMonthlyReport")
                    rep.cboTeam.SelectedIndex = rep.cboTeam.FindStringExact("RJ Team " & d.Stamp)
                    Assert.Equal(CLng(d.TeamID), CLng(rep.cboTeam.SelectedValue))
                    rep.btnShow.PerformClick()
                    Application.DoEvents()
                    Dim g As UltraGrid = rep.ugMonthlyReport
                    Assert.Equal(1, g.Rows.Count)
                    Assert.Equal(MonthName(Today.Month) & Today.Year, CStr(g.Rows(0).Cells("Month").Value))
                    ' This month: the member's open and lost enquiries are new; one of them lost.
                    Assert.Equal(2.0, CDbl(g.Rows(0).Cells("New Count").Value))
                    Assert.Equal(900.0, CDbl(g.Rows(0).Cells("New Amount").Value))
                    Assert.Equal(1.0, CDbl(g.Rows(0).Cells("Lost Count").Value))
                    Assert.Equal(0.0, CDbl(g.Rows(0).Cells("Booked Count").Value))
                    ' With <<All>> teams, a member of two of the leader's teams counts once.
                    rep.cboTeam.SelectedIndex = rep.cboTeam.FindStringExact("<<All>>")
                    Dim newCount As Func(Of Double) =
                        Function()
                            rep.btnShow.PerformClick()
                            For i As Integer = 0 To g.Rows.Count - 1
                                If CStr(g.Rows(i).Cells("Month").Value) = MonthName(Today.Month) & Today.Year Then Return CDbl(g.Rows(i).Cells("New Count").Value)
                            Next
                            Return 0
                        End Function
                    Dim before As Double = newCount()
                    Dim team2 As Long = NewID("Team", "tID", "INSERT INTO Team(tName, empID, tCreatedDate, tIsActive) VALUES(?, 1, '2020-01-01', 1)", "RJ Team2 " & d.Stamp)
                    wf_ExecuteStatement("INSERT INTO TeamEmployee(tID, empID) VALUES(?, ?)", team2, Scalar("SELECT empID FROM Employee WHERE empName = ?", d.Name & " emp"))
                    Assert.Equal(before, newCount())
                    Assert.Empty(dlg.Seen)
                End Using
                Forget()
            End Sub)
    End Sub

    ''' <summary>
    ''' The monthly report and MIS items of one window share one report window: an item clicked
    ''' while another item's window is open shows its own report (frmMainPremium's monthly reports
    ''' and MIS, My Edition's MIS, whose Team and Organisation items are hidden: their handlers run).
    ''' </summary>
    <Fact>
    Public Sub J27_MonthlyReportAndMIS_AnItemWhileAnotherItemsWindowIsOpen_ShowsItsOwnReport()
        RunOnUiThread(
            Sub()
                Try
                    OpenMainWindow()
                    Dim premium As New frmMainPremium
                    ' Nothing opens this window and it has no constructor: its designer's InitializeComponent
                    ' is run as a designer-made constructor would.
                    TestSetup.Invoke(premium, "InitializeComponent")
                    premium.Show()
                    Using dlg As New DialogAnswerer
                        For Each item As String() In {New String() {"tsmiMyMonthlyReport_Click", "My Monthly Report"},
                                                      New String() {"tsmiTeamMonthlyReport_Click", "Team Monthly Report"},
                                                      New String() {"tsmiOrgMonthlyReport_Click", "Organization Monthly Report"},
                                                      New String() {"tsmiMyMonthlyReport_Click", "My Monthly Report"}}
                            Invoke(premium, item(0), premium, EventArgs.Empty)
                            Assert.Equal(item(1), Application.OpenForms.OfType(Of frmMonthlyReport)().Single().Text)
                            Assert.Same(ObjectForm.objfrmMonthlyReport, Application.OpenForms.OfType(Of frmMonthlyReport)().Single())
                        Next
                        For Each item As String() In {New String() {"tsmMy_MIS_Click", "My MIS"}, New String() {"tsmTM_TeamMIS_Click", "Team MIS"},
                                                      New String() {"tsmOrg_MIS_Click", "Organization MIS"}, New String() {"tsmMy_MIS_Click", "My MIS"}}
                            Invoke(premium, item(0), premium, EventArgs.Empty)
                            Assert.Equal(item(1), Application.OpenForms.OfType(Of frmMyMIS)().Single().Text)
                        Next
                        Assert.Empty(dlg.Seen)
                    End Using
                    Dim myEdition As Form = OpenMainWindow(6)
                    Using dlg As New DialogAnswerer
                        For Each item As String() In {New String() {"tsmMy_MIS_Click", "My MIS"}, New String() {"tsmTM_TeamMIS_Click", "Team MIS"},
                                                      New String() {"tsmOrg_MIS_Click", "Organization MIS"}, New String() {"tsmMy_MIS_Click", "My MIS"}}
                            Invoke(myEdition, item(0), myEdition, EventArgs.Empty)
                            Assert.Equal(item(1), Application.OpenForms.OfType(Of frmMyMIS)().Single().Text)
                            Assert.Same(ObjectForm.ObjFrmMyMIS, Application.OpenForms.OfType(Of frmMyMIS)().Single())
                        Next
                        Assert.Empty(dlg.Seen)
                    End Using
                Finally
                    Forget()
                End Try
            End Sub)
    End Sub

    ''' <summary>A quick date sets the range the query uses: Last Month shows last month's enquiry
    ''' and not today's; All drops the range, and This Month after it sets one again.</summary>
    <Fact>
    Public Sub QuickDates_SetTheRangeOfTheQuery()
        RunOnUiThread(
            Sub()
                Dim d As Entered = Enter()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New DialogAnswerer
                    Dim myRep As frmMyTeamReports = Open(Of frmMyTeamReports)(main, "tsmMy_ReportsMain")
                    SelectNode(myRep.tvReports, "EQMS\Enquiry\List")
                    myRep.tsmiLastMonth.PerformClick()
                    Dim from As Date, [to] As Date
                    modLogin.wp_GetLastMonthDate(from, [to])
                    Assert.Equal(from, myRep.dtpFromDate.Value.Date)
                    Dim names As List(Of String) = Column(myRep.ultragrdReports, "Customer Name")
                    Assert.Contains(d.Name & " old", names)
                    Assert.DoesNotContain(d.Name & " mine", names)
                    myRep.tsmiAll.PerformClick()
                    names = Column(myRep.ultragrdReports, "Customer Name")
                    Assert.Contains(d.Name & " old", names)
                    Assert.Contains(d.Name & " mine", names)
                    myRep.tsmiThisMonth.PerformClick()
                    Assert.DoesNotContain(d.Name & " old", Column(myRep.ultragrdReports, "Customer Name"))
                    Assert.Empty(dlg.Seen)
                End Using
                Forget()
            End Sub)
    End Sub

    ''' <summary>Export To Excel writes the grid to a workbook in C:\Temp\EQMS (report and monthly
    ''' report); the file holds the rows shown.</summary>
    <Fact>
    Public Sub ExportToExcel_WritesTheShownRows()
        RunOnUiThread(
            Sub()
                Dim d As Entered = Enter()
                Dim main As frmMainEnterprise = OpenMainWindow()
                Using dlg As New DialogAnswerer
                    Dim org As frmReports = Open(Of frmReports)(main, "tsmOrg_Report")
                    SelectNode(org.tvReports, "EQMS\Enquiry List")
                    Dim file As String = Exported(dlg, Sub() org.tsbExportToExcel.PerformClick())
                    Assert.Contains("EQMS_Enquiry List_", file)
                    Assert.Contains(d.Name & " member", Text(file))
                    org.Close()

                    Dim rep As frmMonthlyReport = Open(Of frmMonthlyReport)(main, "tsmiOrgMonthlyReport")
                    file = Exported(dlg, Sub() rep.tsbExportToExcel.PerformClick())
                    Assert.Contains("EQMS_Monthly Report_", file)
                    Assert.Contains(MonthName(Today.Month) & Today.Year, Text(file))
                End Using
                Forget()
            End Sub)
    End Sub

#Region "Helpers"
    Private Class Entered
        Public Stamp As String
        Public Name As String
        Public TeamID As Long
        Public AdhocTeamID As Long
    End Class

    ''' <summary>
    ''' Enters, as the program writes them: employee "&lt;Name&gt; emp" in a new team led by the
    ''' administrator; the administrator's open enquiry "&lt;Name&gt; mine" today (source, type and two
    ''' product lines) and another a month ago ("old"); the member's lost enquiry "member" today and an
    ''' open one ("mopen"); and an adhoc team (reported to the administrator) whose member has the open
    ''' enquiry "adhoc".
    ''' </summary>
    Private Shared Function Enter() As Entered
        Dim d As New Entered With {.Stamp = Stamp()}
        d.Name = "RJ " & d.Stamp
        Dim src As Long = NewID("usrChild", "usrcID", "INSERT INTO usrChild(usrpID, usrcName, usrcIsActive) VALUES(2, ?, 1)", "RJ Src " & d.Stamp)
        Dim typ As Long = NewID("usrChild", "usrcID", "INSERT INTO usrChild(usrpID, usrcName, usrcIsActive) VALUES(14, ?, 1)", "RJ Type " & d.Stamp)
        Dim pump As Long = NewID("Product", "prodID", "INSERT INTO Product(prodName, prodPrice, prodIsActive) VALUES(?, 100, 1)", "RJ Pump " & d.Stamp)
        Dim motor As Long = NewID("Product", "prodID", "INSERT INTO Product(prodName, prodPrice, prodIsActive) VALUES(?, 250, 1)", "RJ Motor " & d.Stamp)
        Dim emp As Long = NewID("Employee", "empID", "INSERT INTO Employee(empName, empLoginID, empPassword, profID, empIsActive, usrSessionID) VALUES(?, 'x', 'x', 1, 1, '')", d.Name & " emp")
        d.TeamID = NewID("Team", "tID", "INSERT INTO Team(tName, empID, tCreatedDate, tIsActive) VALUES(?, 1, '2020-01-01', 1)", "RJ Team " & d.Stamp)
        wf_ExecuteStatement("INSERT INTO TeamEmployee(tID, empID) VALUES(?, ?)", d.TeamID, emp)
        Dim adhocEmp As Long = NewID("Employee", "empID", "INSERT INTO Employee(empName, empLoginID, empPassword, profID, empIsActive, usrSessionID) VALUES(?, 'x', 'x', 1, 1, '')", d.Name & " adhoc emp")
        d.AdhocTeamID = NewID("Team", "tID", "INSERT INTO Team(tName, empID, tCreatedDate, tIsActive) VALUES(?, ?, '2020-01-01', 1)", "RJ Adhoc " & d.Stamp, adhocEmp)
        wf_ExecuteStatement("INSERT INTO AdhocTeam(attReportingTo_EmpID, tID) VALUES(1, ?)", d.AdhocTeamID)

        Dim ymd As String = Format(Today, "yyyy-MM-dd")
        Dim mine As Long = Enquiry(d.Name & " mine", 1, ymd, 0, src, typ)
        wf_ExecuteStatement("INSERT INTO EnquiryProduct(enqID, prodID, epQuantity, epRate, epAmount) VALUES(?, ?, 2, 100, 200)", mine, pump)
        wf_ExecuteStatement("INSERT INTO EnquiryProduct(enqID, prodID, epQuantity, epRate, epAmount) VALUES(?, ?, 1, 250, 250)", mine, motor)
        wf_ExecuteStatement("INSERT INTO FollowUp(enqID, empID, fupDate, fupTime, fupType_usrcID, fupRemarks, fupNextDate, fupNextTime, fupNextRemarks) VALUES(?, 1, ?, '10:45', 0, 'First call', ?, '11:00', 'Call back')", mine, ymd, ymd)
        Enquiry(d.Name & " old", 1, Format(Today.AddMonths(-1), "yyyy-MM-dd"), 0, src, typ)
        Dim member As Long = Enquiry(d.Name & " member", emp, ymd, 2, src, typ)
        wf_ExecuteStatement("INSERT INTO EnquiryProduct(enqID, prodID, epQuantity, epRate, epAmount) VALUES(?, ?, 2, 100, 200)", member, pump)
        wf_ExecuteStatement("INSERT INTO EnquiryProduct(enqID, prodID, epQuantity, epRate, epAmount) VALUES(?, ?, 1, 250, 250)", member, motor)
        Enquiry(d.Name & " mopen", emp, ymd, 0, 0, 0)
        Enquiry(d.Name & " adhoc", adhocEmp, ymd, 0, 0, 0)
        Return d
    End Function

    ''' <summary>An enquiry of 450 as frmMyNewEnquiry writes it; a status other than 0 is closed today
    ''' as frmUpdateEnquiry writes it.</summary>
    Private Shared Function Enquiry(ByVal Name As String, ByVal EmpID As Long, ByVal EnqDate As String, ByVal Status As Integer, ByVal Source As Long, ByVal Type As Long) As Long
        Dim id As Long = NewID("Enquiry", "enqID", "INSERT INTO Enquiry(enqDate, enqTime, CusId, enqSource_usrcID, enqPriority_usrcID, promID, enqRefferredBy, enqRemarks, enqname, enqcontactperson, enqaddress, enqtelephone, enqMoblie, enqemail, enqwebsite, enqamount, enqCustType_usrcID, enqRegion_usrcID, enqAttendedBy, empid, enqNextFupDate, enqNextFupTime, enqNextFupRemarks, enqType_usrcID) VALUES(?, '10:30', 0, ?, 0, 0, '', '', ?, 'Asha', 'Main Road', '111', '999', 'a@b.test', '', 450, 0, 0, '', ?, ?, '11:00', 'Call back', ?)",
                                  EnqDate, Source, Name, EmpID, Format(Today.AddDays(1), "yyyy-MM-dd"), Type)
        If Status <> 0 Then wf_ExecuteStatement("UPDATE Enquiry SET enqStatus_syscID = ?, enqStatusDate = ?, enqStatusRemarks = '' WHERE enqID = ?", Status, Format(Today, "yyyy-MM-dd"), id)
        Return id
    End Function

    Private Shared Sub SelectNode(ByVal Tree As TreeView, ByVal Path As String)
        Dim node As TreeNode = Find(Tree.Nodes, Function(n) n.FullPath = Path)
        Assert.NotNull(node)
        Tree.SelectedNode = node
        Application.DoEvents()
    End Sub

    Private Shared Function Find(ByVal Nodes As TreeNodeCollection, ByVal Match As Func(Of TreeNode, Boolean)) As TreeNode
        For Each n As TreeNode In Nodes
            If Match(n) Then Return n
            Dim found As TreeNode = Find(n.Nodes, Match)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Shared Function Column(ByVal Grid As UltraGrid, ByVal Key As String) As List(Of String)
        Dim list As New List(Of String)
        For i As Integer = 0 To Grid.Rows.Count - 1
            list.Add(CStr(Grid.Rows(i).Cells(Key).Value))
        Next
        Return list
    End Function

    Private Shared Function RowOf(ByVal Grid As DataGridView, ByVal Col As Integer, ByVal Value As String) As Integer
        For i As Integer = 0 To Grid.Rows.Count - 1
            If CStr(Grid(Col, i).Value) = Value Then Return i
        Next
        Return -1
    End Function

    ''' <summary>A click on the row's first cell, raised through the grid.</summary>
    Private Shared Sub ClickCell(ByVal Grid As DataGridView, ByVal Row As Integer)
        Grid.CurrentCell = Grid(0, Row)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Grid, New Object() {New DataGridViewCellEventArgs(0, Row)})
        Application.DoEvents()
    End Sub

    ''' <summary>Runs the export and returns the file its message names (written, not empty).</summary>
    Private Shared Function Exported(ByVal Dlg As DialogAnswerer, ByVal Export As Action) As String
        Dim seen As Integer = Dlg.Seen.Count
        Export()
        Application.DoEvents()
        Dim msg As String = Dlg.Seen.Skip(seen).First(Function(s) s.Contains("Data exported to Excel"))
        Dim start As Integer = msg.IndexOf("Filename: ") + 10
        ' The message names the Windows path; on Linux its backslashes are slashes.
        Dim file As String = modUtility.wf_LocalPath(msg.Substring(start, msg.IndexOf(".xls", start) + 4 - start))
        Assert.True(System.IO.File.Exists(file), file)
        Assert.True(New FileInfo(file).Length > 0)
        Return file
    End Function

    ''' <summary>The workbook's bytes as Latin-1 text (BIFF keeps ASCII strings as bytes).</summary>
    Private Shared Function Text(ByVal File As String) As String
        Return System.Text.Encoding.GetEncoding(28591).GetString(System.IO.File.ReadAllBytes(File))
    End Function
#End Region

End Class
