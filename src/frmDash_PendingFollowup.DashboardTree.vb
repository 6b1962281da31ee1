' Builds the dashboard navigation tree for the logged-in employee identified by gl_EmpID, filling
' treeviewDashBoard from a series of SQL queries run through clsDataStore.Access. Under a
' Dashboard root it adds My Report with the user's own name, My Team with each team the user owns
' plus its owner and members, and My Adhoc Team with adhoc teams and adhoc employees reporting to
' the user. Node Tags carry meaning: section headers hold fixed strings, team nodes hold "T" plus
' the team ID, and employee nodes hold the raw employee ID. Any exception is reported in a message
' box, leaving the nodes added so far in place.
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win


Partial Public Class frmDash_PendingFollowup
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "TreeView"
    ''' <summary>
    ''' Appends nodes to the tree without clearing it first, so a second call adds another Dashboard
    ''' root beside the first.
    ''' </summary>
    Private Sub wp_CreateTreeViewDashBoard()
        Try

            Dim tnodeDashBoard As TreeNode = treeviewDashBoard.Nodes.Add("Dashboard")
            tnodeDashBoard.Tag = "Dashboard"

#Region "My Report"
            Dim tnodeMyReport As TreeNode = tnodeDashBoard.Nodes.Add("My Report")
            tnodeMyReport.Tag = "My Report"

            Dim strsql As String
            Dim dtblteam As DataTable
            Dim dtblEmployee As DataTable
            Dim drowempName As DataRow
            Dim drowteam As DataRow
            Dim drowemployee As DataRow
            Dim tnodeEmpReport As TreeNode

            Try
                Dim dtblempName As DataTable
                ' gl_EmpID is concatenated straight into the SQL text, so its string form must be
                ' a valid numeric literal for every query in this method.
                strsql = "SELECT empName,empID FROM Employee WHERE empID =" & gl_EmpID
                dtblempName = clsDataStore.Access.FillStatement(strsql)
                ' Every later section sits inside this loop, so it is built once per returned
                ' employee row; if no row comes back, the tree holds only Dashboard and an empty
                ' My Report.
                For Each drowempName In dtblempName.Rows
                    tnodeEmpReport = tnodeMyReport.Nodes.Add(drowempName("empName"))
                    ' The employee node is told apart from headers by its Tag being the employee
                    ' ID rather than a label.
                    tnodeEmpReport.Tag = drowempName("empID")

                    'sql for team leader
                    strsql = "SELECT tID,tName FROM Team WHERE empID =" & gl_EmpID
                    dtblteam = clsDataStore.Access.FillStatement(strsql)

                    ' Added under the root, not under My Report, so My Team appears as a sibling
                    ' section.
                    Dim tnodeTeam As TreeNode = tnodeDashBoard.Nodes.Add("My Team")
                    tnodeTeam.Text = "My Team"
                    tnodeTeam.Tag = "My Team"
                    For Each drowteam In dtblteam.Rows
                        Dim tNodeEmpReportingTo As TreeNode = tnodeTeam.Nodes.Add(drowteam("tName"))
                        tNodeEmpReportingTo.Text = drowteam("tName")
                        ' The "T" prefix marks team nodes; for example tID 5 gives the Tag "T5",
                        ' which cannot be mistaken for employee 5.
                        tNodeEmpReportingTo.Tag = "T" & drowteam("tid")

                        'show owner employee of the each team
                        strsql = "SELECT Employee.empName FROM Team LEFT JOIN " & _
                                 "Employee ON Team.empID = Employee.empID WHERE " & _
                                 "Team.empID =" & gl_EmpID & " AND Team.tid=" & drowteam("tid")

                        'adding owner of team into tree
                        Dim tNodeEmployee As TreeNode = tNodeEmpReportingTo.Nodes.Add(gl_EmpID)
                        ' GetSingleValue returns the owner's name, here always the current user
                        ' because the query filters on Team.empID = gl_EmpID.
                        tNodeEmployee.Text = clsDataStore.Access.GetSingleValue(strsql) & " (Owner)"
                        tNodeEmployee.Tag = gl_EmpID

                        'for loop for employee under user's team
                        strsql = "SELECT TeamEmployee.teID, TeamEmployee.tID, " & _
                        "Employee.empName,Employee.empID FROM TeamEmployee INNER JOIN " & _
                        "Employee ON TeamEmployee.empID = Employee.empID " & _
                        "WHERE tID=" & drowteam("tID")

                        ' The INNER JOIN drops TeamEmployee rows with no matching Employee, so
                        ' only members that resolve to a name get a node.
                        dtblEmployee = clsDataStore.Access.FillStatement(strsql)
                        For Each drowemployee In dtblEmployee.Rows
                            Dim tnodeTeamMember As TreeNode = tNodeEmpReportingTo.Nodes.Add(drowemployee("empid"))
                            tnodeTeamMember.Text = drowemployee("empName")
                            tnodeTeamMember.Tag = drowemployee("empid")
                        Next
                    Next

#End Region



