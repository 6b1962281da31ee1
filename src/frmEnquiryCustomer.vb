' A lookup window for choosing an active customer and copying that customer's details into one of
' two enquiry forms reached through shared globals, ObjFrmNewEnquiry or ObjFrmMyNewEnquiry, chosen
' by the text in ws_FormName. On load, wp_Fill binds cboName to every active customer with nothing
' selected. Pressing Enter or the search button narrows the list with a "contains" name filter in
' wp_FillComboCustomer. A committed selection, or a filter result that has a current item, runs
' wp_RetrieveCustomerDetails, which caches the full customer row in dt_CusName. The save and
' detach buttons read row 0 of that table, so a retrieve must come before them.
Imports System.ComponentModel

Public Class frmEnquiryCustomer
    Implements ITransaction

#Region "Variables"
    ''' <summary>
    ''' Result of the last detail query, filtered on one cusID, so the buttons read only Rows(0).
    ''' Each retrieve replaces it. The list bound to cboName is a separate table holding only ids
    ''' and names.
    ''' </summary>
    Public dt_CusName As DataTable
    ''' <summary>
    ''' Set by the caller. The buttons act only on "frmNewEnquiry" and "frmMyNewEnquiry". With any
    ''' other value, save and detach copy nothing and just close this window.
    ''' </summary>
    Public ws_FormName As String
#End Region

#Region "Events"
    Private Sub frmEnquiryCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The Finally block puts the arrow cursor back whether or not the fill throws.
            Cursor = Cursors.WaitCursor
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub frmEnquiryCustomer_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Sets the shared reference to Nothing as the window closes. This is the same Nothing
            ' test that btnAddCustomer uses on ObjFrmCustomer to choose between creating a form
            ' and focusing one.
            ObjFrmEnquiryCustomer = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub cboName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboName.KeyPress
        Try
            Cursor = Cursors.WaitCursor
            ' Asc of the typed character is compared with Keys.Enter, value 13, which is the
            ' carriage return Enter produces. Every other key simply types into the box. With
            ' empty text, Enter reloads all active customers, because the filter then adds no name
            ' condition.
            If Asc(e.KeyChar) = Keys.Enter Then
                wp_FillComboCustomer()
            End If
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub cboName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboName.SelectionChangeCommitted
        Try
            ' SelectedValue is Nothing when the list has no current item, so no detail query is
            ' run without an id.
            If Not IsNothing(cboName.SelectedValue) Then
                wp_RetrieveCustomerDetails()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Functions"
    Private Sub wp_RetrieveCustomerDetails()
        Dim ls_SQL As String
        Try
            ' The two LEFT JOINs read usrChild under two aliases, one for the type and one for the
            ' region. When a customer's type or region id matches no usrChild row, that column
            ' comes back as DBNull rather than dropping the customer, and the buttons then map it
            ' to 0. CLng forces the selected value to a whole number before it is appended to the
            ' WHERE clause.
            ls_SQL = "SELECT Customer.cusID, Customer.cusName, Customer.cusAddress, Customer.cusTelNo, Customer.cusMobileNo, " & _
                      " Customer.cusEmail, Customer.cusWebsite, CustomerType.usrcID as cusType_usrcID, Region.usrcID as cusRegion_usrcID," & _
                      "Customer.cusContactPerson FROM (Customer LEFT JOIN usrChild AS CustomerType ON Customer.cusType_usrcID = CustomerType.usrcID) " & _
                      " LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE Customer.cusID = " & CLng(cboName.SelectedValue)
            dt_CusName = clsDataStore.Access.FillStatement(ls_SQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_FillComboCustomer()
        Dim ls_sql As String
        Dim lclsConditionBuilder As New ClsConditionBuilder
        Try
            ' Every search starts from active customers only. The trailing space separates this
            ' text from whatever the condition builder appends.
            ls_sql = "SELECT CusId,CusName From Customer WHERE cusIsActive = " & ClsValueParser.BooleanValue(True) & " "
            lclsConditionBuilder.BaseQuery = ls_sql
            ' With empty text, no name condition is added, so the result is the full active list,
            ' as in wp_Fill, but without clearing the selection.
            If cboName.Text <> "" Then
                ' Text containing any of the listed characters is rejected with an error icon on
                ' the combo. Exit Sub leaves the current list and dt_CusName unchanged.
                If BasCommon.HasSpecialChr(cboName.Text) Then
                    errProvider.SetError(cboName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    ' Clears an error left by an earlier rejected search.
                    errProvider.SetError(cboName, "")
                End If
                ' Adds a Contains test on CusName with the typed text. For example, typing "son"
                ' keeps only names that contain "son".
                lclsConditionBuilder.Add("CusName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, cboName.Text, Nothing, True)
            End If
            ls_sql = lclsConditionBuilder.GetQuery
            ' ORDER BY is appended after the builder's output so that it follows all WHERE
            ' conditions.
            ls_sql = ls_sql & " " & " ORDER BY CusName "
            ' When the filter returns rows, the bound combo gets a current item, so the check
            ' below loads its details without a click. When no rows come back, SelectedValue stays
            ' Nothing and dt_CusName still holds the previously retrieved customer.
            cboName.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboName.DisplayMember = "CusName"
            cboName.ValueMember = "CusID"
            If Not IsNothing(cboName.SelectedValue) Then
                wp_RetrieveCustomerDetails()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Button- Events"
    Private Sub btnDetach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetach.Click
        Try
            ' Detach copies the customer's text fields but sets wl_cusID to 0 and blanks
            ' lblCusname. The target form gets the details as plain values, not linked to the
            ' customer record. Save, by contrast, sets both the id and the label.
            If ws_FormName = "frmNewEnquiry" Then
                If Not IsNothing(cboName.SelectedValue) Then
                    ObjFrmNewEnquiry.txtName.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), ""))
                    ObjFrmNewEnquiry.lblCusname.Text = ""
                    ObjFrmNewEnquiry.txtAddress.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusAddress")), dt_CusName.Rows(0)("CusAddress"), ""))
                    ObjFrmNewEnquiry.txtTelNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusTelNo")), dt_CusName.Rows(0)("CusTelNo"), ""))
                    ObjFrmNewEnquiry.txtMobileNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusMobileNo")), dt_CusName.Rows(0)("CusMobileNo"), ""))
                    ObjFrmNewEnquiry.txtEmailId.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusEmail")), dt_CusName.Rows(0)("CusEmail"), ""))
                    ObjFrmNewEnquiry.txtWebsite.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusWebsite")), dt_CusName.Rows(0)("CusWebsite"), ""))
                    ' A DBNull type or region id is turned into 0 on the target combo.
                    ObjFrmNewEnquiry.cboCustType.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("CusType_usrcID")), dt_CusName.Rows(0)("CusType_usrcID"), 0)
                    ObjFrmNewEnquiry.cboRegion.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusRegion_usrcID")), dt_CusName.Rows(0)("cusRegion_usrcID"), 0)
                    ObjFrmNewEnquiry.wl_cusID = 0
                    ObjFrmNewEnquiry.txtContactPerson.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusContactPerson")), dt_CusName.Rows(0)("CusContactPerson"), ""))
                Else
                    ObjFrmNewEnquiry.wl_cusID = 0
                    ObjFrmNewEnquiry.lblCusname.Text = ""
                End If
            End If
            ' Same copy as the branch above, aimed at ObjFrmMyNewEnquiry.
            If ws_FormName = "frmMyNewEnquiry" Then
                If Not IsNothing(cboName.SelectedValue) Then
                    ObjFrmMyNewEnquiry.txtName.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), ""))
                    ObjFrmMyNewEnquiry.lblCusname.Text = ""
                    ObjFrmMyNewEnquiry.txtAddress.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusAddress")), dt_CusName.Rows(0)("CusAddress"), ""))
                    ObjFrmMyNewEnquiry.txtTelNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusTelNo")), dt_CusName.Rows(0)("CusTelNo"), ""))
                    ObjFrmMyNewEnquiry.txtMobileNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusMobileNo")), dt_CusName.Rows(0)("CusMobileNo"), ""))
                    ObjFrmMyNewEnquiry.txtEmailId.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusEmail")), dt_CusName.Rows(0)("CusEmail"), ""))
                    ObjFrmMyNewEnquiry.txtWebsite.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusWebsite")), dt_CusName.Rows(0)("CusWebsite"), ""))
                    ObjFrmMyNewEnquiry.cboCustType.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("CusType_usrcID")), dt_CusName.Rows(0)("CusType_usrcID"), 0)
                    ObjFrmMyNewEnquiry.cboRegion.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusRegion_usrcID")), dt_CusName.Rows(0)("cusRegion_usrcID"), 0)
                    ObjFrmMyNewEnquiry.wl_cusID = 0
                    ObjFrmMyNewEnquiry.txtContactPerson.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusContactPerson")), dt_CusName.Rows(0)("CusContactPerson"), ""))
                Else
                    ObjFrmMyNewEnquiry.wl_cusID = 0
                    ObjFrmMyNewEnquiry.lblCusname.Text = ""
                End If
            End If
            ' The window closes after either branch, or after neither when ws_FormName matches no
            ' known form.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnAddCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustomer.Click
        Try
            ' Only OK continues. This window closes first, and then the customer form is either
            ' created as an MDI child of ow_Main or, if the global already holds one, brought to
            ' focus. Cancel leaves everything as it was.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()
                If IsNothing(ObjFrmCustomer) Then
                    ObjFrmCustomer = New frmCustomer
                    ObjFrmCustomer.MdiParent = ow_Main
                    ObjFrmCustomer.Show()
                Else
                    ObjFrmCustomer.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnCustomerRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerRefresh.Click
        Try
            ' Reloads the full active list and clears the selection, dropping any filter the user
            ' had applied.
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSearchCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchCustomer.Click
        Try
            ' Unlike Enter in the combo, the button does nothing on empty text, so it never
            ' reloads the unfiltered list.
            If cboName.Text <> "" Then
                wp_FillComboCustomer()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Saving with no customer chosen shows an error on the combo and stops. Otherwise any
            ' earlier error is cleared.
            If cboName.SelectedValue = Nothing Then
                errProvider.SetError(cboName, "Please select the customer name.")
                Exit Sub
            Else
                errProvider.SetError(cboName, "")
            End If

            If ws_FormName = "frmNewEnquiry" Then
                If Not IsNothing(cboName.SelectedValue) Then
                    ObjFrmNewEnquiry.txtName.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), ""))
                    ' Save also shows the customer name in the target's lblCusname, which detach
                    ' blanks.
                    ObjFrmNewEnquiry.lblCusname.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), ""))
                    ObjFrmNewEnquiry.txtAddress.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusAddress")), dt_CusName.Rows(0)("CusAddress"), ""))
                    ObjFrmNewEnquiry.txtTelNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusTelNo")), dt_CusName.Rows(0)("CusTelNo"), ""))
                    ObjFrmNewEnquiry.txtMobileNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusMobileNo")), dt_CusName.Rows(0)("CusMobileNo"), ""))
                    ObjFrmNewEnquiry.txtEmailId.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusEmail")), dt_CusName.Rows(0)("CusEmail"), ""))
                    ObjFrmNewEnquiry.txtWebsite.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusWebsite")), dt_CusName.Rows(0)("CusWebsite"), ""))
                    ObjFrmNewEnquiry.cboCustType.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("CusType_usrcID")), dt_CusName.Rows(0)("CusType_usrcID"), 0)
                    ObjFrmNewEnquiry.cboRegion.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusRegion_usrcID")), dt_CusName.Rows(0)("cusRegion_usrcID"), 0)
                    ' The retrieve query filters on CusID, so that column is never DBNull in the
                    ' cached row and the "" fallback is not reached. For example, CusID 42 gives
                    ' wl_cusID 42, linking the enquiry to that customer.
                    ObjFrmNewEnquiry.wl_cusID = CLng(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusID")), dt_CusName.Rows(0)("CusID"), ""))
                    ObjFrmNewEnquiry.txtContactPerson.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusContactPerson")), dt_CusName.Rows(0)("CusContactPerson"), ""))
                End If
            End If

            ' Same copy as the branch above, aimed at ObjFrmMyNewEnquiry.
            If ws_FormName = "frmMyNewEnquiry" Then
                If Not IsNothing(cboName.SelectedValue) Then
                    ObjFrmMyNewEnquiry.txtName.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), ""))
                    ObjFrmMyNewEnquiry.lblCusname.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), ""))
                    ObjFrmMyNewEnquiry.txtAddress.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusAddress")), dt_CusName.Rows(0)("CusAddress"), ""))
                    ObjFrmMyNewEnquiry.txtTelNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusTelNo")), dt_CusName.Rows(0)("CusTelNo"), ""))
                    ObjFrmMyNewEnquiry.txtMobileNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusMobileNo")), dt_CusName.Rows(0)("CusMobileNo"), ""))
                    ObjFrmMyNewEnquiry.txtEmailId.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusEmail")), dt_CusName.Rows(0)("CusEmail"), ""))
                    ObjFrmMyNewEnquiry.txtWebsite.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusWebsite")), dt_CusName.Rows(0)("CusWebsite"), ""))
                    ObjFrmMyNewEnquiry.cboCustType.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("CusType_usrcID")), dt_CusName.Rows(0)("CusType_usrcID"), 0)
                    ObjFrmMyNewEnquiry.cboRegion.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusRegion_usrcID")), dt_CusName.Rows(0)("cusRegion_usrcID"), 0)
                    ObjFrmMyNewEnquiry.wl_cusID = CLng(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusID")), dt_CusName.Rows(0)("CusID"), ""))
                    ObjFrmMyNewEnquiry.txtContactPerson.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusContactPerson")), dt_CusName.Rows(0)("CusContactPerson"), ""))
                End If
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Interface"
    Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Binds the combo to all active customers sorted by name, with id as the value and name as the
    ''' display text.
    ''' </summary>
    Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_sql As String
        Try
            ls_sql = " SELECT CusId,CusName From Customer WHERE cusIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY CusName "
            cboName.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboName.DisplayMember = "CusName"
            cboName.ValueMember = "CusID"
            ' Setting SelectedIndex to 0 on an empty list would be out of range, so both
            ' assignments run only when there are rows.
            If cboName.Items.Count > 0 Then
                ' Selecting 0 and then -1 leaves the bound combo with no current item and no text,
                ' so SelectedValue is Nothing. Setting SelectedIndex in code does not raise
                ' SelectionChangeCommitted, so no details are retrieved here.
                cboName.SelectedIndex = 0
                cboName.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

#End Region

#Region "Functions"
    ''' <summary>
    ''' Applies the shared background colour from BasCommon to the form and to TlStrip.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor
            TlStrip.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

End Class
