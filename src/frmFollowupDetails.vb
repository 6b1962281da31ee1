''' <summary>
''' Records one follow-up of an enquiry and keeps the enquiry's next follow-up and reminder columns
''' in step with it. On load the form checks rights, fills the type and reminder lists, limits the
''' date pickers by license and hides the reminder controls in some editions. In edit mode it then
''' copies the matching row of the shared detail table into the controls. Saving stops the edition's
''' reminder timer and calls wp_Add or wp_Edit, chosen by the edit flag; each writes FollowUp and
''' Enquiry in one transaction, refreshes the matching dt_followup row and closes the form. The
''' timer is re-armed from today's reminders when a reminder was saved. Callers set StaticID,
''' SetEditMode and the detail table before the form loads.
''' </summary>
Public Class frmFollowupDetails
    Implements ITransaction

    Dim wl_FollowupID As Long
    ''' <summary>
    ''' Detail rows handed in through dt_FollowUpDeatil. wp_Add appends a new row to it. wp_Edit and
    ''' wp_Retrieve look rows up with Rows.Find on the enquiry id, so the table needs a primary key
    ''' whose values are enquiry ids.
    ''' </summary>
    Dim dt_FollowUpDetail As DataTable
    Dim dt_FollowUpAttachment As DataTable
    ''' <summary>
    ''' Read on Load to decide whether wp_Retrieve fills the controls, and on save to choose between
    ''' wp_Edit (True) and wp_Add (False).
    ''' </summary>
    Dim wb_EditMode As Boolean
    ''' <summary>
    ''' Enquiry id held as a String; StaticID converts it to and from Long. It is concatenated into
    ''' the SQL of both save paths, replaced in wp_Edit by the last matched enqid, and reset to 0
    ''' when the form closes.
    ''' </summary>
    Dim wl_enqId As String
    ''' <summary>
    ''' Set by either save path when any row of the detail table has enqIsReminderNeeded True.
    ''' btnSave_Click reads it after the save to decide whether to recompute the timer. Nothing in
    ''' this class sets it back to False, so once raised it stays raised for this form instance.
    ''' </summary>
    Dim bl_ResetTimer As Boolean = False
    ''' <summary>
    ''' Working value of wf_SetReminder: the next follow-up time, or the next follow-up date, after
    ''' the chosen lead time has been subtracted.
    ''' </summary>
    Dim ld_RemindTime As DateTime

    ''' <summary>
    ''' Enquiry id of the follow-up. Load calls wp_Retrieve only in edit mode and only when this is
    ''' greater than zero.
    ''' </summary>
    Public Property StaticID() As Long
        Get
            Return wl_enqId

        End Get
        Set(ByVal vl_Id As Long)
            wl_enqId = vl_Id
        End Set
    End Property

    ''' <summary>
    ''' Exposes the same table as the dt_FollowUpDetail field. The methods below use the property
    ''' and the field interchangeably.
    ''' </summary>
    Public Property dt_FollowUpDeatil() As DataTable
        Get
            Return dt_FollowUpDetail
        End Get
        Set(ByVal dt As DataTable)
            dt_FollowUpDetail = dt
        End Set

    End Property

    ''' <summary>
    ''' Must be set before the form loads: True opens an existing follow-up, False creates a new
    ''' one.
    ''' </summary>
    Public Property SetEditMode() As Boolean
        Get
            Return wb_EditMode
        End Get
        Set(ByVal vb_Edit As Boolean)
            wb_EditMode = vb_Edit
        End Set
    End Property

    Public Property SetFollowupID() As Long
        Get
            Return wl_FollowupID
        End Get
        Set(ByVal vl As Long)
            wl_FollowupID = vl
        End Set
    End Property

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        '*********************************************************
        'Purpose: developer can add validation to force the data
        'field to validate or disable btn
        'Input : nil
        'Output: boolean
        '**********************************************************
    End Function

    ''' <summary>
    ''' Builds one new row from the controls and appends it to the detail table. Inside a single
    ''' transaction, each row whose fupID is 0 then gets an INSERT into FollowUp and an UPDATE of
    ''' its Enquiry. If any step fails, the Catch takes the new row back out of the table and rolls
    ''' back.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add
        '*********************************************************
        'Purpose: add data to backend database
        'Input : nil
        'Output: data added to backend database else error message
        '**********************************************************
        Dim dr As DataRow = dt_FollowUpDetail.NewRow
        Dim ls_Sql As String
        Dim ld_fupTime As Date
        Dim ld_nextfupTime As Date

        Dim lo_Tran As New clsDataStore.Access.Transaction
        Dim ll_FollowupID As Long
        Dim rDatarow As DataRow
        Dim LastPK As Long


        Try
            'Set the datatable values from input controls
            ld_fupTime = FormatDateTime(CDate(dtpFupTime.Value.ToShortTimeString), DateFormat.ShortTime)
            ' As with ld_fupTime on the line above, the picker value goes to its short time string
            ' and back, which drops the seconds. Both values are used only to write the time text
            ' into the SQL below.
            ld_nextfupTime = FormatDateTime(CDate(dtpNextFupTime.Value.ToShortTimeString), DateFormat.ShortTime)
            ' Dates are kept in the row as yyyy/MM/dd text; the SQL formats them again from the
            ' row.
            dr("fupDate") = Format(dtpFupDate.Value.Date, "yyyy/MM/dd")
            dr("fupTime") = dtpFupTime.Value.ToShortTimeString

            ' An unselected type becomes 0, which is also what the insert writes when the type
            ' column is null.
            dr("fupType_usrcID") = IIf(IsNothing(cboFupType.SelectedValue), 0, cboFupType.SelectedValue)
            dr("fupType_name") = cboFupType.Text

            ' Single quotes are doubled here because the remarks are later placed between quotes
            ' inside the INSERT and UPDATE text.
            dr("fupRemarks") = Trim(txtFupRemarks.Text.Replace("'", "''"))

            'Follow Up
            dr("fupNextDate") = Format(dtpNextFupDate.Value.Date, "yyyy/MM/dd")
            dr("fupNextTime") = dtpNextFupTime.Value.ToShortTimeString
            dr("fupNextRemarks") = Trim(txtNextFupRemarks.Text.Replace("'", "''"))

            ' gs_nextfupdate is set before the save is attempted, so it keeps this value even if
            ' the save then fails.
            gs_nextfupdate = Format(dtpNextFupDate.Value.Date, "yyyy/MM/dd")
            dr("enqIsReminderNeeded") = chkRemindme.Checked


            ' With reminders off, the lead-time id is stored as 0 whatever the list shows.
            If chkRemindme.Checked = False Then
                dr("enqRemindBefore_syscID") = 0
            Else
                dr("enqRemindBefore_syscID") = IIf(IsNothing(cboRemindBefore.SelectedValue), 0, cboRemindBefore.SelectedValue)
            End If

            ' wf_SetReminder returns Nothing when the box is unchecked, and that case is stored as
            ' DBNull. The function is called once to test and again to get the value.
            If wf_SetReminder() IsNot Nothing Then
                dr("enqRemindOn") = wf_SetReminder()
            Else
                dr("enqRemindOn") = DBNull.Value
            End If

            ' The row is added before the transaction starts so the loop below sees it. The Catch
            ' block removes it again if anything later fails.
            dt_FollowUpDetail.Rows.Add(dr)
            lo_Tran.BeginTransaction()
            'Saving Follow Up detail
            For Each r As DataRow In dt_FollowUpDeatil.Rows

                ' Only rows whose fupID is 0 are written. Rows already carrying a database id are
                ' passed over, though they still count for the reminder check further down.
                If r("fupID") = 0 Then

                    ' enqID and empID come from the form's enquiry id and the logged-in employee,
                    ' not from the row, so every inserted row is filed under the current enquiry
                    ' and user.
                    ll_FollowupID = lo_Tran.InsertStatement(" INSERT INTO FollowUp(enqID," & _
                                                  "empID, " & _
                                                  " fupDate,fupTime,fupType_usrcID,fupRemarks,fupNextDate, fupNextTime,fupNextRemarks) " & _
                                                  "VALUES(" & wl_enqId _
                                                  & "," & gl_EmpID _
                                                  & ",'" & Format(r("fupDate"), "yyyy/MM/dd") _
                                                  & "','" & FormatDateTime(CDate(ld_fupTime.ToShortTimeString), DateFormat.ShortTime) _
                                                  & "'," & IIf(IsDBNull(r("fupType_usrcID")), 0, r("fupType_usrcID") & ",'" & r("fupRemarks") & "','" & Format(r("fupNextDate"), "yyyy/MM/dd") & "','" & FormatDateTime(CDate(ld_nextfupTime.ToShortTimeString), DateFormat.ShortTime) & "','" & r("fupNextRemarks") & "')"))


                    ' A missing reminder goes into the SQL as unquoted Null. Otherwise the date as
                    ' yyyy-MM-dd and the short time, joined by a space, go inside single quotes.
                    If IsDBNull(r("enqRemindOn")) Then
                        ls_Sql = "Null"
                    Else
                        ls_Sql = "'" & Format(r("enqRemindOn"), "yyyy-MM-dd") & " " & FormatDateTime(r("enqRemindOn"), DateFormat.ShortTime) & "'"

                    End If

                    ' The Enquiry row copies the new follow-up's reminder flag as 1 or 0, the
                    ' lead-time id, the reminder moment, and the next follow-up date, time and
                    ' remarks.
                    lo_Tran.UpdateStatement("UPDATE Enquiry SET " & _
                   " enqIsReminderNeeded =" & IIf(r("enqIsReminderNeeded") = True, 1, 0) & _
                   ",enqRemindBefore_syscID=" & IIf(IsDBNull(r("enqRemindBefore_syscID")), 0, r("enqRemindBefore_syscID")) & _
                    ",enqRemindOn=" & ls_Sql & _
                   ",enqNextFupDate='" & Format(r("fupNextDate"), "yyyy/MM/dd") & "'" & _
                   ",enqNextFupTime='" & FormatDateTime(CDate(ld_nextfupTime.ToShortTimeString), DateFormat.ShortTime) & "'" & _
                   ",enqNextFupRemarks='" & r("fupNextRemarks") & "'" & _
                   " WHERE enqID=" & wl_enqId)

                End If

                ' Checked for every row of the table, new or old. Any row with a reminder
                ' therefore makes btnSave_Click recompute the reminder timer.
                If Not IsDBNull(r("enqIsReminderNeeded")) Then
                    Dim lb_emailswitch As Boolean
                    lb_emailswitch = r("enqIsReminderNeeded") = True
                    If lb_emailswitch = True Then

                        bl_ResetTimer = True
                    End If
                End If
            Next r

            'Update Follow Up Grid 
            lo_Tran.CommitTransaction()
            ' Rows.Find needs a primary key, so one is set on Enquiry No just before the lookup in
            ' the grid table.
            dt_followup.PrimaryKey = New DataColumn() {dt_followup.Columns("Enquiry No")}

            ' When the enquiry is not in the grid table, Find gives Nothing and IndexOf gives -1,
            ' and the grid row is left untouched.
            rDatarow = dt_followup.Rows.Find(wl_enqId)
            LastPK = dt_followup.Rows.IndexOf(rDatarow)
            If LastPK = -1 Then
            Else
                With dt_followup
                    .Rows(LastPK)("Enquiry No") = wl_enqId
                    .Rows(LastPK)("Next Followup Date") = dtpNextFupDate.Value.Date
                    .Rows(LastPK)("Next Followup Time") = dtpNextFupTime.Value.ToShortTimeString
                    .Rows(LastPK)("Next Followup Remarks") = Trim(txtNextFupRemarks.Text)
                End With
            End If
            ' The form closes before the message is shown; its Closing handler resets wl_enqId to
            ' 0 and clears the shared form reference.
            Me.Close()

            MsgBox("Record Saved", MsgBoxStyle.Information, "EQMS")
        Catch ex As Exception
            ' The row is still Detached only if the failure came before Rows.Add. Otherwise it is
            ' removed, so a second save attempt does not find it twice.
            If dr.RowState <> DataRowState.Detached Then dt_FollowUpDetail.Rows.Remove(dr)
            lo_Tran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        '*********************************************************
        'Purpose: clear data from controls to add and edit new record
        'Input : nil
        'Output: none
        '**********************************************************
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        '*********************************************************
        'Purpose: delete record from backend database
        'Input : nil
        'Output: record deleted from backend database else error message
        '**********************************************************
    End Sub

    ''' <summary>
    ''' Finds the detail row keyed by the enquiry id and overwrites it from the controls. In one
    ''' transaction it then updates the FollowUp record and its Enquiry for every row whose
    ''' fupStaticID equals that id. After commit, the enqid of the last matched row becomes wl_enqId
    ''' and drives the grid-table refresh.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        '*********************************************************
        'Purpose: edit data to backend database
        'Input : nil
        'Output: data edited to backend database else error message
        '**********************************************************
        Dim ll_Lastrowpk As Long
        Dim ll_FollowupID As Long
        Dim ld_Fuptime As Date
        Dim ld_Fupnexttime As Date
        Dim ll_enqid As Long
        Dim lo_Tran As New clsDataStore.Access.Transaction
        Dim dr As DataRow

        Dim ldt_Remind As Nullable(Of Date)
        Dim ls_Sql As String
        Dim ll_Remindbefore As Long
        Dim rDatarow As DataRow
        Dim LastPK As Long


        Try
            'getting the datarow from the table structure against primary key values
            dr = dt_FollowUpDeatil.Rows.Find(wl_enqId)
            ls_Sql = String.Empty

            lo_Tran.BeginTransaction()

            ll_Lastrowpk = dt_FollowUpDeatil.Rows.IndexOf(dr)

            'setting new vaoues to modified row in table structure
            dt_FollowUpDeatil.Rows(ll_Lastrowpk)("fupStaticID") = wl_enqId
            ' fupDate is stored here as yyyy-MM-dd while fupNextDate uses yyyy/MM/dd; both are
            ' reformatted when the SQL is built.
            dt_FollowUpDeatil.Rows(ll_Lastrowpk)("fupDate") = Format(dtpFupDate.Value.Date, "yyyy-MM-dd")
            dt_FollowUpDeatil.Rows(ll_Lastrowpk)("fupTime") = FormatDateTime(CDate(dtpFupTime.Value.ToShortTimeString), DateFormat.ShortTime)

            dt_FollowUpDeatil.Rows(ll_Lastrowpk)("fupType_usrcID") = IIf(IsNothing(cboFupType.SelectedValue), 0, cboFupType.SelectedValue)
            dt_FollowUpDeatil.Rows(ll_Lastrowpk)("fupRemarks") = Trim(txtFupRemarks.Text.Replace("'", "''"))
            dt_FollowUpDeatil.Rows(ll_Lastrowpk)("fupNextDate") = Format(dtpNextFupDate.Value.Date, "yyyy/MM/dd")
            dt_FollowUpDeatil.Rows(ll_Lastrowpk)("fupNextTime") = FormatDateTime(dtpNextFupTime.Value.ToShortTimeString, DateFormat.ShortTime)
            dt_FollowUpDeatil.Rows(ll_Lastrowpk)("fupNextRemarks") = Trim(txtNextFupRemarks.Text.Replace("'", "''"))

            gs_nextfupdate = Format(dtpNextFupDate.Value.Date, "yyyy/MM/dd")
            dt_FollowUpDeatil.Rows(ll_Lastrowpk)("enqIsReminderNeeded") = chkRemindme.Checked
            'Store RemindTime of Reminder option value from cmb to Database 
            ll_Remindbefore = IIf(IsNothing(cboRemindBefore.SelectedValue), 0, cboRemindBefore.SelectedValue)
            ' ls_Sql ends as either the quoted reminder moment or NULL. ldt_Remind has no value
            ' yet at the ElseIf, so that branch runs whenever wf_SetReminder returns Nothing.
            If wf_SetReminder() IsNot Nothing Then
                ldt_Remind = wf_SetReminder()
                ls_Sql = "'" & Format(ldt_Remind, "yyyy-MM-dd") & " " & FormatDateTime(ldt_Remind, DateFormat.ShortTime) & "'"
            ElseIf IsNothing(ldt_Remind) = True Then
                ls_Sql = "NULL"
            End If

            'Saving Follow Up detail

            For Each r As DataRow In dt_FollowUpDeatil.Rows
                ' Rows are matched on fupStaticID, which the steps above set on the found row. Any
                ' other row of the table carrying the same value is rewritten as well.
                If r("fupStaticID") = wl_enqId Then
                    ' Format gives HH:mm text, which becomes a Date again with only hour and
                    ' minute kept. For example, a stored 2:05 PM ends up as 14:05.
                    ld_Fuptime = Format(CDate(r("fupTime")), "HH:mm")
                    ld_Fupnexttime = Format(CDate(r("fupNextTime")), "HH:mm")

                    ' Kept outside the loop; after commit it replaces wl_enqId for the grid
                    ' lookup. If no row matched, it stays 0.
                    ll_enqid = r("enqid")

                    ' Each matched row updates its own FollowUp record by fupid. Dates come from
                    ' the row; times come from the values built just above.
                    lo_Tran.UpdateStatement("UPDATE Followup SET enqid=" & r("enqid") & _
                                              ",fupdate='" & Format(r("fupDate"), "yyyy-MM-dd") & _
                                              "',fuptime='" & FormatDateTime(CDate(ld_Fuptime.ToShortTimeString), DateFormat.ShortTime) & _
                                              "',fuptype_usrcid=" & IIf(IsDBNull(r("fupType_usrcID")), 0, r("fupType_usrcID")) & _
                                              ",fupRemarks='" & r("fupRemarks") & "'" & _
                                              ",fupNextDate='" & Format(r("fupNextDate"), "yyyy/MM/dd") & _
                                              "',fupNextTime='" & FormatDateTime(CDate(ld_Fupnexttime.ToShortTimeString), DateFormat.ShortTime) & _
                                              "',fupNextRemarks='" & r("fupNextRemarks") & "'" & _
                                              " WHERE fupid=" & r("fupid"))


                    ' Every matched row uses the reminder text and lead-time id worked out before
                    ' the loop. A null next date is written as an empty quoted string.
                    lo_Tran.UpdateStatement("UPDATE Enquiry SET " & _
                   " enqIsReminderNeeded =" & IIf(r("enqIsReminderNeeded") = True, 1, 0) & _
                   ",enqRemindBefore_syscID=" & ll_Remindbefore & _
                   ",enqRemindOn=" & ls_Sql & _
                   ",enqNextFupDate='" & IIf(IsDBNull(r("fupnextdate")), "", Format(r("fupNextDate"), "yyyy/MM/dd")) & "'" & _
                   ",enqNextFupTime='" & FormatDateTime(CDate(ld_Fupnexttime.ToShortTimeString), DateFormat.ShortTime) & "'" & _
                   ",enqNextFupRemarks='" & r("fupNextRemarks") & "'" & _
                   " WHERE enqID=" & r("enqid"))
                End If
                ' As in wp_Add, any row with a reminder, matched or not, raises the timer flag.
                If Not IsDBNull(r("enqIsReminderNeeded")) Then
                    Dim lb_emailswitch As Boolean
                    lb_emailswitch = r("enqIsReminderNeeded") = True
                    If lb_emailswitch = True Then

                        bl_ResetTimer = True

                    End If

                End If
            Next r

            'Update Follow Up Grid
            lo_Tran.CommitTransaction()
            dt_followup.PrimaryKey = New DataColumn() {dt_followup.Columns("Enquiry No")}
            ' From here wl_enqId holds the enquiry of the last updated row, so the grid refresh
            ' follows that enquiry.
            wl_enqId = CStr(ll_enqid)
            rDatarow = dt_followup.Rows.Find(wl_enqId)
            LastPK = dt_followup.Rows.IndexOf(rDatarow)

            If LastPK = -1 Then
            Else
                With dt_followup
                    .Rows(LastPK)("Enquiry No") = wl_enqId
                    .Rows(LastPK)("Next Followup Date") = dtpNextFupDate.Value.Date
                    .Rows(LastPK)("Next Followup Time") = dtpNextFupTime.Value.ToShortTimeString
                    .Rows(LastPK)("Next Followup Remarks") = Trim(txtNextFupRemarks.Text)
                End With
            End If


            Me.Close()
            MsgBox("Record Saved", MsgBoxStyle.Information, "EQMS")

        Catch ex As Exception
            ' Only the transaction is rolled back; the values already written into the detail row
            ' above stay in the table.
            lo_Tran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the active follow-up types, sorted by name, to cboFupType, then builds the fixed
    ''' reminder list.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        '*********************************************************
        'Purpose: filling combobox with backend data
        'Input : nil
        'Output: combobox filled with data
        '**********************************************************
        Try
            Dim ls_sql As String
            ls_sql = "SELECT usrcID, usrcName from usrChild Where usrpID =" & modLogin.eUsrParent.FollowupType & "" & _
                            " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
            cboFupType.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboFupType.DisplayMember = "usrcName"
            cboFupType.ValueMember = "usrcID"
            ' Selecting index 0 and then -1 leaves the list bound but with nothing chosen. A new
            ' follow-up therefore starts without a type and saves 0 unless the user picks one.
            If cboFupType.Items.Count > 0 Then
                cboFupType.SelectedIndex = 0
                cboFupType.SelectedIndex = -1
            End If
            wp_FillRemindMe()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the detail row keyed by the enquiry id into the controls. When no row matches, dr is
    ''' Nothing, the first access throws, and the message box shows the error.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        '*********************************************************
        'Purpose: retrieve entire record from backend on basic of tag of current selected item
        'Input : nil
        'Output: record displayed to controls else error message
        '**********************************************************
        Try
            Dim dr As DataRow = dt_FollowUpDeatil.Rows.Find(wl_enqId)
            dtpFupDate.Text = dr.Item("fupDate")
            ' The times ("22:16") are read as DateTimePicker.Text reads them on .NET (DateTime.Parse,
            ' today at that time); Mono's Text parses only the picker's own format ("hh:mm tt").
            dtpFupTime.Value = DateTime.Parse(dr.Item("fupTime"))
            ' The ids are Int64 in the detail table and Int32 in the lists; Mono's SelectedValue
            ' matches only the same type (.NET converts), so they are given as Int32.
            cboFupType.SelectedValue = CInt(dr.Item("fupType_usrcID"))
            txtFupRemarks.Text = dr.Item("fupRemarks")
            ' fupNextDate is given to Value directly, so the column's value must convert to a
            ' Date.
            dtpNextFupDate.Value = dr.Item("fupNextDate")
            dtpNextFupTime.Value = DateTime.Parse(dr.Item("fupNextTime"))
            txtNextFupRemarks.Text = dr.Item("fupNextRemarks")
            ' Setting the box fires chkRemindme_CheckedChanged, which selects the first reminder
            ' option. The stored lead time on the next line then overrides that choice.
            chkRemindme.Checked = dr.Item("enqIsReminderNeeded")
            cboRemindBefore.SelectedValue = CInt(dr.Item("enqRemindBefore_syscID"))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Enables the add-type button according to the prCanView right that the current profile holds
    ''' for the follow-up module.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        '*********************************************************
        'Purpose: It enables the buttons based on roles assigned if they are required
        'Input : nil()
        'Output: nil
        '**********************************************************
        Try
            Dim ls_Sql As String
            Dim lb_Add As Boolean

            'Adding rights
            ls_Sql = "SELECT prCanView FROM ProfileRights WHERE modID = " & modLogin.eModules.Followup & _
                     " AND profID = " & gl_ProfileID
            ' The single value returned is converted to Boolean, and the button follows it.
            lb_Add = clsDataStore.Access.GetSingleValue(ls_Sql)
            If lb_Add = True Then 'add
                btnAddFollowupType.Enabled = True
            Else
                btnAddFollowupType.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. Rights and lists come first, then license date limits and edition
    ''' visibility, and wp_Retrieve comes last, because retrieving selects values in lists that
    ''' wp_Fill must already have bound.
    ''' </summary>
    Private Sub frmFollowupDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '*********************************************************
        'Purpose: Calling functions and filling combobox with data
        'Input : nil()
        'Output: nil
        '**********************************************************
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor


            wp_CheckRightsOnLoad()
            wp_Fill()
            ' Enum as many date & time control as you can, see DTP range ( depends on the license)
            If lg_LicenseType <> 4 And lg_LicenseType <> Nothing Then

                dtpFupDate.MaxDate = og_License.ExpiryDate
                dtpNextFupDate.MaxDate = DateAdd(DateInterval.Year, 1, og_License.ExpiryDate)

            Else


            End If

            ''Setting ControlEdition
            wp_SetControlEdition()

            If wb_EditMode = True Then
                ' wl_enqId is a String, so it is compared numerically with 0 here; StaticID must
                ' have been set to a positive id.
                If wl_enqId > 0 Then
                    wp_Retrieve()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub frmFollowupDetails_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        '*********************************************************
        'Purpose: frmfollowupDetail Close
        'Input : nil
        'Output: nil
        '**********************************************************

        Try
            'Following code for creating null value of  wl_enqId which is checking false for not same no. of  (wl_enqId = enqId) at reopening 'Follow Up' 
            wl_enqId = 0
            ' The shared reference to this form is dropped along with the id as the instance
            ' closes.
            ObjectForm.ObjFrmFollowUpDetail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the lead-time list enabled only while the box is checked. The selection itself is set
    ''' by chkRemindme_CheckedChanged, which also fires on each toggle.
    ''' </summary>
    Private Sub chkRemindme_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemindme.CheckStateChanged
        '*********************************************************
        'Purpose: Enable ComboBox DropDown option according to CheckBox Checked
        'Input : nil
        'Output: ComboBox Enabled/Empty
        '**********************************************************

        Try
            If chkRemindme.Checked = True Then
                cboRemindBefore.Enabled = True
            Else
                cboRemindBefore.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    'Store RemindTime of Reminder option value from cmb to Database 
    Private Function wf_SetReminder() As Nullable(Of Date)
        '*********************************************************
        'Purpose: Add value according to selected value from Remind Me combobox
        'Input : nil
        'Output: reminder date and time, or Nothing when no reminder is needed
        '**********************************************************

        Try
            ' Returns Nothing when the box is unchecked. Otherwise it builds the reminder moment
            ' as text from the next follow-up date plus a time, and that text converts to the Date
            ' result. A selected id outside 4 to 15 falls through the Select and returns the next
            ' date at midnight.
            If chkRemindme.Checked = True Then

                Dim remindvalue As Integer = cboRemindBefore.SelectedValue
                ' Formatting and assigning back to Date drops the picker's time, so the date
                ' starts at midnight before a time is appended.
                Dim ldt_Nextfupdate As Date = Format(dtpNextFupDate.Value, "yyyy/MM/dd")


                Select Case (remindvalue)

                    ' Cases 4 to 10 shift the time picker and append its short time to the
                    ' unchanged date. For example, a next follow-up at 10:15 with case 6 gives
                    ' 09:45 on the next follow-up date.
                    Case 4
                        ld_RemindTime = dtpNextFupTime.Value.AddMinutes(-5)
                        ldt_Nextfupdate = ldt_Nextfupdate & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 5
                        ld_RemindTime = dtpNextFupTime.Value.AddMinutes(-10)
                        ldt_Nextfupdate = ldt_Nextfupdate & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 6
                        ld_RemindTime = dtpNextFupTime.Value.AddMinutes(-30)
                        ldt_Nextfupdate = ldt_Nextfupdate & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 7
                        ld_RemindTime = dtpNextFupTime.Value.AddHours(-1)
                        ldt_Nextfupdate = ldt_Nextfupdate & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 8
                        ' Case 8 uses the follow-up time itself, with no lead time.
                        ld_RemindTime = dtpNextFupTime.Value
                        ldt_Nextfupdate = ldt_Nextfupdate & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 9
                        ld_RemindTime = dtpNextFupTime.Value.AddHours(-2)
                        ldt_Nextfupdate = ldt_Nextfupdate & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)
                    Case 10
                        ld_RemindTime = dtpNextFupTime.Value.AddHours(-4)
                        ldt_Nextfupdate = ldt_Nextfupdate & " " & FormatDateTime(ld_RemindTime, DateFormat.ShortTime)

                    ' Cases 11 to 15 move the date back by 1, 2, 7, 15 or 30 days and append the
                    ' unshifted follow-up time. For example, case 13 with a follow-up at 10:15
                    ' gives 10:15 seven days earlier.
                    Case 11
                        ld_RemindTime = dtpNextFupDate.Value.AddDays(-1)
                        ldt_Nextfupdate = FormatDateTime(ld_RemindTime, DateFormat.ShortDate) & " " & FormatDateTime(dtpNextFupTime.Value, DateFormat.ShortTime)
                    Case 12
                        ld_RemindTime = dtpNextFupDate.Value.AddDays(-2)
                        ldt_Nextfupdate = FormatDateTime(ld_RemindTime, DateFormat.ShortDate) & " " & FormatDateTime(dtpNextFupTime.Value, DateFormat.ShortTime)
                    Case 13
                        ld_RemindTime = dtpNextFupDate.Value.AddDays(-7)
                        ldt_Nextfupdate = FormatDateTime(ld_RemindTime, DateFormat.ShortDate) & " " & FormatDateTime(dtpNextFupTime.Value, DateFormat.ShortTime)
                    Case 14
                        ld_RemindTime = dtpNextFupDate.Value.AddDays(-15)
                        ldt_Nextfupdate = FormatDateTime(ld_RemindTime, DateFormat.ShortDate) & " " & FormatDateTime(dtpNextFupTime.Value, DateFormat.ShortTime)
                    Case 15
                        ld_RemindTime = dtpNextFupDate.Value.AddDays(-30)
                        ldt_Nextfupdate = FormatDateTime(ld_RemindTime, DateFormat.ShortDate) & " " & FormatDateTime(dtpNextFupTime.Value, DateFormat.ShortTime)

                End Select


                Return ldt_Nextfupdate
            End If
            Return Nothing

        Catch ex As Exception
            ' After the message, the function ends without a Return and yields Nothing, so the
            ' callers store no reminder.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    ''' <summary>
    ''' After the user confirms, this form closes and the parameter form is opened, or brought
    ''' forward if already open. The follow-up type is preselected and the name box gets focus.
    ''' </summary>
    Private Sub btnAddFollowupType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddFollowupType.Click
        '*********************************************************
        'Purpose: Giving Focus to Parameter on click (+)
        'Input : nil
        'Output: Parameter Form Edition
        '**********************************************************

        Try
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()
                If IsNothing(ObjectForm.ObjFrmParameter) Then
                    ObjectForm.ObjFrmParameter = New frmParameter
                    ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                    ObjectForm.ObjFrmParameter.Show()
                    ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(modLogin.eUsrParent.FollowupType)
                    ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
                Else
                    ObjectForm.ObjFrmParameter.Focus()
                    ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(modLogin.eUsrParent.FollowupType)
                    ObjectForm.ObjFrmParameter.TxtParameterName.Focus()

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Runs the same query and binding as wp_Fill, so types added meanwhile appear, and leaves
    ''' nothing selected.
    ''' </summary>
    Private Sub btnRefreshFollowupType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshFollowupType.Click
        '*********************************************************
        'Purpose: Refresh FollowupType Combobox
        'Input : nil
        'Output: nil
        '**********************************************************

        Try
            Dim ls_sql As String
            'Fetching FollowUpType from userChild table
            ls_sql = "SELECT usrcID, usrcName FROM usrChild WHERE usrpID = " & modLogin.eUsrParent.FollowupType & "" & _
                          " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
            cboFupType.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboFupType.DisplayMember = "usrcName"
            cboFupType.ValueMember = "usrcID"
            If cboFupType.Items.Count > 0 Then
                cboFupType.SelectedIndex = 0
                cboFupType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' A newly checked box starts from the first option of the list built in wp_FillRemindMe, and
    ''' an unchecked one shows no option.
    ''' </summary>
    Private Sub chkRemindme_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemindme.CheckedChanged
        '*********************************************************
        'Purpose: Selecting/clearing the option of combobox 'Remind Me Before'
        'Input : chkRemindme.Checked is true
        'Output: all relavant values
        '**********************************************************

        Try
            If chkRemindme.Checked = True Then
                cboRemindBefore.SelectedIndex = 0

            Else
                cboRemindBefore.SelectedIndex = -1

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        '*********************************************************
        'Purpose: Closing Followup Detail Form
        'Input : nil
        'Output: Form Closed
        '**********************************************************
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Picks the reminder timer of the running edition and stops it during the save. Afterwards it
    ''' either arms the timer for the next reminder due today or restores the timer's earlier state.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        '*********************************************************
        'Purpose: Saving Followup Details related to Enquiry
        'Input : nil
        'Output: nil
        '**********************************************************
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim ltim_reminder As Timer
        Dim td_RemindOn As Date
        Dim tim As New ClsConditionBuilder
        Dim ldt_now As Date
        Dim ll_CalSec As New Long
        Dim ls_sql As String
        Dim lb_TimerWasOn As Boolean

        Try
            txtNextFupRemarks.Focus()
            ' Assigning the short time string to a Date keeps only the current hour and minute.
            ' This matches the time-only reminder values read below.
            ldt_now = DateAndTime.Now.ToShortTimeString
            ll_CalSec = 0
            ' Small and Medium share frmMain's timer; Professional and CallCenter share
            ' frmMainProfessional's. Any other edition leaves ltim_reminder Nothing, the next use
            ' throws, and the Catch shows the error before anything is saved.
            If lg_Edition = modLogin.eEdition.EMS Then
                ltim_reminder = MyEditionMain.tmrReminder
            ElseIf lg_Edition = modLogin.eEdition.Small Then
                ltim_reminder = frmMain.tmrReminder
            ElseIf lg_Edition = modLogin.eEdition.Medium Then
                ltim_reminder = frmMain.tmrReminder
            ElseIf lg_Edition = modLogin.eEdition.Enterprise Then
                ltim_reminder = frmMainEnterprise.tmrReminder
            ElseIf lg_Edition = modLogin.eEdition.Professional Then
                ltim_reminder = frmMainProfessional.tmrReminder
            ElseIf lg_Edition = modLogin.eEdition.CallCenter Then
                ltim_reminder = frmMainProfessional.tmrReminder
            End If

            ' The previous state is kept so it can be restored when no reminder was requested.
            lb_TimerWasOn = ltim_reminder.Enabled
            ltim_reminder.Enabled = False

            If wb_EditMode = False Then
                wp_Add()

            ElseIf wb_EditMode = True Then
                wp_Edit()

            End If

            'for timer declaration on save
            If bl_ResetTimer = True Then
                'getting reminder details from the enquiry
                ls_sql = "SELECT " & ClsFieldParser.FormatTimeField("Enquiry.enqRemindOn", ClsFieldParser.TimeFormat.hhmm, ":") & " as RemindMeOn  FROM Enquiry"

                ' The filters keep reminders dated today that are still flagged, belong to the
                ' logged-in employee and have status 0. The selected column is their time as HH:mm
                ' text.
                tim.BaseQuery = ls_sql
                tim.Add(ClsFieldParser.FormatDateField("Enquiry.enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, False)
                tim.Add("Enquiry.enqIsReminderNeeded", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.BooleanType, True, Nothing, True)
                tim.Add("Enquiry.empID ", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID, Nothing, True)

                tim.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, 0, Nothing, True)


                ls_sql = tim.GetQuery

                ' Sorted by reminder time, so the loop below stops at the nearest reminder still
                ' ahead.
                ls_sql = ls_sql & " order by Enquiry.enqRemindOn"
                dt = clsDataStore.Access.FillStatement(ls_sql)

                If dt.Rows.Count > 0 Then

                    For Each dr In dt.Rows

                        ' Both sides are text: the HH:mm reminder against the current time
                        ' formatted as HH:mm tt. The first row whose text sorts after the current
                        ' time is taken.
                        If dr("RemindMeOn") > Format(Date.Now, "HH:mm tt") Then
                            td_RemindOn = CDate(dr("RemindMeOn"))
                            Exit For
                        End If

                    Next dr


                End If
                'get the difference (seconds)between the time now and the reminder time.                
                ll_CalSec = DateAndTime.DateDiff(DateInterval.Second, ldt_now, td_RemindOn, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                ' With no later reminder, td_RemindOn stays at its zero value and the difference
                ' is negative, so the timer falls back to 7,200,000 ms, two hours. Otherwise a
                ' reminder at 14:30 with now at 14:00 gives 1800 seconds and an interval of
                ' 1,800,000 ms.
                If ll_CalSec <= 0 Then
                    ltim_reminder.Interval = 7200000
                Else
                    ltim_reminder.Interval = ((ll_CalSec * 1000))
                End If
                ' The timer is switched on in both branches once a reminder has been saved.
                ltim_reminder.Enabled = True

            Else
                ltim_reminder.Enabled = lb_TimerWasOn
            End If

            td_RemindOn = Nothing
            ls_sql = Nothing
            ldt_now = Nothing
            ll_CalSec = Nothing
            dr = Nothing
            dt = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Builds an in-memory Id/ItemName table of twelve options, from On Time to 30 days, and binds
    ''' it to cboRemindBefore. wf_SetReminder reads the selected Id from this list.
    ''' </summary>
    Private Sub wp_FillRemindMe()
        '*********************************************************
        'Purpose: To Fill ComboBox for reminders Options with Id and ItemName
        'Input : nil
        'Output: Reminder Data On Combobox 
        '**********************************************************

        Dim dt As New DataTable
        Dim dc As DataColumn 'For Constructing Column
        Dim dr As DataRow 'For Constructing Rows 
        Try
            dc = New DataColumn
            dc.DataType = System.Type.GetType("System.Int32")
            dc.ColumnName = "Id"
            dc.ReadOnly = True
            ' Id is unique, so two options with the same RemindBefore value would make Rows.Add
            ' throw and leave the list unbound.
            dc.Unique = True
            dt.Columns.Add(dc)

            dc = New DataColumn
            dc.DataType = System.Type.GetType("System.String")
            dc.ColumnName = "ItemName"
            dc.AutoIncrement = False
            dc.ReadOnly = False
            dc.Unique = False
            dt.Columns.Add(dc)

            dr = dt.NewRow
            dr("Id") = RemindBefore.Ontime
            dr("ItemName") = "On Time"
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.OneFive
            dr("ItemName") = "5 Min."
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.OneTen
            dr("ItemName") = "10 Min."
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.OneThirty
            dr("ItemName") = "30 Min."
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.OneHour
            dr("ItemName") = "1 Hour"
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.TwoHour
            dr("ItemName") = "2 hours"
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.FourHour
            dr("ItemName") = "4 hours"
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.OneDay
            dr("ItemName") = "1 day"
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.TwoDay
            dr("ItemName") = "2 days"
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.SevenDay
            dr("ItemName") = "7 days"
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.FourteenDay
            dr("ItemName") = "15 days"
            dt.Rows.Add(dr)

            dr = dt.NewRow
            dr("Id") = RemindBefore.ThirtyDay
            dr("ItemName") = "30 days"
            dt.Rows.Add(dr)

            cboRemindBefore.DataSource = dt
            cboRemindBefore.DisplayMember = "ItemName"
            cboRemindBefore.ValueMember = "ID"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_SetBackColor()
        '*********************************************************
        'Purpose: sets back color as set in Options from 'View'
        'Input : BasCommon.gc_BackColor
        'Output: Form background with selected back color
        '**********************************************************

        Try
            ' Applies the colour held in gc_BackColor to both the form body and TlStrip.
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    Private Sub wp_SetControlEdition()
        Try
            ' In the Small and EMS editions the reminder check box, lead-time list and label are
            ' hidden; every other edition leaves them as designed.
            Select Case lg_Edition
                Case modLogin.eEdition.Small, modLogin.eEdition.EMS
                    chkRemindme.Visible = False
                    cboRemindBefore.Visible = False
                    lblBefore.Visible = False

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


End Class
