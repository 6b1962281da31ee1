' Fills the enquiry dashboard for one employee or one team over the range chosen in dtpFromDate
' and dtpToDate. wp_FillData runs nine queries in a fixed order. Each query is built as text, and
' ClsConditionBuilder adds the date condition to it. clsDataStore.Access.FillStatement then runs
' it into its own DataTable, which is bound to one chart or grid. The code reads the form's
' wl_EmpID, wl_TeamID and lg_Edition, and uses the form-level ls_SQL string as a scratch buffer
' that is cleared before each query. Editions map to two SQL dialects, so several queries are
' written once in Access form and once in SQL Server form.
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.UltraChart.Shared
Imports Infragistics.UltraChart.Resources
Imports Infragistics.UltraChart.Shared.Styles
Imports Infragistics.UltraChart.Data
Imports Infragistics.UltraChart.Core.Layers


Partial Public Class frmDash_NewEnquiryMore
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Rebuilds every dashboard chart and grid. Each query block tests wl_EmpID before wl_TeamID,
    ''' so an employee filter takes priority over a team filter. The team path counts enquiries by
    ''' employees listed for the team in TeamEmployee and in Team. The two halves are joined with
    ''' UNION ALL inside a derived table A, and the outer query sums per key. An exception stops the
    ''' remaining blocks, so controls after the failing query keep what they showed before.
    ''' </summary>
    Private Sub wp_FillData()
        'Purpose    : Enquiry net table

        Dim svr_tbl As New DataTable
        ' With svr_tbl above, each table receives exactly one query result. svr_tbl feeds the
        ' daily line chart, src_tbl the source chart, prv_tbl grdSource, prd_tbl the product count
        ' chart and ar_tbl grdProductCount. val_tbl feeds the product value pie, valgrd_tbl
        ' grdProductValue, lr_tbl the region pie and rgngrd_tbl grdRegion. New tables are created
        ' on every call, so rows from an earlier refresh are never mixed in.
        Dim src_tbl As New DataTable
        Dim prv_tbl As New DataTable
        Dim prd_tbl As New DataTable
        Dim ar_tbl As New DataTable
        Dim val_tbl As New DataTable
        Dim valgrd_tbl As New DataTable
        Dim rgngrd_tbl As New DataTable
        Dim lr_tbl As New DataTable
        ' Shared denominator for the percentage column of each grid; it is reset to 0 before each
        ' later sum.
        Dim ld_total As Double = 0
        ' A new ClsConditionBuilder is created before every query piece, so each piece starts from
        ' its own BaseQuery and its own date condition.
        Dim lo_ClsConditionBuilder As New ClsConditionBuilder

        Try
            ' These hold the two halves of each team query. The first half opens the derived
            ' table's parenthesis and the second half closes it, so the SQL is only valid once
            ' both are concatenated in that order.
            Dim ls_FromQuery As String = String.Empty
            Dim ls_ToQuery As String = String.Empty


            ' ls_SQL is a form-level field, not a local. Clearing it here and before each later
            ' block means a block whose branches do not set it never reruns the previous block's
            ' statement.
            ls_SQL = String.Empty

            ' Employee mode counts one employee's enquiries per date. When wl_EmpID is 0 the team
            ' branch is tried, and when both IDs are 0 no branch sets ls_SQL.
            If wl_EmpID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder

                ' Standard, Professional, Enterprise and Elite get Access SQL, while Ultimate and
                ' Trial get SQL Server syntax. An edition outside both lists leaves ls_SQL empty.
                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ' Access form: format() turns each date into day, abbreviated month and
                        ' year text, and that text becomes the X-axis label.
                        ls_SQL = "SELECT Count(Enquiry.enqID) AS [Enquiry], format(Enquiry.enqDate,'dd-MMM-yyyy') AS [Date] FROM(Enquiry)"
                    Case Edition.Ultimate, Edition.Trial
                        ' SQL Server form: convert with style 111 renders the date as yyyy/mm/dd
                        ' text.
                        ls_SQL = "SELECT Count(Enquiry.enqID) AS [Enquiry], convert(varchar,Enquiry.enqDate,111) AS [Date] FROM Enquiry"
                End Select

                lo_ClsConditionBuilder.BaseQuery = ls_SQL
                ' Keeps only enquiries dated between the two pickers. Every query piece below
                ' makes the same call with the same pickers, so all nine results cover one range.
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ' Here the builder also adds the employee filter, while the other employee-mode
                ' queries put the employee test directly in their base WHERE text.
                lo_ClsConditionBuilder.Add("Enquiry.EmpID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                                ClsConditionBuilder.DataType.NumericType, Me.wl_EmpID, Nothing, True)
                ' GetQuery returns the base query with the added conditions. GROUP BY is appended
                ' afterwards because it must follow the WHERE text.
                ls_SQL = lo_ClsConditionBuilder.GetQuery
                ' Grouping by the raw enqDate gives one row per distinct stored enqDate value.
                ' EmpID is fixed by the filter, so it adds no further split.
                ls_SQL = ls_SQL & " GROUP BY Enquiry.enqDate,Enquiry.EmpID"
            ElseIf Me.wl_TeamID <> 0 Then

                ' Team mode for the daily chart: the inner query counts per date and employee, and
                ' the outer SUM folds those counts into one row per formatted Date.
                lo_ClsConditionBuilder = New ClsConditionBuilder

                ' Unlike the employee branch, the date is formatted through
                ' ClsFieldParser.FormatDateField whatever the edition. The inner count is aliased
                ' Enquiry1 so the outer query can expose the sum as Enquiry.
                ls_FromQuery = " SELECT Sum(Enquiry1) AS [Enquiry],Date FROM (  SELECT Count(Enquiry.enqID) AS [Enquiry1]," & ClsFieldParser.FormatDateField("Enquiry.enqDate", ClsFieldParser.dateformat.yyyyMMdd, "/") & " AS [Date] FROM Enquiry"

                lo_ClsConditionBuilder.BaseQuery = ls_FromQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_FromQuery = lo_ClsConditionBuilder.GetQuery


                ' The appended text starts with AND, so it extends the condition GetQuery
                ' produced. This half takes the team's employees from TeamEmployee, and UNION ALL
                ' makes the second half's rows add to these rather than merge with them.
                ls_FromQuery = ls_FromQuery & " AND Enquiry.EmpID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ") GROUP BY Enquiry.enqDate,Enquiry.EmpID UNION ALL"

                lo_ClsConditionBuilder = New ClsConditionBuilder

                ' Second half of the union. It uses the same count and date expression with the
                ' same aliases, because UNION ALL lines columns up by position.
                ls_ToQuery = " SELECT Count(Enquiry.enqID) AS [Enquiry1]," & ClsFieldParser.FormatDateField("Enquiry.enqDate", ClsFieldParser.dateformat.yyyyMMdd, "/") & " AS [Date] FROM Enquiry"

                lo_ClsConditionBuilder.BaseQuery = ls_ToQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_ToQuery = lo_ClsConditionBuilder.GetQuery


                ' This half takes employee IDs from the Team table, then closes the derived table
                ' as A and groups by the formatted Date. Example: a date with 2 enquiries counted
                ' in the first half and 3 in the second shows 5.
                ls_ToQuery = ls_ToQuery & " AND Enquiry.EmpID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ") GROUP BY Enquiry.enqDate,Enquiry.EmpID)AS A GROUP BY Date"

                ls_SQL = ls_FromQuery & ls_ToQuery
            End If


            ' FillStatement runs ls_SQL and loads the rows, with columns Enquiry and Date, into
            ' svr_tbl.
            clsDataStore.Access.FillStatement(ls_SQL, svr_tbl)


            ' Only a non-empty result is bound. An empty result detaches the chart from any
            ' earlier table.
            If svr_tbl.Rows.Count > 0 Then
                Me.ultraLineNewEnqChart.DataSource = svr_tbl
                Me.ultraLineNewEnqChart.DataBind()
                ' Rows and columns are swapped after binding, so the result rows (one per date)
                ' run along the X axis.
                Me.ultraLineNewEnqChart.Data.SwapRowsAndColumns = True

                ' The X-axis scrollbar lets a long date range with many points be scrolled.
                Me.ultraLineNewEnqChart.Axis.X.ScrollScale.Visible = True


                Me.ultraLineNewEnqChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                ' The Y range is fixed from the data: Compute returns the largest daily count and
                ' one is added so the top point sits below the frame. Example: daily counts 3, 7
                ' and 2 give RangeMax 8 and RangeMin 0.
                Me.ultraLineNewEnqChart.Axis.Y.RangeMax = svr_tbl.Compute("Max(Enquiry)", "") + 1
                Me.ultraLineNewEnqChart.Axis.Y.RangeMin = 0
            Else
                Me.ultraLineNewEnqChart.DataSource = Nothing
            End If


            ' Second query: enquiry counts per source, where the source name comes from usrChild
            ' through enqSource_usrcID.
            If Me.wl_EmpID <> 0 Then

                lo_ClsConditionBuilder = New ClsConditionBuilder

                ls_SQL = String.Empty
                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ' Access form: the LEFT JOIN keeps enquiries without a matching source,
                        ' and iif(isnull(...)) shows their missing name as a single space. The
                        ' employee test is already in the WHERE text before the builder adds the
                        ' date condition.
                        ls_SQL = "SELECT Count(Enquiry.enqID) AS [Total Number of Enquiry], iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                        "WHERE(Enquiry.empID = " & Me.wl_EmpID & ")"
                    Case Edition.Ultimate, Edition.Trial
                        ' SQL Server form of the same query; isnull(name,' ') does the work of the
                        ' Access iif.
                        ls_SQL = "SELECT Count(Enquiry.enqID) AS [Total Number of Enquiry], isnull(usrChild.usrcName,' ') FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                        "WHERE(Enquiry.empID = " & Me.wl_EmpID & ")"
                End Select

                lo_ClsConditionBuilder.BaseQuery = ls_SQL
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = lo_ClsConditionBuilder.GetQuery

                ' Grouping is on the raw name column rather than the wrapped expression. All null
                ' names therefore fall into one group, which displays as a single space.
                ls_SQL = ls_SQL & " GROUP BY usrChild.usrcName"
            ElseIf Me.wl_TeamID <> 0 Then

                ' Team mode for the source chart, built like the team daily query. Two halves over
                ' TeamEmployee and Team are joined by UNION ALL inside derived table A, then
                ' summed per Source.
                lo_ClsConditionBuilder = New ClsConditionBuilder

                ls_SQL = String.Empty
                ls_FromQuery = String.Empty
                ls_ToQuery = String.Empty
                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ' The inner column is named TotalNumberofEnquiry without spaces so the
                        ' outer SUM can refer to it. The outer alias restores the display name the
                        ' employee branch uses.
                        ls_FromQuery = "SELECT SUM(TotalNumberofEnquiry) AS [Total Number of Enquiry], Source FROM ( SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry], iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Source] FROM Enquiry " & _
                        "LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"

                    Case Edition.Ultimate, Edition.Trial
                        ls_FromQuery = "SELECT SUM(TotalNumberofEnquiry) AS [Total Number of Enquiry], Source FROM ( SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry], isnull(usrChild.usrcName,' ') AS [Source] FROM Enquiry " & _
                        "LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN (SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"
                End Select

                lo_ClsConditionBuilder.BaseQuery = ls_FromQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_FromQuery = lo_ClsConditionBuilder.GetQuery


                ' GROUP BY follows the date condition, and UNION ALL keeps every row of both
                ' halves for the outer sum.
                ls_FromQuery = ls_FromQuery & " GROUP BY usrChild.usrcName UNION ALL "

                lo_ClsConditionBuilder = New ClsConditionBuilder

                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ' Second half, taking employee IDs from Team. Its columns must match the
                        ' first half in order for the union.
                        ls_ToQuery = " SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry], iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Source] FROM Enquiry " & _
                        "LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"

                    Case Edition.Ultimate, Edition.Trial
                        ls_ToQuery = " SELECT Count(Enquiry.enqID) AS [TotalNumberofEnquiry],isnull(usrChild.usrcName,' ') AS [Source] FROM Enquiry " & _
                        "LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN (SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"
                End Select

                lo_ClsConditionBuilder.BaseQuery = ls_ToQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)

                ls_ToQuery = lo_ClsConditionBuilder.GetQuery
                ' Closes derived table A and groups by Source. Example: a source counted 4 times
                ' in the first half and once in the second yields one row with 5.
                ls_ToQuery = ls_ToQuery & " GROUP BY usrChild.usrcName) AS A GROUP BY Source"

                ls_SQL = ls_FromQuery & ls_ToQuery
            End If

            ' Runs the source query into src_tbl for ultraSourceChart.
            clsDataStore.Access.FillStatement(ls_SQL, src_tbl)
            If src_tbl.Rows.Count > 0 Then
                Me.ultraSourceChart.DataSource = src_tbl
            Else
                Me.ultraSourceChart.DataSource = Nothing
            End If


            ' The third query feeds grdSource with the source name, its count, and a percent
            ' column. The query returns the percent as 0 and the loop below fills it in.
            ls_SQL = String.Empty
            ls_FromQuery = String.Empty
            ls_ToQuery = String.Empty
            If Me.wl_EmpID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder

                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ' cdbl(0) makes the % column floating-point in Access, so percentages with
                        ' decimals fit in it. The SQL Server form gets a decimal column from 0.0.
                        ls_SQL = " SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Source Name], " & _
                                    " Count(Enquiry.enqID) AS [Count],cdbl(0) AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE(Enquiry.empID = " & Me.wl_EmpID & ")"
                    Case Edition.Ultimate, Edition.Trial
                        ls_SQL = " SELECT isnull(usrChild.usrcName,' ') AS [Source Name], " & _
                                " Count(Enquiry.enqID) AS [Count],0.0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID WHERE(Enquiry.empID = " & Me.wl_EmpID & ")"
                End Select

                lo_ClsConditionBuilder.BaseQuery = ls_SQL
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = lo_ClsConditionBuilder.GetQuery
                ' As in the source chart, grouping is on the raw name, so missing sources collapse
                ' into one blank row.
                ls_SQL = ls_SQL & " GROUP BY usrChild.usrcName"
            ElseIf Me.wl_TeamID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder

                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ' Team form of the grid query. The outer SELECT does not use the inner [%]
                        ' column and supplies its own cdbl(0) or 0.0, which sets the result
                        ' column's type.
                        ls_FromQuery = "SELECT SourceName AS [Source Name],SUM(Count1) As [Count],cdbl(0) AS [%] FROM ( SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [SourceName],  " & _
                        "Count(Enquiry.enqID) AS [Count1],cdbl(0) AS [%] " & _
                        "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"

                    Case Edition.Ultimate, Edition.Trial
                        ls_FromQuery = "SELECT SourceName AS [Source Name],SUM(Count1) As [Count],0.0 AS [%] FROM ( SELECT isnull(usrChild.usrcName,' ') AS [SourceName],  " & _
                        "Count(Enquiry.enqID) AS [Count1],0 AS [%] " & _
                        "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"
                End Select

                lo_ClsConditionBuilder.BaseQuery = ls_FromQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_FromQuery = lo_ClsConditionBuilder.GetQuery

                ' Ends the first half after its date condition and starts the union.
                ls_FromQuery = ls_FromQuery & " GROUP BY usrChild.usrcName UNION ALL "

                lo_ClsConditionBuilder = New ClsConditionBuilder

                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ls_ToQuery = " SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [SourceName],  " & _
                        "Count(Enquiry.enqID) AS [Count1],0.0 AS [%] " & _
                        "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"

                    Case Edition.Ultimate, Edition.Trial
                        ls_ToQuery = " SELECT isnull(usrChild.usrcName,' ') AS [SourceName],  " & _
                        "Count(Enquiry.enqID) AS [Count1],0.0 AS [%] " & _
                        "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"
                End Select


                lo_ClsConditionBuilder.BaseQuery = ls_ToQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_ToQuery = lo_ClsConditionBuilder.GetQuery

                ' Closes A and groups by SourceName, giving one row per source with its summed
                ' Count.
                ls_ToQuery = ls_ToQuery & " GROUP BY usrChild.usrcName) AS A GROUP BY SourceName"

                ls_SQL = ls_FromQuery & ls_ToQuery
            End If

            ' prv_tbl columns are, in order, Source Name, Count and %. The code below addresses
            ' them by index 0, 1 and 2, so reordering the SELECT changes which cells get formatted
            ' and divided.
            clsDataStore.Access.FillStatement(ls_SQL, prv_tbl)
            If prv_tbl.Rows.Count > 0 Then
                Me.grdSource.DataSource = prv_tbl
                With grdSource
                    ' Column widths and alignment: names on the left, numbers on the right.
                    .Columns(0).Width = 200
                    .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 80
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).Width = 54
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With

                ' Sums the Count column of the table. Compute returns an Object, which is
                ' converted to Double on assignment.
                ld_total = prv_tbl.Compute("Sum(Count)", "")

                ' Guards the division; when the total is 0 the % column keeps the 0 from the
                ' query.
                If ld_total <> 0 Then
                    For Each lrow_v As DataGridViewRow In grdSource.Rows
                        ' Each row's share of the total, rounded to two decimals. Example: counts
                        ' 3 and 1 give a total of 4, so the rows show 75 and 25.
                        lrow_v.Cells(2).Value = Math.Round(((lrow_v.Cells(1).Value / ld_total) * 100), 2)
                    Next
                End If
            Else
                ' With no rows, the grid is detached so the previous range's rows are not left
                ' showing.
                Me.grdSource.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ls_FromQuery = String.Empty
            ls_ToQuery = String.Empty

            'product count
            If Me.wl_EmpID <> 0 Then

                lo_ClsConditionBuilder = New ClsConditionBuilder
                ' Fourth query: product lines per product name. Counting EnquiryProduct.enqID
                ' counts EnquiryProduct rows, so an enquiry linked to two products adds one to
                ' each. The parenthesised joins work in both dialects, so this block has no
                ' edition switch.
                ls_SQL = "SELECT Count(EnquiryProduct.enqID) AS [Total Number of Enquiry], Product.prodName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                         "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE(Enquiry.empID = " & Me.wl_EmpID & ")"

                lo_ClsConditionBuilder.BaseQuery = ls_SQL
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = lo_ClsConditionBuilder.GetQuery

                ' The Enquiry.empID test in WHERE drops product lines whose enquiry has no match,
                ' so here the LEFT JOIN to Enquiry keeps only matched rows.
                ls_SQL = ls_SQL & " GROUP BY Product.prodName"
            ElseIf Me.wl_TeamID <> 0 Then

                lo_ClsConditionBuilder = New ClsConditionBuilder
                ' Team form with the same two-half union as the other team queries. The inner
                ' count is aliased TotalNumberofEnquiry and summed per prodName in the outer
                ' query.
                ls_FromQuery = "SELECT Sum(TotalNumberofEnquiry) AS [Total Number of Enquiry],prodName FROM ( SELECT Count(EnquiryProduct.enqID) AS [TotalNumberofEnquiry], Product.prodName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                         "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"
                lo_ClsConditionBuilder.BaseQuery = ls_FromQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_FromQuery = lo_ClsConditionBuilder.GetQuery


                ' UNION ALL joins this half to the Team-based half that follows.
                ls_FromQuery = ls_FromQuery & " GROUP BY Product.prodName UNION ALL "

                lo_ClsConditionBuilder = New ClsConditionBuilder
                ls_ToQuery = " SELECT Count(EnquiryProduct.enqID) AS [TotalNumberofEnquiry], Product.prodName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                         "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"
                lo_ClsConditionBuilder.BaseQuery = ls_ToQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_ToQuery = lo_ClsConditionBuilder.GetQuery


                ' Closes derived table A and sums both halves per product name.
                ls_ToQuery = ls_ToQuery & " GROUP BY Product.prodName) AS A GROUP BY prodName"

                ls_SQL = ls_FromQuery & ls_ToQuery
            End If

            clsDataStore.Access.FillStatement(ls_SQL, prd_tbl)
            ' prd_tbl is bound and DataBind is called so the product count chart draws the new
            ' rows.
            If prd_tbl.Rows.Count > 0 Then
                Me.ultraProdCountChart.DataSource = prd_tbl
                Me.ultraProdCountChart.DataBind()

            Else
                Me.ultraProdCountChart.DataSource = Nothing
            End If


            ls_SQL = String.Empty
            ls_FromQuery = String.Empty
            ls_ToQuery = String.Empty

            If Me.wl_EmpID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder
                ' Fifth query feeds grdProductCount with Product Name, Count and a 0.0 placeholder
                ' for %.
                ls_SQL = "SELECT  Product.prodName AS [Product Name], Count(EnquiryProduct.enqID) AS [Count],0.0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                         "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE(Enquiry.empID = " & Me.wl_EmpID & ")"

                lo_ClsConditionBuilder.BaseQuery = ls_SQL
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = lo_ClsConditionBuilder.GetQuery

                ls_SQL = ls_SQL & " GROUP BY Product.prodName"
            ElseIf Me.wl_TeamID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder
                ' Team form: the outer SELECT renames ProductName to Product Name and Count1 to
                ' Count. The grid code below can then sum Count the same way as in the employee
                ' branch.
                ls_FromQuery = "SELECT ProductName AS [Product Name],Sum(Count1) AS [Count],0.0 AS [%] FROM ( SELECT  Product.prodName AS [ProductName], Count(EnquiryProduct.enqID) AS [Count1],0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                         "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"

                lo_ClsConditionBuilder.BaseQuery = ls_FromQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_FromQuery = lo_ClsConditionBuilder.GetQuery

                ls_FromQuery = ls_FromQuery & " GROUP BY Product.prodName UNION ALL "

                lo_ClsConditionBuilder = New ClsConditionBuilder
                ls_ToQuery = " SELECT  Product.prodName AS [ProductName], Count(EnquiryProduct.enqID) AS [Count1],0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                         "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"


                lo_ClsConditionBuilder.BaseQuery = ls_ToQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_ToQuery = lo_ClsConditionBuilder.GetQuery

                ls_ToQuery = ls_ToQuery & " GROUP BY Product.prodName) AS A GROUP BY ProductName"

                ls_SQL = ls_FromQuery & ls_ToQuery

            End If

            ' ar_tbl rows go to grdProductCount, whose percentages are worked out from the Count
            ' column the same way as grdSource's.
            clsDataStore.Access.FillStatement(ls_SQL, ar_tbl)
            If ar_tbl.Rows.Count > 0 Then
                Me.grdProductCount.DataSource = ar_tbl
                With grdProductCount
                    .Columns(0).Width = 200
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 80
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).Width = 54
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With

                ld_total = 0
                ' Total of the Count column, reset first so the previous grid's total is not
                ' reused.
                ld_total = ar_tbl.Compute("Sum(Count)", "")

                If ld_total <> 0 Then
                    For Each lrow_v As DataGridViewRow In grdProductCount.Rows
                        ' Example: counts 5, 3 and 2 total 10, so the % cells become 50, 30 and
                        ' 20.
                        lrow_v.Cells(2).Value = Math.Round(((lrow_v.Cells(1).Value / ld_total) * 100), 2)
                    Next
                End If
            Else
                Me.grdProductCount.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ls_FromQuery = String.Empty
            ls_ToQuery = String.Empty
            'Product Value
            If Me.wl_EmpID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder
                ' Sixth query: the sum of epAmount per product, for the product value pie. It uses
                ' only syntax common to both dialects, so there is no edition switch.
                ls_SQL = "SELECT  Sum(EnquiryProduct.epAmount) AS SumOfepAmount,Product.prodName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                         "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE (Enquiry.empID=" & Me.wl_EmpID & ")"
                lo_ClsConditionBuilder.BaseQuery = ls_SQL
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = lo_ClsConditionBuilder.GetQuery
                ls_SQL = ls_SQL & " GROUP BY Product.prodName"
            ElseIf Me.wl_TeamID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder
                ' Team form: each half sums amounts per product, and the outer query sums the two
                ' halves per ProductName. The outer sum column has no alias.
                ls_FromQuery = "SELECT Sum(sumofepAmount),ProductName FROM ( SELECT  Sum(EnquiryProduct.epAmount) AS SumOfepAmount,Product.prodName AS ProductName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                         "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"
                lo_ClsConditionBuilder.BaseQuery = ls_FromQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_FromQuery = lo_ClsConditionBuilder.GetQuery
                ls_FromQuery = ls_FromQuery & " GROUP BY Product.prodName UNION ALL "

                lo_ClsConditionBuilder = New ClsConditionBuilder
                ls_ToQuery = " SELECT  Sum(EnquiryProduct.epAmount) AS SumOfepAmount,Product.prodName AS ProductName FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                         "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"
                lo_ClsConditionBuilder.BaseQuery = ls_ToQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_ToQuery = lo_ClsConditionBuilder.GetQuery

                ls_ToQuery = ls_ToQuery & " GROUP BY Product.prodName) AS A GROUP BY ProductName"
                ls_SQL = ls_FromQuery & ls_ToQuery
            End If
            ' val_tbl feeds the product value pie chart.
            clsDataStore.Access.FillStatement(ls_SQL, val_tbl)

            ' The chart type is set to pie on every call, before binding, whatever the query
            ' returned.
            Me.ultraProductValueChart.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.PieChart

            If val_tbl.Rows.Count > 0 Then
                Me.ultraProductValueChart.DataSource = val_tbl
                Me.ultraProductValueChart.DataBind()
            Else
                Me.ultraProductValueChart.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ls_FromQuery = String.Empty
            ls_ToQuery = String.Empty
            'Value

            If Me.wl_EmpID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder
                ' Seventh query feeds grdProductValue with Product Name, the summed epAmount as
                ' Value, and a 0.0 placeholder for %.
                ls_SQL = "SELECT Product.prodName AS [Product Name], Sum(EnquiryProduct.epAmount) AS [Value], 0.0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                        "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE (Enquiry.empID=" & Me.wl_EmpID & ")"
                lo_ClsConditionBuilder.BaseQuery = ls_SQL
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = lo_ClsConditionBuilder.GetQuery
                ls_SQL = ls_SQL & " GROUP BY Product.prodName"
            ElseIf Me.wl_TeamID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder
                ' Team form: Value1 from each half is summed into Value by the outer query, and
                ' the inner [%] columns are dropped.
                ls_FromQuery = "SELECT ProductName AS [Product Name],Sum(value1) AS [Value],0.0 AS [%] FROM ( SELECT Product.prodName AS [ProductName], Sum(EnquiryProduct.epAmount) AS [Value1], 0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                        "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"
                lo_ClsConditionBuilder.BaseQuery = ls_FromQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_FromQuery = lo_ClsConditionBuilder.GetQuery
                ls_FromQuery = ls_FromQuery & " GROUP BY Product.prodName UNION ALL "

                lo_ClsConditionBuilder = New ClsConditionBuilder
                ls_ToQuery = " SELECT Product.prodName AS [ProductName], Sum(EnquiryProduct.epAmount) AS [Value1], 0 AS [%] FROM (EnquiryProduct LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID)  " & _
                        "LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"
                lo_ClsConditionBuilder.BaseQuery = ls_ToQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_ToQuery = lo_ClsConditionBuilder.GetQuery
                ls_ToQuery = ls_ToQuery & " GROUP BY Product.prodName) AS A GROUP BY ProductName"
                ls_SQL = ls_FromQuery & ls_ToQuery
            End If
            ' valgrd_tbl rows go to grdProductValue.
            clsDataStore.Access.FillStatement(ls_SQL, valgrd_tbl)

            If valgrd_tbl.Rows.Count > 0 Then
                Me.grdProductValue.DataSource = valgrd_tbl
                With grdProductValue
                    .Columns(0).Width = 200
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 80
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).Width = 54
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With

                ld_total = 0
                ' Percentages in this grid are shares of total amount, not of counts.
                ld_total = valgrd_tbl.Compute("Sum(Value)", "")

                If ld_total <> 0 Then
                    For Each lrow_v As DataGridViewRow In grdProductValue.Rows
                        ' Example: values 1500 and 4500 give a total of 6000, so the rows show 25
                        ' and 75.
                        lrow_v.Cells(2).Value = Math.Round(((lrow_v.Cells(1).Value / ld_total) * 100), 2)
                    Next
                End If
            Else
                Me.grdProductValue.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ls_FromQuery = String.Empty
            ls_ToQuery = String.Empty
            'region
            If wl_EmpID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder

                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ' Eighth query: counts per region for the region pie. The region name also
                        ' comes from usrChild, but through enqRegion_usrcID instead of the source
                        ' key, and a missing region shows as a blank name.
                        ls_SQL = "SELECT Count(Enquiry.enqID) AS CountOfenqID, iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE (Enquiry.empID=" & Me.wl_EmpID & ")"
                    Case Edition.Ultimate, Edition.Trial
                        ls_SQL = "SELECT Count(Enquiry.enqID) AS CountOfenqID, isnull(usrChild.usrcName,' ') FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE (Enquiry.empID=" & Me.wl_EmpID & ")"
                End Select

                lo_ClsConditionBuilder.BaseQuery = ls_SQL
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = lo_ClsConditionBuilder.GetQuery

                ls_SQL = ls_SQL & " GROUP BY usrChild.usrcName"

            ElseIf Me.wl_TeamID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder

                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ' Team form of the region count, summed per Region across the two union
                        ' halves.
                        ls_FromQuery = "SELECT Sum(CountOfenqID) AS [Count],Region FROM ( SELECT Count(Enquiry.enqID) AS CountOfenqID, iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Region] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"
                    Case Edition.Ultimate, Edition.Trial
                        ls_FromQuery = "SELECT Sum(CountOfenqID) AS [Count],Region FROM ( SELECT Count(Enquiry.enqID) AS CountOfenqID,isnull(usrChild.usrcName,' ') AS [Region] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"

                End Select

                lo_ClsConditionBuilder.BaseQuery = ls_FromQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_FromQuery = lo_ClsConditionBuilder.GetQuery
                ls_FromQuery = ls_FromQuery & " GROUP BY usrChild.usrcName UNION ALL "

                lo_ClsConditionBuilder = New ClsConditionBuilder
                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ls_ToQuery = " SELECT Count(Enquiry.enqID) AS CountOfenqID, iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Region] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"
                    Case Edition.Ultimate, Edition.Trial
                        ls_ToQuery = " SELECT Count(Enquiry.enqID) AS CountOfenqID,isnull(usrChild.usrcName,' ') AS [Region] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"
                End Select


                lo_ClsConditionBuilder.BaseQuery = ls_ToQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_ToQuery = lo_ClsConditionBuilder.GetQuery
                ' Closes A and groups by Region.
                ls_ToQuery = ls_ToQuery & " GROUP BY usrChild.usrcName) AS A GROUP BY Region"
                ls_SQL = ls_FromQuery & ls_ToQuery
            End If
            ' lr_tbl feeds the region pie chart.
            clsDataStore.Access.FillStatement(ls_SQL, lr_tbl)
            If lr_tbl.Rows.Count > 0 Then
                Me.ultraPieRegion.DataSource = lr_tbl
                Me.ultraPieRegion.DataBind()
            Else
                Me.ultraPieRegion.DataSource = Nothing
            End If

            ls_SQL = String.Empty
            ls_FromQuery = String.Empty
            ls_ToQuery = String.Empty
            If Me.wl_EmpID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder
                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ' Ninth query feeds grdRegion with the region name, the count aliased
                        ' Value, and a % placeholder. The name column has no alias in this branch.
                        ls_SQL = "SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName),Count(Enquiry.enqID) AS [Value],cdbl(0) AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE (Enquiry.empID=" & Me.wl_EmpID & ")"
                    Case Edition.Ultimate, Edition.Trial
                        ls_SQL = "SELECT isnull(usrChild.usrcName,' '),Count(Enquiry.enqID) AS [Value],0.0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID WHERE (Enquiry.empID=" & Me.wl_EmpID & ")"
                End Select

                lo_ClsConditionBuilder.BaseQuery = ls_SQL
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_SQL = lo_ClsConditionBuilder.GetQuery
                ls_SQL = ls_SQL & " GROUP BY usrChild.usrcName"
            ElseIf Me.wl_TeamID <> 0 Then
                lo_ClsConditionBuilder = New ClsConditionBuilder

                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ' Team form: the outer query sums CountOfenqID into Value per Region.
                        ' cdbl(0) or 0.0 keeps % floating-point in each dialect.
                        ls_FromQuery = "SELECT Region,Sum(CountOfenqID) AS [Value],cdbl(0) AS [%] FROM ( SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS Region,Count(Enquiry.enqID) AS CountOfenqID,0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"
                    Case Edition.Ultimate, Edition.Trial
                        ls_FromQuery = "SELECT Region,Sum(CountOfenqID) AS [Value],0.0 AS [%] FROM ( SELECT isnull(usrChild.usrcName,' ') AS Region,Count(Enquiry.enqID) AS CountOfenqID,0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID " & _
                        "WHERE Enquiry.empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & Me.wl_TeamID & ")"
                End Select


                lo_ClsConditionBuilder.BaseQuery = ls_FromQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_FromQuery = lo_ClsConditionBuilder.GetQuery
                ls_FromQuery = ls_FromQuery & " GROUP BY usrChild.usrcName UNION ALL "

                lo_ClsConditionBuilder = New ClsConditionBuilder
                Select Case lg_Edition
                    Case Edition.Standard, Edition.Professional, Edition.Enterprise, Edition.Elite
                        ls_ToQuery = " SELECT iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS Region,Count(Enquiry.enqID) AS CountOfenqID,0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID " & _
                       "WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"
                    Case Edition.Ultimate, Edition.Trial
                        ls_ToQuery = " SELECT isnull(usrChild.usrcName,' ') AS Region,Count(Enquiry.enqID) AS CountOfenqID,0 AS [%] FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID " & _
                       "WHERE Enquiry.empID IN(SELECT empID FROM Team WHERE TID  =" & Me.wl_TeamID & ")"
                End Select


                lo_ClsConditionBuilder.BaseQuery = ls_ToQuery
                lo_ClsConditionBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, _
                                                dtpFromDate.Value, dtpToDate.Value, True)
                ls_ToQuery = lo_ClsConditionBuilder.GetQuery
                ' Closes A and groups by Region, giving one row per region.
                ls_ToQuery = ls_ToQuery & " GROUP BY usrChild.usrcName) AS A GROUP BY Region"
                ls_SQL = ls_FromQuery & ls_ToQuery
            End If
            ' rgngrd_tbl rows go to grdRegion.
            clsDataStore.Access.FillStatement(ls_SQL, rgngrd_tbl)

            If rgngrd_tbl.Rows.Count > 0 Then
                Me.grdRegion.DataSource = rgngrd_tbl
                ld_total = 0

                ' CDbl converts the Object returned by Compute. Value holds region counts, so
                ' these percentages are shares of enquiries.
                ld_total = CDbl(rgngrd_tbl.Compute("Sum(Value)", ""))
                For Each lrow_v As DataGridViewRow In grdRegion.Rows
                    ' Same share formula as the other grids. Example: counts 2, 2 and 4 total 8,
                    ' giving 25, 25 and 50.
                    lrow_v.Cells(2).Value = Math.Round(((lrow_v.Cells(1).Value / ld_total) * 100), 2)
                Next
                With grdRegion
                    ' Styling comes after the percentages here; it touches only widths and
                    ' alignment, so the order does not change the values.
                    .Columns(0).Width = 200
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(1).Width = 80
                    .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns(2).Width = 54
                    .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With
            Else
                Me.grdRegion.DataSource = Nothing
            End If

            ' Clears the shared ls_SQL once all nine queries have run.
            ls_SQL = Nothing

        Catch ex As Exception
            ' A failure in any query or binding is shown in a critical message box and ends the
            ' refresh at that point.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")

            ' Drops the local table references. Assigning Nothing to the Double ld_total sets it
            ' to 0.
            svr_tbl = Nothing
            src_tbl = Nothing
            prv_tbl = Nothing
            prd_tbl = Nothing
            ar_tbl = Nothing
            val_tbl = Nothing
            valgrd_tbl = Nothing
            rgngrd_tbl = Nothing
            lr_tbl = Nothing
            ld_total = Nothing
        End Try
    End Sub


End Class
