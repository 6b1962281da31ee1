' Fills a header label with an employee or team name, builds a dashboard tree of the current
' user's report, teams and ad hoc teams and employees, and sets column headers, widths and
' alignment on the follow-up and product detail grids. Data comes from clsDataStore.Access, with
' GetSingleValue for single names and FillStatement for tables, using queries built by appending
' ids held in fields. Tree nodes carry their meaning in Tag: fixed strings for headings, "T" plus
' the team id for teams, and the bare employee id for people. The grid styling methods address
' columns by position, so the grids must already have their columns in the expected order. Each
' method catches its own exceptions and shows them in a message box titled "EQMS" instead of
' rethrowing.
Partial Public Class frmDash_OpenEnquiryDetail
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Shows the name for the id in wl_EmpID with an "Employee : " prefix in lblEmpName.
    ''' wp_FillTeamName writes to the same label, so whichever of the two runs last sets its text.
    ''' </summary>
    Private Sub wp_FillEmployeeName()
        Try
            Dim wl_EmpName As String

            ' The id is appended as literal text, so the query matches on whatever value wl_EmpID
            ' holds when this runs.
            Dim ls_sql As String = "SELECT empName FROM Employee WHERE empID =" & wl_EmpID

            wl_EmpName = clsDataStore.Access.GetSingleValue(ls_sql)

            lblEmpName.Text = "Employee : " & wl_EmpName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the tree under one "Dashboard" root in this order: My Report, My Team, then My Adhoc
    ''' Team with its Team and Employee children. Every lookup is keyed on gl_EmpID.
    ''' </summary>
    Private Sub wp_CreateTreeViewDashBoard()
        Try
            ' The root and "My Report" are created before the inner Try, so they stay in place
            ' even if a later query fails. The outer Catch only sees failures while adding these
            ' two nodes.
            Dim rootNode As TreeNode = treeviewDashBoard.Nodes.Add("Dashboard")
            rootNode.Tag = "Dashboard"

            Dim wl_MyReport As TreeNode = rootNode.Nodes.Add("My Report")
            wl_MyReport.Tag = "My Report"

            Dim ls_sql As String
            Dim dtMyTeam As DataTable
            Dim dtTeamEmployee As DataTable
            Dim empRow As DataRow
            Dim myteam As DataRow
            Dim memberRow As DataRow
            Dim myemployee As TreeNode

            Try
                ls_sql = "SELECT empName,empID FROM Employee WHERE empID =" & gl_EmpID

                Dim dtEmployee As DataTable = clsDataStore.Access.FillStatement(ls_sql)

                ' The My Team, My Adhoc Team and Employee branches are all added inside this loop,
                ' so they appear once for each row the employee query returns. With zero rows, the
                ' tree holds only Dashboard and My Report.
                For Each empRow In dtEmployee.Rows
                    myemployee = wl_MyReport.Nodes.Add(empRow.Item("empName"))
                    myemployee.Tag = empRow.Item("empID")

                    '------My Team
                    ls_sql = "SELECT tID,tName FROM Team WHERE empID =" & gl_EmpID

                    dtMyTeam = clsDataStore.Access.FillStatement(ls_sql)

                    Dim wl_MyTeam As TreeNode = rootNode.Nodes.Add("My Team")
                    wl_MyTeam.Text = "My Team"
                    wl_MyTeam.Tag = "My Team"

                    For Each myteam In dtMyTeam.Rows
                        Dim wl_Team As TreeNode = wl_MyTeam.Nodes.Add(myteam.Item("tName"))
                        wl_Team.Text = myteam.Item("tName")
                        ' Team tags are "T" plus the team id. For example, tid 7 gives "T7", which
                        ' stays distinct from an employee node whose Tag is the bare id 7.
                        wl_Team.Tag = "T" & myteam.Item("tid")

                        ' The owner query is filtered on both the current user and this team, so
                        ' the owner shown here is always the current user.
                        ls_sql = "SELECT Employee.empName FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.empID =" & gl_EmpID & " AND Team.tid=" & myteam.Item("tid")

                        ' The text passed to Add is temporary. The next line replaces it with the
                        ' owner's name plus " (Owner)", while the Tag keeps the id.
                        Dim wl_OwnerName As TreeNode = wl_Team.Nodes.Add(gl_EmpID)

                        wl_OwnerName.Text = clsDataStore.Access.GetSingleValue(ls_sql) & " (Owner)"
                        wl_OwnerName.Tag = gl_EmpID

                        ' The inner join drops any TeamEmployee row whose employee id has no
                        ' Employee record. Each member is added under the team node after the
                        ' owner node.
                        ls_sql = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID WHERE tID=" & myteam.Item("tID")

                        dtTeamEmployee = clsDataStore.Access.FillStatement(ls_sql)

                        For Each memberRow In dtTeamEmployee.Rows

                            Dim memberNode As TreeNode = wl_Team.Nodes.Add(memberRow.Item("empid"))

                            memberNode.Text = memberRow.Item("empName")
                            memberNode.Tag = memberRow.Item("empid")

                        Next
                    Next

                    '------My Adhoc Team

                    ls_sql = "SELECT  adhocteam.attID,adhocteam.tID, Team.tName FROM adhocteam LEFT JOIN Team ON adhocteam.tID = Team.tID WHERE adhocteam.attReportingTo_EmpID=" & gl_EmpID

                    ' Ad hoc teams are the adhocteam rows whose reporting-to employee is the
                    ' current user. The left join keeps such a row even when its team id has no
                    ' match in Team.
                    dtMyTeam = clsDataStore.Access.FillStatement(ls_sql)

                    Dim wl_MyAdhocTeam As TreeNode = rootNode.Nodes.Add("My Adhoc Team")
                    ' The heading's tag "TeamTitle" differs from its text. Its two children,
                    ' "Team" and "Employee", hold ad hoc teams and ad hoc employees respectively.
                    wl_MyAdhocTeam.Tag = "TeamTitle"

                    Dim wl_AdhocTeam As TreeNode = wl_MyAdhocTeam.Nodes.Add("Team")
                    wl_AdhocTeam.Tag = "Team"

                    For Each myteam In dtMyTeam.Rows
                        Dim wl_Team As TreeNode = wl_AdhocTeam.Nodes.Add(myteam.Item("tName"))
                        wl_Team.Text = myteam.Item("tName")
                        wl_Team.Tag = "T" & myteam.Item("tID")

                        ' Unlike the My Team branch, this owner query is filtered by team id only.
                        ' Each Team row with that id adds its own owner node, named and tagged
                        ' from that row's EmpID.
                        ls_sql = "SELECT Employee.empName,Team.EmpID FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.tid=" & myteam.Item("tid")

                        Dim dtOwner As DataTable

                        dtOwner = clsDataStore.Access.FillStatement(ls_sql)

                        For Each Owner As DataRow In dtOwner.Rows

                            Dim wl_OwnerName As TreeNode = wl_Team.Nodes.Add(Owner.Item("EmpID"))

                            wl_OwnerName.Text = Owner.Item("empName") & " (Owner)"
                            wl_OwnerName.Tag = Owner.Item("EmpID")
                        Next

                        ls_sql = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID WHERE tID=" & myteam.Item("tID")

                        dtTeamEmployee = clsDataStore.Access.FillStatement(ls_sql)

                        For Each memberRow In dtTeamEmployee.Rows

                            Dim memberNode As TreeNode = wl_Team.Nodes.Add(memberRow.Item("empid"))

                            memberNode.Text = memberRow.Item("empName")
                            memberNode.Tag = memberRow.Item("empid")

                        Next
                    Next

                    '-------My Adhoc Employee

                    Dim wl_MyAdhocEmp As TreeNode = wl_MyAdhocTeam.Nodes.Add("Employee")
                    ' Ad hoc employees are those whose AdhocEmployee row reports to the current
                    ' user. Because the filter is on the joined table, employees without such a
                    ' row are left out despite the left join.
                    wl_MyAdhocEmp.Tag = "EmployeeTitle"

                    ls_sql = "SELECT AdhocEmployee.ateID, AdhocEmployee.ateReportingTo_EmpID, Employee.empName, AdhocEmployee.ateReportingTo_EmpID, AdhocEmployee.empID FROM Employee LEFT JOIN AdhocEmployee ON Employee.empID = AdhocEmployee.empID WHERE AdhocEmployee.ateReportingTo_EmpID=" & gl_EmpID

                    Dim dtMyAdhocEmp As DataTable = clsDataStore.Access.FillStatement(ls_sql)

                    For Each memberRow In dtMyAdhocEmp.Rows

                        Dim memberNode As TreeNode = wl_MyAdhocEmp.Nodes.Add(memberRow.Item("empid"))

                        memberNode.Text = memberRow.Item("empName")
                        memberNode.Tag = memberRow.Item("empid")

                    Next
                Next
            Catch ex As Exception
                ' A failed query shows its message and leaves the nodes added so far in the tree.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Finally
                ' The Finally block clears the local references whether or not building succeeded.
                myteam = Nothing
                memberRow = Nothing
                empRow = Nothing
                ls_sql = Nothing
                dtMyTeam = Nothing
                dtTeamEmployee = Nothing
                myemployee = Nothing
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Labels and fixes nine follow-up columns by position, 0 to 8, so the grid needs at least nine
    ''' columns in this order. If one is missing, the code throws and the Catch reports it, leaving
    ''' the earlier columns already styled. All nine are read-only and left aligned.
    ''' </summary>
    Private Sub wp_AddStylesToFollowup()
        Try
            With grdFollowUp
                .Columns(0).HeaderText = "Followup Date"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                ' Widths total 850 pixels: five columns at 90 (0, 1, 2, 4, 5) and four at 100 (3,
                ' 6, 7, 8).
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Followup Time"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 90
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Followup Type"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 90
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Followup Remarks"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 100
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Followup Next Date"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 90
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Followup Next Time"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 90
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Followup Next Remarks"
                .Columns(6).ReadOnly = True
                ' From column 6 on, resizing is switched off, while columns 0 to 5 stay resizable.
                .Columns(6).Resizable = DataGridViewTriState.False
                .Columns(6).Width = 100
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Enquiry Remarks"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.False
                .Columns(7).Width = 100
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Followup By"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.False
                .Columns(8).Width = 100
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Styles the product detail grid by column position, so it needs at least six columns already
    ''' present.
    ''' </summary>
    Private Sub wp_AddStylesToProductDetails()
        Try
            With grdProductDetail

                ' The first two columns are hidden rather than removed, so their values stay in
                ' the rows while only name, quantity, rate and amount show. The visible widths add
                ' up to 258 + 50 + 50 + 100 = 458 pixels.
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "Product Name"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 258
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Quantity"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 50
                ' Quantity, Rate and Amount are right aligned, while Product Name stays left
                ' aligned.
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(4).HeaderText = "Rate"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 50
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(5).HeaderText = "Amount"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 100
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End With

            ' Set after the With block, this centres the header text of every column, hidden ones
            ' included.
            grdProductDetail.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub


    ''' <summary>
    ''' Shows the name for the id in wl_TeamID with a "Team : " prefix in the same lblEmpName label
    ''' that wp_FillEmployeeName uses.
    ''' </summary>
    Private Sub wp_FillTeamName()
        Try
            Dim ls_TeamName As String
            Dim ls_sql As String = "SELECT tName FROM Team WHERE tID =" & wl_TeamID

            ls_TeamName = clsDataStore.Access.GetSingleValue(ls_sql)

            lblEmpName.Text = "Team : " & ls_TeamName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


End Class
