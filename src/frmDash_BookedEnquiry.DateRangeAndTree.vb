' Lets the user choose a date range, then reloads the dashboard data for one employee or one team,
' and builds a tree of dashboard entries for the logged-in employee. Picking a preset sets both
' date pickers and then runs the same refresh as the Show button. The refresh depends on the
' shared fields wl_EmpID and wl_TeamID: a non-zero employee ID reloads the data and the employee
' label, and a non-zero team ID reloads the team label and team data. Both labels are written to
' lblEmpName, so when both IDs are set the team text is the one left showing. In the tree, heading
' nodes carry string tags, team nodes carry "T" followed by the team ID, and people carry their
' raw employee ID.
Partial Public Class frmDash_BookedEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Global Variables "
#End Region

#Region " Common Function "

    Private Sub cboDateRange_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDateRange.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim weekFirstday As Date
            Dim ws_Date As String = ""
            Dim wl_DayOfWeek As Integer = 0
            Dim wl_Day As Integer = 0
            ' The combo text chooses the preset. Text matching no case leaves both pickers
            ' unchanged, but the refresh below still runs.
            Dim ws_Value As String = cboDateRange.Text
            Select Case ws_Value
                Case "This Week"
                    ws_Value = cboDateRange.Text
                    ws_Date = Now.Date
                    weekFirstday = Now.Date
                    ' DayOfWeek counts Sunday as 0 and Saturday as 6, so this holds how many days
                    ' the week has run past Sunday.
                    wl_Day = Now.DayOfWeek
                    If weekFirstday.Date.DayOfWeek = DayOfWeek.Monday Then
                        dtpFromDate.Value = weekFirstday
                        dtpToDate.Value = ws_Date
                    Else
                        ' Sunday is counted as the seventh day so that its week reaches back to
                        ' the Monday six days earlier.
                        If wl_Day = 0 Then
                            wl_Day = 7
                        End If
                        ' Steps back one day at a time and stops at the first Monday. For example,
                        ' Thursday (4) steps to Wednesday, Tuesday and then Monday, and stops
                        ' after three of its four allowed steps. The bound is always enough,
                        ' because Monday falls within wl_Day - 1 steps.
                        For wl_DayOfWeek = wl_Day To 1 Step -1
                            weekFirstday = weekFirstday.AddDays(-1)
                            If weekFirstday.Date.DayOfWeek = DayOfWeek.Monday Then
                                dtpFromDate.Value = weekFirstday
                                dtpToDate.Value = ws_Date
                                Exit For
                            End If
                        Next wl_DayOfWeek
                    End If

                Case "Last Week"
                    ' Stepping back one to seven days lands on the latest Sunday before today,
                    ' the previous one on a Sunday. Example: Wednesday the 10th gives Monday the 1st
                    ' to Sunday the 7th.
                    Dim wkEnd As DateTime = Now.Date.AddDays(-If(Now.DayOfWeek = DayOfWeek.Sunday, 7, CInt(Now.DayOfWeek)))
                    Dim wkBegin As DateTime = wkEnd.AddDays(-6)
                    dtpFromDate.Value = wkBegin
                    dtpToDate.Value = wkEnd
                Case "This Month"
                    ' Builds day 1 of the current month as a Date.
                    weekFirstday = New Date(Now.Year, Now.Month, 1)
                    ws_Date = Now.Date
                    dtpFromDate.Value = weekFirstday
                    dtpToDate.Value = ws_Date
                Case "Last Month"
                    ' Only the year and month of the shifted date are used, so the day clamping
                    ' done by AddMonths has no effect. A run in January rolls back to the whole
                    ' December of the previous year.
                    weekFirstday = Now.Date.AddMonths(-1)
                    dtpFromDate.Value = New Date(weekFirstday.Year, weekFirstday.Month, 1)
                    ' DaysInMonth supplies the last day, so leap-year Februaries end on the 29th.
                    dtpToDate.Value = New Date(weekFirstday.Year, weekFirstday.Month, System.DateTime.DaysInMonth(weekFirstday.Year, weekFirstday.Month))
                Case "Today"
                    ' Assigning the date to a String and reading it back with CDate depends on
                    ' implicit conversion under the current culture. Both pickers end up on today.
                    ws_Value = Now.Date
                    weekFirstday = CDate(ws_Value)
                    ws_Date = ws_Value
                    dtpFromDate.Value = weekFirstday
                    dtpToDate.Value = ws_Date
                Case "Yesterday"
                    ws_Value = Now.Date
                    ws_Value = CDate(ws_Value).AddDays(-1)
                    weekFirstday = ws_Value
                    ws_Date = ws_Value
                    dtpFromDate.Value = weekFirstday
                    dtpToDate.Value = ws_Date
                Case "Last 7 Days"
                    ws_Value = Now.Date
                    ' The start is seven days back and the end is today, so the range covers eight
                    ' calendar days. For example, today the 10th gives the 3rd to the 10th.
                    ws_Value = CDate(ws_Value).AddDays(-7)
                    weekFirstday = ws_Value
                    ws_Date = Now.Date
                    dtpFromDate.Value = weekFirstday
                    dtpToDate.Value = ws_Date
                Case "Last 30 Days"
                    ws_Value = Now.Date
                    ' As with the seven-day case, the range covers 31 calendar days, counting
                    ' today.
                    ws_Value = CDate(ws_Value).AddDays(-30)
                    weekFirstday = ws_Value
                    ws_Date = Now.Date
                    dtpFromDate.Value = weekFirstday
                    dtpToDate.Value = ws_Date
            End Select
            ' Errors from the refresh are reported separately from errors in date setup. When both
            ' IDs are zero, only the pickers change.
            Try
                If wl_EmpID <> 0 Then
                    wp_Fill()
                    wp_FillEmployeeName()
                End If
                If wl_TeamID <> 0 Then
                    wp_FillTeamName()
                    wp_FillTeamData()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        ' This sits after both catches, so the cursor is reset even after an error message has
        ' been shown.
        Me.Cursor = Cursors.Arrow
    End Sub
  
    ''' <summary>
    ''' Uses whatever dates the pickers already show and runs the same refresh sequence as after a
    ''' preset is chosen.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wl_EmpID <> 0 Then
                wp_Fill()
                wp_FillEmployeeName()
            End If
            If wl_TeamID <> 0 Then
                wp_FillTeamName()
                wp_FillTeamData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Replaces the chart's own message for missing or invalid data with a centred grey notice.
    ''' Turning off best-fit keeps the bold 12-point font at a fixed size.
    ''' </summary>
    Private Sub ultraBookEnquiryChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraBookEnquiryChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = Drawing.StringAlignment.Center
        e.LabelStyle.VerticalAlign = Drawing.StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub
    ''' <summary>
    ''' Gives the product pie chart the same empty-data notice and style as the booked enquiry
    ''' chart.
    ''' </summary>
    Private Sub ultraPieProductChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraPieProductChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = Drawing.StringAlignment.Center
        e.LabelStyle.VerticalAlign = Drawing.StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub
    ''' <summary>
    ''' Gives the product value pie chart the same notice, so all four charts look alike when empty.
    ''' </summary>
    Private Sub ultraPieProductValue_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraPieProductValue.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = Drawing.StringAlignment.Center
        e.LabelStyle.VerticalAlign = Drawing.StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub
    ''' <summary>
    ''' Gives the reason pie chart the same notice, so all four charts look alike when empty.
    ''' </summary>
    Private Sub ultraPieReasonChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraPieReasonChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = Drawing.StringAlignment.Center
        e.LabelStyle.VerticalAlign = Drawing.StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, System.Drawing.FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    Private Sub wp_FillEmployeeName()
        Try
            Dim ws_SQL As String
            Dim ws_EmpName As String
            ws_SQL = "SELECT empName FROM Employee WHERE empID =" & wl_EmpID
            ' The single value returned is joined straight into the label text after the prefix.
            ws_EmpName = clsDataStore.Access.GetSingleValue(ws_SQL)
            lblEmpName.Text = "Employee : " & ws_EmpName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillTeamName()
        Try
            Dim ws_SQL As String
            Dim ws_TeamName As String
            ws_SQL = "SELECT tName FROM Team WHERE tID =" & wl_TeamID
            ws_TeamName = clsDataStore.Access.GetSingleValue(ws_SQL)
            ' Writes to the same label as the employee name, so whichever of the two runs last
            ' decides what is shown.
            lblEmpName.Text = "Team : " & ws_TeamName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_CreateTreeViewDashBoard()
        Try
            Dim ws_SQL As String
            Dim LnodeDashBoard As TreeNode
            Dim LnodeMyReport As TreeNode
            Dim LnodeTeamLeader As TreeNode
            Dim LnodeHead As TreeNode
            Dim LnodeMyTeam As TreeNode
            Dim LnodeMyAdhocteam As TreeNode
            Dim LnodeEmployee As TreeNode
            Dim LnodeTeam As TreeNode


            'For DashBoard 
            LnodeDashBoard = treeviewDashBoard.Nodes.Add("Dashboard")
            ' Headings are tagged with their own caption, which keeps them apart from the team
            ' tags ("T" prefix) and employee ID tags below.
            LnodeDashBoard.Tag = "Dashboard"
            'For MyReport
            LnodeMyReport = LnodeDashBoard.Nodes.Add("My Report")
            LnodeMyReport.Tag = "My Report"
            'For Get Empt Name Enter By You 
            Dim dtTable As DataTable
            Dim dtTeam As DataTable
            Dim dtAdhocTeam As DataTable

            Dim dRow As DataRow
            Dim dRowHead As DataRow
            Dim dRowEmp As DataRow
            Try

                ' Looks up the logged-in employee. Everything after this is nested inside the row
                ' loop, so with no matching row only the Dashboard and My Report nodes appear.
                ws_SQL = "SELECT empName,empID FROM Employee WHERE empID =" & ObjectForm.gl_EmpID
                dtTable = clsDataStore.Access.FillStatement(ws_SQL)
                For Each dRow In dtTable.Rows

                    LnodeHead = LnodeMyReport.Nodes.Add(dRow.Item("empName"))
                    LnodeHead.Tag = dRow("empID")

                    ws_SQL = "SELECT tID,tName FROM Team WHERE empID =" & ObjectForm.gl_EmpID


                    dtTeam = clsDataStore.Access.FillStatement(ws_SQL)


                    'For My Team
                    LnodeMyTeam = LnodeDashBoard.Nodes.Add("My Team")
                    ' This sits inside the employee loop, so each matching employee row adds its
                    ' own "My Team" branch.
                    LnodeMyTeam.Text = "My Team"
                    LnodeMyTeam.Tag = "My Team"

                    'For Team Name

                    For Each dRowHead In dtTeam.Rows

                        'For Display Team Name in Tree View 
                        LnodeTeamLeader = LnodeMyTeam.Nodes.Add(dRowHead.Item("tName"))
                        LnodeTeamLeader.Text = dRowHead("tName")
                        ' The "T" prefix sets team nodes apart from employee nodes, whose tags are
                        ' bare IDs.
                        LnodeTeamLeader.Tag = "T" & dRowHead("tid")


                        ' Teams are already filtered to those owned by the logged-in employee, so
                        ' this looks up that employee's own name for the owner node.
                        ws_SQL = "SELECT Employee.empName FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.empID =" & ObjectForm.gl_EmpID & " AND Team.tid=" & dRowHead("tid")

                        'Display Team Owner 
                        LnodeHead = LnodeTeamLeader.Nodes.Add(ObjectForm.gl_EmpID)
                        ' Adds the node with the ID as its first text, then replaces it with the
                        ' owner name and the "(Owner)" suffix.
                        LnodeHead.Text = clsDataStore.Access.GetSingleValue(ws_SQL) & " (Owner)"
                        LnodeHead.Tag = ObjectForm.gl_EmpID

                        'For Display Team Employee
                        ws_SQL = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID WHERE tID=" & dRowHead("tID")

                        'Out put Table
                        dtAdhocTeam = clsDataStore.Access.FillStatement(ws_SQL)

                        'dRowEmp For Final Table Row
                        For Each dRowEmp In dtAdhocTeam.Rows

                            ' Members come from an inner join, so team entries without a matching
                            ' employee are skipped.
                            LnodeEmployee = LnodeTeamLeader.Nodes.Add(dRowEmp("empid"))
                            LnodeEmployee.Text = dRowEmp("empName")
                            LnodeEmployee.Tag = dRowEmp("empid")
                        Next
                    Next

                    'Adhoc Team Employee Showing 
                    ws_SQL = "SELECT  adhocteam.attID,adhocteam.tID, Team.tName FROM adhocteam LEFT JOIN Team ON adhocteam.tID = Team.tID WHERE adhocteam.attReportingTo_EmpID=" & ObjectForm.gl_EmpID

                    ' Reuses dtTeam for the ad hoc teams that report to the logged-in employee.
                    dtTeam = clsDataStore.Access.FillStatement(ws_SQL)

                    ' Ad hoc teams and ad hoc employees get separate sub-headings under this node,
                    ' tagged "TeamTitle", "Team" and "EmployeeTitle".
                    LnodeMyAdhocteam = LnodeDashBoard.Nodes.Add("My Adhoc Team")
                    LnodeMyAdhocteam.Tag = "TeamTitle"

                    'for Display Team Name in the Treeveiw
                    LnodeTeam = LnodeMyAdhocteam.Nodes.Add("Team")
                    LnodeTeam.Tag = "Team"
                    For Each dRowHead In dtTeam.Rows
                        LnodeTeamLeader = LnodeTeam.Nodes.Add(dRowHead.Item("tName"))
                        LnodeTeamLeader.Text = dRowHead("tName")
                        LnodeTeamLeader.Tag = "T" & dRowHead("tID")


                        ' Unlike "My Team", the owner of an ad hoc team can be any employee, so
                        ' the owner is read from the team row itself. Each returned row adds one
                        ' owner node.
                        ws_SQL = "SELECT Employee.empName,Team.EmpID FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.tid=" & dRowHead("tid")

                        dtAdhocTeam = clsDataStore.Access.FillStatement(ws_SQL)

                        'display Team Owner
                        For Each dRowOwner As DataRow In dtAdhocTeam.Rows
                            LnodeHead = LnodeTeamLeader.Nodes.Add(dRowOwner("EmpID"))
                            LnodeHead.Text = dRowOwner("empName") & " (Owner)"
                            LnodeHead.Tag = dRowOwner("EmpID")
                        Next

                        ws_SQL = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID WHERE tID=" & dRowHead("tID")

                        dtAdhocTeam = clsDataStore.Access.FillStatement(ws_SQL)

                        'Display Team Employees
                        For Each dRowEmp In dtAdhocTeam.Rows
                            LnodeEmployee = LnodeTeamLeader.Nodes.Add(dRowEmp("empid"))
                            LnodeEmployee.Text = dRowEmp("empName")
                            LnodeEmployee.Tag = dRowEmp("empid")
                        Next

                    Next
                    'For Adhoc Employee
                    LnodeEmployee = LnodeMyAdhocteam.Nodes.Add("Employee")
                    LnodeEmployee.Tag = "EmployeeTitle"
                    ' Although this is a LEFT JOIN, the WHERE clause tests an AdhocEmployee
                    ' column, so only employees with a matching ad hoc row that reports to the
                    ' logged-in user are returned.
                    ws_SQL = "SELECT AdhocEmployee.ateID, AdhocEmployee.ateReportingTo_EmpID, Employee.empName, AdhocEmployee.ateReportingTo_EmpID, AdhocEmployee.empID FROM Employee LEFT JOIN AdhocEmployee ON Employee.empID = AdhocEmployee.empID WHERE AdhocEmployee.ateReportingTo_EmpID=" & ObjectForm.gl_EmpID

                    dtTable = clsDataStore.Access.FillStatement(ws_SQL)
                    For Each dRowEmp In dtTable.Rows

                        ' LnodeMyTeam is reused here to hold each ad hoc employee node. The tree
                        ' keeps the earlier "My Team" node.
                        LnodeMyTeam = LnodeEmployee.Nodes.Add(dRowEmp.Item("empid"))
                        LnodeMyTeam.Text = dRowEmp("empName")
                        LnodeMyTeam.Tag = dRowEmp("empid")


                    Next
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Finally
                ' Only the local references are cleared here. Nodes already added stay in the
                ' tree, so an error partway through leaves a partly built tree.
                dRowHead = Nothing
                dRowEmp = Nothing
                dRow = Nothing
                ws_SQL = Nothing
                dtTeam = Nothing
                dtAdhocTeam = Nothing
                LnodeHead = Nothing
            End Try



        Catch ex As Exception
            ' Catches anything outside the inner block, such as a failure while adding the first
            ' two nodes.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

#End Region

End Class
