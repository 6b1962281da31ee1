' Builds a dashboard tree for the employee whose ID is in gl_EmpID. It creates a "Dashboard" root
' holding a "My Report" entry for that employee, a "My Team" branch with each team the employee
' owns, and a "My Adhoc Team" branch with the ad hoc teams and employees reporting to them. Each
' level is filled from a table returned by Access.FillStatement, with the queries nested inside
' the loop over the employee's own row. Title nodes carry fixed string tags, team nodes a
' "T"-prefixed team id and employee nodes their raw empID, so a node's Tag tells what kind of node
' it is.
Partial Public Class frmDash_CancelEnquiry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nodes are appended to treeviewDashBoard without clearing it, so each call adds another
    ''' Dashboard root.
    ''' </summary>
    Private Sub wp_CreateTreeViewDashBoard()


        Dim dt1 As DataTable
        Dim dt2 As DataTable
        Dim dtTeam As DataTable
        Dim dtAdhocteam As DataTable
        Dim dr1 As DataRow
        Dim dr2 As DataRow
        Dim dr3 As DataRow
        Dim dr4 As DataRow
        Dim str1 As String
        Dim treeNodeEmployee As TreeNode

        Try

            Dim dashgroup1 As TreeNode = treeviewDashBoard.Nodes.Add("Dashboard")
            dashgroup1.Tag = "Dashboard"

            Dim dashgroup8 As TreeNode
            'DASHBOARD SECTION - MY REPORT
            dashgroup8 = dashgroup1.Nodes.Add("My Report")
            dashgroup8.Tag = "My Report"

            Try
                ' Every section below is built inside the loop over this result. If no row
                ' matches, only Dashboard and My Report appear, and each extra matching row
                ' repeats the My Team and My Adhoc Team sections.
                str1 = "SELECT empName,empID FROM Employee WHERE empID =" & gl_EmpID
                dt2 = Access.FillStatement(str1)

                For Each dr2 In dt2.Rows

                    'DashBoard  MyReport treeview level1 under window Team Report
                    treeNodeEmployee = dashgroup8.Nodes.Add(dr2("empName"))
                    treeNodeEmployee.Tag = dr2("empID")

                    'teams owned by the employee
                    str1 = "SELECT tID,tName FROM Team WHERE empID =" & gl_EmpID
                    dtTeam = Access.FillStatement(str1)

                    ' This node is added to the Dashboard root rather than to the employee node,
                    ' so it sits beside My Report, not under it.
                    Dim treeViewTitle As TreeNode = dashgroup1.Nodes.Add("My Team") 'dashGroup under level 0 "Dashboard"
                    treeViewTitle.Text = "My Team"
                    treeViewTitle.Tag = "My Team"

                    For Each dr1 In dtTeam.Rows

                        'DashBoard  MyReport treeview level1 under window Team Report
                        Dim treeNodeTeam As TreeNode = treeViewTitle.Nodes.Add(dr1("tName"))
                        treeNodeTeam.Text = dr1("tName")
                        treeNodeTeam.Tag = ("T" & dr1("tid")) 'added the letter T cause if we have a team with the tid 12 and an employee with the ID 12 it will get confused.

                        'teamemloyee
                        str1 = "SELECT Employee.empName FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.empID =" & gl_EmpID & " AND Team.tid=" & dr1("tid")

                        ' The node starts with the ID as its text and is then relabelled. The
                        ' query joins Team to Employee on the owner column filtered to gl_EmpID,
                        ' so a name X becomes "X (Owner)".
                        Dim treeNodeTeamEmployee As TreeNode = treeNodeTeam.Nodes.Add(gl_EmpID)
                        treeNodeTeamEmployee.Text = Access.GetSingleValue(str1) & " (Owner)"
                        treeNodeTeamEmployee.Tag = gl_EmpID

                        'team members
                        str1 = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID WHERE tID=" & dr1("tID")
                        ' The owner is not taken from this table, so the owner also appears as a
                        ' plain member if TeamEmployee lists them too. The INNER JOIN drops member
                        ' rows that have no matching Employee.
                        dt1 = Access.FillStatement(str1)

                        For Each dr4 In dt1.Rows
                            Dim treeNodeChildLeaf2 As TreeNode = treeNodeTeam.Nodes.Add(dr4("empid"))
                            treeNodeChildLeaf2.Text = dr4("empName")
                            treeNodeChildLeaf2.Tag = dr4("empid")

                        Next

                    Next


                    'ADHOC - TEAM
                    str1 = "SELECT  adhocteam.attID,adhocteam.tID, Team.tName FROM adhocteam LEFT JOIN Team ON adhocteam.tID = Team.tID WHERE adhocteam.attReportingTo_EmpID=" & gl_EmpID
                    ' Ad hoc teams are picked by their reporting-to employee, not by owner. The
                    ' LEFT JOIN keeps an ad hoc row even when its Team row is missing, in which
                    ' case tName is null.
                    dtAdhocteam = Access.FillStatement(str1)

                    'Title
                    Dim treenodeAdhocTeamTitle As TreeNode = dashgroup1.Nodes.Add("My Adhoc Team")
                    ' The fixed tags "TeamTitle", "Team" and "EmployeeTitle" cannot collide with
                    ' the numeric employee tags or the "T" team tags.
                    treenodeAdhocTeamTitle.Tag = "TeamTitle" 'title node

                    'team
                    Dim treeNodeAdhocTeam As TreeNode = treenodeAdhocTeamTitle.Nodes.Add("Team")
                    treeNodeAdhocTeam.Tag = "Team" 'title node

                    For Each dr1 In dtAdhocteam.Rows

                        'DashBoard  MyReport treeview level1 under window Team Report
                        Dim treeNodeTeam As TreeNode = treeNodeAdhocTeam.Nodes.Add(dr1("tName"))
                        treeNodeTeam.Text = dr1("tName")
                        treeNodeTeam.Tag = ("T" & dr1("tID")) 'added the letter T cause if we have a team with the tid 12 and an employee with the ID 12 it will get confused.

                        'teamemloyee
                        str1 = "SELECT Employee.empName,Team.EmpID FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.tid=" & dr1("tid")
                        ' Here the owner is read from Team for each ad hoc team, so it can be any
                        ' employee, and one owner node is added per returned row.
                        dt2 = Access.FillStatement(str1)

                        For Each dr3 In dt2.Rows

                            Dim treeNodeTeamEmployee As TreeNode = treeNodeTeam.Nodes.Add(dr3("EmpID"))
                            treeNodeTeamEmployee.Text = dr3("empName") & " (Owner)"
                            treeNodeTeamEmployee.Tag = dr3("EmpID")

                        Next

                        'ADHOC - TEAM
                        str1 = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID WHERE tID=" & dr1("tID")
                        dt1 = Access.FillStatement(str1)

                        For Each dr4 In dt1.Rows
                            Dim treeNodeChildLeaf2 As TreeNode = treeNodeTeam.Nodes.Add(dr4("empid"))
                            treeNodeChildLeaf2.Text = dr4("empName")
                            treeNodeChildLeaf2.Tag = dr4("empid")

                        Next

                    Next

                    Dim treeNodeEmpl As TreeNode = treenodeAdhocTeamTitle.Nodes.Add("Employee")
                    treeNodeEmpl.Tag = "EmployeeTitle" 'title node

                    ' Although this is written as a LEFT JOIN, the WHERE test on an AdhocEmployee
                    ' column keeps only employees whose ad hoc row reports to gl_EmpID.
                    str1 = "SELECT AdhocEmployee.ateID, AdhocEmployee.ateReportingTo_EmpID, Employee.empName, AdhocEmployee.ateReportingTo_EmpID, AdhocEmployee.empID FROM Employee LEFT JOIN AdhocEmployee ON Employee.empID = AdhocEmployee.empID WHERE AdhocEmployee.ateReportingTo_EmpID=" & gl_EmpID
                    dt1 = Access.FillStatement(str1)


                    For Each dr4 In dt1.Rows


                        Dim treeNodeChildLeaf2 As TreeNode = treeNodeEmpl.Nodes.Add(dr4("empid"))
                        treeNodeChildLeaf2.Text = dr4("empName")
                        treeNodeChildLeaf2.Tag = dr4("empid")

                    Next
                Next

            Catch ex As Exception
                ' Any query or node error ends the build at that point and leaves the nodes
                ' already added in the tree. The Finally block clears the local references whether
                ' or not an error occurred.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Finally
                dr1 = Nothing
                dr4 = Nothing
                dr2 = Nothing
                str1 = Nothing
                dtTeam = Nothing
                dt1 = Nothing
                treeNodeEmployee = Nothing
            End Try

        Catch ex As Exception

            ' This handler covers failures while creating the Dashboard and My Report nodes, which
            ' run before the inner Try.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

End Class
