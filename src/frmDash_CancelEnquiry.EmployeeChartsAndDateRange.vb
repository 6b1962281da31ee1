' Builds a dashboard of cancelled enquiries (status 3) for one employee over the date range held
' by two date pickers. It shows a per-date count chart and three pie charts, each with a matching
' grid, for cancel reasons, product counts and product amounts. The range comes either from a
' preset chosen in cboDateRange, which rewrites both pickers and then refreshes, or from the
' pickers as they stand when btnShow is clicked. Both refresh paths load employee data when
' wl_EmpID is non-zero and team data when wl_TeamID is non-zero. lg_Edition picks between two SQL
' dialects, and each query is assembled in the shared ls_SQL field from a base statement, a date
' condition added through ClsConditionBuilder and a trailing GROUP BY.
Partial Public Class frmDash_CancelEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variable Declaration"
#End Region

#Region "Control Function"

    ''' <summary>
    ''' The body assigns no result, so the function returns Boolean's default, False.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Runs four queries in sequence, each filtered to status 3, the employee in wl_EmpID and the
    ''' picker range. Each result is bound to its chart, and to its grid where there is one; an
    ''' empty result unbinds those controls instead.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim dt_Show As DataTable = New DataTable
        Dim dt_ReasonCount As DataTable = New DataTable
        Dim dt_ProductCount As DataTable = New DataTable
        Dim dt_ProductValue As DataTable = New DataTable
        Dim ld_Total As Double = 0
        Dim obj_SearchCriteria As ClsConditionBuilder = New ClsConditionBuilder

        ' ls_FromDate and ls_ToDate receive the range as year/month/day text, while the queries in
        ' this method pass the picker values straight to the condition builder.
        ls_FromDate = Format(dtpFromDate.Value, "yyyy/MM/dd")
        ls_ToDate = Format(dtpToDate.Value, "yyyy/MM/dd")

        Try
            ' Editions 1, 2, 3 and 6 get the dialect that uses format(), iif and cdbl; editions 4
            ' and 7 get the one that uses convert, two-argument isnull and cast.
            Select Case lg_Edition
                Case 1, 2, 3, 6

                    '-------------------------------------------
                    'Cancel Chart
                    '-------------------------------------------
                    ls_SQL = "SELECT Count(Enquiry.enqID) AS [Enquiry], format(Enquiry.enqStatusDate,'dd-MMM-yyyy') AS [Date] FROM(Enquiry) WHERE Enquiry.enqStatus_syscID = 3 And Enquiry.empID = " & wl_EmpID

                Case 4, 7
                    ' Style 103 of convert renders the date as day/month/year, the counterpart of
                    ' the dd-MMM-yyyy label in the other dialect.
                    ls_SQL = "SELECT Count(Enquiry.enqID) AS [Enquiry], convert(varchar,Enquiry.enqStatusDate,103) AS [Date] FROM Enquiry WHERE Enquiry.enqStatus_syscID = 3 And Enquiry.empID = " & wl_EmpID
            End Select

            ' The base query already ends in a WHERE clause with the status and employee filters;
            ' the builder adds a date Between condition on enqStatusDate from the two picker
            ' values, and GetQuery returns the combined text.
            obj_SearchCriteria.BaseQuery = ls_SQL
            obj_SearchCriteria.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL = obj_SearchCriteria.GetQuery
            ' GROUP BY is appended only after GetQuery so that it follows every condition in the
            ' WHERE clause; grouping on enqStatusDate gives one row per distinct stored status
            ' date.
            ls_SQL = ls_SQL & " GROUP BY Enquiry.enqStatusDate,Enquiry.EmpID"

            Call clsDataStore.Access.FillStatement(ls_SQL, dt_Show)
            If dt_Show.Rows.Count > 0 Then
                ultraCancelEnquiryChart.DataSource = dt_Show
                ultraCancelEnquiryChart.DataBind()
                ' The Y axis is fixed from zero to one above the largest daily count, so the
                ' tallest bar never touches the top; a maximum of 4 enquiries gives an axis from 0
                ' to 5.
                ultraCancelEnquiryChart.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                ultraCancelEnquiryChart.Axis.Y.RangeMax = dt_Show.Compute("Max(Enquiry)", "") + 1
                ultraCancelEnquiryChart.Axis.Y.RangeMin = 0
                ultraCancelEnquiryChart.Axis.X.ScrollScale.Visible = True
                ultraCancelEnquiryChart.Axis.Y.ScrollScale.Visible = True

            Else
                ultraCancelEnquiryChart.DataSource = Nothing
            End If

            '-------------------------------------------
            'Reason Chart
            '-------------------------------------------
            ls_SQL = String.Empty
            ' A fresh builder is used for each query so that each one starts with only its own
            ' date condition.
            obj_SearchCriteria = New ClsConditionBuilder

            Select Case lg_Edition
                Case 1, 2, 3, 6

                    ' The RIGHT JOIN onto usrChild supplies the reason name, and a missing name
                    ' becomes a single space. The % column starts at 0 as a placeholder that the
                    ' grid loop fills in after binding.
                    ls_SQL = "SELECT  iif(isnull(usrChild.usrcName)=true,' ',usrChild.usrcName) AS [Reason],Count(Enquiry.enqID) AS [Enquiry],cdbl(0) AS [%] FROM Enquiry RIGHT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 3 And Enquiry.empID = " & wl_EmpID

                Case 4, 7
                    ls_SQL = "SELECT isnull(usrChild.usrcName,' ') AS [Reason],Count(Enquiry.enqID) AS [Enquiry],cast(0 as float) AS [%] FROM Enquiry RIGHT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID WHERE Enquiry.enqStatus_syscID = 3 And Enquiry.empID = " & wl_EmpID

            End Select


            obj_SearchCriteria.BaseQuery = ls_SQL
            obj_SearchCriteria.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL = obj_SearchCriteria.GetQuery
            ' The extra AND drops enquiries whose reason id is 0, and it is appended after
            ' GetQuery so it joins the builder's WHERE conditions ahead of the GROUP BY.
            ls_SQL = ls_SQL & " AND Enquiry.enqReason_usrcID <> 0" & " GROUP BY usrChild.usrcName"

            Call clsDataStore.Access.FillStatement(ls_SQL, dt_ReasonCount)
            If dt_ReasonCount.Rows.Count > 0 Then
                ultraPieReasonChart.DataSource = dt_ReasonCount
                ultraPieReasonChart.DataBind()

                ' The percentage loop relies on the column order Reason, Enquiry, %: cell 1 holds
                ' the count and cell 2 receives the share. Binding must come first, because the
                ' grid has no rows to write into before it.
                grdCancelReason.DataSource = dt_ReasonCount
                Call wp_AddTableStyles_Reason()


                ld_Total = 0
                ' Sum(Enquiry) totals the counts across all reasons, and the loop runs only when
                ' that total is non-zero, so no division by zero occurs.
                ld_Total = dt_ReasonCount.Compute("Sum(Enquiry)", "")

                If ld_Total <> 0 Then
                    For Each _row As DataGridViewRow In grdCancelReason.Rows
                        ' Each share is the row's count over the total, times 100, rounded to two
                        ' places; counts of 3 and 1 give a total of 4 and shares of 75 and 25.
                        _row.Cells(2).Value = Math.Round(((_row.Cells(1).Value / ld_Total) * 100), 2)
                    Next
                End If

            Else
                grdCancelReason.DataSource = Nothing
                ultraPieReasonChart.DataSource = Nothing
            End If

            '-------------------------------------------
            'Product Count Chart
            '-------------------------------------------
            ls_SQL = String.Empty
            obj_SearchCriteria = New ClsConditionBuilder
            ' Every EnquiryProduct row of a cancelled enquiry counts once, so an enquiry with two
            ' products adds one to each product's count; % is a 0.0 placeholder filled per grid
            ' row below.
            ls_SQL = "SELECT  Product.prodName AS [Product Name],count(Enquiry.enqID) AS [Count],0.0 AS [%] FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 3 And Enquiry.empID = " & wl_EmpID
            obj_SearchCriteria.BaseQuery = ls_SQL
            obj_SearchCriteria.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL = obj_SearchCriteria.GetQuery
            ls_SQL = ls_SQL & " GROUP BY Product.prodName"


            Call clsDataStore.Access.FillStatement(ls_SQL, dt_ProductCount)
            If dt_ProductCount.Rows.Count > 0 Then
                ultraPieProductChart.DataSource = dt_ProductCount
                ultraPieProductChart.DataBind()

                grdCancelProduct.DataSource = dt_ProductCount
                Call wp_AddTableStyles_ProductCount()


                ld_Total = 0
                ' Sum(Count) here adds up the column aliased as Count, not an aggregate of the
                ' same name.
                ld_Total = dt_ProductCount.Compute("Sum(Count)", "")

                For Each _row As DataGridViewRow In grdCancelProduct.Rows
                    ' Product counts of 2, 2 and 1 give a total of 5 and shares of 40, 40 and 20.
                    _row.Cells(2).Value = Math.Round(((_row.Cells(1).Value / ld_Total) * 100), 2)
                Next
            Else
                ultraPieProductChart.DataSource = Nothing
                grdCancelProduct.DataSource = Nothing
            End If

            '-------------------------------------------
            'Product Product Value Chart
            '-------------------------------------------
            ls_SQL = String.Empty
            obj_SearchCriteria = New ClsConditionBuilder
            ' Same shape as the product count query, but [Count] holds the summed epAmount per
            ' product, so the grid layout and percentage loop can treat both tables alike.
            ls_SQL = "SELECT  Product.prodName AS [Product Name],Sum(EnquiryProduct.epAmount) AS [Count],0.0 AS [%] FROM (Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID WHERE Enquiry.enqStatus_syscID = 3 And Enquiry.empID = " & wl_EmpID
            obj_SearchCriteria.BaseQuery = ls_SQL
            obj_SearchCriteria.Add("Enquiry.enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, dtpToDate.Value, True)
            ls_SQL = obj_SearchCriteria.GetQuery
            ls_SQL = ls_SQL & " GROUP BY Product.prodName"


            Call clsDataStore.Access.FillStatement(ls_SQL, dt_ProductValue)
            If dt_ProductValue.Rows.Count > 0 Then
                ultraPieProductValue.DataSource = dt_ProductValue
                ultraPieProductValue.DataBind()

                grdProductValue.DataSource = dt_ProductValue
                Call wp_AddTableStyles_ProductValue()


                ld_Total = 0
                ' Compute yields DBNull when there is no non-null amount to add; the total then
                ' stays 0, and the guard below leaves the % column at its placeholder.
                If Not IsDBNull(dt_ProductValue.Compute("Sum(Count)", "")) Then ld_Total = dt_ProductValue.Compute("Sum(Count)", "")

                If ld_Total <> 0 Then
                    For Each _row As DataGridViewRow In grdProductValue.Rows
                        _row.Cells(2).Value = Math.Round(((_row.Cells(1).Value / ld_Total) * 100), 2)
                    Next
                End If
            Else
                ultraPieProductValue.DataSource = Nothing
                grdProductValue.DataSource = Nothing
            End If
        Catch ex As Exception
            ' Any failure above ends the whole fill, so the charts after the failing query keep
            ' whatever they showed before.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
    ''' <summary>
    ''' Looks up the employee's name by wl_EmpID and shows it in lblEmpName with an "Employee : "
    ''' prefix.
    ''' </summary>
    Private Sub wp_FillEmployeeName()
        Dim ls_EmpName As String
        Dim _SQL As String

        Try

            _SQL = "SELECT empName FROM Employee WHERE empID =" & wl_EmpID
            ls_EmpName = clsDataStore.Access.GetSingleValue(_SQL)
            lblEmpName.Text = "Employee : " & ls_EmpName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Writes to the same lblEmpName as the employee lookup; the refresh handlers call this one
    ''' later, so when both ids are set the team caption is the one that stays.
    ''' </summary>
    Private Sub wp_FillTeamName()
        Dim ls_TeamName As String
        Dim _SQL As String

        Try

            _SQL = "SELECT tName FROM Team WHERE tID =" & wl_TeamID
            ls_TeamName = clsDataStore.Access.GetSingleValue(_SQL)
            lblEmpName.Text = "Team : " & ls_TeamName

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Turns a preset name into from and to dates on the two pickers, then refreshes with the same
    ''' calls as btnShow. Text that matches no preset leaves the pickers unchanged and still
    ''' refreshes.
    ''' </summary>
    Private Sub cboDateRange_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDateRange.SelectionChangeCommitted
        Dim ls_CurrentDate As String
        Dim ld_CurrentDate As Date
        Dim ls_Month As String
        Dim ls_FirstDate As String
        Dim ld_MonthFirstDate As DateTime
        Dim ld_FromDate As DateTime
        Dim ld_ToDate As DateTime
        Dim li_DayOfWeek As Integer
        Dim li_Negative As Integer

        Me.Cursor = Cursors.WaitCursor

        Try
            ls_CurrentDate = ""
            ls_FirstDate = ""
            li_Negative = 0
            li_DayOfWeek = 0

            ls_Month = cboDateRange.Text


            Select Case ls_Month
                Case "This Week"
                    ls_Month = cboDateRange.Text
                    ls_CurrentDate = Now.Date
                    ld_CurrentDate = Now.Date
                    li_DayOfWeek = Now.DayOfWeek

                    ' On a Monday the week so far is just today.
                    If ld_CurrentDate.DayOfWeek = DayOfWeek.Monday Then
                        dtpFromDate.Value = ld_CurrentDate
                        dtpToDate.Value = CStr(ls_CurrentDate)
                    Else
                        ' DayOfWeek numbers Sunday as 0; remapping it to 7 gives the loop enough
                        ' steps to walk back six days to Monday.
                        If li_DayOfWeek = 0 Then
                            li_DayOfWeek = 7
                        End If


                        li_Negative = li_DayOfWeek

                        ' Steps back one day at a time until it reaches Monday; on a Thursday (4)
                        ' the third step lands on Monday, so the range is Monday to Thursday.
                        While (li_Negative >= 1)
                            ld_CurrentDate = ld_CurrentDate.AddDays(-1)
                            If ld_CurrentDate.DayOfWeek = DayOfWeek.Monday Then
                                dtpFromDate.Value = ld_CurrentDate
                                dtpToDate.Value = CStr(ls_CurrentDate)
                                Exit While
                            Else
                                li_Negative = li_Negative - 1
                            End If

                        End While

                    End If

                Case "Last Week"
                    ' Subtracting DayOfWeek lands on the latest Sunday; on a Sunday a full week
                    ' is subtracted. Example: Wednesday the 10th gives Sunday the 7th, and the from date
                    ' is Monday the 1st.
                    ld_ToDate = Now.Date.AddDays(-If(Now.DayOfWeek = DayOfWeek.Sunday, 7, CInt(Now.DayOfWeek)))
                    ld_FromDate = ld_ToDate.AddDays(-6)

                    dtpFromDate.Value = ld_FromDate
                    dtpToDate.Value = ld_ToDate

                Case "This Month"
                    ' The first of the month is built from its parts, so it does not depend on the
                    ' culture's date order.
                    ld_MonthFirstDate = New Date(Now.Year, Now.Month, 1)
                    ls_CurrentDate = CStr(Now.Date)

                    dtpFromDate.Value = ld_MonthFirstDate
                    dtpToDate.Value = CStr(ls_CurrentDate)

                Case "Last Month"
                    ' Only the year and month of the shifted date are used; on 15 January this
                    ' gives 1 to 31 December of the previous year.
                    ld_CurrentDate = Now.Date.AddMonths(-1)

                    dtpFromDate.Value = New Date(ld_CurrentDate.Year, ld_CurrentDate.Month, 1)

                    ' DaysInMonth supplies the last day, which covers 28-, 29-, 30- and 31-day
                    ' months, leap years included.
                    dtpToDate.Value = New Date(ld_CurrentDate.Year, ld_CurrentDate.Month, Date.DaysInMonth(ld_CurrentDate.Year, ld_CurrentDate.Month))

                ' From and to are both today, so the query covers a single day.
                Case "Today"

                    ls_CurrentDate = CStr(Now.Date)
                    ld_CurrentDate = CDate(ls_CurrentDate)
                    ls_FirstDate = ls_CurrentDate

                    dtpFromDate.Value = ld_CurrentDate
                    dtpToDate.Value = CStr(ls_FirstDate)

                ' The date goes to a string and back through CStr and CDate, both of which use the
                ' current culture's date format; both pickers end on the same day.
                Case "Yesterday"

                    ls_CurrentDate = CStr(Now.Date)
                    ld_CurrentDate = CDate(ls_CurrentDate)
                    ls_CurrentDate = CStr(ld_CurrentDate.AddDays(-1))
                    ld_CurrentDate = CDate(ls_CurrentDate)

                    ls_FirstDate = ls_CurrentDate

                    dtpFromDate.Value = ld_CurrentDate
                    dtpToDate.Value = CStr(ls_FirstDate)

                ' The start is seven days before today and the end is today; on the 10th the range
                ' is the 3rd to the 10th.
                Case "Last 7 Days"

                    ls_CurrentDate = CStr(Now.Date)
                    ld_CurrentDate = CDate(ls_CurrentDate)
                    ls_CurrentDate = CStr(ld_CurrentDate.AddDays(-7))
                    ld_CurrentDate = CDate(ls_CurrentDate)

                    ls_CurrentDate = CStr(Now.Date)

                    dtpFromDate.Value = ld_CurrentDate
                    dtpToDate.Value = CStr(ls_CurrentDate)

                ' Same steps as Last 7 Days with a 30-day offset; on 31 March the start is 1
                ' March.
                Case "Last 30 Days"

                    ls_CurrentDate = CStr(Now.Date)
                    ld_CurrentDate = CDate(ls_CurrentDate)
                    ls_CurrentDate = CStr(ld_CurrentDate.AddDays(-30))
                    ld_CurrentDate = CDate(ls_CurrentDate)

                    ls_CurrentDate = CStr(Now.Date)

                    dtpFromDate.Value = ld_CurrentDate
                    dtpToDate.Value = CStr(ls_CurrentDate)

            End Select
            ' The inner handler reports refresh errors itself, so the outer Catch sees only
            ' failures from setting the dates.
            Try
                ' Employee data and name load only for a non-zero wl_EmpID, and team name and data
                ' only for a non-zero wl_TeamID; when both are set, both load in that order.
                If wl_EmpID <> 0 Then
                    Call Me.wp_Fill()
                    Call wp_FillEmployeeName()

                End If
                If wl_TeamID <> 0 Then
                    Call wp_FillTeamName()
                    Call wp_FillTeamData()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        ' This line is reached after either Catch, so the arrow cursor returns even when a step
        ' fails.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Refreshes with whatever dates the pickers currently hold, without applying a preset.
    ''' </summary>
    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            ' Same id checks and call order as the preset handler.
            If wl_EmpID <> 0 Then
                Call Me.wp_Fill()
                Call wp_FillEmployeeName()

            End If
            If wl_TeamID <> 0 Then
                Call wp_FillTeamName()
                Call wp_FillTeamData()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Raised by the chart when its bound data cannot be plotted; it replaces the chart with a
    ''' centred, dark-gray "Data Not Available." label.
    ''' </summary>
    Private Sub ultraPieProductChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraPieProductChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        ' Turning best fit off keeps the fixed 12-point bold font instead of letting the chart
        ' rescale the text.
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    ''' <summary>
    ''' Same message and styling as the product count chart, applied to the product value chart.
    ''' </summary>
    Private Sub ultraPieProductValue_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraPieProductValue.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    ''' <summary>
    ''' Same message and styling as the pie charts, applied to the per-date cancellation chart.
    ''' </summary>
    Private Sub ultraCancelEnquiryChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraCancelEnquiryChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    ''' <summary>
    ''' Same message and styling as the other charts, applied to the reason pie chart.
    ''' </summary>
    Private Sub ultraPieReasonChart_InvalidDataReceived(ByVal sender As Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ultraPieReasonChart.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

End Class
