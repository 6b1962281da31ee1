Imports Infragistics.Win.UltraWinEditors
Imports System.Math
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports EQMS.ConstTables_Follow

Partial Public Class frmDash_PendingFollowup
    Inherits System.Windows.Forms.Form

#Region "Transaction"

    ''' <summary>
    ''' This routine loads the pending follow-up dashboard, either for the employee in wl_EmpID or
    ''' for the team in wl_TeamID. The line chart shows counts by enquiry date. A chart and a grid
    ''' each show the breakdown by source, by product count, by product value and by region. Each
    ''' grid gets a percentage column computed here from its own total. Any exception is shown in a
    ''' message box and the data tables are cleared.
    ''' </summary>
    Private Sub wp_FillData()

        ' strSql holds one query at a time. Before each fill it is rebuilt from an
        ' edition-specific base and passed through a new condition builder. It is cleared between
        ' queries, so a Select Case with no matching edition leaves it empty instead of carrying
        ' the previous query's text.
        Dim strSql As String = String.Empty
        ' Every panel has its own DataTable, and all of them are created fresh on each call, so
        ' rows from an earlier load are never merged with new ones. Only one of the two branches
        ' runs. Both branches fill the same set of tables, so each chart or grid always reads the
        ' same table object whichever view is shown.
        Dim dtSourceChart As New DataTable
        Dim dtProductCountChart As New DataTable
        Dim dtSource As New DataTable
        Dim dtProductCount As New DataTable
        Dim dtProductValueChart As New DataTable
        Dim dtProductValue As New DataTable
        Dim dtGridRegion As New DataTable
        Dim dtRegion As New DataTable
        Dim dtPendingEnq1 As New DataTable
        ' Shared total for the four percentage columns. It is reset before each Compute that feeds
        ' it, and its value alone decides whether the percentage loop for that grid runs.
        Dim sum As Double = 0.0

        ' The builder holds one base query plus the conditions added to it. A new instance
        ' replaces it before each later query, so conditions never accumulate across queries.
        Dim cb As New ClsConditionBuilder

        Try
            ' The employee view takes precedence. The team queries run only when wl_EmpID converts
            ' to False. If wl_TeamID is also False, no query runs and every chart and grid keeps
            ' what it showed before.
            If wl_EmpID Then

                ' Editions 1, 2, 3 and 6 get Access-style SQL (Format, IIf, one-argument IsNull
                ' compared with True, CDbl). Editions 4 and 7 get SQL Server syntax (Convert,
                ' two-argument IsNull). Every query in this routine is split the same way.
                Select Case lg_Edition
                    ' An lg_Edition value outside the listed cases matches neither branch. strSql
                    ' then keeps whatever it held before the Select Case, which for this first
                    ' query is the empty string it was declared with.
                    Case 1, 2, 3, 6
                        ' Grouping is on the stored enqDate and EmpID, not on the formatted text.
                        ' Because the employee filter fixes EmpID, this gives one row per distinct
                        ' stored enqDate value. Two stored values that format to the same day text
                        ' therefore appear as two rows with the same Date.
                        strSql = "SELECT Count(Enquiry.enqID) AS [Count],format(Enquiry.enqDate,'dd-MMM-yyyy') AS [Date] FROM(Enquiry) WHERE Enquiry.enqStatus_syscID = 0 "
                    Case 4, 7
                        ' Convert style 111 turns the date into year/month/day text, so Date is a
                        ' string column in both dialects.
                        strSql = "SELECT Count(Enquiry.enqID) AS [Count],convert(varchar,Enquiry.enqDate,111) AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 0 "
                End Select


                ' BaseQuery takes the SELECT text up to and including the status filter. GetQuery
                ' then returns that text with the condition registered through Add, ready for the
                ' employee filter to be appended.
                cb.BaseQuery = strSql
                ' This keeps enquiries whose next follow-up date is on or before today. Now.Date
                ' drops the time of day, so the bound is the start of today.
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                strSql = cb.GetQuery
                ' The employee filter and GROUP BY are appended after GetQuery because GROUP BY
                ' must follow every condition the builder wrote. The base query already contains
                ' WHERE, so the extra filter starts with And.
                strSql &= " And Enquiry.empID =" & wl_EmpID & " GROUP BY Enquiry.enqDate,Enquiry.EmpID"
                ' FillStatement runs the finished SQL and loads the result into the table passed
                ' to it. The row count checked just below comes from that fill.
                clsDataStore.Access.FillStatement(strSql, dtPendingEnq1)

                ' No rows means no pending enquiry matched the status, follow-up date and employee
                ' filters, and the chart is then unbound.
                If dtPendingEnq1.Rows.Count > 0 Then

                    ultraLinePendingEnqChart.DataSource = dtPendingEnq1
                    ultraLinePendingEnqChart.DataBind()
                    ' This flips how the chart treats the two-column table, reading rows and
                    ' columns the other way round. It is only set when rows exist and is never set
                    ' back, so once set it stays True for later loads of the same form.
                    ultraLinePendingEnqChart.Data.SwapRowsAndColumns = True
                    strSql = String.Empty
                Else
                    ' Clearing the source on an empty result stops data from an earlier run of
                    ' this routine from staying on screen.
                    ultraLinePendingEnqChart.DataSource = Nothing
                End If
                ' Each query gets a new ClsConditionBuilder, so the base query and condition of
                ' the previous query are not reused.
                cb = New ClsConditionBuilder

                ' Reset before the next Select Case, so an unmatched edition gives the builder an
                ' empty base rather than the date-chart SQL built above.
                strSql = String.Empty

                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' GROUP BY usrcName puts every enquiry with no source, or with a source ID
                        ' that has no usrChild row, into one group shown under the name ' '.
                        strSql = "SELECT Count(Enquiry.enqID) AS [Total Number of Enquiry],iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"
                    Case 4, 7
                        ' The two-argument IsNull writes ' ' for a missing name directly, giving
                        ' the same label as the IIf form used by the Access editions. The count
                        ' comes first and the name second, the order the source chart receives.
                        strSql = "SELECT Count(Enquiry.enqID) AS [Total Number of Enquiry],isnull(usrChild.usrcName,' ') FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"
                End Select

                cb.BaseQuery = strSql
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                strSql = cb.GetQuery
                strSql &= " AND Enquiry.empID = " & wl_EmpID & " GROUP BY usrChild.usrcName"
                ' The chart table has two columns, an unaliased name expression and the count
                ' aliased Total Number of Enquiry.
                clsDataStore.Access.FillStatement(strSql, dtSourceChart)
                If dtSourceChart.Rows.Count > 0 Then

                    ' Only DataSource is assigned for the source chart here. The count, value and
                    ' region charts follow their DataSource assignment with DataBind.
                    ultraSourceChart.DataSource = dtSourceChart

                Else

                    ultraSourceChart.DataSource = Nothing
                End If

                strSql = String.Empty

                cb = New ClsConditionBuilder

                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' The column order name, Count, % must stay as it is, because the grid
                        ' code below addresses columns by index 0, 1 and 2, and Compute sums the
                        ' column by its alias Count. cdbl(0) makes the % placeholder a Double in
                        ' the Access result, so rounded fractions can be stored in it.
                        strSql = "SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName)AS [Source Name], Count(Enquiry.enqID) AS [Count],cdbl(0)AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"
                    Case 4, 7
                        ' The literal 0.0 already has a fractional numeric type, so, unlike the
                        ' Access form, no cast is needed for the column to hold rounded
                        ' percentages such as 33.33.
                        strSql = "SELECT isnull(usrChild.usrcName,' ')AS [Source Name], Count(Enquiry.enqID) AS [Count],0.0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"
                End Select
                cb.BaseQuery = strSql
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                strSql = cb.GetQuery
                strSql &= " AND Enquiry.empID = " & wl_EmpID & " GROUP BY usrChild.usrcName"
                clsDataStore.Access.FillStatement(strSql, dtSource)

                If dtSource.Rows.Count > 0 Then

                    ' Binding generates the grid columns from dtSource in SELECT order. That is
                    ' why the indexes 0, 1 and 2 used below are the name, the count and the
                    ' percentage.
                    grdSource.DataSource = dtSource

                    With grdSource

                        ' Widths are in pixels. The source grid uses 200 for the name, 80 for the
                        ' count and 54 for the percentage.
                        .Columns(0).Width = 200
                        ' The MiddleRight set two steps later on the same column replaces this
                        ' MiddleLeft, so counts are shown right-aligned.
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 54
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    End With

                    ' Example: counts 3, 5 and 12 give a sum of 20 and percentages of 15, 25 and
                    ' 60. Counts 1 and 2 give 33.33 and 66.67 after rounding to two places.
                    sum = CDbl(dtSource.Compute("Sum(Count)", ""))
                    ' A Double converts to False only at 0. On a zero total the percentages are
                    ' skipped and keep the 0 placeholder from the query, instead of dividing by
                    ' zero.
                    If sum Then
                        ' The loop reads each count from the grid cell, not from dtSource. It
                        ' relies on the grid rows following the bound table one for one.
                        For Each x As DataGridViewRow In grdSource.Rows

                            ' Writing to a bound cell stores the value in the matching row of
                            ' dtSource.
                            x.Cells(2).Value = Math.Round(((x.Cells(1).Value / sum) * 100), 2)

                        Next
                    End If
                Else
                    ' Unbinding clears the rows of the earlier load from the grid, so an empty
                    ' result shows nothing rather than stale figures.
                    grdSource.DataSource = Nothing
                End If

                strSql = String.Empty

                cb = New ClsConditionBuilder

                ' This counts EnquiryProduct rows, so an enquiry with several products is counted
                ' once for each product. The WHERE on Enquiry columns drops product lines with no
                ' matching enquiry. Lines with no matching Product row are grouped under a null
                ' product name.
                strSql = "SELECT Count(EnquiryProduct.enqID) AS [Total Number of Enquiry], Product.prodName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 0"
                ' This query has no edition switch, so the Access and SQL Server editions receive
                ' the same text. It relies on syntax both accept: bracketed aliases and
                ' parenthesised LEFT JOINs.
                cb.BaseQuery = strSql
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                strSql = cb.GetQuery
                strSql &= " AND Enquiry.empID = " & wl_EmpID & " GROUP BY Product.prodName"
                ' The chart table puts the count first and the product name second, the same
                ' count-then-name order as the source chart query.
                clsDataStore.Access.FillStatement(strSql, dtProductCountChart)
                If dtProductCountChart.Rows.Count > 0 Then
                    ultraProdCountChart.DataSource = dtProductCountChart
                    ' Unlike the source chart, this chart is bound explicitly after its DataSource
                    ' is set.
                    ultraProdCountChart.DataBind()
                Else
                    ultraProdCountChart.DataSource = Nothing
                End If
                strSql = String.Empty
                cb = New ClsConditionBuilder
                ' Same joins, filters and grouping as the chart query above, reordered to name,
                ' count and % for the grid. The % placeholder is the literal 0.0 in every edition
                ' because this text is not switched.
                strSql = "SELECT  Product.prodName AS [Product Name], Count(EnquiryProduct.enqID) AS [Count],0.0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 0"
                cb.BaseQuery = strSql
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                strSql = cb.GetQuery
                strSql &= " AND Enquiry.empID = " & wl_EmpID & " GROUP BY Product.prodName"
                clsDataStore.Access.FillStatement(strSql, dtProductCount)
                If dtProductCount.Rows.Count > 0 Then


                    grdProductCount.DataSource = dtProductCount
                    With grdProductCount


                        ' Same layout as grdSource except that the percentage column is 58 pixels
                        ' wide instead of 54.
                        .Columns(0).Width = 200
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 58
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    End With

                    sum = 0.0
                    ' Compute returns an Object, and assigning it to the Double sum converts it
                    ' implicitly. The source grid wraps the same call in CDbl, which has the same
                    ' effect.
                    sum = dtProductCount.Compute("Sum(Count)", "")
                    ' Example: three products with counts 2, 2 and 4 give a sum of 8 and
                    ' percentages 25, 25 and 50.
                    If sum Then
                        For Each x As DataGridViewRow In grdProductCount.Rows
                            x.Cells(2).Value = Math.Round(((x.Cells(1).Value / sum) * 100), 2)
                        Next
                    End If
                Else
                    ' Unbinding keeps a product list from an earlier load from staying on screen
                    ' when the current filter matches nothing.
                    grdProductCount.DataSource = Nothing
                End If

                strSql = String.Empty

                cb = New ClsConditionBuilder

                ' Line amounts are summed per product name for the value pie. The grid query below
                ' repeats this with the columns reordered and a % placeholder added.
                strSql = "SELECT  Sum(EnquiryProduct.epAmount) AS SumOfepAmount,Product.prodName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID=0"
                cb.BaseQuery = strSql
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                strSql = cb.GetQuery
                strSql &= " AND Enquiry.empID=" & wl_EmpID & " GROUP BY Product.prodName"
                clsDataStore.Access.FillStatement(strSql, dtProductValueChart)
                ' The pie type is set on every call and before the row check, so it applies
                ' whether the chart is then bound or cleared.
                ultraProductValueChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart

                If dtProductValueChart.Rows.Count > 0 Then
                    ' The first column is the summed amount SumOfepAmount and the second the
                    ' product name. Lines with a null product name form their own slice.
                    ultraProductValueChart.DataSource = dtProductValueChart
                    ultraProductValueChart.DataBind()
                Else
                    ultraProductValueChart.DataSource = Nothing
                End If
                strSql = String.Empty
                cb = New ClsConditionBuilder
                ' Value is the per-product total of epAmount. The percentage computed below is
                ' therefore a share of summed amounts, not of enquiries or product lines.
                strSql = "SELECT Product.prodName AS [Product Name], Sum(EnquiryProduct.epAmount) AS [Value], 0.0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID=0"
                cb.BaseQuery = strSql
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                strSql = cb.GetQuery
                strSql &= "  AND Enquiry.empID=" & wl_EmpID & " GROUP BY Product.prodName"
                clsDataStore.Access.FillStatement(strSql, dtProductValue)

                If dtProductValue.Rows.Count > 0 Then
                    grdProductValue.DataSource = dtProductValue

                    With grdProductValue


                        .Columns(0).Width = 200
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 58
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With

                    ' If every epAmount in the result is null, Compute returns DBNull. Converting
                    ' that to the Double sum then throws, and control goes to the Catch below.
                    sum = 0.0

                    ' The total is a sum of amounts, not a count, and the same zero check applies.
                    ' Example: values 250 and 750 give 25 and 75.
                    sum = dtProductValue.Compute("Sum(Value)", "")
                    If Not sum = 0 Then
                        For Each x As DataGridViewRow In grdProductValue.Rows
                            x.Cells(2).Value = Math.Round(((x.Cells(1).Value / sum) * 100), 2)
                        Next
                    End If

                Else
                    grdProductValue.DataSource = Nothing
                End If

                strSql = String.Empty

                cb = New ClsConditionBuilder

                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' The region works the same way as the source: enquiries without a
                        ' usrChild row for enqRegion_usrcID share one group shown as ' '.
                        strSql = "SELECT Count(Enquiry.enqID) AS CountOfenqID, iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"
                    Case 4, 7
                        ' Same two-argument IsNull form as the SQL Server source queries, here
                        ' applied to the region lookup.
                        strSql = "SELECT Count(Enquiry.enqID) AS CountOfenqID,isnull(usrChild.usrcName,' ') FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"
                End Select

                cb.BaseQuery = strSql
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                strSql = cb.GetQuery
                strSql &= " AND Enquiry.empID=" & wl_EmpID & " GROUP BY usrChild.usrcName"
                ' The region chart table puts the count, aliased CountOfenqID, first and leaves
                ' the name column without an alias.
                clsDataStore.Access.FillStatement(strSql, dtRegion)
                If dtRegion.Rows.Count > 0 Then
                    ultraPieRegion.DataSource = dtRegion
                    ' Bound explicitly after DataSource is set, like the product charts.
                    ultraPieRegion.DataBind()
                Else
                    ultraPieRegion.DataSource = Nothing
                End If
                strSql = String.Empty

                cb = New ClsConditionBuilder

                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' The name expression has no alias, so grid column 0 gets a generated
                        ' name. It is reached only by index here.
                        strSql = "SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName),Count(Enquiry.enqID) AS [Count],cdbl(0) AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"
                    Case 4, 7
                        strSql = "SELECT isnull(usrChild.usrcName,' '),Count(Enquiry.enqID) AS [Count],0.0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"
                End Select

                cb.BaseQuery = strSql
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                strSql = cb.GetQuery

                ' Same employee filter and GROUP BY as the other queries, appended with & instead
                ' of &=.
                strSql = strSql & " AND  Enquiry.empID=" & wl_EmpID & " GROUP BY usrChild.usrcName"
                clsDataStore.Access.FillStatement(strSql, dtGridRegion)

                If dtGridRegion.Rows.Count > 0 Then
                    grdRegion.DataSource = dtGridRegion
                    With grdRegion

                        ' 200 pixels for the region name in the employee view. The team view sets
                        ' this column to 220.
                        .Columns(0).Width = 200
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 54
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With

                    sum = 0.0
                    ' Sum(Count) works here because this grid query aliases its count as Count.
                    ' The team region grid uses a different alias.
                    sum = dtGridRegion.Compute("Sum(Count)", "")
                    If sum Then
                        For Each x As DataGridViewRow In grdRegion.Rows
                            x.Cells(2).Value = Math.Round(((x.Cells(1).Value / sum) * 100), 2)
                        Next
                    End If
                Else
                    grdRegion.DataSource = Nothing
                End If

                ' strSql is set to Nothing, not String.Empty, at the end of each branch, and it is
                ' not read again before the method returns.
                strSql = Nothing
            ElseIf wl_TeamID Then
                ' Team view. Every query is built as two halves that differ only in where member
                ' empIDs come from, and the halves are then combined by an outer query.
                strSql = String.Empty

                ' SqlSub1 carries the outer SELECT, the opening of the derived table and the first
                ' inner SELECT. SqlSub2 carries the second inner SELECT and the closing text.
                Dim SqlSub1 As String = String.Empty
                Dim SqlSub2 As String = String.Empty

                cb = New ClsConditionBuilder


                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' The inner rows hold one count per enquiry date and employee. The outer
                        ' SUM(Count1) reduces them to one row per formatted Date and names the
                        ' column Count, matching the single-employee query.
                        SqlSub1 = "SELECT SUM(Count1) AS [Count],Date FROM ( SELECT Count(Enquiry.enqID) AS [Count1],format(Enquiry.enqDate,'dd-MMM-yyyy') AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 0 "
                    Case 4, 7
                        SqlSub1 = "SELECT SUM(Count1) AS [Count],Date FROM ( SELECT Count(Enquiry.enqID) AS [Count1],convert(varchar,Enquiry.enqDate,111) AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 0 "


                End Select
                ' Each half goes through its own builder, so each inner SELECT gets its own copy
                ' of the follow-up date condition before its member filter is appended.
                cb.BaseQuery = SqlSub1
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub1 = cb.GetQuery

                ' This half finds team members through TeamEmployee and the second half through
                ' Team, both with the same TID. The outer SUM adds the rows from both halves for
                ' each Date text.
                SqlSub1 = SqlSub1 + " And Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") GROUP BY Enquiry.enqDate,Enquiry.EmpID UNION ALL"


                ' A fresh builder for the second half, so the first half's base query and
                ' condition are not carried into it.
                cb = New ClsConditionBuilder

                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' The leading space separates this SELECT from the UNION ALL that ends
                        ' SqlSub1. Its columns line up by position with the first inner SELECT,
                        ' whose names Count1 and Date the derived table takes.
                        SqlSub2 = " SELECT Count(Enquiry.enqID) AS [Count1],format(Enquiry.enqDate,'dd-MMM-yyyy') AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 0 "
                    Case 4, 7
                        SqlSub2 = " SELECT Count(Enquiry.enqID) AS [Count1],convert(varchar,Enquiry.enqDate,111) AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 0 "
                End Select

                cb.BaseQuery = SqlSub2
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub2 = cb.GetQuery
                ' The derived table is aliased T. Example: a date text with inner counts 3 and 1
                ' from two TeamEmployee members and 2 from the Team half becomes one row with
                ' Count 6.
                SqlSub2 = SqlSub2 + " And Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ") GROUP BY Enquiry.enqDate,Enquiry.EmpID) AS T GROUP BY Date"
                ' SqlSub1 ends inside an open parenthesis and with UNION ALL. It only becomes
                ' valid SQL once SqlSub2 adds the second SELECT, the closing parenthesis and the
                ' outer GROUP BY Date, so the two halves must be joined in this order. The same
                ' split applies to every team query below.
                strSql = SqlSub1 + SqlSub2

                ' The result has the same Count and Date columns as the employee date query, so
                ' the chart binding below is identical.
                clsDataStore.Access.FillStatement(strSql, dtPendingEnq1)

                If dtPendingEnq1.Rows.Count > 0 Then
                    ultraLinePendingEnqChart.DataSource = dtPendingEnq1
                    ultraLinePendingEnqChart.DataBind()
                    ' As in the employee view, the swap is applied only when rows exist and stays
                    ' set afterwards.
                    ultraLinePendingEnqChart.Data.SwapRowsAndColumns = True
                    strSql = String.Empty
                Else
                    ultraLinePendingEnqChart.DataSource = Nothing
                End If

                strSql = String.Empty

                SqlSub1 = String.Empty

                SqlSub2 = String.Empty

                cb = New ClsConditionBuilder

                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' The outer query groups by Source, the name after null replacement. The
                        ' null-name group from each half therefore merges under ' '. Its columns,
                        ' the total then Source, keep the count-then-name order of the employee
                        ' source chart.
                        SqlSub1 = "SELECT SUM(TotalNumberofEnquiry) AS [Total Number of Enquiry],Source FROM ( SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry],iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Source] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"
                    Case 4, 7
                        SqlSub1 = "SELECT SUM(TotalNumberofEnquiry) AS [Total Number of Enquiry],Source FROM ( SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry],isnull(usrChild.usrcName,' ') AS [Source] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"
                End Select

                cb.BaseQuery = SqlSub1
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub1 = cb.GetQuery

                ' UNION ALL keeps duplicate rows, so a source present in both halves is summed by
                ' the outer query rather than collapsed into a single inner row.
                SqlSub1 = SqlSub1 + " AND Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") GROUP BY usrChild.usrcName UNION ALL"

                cb = New ClsConditionBuilder

                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' In a UNION the derived table takes its column names from the first inner
                        ' SELECT. This half matches it by position, count then name.
                        SqlSub2 = " SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry],iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Source] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"
                    Case 4, 7
                        SqlSub2 = " SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry],isnull(usrChild.usrcName,' ') AS [Source] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"
                End Select

                cb.BaseQuery = SqlSub2
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub2 = cb.GetQuery
                ' The outer GROUP BY Source collapses the union to one row per source name.
                SqlSub2 = SqlSub2 + " AND Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ") GROUP BY usrChild.usrcName) AS T GROUP BY Source"
                strSql = SqlSub1 + SqlSub2
                clsDataStore.Access.FillStatement(strSql, dtSourceChart)
                If dtSourceChart.Rows.Count > 0 Then

                    ' As in the employee view, only DataSource is set for this chart.
                    ultraSourceChart.DataSource = dtSourceChart
                Else

                    ultraSourceChart.DataSource = Nothing
                End If

                strSql = String.Empty
                strSql = String.Empty
                SqlSub1 = String.Empty
                SqlSub2 = String.Empty

                cb = New ClsConditionBuilder

                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' The outer query creates its own % placeholder. The inner 0.0 AS [%]
                        ' column is not carried through.
                        SqlSub1 = "SELECT SourceName AS [Source Name],Sum(Count1) AS [Count],cdbl(0) AS [%] FROM ( SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName)AS [SourceName], Count(Enquiry.enqID) AS [Count1],0.0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"
                    Case 4, 7
                        ' The outer placeholder is 0.0 here and cdbl(0) in the Access form. Either
                        ' way the column can hold fractional percentages.
                        SqlSub1 = "SELECT SourceName AS [Source Name],Sum(Count1) AS [Count],0.0 AS [%] FROM ( SELECT isnull(usrChild.usrcName,' ')AS [SourceName], Count(Enquiry.enqID) AS [Count1],0.0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"

                End Select

                cb.BaseQuery = SqlSub1
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub1 = cb.GetQuery
                SqlSub1 = SqlSub1 + " AND Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") GROUP BY usrChild.usrcName UNION ALL"

                cb = New ClsConditionBuilder

                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        SqlSub2 = " SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName)AS [SourceName], Count(Enquiry.enqID) AS [Count1],0.0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"
                    Case 4, 7
                        SqlSub2 = " SELECT isnull(usrChild.usrcName,' ')AS [SourceName], Count(Enquiry.enqID) AS [Count1],0.0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 0"

                End Select

                cb.BaseQuery = SqlSub2
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub2 = cb.GetQuery
                ' The outer query groups by SourceName, the inner alias, and exposes it as Source
                ' Name for the grid.
                SqlSub2 = SqlSub2 + " AND Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ") GROUP BY usrChild.usrcName) AS T GROUP BY SourceName"

                strSql = SqlSub1 + SqlSub2

                clsDataStore.Access.FillStatement(strSql, dtSource)

                If dtSource.Rows.Count > 0 Then


                    ' The grid columns come out as Source Name, Count and %, matching the employee
                    ' view, so the same index-based layout and Sum(Count) apply.
                    grdSource.DataSource = dtSource


                    With grdSource

                        .Columns(0).Width = 200
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 54
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


                    End With

                    ' Example: a source with 4 from one half and 2 from the other, plus a second
                    ' source with 4, gives counts 6 and 4, a sum of 10 and percentages 60 and 40.
                    sum = CDbl(dtSource.Compute("Sum(Count)", ""))
                    If sum Then
                        For Each x As DataGridViewRow In grdSource.Rows

                            x.Cells(2).Value = Math.Round(((x.Cells(1).Value / sum) * 100), 2)

                        Next
                    End If
                Else
                    grdSource.DataSource = Nothing
                End If


                strSql = String.Empty

                SqlSub1 = String.Empty

                SqlSub2 = String.Empty

                cb = New ClsConditionBuilder

                ' The outer query sums the per-half counts as TotalNumberofEnquiry and renames
                ' ProductName to Product Name. The count comes first, as in the employee chart
                ' query.
                SqlSub1 = " SELECT SUM(TotalNumberofEnquiry) AS [TotalNumberofEnquiry],ProductName AS [Product Name] FROM ( SELECT Count(EnquiryProduct.enqID) AS [TotalNumberofEnquiry], Product.prodName AS ProductName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 0"

                cb.BaseQuery = SqlSub1
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub1 = cb.GetQuery

                SqlSub1 = SqlSub1 + " AND Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") GROUP BY Product.prodName UNION ALL"
                cb = New ClsConditionBuilder

                SqlSub2 = " SELECT Count(EnquiryProduct.enqID) AS [TotalNumberofEnquiry], Product.prodName AS ProductName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 0"

                cb.BaseQuery = SqlSub2
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub2 = cb.GetQuery

                ' The outer GROUP BY ProductName merges the halves per product. Null product names
                ' from both halves fall into one group.
                SqlSub2 = SqlSub2 + " AND Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ") GROUP BY Product.prodName) AS T GROUP BY ProductName"
                strSql = SqlSub1 + SqlSub2
                clsDataStore.Access.FillStatement(strSql, dtProductCountChart)
                If dtProductCountChart.Rows.Count > 0 Then
                    ultraProdCountChart.DataSource = dtProductCountChart
                    ultraProdCountChart.DataBind()
                Else
                    ultraProdCountChart.DataSource = Nothing
                End If


                strSql = String.Empty

                SqlSub1 = String.Empty

                SqlSub2 = String.Empty

                cb = New ClsConditionBuilder

                ' The outer columns keep the order name, Count, % because the grid and Compute
                ' below depend on that order and on the alias Count.
                SqlSub1 = "SELECT ProductName AS [Product Name],SUM(Count1) AS [Count],0.0 AS [%] FROM ( SELECT  Product.prodName AS [ProductName], Count(EnquiryProduct.enqID) AS [Count1],0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 0"

                cb.BaseQuery = SqlSub1
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub1 = cb.GetQuery
                SqlSub1 = SqlSub1 + " AND Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") GROUP BY Product.prodName UNION ALL"

                cb = New ClsConditionBuilder

                ' The inner 0 AS [%] column is not selected by the outer query. The outer 0.0
                ' becomes the grid's percentage column.
                SqlSub2 = " SELECT  Product.prodName AS [ProductName], Count(EnquiryProduct.enqID) AS [Count1],0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 0"

                cb.BaseQuery = SqlSub2
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub2 = cb.GetQuery
                SqlSub2 = SqlSub2 + " AND Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ") GROUP BY Product.prodName) AS T GROUP BY ProductName"

                strSql = SqlSub1 + SqlSub2
                clsDataStore.Access.FillStatement(strSql, dtProductCount)
                If dtProductCount.Rows.Count > 0 Then


                    grdProductCount.DataSource = dtProductCount
                    With grdProductCount


                        .Columns(0).Width = 200
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        ' Team-view widths differ from the employee view: 100 pixels for the count
                        ' and 38 for the percentage.
                        .Columns(1).Width = 100
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 38
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With

                    sum = 0.0
                    ' Sum(Count) works because the outer alias is Count, which also keeps this
                    ' grid's percentage step identical to the employee view.
                    sum = dtProductCount.Compute("Sum(Count)", "")
                    If sum Then
                        For Each x As DataGridViewRow In grdProductCount.Rows
                            x.Cells(2).Value = Math.Round(((x.Cells(1).Value / sum) * 100), 2)
                        Next
                    End If
                Else
                    grdProductCount.DataSource = Nothing
                End If

                strSql = String.Empty

                SqlSub1 = String.Empty

                SqlSub2 = String.Empty

                cb = New ClsConditionBuilder

                ' Each half sums amounts per product for its own member list. The outer SUM totals
                ' the two halves under the name Value.
                SqlSub1 = " SELECT SUM(SumOfepAmount) AS [Value],ProductName AS [Product Name] FROM ( SELECT  Sum(EnquiryProduct.epAmount) AS SumOfepAmount,Product.prodName AS ProductName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID=0"
                cb.BaseQuery = SqlSub1
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub1 = cb.GetQuery

                SqlSub1 = SqlSub1 + " AND  Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") GROUP BY Product.prodName UNION ALL"

                cb = New ClsConditionBuilder


                SqlSub2 = " SELECT  Sum(EnquiryProduct.epAmount) AS SumOfepAmount,Product.prodName AS ProductName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID=0"

                cb.BaseQuery = SqlSub2
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub2 = cb.GetQuery
                ' The outer query yields Value then Product Name, the amount-first order the pie
                ' received in the employee view.
                SqlSub2 = SqlSub2 + " AND Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")  GROUP BY Product.prodName) AS T GROUP BY ProductName"

                strSql = SqlSub1 + SqlSub2

                clsDataStore.Access.FillStatement(strSql, dtProductValueChart)

                ' Set before the row check, as in the employee view, so the chart is a pie whether
                ' it is then bound or cleared.
                ultraProductValueChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart
                If dtProductValueChart.Rows.Count > 0 Then


                    ultraProductValueChart.DataSource = dtProductValueChart

                    ultraProductValueChart.DataBind()

                Else
                    ultraProductValueChart.DataSource = Nothing
                End If

                strSql = String.Empty

                SqlSub1 = String.Empty

                SqlSub2 = String.Empty

                cb = New ClsConditionBuilder

                ' The outer query re-exposes the summed amount as Value, the name the Compute
                ' below totals. The inner 0 AS [%] is dropped.
                SqlSub1 = " SELECT ProductName AS [Product Name],SUM(Value1) AS [Value],0.0 AS [%] FROM(  SELECT Product.prodName AS [ProductName], Sum(EnquiryProduct.epAmount) AS [Value1], 0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID=0"
                cb.BaseQuery = SqlSub1
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub1 = cb.GetQuery
                SqlSub1 = SqlSub1 + " AND Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") GROUP BY Product.prodName UNION ALL"

                cb = New ClsConditionBuilder

                SqlSub2 = " SELECT Product.prodName AS [ProductName], Sum(EnquiryProduct.epAmount) AS [Value1], 0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID=0"

                cb.BaseQuery = SqlSub2
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub2 = cb.GetQuery
                SqlSub2 = SqlSub2 + " AND Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ") GROUP BY Product.prodName) AS T GROUP BY ProductName"

                strSql = SqlSub1 + SqlSub2

                clsDataStore.Access.FillStatement(strSql, dtProductValue)

                If dtProductValue.Rows.Count > 0 Then
                    grdProductValue.DataSource = dtProductValue

                    With grdProductValue


                        .Columns(0).Width = 200
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 58
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With

                    sum = 0.0

                    ' Example: product values 300 and 100 give a sum of 400 and percentages 75 and
                    ' 25.
                    sum = dtProductValue.Compute("Sum(Value)", "")
                    If Not sum = 0 Then
                        For Each x As DataGridViewRow In grdProductValue.Rows
                            x.Cells(2).Value = Math.Round(((x.Cells(1).Value / sum) * 100), 2)
                        Next
                    End If

                Else
                    grdProductValue.DataSource = Nothing
                End If

                strSql = String.Empty

                SqlSub1 = String.Empty

                SqlSub2 = String.Empty

                cb = New ClsConditionBuilder


                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' This chart query names the total Value and the name Region, unlike the
                        ' employee region chart, which uses CountOfenqID and an unaliased name.
                        ' The count still comes first.
                        SqlSub1 = "SELECT SUM(CountOfenqID) AS [Value],Region FROM (  SELECT Count(Enquiry.enqID) AS CountOfenqID,  iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Region] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"
                    Case 4, 7
                        SqlSub1 = "SELECT SUM(CountOfenqID) AS [Value],Region FROM (  SELECT Count(Enquiry.enqID) AS CountOfenqID,  isnull(usrChild.usrcName,' ') AS [Region] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"

                End Select

                cb.BaseQuery = SqlSub1
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub1 = cb.GetQuery

                SqlSub1 = SqlSub1 + " AND Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") GROUP BY usrChild.usrcName UNION ALL"

                cb = New ClsConditionBuilder


                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        SqlSub2 = " SELECT Count(Enquiry.enqID) AS CountOfenqID,  iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Region] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"
                    Case 4, 7
                        SqlSub2 = " SELECT Count(Enquiry.enqID) AS CountOfenqID,  isnull(usrChild.usrcName,' ') AS [Region] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"

                End Select

                cb.BaseQuery = SqlSub2
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub2 = cb.GetQuery

                ' The outer GROUP BY Region merges the halves per displayed region name, with the
                ' ' ' group from both halves combined.
                SqlSub2 = SqlSub2 + " AND Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ") GROUP BY usrChild.usrcName) AS T GROUP BY Region"

                strSql = SqlSub1 + SqlSub2


                clsDataStore.Access.FillStatement(strSql, dtRegion)
                If dtRegion.Rows.Count > 0 Then
                    ultraPieRegion.DataSource = dtRegion
                    ' Bound explicitly after DataSource is set, as in the employee view.
                    ultraPieRegion.DataBind()
                Else
                    ultraPieRegion.DataSource = Nothing
                End If

                strSql = String.Empty

                SqlSub1 = String.Empty

                SqlSub2 = String.Empty

                cb = New ClsConditionBuilder

                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        ' Region, Value and % keep the name, number and percentage order that the
                        ' index-based grid layout below expects.
                        SqlSub1 = "SELECT  Region,SUM(CountOfenqID)AS [Value],cdbl(0) AS [%] FROM ( SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Region], Count(Enquiry.enqID) AS CountOfenqID,0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"
                    Case 4, 7
                        SqlSub1 = "SELECT  Region,SUM(CountOfenqID)AS [Value],0.0 AS [%] FROM ( SELECT isnull(usrChild.usrcName,' ') AS [Region], Count(Enquiry.enqID) AS CountOfenqID,0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"

                End Select

                cb.BaseQuery = SqlSub1
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub1 = cb.GetQuery
                SqlSub1 = SqlSub1 + " AND Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") GROUP BY usrChild.usrcName UNION ALL"

                cb = New ClsConditionBuilder


                Select Case lg_Edition
                    Case 1, 2, 3, 6
                        SqlSub2 = " SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Region], Count(Enquiry.enqID) AS CountOfenqID,0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"
                    Case 4, 7
                        SqlSub2 = " SELECT isnull(usrChild.usrcName,' ') AS [Region], Count(Enquiry.enqID) AS CountOfenqID,0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID=0"

                End Select

                cb.BaseQuery = SqlSub2
                cb.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less_Than_Equal_To, ClsConditionBuilder.DataType.String, Now.Date, , True)
                SqlSub2 = cb.GetQuery
                SqlSub2 = SqlSub2 + " AND Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ") GROUP BY usrChild.usrcName) AS T GROUP BY Region"
                strSql = SqlSub1 + SqlSub2

                clsDataStore.Access.FillStatement(strSql, dtGridRegion)

                If dtGridRegion.Rows.Count > 0 Then
                    grdRegion.DataSource = dtGridRegion

                    With grdRegion

                        ' The region name gets 220 pixels here, against 200 in the employee view.
                        .Columns(0).Width = 220
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 54
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    End With

                    sum = 0.0
                    ' The team region grid names its count column Value, so the total here is
                    ' Sum(Value), not Sum(Count).
                    sum = dtGridRegion.Compute("Sum(Value)", "")
                    If sum Then
                        For Each x As DataGridViewRow In grdRegion.Rows
                            x.Cells(2).Value = Math.Round(((x.Cells(1).Value / sum) * 100), 2)
                        Next
                    End If
                Else
                    grdRegion.DataSource = Nothing
                End If
                ' Cleared to Nothing as at the end of the employee branch, and not read again.
                strSql = Nothing

            End If

        Catch ex As Exception
            ' The charts and grids are bound to these same DataTable objects, so clearing them
            ' empties the panels that loaded before the failure. Queries run one after another, so
            ' a failure also stops every later panel from reloading.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            ' Clear removes the rows but keeps each table's columns, so a grid still bound to one
            ' of these tables keeps its headers and shows no rows.
            dtSourceChart.Clear()
            dtProductCountChart.Clear()
            dtSource.Clear()
            dtProductCount.Clear()
            dtProductValueChart.Clear()
            dtProductValue.Clear()
            dtGridRegion.Clear()
            dtRegion.Clear()
            ' The date table is cleared too, which empties the line chart if it was bound before
            ' the failure.
            dtPendingEnq1.Clear()
        End Try


    End Sub


#End Region


End Class