#Region "My Adhoc Team"
                    'sql for adhoc team
                    strsql = "SELECT  adhocteam.attID,adhocteam.tID, Team.tName FROM adhocteam LEFT JOIN Team " & _
                             "ON adhocteam.tID = Team.tID WHERE adhocteam.attReportingTo_EmpID=" & gl_EmpID
                    ' dtblteam is reused here, replacing the owned-teams result that the loop
                    ' above has finished with.
                    dtblteam = clsDataStore.Access.FillStatement(strsql)

                    Dim tnodeAdhocTeam As TreeNode = tnodeDashBoard.Nodes.Add("My Adhoc Team")
                    ' Header Tags such as "TeamTitle" and "Team" are plain labels, keeping them
                    ' apart from team and employee Tags.
                    tnodeAdhocTeam.Tag = "TeamTitle"

                    'adhoc team
                    Dim tnodeAdhocteamTitle As TreeNode = tnodeAdhocTeam.Nodes.Add("Team")
                    tnodeAdhocteamTitle.Tag = "Team"

                    Dim drowadhocteam As DataRow
                    For Each drowadhocteam In dtblteam.Rows
                        Dim tNodeAdhocEmpReportingTo As TreeNode = tnodeAdhocteamTitle.Nodes.Add(drowadhocteam("tName"))
                        tNodeAdhocEmpReportingTo.Text = drowadhocteam("tName")
                        tNodeAdhocEmpReportingTo.Tag = "T" & drowadhocteam("tID")

                        'for loop for employee under team
                        strsql = "SELECT Employee.empName,Team.EmpID FROM Team LEFT JOIN " & _
                                 "Employee ON Team.empID = Employee.empID WHERE Team.tid=" & drowadhocteam("tid")
                        Dim dtblAdhocOwner As DataTable
                        ' This owner query filters only on tID, so each Team row for that ID
                        ' yields its own owner node, whoever owns it.
                        dtblAdhocOwner = clsDataStore.Access.FillStatement(strsql)

                        Dim drowAdhocOwner As DataRow
                        For Each drowAdhocOwner In dtblAdhocOwner.Rows
                            'adding owner of team into tree
                            Dim tNodeAdhocEmployee As TreeNode = tNodeAdhocEmpReportingTo.Nodes.Add(drowAdhocOwner("EmpID"))
                            tNodeAdhocEmployee.Text = drowAdhocOwner("empName") & " (Owner)"
                            tNodeAdhocEmployee.Tag = drowAdhocOwner("EmpID")
                        Next

                        'for loop for employee under user's team
                        strsql = "SELECT TeamEmployee.teID, TeamEmployee.tID, " & _
                                "Employee.empName,Employee.empID FROM TeamEmployee INNER JOIN " & _
                                "Employee ON TeamEmployee.empID = Employee.empID " & _
                                "WHERE tID=" & drowadhocteam("tID")
                        Dim dtblAdhocEmployee As DataTable

                        ' Same member query as for owned teams, so adhoc team nodes get the same
                        ' owner-then-members layout.
                        dtblAdhocEmployee = clsDataStore.Access.FillStatement(strsql)
                        Dim drowAdhocEmployee As DataRow
                        For Each drowAdhocEmployee In dtblAdhocEmployee.Rows
                            Dim tnodeAdhocTeamMember As TreeNode = tNodeAdhocEmpReportingTo.Nodes.Add(drowAdhocEmployee("empid"))
                            tnodeAdhocTeamMember.Text = drowAdhocEmployee("empName")
                            tnodeAdhocTeamMember.Tag = drowAdhocEmployee("empid")
                        Next

                    Next

#End Region


#Region "My Adhoc Report"
                    'adhoc team
                    Dim tnodeAdhocReportTitle As TreeNode = tnodeAdhocTeam.Nodes.Add("Employee")
                    ' Second branch under My Adhoc Team, holding single employees rather than
                    ' whole teams.
                    tnodeAdhocReportTitle.Tag = "EmployeeTitle"

                    'for loop for adhoc report to
                    strsql = "SELECT AdhocEmployee.ateID, AdhocEmployee.ateReportingTo_EmpID, " & _
                             "Employee.empName, AdhocEmployee.ateReportingTo_EmpID, " & _
                             "AdhocEmployee.empID FROM Employee LEFT JOIN " & _
                             "AdhocEmployee ON Employee.empID = AdhocEmployee.empID " & _
                             "WHERE AdhocEmployee.ateReportingTo_EmpID=" & gl_EmpID
                    Dim dtblAdhocReportTo As DataTable
                    ' Filtering on AdhocEmployee.ateReportingTo_EmpID in WHERE keeps only rows
                    ' that have an AdhocEmployee match, despite the LEFT JOIN.
                    dtblAdhocReportTo = clsDataStore.Access.FillStatement(strsql)
                    Dim drowAdhocReportTo As DataRow

                    For Each drowAdhocReportTo In dtblAdhocReportTo.Rows
                        Dim tNodeAdhocReport As TreeNode = tnodeAdhocReportTitle.Nodes.Add(drowAdhocReportTo("empid"))
                        tNodeAdhocReport.Text = drowAdhocReportTo("empName")
                        tNodeAdhocReport.Tag = drowAdhocReportTo("empid")
                    Next
                Next
            Catch ex As Exception
                ' Nodes added before the failing query stay in the tree; building stops at that
                ' point.
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
            Finally
#End Region
                ' Runs after both success and failure, dropping the references to the tables, rows
                ' and SQL text built above.
                drowteam = Nothing
                drowemployee = Nothing
                drowempName = Nothing
                strsql = Nothing
                dtblteam = Nothing
                dtblEmployee = Nothing
                tnodeEmpReport = Nothing
            End Try
        Catch ex As Exception
            ' Outer handler covers the Dashboard and My Report nodes created before the inner Try.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub
#End Region

End Class
