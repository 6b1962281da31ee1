Imports System.ComponentModel
Imports ClsTransactionMan
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Rebuilds the enquiry list whenever the box is toggled. Checked lists every enquiry with
    ''' status 0. Unchecked also requires the next follow-up date to be today or empty. The finished
    ''' statement is run twice: once for the grid's DataSource and once for ObjectForm.dt_followup.
    ''' </summary>
    Private Sub ChkShowAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkShowAll.CheckedChanged
        Dim ls_sql As String = ""
        ' The builder is used only in the unchecked branch, where it produces the single date test
        ' placed inside the parentheses.
        Dim ClsCond As New ClsConditionBuilder
        Dim lstr_Concat As String
        Try
            If ChkShowAll.Checked Then
                Select Case wl_ModID
                    Case 38
                        ' Module 38 restricts the list to the enquiries of ObjectForm.gl_EmpID,
                        ' while module 10 lists every employee's. For any other wl_ModID no case
                        ' matches and ls_sql stays empty.
                        ls_sql = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name],Employee.empName AS [Employee], Enquiry.enqAddress as [Address],  Enquiry.enqTelephone as [Telephone],  Enquiry.enqNextFupDate as [Next Followup Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE ((Enquiry.enqStatus_syscID)=0)  AND Enquiry.Empid = " & ObjectForm.gl_EmpID & " ORDER BY Enquiry.EnqId DESC"
                    ' Same column list and ordering as module 38, newest enquiry number first, but
                    ' with no Empid clause.
                    Case 10
                        ls_sql = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name],Employee.empName AS [Employee], Enquiry.enqAddress as [Address],  Enquiry.enqTelephone as [Telephone],  Enquiry.enqNextFupDate as [Next Followup Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate FROM Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE ((Enquiry.enqStatus_syscID)=0)  ORDER BY Enquiry.EnqId DESC"
                End Select
                ' The grid gets the result of the first run. ObjectForm.dt_followup on the next
                ' line is filled by a separate run of the same statement.
                grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_sql)
                ' ObjectForm.dt_followup is shared beyond this form. btnShowAll clears and refills
                ' this same table, so it must be set here before that button is used.
                ObjectForm.dt_followup = clsDataStore.Access.FillStatement(ls_sql)
            Else
                ' Unchecked: the same two modules, but the WHERE clause is opened with "(" and
                ' closed after the date-or-null test that is appended below.
                Select Case wl_ModID
                    Case 38
                        ' The string deliberately ends in an open "WHERE (". The concatenation
                        ' further down supplies the condition and the closing parenthesis.
                        ls_sql = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name],Employee.empName AS [Employee], Enquiry.enqAddress as [Address],  Enquiry.enqTelephone as [Telephone],  Enquiry.enqNextFupDate as [Next Followup Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE ("
                        ' BaseQuery is set to "" because the builder's output is spliced between
                        ' "WHERE (" and " Or ...". Only a bare condition fits there.
                        ClsCond.BaseQuery = ""
                        ' Now.Date drops the time of day, so the date is compared against today at
                        ' midnight.
                        ClsCond.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateTimeType, Now.Date, Nothing, True)
                        ' Only one condition has been added, so lstr_Concat holds just the date
                        ' comparison for today.
                        lstr_Concat = ClsCond.GetQuery()
                        ' The date condition and the null test sit inside one pair of parentheses
                        ' so that the OR cannot bypass the status and employee filters. The result
                        ' reads "WHERE (<date = today> Or Enquiry.enqNextFupDate Is Null) AND
                        ' Enquiry.enqStatus_syscID=0 ...".
                        ls_sql = ls_sql & lstr_Concat & " Or Enquiry.enqNextFupDate Is Null) AND Enquiry.enqStatus_syscID=0  AND Enquiry.Empid = " & ObjectForm.gl_EmpID & " ORDER BY Enquiry.EnqId DESC"
                    ' Module 10 builds the same parenthesised date-or-null test as module 38, then
                    ' adds only the status filter.
                    Case 10
                        ls_sql = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name],Employee.empName AS [Employee], Enquiry.enqAddress as [Address],  Enquiry.enqTelephone as [Telephone],  Enquiry.enqNextFupDate as [Next Followup Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE ("
                        ClsCond.BaseQuery = ""
                        ClsCond.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateTimeType, Now.Date, Nothing, True)
                        lstr_Concat = ClsCond.GetQuery()
                        ' The parentheses are still needed here. Without them the Is Null branch
                        ' would return every undated enquiry, whatever its status.
                        ls_sql = ls_sql & lstr_Concat & " Or Enquiry.enqNextFupDate Is Null) AND Enquiry.enqStatus_syscID=0  ORDER BY Enquiry.EnqId DESC"
                End Select
                grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_sql)
                ' If this second fill throws, the grid already shows the new rows while
                ' ObjectForm.dt_followup still holds the previous table.
                ObjectForm.dt_followup = clsDataStore.Access.FillStatement(ls_sql)
            End If
            ' Clears the selection so no enquiry is selected after a reload.
            grdEnquiry.ClearSelection()
        Catch ex As Exception
            ' Errors from building or running either query are only reported. The grid and the
            ' shared table keep whatever the earlier steps left in them.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Resetting the enquiry and dropping the shared ObjectForm reference leaves nothing pointing
    ''' at a closed form.
    ''' </summary>
    Private Sub frmFollowUp_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_enqID = 0
            ' Any exception raised while closing is only shown and does not cancel the close.
            ObjectForm.ObjFrmFollowUp = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the search from the open-enquiry base query plus one condition for each filled field.
    ''' Each text field is validated before its condition is added.
    ''' </summary>
    Private Sub btnSerach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerach.Click
        ' The base query is chosen from the show-all box and the module. Each filled search field
        ' then adds one condition on top of it, and ORDER BY is appended last.
        Dim ls_sql As String = ""
        Dim lstr_Concat As String
        ' Filter collects the user's search conditions on top of the base query. dtFollowup only
        ' produces the bare date test used by module 10's unchecked base query.
        Dim Filter As New ClsConditionBuilder
        Dim dtFollowup As New ClsConditionBuilder
        Try
            ' The wait cursor is reset in Finally, so it is restored even when a validation step
            ' leaves through Exit Sub.
            Cursor = Cursors.WaitCursor
            ''For Base Query
            If ChkShowAll.Checked = False Then
                ' When unchecked, module 38's base query filters only on status and employee, with
                ' no date test. Only module 10 narrows to follow-ups due today or undated.
                Select Case wl_ModID
                    Case 38
                        ' No ORDER BY here, unlike the grid loads above. Conditions must be
                        ' appended to this text first.
                        ls_sql = "SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name],Employee.empName AS [Employee], Enquiry.enqAddress as [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqNextFupDate as [Next Followup Date]," & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.Empid = " & ObjectForm.gl_EmpID

                    Case 10
                        ls_sql = "SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name],Employee.empName AS [Employee], Enquiry.enqAddress as [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqNextFupDate as [Next Followup Date]," & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate FROM Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE ("
                        dtFollowup.BaseQuery = ""
                        dtFollowup.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateTimeType, Now.Date, Nothing, True)
                        lstr_Concat = dtFollowup.GetQuery()
                        ' The trailing space keeps whatever GetQuery appends from running into
                        ' "=0".
                        ls_sql = ls_sql & lstr_Concat & " Or Enquiry.enqNextFupDate Is Null) AND Enquiry.enqStatus_syscID=0 "
                End Select
            Else
                ' Show-all base queries: status 0 for both modules, plus the employee filter for
                ' module 38. There is no date test.
                Select Case wl_ModID
                    Case 38
                        ls_sql = "SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name],Employee.empName AS [Employee], Enquiry.enqAddress as [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqNextFupDate as [Next Followup Date]," & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Follwup Time], Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID WHERE  Enquiry.enqStatus_syscID= 0  AND Enquiry.Empid = " & ObjectForm.gl_EmpID

                    Case 10
                        ls_sql = "SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name],Employee.empName AS [Employee], Enquiry.enqAddress as [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqNextFupDate as [Next Followup Date]," & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Follwup Time], Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE  Enquiry.enqStatus_syscID= 0 "
                End Select
            End If

            ''for name
            Filter.BaseQuery = ls_sql
            ' An empty field adds no condition and clears any error mark left from an earlier
            ' search.
            If txtSName.Text <> "" Then
                ' The rejected characters are the ones listed in the message. The same check and
                ' message are repeated for each text field below.
                If BasCommon.HasSpecialChr(txtSName.Text) = True Then
                    ErrFollowUp.SetError(txtSName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    ' The first invalid field stops the search. Error marks on earlier fields are
                    ' already cleared, and marks on later fields keep whatever they showed before.
                    ' Finally still restores the cursor.
                    Exit Sub
                Else ErrFollowUp.SetError(txtSName, "")
                End If
                ' Single quotes are doubled before the text reaches the builder. Contains matches
                ' the text anywhere in the customer name.
                Filter.Add("enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"), Nothing, True)
            Else
                ErrFollowUp.SetError(txtSName, "")
            End If
            ''for Contact Person
            If txtSCPName.Text <> "" Then
                ' The contact person field follows the same validate-then-add pattern as the name.
                If BasCommon.HasSpecialChr(txtSCPName.Text) = True Then
                    ErrFollowUp.SetError(txtSCPName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else ErrFollowUp.SetError(txtSCPName, "")
                End If
                ' enqcontactperson is not among the selected columns. It is only searched on, not
                ' displayed.
                Filter.Add("enqcontactperson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSCPName.Text.Replace("'", "''"), Nothing, True)

            Else
                ErrFollowUp.SetError(txtSCPName, "")
            End If
            ''for Address
            If txtSAddress.Text <> "" Then
                ' Address uses the same special-character check as the other text fields.
                If BasCommon.HasSpecialChr(txtSAddress.Text) = True Then
                    ErrFollowUp.SetError(txtSAddress, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else ErrFollowUp.SetError(txtSAddress, "")
                End If
                ' Substring match on the address column, which is also shown in the grid as
                ' [Address].
                Filter.Add("enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSAddress.Text.Replace("'", "''"), Nothing, True)
            Else
                ErrFollowUp.SetError(txtSAddress, "")
            End If
            ''for Telephone
            If txtSTelephone.Text <> "" Then
                ' Telephone is checked as text, not as a number, so spaces or dashes pass
                ' validation.
                If BasCommon.HasSpecialChr(txtSTelephone.Text) = True Then
                    ErrFollowUp.SetError(txtSTelephone, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else ErrFollowUp.SetError(txtSTelephone, "")
                End If
                ' Contains lets a partial number match. For example, "555" finds any telephone
                ' containing those digits.
                Filter.Add("enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSTelephone.Text.Replace("'", "''"), Nothing, True)

            Else
                ErrFollowUp.SetError(txtSTelephone, "")
            End If
            ''for enquiry no
            If txtSEnquiryNo.Text <> "" Then
                ' The enquiry number goes through two checks: special characters first, then
                ' IsNumeric. The first failure stops the search.
                If BasCommon.HasSpecialChr(txtSEnquiryNo.Text) = True Then
                    ErrFollowUp.SetError(txtSEnquiryNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                ElseIf Not IsNumeric(txtSEnquiryNo.Text) Then
                    ' IsNumeric is the Visual Basic test. Values such as "1.5" also pass it and
                    ' reach the condition as typed.
                    ErrFollowUp.SetError(txtSEnquiryNo, "The enquiry number must be numeric.")
                    Exit Sub
                Else ErrFollowUp.SetError(txtSEnquiryNo, "")
                End If
                ' Unlike the text fields, this is an exact Equals match with NumericType.
                Filter.Add("enqid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, txtSEnquiryNo.Text.Replace("'", "''"), Nothing, True)
            Else
                ErrFollowUp.SetError(txtSEnquiryNo, "")
            End If
            ''for emailid
            If txtSEmailID.Text <> "" Then
                ' The e-mail address is validated like the other text fields.
                If BasCommon.HasSpecialChr(txtSEmailID.Text) = True Then
                    ErrFollowUp.SetError(txtSEmailID, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else ErrFollowUp.SetError(txtSEmailID, "")
                End If
                ' enqemail, like the contact person, is filtered on but not selected for display.
                Filter.Add("enqemail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSEmailID.Text.Replace("'", "''"), Nothing, True)
            Else
                ErrFollowUp.SetError(txtSEmailID, "")
            End If
            ''for website
            If txtSWebsite.Text <> "" Then
                ' Website validation matches the other text fields.
                If BasCommon.HasSpecialChr(txtSWebsite.Text) = True Then
                    ErrFollowUp.SetError(txtSWebsite, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else ErrFollowUp.SetError(txtSWebsite, "")

                End If
                ' enqWebsite is another column that is searched on without being shown.
                Filter.Add("enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSWebsite.Text.Replace("'", "''"), Nothing, True)
            Else
                ErrFollowUp.SetError(txtSWebsite, "")
            End If
            ''for customer type
            If Not IsNothing(cboSCustomerType.SelectedValue) Then
                ' A combo with no selection adds no condition. Selected values are not validated
                ' and get no error mark.
                Filter.Add("enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSCustomerType.SelectedValue, Nothing, True)
            End If
            ''for Region ID
            If Not IsNothing(cboSRegion.SelectedValue) Then
                ' Region is handled like customer type, as an exact numeric match on the selected
                ' value.
                Filter.Add("enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSRegion.SelectedValue, Nothing, True)
            End If

            ' GetQuery combines Filter.BaseQuery, the chosen base statement, with every condition
            ' added above.
            ls_sql = Filter.GetQuery()
            ' ORDER BY is appended only after every condition, because GetQuery output must come
            ' before it.
            ls_sql = ls_sql & " ORDER BY Enquiry.EnqId DESC"
            ' The statement is handed to wp_FillSearchData to load. Table styles are then applied
            ' by wp_AddTableStyles, the same call btnShowAll makes after its reload.
            wp_FillSearchData(ls_sql)
            wp_AddTableStyles()
            Cursor = Cursors.Arrow
        Catch ex As Exception
            ' Any failure while building or loading is only shown in a message box. Finally still
            ' restores the cursor.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the list without the search fields or the show-all box. The result lands in the
    ''' shared ObjectForm.dt_followup table.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Dim ls_sql As String = ""
        ' Filter is used only by module 10, to produce the date test inside its parentheses.
        Dim Filter As New ClsConditionBuilder
        Dim lstr_Concat As String

        Try
            Cursor = Cursors.WaitCursor

            ' Module 38 lists all of the employee's open enquiries. Module 10 limits the list to
            ' follow-ups due today or with no date.
            Select Case wl_ModID
                Case 38
                    ls_sql = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date],  Enquiry.enqName as [Customer Name], Employee.empName AS [Employee],Enquiry.enqAddress as [Address],  Enquiry.enqTelephone as [Telephone], Enquiry.enqNextFupDate as [Next Followup Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time],  Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.Empid = " & ObjectForm.gl_EmpID & " ORDER BY Enquiry.EnqId DESC"

                Case 10
                    ls_sql = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date],  Enquiry.enqName as [Customer Name], Employee.empName AS [Employee],Enquiry.enqAddress as [Address],  Enquiry.enqTelephone as [Telephone], Enquiry.enqNextFupDate as [Next Followup Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time],  Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID  WHERE ("
                    Filter.BaseQuery = ""
                    Filter.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateTimeType, Now.Date, Nothing, True)
                    lstr_Concat = Filter.GetQuery()
                    ' The same date-or-null shape as in the unchecked grid load. Status 0 stays
                    ' outside the parentheses so it applies to both branches.
                    ls_sql = ls_sql & lstr_Concat & " Or Enquiry.enqNextFupDate Is Null) AND Enquiry.enqStatus_syscID=0  ORDER BY Enquiry.EnqId DESC"

            End Select

            ' The table is cleared and refilled in place rather than replaced, so the same object
            ' stays in ObjectForm.dt_followup and stays bound to the grid.
            ObjectForm.dt_followup.Clear()
            clsDataStore.Access.FillStatement(ls_sql, ObjectForm.dt_followup)
            ' The grid is rebound to the refilled shared table, so grid and ObjectForm.dt_followup
            ' show the same rows.
            grdEnquiry.DataSource = ObjectForm.dt_followup
            ' Clears the selection so no enquiry is selected after the reload, as in ChkShowAll.
            grdEnquiry.ClearSelection()
            ' Table styles are reapplied after each reload.
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub
    ''' <summary>
    ''' Columns are addressed by position, so grdFollowUp must have at least 16 columns. A shorter
    ''' grid throws, and the error is only shown in a message box.
    ''' </summary>
    Private Sub chkShowNextDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowNextDetail.CheckedChanged
        Try
            ' Checked shows the four columns and unchecked hides them. The other columns are left
            ' as they are.
            If chkShowNextDetail.Checked = True Then
                With grdFollowUp
                    ' Columns 9, 10, 11 and 15 always change together.
                    .Columns(9).Visible = True
                    .Columns(10).Visible = True
                    .Columns(11).Visible = True
                    ' Column 15 moves with 9 to 11, while columns 12 to 14 are not touched.
                    .Columns(15).Visible = True
                End With
            Else
                With grdFollowUp
                    .Columns(9).Visible = False
                    .Columns(10).Visible = False
                    .Columns(11).Visible = False
                    .Columns(15).Visible = False
                End With

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the add, modify and delete flags for the current module and enables or disables the
    ''' matching buttons.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile of -1 skips the rights check, and the buttons keep whatever state they
            ' already had.
            If ObjectForm.gl_ProfileID <> -1 Then
                ' Only modules 38 and 10 run the check. For any other module the three flags keep
                ' their previous values before the buttons are set from them.
                Select Case wl_ModID
                    Case 38
                        ' The flags are read straight after this call, so the buttons reflect
                        ' whatever wf_CheckModuleRights leaves in bw_Add, bw_Modify and bw_Delete.
                        wf_CheckModuleRights(38, bw_Add, bw_Modify, bw_Delete)
                    Case 10
                        wf_CheckModuleRights(10, bw_Add, bw_Modify, bw_Delete)
                End Select
                ' Add rights also govern the file and link-file add buttons, not just the
                ' follow-up one.
                If bw_Add = False Then
                    ' The three add buttons are set together from one flag, so they are either all
                    ' enabled or all disabled.
                    btnAddFile.Enabled = False
                    btnAddLinkFile.Enabled = False
                    btnFupAdd.Enabled = False
                ElseIf bw_Add = True Then
                    btnAddFile.Enabled = True
                    btnAddLinkFile.Enabled = True
                    btnFupAdd.Enabled = True
                End If
                ' Modify rights govern only the follow-up edit button. No file or link button
                ' depends on them.
                If bw_Modify = False Then
                    btnFupEdit.Enabled = False
                ElseIf bw_Modify = True Then
                    btnFupEdit.Enabled = True
                End If

                ' Delete rights likewise cover the file and link-file delete buttons.
                If bw_Delete = False Then
                    ' The three delete buttons are set together, mirroring the add buttons above.
                    btnDeleteFile.Enabled = False
                    btnDeleteLinkFile.Enabled = False
                    btnFupDelete.Enabled = False
                ElseIf bw_Delete = True Then
                    btnDeleteFile.Enabled = True
                    btnDeleteLinkFile.Enabled = True
                    btnFupDelete.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
