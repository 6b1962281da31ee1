' Drives a per-employee dashboard form: it fills summary text boxes, a chart, grids and a list
' from the Enquiry tables for the logged-in employee, gl_EmpID, and shows that employee's
' follow-ups for one day as appointments. The month view umvmMonth is the hub. Its active day
' chooses the day whose follow-ups wp_Retrieve loads into odt_Followup and draws in udvDay.
' Scrolling it sets wl_Year and wi_Month, which wp_FillMyDashBoard and wp_PenidingForFollowup
' read. Clicking an appointment stores its enquiry in wl_EnqID, and tsmiFollowup hands that
' enquiry to the shared follow-up form.
Imports Infragistics.Win.UltraWinSchedule
Public Class frmMy_Dashboard
    Implements IMaster

    ''' <summary>
    ''' Year and month of the month range used by the summary counts; only
    ''' umvmMonth_BeforeMonthScroll assigns them in this class, and wp_FillMyDashBoard reads them.
    ''' </summary>
    Dim wl_Year As Long
    Dim wi_Month As Integer
    ''' <summary>
    ''' Holds the follow-ups of the active day. wp_DataTable builds its columns, wp_Retrieve fills
    ''' it, and udvDay_Click finds rows in it by primary key.
    ''' </summary>
    Dim odt_Followup As New DataTable
    Dim dt_Date As Date = Today
    ''' <summary>
    ''' DataKey of the appointment last clicked in udvDay, which matches an EFStaticID in
    ''' odt_Followup; 0 means no appointment was selected.
    ''' </summary>
    Dim wl_StaticID As Long
    ''' <summary>
    ''' Enquiry of the clicked appointment; wp_ShowFollowupDetails does nothing while it is 0.
    ''' </summary>
    Dim wl_EnqID As Long

#Region "Variables"
    ''' <summary>
    ''' Shared by wp_Retrieve, which builds appointments, and by udvDay_Click, which uses it as its
    ''' loop variable over selected appointments.
    ''' </summary>
    Dim OAppointment As Appointment
#End Region

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    ''' <summary>
    ''' Empties the follow-up table and the day view together, so a later wp_Retrieve starts from
    ''' nothing and does not add a second copy of each appointment.
    ''' </summary>
    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            odt_Followup.Clear()
            udvDay.CalendarInfo.Appointments.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    ''' <summary>
    ''' Loads four views for the current employee, each from its own query: pending follow-ups,
    ''' recent enquiries, open enquiries by type and recent documents. Each grid's columns are sized
    ''' by position, so the order of columns in each SELECT must stay in step with the width lines
    ''' that follow it.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ldt_Report As New DataTable
        Dim lSQLConBuilder As New ClsConditionBuilder
        Dim lstrQuery As String
        Try
            ' Pending follow-ups are open enquiries (status 0) whose next follow-up date is today
            ' or earlier; the builder appends the employee and date conditions to this base.
            lstrQuery = "SELECT Enquiry.enqID AS [Enquiry No],Enquiry.enqName AS [Customer]," & _
            " Enquiry.enqNextFupDate AS [Followup Date],Enquiry.enqNextFupRemarks AS [Followup Remarks] FROM Enquiry " & _
            "LEFT JOIN Customer ON Customer.cusID = Enquiry.cusID WHERE enqStatus_syscID = 0 "

            lSQLConBuilder.BaseQuery = lstrQuery
            lSQLConBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lSQLConBuilder.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
            ClsConditionBuilder.DataType.DateType, Today, Nothing, True)
            lstrQuery = lSQLConBuilder.GetQuery()

            grdPFFollowup.DataSource = clsDataStore.Access.FillStatement(lstrQuery)

            With grdPFFollowup
                .Columns(0).Width = 85
                .Columns(1).Width = 120
                .Columns(2).Width = 120
                .Columns(3).Width = 120
            End With

            'Recently created enquiries

            lstrQuery = "SELECT TOP 10 enqID AS [Enquiry No],enqDate AS [Date],Enquiry.enqName AS [Customer], Enquiry.enqContactPerson AS [Contact Person] FROM Enquiry " & _
            " LEFT JOIN Customer ON Customer.cusID = Enquiry.cusID " & _
            " WHERE Enquiry.empID = " & gl_EmpID & " ORDER BY enqID DESC"

            grdRecEnq.DataSource = clsDataStore.Access.FillStatement(lstrQuery)
            With grdRecEnq
                .Columns(0).Width = 85
                .Columns(1).Width = 80
                .Columns(2).Width = 150
                .Columns(3).Width = 150
            End With

            'Open enquiries by type
            lstrQuery = "SELECT usrChild.usrcName,COUNT(enqType_usrcID) AS [Count],0.01 AS [%]   FROM Enquiry " & _
                        " LEFT JOIN usrChild ON Enquiry.enqType_usrcID = usrChild.usrcID" & _
                        " WHERE enqStatus_syscID = 0 AND Enquiry.empID = " & gl_EmpID & _
                        " GROUP BY usrcName "
            clsDataStore.Access.FillStatement(lstrQuery, ldt_Report)

            ' The chart is given Nothing when the query returns no rows, so EmptyChartText is
            ' shown instead of an empty series.
            If ldt_Report.Rows.Count > 0 Then
                ucOpenEnq.DataSource = ldt_Report
            Else
                ucOpenEnq.DataSource = Nothing
                ucOpenEnq.EmptyChartText = "Data not available"
            End If

            'Recently created documents
            ldt_Report = New DataTable
            ' Takes up to ten rows from each of the attachment, FTP and link tables, so the union
            ' holds at most 30 rows. Every branch is aliased to the same four column names, which
            ' UNION ALL needs in order to stack them.
            lstrQuery = "SELECT TOP 10 EnquiryAttachment.enqID AS [Enquiry No],eaDate AS [Date]," & _
                        " usrChild.usrcName AS [Type],eaRemarks AS [Remarks] FROM (EnquiryAttachment " & _
                        " LEFT JOIN usrChild ON usrChild.usrcID = EnquiryAttachment.eaType_usrcID ) LEFT JOIN Enquiry" & _
                        " ON Enquiry.enqID = EnquiryAttachment.enqID WHERE Enquiry.empID = " & gl_EmpID & " UNION ALL" & _
                        " SELECT TOP 10 EnquiryFTP.enqID AS [Enquiry No],efDate AS [Date], usrChild.usrcName AS [Type],efRemarks AS [Remarks] FROM (EnquiryFTP " & _
                        " LEFT JOIN usrChild ON usrChild.usrcID = EnquiryFTP.efType_usrcID ) LEFT JOIN Enquiry" & _
                        " ON Enquiry.enqID = EnquiryFTP.enqID WHERE Enquiry.empID = " & gl_EmpID & " UNION ALL" & _
                        " SELECT TOP 10 EnquiryLink.enqID AS [Enquiry No],elDate AS [Date], usrChild.usrcName AS [Type],elRemarks AS [Remarks] FROM (EnquiryLink " & _
                        " LEFT JOIN usrChild ON usrChild.usrcID = EnquiryLink.elType_usrcID ) LEFT JOIN Enquiry" & _
                        " ON Enquiry.enqID = EnquiryLink.enqID WHERE Enquiry.empID = " & gl_EmpID & ""
            clsDataStore.Access.FillStatement(lstrQuery, ldt_Report)

            ' The sort works on the DefaultView and not on the rows, and the grid binds to that
            ' view, so across all three sources the newest document comes first.
            ldt_Report.DefaultView.Sort = "Date DESC"

            grdRecentDoc.DataSource = ldt_Report
            With grdRecentDoc
                .Columns(0).Width = 85
                .Columns(1).Width = 110
                .Columns(2).Width = 120
                .Columns(3).Width = 120
            End With

            'Recent booked enquiries

            lstrQuery = "SELECT TOP 10 enquiry.enqID AS [Enquiry No],Enquiry.enqStatusDate AS [Booked Date], Enquiry.enqName AS [Customer],enqBookedAmount AS [Amount] FROM " & _
                        "Enquiry LEFT JOIN Customer ON Customer.cusID = Enquiry.cusID WHERE enqstatus_syscID = 1 AND Enquiry.empID = " & gl_EmpID & " ORDER BY Enquiry.enqStatusDate DESC"
            grdRBEnquiry.DataSource = clsDataStore.Access.FillStatement(lstrQuery)
            With grdRBEnquiry
                .Columns(0).Width = 85
                .Columns(1).Width = 100
                .Columns(2).Width = 150
                .Columns(3).Width = 100

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the follow-ups of the month view's active day into odt_Followup and draws each one
    ''' in udvDay as a locked appointment.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim lstrQuery As String
        Dim ldr_Followup As DataRow
        Dim lSQLConBuilder As New ClsConditionBuilder
        Dim lstrFollowupTime As String
        Try
            wp_Clear()
            ' The time is formatted in SQL to an hh:mm text under the alias NextFupTime, which
            ' matches the column that wp_DataTable defines, so the fill maps it by name.
            lstrQuery = "SELECT Enquiry.enqID,Enquiry.enqNextFupDate," & ClsFieldParser.FormatTimeField("enqNextfupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
            " AS [NextFupTime],enqName FROM Enquiry " & _
            " WHERE enqStatus_syscID = 0 "
            lSQLConBuilder.BaseQuery = lstrQuery
            lSQLConBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lSQLConBuilder.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Equals, _
                        ClsConditionBuilder.DataType.DateType, umvmMonth.CalendarInfo.ActiveDay.Date, Nothing, True)
            lstrQuery = lSQLConBuilder.GetQuery()

            ' EFStaticID is not in the query, so its AutoIncrement setting gives each filled row a
            ' new key, and appointments are later tied back to rows through that key.
            clsDataStore.Access.FillStatement(lstrQuery, odt_Followup)

            If odt_Followup.Rows.Count > 0 Then
                ' Only the first row is checked. If its time is null, the sub returns and no
                ' appointment is drawn for that day at all.
                If odt_Followup.Rows(0).IsNull("NextFupTime") Then
                    'If enqNextFupTime is NULL
                    Exit Sub
                End If
            End If

            For Each ldr_Followup In odt_Followup.Rows
                lstrFollowupTime = ldr_Followup("NextFupTime")
                ldr_Followup("NextFupTime") = ldr_Followup("NextFupTime")
                ' The start and the end are the same moment, so each follow-up is a zero-length
                ' appointment at its follow-up time.
                OAppointment = New Appointment(CDate(ldr_Followup("NextFupTime")), CDate(ldr_Followup("NextFupTime")))
                OAppointment.Subject = ldr_Followup("enqName")
                ' The DataKey is the row's EFStaticID; udvDay_Click reads it back and passes it to
                ' Rows.Find.
                OAppointment.DataKey = ldr_Followup("EFStaticID")
                ' Locked keeps the user from moving or editing the appointment in the day view.
                OAppointment.Locked = True
                udvDay.CalendarInfo.Appointments.Add(OAppointment).BarColor = Color.DarkGray
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the shared reference lets the code that opens this dashboard create a new instance
    ''' after this one has closed.
    ''' </summary>
    Private Sub frmMy_Dashboard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ObjFrmMyDashboard = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' wp_DataTable has to run before wp_Retrieve, because wp_Retrieve fills and looks up
    ''' odt_Followup by the columns and key that wp_DataTable creates.
    ''' </summary>
    Private Sub frmMy_Dashboard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Try
            Icon = My.Resources.GalbetiaLogo

            wp_DataTable()
            wp_FillMyDashBoard()

            ' The labels show the active day as two digits and as the short month name plus the
            ' year; for example, day 5 of the third month shows "05" and "Mar" followed by the
            ' year.
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the chart's own invalid-data message with centred, bold, dark-gray text.
    ''' FontSizeBestFit is turned off so the 12-point font is kept rather than resized.
    ''' </summary>
    Private Sub ucOpenEnq_InvalidDataReceived(ByVal sender As System.Object, ByVal e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucOpenEnq.InvalidDataReceived
        Try
            e.Text = "Data Not Available."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Fires before the view moves. The new first month is stored first, because both calls that
    ''' follow read wl_Year and wi_Month; for that month they mark the follow-up days and recompute
    ''' the summaries.
    ''' </summary>
    Private Sub umvmMonth_BeforeMonthScroll(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.BeforeMonthScrollEventArgs) Handles umvmMonth.BeforeMonthScroll
        Try
            wl_Year = e.NewFirstMonth.Year.YearNumber
            wi_Month = e.NewFirstMonth.MonthNumber
            wp_PenidingForFollowup(wi_Month, wl_Year)
            wp_FillMyDashBoard()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Moving the month changes the active day, so the labels and the day's follow-ups are
            ' refreshed from it afterwards.
            umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.PreviousMonth)
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.NextMonth)
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A click can change the active day, so the summaries, labels and day appointments are all
    ''' rebuilt from the current selection.
    ''' </summary>
    Private Sub umvmMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles umvmMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            lblDate.Text = Format(umvmMonth.CalendarInfo.ActiveDay.Date, "dd")
            lblMonth.Text = MonthName(umvmMonth.CalendarInfo.ActiveDay.Date.Month, True) & " " & umvmMonth.CalendarInfo.ActiveDay.Date.Year
            wp_FillMyDashBoard()
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Finds the enquiry behind the first selected appointment and turns the follow-up menu item on
    ''' only if there is one.
    ''' </summary>
    Private Sub udvDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udvDay.Click
        Dim llng_Row As Long
        Dim ldr_Row As DataRow
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_StaticID = 0
            ' Only the first selected appointment is used; with none selected, wl_StaticID stays
            ' 0.
            For Each OAppointment In Me.udvDay.CalendarInfo.SelectedAppointments.All
                wl_StaticID = OAppointment.DataKey
                Exit For
            Next
            If wl_StaticID = 0 Then
                tsmiFollowup.Enabled = False
            Else
                tsmiFollowup.Enabled = True
            End If

            ' Find searches the EFStaticID primary key. When no row matches it returns Nothing,
            ' and IndexOf then gives -1, which leaves the Try before wl_EnqID is changed.
            ldr_Row = odt_Followup.Rows.Find(wl_StaticID)
            llng_Row = odt_Followup.Rows.IndexOf(ldr_Row)
            If llng_Row = -1 Then Exit Try
            wl_EnqID = odt_Followup.Rows(llng_Row)("enqID")

            If odt_Followup.Rows.Count = 0 Then
                MsgBox("Their is no Task!", MsgBoxStyle.Information, "EQMS")
            Else

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens follow-up details for the enquiry chosen by the last udvDay_Click.
    ''' </summary>
    Private Sub tsmiFollowup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFollowup.Click
        Try
            wp_ShowFollowupDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Gives the form and its tool strip the shared back color from BasCommon.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            BackColor = BasCommon.gc_BackColor
            tsDashboard.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the summary boxes, the open-by-type chart, the document count and the list of
    ''' enquiries that have no follow-up date. Only the "till date" open total ignores the month;
    ''' the new, booked, lost, cancelled and document figures cover the month held in wl_Year and
    ''' wi_Month.
    ''' </summary>
    Private Sub wp_FillMyDashBoard()
        Dim oDrVersion As DataRow
        Dim ldt_Report As New DataTable
        Dim llng_Count As Long
        Dim lSQLConBuilder As New ClsConditionBuilder
        Dim lSQLConBuilder1 As New ClsConditionBuilder
        Dim lSQLConBuilder2 As New ClsConditionBuilder
        Dim lstrQuery As String
        Dim lstrQuery1 As String
        Dim lstrQuery2 As String
        Dim odt_Report As New DataTable
        Dim lstr_Query As String
        Try

            ' The number of days sets the last day of the month range; for month 4 it is 30, so
            ' every Between below runs from "Y/4/01" to "Y/4/30", where Y is wl_Year.
            llng_Count = System.DateTime.DaysInMonth(wl_Year, wi_Month)

            'Open Enquiry
            lstr_Query = "SELECT usrChild.usrcName,COUNT(enqType_usrcID) AS [Count],0.01 AS [%]   FROM Enquiry " & _
                        " LEFT JOIN usrChild ON Enquiry.enqType_usrcID = usrChild.usrcID" & _
                        " WHERE enqStatus_syscID = 0 AND Enquiry.empID = " & gl_EmpID & _
                        " GROUP BY usrcName "
            clsDataStore.Access.FillStatement(lstr_Query, ldt_Report)

            If ldt_Report.Rows.Count > 0 Then
                ucOpenEnq.DataSource = ldt_Report
            Else
                ucOpenEnq.DataSource = Nothing
                ucOpenEnq.EmptyChartText = "Data not available"
            End If
            'Till Date
            lstr_Query = "SELECT " & ClsFieldParser.ConvertToString("COUNT(enqID)") _
                        & " + '/' + " & ClsFieldParser.ConvertToString(ClsFieldParser.FieldIsNull("SUM(enqAmount)", "0")) & _
                        " FROM Enquiry WHERE enqStatus_syscID = 0 " & _
                        " AND empID = " & gl_EmpID

            ' The query is sent once for the DBNull test and once more for the value; a DBNull
            ' result leaves the box empty.
            txtOpen.Text = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lstr_Query)), "", clsDataStore.Access.GetSingleValue(lstr_Query))

            'New Enquiry
            lSQLConBuilder = New ClsConditionBuilder

            ' New enquiries are counted by enqDate within the month, whereas booked, lost and
            ' cancelled are counted by enqStatusDate.
            lstr_Query = "SELECT " & ClsFieldParser.ConvertToString("COUNT(enqID)") _
                        & " + '/' + " & ClsFieldParser.ConvertToString(ClsFieldParser.FieldIsNull("SUM(enqAmount)", "0")) & _
                        " FROM Enquiry WHERE empID = " & gl_EmpID & " "

            lSQLConBuilder.BaseQuery = lstr_Query
            lSQLConBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, _
            ClsConditionBuilder.DataType.DateType, wl_Year & "/" & wi_Month & "/01", wl_Year & "/" & wi_Month & "/" & llng_Count, True)
            lstr_Query = lSQLConBuilder.GetQuery()

            txtNew.Text = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lstr_Query)), "", clsDataStore.Access.GetSingleValue(lstr_Query))
            'Booked Enquiry
            lSQLConBuilder = New ClsConditionBuilder

            ' Booked totals sum enqBookedAmount; the other totals sum enqAmount.
            lstr_Query = "SELECT " & ClsFieldParser.ConvertToString("COUNT(enqID)") _
                            & " + '/' + " & ClsFieldParser.ConvertToString(ClsFieldParser.FieldIsNull("SUM(enqBookedAmount)", "0")) & _
                            " FROM Enquiry WHERE enqStatus_syscID = 1 " & _
                            " AND empID = " & gl_EmpID

            lSQLConBuilder.BaseQuery = lstr_Query
            lSQLConBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
            ClsConditionBuilder.DataType.DateType, wl_Year & "/" & wi_Month & "/01", wl_Year & "/" & wi_Month & "/" & llng_Count, True)
            lstr_Query = lSQLConBuilder.GetQuery()

            txtBooked.Text = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lstr_Query)), "", clsDataStore.Access.GetSingleValue(lstr_Query))
            'Lost
            lSQLConBuilder = New ClsConditionBuilder

            lstr_Query = "SELECT " & ClsFieldParser.ConvertToString("COUNT(enqID)") _
                            & " + '/' + " & ClsFieldParser.ConvertToString(ClsFieldParser.FieldIsNull("SUM(enqAmount)", "0")) & _
                            " FROM Enquiry WHERE enqStatus_syscID = 2 " & _
                             " AND empID = " & gl_EmpID

            lSQLConBuilder.BaseQuery = lstr_Query
            lSQLConBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
            ClsConditionBuilder.DataType.DateType, wl_Year & "/" & wi_Month & "/01", wl_Year & "/" & wi_Month & "/" & llng_Count, True)
            lstr_Query = lSQLConBuilder.GetQuery()

            txtLost.Text = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lstr_Query)), "", clsDataStore.Access.GetSingleValue(lstr_Query))
            'Cancelled
            lSQLConBuilder = New ClsConditionBuilder

            lstr_Query = "SELECT " & ClsFieldParser.ConvertToString("COUNT(enqID)") _
                            & " + '/' + " & ClsFieldParser.ConvertToString(ClsFieldParser.FieldIsNull("SUM(enqAmount)", "0")) & _
                            " FROM Enquiry WHERE enqStatus_syscID = 3 " & _
                             " AND empID = " & gl_EmpID

            lSQLConBuilder.BaseQuery = lstr_Query
            lSQLConBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, _
            ClsConditionBuilder.DataType.DateType, wl_Year & "/" & wi_Month & "/01", wl_Year & "/" & wi_Month & "/" & llng_Count, True)
            lstr_Query = lSQLConBuilder.GetQuery()

            txtCancelled.Text = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(lstr_Query)), "", clsDataStore.Access.GetSingleValue(lstr_Query))
            'Document
            lSQLConBuilder = New ClsConditionBuilder

            ' Starting from an empty base query, the builder's output is used only as the date
            ' condition, which is spliced after " AND " in the three-part document query below;
            ' there is one builder for each table's own date column.
            lstrQuery = ""

            lSQLConBuilder.BaseQuery = lstrQuery
            lSQLConBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, _
            ClsConditionBuilder.DataType.DateType, wl_Year & "/" & wi_Month & "/01", wl_Year & "/" & wi_Month & "/" & llng_Count, True)
            lstrQuery = lSQLConBuilder.GetQuery()
            'Document 1
            lSQLConBuilder1 = New ClsConditionBuilder
            lstrQuery1 = ""
            lSQLConBuilder1.BaseQuery = lstrQuery1
            lSQLConBuilder1.Add("efDate", ClsConditionBuilder.ComparisionOperator.Between, _
            ClsConditionBuilder.DataType.DateType, wl_Year & "/" & wi_Month & "/01", wl_Year & "/" & wi_Month & "/" & llng_Count, True)
            lstrQuery1 = lSQLConBuilder1.GetQuery()
            'Document 2
            lSQLConBuilder2 = New ClsConditionBuilder
            lstrQuery2 = ""
            lSQLConBuilder2.BaseQuery = lstrQuery2
            lSQLConBuilder2.Add("elDate", ClsConditionBuilder.ComparisionOperator.Between, _
            ClsConditionBuilder.DataType.DateType, wl_Year & "/" & wi_Month & "/01", wl_Year & "/" & wi_Month & "/" & llng_Count, True)
            lstrQuery2 = lSQLConBuilder2.GetQuery()

            ' Each branch of the UNION ALL returns one row holding a single count, one each for
            ' attachments, FTP entries and links.
            lstr_Query = "SELECT COUNT(eaID) AS [Count]  FROM (EnquiryAttachment " & _
                          " LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryAttachment.enqID) " & _
                          " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                          " WHERE Enquiry.empID = " & gl_EmpID & " AND " & lstrQuery & " UNION ALL " & _
                          " SELECT COUNT(efID) AS [Count]  FROM(EnquiryFTP " & _
                          " LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryFTP.enqID )" & _
                          " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                          " WHERE Enquiry.empID = " & gl_EmpID & " AND " & lstrQuery1 & " UNION ALL " & _
                          " SELECT COUNT(elID) AS [Count]  FROM (EnquiryLink " & _
                          " LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryLink.enqID) " & _
                          " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                          " WHERE Enquiry.empID = " & gl_EmpID & " AND " & lstrQuery2 & ""

            clsDataStore.Access.FillStatement(lstr_Query, odt_Report)

            If odt_Report.Rows.Count > 0 Then
                ' Compute adds the counts of the branch rows; counts of 2, 0 and 5 show "7".
                txtDocument.Text = CStr(odt_Report.Compute("SUM(Count)", ""))
            End If


            ldt_Report = New DataTable

            ' Open enquiries that have no next follow-up date are listed so they can be seen
            ' without a calendar entry.
            lstr_Query = "SELECT enqID,enqName  FROM Enquiry " & _
                         " WHERE enqNextfupDate IS NULL AND enqStatus_syscID = 0 " & _
                         " AND Enquiry.empID = " & gl_EmpID

            clsDataStore.Access.FillStatement(lstr_Query, ldt_Report)

            For Each oDrVersion In ldt_Report.Rows
                Dim lstr_EnqNo As String
                ' The display text is rebuilt in place; enquiry 12 of customer X reads "Enquiry
                ' No. 12 of X", while enqID stays the value member.
                lstr_EnqNo = "Enquiry No. " & oDrVersion.Item("enqID") & " of " & oDrVersion.Item("enqName")
                oDrVersion.Item("enqName") = lstr_EnqNo
            Next

            lstEnquiry.DataSource = ldt_Report
            lstEnquiry.DisplayMember = "enqName"
            lstEnquiry.ValueMember = "enqID"

            If lstEnquiry.Items.Count > 0 Then
                ' Clearing the selection keeps the list from showing its first enquiry as chosen
                ' after binding.
                lstEnquiry.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Marks each day in the given month and year on which one of the employee's open enquiries has
    ''' its next follow-up, showing that day bold and in dark magenta on uclMyDashboard.
    ''' </summary>
    Private Sub wp_PenidingForFollowup(ByVal Mnth As Integer, ByVal Year As Long)
        Dim lSQLConBuilder As New ClsConditionBuilder
        Dim lstrQuery As String
        Dim oDrVersion As DataRow
        Dim Date_New As Date
        Dim ldt_data As New DataTable
        ' A single Appearance object is shared by every marked day, so changing it later would
        ' change all of those days at once.
        Dim appDateTime As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Try
            lstrQuery = "SELECT Enquiry.enqNextFupDate " & _
                        " FROM Enquiry LEFT JOIN Customer ON Customer.cusID = Enquiry.cusID" & _
                        " WHERE enqStatus_syscID = 0 AND " & _
                        " MONTH(enqNextFupDate) = " & Mnth & " AND YEAR(enqNextFupDate) = " & Year
            lSQLConBuilder.BaseQuery = lstrQuery
            lSQLConBuilder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, _
            ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)
            lstrQuery = lSQLConBuilder.GetQuery()
            clsDataStore.Access.FillStatement(lstrQuery, ldt_data)

            For Each oDrVersion In ldt_data.Rows
                appDateTime.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                appDateTime.ForeColor = Color.DarkMagenta
                Date_New = oDrVersion.Item("enqNextFupDate")
                ' DaysOfYearLook is indexed by date, so several follow-ups on one day set the same
                ' appearance on it again.
                Me.uclMyDashboard.DaysOfYearLook(Date_New).Appearance = appDateTime
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds odt_Followup with a fixed schema, replacing the table the field held before.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            odt_Followup = New DataTable

            odt_Followup.Columns.Add.ColumnName = "EFStaticID"
            odt_Followup.Columns("EFStaticID").DataType = GetType(Long)
            ' EFStaticID is the primary key that Rows.Find in udvDay_Click searches, and
            ' AutoIncrement starting at 1 fills it for rows that come in without it.
            odt_Followup.PrimaryKey = New DataColumn() _
             {odt_Followup.Columns("EFStaticID")}
            odt_Followup.Columns("EFStaticID").AutoIncrement = True
            odt_Followup.Columns("EFStaticID").AutoIncrementSeed = 1

            odt_Followup.Columns.Add.ColumnName = "enqID"
            odt_Followup.Columns("enqID").DataType = GetType(Long)
            odt_Followup.Columns("enqID").DefaultValue = 0

            odt_Followup.Columns.Add.ColumnName = "enqNextFupDate"
            odt_Followup.Columns("enqNextFupDate").DataType = GetType(DateTime)

            odt_Followup.Columns.Add.ColumnName = "NextFupTime"
            odt_Followup.Columns("NextFupTime").DataType = GetType(DateTime)

            odt_Followup.Columns.Add.ColumnName = "enqName"
            odt_Followup.Columns("enqName").DataType = GetType(String)
            odt_Followup.Columns("enqName").DefaultValue = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the follow-up form for wl_EnqID, creating it as an MDI child of ow_Main when
    ''' ObjFrmFollowUp is Nothing and reusing the open instance otherwise. In both cases
    ''' Remind_EnquiryNo is set before wp_FillByRemind runs.
    ''' </summary>
    Private Sub wp_ShowFollowupDetails()
        Try
            If wl_EnqID = 0 Then Exit Sub
            If IsNothing(ObjFrmFollowUp) = True Then
                ObjFrmFollowUp = New frmFollowUp
                ObjFrmFollowUp.MdiParent = ow_Main
                ObjFrmFollowUp.Remind_EnquiryNo = wl_EnqID
                ObjFrmFollowUp.LoadFolloup = 38
                ' Show comes before wp_FillByRemind, so the form is loaded by the time it is
                ' filled.
                ObjFrmFollowUp.Show()
                ObjFrmFollowUp.wp_FillByRemind()
            Else
                ObjFrmFollowUp.Remind_EnquiryNo = wl_EnqID
                ObjFrmFollowUp.Focus()
                ObjFrmFollowUp.wp_FillByRemind()
                ObjFrmFollowUp.WindowState = FormWindowState.Maximized
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Moves the month view back by one week, not by one month.
    ''' </summary>
    Private Sub btnPrevMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevMonth.Click
        Try
            umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.PreviousWeek)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the month view forward by one week, not by one month.
    ''' </summary>
    Private Sub btnNextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextMonth.Click
        Try
            umvmMonth.PerformAction(Infragistics.Win.UltraWinSchedule.MonthViewMulti.MonthViewMultiAction.NextWeek)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
