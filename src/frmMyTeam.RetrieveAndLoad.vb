' Loads one enquiry's details into this team form, and runs the form's startup and tree
' navigation. On load the form applies rights, builds the team tree and fills the region and
' customer-type combos. It then trims the follow-up tabs by edition and selects the first tree
' node. That node's AfterSelect handler sets either wl_EmpId or wl_TeamID and loads that
' employee's or team's data. wp_Retrieve reads the enquiry whose ID is in wl_enqID into text
' boxes, a list and grids bound to form-level DataTables, and wp_Clear empties those same controls
' and tables. Exceptions inside each Try block are shown in an EQMS message box rather than
' rethrown.
Imports System.IO
Imports System.ComponentModel

Partial Public Class frmMyTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    ''' <summary>
    ''' Resets the enquiry detail boxes to empty text and unbinds the product list. It then clears
    ''' the form-level tables in place and reapplies rights last. The grids stay bound to those same
    ''' table objects, so they show no rows rather than losing their binding.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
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
            txtRegion.Text = ""
            ' The list is unbound rather than cleared because its rows come from a table that
            ' FillStatement returns, not from a form-level table. wp_Retrieve binds a new one each
            ' time.
            lstProdEnquiry.DataSource = Nothing
            txtEnqContact.Text = ""
            txtMore_ContactPerson.Text = ""
            ' DataTable.Clear removes rows but keeps the columns and the table object, so grids
            ' bound to these tables keep their columns and binding.
            dt_FollowUpAttachment.Clear()
            dt_FollowupLink.Clear()
            dt_ProductDetail.Clear()
            dt_OrderProductDetail.Clear()
            dt_FollowupDetails.Clear()
            dt_FollowupFTP.Clear()
            Call wp_CheckRightsOnLoad()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Has no body, so a delete request made through ITransaction does nothing on this form.
    ''' </summary>
    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    ''' <summary>
    ''' Has no body, so an edit request made through ITransaction does nothing on this form.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit


    End Sub

    ''' <summary>
    ''' Binds the region and customer-type combos to the active usrChild rows under two fixed parent
    ''' IDs, sorted by name. Each combo shows usrcName and takes usrcID as its value.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Dim strsql As String


            ' The parent ID is concatenated as a literal, and the active flag is written by
            ' ClsValueParser.BooleanValue rather than spelled out in the SQL.
            strsql = "SELECT usrcID, usrcName from usrChild" _
                & " Where usrpID =" & 8 & _
                "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                " ORDER BY usrcName ASC"
            ' This FillStatement overload returns a new table, which becomes the combo's list.
            ' DisplayMember and ValueMember are set afterwards and name that table's columns.
            cboSRegion.DataSource = clsDataStore.Access.FillStatement(strsql)
            cboSRegion.DisplayMember = "usrcName"
            cboSRegion.ValueMember = "usrcID"

            ' Stepping to index 0 and then -1 leaves the list loaded with nothing selected. The
            ' Count guard matters because setting index 0 on an empty list throws.
            If cboSRegion.Items.Count > 0 Then
                cboSRegion.SelectedIndex = 0
                cboSRegion.SelectedIndex = -1
            End If

            strsql = "SELECT usrcID, usrcName from usrChild" _
                & " Where usrpID = " & 1 & _
                "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                " ORDER BY usrcName ASC"
            cboSCustomerType.DataSource = clsDataStore.Access.FillStatement(strsql)
            cboSCustomerType.DisplayMember = "usrcName"
            cboSCustomerType.ValueMember = "usrcID"

            If cboSCustomerType.Items.Count > 0 Then
                cboSCustomerType.SelectedIndex = 0
                cboSCustomerType.SelectedIndex = -1
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Reads everything shown for the enquiry in wl_enqID, in sections: follow-up history, header
    ''' fields, products, orders, attachments, FTP entries, links, and status and payment. The
    ''' form-level dt_ tables are filled through FillStatement's table argument, so their bound
    ''' grids follow them. The two header queries use local tables that are read once. A null column
    ''' mostly becomes empty text; the enquiry number, status, amount, booked amount and incentive
    ''' get placeholder values instead.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim dtblMasterEnquiry As New DataTable
        Dim dtblPoEnquiry As New DataTable
        Dim dtblTPoEnquiry As New DataTable
        Dim drow As DataRow

        Dim strsql As String
        Try
            strsql = String.Empty

            ' Follow-up history: times are formatted as hh:mm by ClsFieldParser.FormatTimeField.
            ' The LEFT JOIN keeps follow-ups whose type has no usrChild row, and their type comes
            ' back null.
            strsql = "SELECT Followup.fupDate AS [FollowUp Date]," & _
            ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
            " AS [FollowUp Time], usrChild.usrcName AS [FollowUp Type], Followup.fupRemarks AS [FollowUp Remarks] FROM Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID WHERE enqID = " & wl_enqID

            clsDataStore.Access.FillStatement(strsql, dt_FollowupDetails)
            grdFollowUp.DataSource = dt_FollowupDetails


            strsql = String.Empty
            ' Header query: five nested LEFT JOINs attach lookup names. usrChild is reused under
            ' aliases for customer type, region, source and priority, so the enquiry is returned
            ' even when a lookup ID has no match. The parentheses nest one join per level, as
            ' Access SQL requires when a FROM clause has several joins.
            strsql = "SELECT Enquiry.enqID, Enquiry.enqDate," _
                & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, Enquiry.enqName," _
              & " Enquiry.enqContactPerson, Enquiry.enqAddress, " _
               & " Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite," _
              & " Enquiry.enqRefferredBy, Enquiry.enqAttendedBy, " _
               & " Enquiry.enqAmount,Enquiry.enqRemarks, Enquiry.enqNextFupDate," & _
               ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as " & _
               "Enqnextfollowuptime, Enquiry.enqNextFupRemarks, [Customer Type].usrcName as customertype, Region.usrcName as region," _
               & " Source.usrcName as source, Priority.usrcName as priority,Promotion.promNo,Status.syscName as Status" _
               & " FROM (((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " _
               & " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " _
               & " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " _
               & " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID)" _
               & " LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID)" _
               & " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID" _
               & " WHERE enqId =  " & wl_enqID

            clsDataStore.Access.FillStatement(strsql, dtblMasterEnquiry)

            ' When no row matches, the header boxes keep whatever they showed before this call.
            If dtblMasterEnquiry.Rows.Count > 0 Then

                ' Each pass reads row 0 rather than drow, so if several rows matched, the boxes
                ' would hold row 0's values.
                For Each drow In dtblMasterEnquiry.Rows

                    ' A null enquiry ID is shown as the text <<NEW>> instead of a number.
                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqId")) Then
                        txtEnquiryNo.Text = "<<NEW>>"
                    Else
                        txtEnquiryNo.Text = dtblMasterEnquiry.Rows(0)("enqId")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqDate")) Then
                        txtEnqDate.Text = ""
                    Else
                        txtEnqDate.Text = dtblMasterEnquiry.Rows(0)("enqDate")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqTime")) Then
                        txtEnqTime.Text = ""
                    Else
                        txtEnqTime.Text = dtblMasterEnquiry.Rows(0)("enqTime")
                    End If

                    ' Name, telephone and e-mail each fill two boxes with the same value.
                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqName")) Then
                        txtName.Text = ""
                        txtEnqName.Text = ""
                    Else
                        txtName.Text = dtblMasterEnquiry.Rows(0)("enqName")
                        txtEnqName.Text = dtblMasterEnquiry.Rows(0)("enqName")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqContactPerson")) Then
                        txtEnqContact.Text = ""
                    Else
                        txtEnqContact.Text = dtblMasterEnquiry.Rows(0)("enqContactPerson")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqAddress")) Then
                        txtAddress.Text = ""
                    Else
                        txtAddress.Text = dtblMasterEnquiry.Rows(0)("enqAddress")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqTelephone")) Then
                        txtTelNo.Text = ""
                        txtEnqTeleNo.Text = ""
                    Else
                        txtTelNo.Text = dtblMasterEnquiry.Rows(0)("enqTelephone")
                        txtEnqTeleNo.Text = dtblMasterEnquiry.Rows(0)("enqTelephone")
                    End If

                    ' The column is spelled enqMoblie in the query and is read under that name; it
                    ' is copied again into txtMobile further down.
                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqMoblie")) Then
                        txtMobileNo.Text = ""
                    Else
                        txtMobileNo.Text = dtblMasterEnquiry.Rows(0)("enqMoblie")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqEmail")) Then
                        txtEmailId.Text = ""
                        txtEnqEmailid.Text = ""
                    Else
                        txtEmailId.Text = dtblMasterEnquiry.Rows(0)("enqEmail")
                        txtEnqEmailid.Text = dtblMasterEnquiry.Rows(0)("enqEmail")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqWebsite")) Then
                        txtWebsite.Text = ""
                    Else
                        txtWebsite.Text = dtblMasterEnquiry.Rows(0)("enqWebsite")
                    End If


                    ' Customer type, source, priority, region and status are the aliased lookup
                    ' names from the joins, not the stored IDs.
                    If IsDBNull(dtblMasterEnquiry.Rows(0)("customertype")) Then
                        txtCustomerType.Text = ""
                    Else
                        txtCustomerType.Text = dtblMasterEnquiry.Rows(0)("customertype")
                    End If


                    If IsDBNull(dtblMasterEnquiry.Rows(0)("Source")) Then
                        txtSource.Text = ""
                    Else
                        txtSource.Text = dtblMasterEnquiry.Rows(0)("Source")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("Priority")) Then
                        txtPriority.Text = ""
                    Else
                        txtPriority.Text = dtblMasterEnquiry.Rows(0)("Priority")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("promNo")) Then
                        txtPromoNo.Text = ""
                    Else
                        txtPromoNo.Text = dtblMasterEnquiry.Rows(0)("promNo")
                    End If


                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqRefferredBy")) Then
                        txtReferredBy.Text = ""
                    Else
                        txtReferredBy.Text = dtblMasterEnquiry.Rows(0)("enqRefferredBy")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqRemarks")) Then
                        txtRemarks.Text = ""
                    Else
                        txtRemarks.Text = dtblMasterEnquiry.Rows(0)("enqRemarks")
                    End If

                    If IsDBNull(dtblMasterEnquiry.Rows(0)("region")) Then
                        txtRegion.Text = ""
                    Else
                        txtRegion.Text = dtblMasterEnquiry.Rows(0)("region")
                    End If

                    ' A null status, where the enquiry has no matching sysChild row, is shown as
                    ' Open rather than empty.
                    If IsDBNull(dtblMasterEnquiry.Rows(0)("status")) Then
                        txtStatus.Text = "Open"
                    Else
                        txtStatus.Text = dtblMasterEnquiry.Rows(0)("status")
                    End If


                    ' Same enqMoblie column as txtMobileNo above, copied into a second box.
                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqMoblie")) Then
                        txtMobile.Text = ""
                    Else
                        txtMobile.Text = dtblMasterEnquiry.Rows(0)("enqMoblie")
                    End If

                    ' A null amount shows 0. Assigning the Integer to Text turns it into the
                    ' string "0" by implicit conversion.
                    If IsDBNull(dtblMasterEnquiry.Rows(0)("enqAmount")) Then
                        txtAmount.Text = 0
                    Else
                        txtAmount.Text = dtblMasterEnquiry.Rows(0)("enqAmount")
                    End If
                Next
            End If

            ' These three reads are skipped when no enquiry matches wl_enqID, so the fields keep
            ' their previous text and the product, order, attachment, FTP, link and payment
            ' sections below are still loaded.
            If dtblMasterEnquiry.Rows.Count > 0 Then
            If dtblMasterEnquiry.Rows(0).IsNull("enqNextFupDate") = True Then
                txtNextFollowupDate.Text = ""
            Else
                txtNextFollowupDate.Text = dtblMasterEnquiry.Rows(0)("enqNextFupDate")
            End If

            If IsDBNull(dtblMasterEnquiry.Rows(0)("Enqnextfollowuptime")) Then
                txtNextFollowupTime.Text = ""
            Else
                txtNextFollowupTime.Text = dtblMasterEnquiry.Rows(0)("Enqnextfollowuptime")
            End If

            If IsDBNull(dtblMasterEnquiry.Rows(0)("enqNextFupRemarks")) Then
                txtNextFollowupRemarks.Text = ""
            Else
                txtNextFollowupRemarks.Text = dtblMasterEnquiry.Rows(0)("enqNextFupRemarks")
            End If
            End If


            ' Product names for the list come from a join written in the WHERE clause. The
            ' returned table replaces the list's DataSource on each call.
            strsql = "Select Product.Prodname FROM Product, EnquiryProduct WHERE Product.prodid = EnquiryProduct.Prodid AND EnquiryProduct.Enqid =" & wl_enqID
            lstProdEnquiry.DataSource = clsDataStore.Access.FillStatement(strsql)
            lstProdEnquiry.DisplayMember = "Prodname"

            ' The same enquiry products with quantity, rate and amount, filled into
            ' dt_ProductDetail. The INNER JOIN drops lines whose prodID has no Product row.
            strsql = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity]," & _
                      "  EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount]" & _
                      " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" & _
                      " WHERE EnquiryProduct.enqID=" & wl_enqID

            clsDataStore.Access.FillStatement(strsql, dt_ProductDetail)
            ' Runs after the fill, so it sees dt_ProductDetail holding this enquiry's rows.
            wp_AddTableStylesToProduct()

            ' Same column shape as the enquiry product query, read from OrderProduct instead and
            ' bound to the order grid.
            strsql = "SELECT Product.prodName AS [Product Name], OrderProduct.opQuantity AS [Quantity]," & _
                      "  OrderProduct.opRate AS [Rate], OrderProduct.opAmount AS [Amount]" & _
                      " FROM Product INNER JOIN OrderProduct ON Product.prodID = OrderProduct.prodID" & _
                      " WHERE OrderProduct.enqID=" & wl_enqID

            clsDataStore.Access.FillStatement(strsql, dt_OrderProductDetail)
            grdOrderProduct.DataSource = dt_OrderProductDetail

            ''''''Fill Attachment Details in Tab Attachment
            strsql = "SELECT eaFileName as [File Name],eaDate as [Date],eaRemarks as [Remarks] FROM EnquiryAttachment WHERE EnqID =" & wl_enqID
            ' Attachment, FTP and link rows are each matched by EnqID and bound to their own grid,
            ' even when Load has removed that grid's tab for the edition.
            clsDataStore.Access.FillStatement(strsql, dt_FollowUpAttachment)
            grdAttachment.DataSource = dt_FollowUpAttachment

            ''''''Fill FTP Details in Tab FTP
            strsql = "SELECT efFileName as [File Name],efDate as [Date],efRemarks as [Remarks] FROM EnquiryFTP WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(strsql, dt_FollowupFTP)
            grdFTP.DataSource = dt_FollowupFTP

            ''''''Fill Followup Link Details in Tab Link
            strsql = "SELECT  elDate as [File Date],elFilePath as [File Path],elFileName as [File Name],elRemarks as [Remarks] FROM EnquiryLink WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(strsql, dt_FollowupLink)
            grdFollowupLink.DataSource = dt_FollowupLink

            ' Status and payment query: status joins sysChild without an alias and is read back as
            ' syscName. Payment type and reason are aliased usrChild lookups.
            strsql = "SELECT Enquiry.enqID, Enquiry.enqStatusDate, Enquiry.enqStatusRemarks," & _
                           " Enquiry.enqBankName, Enquiry.enqChequeNo, Enquiry.enqAmountPaid," & _
                           " Enquiry.enqPaymentDate,  Enquiry.enqPaymentRemark, Enquiry.enqBookedAmount," & _
                           " Enquiry.enqIncentive, " & _
                           " sysChild.syscName, Payment.usrcName as payment, Reason.usrcName as reason" & _
                           " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                           " LEFT JOIN usrChild AS Reason ON Enquiry.enqReason_usrcID = Reason.usrcID) " & _
                           " LEFT JOIN usrChild AS Payment ON Enquiry.enqPaymentType_usrcID = Payment.usrcID" & _
                           " WHERE Enquiry.enqID=" & wl_enqID

            clsDataStore.Access.FillStatement(strsql, dtblPoEnquiry)

            ' As with the header, a missing row leaves these boxes unchanged.
            If dtblPoEnquiry.Rows.Count > 0 Then

                If IsDBNull(dtblPoEnquiry.Rows(0)("enqStatusDate")) Then
                    txtStatusDate.Text = ""
                Else
                    txtStatusDate.Text = dtblPoEnquiry.Rows(0)("enqStatusDate")
                End If

                If IsDBNull(dtblPoEnquiry.Rows(0)("syscName")) Then
                    txtOstatus.Text = ""
                Else
                    txtOstatus.Text = dtblPoEnquiry.Rows(0)("syscName")
                End If

                If IsDBNull(dtblPoEnquiry.Rows(0)("reason")) Then
                    txtReason.Text = ""
                Else
                    txtReason.Text = dtblPoEnquiry.Rows(0)("reason")
                End If

                If IsDBNull(dtblPoEnquiry.Rows(0)("enqStatusRemarks")) Then
                    txtStatusRemarks.Text = ""
                Else
                    txtStatusRemarks.Text = dtblPoEnquiry.Rows(0)("enqStatusRemarks")
                End If

                If IsDBNull(dtblPoEnquiry.Rows(0)("payment")) Then
                    txtPaymentType.Text = ""
                Else
                    txtPaymentType.Text = dtblPoEnquiry.Rows(0)("payment")
                End If

                If IsDBNull(dtblPoEnquiry.Rows(0)("enqBankName")) Then
                    txtBankName.Text = ""
                Else
                    txtBankName.Text = dtblPoEnquiry.Rows(0)("enqBankName")
                End If

                If IsDBNull(dtblPoEnquiry.Rows(0)("enqChequeNo")) Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = dtblPoEnquiry.Rows(0)("enqChequeNo")
                End If

                ' A null paid amount shows as empty text, unlike the booked amount and incentive
                ' below, which show 0.
                If IsDBNull(dtblPoEnquiry.Rows(0)("enqAmountPaid")) Then
                    txtAmountPaid.Text = ""
                Else
                    txtAmountPaid.Text = dtblPoEnquiry.Rows(0)("enqAmountPaid")
                End If

                If IsDBNull(dtblPoEnquiry.Rows(0)("enqPaymentDate")) Then
                    txtPaymentdate.Text = ""
                Else
                    txtPaymentdate.Text = dtblPoEnquiry.Rows(0)("enqPaymentDate")
                End If

                If IsDBNull(dtblPoEnquiry.Rows(0)("enqPaymentRemark")) Then
                    txtPaymentRemarks.Text = ""
                Else
                    txtPaymentRemarks.Text = dtblPoEnquiry.Rows(0)("enqPaymentRemark")
                End If

                ' enqBookedAmount fills txtTotalAmt; this is the stored booked amount, not a sum
                ' of the product grid.
                If IsDBNull(dtblPoEnquiry.Rows(0)("enqBookedAmount")) Then
                    txtTotalAmt.Text = 0
                Else
                    txtTotalAmt.Text = dtblPoEnquiry.Rows(0)("enqBookedAmount")
                End If

                If IsDBNull(dtblPoEnquiry.Rows(0)("enqIncentive")) Then
                    txtIncentive.Text = 0
                Else
                    txtIncentive.Text = dtblPoEnquiry.Rows(0)("enqIncentive")
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            dtblMasterEnquiry = Nothing
            drow = Nothing
            strsql = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Rights come first, then the tree, then the combos. Selecting the first node afterwards
    ''' raises AfterSelect, which loads that node's data, and wp_GiveHeaderName runs after that
    ''' selection.
    ''' </summary>
    Private Sub frmMyTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The wait cursor is put back to Arrow in Finally, so it resets even when a step
            ' throws.
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_CreateTreeView()
            wp_Fill()
            ' The product and order grids are bound in wp_GiveHeaderName once their tables have
            ' columns: Mono's DataGridView makes its columns only when DataSource is set. Later
            ' loads fill or clear these same table objects, so the grids follow them.
            txtAmount.Text = 0

            ' Pins the first control pane of the dock manager, so it stays open instead of
            ' auto-hiding.
            UltraDockManager1.ControlPanes(0).Pinned = True

            ' Removes follow-up tabs that the edition does not include; edition 5 and any value
            ' not listed keep every tab. For edition 4, wb_FTP_Unable picks between FTP and
            ' attachments: False removes the FTP tab, True removes the attachment tab.
            Select Case lg_Edition
                Case 1  'Baisc
                    TabFollowUp.TabPages.Remove(TabAttachment)
                Case 2, 3  'Lite
                    TabFollowUp.TabPages.Remove(TabLink)
                Case 4  'Baisc with FTP
                    TabFollowUp.TabPages.Remove(TabLink)
                    If wb_FTP_Unable = False Then
                        TabFollowUp.TabPages.Remove(tpFPT)
                    Else
                        TabFollowUp.TabPages.Remove(TabAttachment)
                    End If

                Case 5 'Lite with FTP

                Case 7 'Plus
                    TabFollowUp.TabPages.Remove(TabLink)

            End Select

            ' Setting SelectedNode raises AfterSelect, which loads the first node's employee or
            ' team. If the tree is empty, Nodes(0) throws; the Catch reports it and
            ' wp_GiveHeaderName is skipped.
            Me.tvMyTeam.SelectedNode = Me.tvMyTeam.Nodes(0)
            Me.tvMyTeam.Select()


            wp_GiveHeaderName()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Clears ObjectForm.ObjFrmMyTeam so that shared field no longer refers to this form once it
    ''' closes. The closing itself is not cancelled.
    ''' </summary>
    Private Sub frmMyTeam_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.ObjFrmMyTeam = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The node's Tag decides the mode. A numeric tag is an employee ID; otherwise the tag minus
    ''' its first character must be numeric and is taken as a team ID. For example, tag 42 loads
    ''' employee 42 with wl_TeamID set to 0, while tag x7 loads team 7 with wl_EmpId set to 0. Only
    ''' one of the two IDs is non-zero after a load.
    ''' </summary>
    Private Sub tvMyTeam_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvMyTeam.AfterSelect
        ' Reset before the Try, so any handler this change raises runs before the new node loads
        ' and is outside the Catch.
        chkShowMoreDetail.Checked = False
        Try
            If IsNumeric(e.Node.Tag) Then
                wl_EmpId = CType(e.Node.Tag, Long)
                wl_TeamID = 0
                wp_FillEmployeeName()
                wp_FillData()

            Else
                ' A Tag of Nothing makes ToString throw, and an empty tag makes Substring(1)
                ' throw; the Catch reports both. A one-character tag yields an empty string, which
                ' is not numeric, so nothing loads and both IDs keep their previous values.
                Dim val As Object = e.Node.Tag.ToString.Substring(1)
                If IsNumeric(val) Then
                    wl_TeamID = CType(val, Long)
                    wl_EmpId = 0
                    wp_FillTeamName()
                    wp_FillTeamData()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
