' Fills the booked-enquiry dashboard for one team: a daily bar chart, plus three pie charts with
' matching grids for reasons, product counts and product values. wp_FillTeamData runs four queries
' in turn. Each is limited to enquiries with status ID 1 whose employee belongs to team wl_TeamID,
' through either TeamEmployee or Team, and whose status date lies between dtpFromDate and
' dtpToDate. lg_Edition picks one of two SQL dialects for every query, and clsDataStore.Access
' fills a separate DataTable for each chart. The grids' percentage column is computed in code
' after binding, and the ITransaction members have empty bodies.
#Region "Imports"


#End Region

Partial Public Class frmDash_BookedEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Private Methods"

    ''' <summary>
    ''' Every section follows one pattern. It builds an inner SELECT for TeamEmployee members and
    ''' another for Team members, joins them with UNION ALL inside derived table T, and sums by the
    ''' display key in the outer query. It then binds the result, or clears the controls when no
    ''' rows come back.
    ''' </summary>
    Private Sub wp_FillTeamData()
        Dim ld_Current As DataTable = New DataTable
        Dim ld_Reason As DataTable = New DataTable
        Dim ld_Product As DataTable = New DataTable
        Dim ld_ProductValue As DataTable = New DataTable
        ' Denominator for the percentage column of all three grids; it is reloaded from the
        ' matching DataTable before each grid is filled.
        Dim wl_TotalReason As Double = 0
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim ls_SQL1 As String = ""
        Dim ls_SQL2 As String = ""

        Try

            '-----Bar Chart-----
            Select Case lg_Edition
                ' Editions 1, 2, 3 and 6 take the iif/format/cdbl dialect and editions 4 and 7 the
                ' convert/ISNULL/CAST dialect. The date label text therefore differs: format gives
                ' dd-MMM-yyyy and convert style 103 gives dd/mm/yyyy.
                Case 1, 2, 3, 6
                    ' ls_SQL1 opens the outer SELECT and the derived table's parenthesis, which
                    ' only ls_SQL2 closes. Neither half is a valid statement alone; they work only
                    ' concatenated in this order.
                    ls_SQL1 = "SELECT SUM(Enquiry1)AS [Enquiry],Date FROM (SELECT Count(Enquiry.enqID) AS [Enquiry1], format(Enquiry.enqStatusDate,'dd-MMM-yyyy') AS [Date] " & _
                             "FROM Enquiry " & _
                             "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN" & _
                             "(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
                Case 4, 7
                    ls_SQL1 = "SELECT SUM(Enquiry1)AS [Enquiry],Date FROM (SELECT Count(Enquiry.enqID) AS [Enquiry1], convert(varchar,Enquiry.enqStatusDate,103) AS [Date] " & _
                             "FROM Enquiry " & _
                             "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN" & _
                             "(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"

            End Select
            lo_ConditionBuilder.BaseQuery = ls_SQL1
            ' The date range is merged into the base query by the builder, which is why the GROUP
            ' BY text is appended only after GetQuery.
            lo_ConditionBuilder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL1 = lo_ConditionBuilder.GetQuery()
            ' The inner query counts per raw enqStatusDate and employee; the outer one regroups by
            ' the formatted Date text, so inner counts of 2 and 1 on the same day add to 3. UNION
            ' ALL keeps identical rows from both halves: if each half gave a count of 1 for the
            ' same date, plain UNION would collapse them and the day would show 1 instead of 2.
            ls_SQL1 = ls_SQL1 & " GROUP BY Enquiry.enqStatusDate,Enquiry.EmpID UNION ALL "

            ' The second half gets its own builder and its own copy of the date condition, because
            ' it is a separate SELECT inside the union.
            lo_ConditionBuilder = New ClsConditionBuilder
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ls_SQL2 = " SELECT Count(Enquiry.enqID) AS [Enquiry1], format(Enquiry.enqStatusDate,'dd-MMM-yyyy') AS [Date] " & _
                                "FROM Enquiry " & _
                                "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN" & _
                                "(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
                Case 4, 7
                    ls_SQL2 = " SELECT Count(Enquiry.enqID) AS [Enquiry1], convert(varchar,Enquiry.enqStatusDate,103) AS [Date] " & _
                                "FROM Enquiry " & _
                                "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN" & _
                                "(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"

            End Select
            lo_ConditionBuilder.BaseQuery = ls_SQL2
            lo_ConditionBuilder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL2 = lo_ConditionBuilder.GetQuery()
            ' Closes derived table T and sums Enquiry1 per Date, giving one bar per day label.
            ls_SQL2 = ls_SQL2 & " GROUP BY Enquiry.enqStatusDate,Enquiry.EmpID) AS T GROUP BY Date"
            ls_SQL = ls_SQL1 & ls_SQL2


            ' The combined statement in ls_SQL is run into ld_Current, which becomes the bar
            ' chart's data source.
            clsDataStore.Access.FillStatement(ls_SQL, ld_Current)
            If ld_Current.Rows.Count > 0 Then
                ultraBookEnquiryChart.DataSource = ld_Current
                ultraBookEnquiryChart.DataBind()
                ' The Y axis runs from 0 to the highest daily total plus 1. For example, a busiest
                ' day of 7 gives an axis of 0 to 8, so the tallest bar stays below the top edge.
                ultraBookEnquiryChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                ultraBookEnquiryChart.Axis.Y.RangeMax = ld_Current.Compute("Max(Enquiry)", "") + 1
                ultraBookEnquiryChart.Axis.Y.RangeMin = 0


                ultraBookEnquiryChart.Axis.X.ScrollScale.Visible = True
                ultraBookEnquiryChart.Axis.Y.ScrollScale.Visible = True
            Else
                ' With no rows the chart is unbound rather than left showing an earlier team or
                ' date range.
                ultraBookEnquiryChart.DataSource = Nothing
            End If

            ' The shared strings are cleared so the next section starts from empty text.
            ls_SQL = String.Empty
            ls_SQL1 = String.Empty
            ls_SQL2 = String.Empty

            lo_ConditionBuilder = New ClsConditionBuilder
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ' The LEFT JOIN keeps enquiries with no matching reason row, and a missing
                    ' name becomes a single space so they group under a blank label. The outer
                    ' cdbl(0) column gives the grid a floating third column to receive
                    ' percentages. The inner 0 AS [%] is not read by the outer query.
                    ls_SQL1 = "SELECT Reason,Sum(Enquiry1) AS [Enquiry],cdbl(0) AS [%] FROM (SELECT  iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Reason], Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] " & _
                                "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID " & _
                                "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                                " (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
                Case 4, 7
                    ' ISNULL is this dialect's form of the same blank substitution. The %
                    ' placeholder here is cast to float so the shares keep their decimals.
                    ls_SQL1 = "SELECT Reason,Sum(Enquiry1) AS [Enquiry],CAST(0 AS float) AS [%] FROM (SELECT isnull(usrChild.usrcName,' ') AS [Reason], Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] " & _
                            "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID " & _
                            "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                            " (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"

            End Select
            lo_ConditionBuilder.BaseQuery = ls_SQL1
            lo_ConditionBuilder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL1 = lo_ConditionBuilder.GetQuery()
            ' Grouping is by reason name, so enquiries sharing a reason collapse into one row per
            ' half before the outer sum.
            ls_SQL1 = ls_SQL1 & " GROUP BY usrChild.usrcName UNION ALL "

            lo_ConditionBuilder = New ClsConditionBuilder
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ls_SQL2 = "SELECT  iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Reason], Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] " & _
                                "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID " & _
                                "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                                " (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
                Case 4, 7
                    ls_SQL2 = "SELECT isnull(usrChild.usrcName,' ') AS [Reason], Count(Enquiry.enqID) AS [Enquiry1],0 AS [%] " & _
                    "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID " & _
                    "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                    " (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"

            End Select
            lo_ConditionBuilder.BaseQuery = ls_SQL2
            lo_ConditionBuilder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL2 = lo_ConditionBuilder.GetQuery()
            ' The outer GROUP BY merges the two halves' rows for the same reason into one total.
            ls_SQL2 = ls_SQL2 & " GROUP BY usrChild.usrcName) AS T GROUP BY reason"
            ls_SQL = ls_SQL1 & ls_SQL2

            clsDataStore.Access.FillStatement(ls_SQL, ld_Reason)
            If ld_Reason.Rows.Count > 0 Then
                ultraPieReasonChart.DataSource = ld_Reason
                ultraPieReasonChart.DataBind()
                ' The pie chart and the grid share ld_Reason. Grid columns are 0 Reason, 1 Enquiry
                ' and 2 %, in the order the query selects them.
                grdBookReason.DataSource = ld_Reason
                With grdBookReason
                    .Columns(0).Width = 278
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 50

                    ' This assignment overrides the MiddleLeft set just above, so the count column
                    ' ends up right-aligned.
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns(2).Width = 50
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With

                Dim lr_Row As DataGridViewRow
                wl_TotalReason = 0
                ' Compute returns the total of the Enquiry column across all reasons. For example,
                ' reasons with 3 and 5 enquiries give 8.
                wl_TotalReason = ld_Reason.Compute("Sum(Enquiry)", "")
                ' When the total is zero the percentages stay at the query's 0 instead of dividing
                ' by zero.
                If Not wl_TotalReason = 0 Then
                    For Each lr_Row In grdBookReason.Rows
                        ' Each share is count ÷ total × 100, rounded to two places. For example, 3
                        ' of 8 gives 37.5 and 1 of 3 gives 33.33.
                        lr_Row.Cells(2).Value = Math.Round((lr_Row.Cells(1).Value() / wl_TotalReason) * 100, 2)
                    Next lr_Row


                End If
            Else
                ultraPieReasonChart.DataSource = Nothing
                grdBookReason.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ls_SQL1 = String.Empty
            ls_SQL2 = String.Empty

            lo_ConditionBuilder = New ClsConditionBuilder
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ' The RIGHT JOINs start from OrderProduct, so every order line is kept before
                    ' the WHERE filter. Count(OrderProduct.enqID) therefore counts order lines per
                    ' product, not distinct enquiries. Lines whose product row is missing fall
                    ' under a blank name.
                    ls_SQL1 = " SELECT ProductName,Sum(Count1) AS [Count],cdbl(0) AS [%] FROM (SELECT iif(isnull(Product.prodName)=true,' ',Product.prodName) AS [ProductName], Count(OrderProduct.enqID) AS [Count1],0 AS [%] " & _
                                  "FROM Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON  Enquiry.enqID = OrderProduct.enqID) ON Product.prodID = OrderProduct.prodID " & _
                                  "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                                   " (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
                Case 4, 7
                    ls_SQL1 = " SELECT ProductName,Sum(Count1) AS [Count],CAST(0 AS float) AS [%] FROM (SELECT isnull(Product.prodName,' ') AS [ProductName], Count(OrderProduct.enqID) AS [Count1],0 AS [%] " & _
                               "FROM Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON  Enquiry.enqID = OrderProduct.enqID) ON Product.prodID = OrderProduct.prodID " & _
                               "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                                " (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
                End Select
            lo_ConditionBuilder.BaseQuery = ls_SQL1
            lo_ConditionBuilder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL1 = lo_ConditionBuilder.GetQuery()
            ' Rows are grouped by product name before the union, so each half yields one count per
            ' product.
            ls_SQL1 = ls_SQL1 & " GROUP BY Product.prodName UNION ALL "

            lo_ConditionBuilder = New ClsConditionBuilder
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ls_SQL2 = " SELECT iif(isnull(Product.prodName)=true,' ',Product.prodName) AS [ProductName], Count(OrderProduct.enqID) AS [Count1],0 AS [%] " & _
                               "FROM Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON  Enquiry.enqID = OrderProduct.enqID) ON Product.prodID = OrderProduct.prodID " & _
                               "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                               " (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
                Case 4, 7
                    ls_SQL2 = " SELECT isnull(Product.prodName,' ') AS [ProductName], Count(OrderProduct.enqID) AS [Count1],0 AS [%] " & _
                               "FROM Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON  Enquiry.enqID = OrderProduct.enqID) ON Product.prodID = OrderProduct.prodID " & _
                               "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                                  " (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
                End Select
            lo_ConditionBuilder.BaseQuery = ls_SQL2
            lo_ConditionBuilder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL2 = lo_ConditionBuilder.GetQuery()
            ' The outer query sums Count1 per ProductName across both halves into the [Count]
            ' column.
            ls_SQL2 = ls_SQL2 & " GROUP BY Product.prodName) AS T GROUP BY ProductName"
            ls_SQL = ls_SQL1 & ls_SQL2

            clsDataStore.Access.FillStatement(ls_SQL, ld_Product)
            If ld_Product.Rows.Count > 0 Then
                ultraPieProductChart.DataSource = ld_Product
                ultraPieProductChart.DataBind()
                grdProductCount.DataSource = ld_Product
                With grdProductCount
                    .Columns(0).Width = 200
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 80
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).Width = 54
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With
                wl_TotalReason = 0
                ' Total order lines across all products, used as the denominator for the grid's
                ' percentage column.
                wl_TotalReason = ld_Product.Compute("Sum(Count)", "")

                Dim lr_Row As DataGridViewRow
                For Each lr_Row In grdProductCount.Rows
                    ' Same rounding as the reason grid. For example, 2 of 16 lines gives 12.5.
                    lr_Row.Cells(2).Value = Math.Round((lr_Row.Cells(1).Value() / wl_TotalReason) * 100, 2)
                Next lr_Row


            Else
                ultraPieProductChart.DataSource = Nothing
                grdProductCount.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ls_SQL1 = String.Empty
            ls_SQL2 = String.Empty


            lo_ConditionBuilder = New ClsConditionBuilder
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ' The value chart sums OrderProduct.opAmount per product instead of counting
                    ' lines, and the outer query adds the two halves' sums into [Value].
                    ls_SQL1 = " SELECT Name, SUM(ProductValue) as [Value],cdbl(0) AS [%] FROM ( SELECT iif(isnull(Product.prodName)=true,' ',Product.prodName) AS [Name], Sum(OrderProduct.opAmount) AS [ProductValue],0 AS [%] " & _
                                    "FROM Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON Enquiry.enqID =  OrderProduct.enqID) ON Product.prodID = OrderProduct.prodID " & _
                                    "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                                     " (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"
                Case 4, 7
                    ls_SQL1 = " SELECT Name, SUM(ProductValue) as [Value],CAST(0 AS float) AS [%] FROM ( SELECT isnull(Product.prodName,' ') AS [Name], Sum(OrderProduct.opAmount) AS [ProductValue],0 AS [%] " & _
                                "FROM Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON Enquiry.enqID =  OrderProduct.enqID) ON Product.prodID = OrderProduct.prodID " & _
                                "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                                 " (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")"

            End Select
            lo_ConditionBuilder.BaseQuery = ls_SQL1
            lo_ConditionBuilder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL1 = lo_ConditionBuilder.GetQuery()
            ' There is no trailing space after UNION ALL here; the leading space of ls_SQL2 keeps
            ' the keyword apart from the next SELECT.
            ls_SQL1 = ls_SQL1 & " GROUP BY Product.prodName UNION ALL"

            lo_ConditionBuilder = New ClsConditionBuilder
            Select Case lg_Edition
                Case 1, 2, 3, 6
                    ls_SQL2 = " SELECT iif(isnull(Product.prodName)=true,' ',Product.prodName) AS [Name], Sum(OrderProduct.opAmount) AS [ProductValue],0 AS [%] " & _
                                 "FROM Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON Enquiry.enqID =  OrderProduct.enqID) ON Product.prodID = OrderProduct.prodID " & _
                                 "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                                 " (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"
            Case 4, 7
                    ls_SQL2 = " SELECT isnull(Product.prodName,' ') AS [Name], Sum(OrderProduct.opAmount) AS [ProductValue],0 AS [%] " & _
                                 "FROM Product RIGHT JOIN (Enquiry RIGHT JOIN OrderProduct ON Enquiry.enqID =  OrderProduct.enqID) ON Product.prodID = OrderProduct.prodID " & _
                                 "WHERE Enquiry.enqStatus_syscID = 1 And  Enquiry.empID IN " & _
                                 " (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")"

            End Select
            lo_ConditionBuilder.BaseQuery = ls_SQL2
            lo_ConditionBuilder.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL2 = lo_ConditionBuilder.GetQuery()
            ls_SQL2 = ls_SQL2 & " GROUP BY Product.prodName) AS T GROUP BY Name"
            ls_SQL = ls_SQL1 & ls_SQL2


            clsDataStore.Access.FillStatement(ls_SQL, ld_ProductValue)
            If ld_ProductValue.Rows.Count > 0 Then
                ultraPieProductValue.DataSource = ld_ProductValue
                ultraPieProductValue.DataBind()
                grdProductValue.DataSource = ld_ProductValue
                With grdProductValue
                    .Columns(0).Width = 200
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 80
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).Width = 54
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With
                Dim lr_Row As DataGridViewRow
                wl_TotalReason = 0
                ' Total amount across all products; each grid row's share of it goes into column
                ' 2.
                wl_TotalReason = ld_ProductValue.Compute("Sum(Value)", "")
                ' A zero total, for example when every amount is 0, leaves the percentages at 0.
                If Not wl_TotalReason = 0 Then
                    For Each lr_Row In grdProductValue.Rows
                        ' For example, 250 of a 1000 total gives 25.
                        lr_Row.Cells(2).Value = Math.Round((lr_Row.Cells(1).Value() / wl_TotalReason) * 100, 2)
                    Next lr_Row

                End If
            Else
                ultraPieProductValue.DataSource = Nothing
                grdProductValue.DataSource = Nothing
            End If

        Catch ex As Exception
            ' Any exception from a query or from binding shows its message and skips every later
            ' section, while charts already bound keep their data.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region


#Region "Public functions"
#End Region


#Region "Database Functions"

    ''' <summary>
    ''' No value is assigned, so the function returns False, the Boolean default.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    ''' <summary>
    ''' Add, Edit, Delete and Clear have empty bodies, so calls through ITransaction return without
    ''' effect.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub
    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub
    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

#End Region


End Class
