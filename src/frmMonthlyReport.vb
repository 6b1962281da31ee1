' Shows a month-by-month summary of enquiries in an UltraWinGrid, with a count and an amount for
' each of four groups: new, booked, lost and cancelled. wl_ModID picks one of three scopes. Module
' 59 filters on gl_EmpID, module 60 filters through the teams tied to gl_EmpID, and module 61
' applies only the date range. On Load, wp_CheckRightsOnLoad first sets the export right, the
' title and the team combo for the chosen module, and then wp_Fill builds SQL from the two month
' pickers and binds the result to the grid. The Show button reruns wp_Fill, while the preset menu
' only moves the pickers. Export writes the grid to a timestamped .xls file and opens it through
' the shell.
Option Explicit On

Imports Infragistics.Win.UltraWinGrid

Public Class frmMonthlyReport
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Variable Declaration"

    ''' <summary>
    ''' Module ID that drives the branching in both wp_CheckRightsOnLoad and wp_Fill. Any value
    ''' other than 59, 60 or 61 matches no case, so ls_SQL stays "" when it reaches FillStatement.
    ''' </summary>
    Private wl_ModID As Long
    ''' <summary>
    ''' Passed to wf_CheckModuleRights and then copied onto the Enabled state of the export button.
    ''' When gl_ProfileID is -1 the check is skipped and the button keeps its designer state.
    ''' </summary>
    Private wb_Export As Boolean


#End Region

#Region "Property"

    ''' <summary>
    ''' Callers set the module ID through this property. It must be set before the form is shown,
    ''' because the Load handler reads wl_ModID at once.
    ''' </summary>
    Public Property LoadMonthlyReport() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal Value As Long)
            wl_ModID = Value
        End Set
    End Property

#End Region

