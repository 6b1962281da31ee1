' Lays out the columns of the form's grids and fills its header label and dashboard tree from the
' database. The grid-styling methods address columns by position, so they have to run after each
' grid has been given its columns; otherwise the Catch shows the error. wp_FillEmployeeName and
' wp_FillTeamName both write to lblEmpName using the form-level ids wl_EmpID and wl_TeamID, so
' whichever runs last decides the label. wp_CreateTreeViewDashBoard reads ObjectForm.gl_EmpID
' instead and builds a node hierarchy whose Tag values tell header, team and employee nodes apart.
' Every method reports failures in a message box titled "EQMS" instead of rethrowing.
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmDash_NewEnquiryMore
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Data Dictionaries"
#End Region

#Region "Form designer Procedures"
    'All form designer procedures are written over here
    Private Sub wp_AddStylesToFollowup()
        ' Columns 0 to 8 are addressed by index, so the grid needs at least nine columns. With
        ' fewer, an ArgumentOutOfRangeException reaches the Catch, and the columns styled before
        ' that point keep their settings. All nine columns are read-only, so the grid only
        ' displays follow-up history.
        Try
            With grdFollowUp
                .Columns(0).HeaderText = "Followup Date"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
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

                ' From this column on, Resizable is False, so the user can resize the first six
                ' columns but not the last three.
                .Columns(6).HeaderText = "Followup Next Remarks"
                .Columns(6).ReadOnly = True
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
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Expects at least six columns, addressed by position, with the same partial-styling behaviour
    ''' on failure as wp_AddStylesToFollowup.
    ''' </summary>
    Private Sub wp_AddStylesToProductDetails()
        Try
            With Me.grdProductDetail
                ' The first two columns are hidden rather than removed, so code can still read
                ' their cell values while the user sees only columns 2 to 5, which add up to 258 +
                ' 50 + 50 + 100 = 458 pixels.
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
                ' Quantity, Rate and Amount are right-aligned so that numbers line up by their
                ' last digit, while the product name stays left-aligned.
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
            ' This is set on the grid's default header style, so it centres every column header,
            ' including the headers of the hidden columns.
            Me.grdProductDetail.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The only public method here; it gives the four summary grids the same three-column layout:
    ''' 200 pixels for column 0, 100 for column 1 and 34 for column 2.
    ''' </summary>
    Public Sub wp_AddTableStyles()
        Try
            With grdSource
                .Columns(0).Width = 200
                ' Column 1 gets its alignment twice; the later assignment wins, so the column ends
                ' up right-aligned. The same pattern repeats for each grid below.
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 100
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).Width = 34
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            With grdProductCount
                .Columns(0).Width = 200
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 100
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).Width = 34
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            With grdProductValue
                .Columns(0).Width = 200
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 100
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).Width = 34
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

            With grdRegion
                .Columns(0).Width = 200
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 100
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).Width = 34
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillEmployeeName()
        Try
            Dim lc_Str As String
            Dim lc_EmpName As String

            ' The id is appended without quotes, so empID is compared as a number; wl_EmpID has to
            ' hold an id that is already set before this runs.
            lc_Str = "SELECT empName FROM Employee WHERE empID =" & wl_EmpID
            lc_EmpName = clsDataStore.Access.GetSingleValue(lc_Str)
            ' This overwrites whatever wp_FillTeamName may have put in the same label.
            lblEmpName.Text = "Employee : " & lc_EmpName
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the tree under a "Dashboard" root: "My Report" with the current employee; "My Team"
    ''' with each owned team, its owner and its members; and "My Adhoc Team", which has a "Team"
    ''' branch and an "Employee" branch. Header nodes carry a fixed string Tag, team nodes carry "T"
    ''' plus the team id, and person nodes carry the bare empID. For example, team 7 is tagged "T7",
    ''' while employee 7 is tagged 7.
    ''' </summary>
    Private Sub wp_CreateTreeViewDashBoard()
        Try
            Dim lc_TopNode As TreeNode
            Dim lc_MyReport As TreeNode
            Dim lc_DetailTable As DataTable
            Dim lc_TeamTable As DataTable
            Dim lc_EmployeeTable As DataTable
            Dim lc_DetailRow As DataRow
            Dim lc_TeamRow As DataRow
            Dim lc_TeamDORow As DataRow
            Dim lc_EmployeeRow As DataRow
            Dim lc_Str As String
            Dim lc_Owner As TreeNode
            Dim lc_EmployeeOwner As TreeNode
            Dim lc_MyTeam As TreeNode
            Dim lc_DO As TreeNode
            Dim lc_TeamName As TreeNode
            Dim lc_team As TreeNode
            Dim lc_TeamTitle As TreeNode
            Dim lc_TeamDOTitle As TreeNode
            Dim lc_DOTitle As TreeNode
            Dim lc_AdhocTeamDetailTable As DataTable
            Dim lc_AdhocEmployeelDetailTable As DataTable
            Dim lc_TeamDO As DataTable
            Dim lc_TeamName1 As TreeNode


            ' Nodes are appended without clearing the tree first, so each call adds another
            ' Dashboard root.
            lc_TopNode = treeviewDashBoard.Nodes.Add("Dashboard")
            lc_TopNode.Tag = "Dashboard"

            lc_MyReport = lc_TopNode.Nodes.Add("My Report")
            lc_MyReport.Tag = "My Report"

            Try
                lc_Str = "SELECT empName,empID FROM Employee WHERE empID =" & ObjectForm.gl_EmpID
                lc_EmployeeTable = clsDataStore.Access.FillStatement(lc_Str)

                ' Every other branch is created inside this loop. If no Employee row matches
                ' gl_EmpID, only "Dashboard" and "My Report" appear; each extra matching row would
                ' add another set of those branches.
                For Each lc_EmployeeRow In lc_EmployeeTable.Rows
                    lc_EmployeeOwner = lc_MyReport.Nodes.Add(lc_EmployeeRow("empName"))
                    lc_EmployeeOwner.Tag = lc_EmployeeRow("empID")

                    lc_Str = "SELECT tID,tName FROM Team WHERE empID =" & ObjectForm.gl_EmpID
                    lc_TeamTable = clsDataStore.Access.FillStatement(lc_Str)

                    ' Text and Tag are both set to the caption passed to Add, so the node's text
                    ' does not change.
                    lc_MyTeam = lc_TopNode.Nodes.Add("My Team")
                    lc_MyTeam.Text = "My Team"
                    lc_MyTeam.Tag = "My Team"

                    For Each lc_TeamRow In lc_TeamTable.Rows
                        ' Adding a node with tName as its text and then setting Text again leaves
                        ' the same caption. Only the Tag carries the "T" prefix.
                        lc_TeamName = lc_MyTeam.Nodes.Add(lc_TeamRow("tName"))
                        lc_TeamName.Text = lc_TeamRow("tName")
                        lc_TeamName.Tag = "T" & lc_TeamRow("tid")

                        ' The WHERE clause restricts the query to the current employee's own team,
                        ' so the lookup returns that employee's name, which becomes the owner
                        ' node's caption.
                        lc_Str = "SELECT Employee.empName FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.empID =" & ObjectForm.gl_EmpID & " AND Team.tid=" & lc_TeamRow("tid")

                        ' The node is created with the id as its caption; the next line replaces
                        ' the caption with the name followed by " (Owner)", and the Tag keeps the
                        ' id.
                        lc_Owner = lc_TeamName.Nodes.Add(ObjectForm.gl_EmpID)
                        lc_Owner.Text = clsDataStore.Access.GetSingleValue(lc_Str) & " (Owner)"
                        lc_Owner.Tag = ObjectForm.gl_EmpID

                        ' The owner node is added before this member list, so it always comes
                        ' first under the team. The INNER JOIN drops TeamEmployee rows that have
                        ' no matching Employee row.
                        lc_Str = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID " & _
                                 "FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID " & _
                                 "WHERE tID=" & lc_TeamRow("tID")
                        lc_DetailTable = clsDataStore.Access.FillStatement(lc_Str)

                        For Each lc_DetailRow In lc_DetailTable.Rows
                            lc_DO = lc_TeamName.Nodes.Add(lc_DetailRow("empid"))
                            lc_DO.Text = lc_DetailRow("empName")
                            lc_DO.Tag = lc_DetailRow("empid")
                        Next
                    Next
                    'Adhoc Team
                    lc_Str = "SELECT  adhocteam.attID,adhocteam.tID, Team.tName FROM adhocteam LEFT JOIN Team ON adhocteam.tID = Team.tID WHERE adhocteam.attReportingTo_EmpID=" & ObjectForm.gl_EmpID
                    ' Selects teams that report to the current employee through adhocteam rather
                    ' than teams the employee owns. The same table variable is reused because the
                    ' My Team loop has already finished with it.
                    lc_TeamTable = clsDataStore.Access.FillStatement(lc_Str)

                    lc_TeamTitle = lc_TopNode.Nodes.Add("My Adhoc Team")
                    lc_TeamTitle.Tag = "TeamTitle"

                    lc_team = lc_TeamTitle.Nodes.Add("Team")
                    lc_team.Tag = "Team"

                    For Each lc_TeamRow In lc_TeamTable.Rows
                        lc_TeamName1 = lc_team.Nodes.Add(lc_TeamRow("tName"))
                        lc_TeamName1.Text = lc_TeamRow("tName")
                        lc_TeamName1.Tag = "T" & lc_TeamRow("tID")

                        ' Unlike the My Team branch, this lookup does not filter by the current
                        ' employee, so it names each adhoc team's own owner. Every row it returns
                        ' becomes a separate " (Owner)" node.
                        lc_Str = "SELECT Employee.empName,Team.EmpID FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.tid=" & lc_TeamRow("tid")
                        lc_TeamDO = clsDataStore.Access.FillStatement(lc_Str)

                        For Each lc_TeamDORow In lc_TeamDO.Rows
                            lc_TeamDOTitle = lc_TeamName1.Nodes.Add(lc_TeamDORow("EmpID"))
                            lc_TeamDOTitle.Text = lc_TeamDORow("empName") & " (Owner)"
                            lc_TeamDOTitle.Tag = lc_TeamDORow("EmpID")
                        Next

                        lc_Str = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID " & _
                                "FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID " & _
                                "WHERE tID=" & lc_TeamRow("tID")
                        ' Members are loaded with the same join as in My Team and placed after the
                        ' owner nodes under the team.
                        lc_AdhocTeamDetailTable = clsDataStore.Access.FillStatement(lc_Str)

                        For Each lc_DetailRow In lc_AdhocTeamDetailTable.Rows
                            lc_TeamDOTitle = lc_TeamName1.Nodes.Add(lc_DetailRow("empid"))
                            lc_TeamDOTitle.Text = lc_DetailRow("empName")
                            lc_TeamDOTitle.Tag = lc_DetailRow("empid")
                        Next
                    Next
                    'Employee
                    lc_DOTitle = lc_TeamTitle.Nodes.Add("Employee")
                    lc_DOTitle.Tag = "EmployeeTitle"

                    ' Because the WHERE clause filters on an AdhocEmployee column, only employees
                    ' with an AdhocEmployee row reporting to gl_EmpID are returned, even though
                    ' the join is a LEFT JOIN.
                    lc_Str = "SELECT AdhocEmployee.ateID, AdhocEmployee.ateReportingTo_EmpID, Employee.empName, AdhocEmployee.ateReportingTo_EmpID, AdhocEmployee.empID " & _
                             "FROM Employee LEFT JOIN AdhocEmployee ON Employee.empID = AdhocEmployee.empID " & _
                             "WHERE AdhocEmployee.ateReportingTo_EmpID=" & ObjectForm.gl_EmpID
                    lc_AdhocEmployeelDetailTable = clsDataStore.Access.FillStatement(lc_Str)

                    For Each lc_DetailRow In lc_AdhocEmployeelDetailTable.Rows
                        lc_TeamDOTitle = lc_DOTitle.Nodes.Add(lc_DetailRow("empid"))
                        lc_TeamDOTitle.Text = lc_DetailRow("empName")
                        lc_TeamDOTitle.Tag = lc_DetailRow("empid")
                    Next
                Next
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, "EQMS")
            Finally
                ' Setting these locals to Nothing only drops the method's references; the nodes
                ' stay attached to treeviewDashBoard.
                lc_TeamRow = Nothing
                lc_DetailRow = Nothing
                lc_EmployeeRow = Nothing
                lc_Str = Nothing
                lc_TeamTable = Nothing
                lc_DetailTable = Nothing
                lc_EmployeeOwner = Nothing
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Works like wp_FillEmployeeName but looks up a team by wl_TeamID and labels the result "Team
    ''' : " in the same label.
    ''' </summary>
    Private Sub wp_FillTeamName()

        Dim lc_Str As String
        Dim lc_TeamName As String
        Try

            lc_Str = "SELECT tName FROM Team WHERE tID =" & wl_TeamID
            lc_TeamName = clsDataStore.Access.GetSingleValue(lc_Str)
            lblEmpName.Text = "Team : " & lc_TeamName
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

#End Region
End Class
