' Clears and fills the enquiry form through its transaction hooks. wp_Clear empties the entry
' fields, unbinds the product enquiry list, resets wl_QhID to 0 and empties the form-level data
' tables, so nothing from an earlier record stays on screen. wp_Fill loads the region and
' customer-type lookup combos from active usrChild rows. Both methods show any exception in a
' critical "EQMS" message box instead of raising it.
Partial Public Class frmAdhocTeamEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        ' All steps share one Try, so an exception on any step skips every reset after it and only
        ' the message is shown.
        Try
            txtAddress.Text = ""
            txtAmount.Text = ""
            txtAmountPaid.Text = ""
            txtAttendedBy.Text = ""
            txtBankName.Text = ""
            txtChequeNo.Text = ""
            txtCustomerType.Text = ""
            txtEmailId.Text = ""
            txtEnqContact.Text = ""
            txtEnqDate.Text = ""
            txtEnqEmailid.Text = ""
            txtEnqName.Text = ""
            lblDisplay.Text = ""
            txtEnqTeleNo.Text = ""
            txtEnqTime.Text = ""
            txtEnquiryNo.Text = ""
            txtIncentive.Text = ""
            txtMobile.Text = ""
            txtMobileNo.Text = ""
            txtName.Text = ""
            txtNextFollowupDate.Text = ""
            txtNextFollowupRemarks.Text = ""
            txtNextFollowupTime.Text = ""
            txtOstatus.Text = ""
            txtPaymentdate.Text = ""
            txtPaymentRemarks.Text = ""
            txtPaymentType.Text = ""
            txtPriority.Text = ""
            txtPromoNo.Text = ""
            txtReason.Text = ""
            txtReferredBy.Text = ""
            txtRemarks.Text = ""
            txtSAddress.Text = ""
            txtSContactPerson.Text = ""
            txtSMobileNo.Text = ""
            txtSource.Text = ""
            txtSName.Text = ""
            txtStatus.Text = ""
            txtStatusDate.Text = ""
            txtStatusRemarks.Text = ""
            txtSTelephone.Text = ""
            txtSWebsite.Text = ""
            txtTelNo.Text = ""
            txtTotalAmt.Text = ""
            txtWebsite.Text = ""
            txtMore_ContactPerson.Text = ""
            txtRegion.Text = ""
            ' Setting DataSource to Nothing unbinds the list, so it shows no items.
            lstProdEnquiry.DataSource = Nothing

            ' wl_QhID returns to 0 along with the tables below, so the form keeps no link to a
            ' previously loaded record.
            wl_QhID = 0
            ' DataTable.Clear removes the rows but keeps the columns, so these tables can be
            ' refilled without being rebuilt.
            dt_FollowUpAttachment.Clear()
            dt_FollowupLink.Clear()
            dt_ProductDetail.Clear()
            dt_OrderProductDetail.Clear()
            dt_FollowupDetails.Clear()
            dt_FollowupFTP.Clear()
            odt_Quotation.Clear()
            odt_ReAssign.Clear()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_str As String
        Try

            'Region
            ls_str = "SELECT usrcID, usrcName from usrChild" & _
                 " WHERE usrpID = " & 8 & ""

            ' Only active rows are listed; the True value is passed through
            ' ClsValueParser.BooleanValue before it is joined into the SQL text.
            ls_str = ls_str & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True)
            ls_str = ls_str & " ORDER BY usrcName ASC"

            ' The query result becomes the DataSource; the combo displays usrcName, while
            ' ValueMember makes SelectedValue return usrcID.
            cboSRegion.DataSource = clsDataStore.Access.FillStatement(ls_str)
            cboSRegion.DisplayMember = "usrcName"
            cboSRegion.ValueMember = "usrcID"
            ' An empty result skips the selection reset, because index 0 would be out of range.
            If cboSRegion.Items.Count > 0 Then
                ' Selecting index 0 and then -1 leaves the combo filled but with nothing chosen,
                ' so the user must pick a region.
                cboSRegion.SelectedIndex = 0
                cboSRegion.SelectedIndex = -1
            End If

            'Customer Type 
            ls_str = "SELECT usrcID, usrcName from usrChild" & _
                 " WHERE usrpID = " & 1 & ""
            ls_str = ls_str & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True)
            ls_str = ls_str & " ORDER BY usrcName ASC"

            ' Same pattern as the region combo, with parent id 1 and the same active filter and
            ' name ordering.
            cboSCustomerType.DataSource = clsDataStore.Access.FillStatement(ls_str)
            cboSCustomerType.DisplayMember = "usrcName"
            cboSCustomerType.ValueMember = "usrcID"
            If cboSCustomerType.Items.Count > 0 Then
                cboSCustomerType.SelectedIndex = 0
                cboSCustomerType.SelectedIndex = -1
            End If
        Catch ex As Exception
            ' A failed query is reported in the same way as in wp_Clear, and any combo filled
            ' before the failure keeps its items.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
