' Loads the team part of the loss-enquiry dashboard for the team in wl_TeamID and the range
' between dtpFromDate and dtpToDate. It uses enquiries with status 2 to build four results: a
' count per day, a count per reason, a count per product and a summed amount per product. Each
' result feeds one chart, and the last three also feed a grid with a percentage column. Each
' result comes from one SQL string: two inner selects joined by UNION ALL, one finding employees
' through TeamEmployee and one through Team, wrapped in an outer query that regroups and totals
' them. lg_Edition picks between two SQL dialects, ClsConditionBuilder adds the date filter to
' each inner select, and each grid gets its wp_AddTableStyles_ call before its percentages are
' written row by row.
Partial Public Class frmDash_LossEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction


#Region "Methods"

    ''' <summary>
    ''' Procedure to fill the team data for dashboard
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_FillTeamData()

        Dim ldt_Temp As New DataTable
        Dim ldt_Reason As New DataTable
        Dim ldt_Product As New DataTable
        Dim ldt_ProductValue As New DataTable
        ' Holds the grand total for each of the three percentage passes below and is reset to 0
        ' before each pass.
        Dim ldbl_LostCount As Double = 0
        Dim lcls_Builder As ClsConditionBuilder
        Dim ls_Query As String = String.Empty
        Dim ls_SecondaryQuery As String = String.Empty
        lcls_Builder = New ClsConditionBuilder

        ' Each of the four sections overwrites the form-level ls_SQL and the local query strings.
        ' One Catch covers them all.
        Try
            ls_SQL = String.Empty
            ' Editions 1, 2, 3 and 6 use format, iif, isnull(x)=true and cdbl. Editions 4 and 7
            ' use convert and two-argument isnull. There is no Case Else, so any other edition
            ' leaves ls_Query as an empty string when it reaches the builder.
            Select Case lg_Edition

                Case 1, 2, 3, 6
                    ls_Query = "SELECT SUM(Enquiry1)AS [Enquiry],Date " & _
                               "FROM (SELECT Count(Enquiry.enqID) AS [Enquiry1], format(Enquiry.enqStatusDate,'dd-MMM-yyyy') AS [Date] " & _
                               "FROM Enquiry WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID IN(SELECT empID FROM TeamEmployee " & _
                               "WHERE TID =" & wl_TeamID & ")"

                Case 4, 7
                    ls_Query = "SELECT SUM(Enquiry1)AS [Enquiry],Date " & _
                               "FROM (SELECT Count(Enquiry.enqID) AS [Enquiry1], convert(varchar,Enquiry.enqStatusDate,111) AS [Date] " & _
                               "FROM Enquiry WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID IN(SELECT empID FROM TeamEmployee " & _
                               "WHERE TID =" & wl_TeamID & ")"
            End Select

            ' The base query leaves "FROM (" open on purpose, because the outer SELECT wraps a
            ' derived table that is closed only at the end of the secondary query.
            lcls_Builder.BaseQuery = ls_Query

            ' Adds a Between condition on enqStatusDate from the two date pickers. GROUP BY is
            ' appended straight after GetQuery's text, so that text must still end inside the
            ' WHERE clause.
            lcls_Builder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_Query = lcls_Builder.GetQuery()


            ' The inner select groups by the raw status date and employee, not by the formatted
            ' Date text. UNION ALL then continues the still-open derived table with the second
            ' select.
            ls_Query = ls_Query & " GROUP BY Enquiry.enqStatusDate,Enquiry.EmpID UNION ALL "

            ' A new builder gives the second select its own base query and its own copy of the
            ' date condition.
            lcls_Builder = New ClsConditionBuilder()
            Select Case lg_Edition

                Case 1, 2, 3, 6
                    ' This branch takes employees from Team rather than TeamEmployee. UNION ALL
                    ' keeps every row from both branches, so their counts add together in the
                    ' outer SUM.
                    ls_SecondaryQuery = " SELECT Count(Enquiry.enqID) AS [Enquiry1], " & _
                                        "format(Enquiry.enqStatusDate,'dd-MMM-yyyy') AS [Date] FROM Enquiry " & _
                                        "WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID " & _
                                        "IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"

                Case 4, 7
                    ls_SecondaryQuery = " SELECT Count(Enquiry.enqID) AS [Enquiry1], " & _
                                        "convert(varchar,Enquiry.enqStatusDate,111) AS [Date] FROM Enquiry " & _
                                        "WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID " & _
                                        "IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
            End Select
            lcls_Builder.BaseQuery = ls_SecondaryQuery

            lcls_Builder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SecondaryQuery = lcls_Builder.GetQuery()

            ' Closes the derived table as T1 and regroups by the Date text. For example, two inner
            ' rows with the same Date text and counts 2 and 3 become one row with Enquiry 5. With
            ' style 111 that text has the form yyyy/mm/dd. There is no ORDER BY, so the points
            ' come out in the query's row order.
            ls_SecondaryQuery = ls_SecondaryQuery & " GROUP BY Enquiry.enqStatusDate,Enquiry.EmpID) AS T1 GROUP BY Date"

            ls_SQL = ls_Query & ls_SecondaryQuery

            ' Runs the combined statement into ldt_Temp, whose Enquiry and Date columns are then
            ' bound to the line chart.
            Call clsDataStore.Access.FillStatement(ls_SQL, ldt_Temp)
            If ldt_Temp.Rows.Count > 0 Then
                ultraLossEnquiryChart.DataSource = ldt_Temp
                ultraLossEnquiryChart.DataBind()

                'Set the y axis range by adding 1, so that chart will be clear
                ultraLossEnquiryChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                ' Compute finds the busiest day's count, and 1 is added for headroom. If that
                ' count is 7, the Y axis runs from 0 to 8.
                ultraLossEnquiryChart.Axis.Y.RangeMax = ldt_Temp.Compute("Max(Enquiry)", "") + 1
                ultraLossEnquiryChart.Axis.Y.RangeMin = 0

            Else
                ' With no rows the chart is unbound, so it does not keep showing the previous
                ' team's or range's data.
                ultraLossEnquiryChart.DataSource = Nothing
            End If



            'Pie Chart of Loss Enquiry Analysis

            ls_SQL = String.Empty
            ls_Query = String.Empty
            ls_SecondaryQuery = String.Empty
            lcls_Builder = New ClsConditionBuilder

            Select Case lg_Edition

                Case 1, 2, 3, 6
                    ' Enquiries with no reason, or whose enqReason_usrcID matches no usrChild row,
                    ' get a single space as the Reason. The outer [%] is a non-integer zero
                    ' (cdbl(0) here, 0.0 in the other dialect) so the column can later hold
                    ' fractional percentages. The inner 0 AS [%] is never selected by the outer
                    ' query.
                    ls_Query = "SELECT Reason,Sum(Enquiry1) AS [Enquiry],cdbl(0)AS [%] FROM (SELECT  " & _
                               "iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Reason], Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] " & _
                               "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID " & _
                               "WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID IN  " & _
                               "(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"

                Case 4, 7
                    ls_Query = "SELECT Reason,Sum(Enquiry1) AS [Enquiry],0.0 AS [%] FROM (SELECT " & _
                               "isnull(usrChild.usrcName,' ') AS [Reason], Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] " & _
                               "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID " & _
                               "WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID IN  " & _
                               "(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
            End Select

            lcls_Builder.BaseQuery = ls_Query

            lcls_Builder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_Query = lcls_Builder.GetQuery()

            ' Grouping is on usrChild.usrcName itself, so all rows with a null name fall into one
            ' group, which is shown as the blank Reason.
            ls_Query = ls_Query & " GROUP BY usrChild.usrcName UNION ALL "

            lcls_Builder = New ClsConditionBuilder()

            Select Case lg_Edition

                Case 1, 2, 3, 6
                    ls_SecondaryQuery = "SELECT  iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Reason], Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] FROM Enquiry " & _
                                        "LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID " & _
                                        "WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID IN  " & _
                                        "(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
                Case 4, 7
                    ls_SecondaryQuery = "SELECT  isnull(usrChild.usrcName,' ') AS [Reason], Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] FROM Enquiry " & _
                                        "LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID " & _
                                        "WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID IN  " & _
                                        "(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
            End Select
            lcls_Builder.BaseQuery = ls_SecondaryQuery

            lcls_Builder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SecondaryQuery = lcls_Builder.GetQuery()

            ' The outer GROUP BY merges the TeamEmployee and Team counts for the same reason into
            ' one Enquiry total.
            ls_SecondaryQuery = ls_SecondaryQuery & " GROUP BY usrChild.usrcName) AS T1 GROUP BY reason"

            ls_SQL = ls_Query & ls_SecondaryQuery

            ' The resulting table has Reason, Enquiry and [%] in that order. The style routine and
            ' the percentage loop both rely on this order through column indexes 0, 1 and 2.
            Call clsDataStore.Access.FillStatement(ls_SQL, ldt_Reason)
            If ldt_Reason.Rows.Count > 0 Then
                ultraPieReasonChart.DataSource = ldt_Reason
                ultraPieReasonChart.DataBind()


                'Set value in data grid
                grdLossReason.DataSource = ldt_Reason

                'Fill the Table style in grid to align data in respect to column
                wp_AddTableStyles_Reason()


                ldbl_LostCount = 0
                ' Compute returns an Object holding the sum of every reason's count, which is
                ' converted here to Double.
                ldbl_LostCount = ldt_Reason.Compute("Sum(Enquiry)", "")
                ' Skips the percentage pass when the total is zero, which avoids dividing by zero.
                If ldbl_LostCount <> 0 Then
                    For Each lobj_LossReason As DataGridViewRow In grdLossReason.Rows
                        ' Column 1 holds the count and column 2 the percentage. For counts 3 and 1
                        ' the total is 4, giving 75 and 25. For three reasons with 1 each, every
                        ' row gets 33.33, so the rounded values can add up to slightly less than
                        ' 100.
                        lobj_LossReason.Cells(2).Value = Math.Round((lobj_LossReason.Cells(1).Value / ldbl_LostCount) * 100, 2)
                    Next lobj_LossReason
                End If
            Else
                ' Both the chart and the grid are cleared when there are no loss reasons in the
                ' range.
                ultraPieReasonChart.DataSource = Nothing
                grdLossReason.DataSource = Nothing
            End If


            'Loss Enquiry Product Count Data

            ls_SQL = String.Empty
            ls_Query = String.Empty
            ls_SecondaryQuery = String.Empty
            lcls_Builder = New ClsConditionBuilder

            Select Case lg_Edition

                Case 1, 2, 3, 6
                    ' The RIGHT JOIN to EnquiryProduct gives one row per product line, so an
                    ' enquiry with two products counts once for each. The status filter on Enquiry
                    ' drops product lines that have no matching enquiry. A missing product name
                    ' becomes a single space.
                    ls_Query = " SELECT ProductName,Sum(Count1) AS [Count],cdbl(0) AS [%] FROM ( SELECT  " & _
                               "iif(isnull(Product.prodName)=true,' ',Product.prodName) AS [ProductName], count(Enquiry.enqID) AS [Count1],0 AS [%] " & _
                               "FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                               "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 2 And  " & _
                               "Enquiry.empID IN  " & _
                               "(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"

                Case 4, 7
                    ls_Query = " SELECT ProductName,Sum(Count1) AS [Count],0.0 AS [%] FROM ( SELECT " & _
                              "isnull(Product.prodName,' ') AS [ProductName], count(Enquiry.enqID) AS [Count1],0 AS [%] " & _
                              "FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                              "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 2 And  " & _
                              "Enquiry.empID IN  " & _
                              "(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
            End Select

            lcls_Builder.BaseQuery = ls_Query

            lcls_Builder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_Query = lcls_Builder.GetQuery()

            ' Grouping is on Product.prodName itself, so product lines with no Product match end
            ' up together in the blank group.
            ls_Query = ls_Query & " GROUP BY Product.prodName UNION ALL "

            lcls_Builder = New ClsConditionBuilder()

            Select Case lg_Edition

                Case 1, 2, 3, 6
                    ls_SecondaryQuery = " SELECT  " & _
                                        "iif(isnull(Product.prodName)=true,' ',Product.prodName) AS [ProductName], count(Enquiry.enqID) AS [Count1],0 AS [%] " & _
                                        "FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                                        "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                                        "WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID IN  " & _
                                        "(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
                Case 4, 7
                    ls_SecondaryQuery = " SELECT " & _
                                        "isnull(Product.prodName,' ') AS [ProductName], count(Enquiry.enqID) AS [Count1],0 AS [%] " & _
                                        "FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                                        "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                                        "WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID IN  " & _
                                        "(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
            End Select

            lcls_Builder.BaseQuery = ls_SecondaryQuery

            lcls_Builder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SecondaryQuery = lcls_Builder.GetQuery()

            ' The outer GROUP BY ProductName adds the counts from the TeamEmployee and Team
            ' branches for each product.
            ls_SecondaryQuery = ls_SecondaryQuery & " GROUP BY Product.prodName) AS T1 GROUP BY ProductName"

            ls_SQL = ls_Query & ls_SecondaryQuery

            ' The resulting table has ProductName, Count and [%], which matches the column indexes
            ' used by wp_AddTableStyles_ProductCount and the loop below.
            Call clsDataStore.Access.FillStatement(ls_SQL, ldt_Product)

            If ldt_Product.Rows.Count > 0 Then
                ultraPieProductChart.DataSource = ldt_Product
                ultraPieProductChart.DataBind()

                'Set value in data grid
                grdLossProduct.DataSource = ldt_Product

                'Fill the Table style in grid to align data in respect to column
                wp_AddTableStyles_ProductCount()


                ldbl_LostCount = 0
                ' The total is the number of lost product lines across all products, not the
                ' number of enquiries.
                ldbl_LostCount = ldt_Product.Compute("Sum(Count)", "")
                If ldbl_LostCount <> 0 Then
                    For Each lobj_LossProduct As DataGridViewRow In grdLossProduct.Rows
                        ' For product counts 6 and 2 the total is 8, giving 75 and 25 in the
                        ' percentage column.
                        lobj_LossProduct.Cells(2).Value = Math.Round((lobj_LossProduct.Cells(1).Value / ldbl_LostCount) * 100, 2)
                    Next lobj_LossProduct
                End If

            Else
                ultraPieProductChart.DataSource = Nothing
                grdLossProduct.DataSource = Nothing
            End If

            'Loss Enquiry Product  Value Data
            ls_SQL = String.Empty
            ls_Query = String.Empty
            ls_SecondaryQuery = String.Empty
            lcls_Builder = New ClsConditionBuilder


                ' One SQL text serves every edition. It uses only 0.0 and plain column references,
                ' with no blank substitution, so product lines without a Product match group under
                ' a null ProductName. The Value column sums EnquiryProduct.epAmount instead of
                ' counting rows.
                ls_Query = " SELECT ProductName,Sum(Count1) AS [Value],0.0 AS [%] FROM ( SELECT  " & _
                           "Product.prodName AS [ProductName],Sum(EnquiryProduct.epAmount) AS [Count1], 0 AS [%] " & _
                           "FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                           "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 2 And  " & _
                           "Enquiry.empID IN  " & _
                           "(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"

      
            lcls_Builder.BaseQuery = ls_Query

            lcls_Builder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_Query = lcls_Builder.GetQuery()

            ls_Query = ls_Query & " GROUP BY Product.prodName UNION ALL "

            lcls_Builder = New ClsConditionBuilder()

                ' Same amount sum as above, but it finds the team's employees through Team. UNION
                ' ALL then adds these amounts to the first branch's amounts per product in the
                ' outer query.
                ls_SecondaryQuery = " SELECT  " & _
                                   "Product.prodName AS [ProductName],Sum(EnquiryProduct.epAmount) AS [Count1], 0 AS [%] " & _
                                   "FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                                   "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                                   "WHERE Enquiry.enqStatus_syscID = 2 And  Enquiry.empID IN  " & _
                                   "(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
           
            lcls_Builder.BaseQuery = ls_SecondaryQuery

            lcls_Builder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SecondaryQuery = lcls_Builder.GetQuery()

            ls_SecondaryQuery = ls_SecondaryQuery & " GROUP BY Product.prodName) AS T1 GROUP BY ProductName"

            ls_SQL = ls_Query & ls_SecondaryQuery

            ' The resulting table has ProductName, Value and [%], in the order
            ' wp_AddTableStyles_ProductValue expects.
            Call clsDataStore.Access.FillStatement(ls_SQL, ldt_ProductValue)

            If ldt_ProductValue.Rows.Count > 0 Then
                ultraPieProductValue.DataSource = ldt_ProductValue
                ultraPieProductValue.DataBind()

                'Set value in data grid
                grdProductValue.DataSource = ldt_ProductValue

                'Fill the Table style in grid to align data in respect to column
                wp_AddTableStyles_ProductValue()


                ldbl_LostCount = 0
                ' The total is the summed amount over all products. Each product's percentage is
                ' its share of this total.
                ldbl_LostCount = ldt_ProductValue.Compute("Sum(Value)", "")
                If ldbl_LostCount <> 0 Then
                    For Each lobj_LossProductvalue As DataGridViewRow In grdProductValue.Rows
                        ' For amounts 150 and 50 the total is 200, giving 75 and 25.
                        lobj_LossProductvalue.Cells(2).Value = Math.Round((lobj_LossProductvalue.Cells(1).Value / ldbl_LostCount) * 100, 2)
                    Next lobj_LossProductvalue
                End If

            Else
                ' Both the amount chart and its grid are cleared when no product amounts match.
                ultraPieProductValue.DataSource = Nothing
                grdProductValue.DataSource = Nothing
            End If

        Catch ex As Exception
            ' An exception in any section skips all later sections. Charts and grids filled
            ' earlier keep their new data, and later ones keep whatever they showed before.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Procedure to fill the Table style in grid to align data in respect to column
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_AddTableStyles_Reason()
        Try
            ' Must be called after grdLossReason is bound, because its columns 0 to 2 come from
            ' the reason table. With fewer columns the index throws, and the Catch shows the
            ' message.
            With grdLossReason

                .Columns(0).Width = 278
                ' Column 1's alignment is set twice, and the MiddleRight assignment two lines
                ' below is the one that takes effect.
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 50
                ' The count and percentage columns are right-aligned and narrow, and the reason
                ' column gets most of the width.
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).Width = 50
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Procedure to fill the Table style in grid to align data in respect to column
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_AddTableStyles_ProductValue()
        Try
            ' Must be called after grdProductValue is bound to the ProductName, Value, [%] table,
            ' since the column indexes assume that order.
            With grdProductValue

                .Columns(0).Width = 200
                ' This MiddleLeft is replaced by the MiddleRight set two lines below, so the
                ' amounts end up right-aligned.
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 80
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Sets the width of the percentage column, which holds values rounded to two
                ' decimals.
                .Columns(2).Width = 54
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Procedure to fill the Table style in grid to align data in respect to column
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_AddTableStyles_ProductCount()
        Try
            ' Must be called after grdLossProduct is bound to the ProductName, Count, [%] table.
            ' It uses the same widths as the amount grid.
            With grdLossProduct

                .Columns(0).Width = 200
                ' This MiddleLeft is replaced by the MiddleRight set two lines below, so the
                ' counts end up right-aligned.
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Width = 80
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).Width = 54
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region
End Class
