''' <summary>
''' Shows the signed-in employee's due enquiry reminders in grdReminder and lets the user open the
''' related follow-up or enquiry screen, stop a reminder, or move its time later. wp_Fill loads
''' dt_Reminder, the grid's data source, and wp_AddTableStyles then labels its six columns; the
''' first column holds the enquiry ID that every per-row action reads. A cell click stores that ID
''' in wl_enqno, and single-row actions refuse to run while it is 0; after writing to the Enquiry
''' table they drop the row from dt_Reminder and reset wl_enqno to 0. Every Close, whether from a
''' button or another route, runs the Closing handler, which re-arms the main form's reminder timer
''' for the next reminder due today and clears ObjectForm.ObjFrmReminder.
''' </summary>
Public Class frmReminder
    Implements ITransaction

    ''' <summary>
    ''' Bound to grdReminder as its DataSource, so clearing it or removing a row here changes the
    ''' grid at once; wp_Fill, wp_Refresh, the Load handler and the remind and snooze procedures all
    ''' work on this one table.
    ''' </summary>
    Dim dt_Reminder As New DataTable     'Table to add data in grid on button click event
    ''' <summary>
    ''' Holds the new remind time as text in the form "yyyy-MM-dd HH:mm", which the snooze
    ''' procedures place inside the quoted value of the enqRemindOn UPDATE.
    ''' </summary>
    Dim wd_RemindDate As String
    ''' <summary>
    ''' Enquiry ID of the row last clicked in the grid; 0 means no enquiry has been picked, and
    ''' wp_ShowFollowupDetails, wp_ShowEnquiryDetails, wp_DoNotRemind and wp_SnoozeReminder then
    ''' show an error on the grid instead of acting.
    ''' </summary>
    Dim wl_enqno As Long = 0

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
    ''' Fill records
    ''' in Datagrid from Database Table 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        ' The query is built as a SELECT ending in "WHERE (", then a first condition group, then
        ' ") OR (", then a second group and a closing ")". This gives rows due today at or before
        ' the current time, plus rows whose remind date is already past. Both groups require the
        ' reminder flag to be true, the employee to be gl_EmpID and the status ID to be 0.
        Dim ls_SQL As String
        Dim ls_SQL1 As String = String.Empty
        Dim ls_SQL2 As String
        Dim ls_SQL3 As String = String.Empty
        Dim lo_Condtion As New ClsConditionBuilder

        Try
            ' The column order here is what wp_AddTableStyles labels by index and what the click,
            ' remind and snooze code read as column 0, so enqID must stay first.
            ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqNextFupDate, " + _
            ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") + ", " + _
            "Enquiry.enqNextFupRemarks,Enquiry.enqName,  Enquiry.enqRemindOn  FROM Enquiry WHERE ("

            ' BaseQuery is left empty so that GetQuery's text can be placed straight after the "("
            ' that ends ls_SQL.
            lo_Condtion.BaseQuery = ls_SQL1
            ' First group: due today at or before now. The time part of enqRemindOn is compared to
            ' the current time as "HH:mm:ss", and its date part must equal today; at 14:00 a
            ' reminder set for today at 13:30 matches and one set for 14:30 does not.
            lo_Condtion.Add(ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.TimeType, Format(Now, "HH:mm:ss"))
            lo_Condtion.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date)
            lo_Condtion.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, , True)
            lo_Condtion.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
            lo_Condtion.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, , True)

            ls_SQL1 = lo_Condtion.GetQuery
            ls_SQL2 = ") OR ("

            ' A new builder is created so the conditions of the first group are not carried into
            ' the second.
            lo_Condtion = New ClsConditionBuilder

            ls_SQL3 = String.Empty
            lo_Condtion.BaseQuery = ls_SQL3
            ' Second group: any reminder dated before today, whatever its time, so missed
            ' reminders from earlier days still appear.
            lo_Condtion.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.LesserThan, ClsConditionBuilder.DataType.DateType, Now.Date)
            lo_Condtion.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, , True)
            lo_Condtion.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
            lo_Condtion.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, , True)

            ls_SQL3 = lo_Condtion.GetQuery

            ls_SQL = ls_SQL + ls_SQL1 + ls_SQL2 + ls_SQL3 + ")"

            ' Fills dt_Reminder, which the callers clear first, so the grid shows only this
            ' query's rows.
            clsDataStore.Access.FillStatement(ls_SQL, dt_Reminder)

            grdReminder.DataSource = dt_Reminder

            ' Clearing the selection leaves no row chosen, so the user must click a row, which
            ' sets wl_enqno, before a single-row action will run.
            If dt_Reminder.Rows.Count > 0 Then
                grdReminder.ClearSelection()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    ''' <summary>
    ''' Load event of form
    ''' used for filling the reminder grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmReminder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Icon = My.Resources.GalbetiaLogo

            ' The wait cursor is restored in the Finally block, so it comes back even if the fill
            ' or styling fails.
            Me.Cursor = Cursors.WaitCursor

            ' Empties the table before the first fill so the grid starts from only the rows
            ' wp_Fill returns.
            dt_Reminder.Clear()

            wp_Fill()

            ' Runs after wp_Fill because it styles columns by index, and those columns exist only
            ' once the grid is bound to the filled table.
            wp_AddTableStyles()

            wp_SetControlEdition()

            ' Preselects the first snooze choice so Snooze All has a value; the combo needs at
            ' least one item, or the Catch shows the error.
            cmbSnooze.Text = cmbSnooze.Items(0).ToString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Closing event of form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmReminder_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Reschedules the main form's reminder timer so it fires when the next reminder due later
        ' today is reached, or after two hours when none is left. It runs on every close,
        ' including the Me.Close calls in the snooze, remind and show-details code.
        Try

            Dim dt As Date
            Dim tmrReminder As Timer

            ' CDate of a time-only string gives that time on the first day of year 1, the same
            ' date part that CDate gives for RemindMeOn below, so DateDiff measures only the gap
            ' in time of day.
            Dim ldt_CurTime As Date = CDate(Now.ToShortTimeString)    'Current Time from System

            Dim ll_DateDiff As Long = 0

            Dim ldt_Command As New DataTable

            Dim lrow_Calldetails As DataRow

            Dim lo_Condtion As New ClsConditionBuilder

            ' Picks the timer of the main form that matches lg_Edition; for an edition value not
            ' listed here tmrReminder stays Nothing, so the next line raises an exception that the
            ' Catch reports and the timer is not re-armed.
            If lg_Edition = 6 Then
                tmrReminder = MyEditionMain.tmrReminder
            ElseIf lg_Edition = 1 Then
                tmrReminder = frmMain.tmrReminder
            ElseIf lg_Edition = 2 Then
                tmrReminder = frmMain.tmrReminder
            ElseIf lg_Edition = 4 Then
                tmrReminder = frmMainEnterprise.tmrReminder
            ElseIf lg_Edition = 3 Then
                tmrReminder = frmMainProfessional.tmrReminder
            ElseIf lg_Edition = 7 Then
                tmrReminder = frmMainProfessional.tmrReminder
            End If

            ' The timer is stopped while its interval is changed and is started again after the
            ' new interval is set.
            tmrReminder.Enabled = False

            Dim ls_Sql As String = "SELECT " + ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmm, ":") _
            + " as RemindMeOn  FROM Enquiry"

            lo_Condtion.BaseQuery = ls_Sql
            ' The same today, reminder-needed, employee and status conditions as wp_Fill's first
            ' group, but with no time limit, so later reminders for today are included; the ORDER
            ' BY makes the first later one the nearest.
            lo_Condtion.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date)
            lo_Condtion.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, , True)
            lo_Condtion.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, , True)
            lo_Condtion.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, , True)
            ls_Sql = lo_Condtion.GetQuery

            ls_Sql = ls_Sql + " ORDER BY Enquiry.enqRemindOn"
            ldt_Command = clsDataStore.Access.FillStatement(ls_Sql)

            If ldt_Command.Rows.Count > 0 Then
                For Each lrow_Calldetails In ldt_Command.Rows
                    ' RemindMeOn is compared with the current time formatted as text, and the loop
                    ' stops at the first row that compares greater, which is taken as the next
                    ' reminder due.
                    If lrow_Calldetails("RemindMeOn") > Format(Now, "HH:mm tt") Then
                        dt = CDate(lrow_Calldetails("RemindMeOn"))
                        Exit For
                    End If
                Next
            End If

            ' When no later row was found, dt keeps the Date default at midnight of year 1, so the
            ' difference is zero or negative and the two-hour interval is used. Example: now
            ' 14:00, next reminder 14:30, difference 1800 seconds, interval 1,800,000 ms.
            ll_DateDiff = DateDiff(DateInterval.Second, ldt_CurTime, dt)

            If ll_DateDiff <= 0 Then
                ' 7,200,000 ms is two hours.
                tmrReminder.Interval = 7200000
            Else
                ' Timer.Interval is in milliseconds, hence the seconds are multiplied by 1000.
                tmrReminder.Interval = ll_DateDiff * 1000
            End If

            tmrReminder.Enabled = True

            ' Clears the shared reference so it no longer points to this closed form.
            ObjectForm.ObjFrmReminder = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Click event of Close button
    ''' used for closing the form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Click Event
    ''' in Datagrid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdReminder_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdReminder.CellClick
        Try
            If grdReminder.Rows.Count = 0 Then
                Exit Sub
            End If

            ' Reads column 0, the enquiry ID, of the current row; wl_enqno then feeds the show,
            ' remind and snooze procedures.
            wl_enqno = grdReminder.Item(0, grdReminder.CurrentRow.Index).Value
            ' Clears any "Please select enquiry" error set earlier, now that a row has been
            ' picked.
            errProvider.SetError(grdReminder, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Double Click Event
    ''' in Datagrid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdReminder_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdReminder.CellDoubleClick
        Try
            If grdReminder.Rows.Count = 0 Then
                Exit Sub
            End If

            If grdReminder.Rows.Count > 0 Then
                wp_ShowFollowupDetails()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Click event of tool menu item
    ''' Show followup details
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsmShowFollowupDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Calls wp_ShowFollowupDetails without the row-count test that tsmFollowup_Click
            ' makes; the wl_enqno check inside still stops it when no row was picked.
            wp_ShowFollowupDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Click event of tool menu item
    ''' Show followup details
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsmFollowup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFollowup.Click
        Try
            If grdReminder.Rows.Count > 0 Then
                wp_ShowFollowupDetails()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Click event of tool menu item
    ''' Show Enquiry details
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsmEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEnquiry.Click
        Try
            If grdReminder.Rows.Count > 0 Then
                wp_ShowEnquiryDetails()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Click Event of Do Not Remind ToolStripMenuItem
    ''' called wp_DoNotRemind()
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsmDonotRemind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDonotRemind.Click
        Try
            If grdReminder.Rows.Count > 0 Then
                wp_DoNotRemind()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Click event of Do Not Remind All Button
    ''' called wp_DoNotRemindAll()
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDoNotRemindAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoNotRemindAll.Click
        Try
            wp_DoNotRemindAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' 5 Minutes Snooze
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsm5min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm5min.Click
        Try

            ' 5, 10 and 30 are minute codes for wp_SnoozeReminder.
            If grdReminder.Rows.Count > 0 Then wp_SnoozeReminder(5)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' 10 Minutes snooze
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsm10Min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm10Min.Click
        Try
            If grdReminder.Rows.Count > 0 Then wp_SnoozeReminder(10)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' 30 Minutes snooze
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsm30Min_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm30Min.Click
        Try
            If grdReminder.Rows.Count > 0 Then wp_SnoozeReminder(30)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' 1 Hour snooze
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsm1hour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm1hour.Click
        Try
            ' 1 is the one-hour code in wp_SnoozeReminder, not one minute.
            If grdReminder.Rows.Count > 0 Then wp_SnoozeReminder(1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Tomorrow snooze
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsmTomorrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTomorrow.Click
        Try
            ' 0 is the code for tomorrow at 08:00.
            If grdReminder.Rows.Count > 0 Then wp_SnoozeReminder(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Refresh the grid data
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tsmRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRefresh.Click
        Try
            wp_Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Turns the combo text into a snooze code, applies it to every row in the grid, then closes
    ''' the form, which re-arms the reminder timer. The variable holds the same minute, hour or
    ''' tomorrow codes as wp_SnoozeReminder, not a count of hours.
    ''' </summary>
    Private Sub btnSnoozeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSnoozeAll.Click
        Dim ll_snoozeHours As Integer
        Try

            ' With an empty grid nothing happens and the form stays open.
            If grdReminder.Rows.Count > 0 Then
                If cmbSnooze.Text = "" Then
                    errProvider.SetError(cmbSnooze, "Please Select Snooze Value.")
                    Exit Sub
                ElseIf cmbSnooze.Text = "5 Minutes" Then
                    ll_snoozeHours = 5
                ElseIf cmbSnooze.Text = "10 Minutes" Then
                    ll_snoozeHours = 10
                ElseIf cmbSnooze.Text = "30 Minutes" Then
                    ll_snoozeHours = 30
                ElseIf cmbSnooze.Text = "1 Hour" Then
                    ll_snoozeHours = 1
                ElseIf cmbSnooze.Text = "Tomorrow" Then
                    ll_snoozeHours = 0
                End If

                wp_SnoozeReminderAll(ll_snoozeHours)
                errProvider.SetError(cmbSnooze, "")
                ' Blanks the combo so the next Snooze All needs a fresh choice.
                cmbSnooze.Text = ""
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            wp_Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Fill Reminder data
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_Refresh()
        ' Reloads the grid the same way the Load handler does, clearing the table, filling it and
        ' restyling its columns, but keeps the current wl_enqno.
        Try
            dt_Reminder.Clear()

            wp_Fill()

            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Open Followup screen and show Followup details
    ''' in followup Transaction screen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_ShowFollowupDetails()
        ' Passes the picked enquiry to the follow-up form through Remind_EnquiryNo and has it load
        ' by reminder with wp_FillByRemind. A single shared instance in ObjectForm is reused if it
        ' exists, and a new MDI child of ow_Main is made if not.
        Try
            If wl_enqno = 0 Then
                errProvider.SetError(grdReminder, "Please select enquiry")
                Exit Sub
            End If

            If (IsNothing(ObjectForm.ObjFrmFollowUp)) Then
                ObjectForm.ObjFrmFollowUp = New frmFollowUp
                ObjectForm.ObjFrmFollowUp.MdiParent = ow_Main
                ObjectForm.ObjFrmFollowUp.Remind_EnquiryNo = wl_enqno
                ' Closing this form first runs the Closing handler, which re-arms the reminder
                ' timer; wl_enqno was already copied into Remind_EnquiryNo above.
                Me.Close()
                ' Set before Show, so the follow-up form has this value when it is first
                ' displayed.
                ObjectForm.ObjFrmFollowUp.LoadFolloup = 38
                ObjectForm.ObjFrmFollowUp.Show()
                ObjectForm.ObjFrmFollowUp.wp_FillByRemind()
            Else
                ObjectForm.ObjFrmFollowUp.Remind_EnquiryNo = wl_enqno
                Me.Close()

                ' For a form that is already open, it is brought to the front, reloaded for the
                ' new enquiry and maximized.
                ObjectForm.ObjFrmFollowUp.Focus()
                ObjectForm.ObjFrmFollowUp.wp_FillByRemind()
                ObjectForm.ObjFrmFollowUp.WindowState = FormWindowState.Maximized

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Open Enquiry screen and show Enquiry of
    ''' same follow up enquiry in Followup Transaction screen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_ShowEnquiryDetails()
        ' Same pattern as wp_ShowFollowupDetails, but for the shared enquiry form: the picked ID
        ' goes into Remind_EnquiryNo, this form closes, and the enquiry form is shown or focused
        ' and then reloaded with wp_FillByRemind.
        Try
            If wl_enqno = 0 Then
                errProvider.SetError(grdReminder, "Please select enquiry")
                Exit Sub
            End If

            If (IsNothing(ObjectForm.ObjFrmMyNewEnquiry)) Then
                ObjectForm.ObjFrmMyNewEnquiry = New frmMyNewEnquiry

                ObjectForm.ObjFrmMyNewEnquiry.MdiParent = ow_Main
                ObjectForm.ObjFrmMyNewEnquiry.Remind_EnquiryNo = wl_enqno
                Me.Close()

                ObjectForm.ObjFrmMyNewEnquiry.Show()
                ObjectForm.ObjFrmMyNewEnquiry.wp_FillByRemind()

            Else
                ObjectForm.ObjFrmMyNewEnquiry.Remind_EnquiryNo = wl_enqno
                Me.Close()

                ObjectForm.ObjFrmMyNewEnquiry.Focus()
                ObjectForm.ObjFrmMyNewEnquiry.wp_FillByRemind()
                ObjectForm.ObjFrmMyNewEnquiry.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Set IsReminder Needed field false
    ''' in Enquiry Table
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_DoNotRemind()
        Dim ls_SqlUpdate As String
        Try
            If wl_enqno = 0 Then
                errProvider.SetError(grdReminder, "Please select enquiry")
                Exit Sub
            End If

            'Update field in Enquiry table
            ls_SqlUpdate = "UPDATE Enquiry SET enqIsReminderNeeded=0 WHERE enqID=" & wl_enqno
            clsDataStore.Access.UpdateStatement(ls_SqlUpdate)

            ' Removes the row from the bound table by the grid's current row index, which assumes
            ' the grid rows are in the same order as dt_Reminder's rows.
            dt_Reminder.Rows.RemoveAt(grdReminder.CurrentRow.Index)
            ' The current row has moved to another enquiry, so the next action asks for a pick.
            wl_enqno = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            ls_SqlUpdate = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Set IsReminder Needed field false
    ''' of all records in Enquiry Table
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_DoNotRemindAll()
        ' Clears the reminder flag of every enquiry shown in the grid, one UPDATE per row and
        ' keyed on column 0. It needs no picked row. With an empty grid no UPDATE runs, but the
        ' table is still cleared and the form still closes.
        Dim ls_SqlUpdate As String
        Dim lrow_Reminder As Windows.Forms.DataGridViewRow
        Try

            For Each lrow_Reminder In grdReminder.Rows
                'Update field in Enquiry table
                ls_SqlUpdate = "UPDATE Enquiry SET enqIsReminderNeeded=0 WHERE enqID=" & lrow_Reminder.Cells(0).Value
                clsDataStore.Access.UpdateStatement(ls_SqlUpdate)
            Next


            dt_Reminder.Clear()

            ' Closing fires the Closing handler, which re-arms the timer using the flags just
            ' cleared.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            ls_SqlUpdate = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Set Remind On field of enquiry
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_SnoozeReminder(ByVal SnoozeValue As Integer)
        ' Codes: 5, 10 and 30 add that many minutes, 1 adds one hour, and 0 sets tomorrow at
        ' 08:00; any other value leaves only today's date in wd_RemindDate. The UPDATE targets the
        ' enquiry in the grid's current row, and that row is then removed from the table.
        Dim ldt_date As Date
        Dim ls_SqlUpdate As String
        Try

            If wl_enqno = 0 Then
                errProvider.SetError(grdReminder, "Please select enquiry")
                Exit Sub
            End If

            ls_SqlUpdate = ""
            ' The date part is today, or tomorrow when the added time passes midnight. Minute and hour
            ' codes add to the current time, so at 10:15 code 30 gives today's date followed by 10:45.
            wd_RemindDate = Format(Now.Date, "yyyy-MM-dd")

            Select Case SnoozeValue

                Case 5
                    ldt_date = CDate(Now.ToShortTimeString)
                    ldt_date = ldt_date.AddMinutes(5)
                    ' Because ldt_date starts on day 1 of year 1, its Day becomes 2 only when the
                    ' addition crosses midnight, and Day - 1 then adds one day. Example: at 23:50
                    ' with code 30, ldt_date is 00:20 on day 2, so the value is tomorrow's date
                    ' followed by 00:20.
                    wd_RemindDate = Format(Now.Date.AddDays(ldt_date.Day - 1), "yyyy-MM-dd") & " " & FormatDateTime(ldt_date, DateFormat.ShortTime)

                Case 10
                    ldt_date = CDate(Now.ToShortTimeString)
                    ldt_date = ldt_date.AddMinutes(10)
                    wd_RemindDate = Format(Now.Date.AddDays(ldt_date.Day - 1), "yyyy-MM-dd") & " " & FormatDateTime(ldt_date, DateFormat.ShortTime)

                Case 30
                    ldt_date = CDate(Now.ToShortTimeString)
                    ldt_date = ldt_date.AddMinutes(30)
                    wd_RemindDate = Format(Now.Date.AddDays(ldt_date.Day - 1), "yyyy-MM-dd") & " " & FormatDateTime(ldt_date, DateFormat.ShortTime)

                Case 1
                    ldt_date = CDate(Now.ToShortTimeString)
                    ldt_date = ldt_date.AddHours(1)
                    wd_RemindDate = Format(Now.Date.AddDays(ldt_date.Day - 1), "yyyy-MM-dd") & " " & FormatDateTime(ldt_date, DateFormat.ShortTime)
                Case 0
                    ' Tomorrow's date followed by 08:00, whatever the current time is.
                    ldt_date = CDate("08:00")
                    wd_RemindDate = Format(DateAdd(DateInterval.Day, 1, Now.Date), "yyyy-MM-dd") & " " & FormatDateTime(ldt_date, DateFormat.ShortTime)

            End Select


            ' The remind time goes in as quoted text; the WHERE uses column 0 of the grid's
            ' current row.
            ls_SqlUpdate = "UPDATE Enquiry SET enqRemindOn='" + wd_RemindDate + "' WHERE enqID=" & grdReminder.Item(0, grdReminder.CurrentRow.Index).Value

            clsDataStore.Access.UpdateStatement(ls_SqlUpdate)

            ' The row is taken off the grid at once, so the grid no longer lists it while the new
            ' time is pending; wl_enqno is reset so the next action needs a new pick.
            dt_Reminder.Rows.RemoveAt(grdReminder.CurrentRow.Index)
            wl_enqno = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            ls_SqlUpdate = ""
        End Try

    End Sub

    ''' <summary>
    ''' Set Remind On field of enquiry for all
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_SnoozeReminderAll(ByVal SnoozeValue As Integer)
        ' Works out one new remind time with the same codes as wp_SnoozeReminder and writes it to
        ' every enquiry in the grid, so all of them come due together. It does not check wl_enqno
        ' and does not close the form; btnSnoozeAll_Click closes it afterwards.
        Dim ls_SqlUpdate As String
        Dim ldt_date As Date
        Dim lrow_Reminder As Windows.Forms.DataGridViewRow
        Try

            ls_SqlUpdate = ""
            wd_RemindDate = Format(Now.Date, "yyyy-MM-dd")

            Select Case SnoozeValue
                Case 5
                    ldt_date = CDate(Now.ToShortTimeString)
                    ldt_date = ldt_date.AddMinutes(5)
                    wd_RemindDate = Format(Now.Date.AddDays(ldt_date.Day - 1), "yyyy-MM-dd") & " " & FormatDateTime(ldt_date, DateFormat.ShortTime)
                Case 10
                    ldt_date = CDate(Now.ToShortTimeString)
                    ldt_date = ldt_date.AddMinutes(10)
                    wd_RemindDate = Format(Now.Date.AddDays(ldt_date.Day - 1), "yyyy-MM-dd") & " " & FormatDateTime(ldt_date, DateFormat.ShortTime)
                Case 30
                    ldt_date = CDate(Now.ToShortTimeString)
                    ldt_date = ldt_date.AddMinutes(30)
                    wd_RemindDate = Format(Now.Date.AddDays(ldt_date.Day - 1), "yyyy-MM-dd") & " " & FormatDateTime(ldt_date, DateFormat.ShortTime)
                Case 1
                    ldt_date = CDate(Now.ToShortTimeString)
                    ldt_date = ldt_date.AddHours(1)
                    wd_RemindDate = Format(Now.Date.AddDays(ldt_date.Day - 1), "yyyy-MM-dd") & " " & FormatDateTime(ldt_date, DateFormat.ShortTime)
                Case 0
                    ldt_date = CDate("08:00")
                    wd_RemindDate = Format(DateAdd(DateInterval.Day, 1, Now.Date), "yyyy-MM-dd") & " " & FormatDateTime(ldt_date, DateFormat.ShortTime)
            End Select

            For Each lrow_Reminder In grdReminder.Rows
                ls_SqlUpdate = "UPDATE Enquiry SET enqRemindOn='" + wd_RemindDate + "' WHERE enqID=" & lrow_Reminder.Cells(0).Value
                clsDataStore.Access.UpdateStatement(ls_SqlUpdate)
            Next

            ' Empties the grid, since every listed enquiry now has a later remind time.
            dt_Reminder.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            ls_SqlUpdate = ""
        End Try

    End Sub

    ''' <summary>
    ''' Set column headers and styles
    ''' of the reminder grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_AddTableStyles()
        ' Column indexes 0 to 5 follow the SELECT order in wp_Fill: enquiry ID, next follow-up
        ' date, time, remarks, customer name and remind-on. Any change to that order must be made
        ' in both places. It is called after each fill because binding the table again recreates
        ' the grid's columns.
        Try

            With grdReminder
                .Columns(0).HeaderText = "Enquiry No"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Next Followup Date"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 130
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Next Followup Time"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 130
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Next Followup Remarks"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 150
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Customer Name"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 150
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Reminder On"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 150
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Set Permission for reminder form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_SetControlEdition()
        Try
            ' Only edition 6 changes anything: the context menu is shrunk to zero width and the Go
            ' To item is hidden. Other editions keep the menu as designed.
            Select Case lg_Edition
                Case 6
                    ContextMenuReminder.Width = 0
                    tsmGoTo.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Set BackClolor of Reminder form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_SetBackColor()
        ' Applies the shared gc_BackColor to the form and its tool strip.
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
