' Loads the follow-up screen's list of open enquiries and resets the screen for a new entry.
' wp_Fill builds a query whose shape depends on wl_ModID and ChkShowAll and binds the result to
' grdEnquiry. It runs the same query again into ObjectForm.dt_followup and fills two lookup combos
' from usrChild. btnNew_Click calls wp_Clear, which blanks the detail fields, zeroes wl_QhID and
' empties the form's follow-up, attachment, link, product, FTP and quotation tables; the handler
' then zeroes wl_enqID and unticks both check boxes. The button handlers, wp_Clear and wp_Fill
' catch any exception and show it in a critical message box titled EQMS instead of letting it
' propagate.
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Methods "

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try

            ' Fields and tables are cleared first, then wl_enqID is zeroed, so the form holds
            ' neither displayed data nor an enquiry id.
            wp_Clear()
            wl_enqID = 0
            ChkShowAll.Checked = False
            chkShowNextDetail.Checked = False
            grdEnquiry.ClearSelection()
            ' Focus goes to the enquiry name box, ready for the next entry.
            txtEnqName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region


#Region "ITransaction Members"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Return True
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Only text is blanked here; the lookup combos that wp_Fill binds keep their data
            ' sources.
            txtAddress.Text = ""
            txtAttendedBy.Text = ""
            txtEmailId.Text = ""
            txtEnqContact.Text = ""
            txtEnqEmailid.Text = ""
            txtEnqName.Text = ""
            txtEnqTeleNo.Text = ""
            txtEnquiryNo.Text = ""
            txtMobileNo.Text = ""
            txtName.Text = ""
            lblDisplay.Text = ""
            txtReferredBy.Text = ""
            txtRemarks.Text = ""
            txtTelNo.Text = ""
            txtWebsite.Text = ""

            txtEnqDate.Text = ""
            txtEnqTime.Text = ""
            ' Assigning the integer 0 converts it to the text "0", so the amount box shows zero
            ' instead of being blank.
            txtAmount.Text = 0
            txtNextFollowupDate.Text = ""
            txtNextFollowupRemarks.Text = ""
            txtNextFollowupTime.Text = ""

            txtCustomerType.Text = ""
            txtSource.Text = ""
            txtPriority.Text = ""
            txtMobile.Text = ""
            txtContactPerson.Text = ""
            txtRegion.Text = ""
            lstProdEnquiry.DataSource = Nothing
            ' A DateTimePicker cannot hold an empty value, so the closure date is set to today's
            ' date instead.
            dtpClosureDate1.Value = Today


            ' wl_QhID is zeroed together with odt_Quotation, so no quotation id is left without
            ' its rows.
            wl_QhID = 0
            dt_FollowUpDetail.Clear()
            dt_FollowUpAttachment.Clear()
            dt_FollowupLink.Clear()
            dt_ProductDetail.Clear()
            dt_FollowupFTP.Clear()
            odt_Quotation.Clear()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Dim ls_SQL As String = ""
            Dim lcls_condition As ClsConditionBuilder
            Dim ls_Select As String
            lcls_condition = New ClsConditionBuilder

            ' Both cases build the same columns, all limited to enqStatus_syscID = 0 and sorted
            ' newest first by EnqId; case 38 also limits rows to the employee in
            ' ObjectForm.gl_EmpID, and case 10 does not.
            Select Case wl_ModID
                Case 38
                    If ChkShowAll.Checked = True Then
                        ' Show-all mode applies no date filter and reads enqNextFupDate and
                        ' enqNextFupRemarks directly, without the ClsFieldParser.FieldIsNull
                        ' wrapper.
                        ls_SQL = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name]," & _
                                 "Employee.empName AS [Employee], Enquiry.enqAddress as [Address], " & _
                                 " Enquiry.enqTelephone as [Telephone],  Enquiry.enqNextFupDate as [Next Followup Date], " & _
                                    ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
                                 " FROM Enquiry LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                                " WHERE ((Enquiry.enqStatus_syscID)=0) " & _
                                " AND Enquiry.Empid = " & ObjectForm.gl_EmpID & " ORDER BY Enquiry.EnqId DESC"

                    Else
                        ' The select text ends with an open parenthesis after WHERE; the date
                        ' condition and the null test are added inside it, and ls_SQL closes it.
                        ls_Select = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name],Employee.empName AS [Employee], Enquiry.enqAddress as [Address], " & _
                                    " Enquiry.enqTelephone as [Telephone]," & _
                                     ClsFieldParser.FieldIsNull("Enquiry.enqNextFupDate", "") & " as [Next Followup Date], " & _
                                         ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time]," & _
                                         ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & " as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
                                         " FROM Enquiry " & _
                                          " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                                      " WHERE ("
                        ' BaseQuery is emptied so that GetQuery returns only the condition text,
                        ' which is appended straight after "WHERE (".
                        lcls_condition.BaseQuery = ""
                        lcls_condition.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LessThanOrEqualTo, ClsConditionBuilder.DataType.DateInCustomFormat, Now.Date, Nothing, True)

                        ls_Select = ls_Select & lcls_condition.GetQuery()

                        ' Worked example for today: an enquiry due yesterday or today passes the
                        ' <= condition, one with no next date passes Is Null, and one due tomorrow
                        ' is excluded; the closing parenthesis keeps the OR from escaping the
                        ' status and employee filters.
                        ls_SQL = ls_Select & " Or Enquiry.enqNextFupDate Is Null) AND Enquiry.enqStatus_syscID=0 " & _
                        " AND Enquiry.Empid = " & ObjectForm.gl_EmpID & " ORDER BY Enquiry.EnqId DESC"

                    End If


                Case 10
                    If ChkShowAll.Checked = True Then
                        ls_SQL = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name]," & _
                         "Employee.empName AS [Employee], Enquiry.enqAddress as [Address], " & _
                         " Enquiry.enqTelephone as [Telephone],  Enquiry.enqNextFupDate as [Next Followup Date], " & _
                            ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                            " as [Next Followup Time], Enquiry.enqNextFupRemarks as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
                                 " FROM Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                        " WHERE ((Enquiry.enqStatus_syscID)=0) " & _
                        " ORDER BY Enquiry.EnqId DESC"
                    Else
                        ls_Select = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer Name],Employee.empName AS [Employee], Enquiry.enqAddress as [Address], " & _
                                    " Enquiry.enqTelephone as [Telephone]," & _
                                    ClsFieldParser.FieldIsNull("Enquiry.enqNextFupDate", "") & " as [Next Followup Date], " & _
                                         ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time]," & _
                                         ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & " as [Next Followup Remarks], Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
                                         " FROM Enquiry  LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                                      " WHERE ("
                        lcls_condition.BaseQuery = ""
                        ' This builds the same date condition as case 38, on a new
                        ' ClsConditionBuilder instance per call.
                        lcls_condition.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LessThanOrEqualTo, ClsConditionBuilder.DataType.DateInCustomFormat, Now.Date, Nothing, True)

                        ls_Select = ls_Select & lcls_condition.GetQuery()

                        ' The status filter again sits outside the parenthesised OR, but there is
                        ' no employee filter here.
                        ls_SQL = ls_Select & " Or Enquiry.enqNextFupDate Is Null) AND Enquiry.enqStatus_syscID=0 " & _
                                            " ORDER BY Enquiry.EnqId DESC"

                    End If

            End Select


            ' FillStatement runs twice, once for the grid and once for ObjectForm.dt_followup, so
            ' each receives the result of its own call.
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            ObjectForm.dt_followup = clsDataStore.Access.FillStatement(ls_SQL)
            ' Clearing the selection after binding leaves no enquiry row highlighted.
            grdEnquiry.ClearSelection()
            ls_SQL = Nothing

            ' This loads active usrChild rows whose usrpID is 8, sorted by name, into the region
            ' search combo, showing usrcName and holding usrcID as the value.
            ls_SQL = "SELECT usrcID, usrcName from usrChild Where usrpID =" & 8 & "" & _
                     " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                     " ORDER BY usrcName ASC"

            cboSRegion.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSRegion.DisplayMember = "usrcName"
            cboSRegion.ValueMember = "usrcID"
            ' The count check matters because setting SelectedIndex to 0 on an empty list would
            ' throw.
            If cboSRegion.Items.Count > 0 Then
                cboSRegion.SelectedIndex = 0
                ' Setting index 0 and then -1 leaves the combo with no selection after binding, so
                ' no region filter starts out chosen.
                cboSRegion.SelectedIndex = -1

            End If

            ' The same pattern with usrpID 1 fills the customer type search combo.
            ls_SQL = "SELECT usrcID, usrcName from usrChild Where usrpID =" & 1 & "" & _
                    " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                    " ORDER BY usrcName ASC"

            cboSCustomerType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSCustomerType.DisplayMember = "usrcName"
            cboSCustomerType.ValueMember = "usrcID"
            If cboSCustomerType.Items.Count > 0 Then
                cboSCustomerType.SelectedIndex = 0
                ' As with the region combo, the customer type combo ends with no item selected.
                cboSCustomerType.SelectedIndex = -1

            End If
        Catch ex As Exception
            ' A failure anywhere in the fill, including the first query, stops the later combo
            ' loads and is only reported in this message box.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

End Class
