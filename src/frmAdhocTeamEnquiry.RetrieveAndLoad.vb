' Loads one enquiry, picked by wl_enqID, into the form's text boxes, list and grids, and prepares
' the form when it opens. wp_Retrieve first clears the form, then runs a fixed sequence of queries
' keyed on the same wl_enqID: follow-ups, the enquiry header, products, ordered products,
' attachments, links, FTP entries, quotations, reassignment history and finally status and payment
' details. Single values are copied into text boxes, with database nulls turned into blanks or
' defaults; lists land in form-level tables that the grids are bound to. The Load handler builds
' the tree, fills the form, sets tab visibility from edition and licence settings, selects the
' tree's root node and names the grid headers. Closing clears the form's entry in ObjectForm, and
' the Close button leads there.
Partial Public Class frmAdhocTeamEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim dtEnquiry As DataTable = New DataTable
        Dim dtTemp As DataTable = New DataTable
        Dim drRow As DataRow
        Dim ls_SQL As String
        Try
            ' The wait cursor set here is put back to the arrow in the Finally block, so it is
            ' restored whether the load succeeds or an exception is shown.
            Me.Cursor = Cursors.WaitCursor
            ' Clearing first means a text box that no query below writes to, for example when the
            ' enquiry query returns no row, keeps whatever wp_Clear leaves in it rather than the
            ' previous enquiry's value.
            wp_Clear()
            ls_SQL = String.Empty
            ' The LEFT JOINs keep follow-ups that have no matching type or employee, and those
            ' columns come back null. Both time columns are formatted by ClsFieldParser as hours
            ' and minutes with ":" as the separator. wl_enqID is concatenated straight into every
            ' query in this method.
            ls_SQL = "SELECT Followup.fupDate AS [Date]," & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time], usrChild.usrcName AS [Type], Followup.fupRemarks AS [Remarks], Followup.fupNextDate AS [Next Date]," & ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next Time],  Followup.fupNextRemarks AS [Next Remarks],Employee.empName AS [Employee] FROM (Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Followup.empID = Employee.empID  WHERE enqID = " & wl_enqID
            ' The rows go into the form-level table dt_FollowupDetails, and the grid is then bound
            ' to that table rather than to a local copy.
            Call clsDataStore.Access.FillStatement(ls_SQL, dt_FollowupDetails)
            grdFollowUp.DataSource = dt_FollowupDetails

            ls_SQL = String.Empty
            ' usrChild is joined four times under different aliases so that each lookup id
            ' (customer type, region, source, priority) becomes its own usrcName column. The
            ' status name comes from sysChild instead. The nested parentheses around each join are
            ' the form Access SQL needs when a query has more than one join.
            ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress,  Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, Enquiry.enqRefferredBy, Enquiry.enqAttendedBy,  Enquiry.enqAmount,Enquiry.enqRemarks, Enquiry.enqNextFupDate," & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as Enqnextfollowuptime, Enquiry.enqNextFupRemarks, [Customer Type].usrcName as customertype,  Region.usrcName as region, Source.usrcName as source, Priority.usrcName as priority,Promotion.promNo,Status.syscName as Status FROM (((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID)  LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)  LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID)  LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID) LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID WHERE enqId =  " & wl_enqID
            Call clsDataStore.Access.FillStatement(ls_SQL, dtEnquiry)

            If dtEnquiry.Rows.Count > 0 Then
                ' All fields below are read from the first row of the result.
                For Each drRow In dtEnquiry.Rows
                    ' A null id puts the "<<NEW>>" placeholder in the enquiry number box instead
                    ' of a blank.
                    If IsDBNull(dtEnquiry.Rows(0).Item("enqId")) Then
                        txtEnquiryNo.Text = "<<NEW>>"
                    Else
                        txtEnquiryNo.Text = dtEnquiry.Rows(0).Item("enqId")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("enqDate")) Then
                        txtEnqDate.Text = ""
                    Else
                        txtEnqDate.Text = dtEnquiry.Rows(0).Item("enqDate")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("enqTime")) Then
                        txtEnqTime.Text = ""
                    Else
                        txtEnqTime.Text = dtEnquiry.Rows(0).Item("enqTime")
                    End If

                    ' The name goes into two text boxes, and txtEnqName then drives the shortened
                    ' label below.
                    If IsDBNull(dtEnquiry.Rows(0).Item("enqName")) Then
                        txtName.Text = ""
                        txtEnqName.Text = ""
                    Else
                        txtName.Text = dtEnquiry.Rows(0).Item("enqName")
                        txtEnqName.Text = dtEnquiry.Rows(0).Item("enqName")
                    End If
                    ' The test uses the text box length, and the label is cut from the text box too.
                    ' A 25-character name shows its first 15 characters plus "...", 18 in all.
                    ' Names of 16 to 20 characters are shown whole.
                    If txtEnqName.Text.Length > 20 Then
                        ' Mid is 1-based, so this takes characters 1 through 15.
                        lblDisplay.Text = Mid(txtEnqName.Text, 1, 15)
                        lblDisplay.Text = lblDisplay.Text & "..."
                    Else
                        lblDisplay.Text = txtEnqName.Text
                    End If


                    ' The contact person is shown in two places, the main box and the one on the
                    ' "more" panel.
                    If IsDBNull(dtEnquiry.Rows(0).Item("enqContactPerson")) Then
                        txtEnqContact.Text = ""
                        txtMore_ContactPerson.Text = ""
                    Else
                        txtEnqContact.Text = dtEnquiry.Rows(0).Item("enqContactPerson")
                        txtMore_ContactPerson.Text = dtEnquiry.Rows(0).Item("enqContactPerson")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("enqAddress")) Then
                        txtAddress.Text = ""
                    Else
                        txtAddress.Text = dtEnquiry.Rows(0).Item("enqAddress")
                    End If

                    ' The telephone number is copied into two boxes, just as the e-mail address is
                    ' below.
                    If IsDBNull(dtEnquiry.Rows(0).Item("enqTelephone")) Then
                        txtTelNo.Text = ""
                        txtEnqTeleNo.Text = ""
                    Else
                        txtTelNo.Text = dtEnquiry.Rows(0).Item("enqTelephone")
                        txtEnqTeleNo.Text = dtEnquiry.Rows(0).Item("enqTelephone")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("enqMoblie")) Then
                        txtMobileNo.Text = ""
                    Else
                        txtMobileNo.Text = dtEnquiry.Rows(0).Item("enqMoblie")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("enqEmail")) Then
                        txtEmailId.Text = ""
                        txtEnqEmailid.Text = ""
                    Else
                        txtEmailId.Text = dtEnquiry.Rows(0).Item("enqEmail")
                        txtEnqEmailid.Text = dtEnquiry.Rows(0).Item("enqEmail")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("enqWebsite")) Then
                        txtWebsite.Text = ""
                    Else
                        txtWebsite.Text = dtEnquiry.Rows(0).Item("enqWebsite")
                    End If

                    ' The lookup names read here are the aliases given in the query. DataTable
                    ' column lookup falls back to a case-insensitive match, so "Source" and
                    ' "status" still find the columns aliased "source" and "Status".
                    If IsDBNull(dtEnquiry.Rows(0).Item("customertype")) Then
                        txtCustomerType.Text = ""
                    Else
                        txtCustomerType.Text = dtEnquiry.Rows(0).Item("customertype")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("Source")) Then
                        txtSource.Text = ""
                    Else
                        txtSource.Text = dtEnquiry.Rows(0).Item("Source")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("Priority")) Then
                        txtPriority.Text = ""
                    Else
                        txtPriority.Text = dtEnquiry.Rows(0).Item("Priority")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("promNo")) Then
                        txtPromoNo.Text = ""
                    Else
                        txtPromoNo.Text = dtEnquiry.Rows(0).Item("promNo")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("enqRefferredBy")) Then
                        txtReferredBy.Text = ""
                    Else
                        txtReferredBy.Text = dtEnquiry.Rows(0).Item("enqRefferredBy")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("enqAttendedBy")) Then
                        txtAttendedBy.Text = ""
                    Else
                        txtAttendedBy.Text = dtEnquiry.Rows(0).Item("enqAttendedBy")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("enqRemarks")) Then
                        txtRemarks.Text = ""
                    Else
                        txtRemarks.Text = dtEnquiry.Rows(0).Item("enqRemarks")
                    End If


                    If IsDBNull(dtEnquiry.Rows(0).Item("region")) Then
                        txtRegion.Text = ""
                    Else
                        txtRegion.Text = dtEnquiry.Rows(0).Item("region")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("status")) Then
                        ' The LEFT JOIN to sysChild yields null when the enquiry has no matching
                        ' status, and that case is shown as "Open" rather than left blank.
                        txtStatus.Text = "Open"
                    Else
                        txtStatus.Text = dtEnquiry.Rows(0).Item("status")
                    End If

                    ' The mobile number is written to a second box, txtMobile, as well as
                    ' txtMobileNo above.
                    If IsDBNull(dtEnquiry.Rows(0).Item("enqMoblie")) Then
                        txtMobile.Text = ""
                    Else
                        txtMobile.Text = dtEnquiry.Rows(0).Item("enqMoblie")
                    End If

                    If IsDBNull(dtEnquiry.Rows(0).Item("enqAmount")) Then
                        ' The numeric 0 is converted to the string "0", so a missing amount reads
                        ' "0" while most other missing values read as blank.
                        txtAmount.Text = 0
                    Else
                        txtAmount.Text = dtEnquiry.Rows(0).Item("enqAmount")
                    End If
                Next
            End If

            ' These three fields are read only when an enquiry row came back, so the grids and
            ' status fields below are still loaded when it did not.
            If dtEnquiry.Rows.Count > 0 Then
            ' DataRow.IsNull tests for DBNull the same way the IsDBNull calls around it do.
            If dtEnquiry.Rows(0).IsNull("enqNextFupDate") Then
                txtNextFollowupDate.Text = ""
            Else
                txtNextFollowupDate.Text = dtEnquiry.Rows(0).Item("enqNextFupDate")
            End If

            ' The column is read by its query alias, Enqnextfollowuptime, not by the table's field
            ' name.
            If IsDBNull(dtEnquiry.Rows(0).Item("Enqnextfollowuptime")) Then
                txtNextFollowupTime.Text = ""
            Else
                txtNextFollowupTime.Text = dtEnquiry.Rows(0).Item("Enqnextfollowuptime")
            End If

            If IsDBNull(dtEnquiry.Rows(0).Item("enqNextFupRemarks")) Then
                txtNextFollowupRemarks.Text = ""
            Else
                txtNextFollowupRemarks.Text = dtEnquiry.Rows(0).Item("enqNextFupRemarks")
            End If
            End If

            ' The comma join with the WHERE condition behaves as an inner join, so only products
            ' that exist in Product are listed.
            ls_SQL = "Select Product.Prodname FROM Product, EnquiryProduct WHERE Product.prodid = EnquiryProduct.Prodid AND EnquiryProduct.Enqid =" & wl_enqID
            ' This FillStatement call returns its result instead of filling a table that was
            ' passed in. The result is bound straight to the list, and DisplayMember matches the
            ' selected column so each item shows a product name.
            lstProdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            lstProdEnquiry.DisplayMember = "Prodname"

            ' The INNER JOIN leaves out EnquiryProduct rows whose product is missing from Product.
            ' The bracketed aliases become the column headers.
            ls_SQL = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity], " & _
                       " EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount] FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID WHERE EnquiryProduct.enqID=" & wl_enqID
            Call clsDataStore.Access.FillStatement(ls_SQL, dt_ProductDetail)

            ' This runs only after dt_ProductDetail has been filled. The method itself does not
            ' bind dt_ProductDetail to any grid.
            Call wp_AddTableStylesToProduct()

            ' This has the same shape as the enquiry product query, but it reads the order lines
            ' (OrderProduct) for this enquiry, and its table is bound to the order grid straight
            ' away.
            ls_SQL = "SELECT Product.prodName AS [Product Name], OrderProduct.opQuantity AS [Quantity], " & _
                       " OrderProduct.opRate AS [Rate], OrderProduct.opAmount AS [Amount] FROM Product INNER JOIN OrderProduct ON Product.prodID = OrderProduct.prodID WHERE OrderProduct.enqID=" & wl_enqID
            Call clsDataStore.Access.FillStatement(ls_SQL, dt_OrderProductDetail)
            grdOrderProduct.DataSource = dt_OrderProductDetail
            ' Attachment, link and FTP records are each loaded into their own form-level table and
            ' bound to their own grid, one after another.
            ls_SQL = "SELECT eaFileName as [File Name],eaDate as [Date],eaRemarks as [Remarks] FROM EnquiryAttachment WHERE EnqID =" & wl_enqID
            Call clsDataStore.Access.FillStatement(ls_SQL, dt_FollowUpAttachment)
            grdAttachment.DataSource = dt_FollowUpAttachment

            ls_SQL = "SELECT elDate as [File Date],elFilePath as [File Path],elFileName as [File Name],elRemarks as [Remarks] FROM EnquiryLink WHERE EnqID =" & wl_enqID
            Call clsDataStore.Access.FillStatement(ls_SQL, dt_FollowupLink)
            grdFollowupLink.DataSource = dt_FollowupLink

            ls_SQL = "SELECT efFileName as [File Name],efDate as [Date],efRemarks as [Remarks] FROM EnquiryFTP WHERE EnqID =" & wl_enqID
            Call clsDataStore.Access.FillStatement(ls_SQL, dt_FollowupFTP)
            grdFTP.DataSource = dt_FollowupFTP

            ' Quotations are matched to the enquiry through QuotationHeader.enqID. They show the
            ' header's net amount, not line totals.
            ls_SQL = "SELECT QuotationHeader.qhID AS [Quotation No]," & _
                     "QuotationHeader.qhDate AS [Date], QuotationHeader.qhNetAmount AS [Amount] FROM QuotationHeader WHERE QuotationHeader.enqID = " & wl_enqID
            Call clsDataStore.Access.FillStatement(ls_SQL, odt_Quotation)
            grdQuotation.DataSource = odt_Quotation

            ' Employee is joined twice, as E1 and E2, so that both the from and the to employee of
            ' each reassignment turn into names. A missing employee leaves that name null.
            ls_SQL = "SELECT enqID AS [Enquiry No],erhDate AS [Date],E1.empName AS [From],E2.empName AS [To] FROM (EnquiryReassignHistory LEFT JOIN Employee AS E1 ON" & _
                     " EnquiryReassignHistory.empID_From = E1.empID) LEFT JOIN Employee AS E2 ON EnquiryReassignHistory.empID_To = E2.empID WHERE enqID = " & wl_enqID
            Call clsDataStore.Access.FillStatement(ls_SQL, odt_ReAssign)
            grdReAssign.DataSource = odt_ReAssign

            ' Status and payment data come from a second query on the same enquiry. Like the
            ' first, it is guarded by a row count, so an empty result leaves these fields
            ' untouched.
            ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqStatusDate, Enquiry.enqStatusRemarks," & _
                       " Enquiry.enqBankName, Enquiry.enqChequeNo, Enquiry.enqAmountPaid, Enquiry.enqPaymentDate, " & _
                       " Enquiry.enqPaymentRemark, Enquiry.enqBookedAmount, Enquiry.enqIncentive, " & _
                       " sysChild.syscName, Payment.usrcName as payment, Reason.usrcName as reason FROM ((Enquiry LEFT JOIN sysChild ON" & _
                       " Enquiry.enqStatus_syscID = sysChild.syscID)  LEFT JOIN usrChild AS Reason ON Enquiry.enqReason_usrcID = Reason.usrcID) " & _
                       " LEFT JOIN usrChild AS Payment ON Enquiry.enqPaymentType_usrcID = Payment.usrcID WHERE Enquiry.enqID=" & wl_enqID
            ' The result goes into the local dtTemp rather than a form-level table, because only
            ' its first row is copied into text boxes.
            Call clsDataStore.Access.FillStatement(ls_SQL, dtTemp)

            If dtTemp.Rows.Count > 0 Then
                If IsDBNull(dtTemp.Rows(0).Item("enqStatusDate")) Then
                    txtStatusDate.Text = ""
                Else
                    txtStatusDate.Text = dtTemp.Rows(0).Item("enqStatusDate")
                End If

                ' This status box shows a blank for a null status, unlike txtStatus above, which
                ' shows "Open".
                If IsDBNull(dtTemp.Rows(0).Item("syscName")) Then
                    txtOstatus.Text = ""
                Else
                    txtOstatus.Text = dtTemp.Rows(0).Item("syscName")
                End If

                If IsDBNull(dtTemp.Rows(0).Item("reason")) Then
                    txtReason.Text = ""
                Else
                    txtReason.Text = dtTemp.Rows(0).Item("reason")
                End If

                If IsDBNull(dtTemp.Rows(0).Item("enqStatusRemarks")) Then
                    txtStatusRemarks.Text = ""
                Else
                    txtStatusRemarks.Text = dtTemp.Rows(0).Item("enqStatusRemarks")
                End If

                If IsDBNull(dtTemp.Rows(0).Item("payment")) Then
                    txtPaymentType.Text = ""
                Else
                    txtPaymentType.Text = dtTemp.Rows(0).Item("payment")
                End If

                If IsDBNull(dtTemp.Rows(0).Item("enqBankName")) Then
                    txtBankName.Text = ""
                Else
                    txtBankName.Text = dtTemp.Rows(0).Item("enqBankName")
                End If

                If IsDBNull(dtTemp.Rows(0).Item("enqChequeNo")) Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = dtTemp.Rows(0).Item("enqChequeNo")
                End If

                ' A null paid amount is left blank here, unlike txtAmount, which is set to "0".
                If IsDBNull(dtTemp.Rows(0).Item("enqAmountPaid")) Then
                    txtAmountPaid.Text = ""
                Else
                    txtAmountPaid.Text = dtTemp.Rows(0).Item("enqAmountPaid")
                End If

                If IsDBNull(dtTemp.Rows(0).Item("enqPaymentDate")) Then
                    txtPaymentdate.Text = ""
                Else
                    txtPaymentdate.Text = dtTemp.Rows(0).Item("enqPaymentDate")
                End If

                If IsDBNull(dtTemp.Rows(0).Item("enqPaymentRemark")) Then
                    txtPaymentRemarks.Text = ""
                Else
                    txtPaymentRemarks.Text = dtTemp.Rows(0).Item("enqPaymentRemark")
                End If

                If IsDBNull(dtTemp.Rows(0).Item("enqBookedAmount")) Then
                    txtTotalAmt.Text = ""
                Else
                    txtTotalAmt.Text = dtTemp.Rows(0).Item("enqBookedAmount")
                End If

                If IsDBNull(dtTemp.Rows(0).Item("enqIncentive")) Then
                    txtIncentive.Text = ""
                Else
                    txtIncentive.Text = dtTemp.Rows(0).Item("enqIncentive")
                End If
            End If
        Catch ex As Exception
            ' An exception from any query or binding step is shown in a message box and ends the
            ' load. Fields and grids for the steps after the failing one keep what wp_Clear left
            ' in them.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
            ' The Finally block also drops the local references after the cursor has been
            ' restored.
            dtEnquiry = Nothing
            drRow = Nothing
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs once when the form loads. It sets up the tree and the data, then adjusts which tabs are
    ''' visible. Any exception is shown in a message box, and the cursor is restored in Finally.
    ''' </summary>
    Private Sub frmAdhocTeamEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            ' The FTP flag is copied into the form field wb_FTP_Unable before the tree and form
            ' are filled.
            wb_FTP_Unable = FTPEnable
            ' The tree is built before wp_Fill and before the root node is selected further down,
            ' so that node already exists when it is selected.
            Call wp_CreateTreeView()
            Call wp_Fill()
            ' The product and order grids are bound in wp_GiveHeaderName once their tables have
            ' columns: Mono's DataGridView makes its columns only when DataSource is set.

            txtAmount.Text = 0

            ' Pins the first dock pane so that it stays open rather than hiding itself.
            UltraDockManager1.ControlPanes(0).Pinned = True

            ' Edition 1 hides tabs 3, 5 and 7. Editions 2, 3 and 7 hide tabs 4, 5 and 7. Edition 4
            ' sets tabs 4, 5 and 3 from the link, FTP and DMS flags. Any other edition leaves the
            ' tabs as designed.
            Select Case lg_Edition
                Case 1
                    utcAdhocEnqHistory.VisibleTabs.Item(3).Visible = False
                    utcAdhocEnqHistory.VisibleTabs.Item(5).Visible = False
                    utcAdhocEnqHistory.VisibleTabs.Item(7).Visible = False
                Case 2, 3, 7
                    utcAdhocEnqHistory.VisibleTabs.Item(4).Visible = False
                    utcAdhocEnqHistory.VisibleTabs.Item(5).Visible = False
                    utcAdhocEnqHistory.VisibleTabs.Item(7).Visible = False
                Case 4
                    If LinkEnable = True Then
                        utcAdhocEnqHistory.VisibleTabs.Item(4).Visible = True
                    Else
                        utcAdhocEnqHistory.VisibleTabs.Item(4).Visible = False
                    End If
                    If FTPEnable = True Then
                        utcAdhocEnqHistory.VisibleTabs.Item(5).Visible = True
                    Else
                        utcAdhocEnqHistory.VisibleTabs.Item(5).Visible = False
                    End If
                    If DMSEnable = True Then
                        utcAdhocEnqHistory.VisibleTabs.Item(3).Visible = True
                    Else
                        utcAdhocEnqHistory.VisibleTabs.Item(3).Visible = False
                    End If
            End Select
            ' The root node is selected, focused and expanded only when an employee id above zero
            ' is set. Otherwise the tree is left with nothing selected.
            If ObjectForm.gl_EmpID > 0 Then
                tvMyAdhocTeam.SelectedNode = tvMyAdhocTeam.Nodes(0)
                tvMyAdhocTeam.Select()
                tvMyAdhocTeam.Nodes(0).Expand()
            End If
            ' Header names are set after the tree selection, so they apply to whatever that
            ' selection has loaded into the grids.
            Call wp_GiveHeaderName()
            ' For licence type 3 on edition 4, this block overrides the earlier edition-4 choices.
            ' Tabs 3 and 4 are hidden whatever the DMS and link flags say, and tab 5 still follows
            ' the FTP flag. Other editions under this licence keep the earlier settings.
            If lg_LicenseType = 3 Then
                Select Case lg_Edition
                    Case 4
                        If FTPEnable = True Then
                            utcAdhocEnqHistory.VisibleTabs.Item(5).Visible = True
                        Else
                            utcAdhocEnqHistory.VisibleTabs.Item(5).Visible = False
                        End If
                        utcAdhocEnqHistory.VisibleTabs.Item(3).Visible = False
                        utcAdhocEnqHistory.VisibleTabs.Item(4).Visible = False
                End Select

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Clearing this shared reference means ObjectForm no longer points to a form that is closing.
    ''' A failure here is shown and does not cancel the close.
    ''' </summary>
    Private Sub frmAdhocTeamEnquiry_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

            ObjectForm.ObjFrmAdhocTeamEnquiry = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try

            ' Close raises the Closing event, so the handler above runs and clears the form's
            ' entry in ObjectForm.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