#Region "IMaster Implementation"
    Private Function wf_IsValid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    ''' <summary>
    ''' Builds one of three report queries from the module ID and the month pickers, runs it, and
    ''' binds the rows to ugMonthlyReport. Only the year and month of each picker are used, so the
    ''' range always covers whole calendar months.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill

        Dim ls_SQL As String = ""
        Dim ls_Where As String
        Dim lo_ConditionBuilder As New ClsConditionBuilder
        Dim lo_From_Date As Object
        Dim lo_To_Date As Object

        Try

            ' The From picker's day is dropped and the month is not zero-padded, so a From value
            ' anywhere in March yields the string Year/3/01.
            lo_From_Date = dtpFromMonth.Value.Year & "/" & dtpFromMonth.Value.Month & "/" & "01"

            ' DaysInMonth supplies the last day of the To month, so an April To month ends on 30
            ' and a leap-year February ends on 29. The day chosen in the picker is ignored.
            lo_To_Date = (dtpToMonth.Value.Year & "/" & dtpToMonth.Value.Month & "/" & _
                          (System.DateTime.DaysInMonth(dtpToMonth.Value.Year, dtpToMonth.Value.Month)))

            ' The three cases build the same four-part query and differ only in the filter placed
            ' in ls_Where.
            Select Case wl_ModID

                Case 59
                    ls_SQL = ""
                    lo_ConditionBuilder.BaseQuery = ls_SQL
                    lo_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lo_From_Date, lo_To_Date, True)
                    ' Limits module 59 to enquiries whose empID equals gl_EmpID, on top of the
                    ' date range.
                    lo_ConditionBuilder.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
                    ' ls_Where is pasted right after an AND inside each of the four inner selects,
                    ' so it is used as a bare condition fragment. The same fragment is repeated in
                    ' all four parts.
                    ls_Where = lo_ConditionBuilder.GetQuery()

                    ' Each inner select fills only its own pair of columns and puts 0 in the
                    ' others. New takes every enquiry whose status is not -1, and Booked (status
                    ' 1) sums enqBookedAmount instead of enqAmount. Lost is status 2 and Cancelled
                    ' is status 3. UNION ALL followed by the outer SUM merges the four rows into
                    ' one row per year and month. For example, a month with 5 enquiries, 2 of
                    ' status 1 and 1 of status 2, gives New 5, Booked 2, Lost 1, Cancelled 0. The
                    ' constant 1 AS date gives the outer label a day, so Yr-Month-1 can be turned
                    ' into a month name followed by the year.
                    ls_SQL = "SELECT " & ClsFieldParser.GetMonthname(ClsFieldParser.FormatDateField(ClsFieldParser.ConvertToString("Yr") & " +  '-'  +  " & ClsFieldParser.ConvertToString("Month") & " + '-' + " & _
                    ClsFieldParser.ConvertToString("date"), ClsFieldParser.dateformat.yyyyMMdd, "-"), True) & "+" & ClsFieldParser.ConvertToString("Yr") & " as [Month]," & _
                    "SUM([New Count]) AS [New Count],SUM([New Amount]) AS [New Amount] ," & _
                    "SUM([Booked Count]) AS [Booked Count],SUM([Booked Amount])AS [Booked Amount]," & _
                    "SUM([Lost Count]) AS [Lost Count],SUM([Lost Amount])AS [Lost Amount]," & _
                    "SUM([Cancelled Count]) AS [Cancelled Count] ,SUM([Cancelled Amount])AS [Cancelled Amount] " & _
                    " FROM " & _
                    " ( " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " COUNT(enqID) AS [New Count],SUM(enqAmount) AS [New Amount]," & _
                    " 0 AS [Booked Count],0 AS [Booked Amount],0 AS [Lost Count],0 AS [Lost Amount]," & _
                    " 0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                    " FROM Enquiry WHERE enqStatus_syscID <> -1 AND " & ls_Where & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " UNION ALL " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " 0 AS [New Count],0 AS [New Amount]," & _
                    " COUNT(enqID) AS [Booked Count],SUM(enqBookedAmount) AS [Booked Amount]," & _
                    " 0 AS [Lost Count],0 AS [Lost Amount],0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                    " FROM Enquiry WHERE enqStatus_syscID = 1 AND " & ls_Where & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " UNION ALL " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " 0 AS [New Count],0 AS [New Amount],0 AS [Booked Count],0 AS [Booked Amount]," & _
                    " COUNT(enqID) AS [Lost Count],SUM(enqAmount)AS [Lost Amount]," & _
                    " 0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                    " FROM Enquiry WHERE enqStatus_syscID = 2 AND " & ls_Where & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " UNION ALL " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " 0 AS [New Count],0 AS [New Amount],0 AS [Booked Count],0 AS [Booked Amount]," & _
                    " 0 AS [Lost Count],0 AS [Lost Amount]," & _
                    " COUNT(enqID) AS [Cancelled Count], SUM(enqAmount) AS [Cancelled Amount]" & _
                    " FROM Enquiry WHERE enqStatus_syscID = 3 AND " & ls_Where & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " )a GROUP BY yr,[Month],date ORDER BY yr"


                Case 60
                    ls_SQL = ""
                    lo_ConditionBuilder.BaseQuery = ls_SQL
                    lo_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lo_From_Date, lo_To_Date, True)
                    ' The condition names Team.empID, which only resolves inside the EXISTS
                    ' subquery that joins Team. It keeps enquiries whose employee sits in a team
                    ' whose empID is gl_EmpID.
                    lo_ConditionBuilder.Add("Team.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
                    ' A value of 0 is the <<All>> row that wp_CheckRightsOnLoad adds to cboTeam.
                    ' With it, no tID condition is added and every team matching gl_EmpID counts.
                    If cboTeam.SelectedValue <> 0 Then
                        lo_ConditionBuilder.Add("Team.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboTeam.SelectedValue, , True)
                    End If
                    ls_Where = lo_ConditionBuilder.GetQuery()

                    ' Same shape as the module 59 query. Each inner select checks the Team
                    ' conditions in ls_Where through an EXISTS subquery over TeamEmployee and
                    ' Team, so each enquiry counts once.
                    ls_SQL = "SELECT " & ClsFieldParser.GetMonthname(ClsFieldParser.FormatDateField(ClsFieldParser.ConvertToString("Yr") & " +  '-'  +  " & ClsFieldParser.ConvertToString("Month") & " + '-' + " & _
                    ClsFieldParser.ConvertToString("date"), ClsFieldParser.dateformat.yyyyMMdd, "-"), True) & "+" & ClsFieldParser.ConvertToString("Yr") & " as [Month]," & _
                    "SUM([New Count]) AS [New Count],SUM([New Amount]) AS [New Amount] ," & _
                    "SUM([Booked Count]) AS [Booked Count],SUM([Booked Amount])AS [Booked Amount]," & _
                    "SUM([Lost Count]) AS [Lost Count],SUM([Lost Amount])AS [Lost Amount]," & _
                    "SUM([Cancelled Count]) AS [Cancelled Count] ,SUM([Cancelled Amount])AS [Cancelled Amount] " & _
                    " FROM " & _
                    " ( " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " COUNT(enqID) AS [New Count],SUM(enqAmount) AS [New Amount]," & _
                    " 0 AS [Booked Count],0 AS [Booked Amount],0 AS [Lost Count],0 AS [Lost Amount]," & _
                    " 0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                    " FROM Enquiry " & _
                    " WHERE enqStatus_syscID <> -1 AND EXISTS (SELECT 1 FROM TeamEmployee " & _
                    " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                    " WHERE TeamEmployee.empID = Enquiry.empID AND " & ls_Where & ")" & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " UNION ALL " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " 0 AS [New Count],0 AS [New Amount],COUNT(enqID) AS [Booked Count]," & _
                    " SUM(enqBookedAmount) AS [Booked Amount],0 AS [Lost Count]," & _
                    " 0 AS [Lost Amount],0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                    " FROM Enquiry " & _
                    " WHERE enqStatus_syscID = 1 AND EXISTS (SELECT 1 FROM TeamEmployee " & _
                    " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                    " WHERE TeamEmployee.empID = Enquiry.empID AND " & ls_Where & ")" & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " UNION ALL " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " 0 AS [New Count],0 AS [New Amount],0 AS [Booked Count],0 AS [Booked Amount]," & _
                    " COUNT(enqID) AS [Lost Count],SUM(enqAmount) AS [Lost Amount]," & _
                    " 0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                    " FROM Enquiry " & _
                    " WHERE enqStatus_syscID = 2 AND EXISTS (SELECT 1 FROM TeamEmployee " & _
                    " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                    " WHERE TeamEmployee.empID = Enquiry.empID AND " & ls_Where & ")" & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " UNION ALL " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " 0 AS [New Count],0 AS [New Amount],0 AS [Booked Count]," & _
                    " 0 AS [Booked Amount],0 AS [Lost Count],0 AS [Lost Amount]," & _
                    " COUNT(enqID) AS [Cancelled Count],SUM(enqAmount) AS [Cancelled Amount]" & _
                    " FROM Enquiry " & _
                    " WHERE enqStatus_syscID = 3 AND EXISTS (SELECT 1 FROM TeamEmployee " & _
                    " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                    " WHERE TeamEmployee.empID = Enquiry.empID AND " & ls_Where & ")" & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " )a GROUP BY yr,[Month],date ORDER BY yr"


                ' The organization scope applies only the date range, so every enquiry in the
                ' Enquiry table within those months is counted.
                Case 61
                    ls_SQL = ""
                    lo_ConditionBuilder.BaseQuery = ls_SQL
                    lo_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lo_From_Date, lo_To_Date, True)

                    ls_Where = lo_ConditionBuilder.GetQuery()


                    ls_SQL = "SELECT " & ClsFieldParser.GetMonthname(ClsFieldParser.FormatDateField(ClsFieldParser.ConvertToString("Yr") & " +  '-'  +  " & ClsFieldParser.ConvertToString("Month") & " + '-' + " & _
                    ClsFieldParser.ConvertToString("date"), ClsFieldParser.dateformat.yyyyMMdd, "-"), True) & "+" & ClsFieldParser.ConvertToString("Yr") & " as [Month]," & _
                    "SUM([New Count]) AS [New Count],SUM([New Amount]) AS [New Amount] ," & _
                    "SUM([Booked Count]) AS [Booked Count],SUM([Booked Amount])AS [Booked Amount]," & _
                    "SUM([Lost Count]) AS [Lost Count],SUM([Lost Amount])AS [Lost Amount]," & _
                    "SUM([Cancelled Count]) AS [Cancelled Count] ,SUM([Cancelled Amount])AS [Cancelled Amount] " & _
                    " FROM " & _
                    " ( " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " COUNT(enqID) AS [New Count],SUM(enqAmount) AS [New Amount]," & _
                    " 0 AS [Booked Count],0 AS [Booked Amount],0 AS [Lost Count],0 AS [Lost Amount]," & _
                    " 0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                    " FROM Enquiry WHERE enqStatus_syscID <> -1 AND " & ls_Where & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " UNION ALL " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " 0 AS [New Count],0 AS [New Amount]," & _
                    " COUNT(enqID) AS [Booked Count],SUM(enqBookedAmount) AS [Booked Amount]," & _
                    " 0 AS [Lost Count],0 AS [Lost Amount],0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                    " FROM Enquiry WHERE enqStatus_syscID = 1 AND " & ls_Where & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " UNION ALL " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " 0 AS [New Count],0 AS [New Amount],0 AS [Booked Count],0 AS [Booked Amount]," & _
                    " COUNT(enqID) AS [Lost Count],SUM(enqAmount)AS [Lost Amount]," & _
                    " 0 AS [Cancelled Count],0 AS [Cancelled Amount] " & _
                    " FROM Enquiry WHERE enqStatus_syscID = 2 AND " & ls_Where & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " UNION ALL " & _
                    " SELECT 1 as date, Month(enqDate) AS [Month], YEAR(enqDate) as Yr, " & _
                    " 0 AS [New Count],0 AS [New Amount],0 AS [Booked Count],0 AS [Booked Amount]," & _
                    " 0 AS [Lost Count],0 AS [Lost Amount]," & _
                    " COUNT(enqID) AS [Cancelled Count], SUM(enqAmount) AS [Cancelled Amount]" & _
                    " FROM Enquiry WHERE enqStatus_syscID = 3 AND " & ls_Where & _
                    " GROUP BY Month(enqDate),YEAR(enqDate)" & _
                    " )a GROUP BY yr,[Month],date ORDER BY yr"

            End Select

            ' Rebinding the grid raises its InitializeLayout event, which rebuilds the total row
            ' for the new columns.
            ugMonthlyReport.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

        Catch ex As Exception
            ' Any failure, including a SQL error, lands here. Because the DataSource assignment is
            ' then skipped, the grid keeps whatever it showed before.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

