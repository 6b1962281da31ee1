' Handles the enquiry form's search panel, its lookup add and refresh buttons, the text-case menu
' items and the attachment and link buttons. The search button builds a filtered SELECT over
' Enquiry left-joined to Employee through ClsConditionBuilder, adding one condition for each
' filled text box or chosen combo, and passes the SQL to wp_FillSearchData. Show All binds the
' unfiltered query straight to the grid. The four add buttons share one frmParameter instance kept
' in ObjectForm.ObjFrmParameter and preselect its parameter type, while the refresh buttons reload
' combos through wp_RefreshComboBox. Deleting an attachment or link only sets IsDeleted on its row
' in odt_EnqAttachment or odt_EnqLink, so the row stays in the table.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------
    ' Module    : frmNewEnquiry
    ' Date      : 23/10/2009
    ' Time      : 6:40 PM
    ' Purpose   : Trnsacion for getting Enquiry Details from Cutomer
    '---------------------------------------------------------------------------------------

    '---------------------------------------------------------------------------------------
    'Purpose    : Declaraing variable of Type DataTable  for Attachment and Link Gridview.
    '---------------------------------------------------------------------------------------

    Private Sub btnSerach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerach.Click
        Dim ls_sql As String                        'For holding the build query
        Dim lb_ErrEventValidation As Boolean        'Used for holding the boolean varaible for checking error provider
        Dim lb_ErrId As Boolean                     'Used for holding the boolean varaible for checking error provider
        ' Collects one WHERE condition per filled search field on top of BaseQuery; GetQuery later
        ' joins them into the final SQL.
        Dim lo_ClsSQLBuilder As New ClsConditionBuilder
        Try
            Cursor = Cursors.WaitCursor
            ' enqID is the first selected column, which lets the arrow-key handler read the
            ' enquiry ID from grid column 0. FormatTimeField supplies the enqTime expression in
            ' hh:mm form with a colon separator.
            ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ", Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, Employee.empName FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID"
            lo_ClsSQLBuilder.BaseQuery = ls_sql

            '-----------------------------------------------------------Name
            lb_ErrEventValidation = Not (txtSName.Text = "")
            ' A blank box adds no condition and clears any error left on it from an earlier
            ' search.
            If lb_ErrEventValidation = True Then
                'Check for special characters
                lb_ErrId = BasCommon.HasSpecialChr(txtSName.Text)
                ' When the check flags the text, the error is shown and the handler exits; the
                ' Finally block still resets the cursor. Boxes are checked in order Name, Contact,
                ' Address, Telephone, Mobile, Email, Website, so only the first bad box is marked,
                ' and later boxes keep whatever error they already had.
                If lb_ErrId = True Then
                    ErrNewEnquiry.SetError(txtSName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSName, "")
                    ' Single quotes are doubled so the value stays inside its SQL string literal,
                    ' e.g. it's becomes it''s. Contains makes this a partial match on enqName.
                    lo_ClsSQLBuilder.Add("enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSName, "")
            End If
            '-----------------------------------------------------------Contact Name
            lb_ErrEventValidation = Not (txtSCPName.Text = "")
            If lb_ErrEventValidation = True Then
                'Check for special characters
                lb_ErrId = BasCommon.HasSpecialChr(txtSCPName.Text)
                If lb_ErrId = True Then
                    ErrNewEnquiry.SetError(txtSCPName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSCPName, "")
                    ' Same partial-match pattern as the name box, applied to the contact person
                    ' column.
                    lo_ClsSQLBuilder.Add("enqcontactperson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSCPName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSCPName, "")
            End If
            '-----------------------------------------------------------Address
            lb_ErrEventValidation = Not (txtSAddress.Text = "")
            If lb_ErrEventValidation = True Then
                'Check for special characters
                lb_ErrId = BasCommon.HasSpecialChr(txtSAddress.Text)
                If lb_ErrId = True Then
                    ErrNewEnquiry.SetError(txtSAddress, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSAddress, "")

                    ' Partial match on the address column, with quotes doubled as above.
                    lo_ClsSQLBuilder.Add("enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSAddress.Text.Replace("'", "''"), Nothing, True)

                End If
            Else
                ErrNewEnquiry.SetError(txtSAddress, "")
            End If
            '----------------------------------------------------------Telephone No
            lb_ErrEventValidation = Not (txtSTelephone.Text = "")
            If lb_ErrEventValidation = True Then
                'Check for special characters
                lb_ErrId = BasCommon.HasSpecialChr(txtSTelephone.Text)
                If lb_ErrId = True Then
                    ErrNewEnquiry.SetError(txtSTelephone, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSTelephone, "")
                    ' Partial match on enqTelephone, with quotes doubled as above.
                    lo_ClsSQLBuilder.Add("enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSTelephone.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSTelephone, "")
            End If
            '-----------------------------------------------------------Mobile No
            lb_ErrEventValidation = Not (txtSMobileNo.Text = "")
            If lb_ErrEventValidation = True Then
                'Check for special characters
                lb_ErrId = BasCommon.HasSpecialChr(txtSMobileNo.Text)
                If lb_ErrId = True Then
                    ErrNewEnquiry.SetError(txtSMobileNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSMobileNo, "")
                    ' The column is spelled enqmoblie, matching Enquiry.enqMoblie in the select
                    ' list.
                    lo_ClsSQLBuilder.Add("enqmoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSMobileNo.Text.Replace("'", "''"), Nothing, True)

                End If
            Else
                ErrNewEnquiry.SetError(txtSMobileNo, "")
            End If
            '-----------------------------------------------------------EmailID
            lb_ErrEventValidation = Not (txtSEmailID.Text = "")
            If lb_ErrEventValidation = True Then
                'Check for special characters
                lb_ErrId = BasCommon.HasSpecialChr(txtSEmailID.Text)
                If lb_ErrId = True Then
                    ErrNewEnquiry.SetError(txtSEmailID, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSEmailID, "")
                    ' Partial match on the email column, with quotes doubled as above.
                    lo_ClsSQLBuilder.Add("enqemail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSEmailID.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSEmailID, "")
            End If
            '-----------------------------------------------------------Website
            lb_ErrEventValidation = Not (txtSWebsite.Text = "")
            If lb_ErrEventValidation = True Then
                'Check for special characters
                lb_ErrId = BasCommon.HasSpecialChr(txtSWebsite.Text)
                If lb_ErrId = True Then
                    ErrNewEnquiry.SetError(txtSWebsite, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSWebsite, "")
                    ' Partial match on enqWebsite, with quotes doubled as above.
                    lo_ClsSQLBuilder.Add("enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSWebsite.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSWebsite, "")
            End If
            '----------------------------------------------------------Customer Type
            lb_ErrEventValidation = Not VB.IsNothing(cboSCustomerType.SelectedValue)
            ' With no item chosen, SelectedValue is Nothing and no condition is added; otherwise
            ' the selected ID is compared for equality as a number.
            If lb_ErrEventValidation = True Then
                lo_ClsSQLBuilder.Add("enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSCustomerType.SelectedValue, Nothing, True)
            End If
            'Region------------------
            lb_ErrEventValidation = Not VB.IsNothing(cboSRegion.SelectedValue)
            ' Region follows the same rule as customer type: an exact numeric match on the
            ' selected ID, or no condition when nothing is chosen.
            If lb_ErrEventValidation = True Then
                lo_ClsSQLBuilder.Add("enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSRegion.SelectedValue, Nothing, True)
            End If
            '-------------------Buld The Query       
            ls_sql = lo_ClsSQLBuilder.GetQuery()
            ls_sql &= "  ORDER BY Enquiry.enqID Desc"

            ' A license type of 0 leaves the total label untouched; any other value shows it with
            ' the text "Filtered Enquiries".
            If lg_LicenseType = 0 Then
            Else
                lblEnqTotal.Visible = True
                lblEnqTotal.Text = "Filtered Enquiries"
                lblEnqTotal.ForeColor = System.Drawing.Color.Black
            End If

            ' wp_FillSearchData runs the built SQL and fills the result list.
            wp_FillSearchData(ls_sql)
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' Finally runs even after the Exit Sub calls above, so a rejected search never leaves
            ' the wait cursor showing.
            Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Lists every enquiry with no filter, using the same columns and ordering as the search
    ''' button.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim ls_sql As String = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ",  Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, Employee.empName FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID ORDER BY Enquiry.enqID Desc"

            ' The grid and odt_enquiry each receive their own FillStatement result, so they are
            ' separate tables filled from the same query.
            grdNewEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            odt_enquiry = clsDataStore.Access.FillStatement(ls_sql)
            ' Clears the selection so no row looks chosen after the reload.
            grdNewEnquiry.ClearSelection()
            ' As in the search handler, the label is only shown when the license type is not 0.
            If lg_LicenseType = 0 Then
            Else
                lblEnqTotal.Visible = True
                lblEnqTotal.Text = "All Enquiries"
                lblEnqTotal.ForeColor = System.Drawing.Color.Black
            End If
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Editing the name removes any error that validation elsewhere placed on this box.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Try
            ErrNewEnquiry.SetError(txtName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Only one frmParameter instance exists, held in ObjectForm.ObjFrmParameter; it is created
    ''' only when that reference is Nothing and is reused afterwards.
    ''' </summary>
    Private Sub btnAddCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustomerType.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ' Opens as an MDI child of ow_Main.
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ' The type is set after Show, so the new form's Load has already run before the
                ' customer-type entry is selected.
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.CustomerType)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ' An already-open instance is brought forward and switched to the customer-type
                ' parameter instead of a second copy being opened.
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.CustomerType)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnCustomerRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerRefresh.Click
        Try
            ' Each refresh button passes its own selector value to wp_RefreshComboBox, matching
            ' the lookup its add button opens.
            wp_RefreshComboBox(1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same shared-instance logic as the customer-type button, preselecting the Region parameter
    ''' type.
    ''' </summary>
    Private Sub btnAddRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRegion.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Region)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Region)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRefreshRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshRegion.Click
        Try
            ' Selector 2 is sent by the region refresh button.
            wp_RefreshComboBox(2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same shared-instance logic, preselecting the Source parameter type.
    ''' </summary>
    Private Sub btnAddSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSource.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Source)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Source)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRefreshSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSource.Click
        Try
            ' Selector 3 is sent by the source refresh button.
            wp_RefreshComboBox(3)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same shared-instance logic, preselecting the Priority parameter type.
    ''' </summary>
    Private Sub btnPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPriority.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Priority)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Priority)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub bntRefreshPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntRefreshPriority.Click
        Try
            ' Selector 4 is sent by the priority refresh button.
            wp_RefreshComboBox(4)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The product-detail menu items only call the matching wp_ method and report any exception.
    ''' </summary>
    Private Sub tsmAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAdd.Click
        Try
            wp_AddProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEdit.Click
        Try
            wp_EditProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDelete.Click
        Try
            wp_DeleteProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub grdNewEnquiry_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdNewEnquiry.KeyUp
        Try
            ' The rights check runs before the empty-grid test, so it happens on every key
            ' release, even when the grid has no rows.
            Call wp_CheckRightsOnGridClick()
            If grdNewEnquiry.RowCount = 0 Then
                Exit Sub
            End If

            ' Only Up and Down reload the details. By KeyUp the grid has already moved to the new
            ' row, so CurrentRow is the row being reached.
            If e.KeyValue = Keys.Up Or e.KeyValue = Keys.Down Then
                ' The fields are cleared before wl_enqID changes, so values from the previous
                ' enquiry do not carry over into the one wp_Retrieve loads.
                wp_Clear()
                wl_enqID = grdNewEnquiry.Item(0, grdNewEnquiry.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        Try
            ' Trimming removes surrounding spaces so the address directly follows the mailto:
            ' scheme.
            Dim ls_path As String = "mailto:" & Trim(txtEmailId.Text)
            Cursor = Cursors.WaitCursor
            wp_ProcessInfo(ls_path)
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnWww_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWww.Click
        Try
            Dim ls_path As String = "http://" & Trim(txtWebsite.Text)
            Cursor = Cursors.WaitCursor
            wp_ProcessInfo(ls_path)
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub toolstripCPuppercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCPuppercase.Click
        Try
            ' An empty box is skipped, so no change is made to it.
            If txtContactPerson.Text <> "" Then
                txtContactPerson.Text = txtContactPerson.Text.ToUpper
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub toolstripCpLowercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCpLowercase.Click
        Try
            If txtContactPerson.Text <> "" Then
                txtContactPerson.Text = txtContactPerson.Text.ToLower
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub toolstripCpPropercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCpPropercase.Click
        Try
            If txtContactPerson.Text <> "" Then
                ' ProperCase capitalises the first letter of each word, e.g. NORTH STAR becomes
                ' North Star.
                txtContactPerson.Text = StrConv(txtContactPerson.Text, VbStrConv.ProperCase)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub toolstripUpperCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripUpperCase.Click
        Try
            ' The name box has the same three case options as the contact person box.
            If txtName.Text <> "" Then
                txtName.Text = txtName.Text.ToUpper
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub toolstripLowerCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripLowerCase.Click
        Try
            If txtName.Text <> "" Then
                txtName.Text = txtName.Text.ToLower
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub toolstripProperCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripProperCase.Click
        Try
            If txtName.Text <> "" Then
                ' Proper case works the same way here as for the contact person.
                txtName.Text = StrConv(txtName.Text, VbStrConv.ProperCase)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub txtMobileNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobileNo.TextChanged
    End Sub

    Private Sub btnAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFile.Click
        ' The cursor is set outside the Try; every exception is caught, so the reset after End Try
        ' is always reached.
        Cursor = Cursors.WaitCursor
        Try
            ' The FTP flag is cleared before the call, so wp_AddAttachFile runs with wb_IsFTP
            ' False.
            wb_IsFTP = False
            Call wp_AddAttachFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnViewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFile.Click
        Cursor = Cursors.WaitCursor
        Try
            ' With no attachment rows there is nothing to view, and the click does nothing.
            If grdAttachment.RowCount > 0 Then
                Call wp_ViewAttFile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDeleteFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFile.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Exit Try skips the delete and continues after End Try, where the cursor is reset.
            If grdAttachment.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "EQMS")
                Exit Try
            End If
            ' AttStaticID identifies the row. Rows.Find searches by the table's primary key, so
            ' this value has to be that key.
            Dim li_StaticID As Long = grdAttachment.CurrentRow.Cells.Item("AttStaticID").Value
            ' The row is only marked with IsDeleted and stays in odt_EnqAttachment, leaving the
            ' actual removal to whatever later reads the flag.
            odt_EnqAttachment.Rows.Find(li_StaticID).Item("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnViewLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLink.Click
        Cursor = Cursors.WaitCursor
        Try
            Call wp_ViewLinkFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLink.Click
        Try
            Dim lo_frmEnqLink As New frmEnqLink
            ' A StaticID of 0 is passed when adding a new link rather than editing an existing
            ' one.
            lo_frmEnqLink.StaticID = 0
            ' A DataTable is a reference type, so rows the dialog adds go straight into
            ' odt_EnqLink.
            lo_frmEnqLink.EnquiryLink = odt_EnqLink
            ' ShowDialog blocks until the link dialog closes.
            lo_frmEnqLink.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnDeleteLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLink.Click
        Cursor = Cursors.WaitCursor
        Try
            If grdLink.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "EQMS")
                Exit Try
            End If
            ' elStaticID is the link table's key, used by Rows.Find below.
            Dim ListaticID As Long = grdLink.CurrentRow.Cells.Item("elStaticID").Value
            ' As with attachments, the link row is only flagged IsDeleted and stays in
            ' odt_EnqLink.
            odt_EnqLink.Rows.Find(ListaticID).Item("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

End Class
