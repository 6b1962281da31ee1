' Loads an open-enquiry dashboard for either one employee or one team by running aggregate queries
' over enquiries whose enqStatus_syscID is 0 and binding each result to a chart or grid on the
' form. wp_FillData takes the employee branch when wl_EmpID is nonzero, otherwise the team branch
' when wl_TeamID is nonzero. Both branches run the same sequence: daily counts, then counts by
' source, counts by product and amounts by product, each shown first in a chart and then in a
' grid. modLogin.lg_Edition chooses the query text, with Access-style SQL (iif, format, cdbl) for
' editions 1 to 3 and 6 and SQL Server-style SQL (convert, two-argument isnull) for 4 and 7. Every
' statement is built in the shared ls_SQL and run through clsDataStore.Access.FillStatement into
' its own local DataTable, and each grid's third column is then filled with each row's share of
' that grid's total.
Imports ClsLib

Partial Public Class frmDash_OpenEnquiryDetail
    Inherits Form
    Implements ITransaction


    ''' <summary>
    ''' Takes no arguments and returns nothing; it reads wl_EmpID, wl_TeamID and modLogin.lg_Edition
    ''' at call time and works only by rebinding the form's charts and grids, so it can be called
    ''' again to refresh them with fresh tables.
    ''' </summary>
    Private Sub wp_FillData()
        Try
            ' Each result set gets its own table, and the charts and grids stay bound to these
            ' tables after the method ends, so no table is reused for a second query within one
            ' call.
            Dim ldt_GrdData As DataTable = New DataTable
            Dim ldt_GrdTemp As DataTable = New DataTable
            Dim ldt_GrdSource As DataTable = New DataTable
            Dim ldt_GrdEnqProd As DataTable = New DataTable
            Dim ldt_GrdProductCount As DataTable = New DataTable
            Dim ldt_GrdEnqPurchase As DataTable = New DataTable
            Dim ldt_GrdProductValue As DataTable = New DataTable
            ' Denominator for the percentage columns; it is reassigned from each grid's own table
            ' before use.
            Dim douTotal As Double = 0
            ' An employee selection takes precedence over a team selection; when both IDs are 0
            ' neither branch runs and every chart and grid keeps what it showed before.
            If wl_EmpID <> 0 Then

                ' Both editions' statements return the same two columns; only the date-to-text
                ' conversion differs.
                Select Case modLogin.lg_Edition
                    Case 1 To 3, 6
                        ' Access format() turns each date into day-month-year text, and grouping
                        ' by enqDate and EmpID yields one row per stored date value for this
                        ' employee, with its enquiry count in [Enquiry].
                        ls_SQL = "SELECT Count(Enquiry.enqID) AS [Enquiry], format(Enquiry.enqDate,'dd-MMM-yyyy') AS [Date] " & _
                                         "FROM(Enquiry) " & _
                                         "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID = " & wl_EmpID & _
                                         " GROUP BY Enquiry.enqDate,Enquiry.EmpID"
                    Case 4, 7
                        ' CONVERT style 111 renders the date as year/month/day text, which sorts
                        ' in date order even as a string.
                        ls_SQL = "SELECT Count(Enquiry.enqID) AS [Enquiry], convert(varchar,Enquiry.enqDate,111) AS [Date] " & _
                                            "FROM Enquiry " & _
                                            "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID = " & wl_EmpID & _
                                            " GROUP BY Enquiry.enqDate,Enquiry.EmpID"
                End Select
                ' FillStatement fills the table in place; an empty result falls to the Else below,
                ' which unbinds the chart instead of leaving an earlier data set on it.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdData)
                If ldt_GrdData.Rows.Count > 0 Then
                    ultraLineNewEnqChart.DataSource = ldt_GrdData
                    ultraLineNewEnqChart.DataBind()
                    ultraLineNewEnqChart.Data.SwapRowsAndColumns = True
                    ' One point is drawn per date and the number of dates is unbounded, so the X
                    ' axis gets a scroll bar.
                    ultraLineNewEnqChart.Axis.X.ScrollScale.Visible = True
                    ultraLineNewEnqChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                    ' The Y axis runs from 0 to one above the busiest date: daily counts 2, 7 and
                    ' 4 give Compute("Max(Enquiry)") = 7 and an axis from 0 to 8, so the peak is
                    ' not drawn on the top edge.
                    ultraLineNewEnqChart.Axis.Y.RangeMax = ldt_GrdData.Compute("Max(Enquiry)", "") + 1
                    ultraLineNewEnqChart.Axis.Y.RangeMin = 0
                Else
                    ultraLineNewEnqChart.DataSource = Nothing
                End If
                Select Case modLogin.lg_Edition
                    Case 1 To 3, 6
                        ' The LEFT JOIN keeps enquiries whose enqSource_usrcID has no usrChild
                        ' row; their null name is replaced by a single space, so they appear as
                        ' one blank-labelled source rather than a null label.
                        ls_SQL = "SELECT Count(Enquiry.enqID) AS [Total Number of Enquiry], iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) " & _
                                             "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                             "WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.empID = " & wl_EmpID & _
                                             " GROUP BY usrChild.usrcName"
                    Case 4, 7
                        ' Two-argument ISNULL is the SQL Server form of the same null-to-space
                        ' substitution.
                        ls_SQL = "SELECT Count(Enquiry.enqID) AS [Total Number of Enquiry], isnull(usrChild.usrcName,' ') " & _
                                            "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                            "WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.empID = " & wl_EmpID & _
                                            " GROUP BY usrChild.usrcName"
                End Select
                ' An empty result clears the source chart rather than keeping old figures.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdTemp)
                If ldt_GrdTemp.Rows.Count > 0 Then
                    ultraSourceChart.DataSource = ldt_GrdTemp
                Else
                    ultraSourceChart.DataSource = Nothing
                End If
                ' With ls_SQL cleared first, an edition outside both Case lists reaches
                ' FillStatement with an empty statement and not the previous query.
                ls_SQL = String.Empty
                Select Case modLogin.lg_Edition
                    Case 1 To 3, 6
                        ' Same per-source count as the chart, shaped for grdSource as name, count
                        ' and a [%] placeholder. cdbl(0) types the placeholder as a Double so it
                        ' can later hold values such as 33.33; a bare 0 would give an integer
                        ' column.
                        ls_SQL = "SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Source Name], Count(Enquiry.enqID) AS [Count],cdbl(0) AS [%] " & _
                                                "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                                "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID = " & wl_EmpID & _
                                                " GROUP BY usrChild.usrcName"
                    Case 4, 7
                        ' convert(float,0) gives the same floating-point [%] column under SQL
                        ' Server.
                        ls_SQL = "SELECT isnull(usrChild.usrcName,' ') AS [Source Name], Count(Enquiry.enqID) AS [Count],convert(float,0) AS [%] " & _
                                           "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                           "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID = " & wl_EmpID & _
                                           " GROUP BY usrChild.usrcName"
                End Select
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdSource)
                If ldt_GrdSource.Rows.Count > 0 Then
                    grdSource.DataSource = ldt_GrdSource
                    With grdSource
                        ' Widths are in pixels: 200 for the name, 80 for the count and 54 for the
                        ' percentage.
                        .Columns(0).Width = 200
                        ' Column 1 gets two alignments in a row; the later MiddleRight is the one
                        ' that takes effect.
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 54
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                    ' Compute adds [Count] over every row of the table; sources with 3, 1 and 4
                    ' enquiries give 8.
                    douTotal = ldt_GrdSource.Compute("Sum(Count)", "")
                    ' A zero total leaves every [%] at its placeholder 0 and avoids dividing by
                    ' zero.
                    If douTotal <> 0 Then
                        For Each row As DataGridViewRow In grdSource.Rows
                            ' Reads each count from the grid cell and rounds its share to two
                            ' decimals: with the total 8, counts 3, 1 and 4 become 37.5, 12.5 and
                            ' 50, and a count of 1 out of 3 would become 33.33.
                            row.Cells(2).Value = Math.Round(row.Cells(1).Value / douTotal * 100, 2)
                        Next
                    End If
                Else
                    ' An empty result unbinds the grid, and no percentages are computed.
                    grdSource.DataSource = Nothing
                End If
                'Enq Count 
                'Enquiry Count by Product Chart
                ls_SQL = "SELECT Count(EnquiryProduct.enqID) AS [Total Number of Enquiry], Product.prodName " & _
                                 "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                                 "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID = " & wl_EmpID & _
                                 " GROUP BY Product.prodName"
                ' The statement counts EnquiryProduct rows per product name, so an enquiry with
                ' two products counts once under each and the totals can exceed the number of
                ' enquiries. Although Enquiry is LEFT JOINed, the WHERE conditions on Enquiry
                ' columns drop product lines with no matching enquiry, and lines whose prodID has
                ' no Product row group together under a null name.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdEnqProd)
                If ldt_GrdEnqProd.Rows.Count > 0 Then
                    ultraProdCountChart.DataSource = ldt_GrdEnqProd
                    ultraProdCountChart.DataBind()
                Else
                    ultraProdCountChart.DataSource = Nothing
                End If
                'Product Count in Grid
                ls_SQL = "SELECT  Product.prodName AS [Product Name], Count(EnquiryProduct.enqID) AS [Count],0.0 AS [%] " & _
                                "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                                "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID = " & wl_EmpID & _
                                " GROUP BY Product.prodName"
                ' Grid form of the product counts with a 0.0 [%] placeholder, a decimal literal so
                ' the column can take fractional percentages; the statement uses only syntax
                ' common to both dialects, so it has no edition switch.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdProductCount)
                If ldt_GrdProductCount.Rows.Count > 0 Then
                    grdProductCount.DataSource = ldt_GrdProductCount
                    With grdProductCount
                        .Columns(0).Width = 200
                        ' Same layout as grdSource, except the percentage column is 56 pixels
                        ' wide.
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 56
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                    douTotal = 0
                    ' Total of product lines: products counted 5 and 15 give 20, and shares of 25
                    ' and 75.
                    douTotal = ldt_GrdProductCount.Compute("Sum(Count)", "")
                    If douTotal <> 0 Then
                        For Each row As DataGridViewRow In grdProductCount.Rows
                            row.Cells(2).Value = Math.Round(row.Cells(1).Value / douTotal * 100, 2)
                        Next
                    End If
                Else
                    grdProductCount.DataSource = Nothing
                End If

                'Enq Value
                'Product Value in Chart
                ls_SQL = "SELECT  Sum(EnquiryProduct.epAmount) AS SumOfepAmount,Product.prodName " & _
                                "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                                "WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.empID=" & wl_EmpID & _
                                " GROUP BY Product.prodName"
                ' Sums epAmount per product for the value chart under the same join rules as the
                ' product counts; a product whose lines all have a null epAmount gets a null sum.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdEnqPurchase)
                ' The chart type is set before the row check, so the value chart is a stacked bar
                ' chart whether or not rows came back.
                ultraProductValueChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.StackBarChart
                If ldt_GrdEnqPurchase.Rows.Count > 0 Then
                    ultraProductValueChart.DataSource = ldt_GrdEnqPurchase
                    ultraProductValueChart.DataBind()
                Else
                    ultraProductValueChart.DataSource = Nothing
                End If

                'Product Value in Grid
                ls_SQL = "SELECT Product.prodName AS [Product Name], Sum(EnquiryProduct.epAmount) AS [Value], 0.0 AS [%] " & _
                               "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                               "WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.empID=" & wl_EmpID & _
                               " GROUP BY Product.prodName"
                ' Grid of summed amounts per product; its [%] column is filled with each product's
                ' share of the summed amount.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdProductValue)
                If ldt_GrdProductValue.Rows.Count > 0 Then
                    grdProductValue.DataSource = ldt_GrdProductValue
                    With grdProductValue
                        .Columns(0).Width = 200
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 56
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        douTotal = 0
                        ' Amounts 250 and 750 give a total of 1000 and shares of 25 and 75.
                        douTotal = ldt_GrdProductValue.Compute("Sum(Value)", "")
                        If douTotal <> 0 Then
                            For Each row As DataGridViewRow In grdProductValue.Rows
                                row.Cells(2).Value = Math.Round(row.Cells(1).Value / douTotal * 100, 2)
                            Next
                        End If
                    End With
                Else
                    grdProductValue.DataSource = Nothing
                End If

            ElseIf wl_TeamID <> 0 Then
                ' A team's enquiries come from two member lists: employees in TeamEmployee with
                ' this TID and the empID on the Team row itself. Each inner SELECT aggregates one
                ' list, UNION ALL stacks the two result sets, and the outer query sums them per
                ' key, so a key present in both lists yields one row with the counts added.
                Select Case modLogin.lg_Edition
                    Case 1 To 3, 6
                        ' Inner rows are per date per employee, and the outer GROUP BY Date folds
                        ' them by formatted date: two members with 3 and 2 enquiries on the same
                        ' day give a single point of 5.
                        ls_SQL = " SELECT SUM(Enquiry1) AS [Enquiry],Date " & _
                                            "FROM ( SELECT Count(Enquiry.enqID) AS [Enquiry1], format(Enquiry.enqDate,'dd-MMM-yyyy') AS [Date] " & _
                                                    "FROM Enquiry " & _
                                                    "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")" & _
                                                    " GROUP BY Enquiry.enqDate,Enquiry.EmpID UNION ALL  " & _
                                                    "SELECT Count(Enquiry.enqID) AS [Enquiry1], format(Enquiry.enqDate,'dd-MMM-yyyy') AS [Date] " & _
                                                    "FROM Enquiry " & _
                                                    "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                                                    " GROUP BY Enquiry.enqDate,Enquiry.EmpID)" & _
                                                    " GROUP BY Date"
                    Case 4, 7
                        ' The SQL Server text names the derived table T, which SQL Server requires
                        ' for a subquery in FROM.
                        ls_SQL = " SELECT SUM(Enquiry1) AS [Enquiry],Date " & _
                                           "FROM ( SELECT Count(Enquiry.enqID) AS [Enquiry1], convert(varchar,Enquiry.enqDate,111) AS [Date] " & _
                                                   "FROM Enquiry " & _
                                                   "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")" & _
                                                   " GROUP BY Enquiry.enqDate,Enquiry.EmpID UNION ALL  " & _
                                                   "SELECT Count(Enquiry.enqID) AS [Enquiry1], convert(varchar,Enquiry.enqDate,111) AS [Date] " & _
                                                   "FROM Enquiry " & _
                                                   "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                                                   " GROUP BY Enquiry.enqDate,Enquiry.EmpID) AS T" & _
                                                   " GROUP BY Date"
                End Select
                ' The line chart is bound here as in the employee branch, with the Y axis from 0
                ' to the largest combined daily total plus one.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdData)
                If ldt_GrdData.Rows.Count > 0 Then
                    ultraLineNewEnqChart.DataSource = ldt_GrdData
                    ultraLineNewEnqChart.DataBind()
                    ultraLineNewEnqChart.Data.SwapRowsAndColumns = True
                    ultraLineNewEnqChart.Axis.X.ScrollScale.Visible = True
                    ultraLineNewEnqChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                    ultraLineNewEnqChart.Axis.Y.RangeMax = ldt_GrdData.Compute("Max(Enquiry)", "") + 1
                    ultraLineNewEnqChart.Axis.Y.RangeMin = 0
                Else
                    ultraLineNewEnqChart.DataSource = Nothing
                End If
                Select Case modLogin.lg_Edition
                    Case 1 To 3, 6
                        ' Each member list is grouped by usrcName inside and regrouped by the
                        ' substituted Source text outside, so sources shown as a single space
                        ' merge across both lists.
                        ls_SQL = "SELECT SUM(TotalNumberofEnquiry) AS [Total Number of Enquiry],Source FROM( " & _
                                          "SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry],  iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Source] " & _
                                          "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                          "WHERE Enquiry.enqStatus_syscID = 0 And   Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")" & _
                                          " GROUP BY usrChild.usrcName UNION ALL  " & _
                                           "SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry],  iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Source] " & _
                                          "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                          "WHERE Enquiry.enqStatus_syscID = 0 And  Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                                          " GROUP BY usrChild.usrcName)" & _
                                          " GROUP BY Source"
                    Case 4, 7
                        ls_SQL = "SELECT SUM(TotalNumberofEnquiry) AS [Total Number of Enquiry],Source FROM( " & _
                                             "SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry],  isnull(usrChild.usrcName,' ') AS [Source] " & _
                                             "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                             "WHERE Enquiry.enqStatus_syscID = 0 And   Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")" & _
                                             " GROUP BY usrChild.usrcName UNION ALL  " & _
                                              "SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry],  isnull(usrChild.usrcName,' ') AS [Source] " & _
                                             "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                             "WHERE Enquiry.enqStatus_syscID = 0 And  Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                                             " GROUP BY usrChild.usrcName) AS T" & _
                                             " GROUP BY Source"
                End Select
                ' An empty result clears the source chart.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdTemp)
                If ldt_GrdTemp.Rows.Count > 0 Then
                    ultraSourceChart.DataSource = ldt_GrdTemp
                Else
                    ultraSourceChart.DataSource = Nothing
                End If
                ' ls_SQL is cleared before the switch here as in the employee branch.
                ls_SQL = String.Empty
                Select Case modLogin.lg_Edition
                    Case 1 To 3, 6
                        ' The outer cdbl(0) supplies the Double-typed [%] column the grid
                        ' receives; the inner placeholder only pads each union member.
                        ls_SQL = "SELECT SourceName AS [Source Name],SUM(Count1) AS [Count],cdbl(0) AS [%] " & _
                                              "FROM ( SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [SourceName], Count(Enquiry.enqID) AS [Count1],0.0 AS [%] " & _
                                                      "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                                      "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") " & _
                                                      " GROUP BY usrChild.usrcName UNION ALL  " & _
                                                      "SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [SourceName], Count(Enquiry.enqID) AS [Count1],0.0 AS [%] " & _
                                                      "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                                      "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                                                      " GROUP BY usrChild.usrcName)" & _
                                              " GROUP BY SourceName"
                    Case 4, 7
                        ' convert(float,0) plays the same part under SQL Server.
                        ls_SQL = "SELECT SourceName AS [Source Name],SUM(Count1) AS [Count],convert(float,0) AS [%] " & _
                                             "FROM ( SELECT isnull(usrChild.usrcName,' ') AS [SourceName], Count(Enquiry.enqID) AS [Count1],0.0 AS [%] " & _
                                                     "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                                     "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") " & _
                                                     " GROUP BY usrChild.usrcName UNION ALL  " & _
                                                     "SELECT isnull(usrChild.usrcName,' ') AS [SourceName], Count(Enquiry.enqID) AS [Count1],0.0 AS [%] " & _
                                                     "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                                                     "WHERE Enquiry.enqStatus_syscID = 0 And Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                                                     " GROUP BY usrChild.usrcName) AS T" & _
                                             " GROUP BY SourceName"
                End Select
                ' The grid is laid out as in the employee branch.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdSource)
                If ldt_GrdSource.Rows.Count > 0 Then
                    grdSource.DataSource = ldt_GrdSource
                    With grdSource
                        .Columns(0).Width = 200
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 54
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                    ' Source totals combine both member lists, so a source with 4 enquiries from
                    ' TeamEmployee members and 1 from the Team row adds 5 to the total.
                    douTotal = ldt_GrdSource.Compute("Sum(Count)", "")
                    If douTotal <> 0 Then
                        For Each row As DataGridViewRow In grdSource.Rows
                            row.Cells(2).Value = Math.Round(row.Cells(1).Value / douTotal * 100, 2)
                        Next
                    End If
                Else
                    grdSource.DataSource = Nothing
                End If

                'Product Count
                'Enquiry Count by Product Chart
                ls_SQL = "SELECT SUM(TotalNumberofEnquiry) AS [Total Number of Enquiry],ProductName AS [Product Name] FROM ( " & _
                                "SELECT Count(EnquiryProduct.enqID) AS [TotalNumberofEnquiry], Product.prodName AS [ProductName] " & _
                                "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                                "WHERE Enquiry.enqStatus_syscID = 0 And  Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")" & _
                                " GROUP BY Product.prodName UNION ALL  " & _
                                "SELECT Count(EnquiryProduct.enqID) AS [TotalNumberofEnquiry], Product.prodName AS [ProductName] " & _
                                "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                                "WHERE Enquiry.enqStatus_syscID = 0 And  Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                                " GROUP BY Product.prodName) AS T GROUP BY ProductName"
                ' Product counts from both lists merge on the ProductName alias; with no edition
                ' switch, this one statement, including its AS T alias, serves every edition.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdEnqProd)
                If ldt_GrdEnqProd.Rows.Count > 0 Then
                    ultraProdCountChart.DataSource = ldt_GrdEnqProd
                    ultraProdCountChart.DataBind()
                Else
                    ultraProdCountChart.DataSource = Nothing
                End If
                'Product Count in Grid
                ls_SQL = "SELECT ProductName AS [Product Name],SUM(count1) AS [Count],0.0 AS [%] FROM ( " & _
                              "SELECT  Product.prodName AS [ProductName],  Count(EnquiryProduct.enqID) AS [Count1],0 AS [%] " & _
                              "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                              "WHERE Enquiry.enqStatus_syscID = 0 And  Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")" & _
                              " GROUP BY Product.prodName UNION ALL  " & _
                               "SELECT  Product.prodName AS [ProductName],  Count(EnquiryProduct.enqID) AS [Count1],0 AS [%] " & _
                              "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                              "WHERE Enquiry.enqStatus_syscID = 0 And  Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ") " & _
                              " GROUP BY Product.prodName) AS T GROUP BY ProductName"
                ' Counts are summed per product across the two lists before shares are taken: 6
                ' and 2 for one product plus 8 for another give 8 and 8 out of 16, or 50 each.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdProductCount)
                If ldt_GrdProductCount.Rows.Count > 0 Then
                    grdProductCount.DataSource = ldt_GrdProductCount
                    With grdProductCount
                        .Columns(0).Width = 200
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 56
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                    douTotal = 0
                    ' The total is taken from the merged [Count] column, not from either member
                    ' list alone.
                    douTotal = ldt_GrdProductCount.Compute("Sum(Count)", "")
                    If douTotal <> 0 Then
                        For Each row As DataGridViewRow In grdProductCount.Rows
                            row.Cells(2).Value = Math.Round(row.Cells(1).Value / douTotal * 100, 2)
                        Next
                    End If
                Else
                    grdProductCount.DataSource = Nothing
                End If

                'Enq Value
                'Product Value in Chart
                ls_SQL = "SELECT SUM(SumOfepAmount) AS [Value],ProductName AS [Product Name] FROM( " & _
                                "SELECT  Sum(EnquiryProduct.epAmount) AS SumOfepAmount,Product.prodName AS [ProductName] " & _
                                "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                                "WHERE Enquiry.enqStatus_syscID=0 AND  Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")" & _
                                " GROUP BY Product.prodName UNION ALL  " & _
                                "SELECT  Sum(EnquiryProduct.epAmount) AS SumOfepAmount,Product.prodName AS [ProductName] " & _
                                "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                                "WHERE Enquiry.enqStatus_syscID=0 AND  Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                                " GROUP BY Product.prodName) AS T GROUP BY ProductName"
                ' Amounts are summed per product within each member list and then across both
                ' lists; a null inner sum contributes nothing to the outer SUM.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdEnqPurchase)
                ultraProductValueChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.StackBarChart
                If ldt_GrdEnqPurchase.Rows.Count > 0 Then
                    ultraProductValueChart.DataSource = ldt_GrdEnqPurchase
                    ultraProductValueChart.DataBind()
                Else
                    ultraProductValueChart.DataSource = Nothing
                End If

                'Product Value in Grid
                ls_SQL = "SELECT ProductName AS [Product Name],SUM(Value1) AS [Value],0.0 AS [%] FROM ( " & _
                               "SELECT Product.prodName AS [ProductName], Sum(EnquiryProduct.epAmount) AS [Value1], 0 AS [%] " & _
                               "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                               "WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")" & _
                                " GROUP BY Product.prodName UNION ALL  " & _
                                "SELECT Product.prodName AS [ProductName], Sum(EnquiryProduct.epAmount) AS [Value1], 0 AS [%] " & _
                               "FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID " & _
                               "WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ")" & _
                               " GROUP BY Product.prodName) AS T GROUP BY ProductName"
                ' The inner percentage columns are dropped. Only the outer 0.0 AS [%] reaches the
                ' grid.
                clsDataStore.Access.FillStatement(ls_SQL, ldt_GrdProductValue)
                ' Percentages here are shares of the team's combined amount per product.
                If ldt_GrdProductValue.Rows.Count > 0 Then
                    grdProductValue.DataSource = ldt_GrdProductValue
                    With grdProductValue
                        .Columns(0).Width = 200
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(2).Width = 56
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        douTotal = 0
                        ' Combined amounts of 300 and 100 give 400 and shares of 75 and 25.
                        douTotal = ldt_GrdProductValue.Compute("Sum(Value)", "")
                        If douTotal <> 0 Then
                            For Each row As DataGridViewRow In grdProductValue.Rows
                                row.Cells(2).Value = Math.Round(row.Cells(1).Value / douTotal * 100, 2)
                            Next
                        End If
                    End With
                Else
                    grdProductValue.DataSource = Nothing
                End If
            End If
        Catch ex As Exception
            ' Any exception from building a statement, querying or binding ends the method at the
            ' failing step and shows its message in a critical message box; controls filled before
            ' the failure keep their new data and the rest keep what they showed before.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
