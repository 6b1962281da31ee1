' Runs and displays one management report, chosen by the tag of the node selected in tvMIS. Tags
' starting with M cover the enquiries of the employee in ObjectForm.gl_EmpID. Tags starting with O
' cover all enquiries, with an optional employee filter. Tags starting with T cover employees in
' teams whose Team.empID is that employee. Each case builds a base SELECT, lets
' ClsConditionBuilder add date, status, team and employee filters from the form's controls, then
' appends a GROUP BY. It fills two tables from the same SQL: odt_Table feeds a chart, and l_dt
' feeds the grid, where percentages and a bold Total row are added.
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System.IO.File
Imports System.ComponentModel.ComponentResourceManager


Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Datamember"

    ''' <summary>
    ''' Reads only the form's current control state: the selected tree node, both date pickers,
    ''' cboStatus, cboEmployee and cboTeam. It writes grdMIS, lblDisplay, lblCount, txtCount and
    ''' whichever chart the case uses. The date reports (tags ending in 3 or 4) bind ucLine and
    ''' never touch ucMIS. Every other report binds ucMIS and hides ucLine. A tag matched by no case
    ''' leaves all controls as they were, although odt_Table has already been replaced by an empty
    ''' table.
    ''' </summary>
    Private Sub wp_SetQuery()

        ' Only the ShortDatePattern of the current culture is used. It rewrites the dates shown by
        ' the date reports.
        Dim l_DTFI As System.Globalization.DateTimeFormatInfo = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat()
        Dim l_SQL As String = ""
        ' l_int_RowCnt receives the grid index of the appended Total row. l_int_GrandTotal is a
        ' Long, so any sum assigned to it is converted to a whole number. That conversion only
        ' changes the value reports, whose sums can have fractions.
        Dim l_int_RowCnt, l_int_GrandTotal As Long
        ' A new builder is created on each call, so conditions added in one run never reach the
        ' next. Only one case runs per call, so every Add below goes to the same report's query.
        Dim l_CondBuilder As New ClsConditionBuilder
        ' Set only by the document-type cases. They need the conditions as separate text so they
        ' can repeat them in three unioned SELECT statements.
        Dim l_str_Condition As String

        ' Read once per call. Every Date-column loop in the date reports formats with this same
        ' pattern.
        Dim l_date_format As String = l_DTFI.ShortDatePattern

        ' Every failure from here on lands in the single Catch at the end. That includes an SQL
        ' error raised by FillStatement, a failed date conversion and a missing tree selection.
        ' The Catch only shows the message, so controls keep whatever state they had reached when
        ' the exception was thrown.
        Try

            ' query1 and query2 hold the attachment and FTP SELECTs of the document-type reports.
            ' query3 holds the selected node's tag that picks the case.
            Dim query1, query2, query3 As String

            ' odt_Table is a form-level table. Replacing it here means a chart never sees rows
            ' left from the previous report. After the call it still holds the rows of the last
            ' chart drawn.
            odt_Table = New DataTable
            ' l_dt is the grid's own copy of the results. Percentages and the Total row are
            ' written only into this table, so the chart's table is never changed by them.
            Dim l_dt As New DataTable
            ' One cell style is shared by all cases. It is applied only to the Total row at the
            ' bottom of the grid.
            Dim l_dc As DataGridViewCellStyle = New DataGridViewCellStyle
            Dim l_dr As DataRow
            With l_dc

                ' The font is built from the grid's own font with Bold added. The Total row
                ' therefore differs from the other rows only in weight.
                .Font = New Font(grdMIS.Font, FontStyle.Bold)

            End With

            ' Tag is an Object and is converted to String on assignment. If no node is selected,
            ' SelectedNode is Nothing and this line throws. The Catch then reports the error
            ' before any control has been changed.
            query3 = tvMIS.SelectedNode.Tag
            ' There is no Case Else. A tag other than M1–M9, O1–O9 or T1–T9 runs no query and
            ' changes no display.
            Select Case query3
                ' M1 counts the employee's enquiries per source name. The LEFT JOIN to usrChild
                ' keeps enquiries whose enqSource_usrcID matches no usrChild row. Those enquiries
                ' form a single group with a null name.
                Case "M1"

                    ' The M, O and T variants of each report share the same title text. The title
                    ' alone does not show which scope is active.
                    lblDisplay.Text = "Source of enquiry"
                    ' The constant 0.01 AS [%] exists only to create a third column. The
                    ' percentage loop below overwrites every value in it. The base ends with the
                    ' employee WHERE clause and is handed to the builder as its starting query.
                    l_SQL = "SELECT usrChild.usrcName AS [Source],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID  " & _
                            "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & ""


                    ' BaseQuery is set before any Add. GetQuery further down returns this base
                    ' together with every condition added in between.
                    l_CondBuilder.BaseQuery = l_SQL
                    ' Dates are filtered only while both pickers are enabled. If either picker is
                    ' disabled, no date condition is added, whatever their check boxes show.
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        ' From-date only: the condition passes dtpFromDate.Value itself, time of
                        ' day included. The two-date case below passes .Date instead.
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        ' Both boxes checked: a Between on the two dates with their time parts
                        ' removed through .Date.
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        ' To-date only: a LesserThanEquals on dtpToDate.Value, time of day
                        ' included. With neither box checked, the three tests add nothing and no
                        ' date condition is applied.
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If

                    ' A SelectedValue of 0 adds no status condition. Any other value must equal
                    ' enqStatus_syscID.
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    ' The "Open" entry is recognised by its text and adds a condition requiring
                    ' status id 0. This test runs independently of the SelectedValue test above,
                    ' so both conditions can be added in the same run.
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    ' The finished query replaces l_SQL. The GROUP BY can only be appended after
                    ' this point, because every condition must come before it in the statement.
                    l_SQL = l_CondBuilder.GetQuery()

                    ' One result row per source name, holding the number of matching enquiries.
                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    ' The same SQL fills odt_Table here and l_dt on the next line. The two fills
                    ' give two independent tables, so later edits to the grid's table never reach
                    ' the chart.
                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    ' The grid is bound before the percentage loop, because the loop writes
                    ' through the grid's rows into l_dt.
                    grdMIS.DataSource = l_dt

                    ' Tests the chart table. l_dt came from the same statement, so it holds the
                    ' same rows.
                    If odt_Table.Rows.Count > 0 Then
                        ' The line chart and the count label and box are used only by the date and
                        ' product reports, so this report hides them.
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' Sums the Count column of odt_Table. That table never receives a Total
                        ' row, so the sum covers query rows only.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ' ucMIS draws the per-source counts straight from odt_Table.
                        ucMIS.DataSource = odt_Table
                        ' A zero total would make every percentage a division by zero. When the
                        ' counts sum to 0, chart and grid are cleared instead.
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                ' Cell 1 is Count and cell 2 is %, so the column order of the
                                ' SELECT matters. For example, counts of 3, 5 and 4 give a total
                                ' of 12 and shares of 25, 41.67 and 33.33.
                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            ' The Total row is built after the loop, so the loop never gives it a
                            ' share of its own. Compute runs before Rows.Add, so the sum excludes
                            ' the new row.
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Source") = "Total"
                            ' The Total row's share is fixed at 100 rather than taken from the
                            ' rounded shares. Those shares can add up to slightly more or less
                            ' than 100.
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            ' After Rows.Add the grid shows one more row. RowCount - 1 is used as
                            ' the index of that Total row.
                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            ' Only the Total row gets the bold style. The other rows keep the
                            ' grid's default style.
                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ' Zero total: both chart and grid are unbound, and the chart shows its
                            ' empty text.
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ' No rows: the same clearing as for a zero total. The line chart and count
                        ' controls are hidden too, which the other branch had already done.
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                ' M2 follows M1 step for step but counts the employee's enquiries per region
                ' through enqRegion_usrcID. Only the grouping column and its caption differ.
                Case "M2"

                    lblDisplay.Text = "Region wise enquiry"
                    ' Region names come from usrChild. An enquiry with no matching region joins to
                    ' null and is counted in a null-named group.
                    l_SQL = "SELECT usrChild.usrcName AS [Region],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM Enquiry  LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID   " & _
                            "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & ""


                    l_CondBuilder.BaseQuery = l_SQL
                    ' The same date rules as M1 apply: a condition is added only while both
                    ' pickers are enabled, and the one-sided bounds keep the time of day.
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    ' A status chosen by value and the "Open" text test both filter the enquiry's
                    ' own enqStatus_syscID.
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()

                    ' One row per region name. The name column is captioned Region, and the Total
                    ' row writes into it below.
                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    ' Chart table and grid table are filled separately from the same statement,
                    ' exactly as in M1.
                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' For example, regions with 10 and 30 enquiries give a total of 40 and
                        ' shares of 25 and 75.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table

                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            ' The Total row's Count is summed from l_dt before the row is added,
                            ' and its Region cell holds the text "Total".
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Region") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                    'Enquiry Received (Count)
                Case "M3"

                    ' The date reports list one row per enquiry date with the number of enquiries
                    ' on it. They draw the rows as a line in ucLine rather than in ucMIS.
                    lblDisplay.Text = "Enquiry Received (Count)"
                    ' The Date column comes from ClsFieldParser.FormatDateField applied to
                    ' Enquiry.enqDate. The loops below pass each value through CDate, so whatever
                    ' it returns must convert to a date or the Catch fires. No % column is
                    ' selected, because daily shares are not shown.
                    l_SQL = "SELECT " & ClsFieldParser.FormatDateField("Enquiry.enqDate", ClsFieldParser.dateformat.yyyyMMdd, "/") & " AS [Date],COUNT(Enquiry.enqID) AS [Count] " & _
                            " FROM Enquiry " & _
                            "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & ""

                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    l_SQL = l_CondBuilder.GetQuery()

                    ' Enquiry.empID is fixed by the WHERE clause, so grouping by it as well does
                    ' not split any date. Each row stands for one enqDate value.
                    l_SQL = l_SQL & " GROUP BY Enquiry.enqDate,Enquiry.empID"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    ' Rewrites each Date value of the grid's table in the culture's short date
                    ' pattern. The value is read, converted and written back on the same row.
                    For Each l_drow As DataRow In l_dt.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next
                    ' odt_Table was filled separately, so its dates need the same rewrite before
                    ' they become the chart's labels.
                    For Each l_drow As DataRow In odt_Table.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next

                    ' Bound after both loops, so the grid shows the rewritten dates.
                    grdMIS.DataSource = l_dt
                    ' The date reports test l_dt. Its rows match odt_Table's because both came
                    ' from the same statement.
                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = True
                        ' The sum of the daily counts is shown in txtCount under the caption
                        ' "Count". For example, days with 2, 5 and 1 enquiries give 8.
                        l_int_GrandTotal = l_dt.Compute("SUM(Count)", "")
                        lblCount.Text = "Count"
                        txtCount.Text = l_int_GrandTotal
                        ' DataSource is set first and DataBind is called second, so the chart
                        ' reads the newly filled table.
                        ucLine.DataSource = odt_Table
                        ucLine.DataBind()

                        ' A custom range makes the chart use the RangeMin and RangeMax set below
                        ' instead of its own scaling.
                        ucLine.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                        ' A tick at every 1 suits whole-number counts. The value reports compute
                        ' their interval instead.
                        ucLine.Axis.Y.TickmarkInterval = 1

                        ' With a single day, the axis runs from half to double its count, so the
                        ' lone point sits inside the axis. For example, a count of 6 gives an axis
                        ' from 3 to 12.
                        If l_dt.Rows.Count = 1 Then

                            ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Count)", "") / 2
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Count)", "") * 2
                        Else
                            ' With two or more rows, the axis runs from the smallest to the
                            ' largest daily count, or from 0 when every count is the same.
                            If l_dt.Compute("MIN(Count)", "") <> l_dt.Compute("MAX(Count)", "") Then
                                ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Count)", "")
                            Else
                                ucLine.Axis.Y.RangeMin = 0
                            End If
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Count)", "")
                        End If

                        ' Row and column roles of the bound data are swapped. The X axis also gets
                        ' a visible scroll scale. Both settings are applied after DataBind.
                        ucLine.Data.SwapRowsAndColumns = True
                        ucLine.Axis.X.ScrollScale.Visible = True


                        ' Added after the chart is bound. The Total row goes only into l_dt, so
                        ' the line never plots it.
                        l_dr = l_dt.NewRow
                        l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                        ' The Total row labels its Date cell "Total". It has no percentage,
                        ' because date reports have no % column.
                        l_dr.Item("Date") = "Total"
                        l_dt.Rows.Add(l_dr)


                        ' The row index is taken after Rows.Add, so it points at the Total row
                        ' just appended.
                        l_int_RowCnt = Me.grdMIS.RowCount - 1

                        grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc

                    Else
                        ' No rows: the line chart is unbound and shows its empty text, and the
                        ' count controls are hidden. ucLine.Visible itself is left unchanged here.
                        ucLine.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucLine.EmptyChartText = "Data not available"
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                    'Enquiry Received (Value)
                Case "M4"

                    ' M4 matches M3 but sums Enquiry.enqAmount per day into a Value column. Its Y
                    ' tick interval is computed from the axis range instead of being fixed at 1.
                    lblDisplay.Text = "Enquiry Received (Value)"
                    l_SQL = "SELECT " & ClsFieldParser.FormatDateField("Enquiry.enqDate", ClsFieldParser.dateformat.yyyyMMdd, "/") & " AS [Date],SUM(Enquiry.enqAmount) AS [Value]" & _
                            " FROM Enquiry " & _
                            "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID

                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    l_SQL = l_CondBuilder.GetQuery()

                    l_SQL = l_SQL & " GROUP BY Enquiry.enqDate,Enquiry.empID"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    For Each l_drow As DataRow In l_dt.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next
                    For Each l_drow As DataRow In odt_Table.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next

                    grdMIS.DataSource = l_dt
                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = True
                        ' Converting the sum to Long rounds it, so txtCount shows a whole number.
                        ' For example, a total of 2500.75 shows as 2501.
                        l_int_GrandTotal = l_dt.Compute("SUM(Value)", "")
                        lblCount.Text = "Value"
                        txtCount.Text = l_int_GrandTotal
                        ucLine.DataSource = odt_Table
                        ucLine.DataBind()

                        ucLine.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom

                        ' A single day worth 800 gives an axis from 400 to 1600. The interval
                        ' below then becomes 1200 / 20 = 60.
                        If l_dt.Rows.Count = 1 Then

                            ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Value)", "") / 2
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Value)", "") * 2
                        Else
                            ' With two or more days, the axis runs from the smallest to the
                            ' largest daily value. Values of 300, 300 and 300 give an axis from 0
                            ' to 300, because the minimum equals the maximum.
                            If l_dt.Compute("MIN(Value)", "") <> l_dt.Compute("MAX(Value)", "") Then
                                ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Value)", "")
                            Else
                                ucLine.Axis.Y.RangeMin = 0
                            End If
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Value)", "")
                        End If

                        Dim l_interval As Double
                        ' The tick interval aims for about twenty steps across the axis. A range
                        ' from 1000 to 5000 gives 4000 / 20 = 200. Math.Round rounds halves to the
                        ' even neighbour, so a range of 10 gives 0.5, which rounds to 0. Any range
                        ' below 11 therefore gets the smallest interval, 1.
                        l_interval = Math.Round(ucLine.Axis.Y.RangeMax - ucLine.Axis.Y.RangeMin, 0)
                        l_interval = Math.Round(l_interval / 20, 0)

                        ' The floor of 1 keeps a zero interval from reaching the chart when the
                        ' range is small.
                        If l_interval < 1 Then l_interval = 1
                        ucLine.Axis.Y.TickmarkInterval = l_interval
                        ucLine.Data.SwapRowsAndColumns = True
                        ucLine.Axis.X.ScrollScale.Visible = True


                        ' The Total row's Value is the exact sum from l_dt, while txtCount shows
                        ' the Long-rounded figure.
                        l_dr = l_dt.NewRow
                        l_dr.Item("Value") = l_dt.Compute("SUM(Value)", "")
                        l_dr.Item("Date") = "Total"
                        l_dt.Rows.Add(l_dr)


                        l_int_RowCnt = Me.grdMIS.RowCount - 1

                        grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc

                    Else
                        ' No rows: as in M3, only the line chart and the count controls are
                        ' cleared.
                        ucLine.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucLine.EmptyChartText = "Data not available"
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                    'Followup Type
                Case "M5"

                    ' Counts the employee's followups per followup type. Followup is joined to
                    ' usrChild for the type name and to Enquiry so the enquiry status filter can
                    ' apply. The employee test is on Followup.empID.
                    lblDisplay.Text = "Followup Type"
                    l_SQL = "SELECT usrChild.usrcName AS [Followup Type],COUNT(Followup.fupID) AS [Count], 0.01 AS [%] " & _
                            "FROM (Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID  " & _
                            "WHERE Followup.empID = " & ObjectForm.gl_EmpID & ""

                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then

                            ' The followup reports filter on fupDate, the followup's own date, not
                            ' on the enquiry date.
                            l_CondBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    ' Status here means the linked enquiry's enqStatus_syscID. A followup with no
                    ' matching enquiry has a null status, so it drops out whenever a status
                    ' condition is added.
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()

                    ' One row per followup type name. The count is of followup ids, not of
                    ' enquiries.
                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    ' Sets fixed widths of 120, 80 and 80 and alignments for the name, Count and %
                    ' columns. This needs the grid to have at least three columns, which the
                    ' SELECT provides.
                    With grdMIS
                        .Columns(0).Width = 120
                        .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(2).Width = 80
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' For example, followup types with 7 and 3 entries total 10 and get shares
                        ' of 70 and 30.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Followup Type") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                    'Document Type
                Case "M6"

                    ' Document types are counted across three sources: EnquiryLink,
                    ' EnquiryAttachment and EnquiryFTP. Each source is joined to Enquiry for the
                    ' filters and to usrChild for the type name.
                    lblDisplay.Text = "Document Type"
                    ' With an empty base, the builder only collects conditions. Its result is kept
                    ' as l_str_Condition and is never run on its own.
                    l_SQL = ""
                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            ' The date condition uses enqDate, the date of the enquiry that the
                            ' document belongs to.
                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    ' Whether this text is empty decides which of the two SQL forms below is
                    ' built.
                    l_str_Condition = l_CondBuilder.GetQuery()
                    ' A non-empty result is appended after "AND" in each of the three SELECTs, so
                    ' all three sources are filtered alike.
                    If Not l_str_Condition = "" Then
                        ' The first SELECT counts EnquiryLink rows per type, limited to the
                        ' current employee's enquiries.
                        l_SQL = "SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryLink.elID) AS [Count], 0.01 AS [%] " & _
                                " FROM (EnquiryLink LEFT JOIN Enquiry ON EnquiryLink.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryLink.elType_usrcID = UsrChild.usrcID  " & _
                                "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " AND "


                        ' UNION ALL keeps every row from each source. A type name found in two
                        ' sources appears as two rows in the grid and the chart.
                        l_SQL = l_SQL & l_str_Condition & " GROUP BY usrChild.usrcName UNION ALL "

                        ' The second SELECT covers attachments and repeats the employee test and
                        ' the same condition text.
                        query1 = " SELECT usrChild.usrcName AS [Document Type],  COUNT(EnquiryAttachment.eaID) AS [Count],0.01 AS [%] " & _
                                 "FROM (EnquiryAttachment  LEFT JOIN Enquiry ON EnquiryAttachment.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = UsrChild.usrcID  " & _
                                 "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " AND "


                        l_SQL = l_SQL & query1 & l_str_Condition & " GROUP BY usrChild.usrcName UNION ALL "

                        ' The third SELECT covers FTP entries. Being last, it is not followed by
                        ' UNION ALL.
                        query2 = " SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryFTP.efID) AS [Count],0.01 AS [%] " & _
                                "FROM (EnquiryFTP LEFT JOIN Enquiry ON EnquiryFTP.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = UsrChild.usrcID  " & _
                                "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " AND "

                        l_SQL = l_SQL & query2 & l_str_Condition & " GROUP BY usrChild.usrcName "
                    Else
                        ' No conditions were added, so the three SELECTs carry only the employee
                        ' test and group by the unqualified usrcName.
                        l_SQL = "SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryLink.elID) AS [Count], 0.01 AS [%] " & _
                                " FROM (EnquiryLink LEFT JOIN Enquiry ON EnquiryLink.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryLink.elType_usrcID = UsrChild.usrcID " & _
                                "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " GROUP BY usrcName " & _
                                 " UNION ALL " & _
                                 " SELECT usrChild.usrcName AS [Document Type],  COUNT(EnquiryAttachment.eaID) AS [Count],0.01 AS [%] " & _
                                 "FROM (EnquiryAttachment  LEFT JOIN Enquiry ON EnquiryAttachment.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = UsrChild.usrcID " & _
                                 "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " GROUP BY usrcName " & _
                                 " UNION ALL " & _
                                 " SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryFTP.efID) AS [Count],0.01 AS [%] " & _
                                 "FROM (EnquiryFTP LEFT JOIN Enquiry ON EnquiryFTP.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = UsrChild.usrcID " & _
                                 "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " GROUP BY usrcName"

                    End If

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    With grdMIS
                        .Columns(0).Width = 120
                        .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(2).Width = 80
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With

                    ' The total sums the counts of all rows from all three sources, so each
                    ' percentage is a share of every document counted. For example, 4 links, 4
                    ' attachments and 2 FTP entries of distinct types give 40, 40 and 20.
                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Document Type") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                    'Product Wise (Count)
                Case "M7"

                    ' Product quantities per product name for the employee's enquiries.
                    lblDisplay.Text = "Product Wise (Count)"

                    ' With the status text "Booked", quantities come from OrderProduct.opQuantity.
                    ' With any other status they come from EnquiryProduct.epQuantity. Both forms
                    ' join Product for the name and Enquiry for the filters.
                    If cboStatus.Text = "Booked" Then

                        ' Count here is a SUM of quantities, not a number of rows.
                        l_SQL = "SELECT Product.prodName AS [Product],SUM(opQuantity) AS [Count],0.01 AS [%]" & _
                                " FROM (OrderProduct  LEFT JOIN Product ON  Product.prodID = OrderProduct.prodID) LEFT JOIN Enquiry ON Enquiry.enqID = OrderProduct.enqID " & _
                                " WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & ""
                    Else
                        l_SQL = "SELECT Product.prodName AS [Product],SUM(epQuantity) AS [Count],0.01 AS [%] " & _
                                " FROM (EnquiryProduct   LEFT JOIN Product ON  Product.prodID = EnquiryProduct.prodID)  LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryProduct.enqID " & _
                                " WHERE Enquiry.empID = " & ObjectForm.gl_EmpID

                    End If
                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    ' The status value filter still applies on top of the source-table choice made
                    ' above.
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()
                    ' Enquiry.empID is fixed by the WHERE clause, so grouping by it as well does
                    ' not split any product.
                    l_SQL = l_SQL & " GROUP BY Product.prodName,Enquiry.empID"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    ' Unlike M1, this tests l_dt.
                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = False
                        ' The product reports set the count caption and value but leave the
                        ' visibility of lblCount and txtCount as it stands.
                        lblCount.Text = "Count"
                        ' For example, quantities of 5 and 15 give a total of 20, shares of 25 and
                        ' 75, and 20 in txtCount.
                        l_int_GrandTotal = l_dt.Compute("SUM(Count)", "")
                        txtCount.Text = l_int_GrandTotal
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            ' The total row is appended only when the total is not zero.
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Product") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)

                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ' No rows: the pie data is cleared and the count controls are hidden.
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                    'Product Wise (Value)
                Case "M8"

                    ' Product amounts per product name, otherwise following M7.
                    lblDisplay.Text = "Product Wise (Value)"

                    ' "Booked" selects OrderProduct.opAmount, and any other status selects
                    ' EnquiryProduct.epAmount.
                    If cboStatus.Text = "Booked" Then

                        l_SQL = "SELECT Product.prodName AS [Product],SUM(opAmount) AS [Value],0.01 AS [%]" & _
                                " FROM (OrderProduct  LEFT JOIN Product ON  Product.prodID = OrderProduct.prodID) LEFT JOIN Enquiry ON Enquiry.enqID = OrderProduct.enqID " & _
                                " WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & ""
                    Else
                        l_SQL = "SELECT Product.prodName AS [Product],SUM(epAmount) AS [Value],0.01 AS [%] " & _
                                " FROM (EnquiryProduct   LEFT JOIN Product ON  Product.prodID = EnquiryProduct.prodID)  LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryProduct.enqID " & _
                                " WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & ""

                    End If
                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    l_SQL = l_CondBuilder.GetQuery()

                    ' One row per product name. The fixed employee id does not split groups.
                    l_SQL = l_SQL & " GROUP BY Product.prodName,Enquiry.empID"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    ' Like M7, this tests the grid's table rather than odt_Table.
                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = False
                        ' The Long assignment rounds the value total; the percentages below use
                        ' the unrounded sum held in l_dbl_GrandTotal.
                        l_int_GrandTotal = l_dt.Compute("SUM(Value)", "")
                        Dim l_dbl_GrandTotal As Double = l_dt.Compute("SUM(Value)", "")
                        lblCount.Text = "Value"

                        ' txtCount shows the Long total, so a sum of 1999.6 shows as 2000 while
                        ' the grid's Total row keeps the exact sum.
                        txtCount.Text = l_int_GrandTotal
                        ucMIS.DataSource = odt_Table
                        ' Here the total row is added only inside this branch.
                        If Not l_dbl_GrandTotal = 0 Then

                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                ' Each product's share of the unrounded value total.
                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_dbl_GrandTotal * 100, 2)

                            Next
                            ' The Total row is appended after the share loop, and its Value is
                            ' summed before the row is added.
                            l_dr = l_dt.NewRow
                            l_dr.Item("Value") = l_dt.Compute("SUM(Value)", "")
                            l_dr.Item("Product") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)

                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ' A zero value sum clears both chart and grid.
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ' No rows at all: the same clearing, plus hiding the line chart and count
                        ' controls.
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                ' Customer types of the employee's enquiries, read through enqCustType_usrcID. The
                ' flow is M1's, plus the fixed column widths.
                Case "M9"

                    lblDisplay.Text = "Customer Type wise enquiry"
                    ' An enquiry with no matching customer type is counted in a null-named group.
                    l_SQL = "SELECT usrChild.usrcName AS [Customer Type],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID   " & _
                            "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & ""


                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()

                    ' One row per customer type name.
                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    ' Column widths and alignments are set after binding, because the columns
                    ' exist only once l_dt is bound.
                    With grdMIS
                        .Columns(0).Width = 120
                        .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(2).Width = 80
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' For example, types with 2 and 6 enquiries total 8 and get shares of 25
                        ' and 75.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Customer Type") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                ' The O reports drop the fixed employee test. The base has no WHERE clause, so
                ' every filter comes from the builder, including an optional employee chosen in
                ' cboEmployee.
                Case "O1"

                    lblDisplay.Text = "Source of enquiry"
                    ' The base SELECT ends after the join. With no condition added, nothing limits
                    ' which enquiries are counted.
                    l_SQL = "SELECT usrChild.usrcName AS [Source],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID "


                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    ' A non-zero cboEmployee value limits results to that employee's enquiries
                    ' through Enquiry.empID. A value of 0 keeps every employee.
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    l_SQL = l_CondBuilder.GetQuery()

                    ' One row per source name, summed across all employees that pass the filters.
                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' For example, sources with 15, 15 and 20 enquiries total 50 and get
                        ' shares of 30, 30 and 40.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Source") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                ' Region counts for all employees, or only for the one chosen in cboEmployee.
                Case "O2"

                    lblDisplay.Text = "Region wise enquiry"
                    l_SQL = "SELECT usrChild.usrcName AS [Region],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM Enquiry  LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID  "


                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    ' The employee condition is on Enquiry.empID, as in O1.
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    l_SQL = l_CondBuilder.GetQuery()

                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' For example, a single region with 9 enquiries gets a share of 100, and
                        ' the Total row repeats 9.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Region") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If

                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                ' Daily enquiry counts across all employees, or for the employee chosen in
                ' cboEmployee.
                Case "O3"

                    lblDisplay.Text = "Enquiry Received (Count)"
                    l_SQL = "SELECT " & ClsFieldParser.FormatDateField("Enquiry.enqDate", ClsFieldParser.dateformat.yyyyMMdd, "/") & " AS [Date],COUNT(Enquiry.enqID) AS [Count] " & _
                            " FROM Enquiry "


                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    l_SQL = l_CondBuilder.GetQuery()

                    ' Only Enquiry.enqDate is grouped, so enquiries from different employees on
                    ' the same date share one row.
                    l_SQL = l_SQL & " GROUP BY Enquiry.enqDate"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    For Each l_drow As DataRow In l_dt.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next
                    For Each l_drow As DataRow In odt_Table.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next

                    grdMIS.DataSource = l_dt
                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = True
                        ' The sum of all daily counts, shown in txtCount.
                        l_int_GrandTotal = l_dt.Compute("SUM(Count)", "")
                        lblCount.Text = "Count"
                        txtCount.Text = l_int_GrandTotal
                        ucLine.DataSource = odt_Table
                        ucLine.DataBind()

                        ucLine.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                        ' Counts are whole numbers, so ticks are placed at every 1.
                        ucLine.Axis.Y.TickmarkInterval = 1

                        ' A single row widens the axis to half and double its value. With two or
                        ' more rows the range runs from the smallest to the largest count, or from
                        ' 0 when they are equal.
                        If l_dt.Rows.Count = 1 Then

                            ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Count)", "") / 2
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Count)", "") * 2
                        Else
                            If l_dt.Compute("MIN(Count)", "") <> l_dt.Compute("MAX(Count)", "") Then
                                ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Count)", "")
                            Else
                                ucLine.Axis.Y.RangeMin = 0
                            End If
                            ' The top of the axis is always the largest daily count when there are
                            ' two or more days.
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Count)", "")
                        End If

                        ucLine.Data.SwapRowsAndColumns = True
                        ucLine.Axis.X.ScrollScale.Visible = True


                        l_dr = l_dt.NewRow
                        l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                        ' The Total row's Date cell holds "Total". The chart was bound earlier and
                        ' never plots it.
                        l_dr.Item("Date") = "Total"
                        l_dt.Rows.Add(l_dr)


                        l_int_RowCnt = Me.grdMIS.RowCount - 1

                        grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc

                    Else
                        ucLine.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucLine.EmptyChartText = "Data not available"
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                ' Daily enquiry values across all employees, or for the employee chosen in
                ' cboEmployee.
                Case "O4"

                    lblDisplay.Text = "Enquiry Received (Value)"
                    l_SQL = "SELECT " & ClsFieldParser.FormatDateField("Enquiry.enqDate", ClsFieldParser.dateformat.yyyyMMdd, "/") & " AS [Date],SUM(Enquiry.enqAmount) AS [Value]" & _
                            " FROM Enquiry "


                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    l_SQL = l_CondBuilder.GetQuery()

                    l_SQL = l_SQL & " GROUP BY Enquiry.enqDate"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    For Each l_drow As DataRow In l_dt.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next
                    For Each l_drow As DataRow In odt_Table.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next

                    grdMIS.DataSource = l_dt
                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = True
                        l_int_GrandTotal = l_dt.Compute("SUM(Value)", "")
                        lblCount.Text = "Value"
                        ' txtCount receives the Long-rounded value total.
                        txtCount.Text = l_int_GrandTotal
                        ucLine.DataSource = odt_Table
                        ucLine.DataBind()

                        ucLine.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom

                        ' A single day worth 50 gives an axis from 25 to 100. The interval below
                        ' is then Math.Round(75 / 20), which is 3.75 rounded to 4.
                        If l_dt.Rows.Count = 1 Then

                            ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Value)", "") / 2
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Value)", "") * 2
                        Else
                            If l_dt.Compute("MIN(Value)", "") <> l_dt.Compute("MAX(Value)", "") Then
                                ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Value)", "")
                            Else
                                ucLine.Axis.Y.RangeMin = 0
                            End If
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Value)", "")
                        End If
                        Dim l_interval As Double
                        l_interval = Math.Round(ucLine.Axis.Y.RangeMax - ucLine.Axis.Y.RangeMin, 0)
                        ' For example, a range of 2000 gives an interval of 100; ranges below 11
                        ' give 1.
                        l_interval = Math.Round(l_interval / 20, 0)
                        ' A range below 11 yields an interval under 1, so it is raised to 1.
                        If l_interval < 1 Then l_interval = 1
                        ucLine.Axis.Y.TickmarkInterval = l_interval
                        ucLine.Data.SwapRowsAndColumns = True
                        ucLine.Axis.X.ScrollScale.Visible = True

                        l_dr = l_dt.NewRow
                        ' The Total row holds the exact value sum, not the rounded figure in
                        ' txtCount.
                        l_dr.Item("Value") = l_dt.Compute("SUM(Value)", "")
                        l_dr.Item("Date") = "Total"
                        l_dt.Rows.Add(l_dr)


                        l_int_RowCnt = Me.grdMIS.RowCount - 1

                        grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc

                    Else
                        ucLine.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucLine.EmptyChartText = "Data not available"
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                ' Followup types across employees. The employee filter here tests Enquiry.empID,
                ' the enquiry's employee, not the Followup.empID used by M5.
                Case "O5"

                    lblDisplay.Text = "Followup Type"
                    l_SQL = "SELECT usrChild.usrcName AS [Followup Type],COUNT(Followup.fupID) AS [Count], 0.01 AS [%] " & _
                            "FROM (Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID "

                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then

                            ' The dates filter on fupDate, the followup's own date.
                            l_CondBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    ' Status is read from the joined enquiry. Followups without an enquiry drop
                    ' out when a status is chosen.
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()

                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    With grdMIS
                        .Columns(0).Width = 120
                        .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(2).Width = 80
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' For example, types with 1, 1 and 2 followups total 4 and get shares of
                        ' 25, 25 and 50.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Followup Type") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                ' Document types across all employees, or for the employee chosen in cboEmployee.
                Case "O6"

                    lblDisplay.Text = "Document Type"
                    l_SQL = ""
                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        ' The employee condition tests the enquiry's employee, Enquiry.empID, in
                        ' each of the three SELECTs.
                        l_CondBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_str_Condition = l_CondBuilder.GetQuery()
                    ' With conditions, each SELECT reads "WHERE" followed directly by the
                    ' condition text, because no employee test comes first.
                    If Not l_str_Condition = "" Then
                        l_SQL = "SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryLink.elID) AS [Count], 0.01 AS [%] " & _
                                " FROM (EnquiryLink LEFT JOIN Enquiry ON EnquiryLink.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryLink.elType_usrcID = UsrChild.usrcID" & _
                                " WHERE "


                        ' UNION ALL joins the link, attachment and FTP results. A type present in
                        ' two sources appears twice.
                        l_SQL = l_SQL & l_str_Condition & " GROUP BY usrChild.usrcName UNION ALL "

                        query1 = " SELECT usrChild.usrcName AS [Document Type],  COUNT(EnquiryAttachment.eaID) AS [Count],0.01 AS [%] " & _
                                 "FROM (EnquiryAttachment  LEFT JOIN Enquiry ON EnquiryAttachment.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = UsrChild.usrcID" & _
                                 " WHERE "


                        l_SQL = l_SQL & query1 & l_str_Condition & " GROUP BY usrChild.usrcName UNION ALL "

                        query2 = " SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryFTP.efID) AS [Count],0.01 AS [%] " & _
                                "FROM (EnquiryFTP LEFT JOIN Enquiry ON EnquiryFTP.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = UsrChild.usrcID" & _
                                " WHERE "

                        l_SQL = l_SQL & query2 & l_str_Condition & " GROUP BY usrChild.usrcName "
                    Else
                        ' With no conditions, the three SELECTs have no WHERE clause at all, so
                        ' every row of each source is counted.
                        l_SQL = "SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryLink.elID) AS [Count], 0.01 AS [%] " & _
                                " FROM (EnquiryLink LEFT JOIN Enquiry ON EnquiryLink.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryLink.elType_usrcID = UsrChild.usrcID" & _
                                " GROUP BY usrcName " & _
                                " UNION ALL " & _
                                 " SELECT usrChild.usrcName AS [Document Type],  COUNT(EnquiryAttachment.eaID) AS [Count],0.01 AS [%] " & _
                                 "FROM (EnquiryAttachment  LEFT JOIN Enquiry ON EnquiryAttachment.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = UsrChild.usrcID" & _
                                 " GROUP BY usrcName " & _
                                " UNION ALL " & _
                                 " SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryFTP.efID) AS [Count],0.01 AS [%] " & _
                                 "FROM (EnquiryFTP LEFT JOIN Enquiry ON EnquiryFTP.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = UsrChild.usrcID" & _
                                 " GROUP BY usrcName"
                    End If

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt
                    With grdMIS
                        .Columns(0).Width = 120
                        .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(2).Width = 80
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With


                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' The total spans every row from all three sources.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Document Type") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                    'Product Wise (Count)
                Case "O7"

                    ' Product quantities across employees. The Booked choice works as in M7.
                    lblDisplay.Text = "Product Wise (Count)"

                    If cboStatus.Text = "Booked" Then

                        l_SQL = "SELECT Product.prodName AS [Product],SUM(opQuantity) AS [Count],0.01 AS [%]" & _
                                " FROM (OrderProduct  LEFT JOIN Product ON  Product.prodID = OrderProduct.prodID) LEFT JOIN Enquiry ON Enquiry.enqID = OrderProduct.enqID "
                    Else
                        l_SQL = "SELECT Product.prodName AS [Product],SUM(epQuantity) AS [Count],0.01 AS [%] " & _
                                " FROM (EnquiryProduct   LEFT JOIN Product ON  Product.prodID = EnquiryProduct.prodID)  LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryProduct.enqID "

                    End If
                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        ' A chosen employee filters on Enquiry.empID of the enquiry the product
                        ' line belongs to.
                        l_CondBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()
                    ' Only the product name is grouped, so quantities from different employees
                    ' combine into one row.
                    l_SQL = l_SQL & " GROUP BY Product.prodName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Text = "Count"
                        ' The sum of quantities over all product rows, used for the shares and for
                        ' txtCount.
                        l_int_GrandTotal = l_dt.Compute("SUM(Count)", "")
                        txtCount.Text = l_int_GrandTotal
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Product") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)

                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                ' Product amounts across employees, with the same Booked choice of source table as
                ' M8.
                Case "O8"

                    lblDisplay.Text = "Product Wise (Value)"

                    If cboStatus.Text = "Booked" Then

                        l_SQL = "SELECT Product.prodName AS [Product],SUM(opAmount) AS [Value],0.01 AS [%]" & _
                                " FROM (OrderProduct  LEFT JOIN Product ON  Product.prodID = OrderProduct.prodID) LEFT JOIN Enquiry ON Enquiry.enqID = OrderProduct.enqID "
                    Else
                        l_SQL = "SELECT Product.prodName AS [Product],SUM(epAmount) AS [Value],0.01 AS [%] " & _
                                " FROM (EnquiryProduct   LEFT JOIN Product ON  Product.prodID = EnquiryProduct.prodID)  LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryProduct.enqID "

                    End If
                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    l_SQL = l_CondBuilder.GetQuery()

                    ' One row per product name across the chosen employees.
                    l_SQL = l_SQL & " GROUP BY Product.prodName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = False
                        ' The Long assignment rounds the value total; the percentages below use
                        ' the unrounded sum held in l_dbl_GrandTotal.
                        l_int_GrandTotal = l_dt.Compute("SUM(Value)", "")
                        Dim l_dbl_GrandTotal As Double = l_dt.Compute("SUM(Value)", "")
                        lblCount.Text = "Value"

                        ' The rounded Long total is shown, while the shares below use the exact
                        ' Double total.
                        txtCount.Text = l_int_GrandTotal
                        ucMIS.DataSource = odt_Table
                        If Not l_dbl_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                ' Each product's share of the unrounded total.
                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_dbl_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Value") = l_dt.Compute("SUM(Value)", "")
                            l_dr.Item("Product") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)

                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                ' Customer types across employees.
                Case "O9"

                    lblDisplay.Text = "Customer Type wise enquiry"
                    l_SQL = "SELECT usrChild.usrcName AS [Customer Type],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID  "


                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        ' A chosen employee filters on Enquiry.empID.
                        l_CondBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()

                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    With grdMIS
                        .Columns(0).Width = 120
                        .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(2).Width = 80
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' For example, types with 3 and 1 enquiries total 4 and get shares of 75
                        ' and 25.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Customer Type") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                ' The team reports join Enquiry to TeamEmployee by employee and then to Team,
                ' keeping rows whose Team.empID is the current employee id. The WHERE tests a Team
                ' column, so enquiries whose employee has no team row drop out despite the LEFT
                ' JOINs.
                Case "T1"

                    lblDisplay.Text = "Source of enquiry"
                    ' Each enquiry is counted once for every TeamEmployee row of its employee that
                    ' links to a qualifying team.
                    l_SQL = "SELECT usrChild.usrcName AS [Source],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            " FROM ((Enquiry  LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID) LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                            " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                            " WHERE Team.empID = " & ObjectForm.gl_EmpID

                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    ' A non-zero cboTeam value narrows the report to one team through Team.tID.
                    If cboTeam.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Team.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboTeam.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    ' The employee filter tests TeamEmployee.empID, the employee's team
                    ' membership. It matches Enquiry.empID through the join.
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()

                    ' One row per source name across the team's enquiries.
                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' For example, sources with 4 and 12 enquiries total 16 and get shares of
                        ' 25 and 75.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Source") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                ' Region counts over the team members' enquiries, with the same team joins and
                ' filters as T1.
                Case "T2"

                    lblDisplay.Text = "Region wise enquiry"
                    l_SQL = "SELECT usrChild.usrcName AS [Region],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM ((Enquiry  LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID) " & _
                            " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)" & _
                            "  LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                            " WHERE Team.empID = " & ObjectForm.gl_EmpID

                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    ' The team filter applies on top of the Team.empID test in the base.
                    If cboTeam.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Team.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboTeam.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    l_SQL = l_CondBuilder.GetQuery()

                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' Shares are taken of the sum over all regions in the result.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Region") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If

                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                ' Daily enquiry counts for the team members, with the same joins as T1.
                Case "T3"

                    lblDisplay.Text = "Enquiry Received (Count)"
                    l_SQL = "SELECT " & ClsFieldParser.FormatDateField("Enquiry.enqDate", ClsFieldParser.dateformat.yyyyMMdd, "/") & " AS [Date], COUNT(Enquiry.enqID) AS [Count] " & _
                            " FROM (Enquiry  LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                            " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                            " WHERE Team.empID = " & ObjectForm.gl_EmpID

                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboTeam.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Team.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboTeam.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    Else
                        ' With no employee chosen, the condition TeamEmployee.empID <> 0 is added
                        ' instead. This report therefore always passes at least one employee
                        ' condition to the builder.
                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    l_SQL = l_CondBuilder.GetQuery()

                    ' Grouped by date only, so team members' enquiries on the same date share one
                    ' row.
                    l_SQL = l_SQL & " GROUP BY Enquiry.enqDate"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    For Each l_drow As DataRow In l_dt.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next
                    For Each l_drow As DataRow In odt_Table.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next

                    grdMIS.DataSource = l_dt
                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = True
                        ' The sum of daily counts, shown in txtCount.
                        l_int_GrandTotal = l_dt.Compute("SUM(Count)", "")
                        lblCount.Text = "Count"
                        txtCount.Text = l_int_GrandTotal
                        ucLine.DataSource = odt_Table
                        ucLine.DataBind()
                        ucLine.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom
                        ucLine.Axis.Y.TickmarkInterval = 1
                        If l_dt.Rows.Count = 1 Then

                            ' For example, a single day with 10 enquiries gives an axis from 5 to
                            ' 20.
                            ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Count)", "") / 2
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Count)", "") * 2
                        Else
                            ' When every day has the same count, the minimum equals the maximum,
                            ' so the axis starts at 0 instead. For example, counts 4, 4, 4 give an
                            ' axis from 0 to 4.
                            If l_dt.Compute("MIN(Count)", "") <> l_dt.Compute("MAX(Count)", "") Then
                                ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Count)", "")
                            Else
                                ucLine.Axis.Y.RangeMin = 0
                            End If
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Count)", "")
                        End If
                        ucLine.Data.SwapRowsAndColumns = True
                        ucLine.Axis.X.ScrollScale.Visible = True

                        l_dr = l_dt.NewRow
                        l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                        ' The Total row goes into l_dt only, after the chart has been bound.
                        l_dr.Item("Date") = "Total"
                        l_dt.Rows.Add(l_dr)


                        l_int_RowCnt = Me.grdMIS.RowCount - 1

                        grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                    Else
                        ucLine.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucLine.EmptyChartText = "Data not available"
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                ' Daily enquiry values for the team members.
                Case "T4"

                    lblDisplay.Text = "Enquiry Received (Value)"
                    l_SQL = "SELECT " & ClsFieldParser.FormatDateField("Enquiry.enqDate", ClsFieldParser.dateformat.yyyyMMdd, "/") & " AS [Date],SUM(Enquiry.enqAmount) AS [Value] " & _
                            "FROM (Enquiry  LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)" & _
                            "  LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                            " WHERE Team.empID = " & ObjectForm.gl_EmpID

                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboTeam.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Team.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboTeam.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    Else
                        ' As in T3, the <> 0 condition on TeamEmployee.empID stands in when no
                        ' employee is chosen.
                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()

                    l_SQL = l_SQL & " GROUP BY Enquiry.enqDate"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    For Each l_drow As DataRow In l_dt.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next
                    For Each l_drow As DataRow In odt_Table.Rows
                        Dim l_date As Date
                        l_date = CDate(l_drow.Item("Date"))
                        l_drow.Item("Date") = Format(l_date, l_date_format)
                    Next

                    grdMIS.DataSource = l_dt
                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = True
                        l_int_GrandTotal = l_dt.Compute("SUM(Value)", "")
                        lblCount.Text = "Value"
                        ' The Long-rounded value total is shown in txtCount.
                        txtCount.Text = l_int_GrandTotal
                        ucLine.DataSource = odt_Table
                        ucLine.DataBind()
                        ucLine.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Custom

                        If l_dt.Rows.Count = 1 Then

                            ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Value)", "") / 2
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Value)", "") * 2
                        Else
                            If l_dt.Compute("MIN(Value)", "") <> l_dt.Compute("MAX(Value)", "") Then
                                ucLine.Axis.Y.RangeMin = l_dt.Compute("MIN(Value)", "")
                            Else
                                ucLine.Axis.Y.RangeMin = 0
                            End If
                            ucLine.Axis.Y.RangeMax = l_dt.Compute("Max(Value)", "")
                        End If


                        Dim l_interval As Double
                        l_interval = Math.Round(ucLine.Axis.Y.RangeMax - ucLine.Axis.Y.RangeMin, 0)
                        ' For example, daily values all equal to 35 give an axis from 0 to 35, and
                        ' Math.Round(35 / 20) turns 1.75 into an interval of 2.
                        l_interval = Math.Round(l_interval / 20, 0)

                        If l_interval < 1 Then l_interval = 1
                        ucLine.Axis.Y.TickmarkInterval = l_interval
                        ucLine.Data.SwapRowsAndColumns = True
                        ucLine.Axis.X.ScrollScale.Visible = True

                        l_dr = l_dt.NewRow
                        ' The Total row keeps the exact sum of Value.
                        l_dr.Item("Value") = l_dt.Compute("SUM(Value)", "")
                        l_dr.Item("Date") = "Total"
                        l_dt.Rows.Add(l_dr)


                        l_int_RowCnt = Me.grdMIS.RowCount - 1

                        grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                    Else
                        ucLine.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucLine.EmptyChartText = "Data not available"
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                ' Followup types for followups whose enquiries belong to team members. Followup
                ' reaches the team tables only through the joined Enquiry.
                Case "T5"

                    lblDisplay.Text = "Followup Type"
                    ' A followup with no matching enquiry has a null Enquiry.empID, finds no team
                    ' row and so drops out under the Team.empID test.
                    l_SQL = "SELECT usrChild.usrcName AS [Followup Type],COUNT(Followup.fupID) AS [Count], 0.01 AS [%] " & _
                            "FROM (((Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                            " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                            " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                            " WHERE Team.empID = " & ObjectForm.gl_EmpID

                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then

                            ' The dates filter on fupDate.
                            l_CondBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboTeam.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Team.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboTeam.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    Else
                        ' Without a chosen employee, TeamEmployee.empID <> 0 is added.
                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()

                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    With grdMIS
                        .Columns(0).Width = 120
                        .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(2).Width = 80
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' For example, types with 6 and 2 followups total 8 and get shares of 75
                        ' and 25.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Followup Type") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                ' Document types over the team members' enquiries, counted from the same three
                ' sources as M6.
                Case "T6"

                    lblDisplay.Text = "Document Type"
                    l_SQL = ""
                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboTeam.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Team.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboTeam.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    Else
                        ' Because of this else branch, the employee step adds a condition on every
                        ' path through this case.
                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_str_Condition = l_CondBuilder.GetQuery()
                    If Not l_str_Condition = "" Then
                        ' Each of the three SELECTs repeats the team joins and the Team.empID test
                        ' before the shared condition text.
                        l_SQL = "SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryLink.elID) AS [Count], 0.01 AS [%] " & _
                                " FROM (((EnquiryLink LEFT JOIN Enquiry ON EnquiryLink.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryLink.elType_usrcID = UsrChild.usrcID) " & _
                                " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                                " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                " WHERE Team.empID = " & ObjectForm.gl_EmpID & " AND "


                        ' The first SELECT counts link rows. UNION ALL appends the next source's
                        ' rows without merging equal type names.
                        l_SQL = l_SQL & l_str_Condition & " GROUP BY usrChild.usrcName UNION ALL "

                        query1 = " SELECT usrChild.usrcName AS [Document Type],  COUNT(EnquiryAttachment.eaID) AS [Count],0.01 AS [%] " & _
                                 "FROM (((EnquiryAttachment  LEFT JOIN Enquiry ON EnquiryAttachment.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = UsrChild.usrcID) " & _
                                 " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                                 " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                 " WHERE Team.empID = " & ObjectForm.gl_EmpID & " AND "


                        l_SQL = l_SQL & query1 & l_str_Condition & " GROUP BY usrChild.usrcName UNION ALL "

                        query2 = " SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryFTP.efID) AS [Count],0.01 AS [%] " & _
                                "FROM (((EnquiryFTP LEFT JOIN Enquiry ON EnquiryFTP.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = UsrChild.usrcID) " & _
                                 " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                                 " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                 " WHERE Team.empID = " & ObjectForm.gl_EmpID & " AND "

                        l_SQL = l_SQL & query2 & l_str_Condition & " GROUP BY usrChild.usrcName "
                    Else
                        ' The form without builder conditions, carrying only the Team.empID test
                        ' in each SELECT.
                        l_SQL = "SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryLink.elID) AS [Count], 0.01 AS [%] " & _
                                " FROM (((EnquiryLink LEFT JOIN Enquiry ON EnquiryLink.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryLink.elType_usrcID = UsrChild.usrcID)" & _
                                " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                                " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                " WHERE Team.empID = " & ObjectForm.gl_EmpID & " GROUP BY usrcName " & _
                                " UNION ALL " & _
                                 " SELECT usrChild.usrcName AS [Document Type],  COUNT(EnquiryAttachment.eaID) AS [Count],0.01 AS [%] " & _
                                 "FROM (((EnquiryAttachment  LEFT JOIN Enquiry ON EnquiryAttachment.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = UsrChild.usrcID)" & _
                                 " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                                 " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                 " WHERE Team.empID = " & ObjectForm.gl_EmpID & " GROUP BY usrcName " & _
                                " UNION ALL " & _
                                 " SELECT usrChild.usrcName AS [Document Type], COUNT(EnquiryFTP.efID) AS [Count],0.01 AS [%] " & _
                                 "FROM (((EnquiryFTP LEFT JOIN Enquiry ON EnquiryFTP.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = UsrChild.usrcID)" & _
                                 " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                                 " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                 " WHERE Team.empID = " & ObjectForm.gl_EmpID & " GROUP BY usrcName"

                    End If

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    With grdMIS
                        .Columns(0).Width = 120
                        .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(2).Width = 80
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With

                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' The total spans all rows from all three sources.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Document Type") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                    'Product Wise (Count)
                Case "T7"

                    ' Product quantities for the team members' enquiries, choosing OrderProduct
                    ' when the status text is "Booked" and EnquiryProduct otherwise.
                    lblDisplay.Text = "Product Wise (Count)"

                    If cboStatus.Text = "Booked" Then

                        l_SQL = "SELECT Product.prodName AS [Product],SUM(opQuantity) AS [Count],0.01 AS [%]" & _
                                " FROM (((OrderProduct  LEFT JOIN Product ON  Product.prodID = OrderProduct.prodID) LEFT JOIN Enquiry ON Enquiry.enqID = OrderProduct.enqID) " & _
                                " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                                " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                " WHERE Team.empID = " & ObjectForm.gl_EmpID & ""
                    Else
                        l_SQL = "SELECT Product.prodName AS [Product],SUM(epQuantity) AS [Count],0.01 AS [%] " & _
                                " FROM (((EnquiryProduct   LEFT JOIN Product ON  Product.prodID = EnquiryProduct.prodID)  LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                                " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)" & _
                                 " LEFT JOIN Team ON Team.tID = TeamEmployee.tID " & _
                                " WHERE Team.empID = " & ObjectForm.gl_EmpID

                    End If
                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboTeam.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Team.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboTeam.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    Else
                        ' Without a chosen employee, TeamEmployee.empID <> 0 is added.
                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()
                    ' One row per product name across the team.
                    l_SQL = l_SQL & " GROUP BY Product.prodName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Text = "Count"
                        ' For example, quantities of 8 and 2 give a total of 10 and shares of 80
                        ' and 20.
                        l_int_GrandTotal = l_dt.Compute("SUM(Count)", "")
                        txtCount.Text = l_int_GrandTotal
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Product") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)

                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

                ' Product amounts for the team members' enquiries, with the same Booked choice of
                ' opAmount or epAmount.
                Case "T8"

                    lblDisplay.Text = "Product Wise (Value)"

                    If cboStatus.Text = "Booked" Then

                        l_SQL = "SELECT Product.prodName AS [Product],SUM(opAmount) AS [Value],0.01 AS [%]" & _
                                " FROM (((OrderProduct  LEFT JOIN Product ON  Product.prodID = OrderProduct.prodID) LEFT JOIN Enquiry ON Enquiry.enqID = OrderProduct.enqID) " & _
                                " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                                 " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                " WHERE Team.empID = " & ObjectForm.gl_EmpID & ""
                    Else
                        l_SQL = "SELECT Product.prodName AS [Product],SUM(epAmount) AS [Value],0.01 AS [%] " & _
                                "FROM (((EnquiryProduct  LEFT JOIN Product ON  Product.prodID = EnquiryProduct.prodID) LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                                " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                                 " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                                " WHERE Team.empID = " & ObjectForm.gl_EmpID & ""

                    End If
                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboTeam.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Team.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboTeam.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    Else
                        ' Without a chosen employee, TeamEmployee.empID <> 0 is added.
                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.NotEquals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If

                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()

                    l_SQL = l_SQL & " GROUP BY Product.prodName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    If l_dt.Rows.Count > 0 Then
                        ucLine.Visible = False
                        ' The Long assignment rounds the value total; the percentages below use
                        ' the unrounded sum held in l_dbl_GrandTotal.
                        l_int_GrandTotal = l_dt.Compute("SUM(Value)", "")
                        Dim l_dbl_GrandTotal As Double = l_dt.Compute("SUM(Value)", "")
                        lblCount.Text = "Value"

                        ' txtCount shows the Long-rounded total, while the Double total below
                        ' drives the shares.
                        txtCount.Text = l_int_GrandTotal
                        ucMIS.DataSource = odt_Table
                        If Not l_dbl_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                ' For example, amounts of 250.5 and 749.5 total 1000 and get
                                ' shares of 25.05 and 74.95.
                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_dbl_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Value") = l_dt.Compute("SUM(Value)", "")
                            l_dr.Item("Product") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)

                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If
                ' Customer types for the team members' enquiries. Unlike T3–T8, no condition is
                ' added when no employee is chosen.
                Case "T9"

                    lblDisplay.Text = "Customer Type wise enquiry"
                    l_SQL = "SELECT usrChild.usrcName AS [Customer Type],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM ((Enquiry  LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID) " & _
                            " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                             " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                            " WHERE Team.empID = " & ObjectForm.gl_EmpID

                    l_CondBuilder.BaseQuery = l_SQL
                    If dtpFromDate.Enabled And dtpToDate.Enabled Then
                        If dtpFromDate.Checked And Not dtpToDate.Checked Then


                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)

                        End If
                        If dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)

                        End If
                        If Not dtpFromDate.Checked And dtpToDate.Checked Then

                            l_CondBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)

                        End If
                    End If
                    If cboTeam.SelectedValue <> 0 Then

                        l_CondBuilder.Add("Team.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboTeam.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.SelectedValue <> 0 Then

                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboStatus.SelectedValue, Nothing, True)

                    End If
                    If cboEmployee.SelectedValue <> 0 Then

                        ' A chosen employee is matched through TeamEmployee.empID.
                        l_CondBuilder.Add("TeamEmployee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboEmployee.SelectedValue, Nothing, True)

                    End If
                    If cboStatus.Text = "Open" Then
                        l_CondBuilder.Add("enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)

                    End If
                    l_SQL = l_CondBuilder.GetQuery()

                    l_SQL = l_SQL & " GROUP BY usrChild.usrcName"

                    clsDataStore.Access.FillStatement(l_SQL, odt_Table)
                    clsDataStore.Access.FillStatement(l_SQL, l_dt)
                    grdMIS.DataSource = l_dt

                    With grdMIS
                        .Columns(0).Width = 120
                        .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(1).Width = 80
                        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(2).Width = 80
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With
                    If odt_Table.Rows.Count > 0 Then
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False
                        ' For example, types with 5, 5 and 10 enquiries total 20 and get shares of
                        ' 25, 25 and 50.
                        l_int_GrandTotal = odt_Table.Compute("SUM(Count)", "")
                        ucMIS.DataSource = odt_Table
                        If Not l_int_GrandTotal = 0 Then
                            For Each l_Row As DataGridViewRow In grdMIS.Rows

                                l_Row.Cells(2).Value = Math.Round(l_Row.Cells(1).Value / l_int_GrandTotal * 100, 2)

                            Next
                            l_dr = l_dt.NewRow
                            l_dr.Item("Count") = l_dt.Compute("SUM(Count)", "")
                            l_dr.Item("Customer Type") = "Total"
                            l_dr.Item("%") = "100"
                            l_dt.Rows.Add(l_dr)


                            l_int_RowCnt = Me.grdMIS.RowCount - 1

                            grdMIS.Rows(l_int_RowCnt).DefaultCellStyle = l_dc
                        Else
                            ucMIS.DataSource = Nothing
                            grdMIS.DataSource = Nothing
                            ucMIS.EmptyChartText = "Data not available"
                        End If
                    Else
                        ucMIS.DataSource = Nothing
                        grdMIS.DataSource = Nothing
                        ucMIS.EmptyChartText = "Data not available"
                        ucLine.Visible = False
                        lblCount.Visible = False
                        txtCount.Visible = False

                    End If

            End Select

        Catch ex As Exception
            ' The message box is the only handling. The method then returns, leaving the grid and
            ' charts in whatever state the failing case had reached.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region
End Class
