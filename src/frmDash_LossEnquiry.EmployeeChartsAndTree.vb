' Fills a dashboard of enquiries with status 2 for the employee in wl_EmpID, and builds a
' navigation tree of the current user's teams and ad hoc reports. wp_Fill runs four grouped
' queries limited to the dates between dtpFromDate and dtpToDate. It binds a chart of counts by
' date, then three pies (reason, product count and product value), each paired with a grid whose
' [%] column it computes from that grid's total. Query text is built in ls_SQL, and its SQL
' dialect depends on lg_Edition. wp_FillEmployeeName and wp_FillTeamName both write the lblEmpName
' caption, while wp_CreateTreeViewDashBoard works from ObjectForm.gl_EmpID rather than wl_EmpID.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Data.Series
Imports Infragistics.UltraChart
Imports Infragistics.UltraChart.Core.Layers

Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Shared
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Resources
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Layers.Primitives


Partial Public Class frmDash_LossEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    ''' <summary>
    ''' Runs four independent passes in one pattern: choose the SQL, add the date range through a
    ''' condition builder, append GROUP BY, fill a DataTable, then bind or clear the controls. An
    ''' exception in any pass skips the remaining passes and is shown in a message box, so later
    ''' charts and grids are left untouched.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        ' Holds the column total used as the percentage divisor; the three grid passes share it
        ' and each resets it to 0 before summing.
        Dim ll_CheckMax As Double
        Dim dt_EnquiryDetail As New DataTable
        Dim dt_ReasonDetail As New DataTable
        Dim dt_ProductCountDetail As New DataTable
        Dim dt_ProductValueDetail As New DataTable

        Dim lo_ClsBuilder As New ClsConditionBuilder
        Try

            ' lg_Edition picks the SQL dialect: editions 1, 2, 3 and 6 use Access/Jet functions
            ' (format, iif, cdbl), editions 4 and 7 the SQL Server equivalents (convert, isnull,
            ' CAST). Both branches return the same column names, so the code after the Select is
            ' shared.
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ls_SQL = "SELECT Count(Enquiry.enqID) AS [Enquiry], " + _
                        "format(Enquiry.enqStatusDate,'dd-MMM-yyyy') AS [Date] " + _
                        "FROM(Enquiry) " + _
                        "WHERE Enquiry.enqStatus_syscID = 2 And Enquiry.empID = " & wl_EmpID
                Case 4, 7
                    ls_SQL = "SELECT Count(Enquiry.enqID) AS [Enquiry], " + _
                        "convert(varchar,Enquiry.enqStatusDate,111) AS [Date] " + _
                        "FROM Enquiry " + _
                        "WHERE Enquiry.enqStatus_syscID = 2 And Enquiry.empID = " & wl_EmpID
            End Select
            ' The builder appends the date-range condition to a base query that already has a
            ' WHERE clause; GROUP BY is added only afterwards because it must follow every
            ' condition.
            With lo_ClsBuilder
                .BaseQuery = ls_SQL
                .Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = .GetQuery
            End With
            ' Groups on the stored date value and employee, so each distinct enqStatusDate becomes
            ' one data point carrying its enquiry count.
            ls_SQL += " GROUP BY Enquiry.enqStatusDate,Enquiry.EmpID"
            clsDataStore.Access.FillStatement(ls_SQL, dt_EnquiryDetail)

            If dt_EnquiryDetail.Rows.Count > 0 Then

                Me.ultraLossEnquiryChart.DataSource = dt_EnquiryDetail
                Me.ultraLossEnquiryChart.DataBind()

                Me.ultraLossEnquiryChart.Axis.Y.RangeType = AxisRangeType.Custom
                ' The Y axis runs from 0 to one above the highest count, e.g. counts 3, 5 and 2
                ' give a range of 0 to 6, leaving headroom above the tallest point.
                Me.ultraLossEnquiryChart.Axis.Y.RangeMax = CDbl(dt_EnquiryDetail.Compute("Max(Enquiry)", "") + 1)
                Me.ultraLossEnquiryChart.Axis.Y.RangeMin = 0
                Me.ultraLossEnquiryChart.Axis.X.ScrollScale.Visible = True
                Me.ultraLossEnquiryChart.Axis.Y.ScrollScale.Visible = True


            Else
                Me.ultraLossEnquiryChart.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ' Each query starts from a new builder instead of reusing the one that already holds
            ' the previous base query and date condition.
            lo_ClsBuilder = New ClsConditionBuilder

            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ' RIGHT JOIN makes usrChild the driving table; a null reason name is shown as
                    ' a single space, and [%] comes back as 0 to be filled in after the grid is
                    ' bound.
                    ls_SQL = "SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Reason]," + _
                        "Count(Enquiry.enqID) AS [Enquiry],cdbl(0) AS [%] FROM Enquiry " + _
                        "RIGHT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID " + _
                        "WHERE Enquiry.enqStatus_syscID = 2 And Enquiry.empID = " & wl_EmpID
                Case 4, 7
                    ls_SQL = "SELECT isnull(usrChild.usrcName,' ') AS [Reason]," + _
                        "Count(Enquiry.enqID) AS [Enquiry],CAST(0 AS float) AS [%] FROM Enquiry " + _
                        "RIGHT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID " + _
                        "WHERE Enquiry.enqStatus_syscID = 2 And Enquiry.empID = " & wl_EmpID
            End Select


            With lo_ClsBuilder
                .BaseQuery = ls_SQL
                .Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = .GetQuery
            End With

            ' Drops enquiries whose reason ID is 0; the clause starts with AND because the base
            ' query already has a WHERE, and GROUP BY goes last so it follows all conditions.
            ls_SQL = ls_SQL & " AND Enquiry.enqReason_usrcID <> 0 GROUP BY usrChild.usrcName"
            clsDataStore.Access.FillStatement(ls_SQL, dt_ReasonDetail)

            If dt_ReasonDetail.Rows.Count > 0 Then

                ultraPieReasonChart.DataSource = dt_ReasonDetail
                ultraPieReasonChart.DataBind()

                grdLossReason.DataSource = dt_ReasonDetail
                wp_AddTableStyles_Reason()

                ll_CheckMax = 0
                ' Total of the Enquiry column across all reasons, the divisor for each row's
                ' share.
                ll_CheckMax = CDbl(dt_ReasonDetail.Compute("Sum(Enquiry)", ""))

                ' A zero total skips the loop, avoiding division by zero and leaving every [%] at
                ' 0. Otherwise each row gets count / total * 100 rounded to two places, e.g.
                ' counts 3 and 1 give 75 and 25. Cells(1) and Cells(2) are the count and [%]
                ' columns in query order.
                If ll_CheckMax <> 0 Then
                    For Each row As DataGridViewRow In grdLossReason.Rows
                        row.Cells(2).Value = Math.Round(((row.Cells(1).Value / ll_CheckMax) * 100), 2)
                    Next
                End If


            Else
                ultraPieReasonChart.DataSource = Nothing
                grdLossReason.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            lo_ClsBuilder = New ClsConditionBuilder


            ' Counts enquiries per product through EnquiryProduct, so an enquiry linked to several
            ' products is counted once under each of them. No edition switch is needed because
            ' this query uses no dialect-specific functions.
            ls_SQL = "SELECT  Product.prodName AS [Product Name],count(Enquiry.enqID)" + _
                                       " AS [Count],0.0 AS [%] FROM (Enquiry RIGHT JOIN EnquiryProduct ON " + _
                                       "Enquiry.enqID = EnquiryProduct.enqID) LEFT JOIN Product ON" + _
                                       " EnquiryProduct.prodID = Product.prodID WHERE" + _
                                       " Enquiry.enqStatus_syscID = 2 And Enquiry.empID = " & wl_EmpID

            With lo_ClsBuilder
                .BaseQuery = ls_SQL
                .Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = .GetQuery
            End With

            ls_SQL = ls_SQL & " GROUP BY Product.prodName"
            clsDataStore.Access.FillStatement(ls_SQL, dt_ProductCountDetail)

            If dt_ProductCountDetail.Rows.Count > 0 Then

                ultraPieProductChart.DataSource = dt_ProductCountDetail
                ultraPieProductChart.DataBind()

                grdLossProduct.DataSource = dt_ProductCountDetail
                wp_AddTableStyles_ProductCount()

                ll_CheckMax = 0
                ' The column is named Count here and in the value query, so the same Compute
                ' expression and percentage loop work for both.
                ll_CheckMax = CDbl(dt_ProductCountDetail.Compute("Sum(Count)", ""))

                If ll_CheckMax <> 0 Then
                    For Each row As DataGridViewRow In grdLossProduct.Rows
                        row.Cells(2).Value = Math.Round(((row.Cells(1).Value / ll_CheckMax) * 100), 2)
                    Next
                End If


            Else
                ultraPieProductChart.DataSource = Nothing
                grdLossProduct.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            lo_ClsBuilder = New ClsConditionBuilder


            ' Same shape as the count query, but it sums epAmount per product; the result keeps
            ' the column name Count, so the [%] column becomes each product's share of the total
            ' amount.
            ls_SQL = "SELECT  Product.prodName AS [Product Name],Sum(EnquiryProduct.epAmount)" + _
                                       " AS [Count],0.0 AS [%] FROM (Enquiry RIGHT JOIN EnquiryProduct ON " + _
                                       "Enquiry.enqID = EnquiryProduct.enqID) LEFT JOIN Product ON" + _
                                       " EnquiryProduct.prodID = Product.prodID WHERE" + _
                                       " Enquiry.enqStatus_syscID = 2 And Enquiry.empID = " & wl_EmpID

            With lo_ClsBuilder
                .BaseQuery = ls_SQL
                .Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = .GetQuery
            End With

            ls_SQL = ls_SQL & " GROUP BY Product.prodName"
            clsDataStore.Access.FillStatement(ls_SQL, dt_ProductValueDetail)

            If dt_ProductValueDetail.Rows.Count > 0 Then

                ultraPieProductValue.DataSource = dt_ProductValueDetail
                ultraPieProductValue.DataBind()

                grdProductValue.DataSource = dt_ProductValueDetail
                wp_AddTableStyles_ProductValue()

                ll_CheckMax = 0
                ll_CheckMax = CDbl(dt_ProductValueDetail.Compute("Sum(Count)", ""))

                If ll_CheckMax <> 0 Then
                    For Each row As DataGridViewRow In grdProductValue.Rows
                        row.Cells(2).Value = Math.Round(((row.Cells(1).Value / ll_CheckMax) * 100), 2)
                    Next
                End If


            Else
                ultraPieProductValue.DataSource = Nothing
                grdProductValue.DataSource = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub

    ''' <summary>
    ''' Required by ITransaction; the loading for this form's charts and grids is done in wp_Fill.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve


    End Sub

    ''' <summary>
    ''' Looks up the name for wl_EmpID and shows it in lblEmpName with an "Employee : " prefix.
    ''' </summary>
    Private Sub wp_FillEmployeeName()
        Try
            Dim ls_Query As String

            ls_Query = "SELECT empName FROM Employee WHERE empID =" & wl_EmpID

            Dim wl_employeeName As String
            wl_employeeName = clsDataStore.Access.GetSingleValue(ls_Query)
            lblEmpName.Text = "Employee : " + wl_employeeName


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Writes to the same lblEmpName label as wp_FillEmployeeName, using a "Team : " prefix, so
    ''' whichever of the two runs last decides the caption.
    ''' </summary>
    Private Sub wp_FillTeamName()
        Try
            Dim ls_Query As String

            ls_Query = "SELECT tName FROM Team WHERE tID =" & wl_TeamID

            Dim wl_TeamName As String
            wl_TeamName = clsDataStore.Access.GetSingleValue(ls_Query)
            lblEmpName.Text = "Team : " + wl_TeamName


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the tree under a Dashboard root: My Report holds the current user, My Team holds each
    ''' team the user owns with its owner and members, and My Adhoc Team holds the ad hoc teams and
    ''' employees reporting to the user. Header nodes get text tags, employee nodes get their
    ''' employee ID, and team nodes get T followed by the team ID.
    ''' </summary>
    Private Sub wp_CreateTreeViewDashBoard()
        Dim EmployeeList As TreeNode
        Dim EmployeeMainList As TreeNode
        Dim list As TreeNode

        Dim dt_Self, DT_Team, adt_EmployeesTeamname, adt_EmployeeNames, adt_EmployeeNamesT As DataTable
        Dim drowCategoryParent, drowEmployee, drowEmployeeTeam, drowEmployeeTeamDetail As DataRow
        Dim ls_SQL As String

        Try

            EmployeeList = treeviewDashBoard.Nodes.Add("Dashboard")
            EmployeeList.Tag = "Dashboard"

            EmployeeMainList = EmployeeList.Nodes.Add("My Report")
            EmployeeMainList.Tag = "My Report"
            ' Inner Try: if a query fails, the nodes added so far stay in the tree, the error is
            ' shown, and the rest of the tree is not built.
            Try
                'My Report
                ls_SQL = "SELECT empName,empID FROM Employee WHERE empID =" & ObjectForm.gl_EmpID
                dt_Self = clsDataStore.Access.FillStatement(ls_SQL)

                ' My Team and My Adhoc Team are built inside this loop over the user's own row, so
                ' if no Employee row matches gl_EmpID those sections are never added.
                For Each drowEmployeeTeam In dt_Self.Rows()
                    list = EmployeeMainList.Nodes.Add(drowEmployeeTeam("empName"))
                    list.Tag = drowEmployeeTeam("empID")

                    'My Team
                    ls_SQL = "SELECT tID,tName FROM Team WHERE empID =" & ObjectForm.gl_EmpID
                    DT_Team = clsDataStore.Access.FillStatement(ls_SQL)

                    Dim EmployeeTeamList As TreeNode

                    EmployeeTeamList = EmployeeList.Nodes.Add("My Team")
                    EmployeeTeamList.Text = "My Team"
                    EmployeeTeamList.Tag = "My Team"
                    For Each drowCategoryParent In DT_Team.Rows()
                        Dim Emp_SUBList, list1 As TreeNode
                        Emp_SUBList = EmployeeTeamList.Nodes.Add(drowCategoryParent("tName"))
                        Emp_SUBList.Text = drowCategoryParent("tName")
                        ' The T prefix lets team nodes be told apart from employee nodes, whose
                        ' tags are bare IDs.
                        Emp_SUBList.Tag = "T" & drowCategoryParent("tid")

                        'Bind Team Owner
                        ls_SQL = "SELECT Employee.empName FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.empID =" & ObjectForm.gl_EmpID & " AND Team.tid=" & drowCategoryParent("tid")
                        ' The node is created with the ID as its text, which is then replaced by
                        ' the owner's name plus (Owner). The query filters Team.empID by gl_EmpID,
                        ' so the owner shown here is always the current user.
                        list1 = Emp_SUBList.Nodes.Add(ObjectForm.gl_EmpID)
                        list1.Text = clsDataStore.Access.GetSingleValue(ls_SQL) & " (Owner)"
                        list1.Tag = ObjectForm.gl_EmpID

                        ' Team members from TeamEmployee are listed after the owner node within
                        ' the same team node.
                        ls_SQL = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID WHERE tID=" & drowCategoryParent("tID")
                        adt_EmployeeNamesT = clsDataStore.Access.FillStatement(ls_SQL)

                        For Each drowEmployeeTeamDetail In adt_EmployeeNamesT.Rows()
                            Dim Emp_Detail_DashBoardTeam As TreeNode
                            Emp_Detail_DashBoardTeam = Emp_SUBList.Nodes.Add(drowEmployeeTeamDetail("empid"))
                            Emp_Detail_DashBoardTeam.Text = drowEmployeeTeamDetail("empName")
                            Emp_Detail_DashBoardTeam.Tag = drowEmployeeTeamDetail("empid")
                        Next
                    Next

                    'Adhoc Team
                    ls_SQL = "SELECT  adhocteam.attID,adhocteam.tID, Team.tName FROM adhocteam LEFT JOIN Team ON adhocteam.tID = Team.tID WHERE adhocteam.attReportingTo_EmpID=" & ObjectForm.gl_EmpID
                    ' Ad hoc teams are those whose attReportingTo_EmpID is the current user; their
                    ' names come from Team through a LEFT JOIN.
                    DT_Team = clsDataStore.Access.FillStatement(ls_SQL)

                    Dim AdhocTeamList As TreeNode
                    Dim AdhocTeamList_Team As TreeNode
                    Dim Team_List_T As TreeNode

                    ' Ad hoc teams and ad hoc employees share this parent and are separated under
                    ' its Team and Employee child nodes.
                    AdhocTeamList = EmployeeList.Nodes.Add("My Adhoc Team")
                    AdhocTeamList.Tag = "TeamTitle"

                    AdhocTeamList_Team = AdhocTeamList.Nodes.Add("Team")
                    AdhocTeamList_Team.Tag = "Team"

                    For Each drowCategoryParent In DT_Team.Rows()
                        Team_List_T = AdhocTeamList_Team.Nodes.Add(drowCategoryParent("tName"))
                        Team_List_T.Text = drowCategoryParent("tName")
                        Team_List_T.Tag = "T" & drowCategoryParent("tID")

                        ' Unlike the user's own teams, the owner here is read from each Team row,
                        ' since an ad hoc team can belong to another employee.
                        ls_SQL = "SELECT Employee.empName,Team.EmpID FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.tid=" & drowCategoryParent("tid")
                        adt_EmployeesTeamname = clsDataStore.Access.FillStatement(ls_SQL)
                        For Each drowEmployee In adt_EmployeesTeamname.Rows()
                            Dim Emp_Detail_DashBoardTeam As TreeNode
                            Emp_Detail_DashBoardTeam = Team_List_T.Nodes.Add(drowEmployee("EmpID"))
                            Emp_Detail_DashBoardTeam.Text = drowEmployee("empName") & " (Owner)"
                            Emp_Detail_DashBoardTeam.Tag = drowEmployee("EmpID")
                        Next
                        ls_SQL = "SELECT TeamEmployee.teID, TeamEmployee.tID, Employee.empName,Employee.empID FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID WHERE tID=" & drowCategoryParent("tID")
                        adt_EmployeeNamesT = clsDataStore.Access.FillStatement(ls_SQL)

                        For Each drowEmployeeTeamDetail In adt_EmployeeNamesT.Rows()
                            Dim Emp_Detail_DashBoardTeam_E As TreeNode
                            Emp_Detail_DashBoardTeam_E = Team_List_T.Nodes.Add(drowEmployeeTeamDetail("empid"))
                            Emp_Detail_DashBoardTeam_E.Text = drowEmployeeTeamDetail("empName")
                            Emp_Detail_DashBoardTeam_E.Tag = drowEmployeeTeamDetail("empid")
                        Next
                    Next

                    'Adhoc Employee
                    Dim AdhocEmployeeList As TreeNode
                    AdhocEmployeeList = AdhocTeamList.Nodes.Add("Employee")
                    AdhocEmployeeList.Tag = "EmployeeTitle"

                    ' Employee is LEFT JOINed to AdhocEmployee, but the WHERE on
                    ' ateReportingTo_EmpID keeps only employees assigned to report to the current
                    ' user.
                    ls_SQL = "SELECT AdhocEmployee.ateID, AdhocEmployee.ateReportingTo_EmpID, Employee.empName, AdhocEmployee.ateReportingTo_EmpID, AdhocEmployee.empID FROM Employee LEFT JOIN AdhocEmployee ON Employee.empID = AdhocEmployee.empID WHERE AdhocEmployee.ateReportingTo_EmpID=" & ObjectForm.gl_EmpID
                    adt_EmployeeNames = clsDataStore.Access.FillStatement(ls_SQL)

                    For Each drowEmployeeTeamDetail In adt_EmployeeNames.Rows()
                        Dim Employee_DashBoard As TreeNode
                        Employee_DashBoard = AdhocEmployeeList.Nodes.Add(drowEmployeeTeamDetail("empid"))
                        Employee_DashBoard.Text = drowEmployeeTeamDetail("empName")
                        Employee_DashBoard.Tag = drowEmployeeTeamDetail("empid")
                    Next
                Next

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Finally
                ' Clears the local references whether or not the inner block failed.
                drowCategoryParent = Nothing
                drowEmployeeTeamDetail = Nothing
                drowEmployeeTeam = Nothing
                ls_SQL = Nothing
                DT_Team = Nothing
                adt_EmployeeNamesT = Nothing
                list = Nothing
            End Try

        Catch ex As Exception
            ' The outer handler covers creating the Dashboard and My Report nodes, which happen
            ' before the inner Try starts.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Exit Sub
        End Try

    End Sub

End Class