#Region "Form Methods"

    Private Sub frmMonthlyReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            ' Drops the objfrmMonthlyReport reference once this form has closed, so it no longer
            ' points at a closed instance.
            objfrmMonthlyReport = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

    End Sub

    Private Sub frmMonthlyReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' This call must run before wp_Fill. For module 60 it loads cboTeam and selects a row,
            ' and wp_Fill reads cboTeam.SelectedValue.
            wp_CheckRightsOnLoad()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
      
    End Sub

    Private Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            ' Reloads the grid from the current picker months. The preset menu items do not do
            ' this themselves, so Show is how a new range takes effect.
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
       
    End Sub

    Private Sub tsbExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExportToExcel.Click
        Cursor = Cursors.WaitCursor
        Try
            ' With nothing to export the handler returns quietly. The cursor is restored here
            ' because Exit Sub skips the reset at the end.
            If ugMonthlyReport.Rows.Count = 0 Then
                Cursor = Cursors.Arrow
                Exit Sub
            End If

            Dim ls_CurDate As String = System.DateTime.Now.ToShortDateString
            Dim ls_CurTime As String = System.DateTime.Now.ToLongTimeString
            Dim ls_ReportFileName As String = "Monthly Report"
            Dim ls_ExcelFileName As String
            Dim ls_Path As String

            ' The short date and long time strings depend on the current culture. Only the / and :
            ' separators are replaced, since neither is allowed in a file name. Other culture
            ' separators pass through unchanged.
            ls_CurDate = ls_CurDate.Replace("/", "_")
            ls_CurTime = ls_CurTime.Replace(":", "_")


            ' The export folder is fixed. CreateDirectory also creates any missing parent folders.
            ls_Path = "C:\Temp\EQMS"

            If Not IO.Directory.Exists(ls_Path) Then
                IO.Directory.CreateDirectory(ls_Path)
            End If

            ' The name has the form EQMS_Monthly Report_<date>_<time>.xls inside that folder. The
            ' time is to the second, so two exports in the same second get the same name.
            ls_ExcelFileName = ls_Path & "\EQMS_" & ls_ReportFileName & "_" & ls_CurDate & "_" & ls_CurTime & ".xls"

            ugeeMonthlyReport.Export(ugMonthlyReport, ls_ExcelFileName)

            MsgBox("Data exported to Excel ! Filename: " & ls_ExcelFileName, MsgBoxStyle.Information, "Export Report")
            ' The file opens only after the user dismisses the message box, because MsgBox blocks
            ' until it is closed.
            wp_OpenExcelDoc(ls_ExcelFileName)

            ls_CurDate = Nothing
            ls_CurTime = Nothing
            ls_ExcelFileName = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

        Cursor = Cursors.Arrow

    End Sub

    'Sub total for whole grid
    Private Sub ugMonthlyReport_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles ugMonthlyReport.InitializeLayout
        Try
            ' InitializeLayout runs again on every rebinding from wp_Fill. Clearing first stops
            ' each Show click from stacking another set of eight totals. It also keeps indexes 0
            ' to 7 below lined up with the columns in the order they are added. The column keys
            ' must match the SQL aliases exactly, or the lookup throws and the message box
            ' appears.
            ugMonthlyReport.DisplayLayout.Bands(0).Summaries.Clear()
            With ugMonthlyReport.DisplayLayout.Bands(0)
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns("New Count"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns("New Amount"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns("Booked Count"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns("Booked Amount"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns("Lost Count"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns("Lost Amount"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns("Cancelled Count"))
                .Summaries.Add(SummaryType.Sum, ugMonthlyReport.DisplayLayout.Bands(0).Columns("Cancelled Amount"))
            End With
            ' The indexes follow the order of the Add calls above, so Summaries(0) is the New
            ' Count total and Summaries(7) is the Cancelled Amount total.
            ugMonthlyReport.DisplayLayout.Bands(0).Summaries(0).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            ugMonthlyReport.DisplayLayout.Bands(0).Summaries(1).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            ugMonthlyReport.DisplayLayout.Bands(0).Summaries(2).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            ugMonthlyReport.DisplayLayout.Bands(0).Summaries(3).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            ugMonthlyReport.DisplayLayout.Bands(0).Summaries(4).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            ugMonthlyReport.DisplayLayout.Bands(0).Summaries(5).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            ugMonthlyReport.DisplayLayout.Bands(0).Summaries(6).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
            ugMonthlyReport.DisplayLayout.Bands(0).Summaries(7).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
        
    End Sub

    ''' <summary>
    ''' The helper receives both Date locals, and their values are then copied into the pickers. The
    ''' grid is not refreshed until Show is clicked. Any error is shown and swallowed, so the cursor
    ''' reset after the Try always runs.
    ''' </summary>
    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisMonth.Click

        Cursor = Cursors.WaitCursor

        Dim ld_MnthFromDate As Date
        Dim ld_MnthToDate As Date

        Try

            wp_GetThisMonthDate(ld_MnthFromDate, ld_MnthToDate)

            dtpFromMonth.Value = ld_MnthFromDate
            dtpToMonth.Value = ld_MnthToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same pattern as the this-month handler, with wp_GetLastMonthDate choosing the range. wp_Fill
    ''' only reads the month of each picker, so any day within the chosen months gives the same
    ''' report.
    ''' </summary>
    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiLastMonth.Click

        Cursor = Cursors.WaitCursor

        Dim ld_MnthFromDate As Date
        Dim ld_MnthToDate As Date

        Try

            wp_GetLastMonthDate(ld_MnthFromDate, ld_MnthToDate)

            dtpFromMonth.Value = ld_MnthFromDate
            dtpToMonth.Value = ld_MnthToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Sets both pickers from wp_GetQuaterlyDate. As with the other presets, nothing is queried
    ''' until Show is clicked.
    ''' </summary>
    Private Sub tsmiQuaterly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuaterly.Click

        Cursor = Cursors.WaitCursor

        Dim ld_MnthFromDate As Date
        Dim ld_MnthToDate As Date

        Try

            wp_GetQuaterlyDate(ld_MnthFromDate, ld_MnthToDate)

            dtpFromMonth.Value = ld_MnthFromDate
            dtpToMonth.Value = ld_MnthToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Sets both pickers from wp_GetHalfYearlyDate and leaves the grid unchanged until Show is
    ''' clicked.
    ''' </summary>
    Private Sub tsmiHalfYearly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiHalfYearly.Click

        Cursor = Cursors.WaitCursor

        Dim ld_MnthFromDate As Date
        Dim ld_MnthToDate As Date

        Try

            wp_GetHalfYearlyDate(ld_MnthFromDate, ld_MnthToDate)

            dtpFromMonth.Value = ld_MnthFromDate
            dtpToMonth.Value = ld_MnthToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

        Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Sets both pickers from wp_GetThisYearDate and leaves the grid unchanged until Show is
    ''' clicked.
    ''' </summary>
    Private Sub tsmiYearly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiYearly.Click

        Cursor = Cursors.WaitCursor

        Dim ld_MnthFromDate As Date
        Dim ld_MnthToDate As Date

        Try

            wp_GetThisYearDate(ld_MnthFromDate, ld_MnthToDate)

            dtpFromMonth.Value = ld_MnthFromDate
            dtpToMonth.Value = ld_MnthToDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

        Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Opens the preset menu (this month, last month, quarterly, half-yearly, yearly). The point is
    ''' taken relative to btnDates, so the menu appears 2 pixels right of and below the button's
    ''' top-left corner.
    ''' </summary>
    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click

        Cursor = Cursors.WaitCursor
        Dim lp_Point As New Point

        Try

            lp_Point.X = 2
            lp_Point.Y = 2

            cmsMonthlyReport.Show(btnDates, lp_Point)

            lp_Point = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

        Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Local Methods"

    ''' <summary>
    ''' UseShellExecute hands the path to the operating shell, which opens the .xls file with the
    ''' application registered for that file type. Disposing the Process object afterwards releases
    ''' only this handle and does not close the opened application. A failure, for example no
    ''' registered application, is reported in a message box.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)

        Try

            Dim lo_Process As New Process
            Dim lo_ProcessStartInfo As New ProcessStartInfo
            With lo_ProcessStartInfo
                .FileName = File
                .UseShellExecute = True
                .WindowStyle = ProcessWindowStyle.Maximized
            End With

            lo_Process.StartInfo = lo_ProcessStartInfo
            lo_Process.Start()
            lo_Process.Dispose()
            lo_ProcessStartInfo = Nothing
            GC.Collect()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Applies per-module settings: the export right, the window title, and for module 60 the team
    ''' label and selector. When gl_ProfileID is -1 the whole block is skipped, so the title, the
    ''' team combo and the export button keep their designer state.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Dim ls_Sql As String


        Try

            If gl_ProfileID <> -1 Then
                Select Case wl_ModID

                    Case 59
                        wf_CheckModuleRights(59, wb_Export)
                        Me.Text = "My Monthly Report"

                    Case 60
                        wf_CheckModuleRights(60, wb_Export)

                        ' The label text is appended to, not replaced, so the suffix relies on
                        ' this method running once per form instance, as it does from Load.
                        lblProDet.Text &= " (Team)"
                        Me.Text = "Team Monthly Report"
                        lblTeam.Visible = True
                        cboTeam.Visible = True

                        ' Lists the teams whose empID is gl_EmpID, plus one row with value 0
                        ' labelled <<All>>. Each Team row repeats that constant row, and UNION
                        ' keeps only one copy. The <<All>> row comes from FROM Team, so it appears
                        ' only when Team has at least one row.
                        ls_Sql = " SELECT tID,tName FROM Team WHERE " & _
                                 "empID = " & gl_EmpID & _
                                 " UNION   SELECT '0','<<All>>' FROM Team "

                        cboTeam.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
                        cboTeam.DisplayMember = "tName"
                        ' ValueMember is set so that SelectedValue returns tID, which wp_Fill
                        ' compares with 0 and passes into the team condition.
                        cboTeam.ValueMember = "tID"

                        ' Selects whichever row the query returns first. An empty list leaves
                        ' nothing selected.
                        If cboTeam.Items.Count > 0 Then
                            cboTeam.SelectedIndex = 0
                        End If

                    Case 61
                        wf_CheckModuleRights(61, wb_Export)
                        lblProDet.Text &= " (Organization)"
                        Me.Text = "Organization Monthly Report"

                End Select

                ' Copies the right found by wf_CheckModuleRights onto the export button. The
                ' button is the only way to reach the Excel export.
                If wb_Export = False Then
                    tsbExportToExcel.Enabled = False
                ElseIf wb_Export = True Then
                    tsbExportToExcel.Enabled = True
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try

    End Sub

#End Region

End Class
