' Loads one enquiry, identified by wl_enqID, into a read-only history form and resets the form
' before each load. wp_Retrieve first calls wp_Clear, which blanks every text box it later fills
' and empties the shared DataTable fields that the grids stay bound to. It then runs one query per
' section and refills those tables, so each grid shows just the current enquiry. Header fields
' come from the first row of a master query and status fields from a second query on the same
' Enquiry row. wp_AddTableStylesToProduct must run after the product table is filled, because it
' styles four columns by position.
Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception from a query or a control update goes to the Catch, which restores the cursor
    ''' and shows the message. Sections after the failing step are then not loaded.
    ''' </summary>
    Private Sub wp_Retrieve()
        Dim odtMaster As New DataTable
        Dim odtStatus As New DataTable
        Dim orow As DataRow
        Dim strStmt As String
        Try
            ' The wait cursor is reset on both the success path and the error path, so an
            ' exception cannot leave it stuck.
            Me.Cursor = Cursors.WaitCursor
            ' Clearing first means that if the enquiry has no master or status row, the boxes stay
            ' blank instead of showing the previous enquiry's values.
            wp_Clear()

            ' The LEFT JOINs keep follow-ups that have no type or no employee, leaving those cells
            ' empty. Columns come out as Date 0, Time 1, Type 2, Remarks 3, Next Date 4, Next Time
            ' 5, Next Remarks 6, Employee 7. The visibility toggle at the end depends on this
            ' order.
            strStmt = "SELECT Followup.fupDate AS [Date]," & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time], usrChild.usrcName AS [Type], Followup.fupRemarks AS [Remarks], Followup.fupNextDate AS [Next Date]," & ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next Time],  Followup.fupNextRemarks AS [Next Remarks],Employee.empName AS [Employee] FROM (Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Followup.empID = Employee.empID  WHERE enqID = " & wl_enqID
            ' This overload fills the shared table that wp_Clear has just emptied. The grid bound
            ' to it then shows this enquiry's follow-ups.
            clsDataStore.Access.FillStatement(strStmt, dt_FollowupDetails)
            grdFollowUp.DataSource = dt_FollowupDetails
            '  --- Main Enquery Details -----------
            strStmt = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress,  Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, Enquiry.enqRefferredBy, Enquiry.enqAttendedBy,  Enquiry.enqAmount,Enquiry.enqRemarks, Enquiry.enqNextFupDate," & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as Enqnextfollowuptime, Enquiry.enqNextFupRemarks, [Customer Type].usrcName as customertype,  Region.usrcName as region, Source.usrcName as source, Priority.usrcName as priority,Promotion.promNo,Status.syscName as Status FROM (((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID)  LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)  LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID)  LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID) LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID WHERE enqId =  " & wl_enqID
            ' The master query aliases the formatted times as enqtime and Enqnextfollowuptime, so
            ' the boxes below receive hh:mm text rather than the raw time values.
            clsDataStore.Access.FillStatement(strStmt, odtMaster)
            ' All header values are taken from the first row of the result. The enquiry ID filter
            ' is expected to return a single row.
            If odtMaster.Rows.Count > 0 Then
                For Each orow In odtMaster.Rows
                    ' A null ID shows the marker <<NEW>> instead of an empty box.
                    If IsDBNull(odtMaster.Rows(0).Item("enqId")) = True Then
                        txtEnquiryNo.Text = "<<NEW>>"
                    Else
                        txtEnquiryNo.Text = odtMaster.Rows(0).Item("enqId")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("enqDate")) = True Then
                        txtEnqDate.Text = ""
                    Else
                        txtEnqDate.Text = odtMaster.Rows(0).Item("enqDate")
                    End If

                    ' The lookup "enqTime" finds the column aliased enqtime, because DataTable
                    ' column names match case-insensitively when there is no other match. The box
                    ' therefore gets the formatted time.
                    If IsDBNull(odtMaster.Rows(0).Item("enqTime")) = True Then
                        txtEnqTime.Text = ""
                    Else
                        txtEnqTime.Text = odtMaster.Rows(0).Item("enqTime")
                    End If

                    ' The name goes to two boxes, and txtEnqName also drives the short label just
                    ' below.
                    If IsDBNull(odtMaster.Rows(0).Item("enqName")) = True Then
                        txtName.Text = ""
                        txtEnqName.Text = ""
                    Else
                        txtName.Text = odtMaster.Rows(0).Item("enqName")
                        txtEnqName.Text = odtMaster.Rows(0).Item("enqName")
                    End If

                    ' Names longer than 20 characters are cut to their first 15 characters plus
                    ' "...". A 25-character name therefore shows as 18 characters. Names of 16 to
                    ' 20 characters appear whole.
                    If txtEnqName.Text.Length > 20 Then
                        ' Mid is 1-based, so a start of 1 keeps the name from its first character.
                        lblDisplay.Text = Mid(odtMaster.Rows(0).Item("enqName"), 1, 15)
                        lblDisplay.Text = lblDisplay.Text + "..."
                    Else
                        lblDisplay.Text = txtEnqName.Text
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("enqContactPerson")) = True Then
                        txtEnqContact.Text = ""
                        txtMore_ContactPerson.Text = ""
                    Else
                        txtEnqContact.Text = odtMaster.Rows(0).Item("enqContactPerson")
                        txtMore_ContactPerson.Text = odtMaster.Rows(0).Item("enqContactPerson")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("enqAddress")) = True Then
                        txtAddress.Text = ""
                    Else
                        txtAddress.Text = odtMaster.Rows(0).Item("enqAddress")
                    End If


                    If IsDBNull(odtMaster.Rows(0).Item("enqTelephone")) = True Then
                        txtTelNo.Text = ""
                        txtEnqTeleNo.Text = ""
                    Else
                        txtTelNo.Text = odtMaster.Rows(0).Item("enqTelephone")
                        txtEnqTeleNo.Text = odtMaster.Rows(0).Item("enqTelephone")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("enqMoblie")) = True Then
                        txtMobileNo.Text = ""
                    Else
                        txtMobileNo.Text = odtMaster.Rows(0).Item("enqMoblie")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("enqEmail")) = True Then
                        txtEmailId.Text = ""
                        txtEnqEmailid.Text = ""
                    Else
                        txtEmailId.Text = odtMaster.Rows(0).Item("enqEmail")
                        txtEnqEmailid.Text = odtMaster.Rows(0).Item("enqEmail")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("enqWebsite")) = True Then
                        txtWebsite.Text = ""
                    Else
                        txtWebsite.Text = odtMaster.Rows(0).Item("enqWebsite")
                    End If

                    ' Customer type, source, priority and region are names looked up from usrChild
                    ' through separate aliases. A null means no matching child row was joined.
                    If IsDBNull(odtMaster.Rows(0).Item("customertype")) = True Then
                        txtCustomerType.Text = ""
                    Else
                        txtCustomerType.Text = odtMaster.Rows(0).Item("customertype")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("Source")) = True Then
                        txtSource.Text = ""
                    Else
                        txtSource.Text = odtMaster.Rows(0).Item("Source")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("Priority")) = True Then
                        txtPriority.Text = ""
                    Else
                        txtPriority.Text = odtMaster.Rows(0).Item("Priority")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("promNo")) = True Then
                        txtPromoNo.Text = ""
                    Else
                        txtPromoNo.Text = odtMaster.Rows(0).Item("promNo")
                    End If


                    If IsDBNull(odtMaster.Rows(0).Item("enqRefferredBy")) = True Then
                        txtReferredBy.Text = ""
                    Else
                        txtReferredBy.Text = odtMaster.Rows(0).Item("enqRefferredBy")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("enqAttendedBy")) = True Then
                        txtAttendedBy.Text = ""
                    Else
                        txtAttendedBy.Text = odtMaster.Rows(0).Item("enqAttendedBy")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("enqRemarks")) = True Then
                        txtRemarks.Text = ""
                    Else
                        txtRemarks.Text = odtMaster.Rows(0).Item("enqRemarks")
                    End If

                    If IsDBNull(odtMaster.Rows(0).Item("region")) = True Then
                        txtRegion.Text = ""
                    Else
                        txtRegion.Text = odtMaster.Rows(0).Item("region")
                    End If

                    ' No joined status row shows as "Open" rather than blank. The status section
                    ' below applies the same default.
                    If IsDBNull(odtMaster.Rows(0).Item("status")) = True Then
                        txtStatus.Text = "Open"
                    Else
                        txtStatus.Text = odtMaster.Rows(0).Item("status")
                    End If

                    ' The mobile number fills a second box on another part of the form from the
                    ' same column.
                    If IsDBNull(odtMaster.Rows(0).Item("enqMoblie")) = True Then
                        txtMobile.Text = ""
                    Else
                        txtMobile.Text = odtMaster.Rows(0).Item("enqMoblie")
                    End If

                    ' A missing amount shows 0, whereas wp_Clear leaves the box empty.
                    If IsDBNull(odtMaster.Rows(0).Item("enqAmount")) = True Then
                        txtAmount.Text = 0
                    Else
                        txtAmount.Text = odtMaster.Rows(0).Item("enqAmount")
                    End If


                Next
            End If

            ' The next follow-up fields sit outside the loop but still read row 0, so they need
            ' their own row-count guard.
            If odtMaster.Rows.Count > 0 Then
            ' DataRow.IsNull checks for DBNull the same way as the IsDBNull calls around it.
            If odtMaster.Rows(0).IsNull("enqNextFupDate") = True Then
                txtNextFollowupDate.Text = ""
            Else
                txtNextFollowupDate.Text = odtMaster.Rows(0).Item("enqNextFupDate")
            End If

            If IsDBNull(odtMaster.Rows(0).Item("Enqnextfollowuptime")) = True Then
                txtNextFollowupTime.Text = ""
            Else
                txtNextFollowupTime.Text = odtMaster.Rows(0).Item("Enqnextfollowuptime")
            End If

            If IsDBNull(odtMaster.Rows(0).Item("enqNextFupRemarks")) = True Then
                txtNextFollowupRemarks.Text = ""
            Else
                txtNextFollowupRemarks.Text = odtMaster.Rows(0).Item("enqNextFupRemarks")
            End If
            End If

            ' The comma join with the WHERE equality acts as an inner join. Products missing from
            ' Product do not appear in the list.
            strStmt = "Select Product.Prodname FROM Product, EnquiryProduct WHERE Product.prodid = EnquiryProduct.Prodid AND EnquiryProduct.Enqid =" & wl_enqID
            ' The list is rebound to a new table from the returning overload; wp_Clear unbinds it
            ' first. DisplayMember then picks which column is shown.
            lstProdEnquiry.DataSource = clsDataStore.Access.FillStatement(strStmt)
            lstProdEnquiry.DisplayMember = "Prodname"


            ' +++++++++++++++++++++++++++++++++ Retrieve Product Details ++++++++++++++++++++++++

            strStmt = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity],  EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount] FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID WHERE EnquiryProduct.enqID=" & wl_enqID
            ' Rows come out in the order Product Name, Quantity, Rate, Amount, which is the
            ' positional layout the styling method expects.
            clsDataStore.Access.FillStatement(strStmt, dt_ProductDetail)
            ' Styling runs after the fill, so the columns it addresses by index 0 to 3 are
            ' expected to exist.
            wp_AddTableStylesToProduct()

            ' Ordered products use the same four-column shape as enquiry products, but read from
            ' OrderProduct.
            strStmt = "SELECT Product.prodName AS [Product Name], OrderProduct.opQuantity AS [Quantity],  OrderProduct.opRate AS [Rate], OrderProduct.opAmount AS [Amount] FROM Product INNER JOIN OrderProduct ON Product.prodID = OrderProduct.prodID WHERE OrderProduct.enqID=" & wl_enqID
            clsDataStore.Access.FillStatement(strStmt, dt_OrderProductDetail)
            grdOrderProduct.DataSource = dt_OrderProductDetail

            '****************************    Attachments     ***********************

            strStmt = "SELECT eaFileName as [File Name],eaDate as [Date],eaRemarks as [Remarks] FROM EnquiryAttachment WHERE EnqID =" & wl_enqID
            ' Attachments, FTP entries and links each refill a shared table emptied by wp_Clear
            ' and bind it to its own grid.
            clsDataStore.Access.FillStatement(strStmt, dt_FollowUpAttachment)
            grdAttachment.DataSource = dt_FollowUpAttachment

            strStmt = "SELECT efFileName as [File Name],efDate as [Date],efRemarks as [Remarks] FROM EnquiryFTP WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(strStmt, dt_FollowupFTP)
            grdFTP.DataSource = dt_FollowupFTP

            ' Unlike the two attachment queries, the link query puts the date first and adds the
            ' file path.
            strStmt = "SELECT elDate As [File Date],elFilePath as [File Path],elFileName as [File Name],elRemarks as [Remarks] FROM EnquiryLink WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(strStmt, dt_FollowupLink)
            grdFollowupLink.DataSource = dt_FollowupLink

            ' Each quotation raised for the enquiry becomes one grid row with its number, date and
            ' net amount.
            strStmt = "SELECT QuotationHeader.qhID AS [Quotation No],QuotationHeader.qhDate AS [Date], QuotationHeader.qhNetAmount AS [Amount] FROM QuotationHeader WHERE QuotationHeader.enqID = " & wl_enqID
            clsDataStore.Access.FillStatement(strStmt, odt_Quotation)
            grdQuotation.DataSource = odt_Quotation


            ' Employee is joined twice under the aliases E1 and E2 to name both the previous and
            ' the new owner. The LEFT JOINs keep a reassignment row even if either employee is
            ' missing.
            strStmt = "SELECT enqID AS [Enquiry No],erhDate AS [Date],E1.empName AS [From],E2.empName AS [To] FROM (EnquiryReassignHistory LEFT JOIN Employee AS E1 ON EnquiryReassignHistory.empID_From = E1.empID) LEFT JOIN Employee AS E2 ON EnquiryReassignHistory.empID_To = E2.empID WHERE enqID = " & wl_enqID
            clsDataStore.Access.FillStatement(strStmt, odt_ReAssign)
            grdReAssign.DataSource = odt_ReAssign
    
            '***********************    Enquiry Status  ****************************

            strStmt = "SELECT Enquiry.enqID, Enquiry.enqStatusDate, Enquiry.enqStatusRemarks, Enquiry.enqBankName, Enquiry.enqChequeNo, Enquiry.enqAmountPaid, Enquiry.enqPaymentDate, " & _
                       " Enquiry.enqPaymentRemark, Enquiry.enqBookedAmount, Enquiry.enqIncentive, " & _
                       " sysChild.syscName, Payment.usrcName as payment, Reason.usrcName as reason FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                            " LEFT JOIN usrChild AS Reason ON Enquiry.enqReason_usrcID = Reason.usrcID) " & _
                            " LEFT JOIN usrChild AS Payment ON Enquiry.enqPaymentType_usrcID = Payment.usrcID WHERE Enquiry.enqID=" & wl_enqID
            ' Status and payment details are read by a second query on the same Enquiry row into a
            ' local table. This section is filled independently of the master section.
            clsDataStore.Access.FillStatement(strStmt, odtStatus)

            If odtStatus.Rows.Count > 0 Then

                If IsDBNull(odtStatus.Rows(0).Item("enqStatusDate")) = True Then
                    txtStatusDate.Text = ""
                Else
                    txtStatusDate.Text = odtStatus.Rows(0).Item("enqStatusDate")
                End If

                ' A status with no sysChild match shows "Open", matching the header status box.
                If IsDBNull(odtStatus.Rows(0).Item("syscName")) = True Then
                    txtOstatus.Text = "Open"
                Else
                    txtOstatus.Text = odtStatus.Rows(0).Item("syscName")
                End If

                If IsDBNull(odtStatus.Rows(0).Item("reason")) = True Then
                    txtReason.Text = ""
                Else
                    txtReason.Text = odtStatus.Rows(0).Item("reason")
                End If

                If IsDBNull(odtStatus.Rows(0).Item("enqStatusRemarks")) = True Then
                    txtStatusRemarks.Text = ""
                Else
                    txtStatusRemarks.Text = odtStatus.Rows(0).Item("enqStatusRemarks")
                End If


                ' Payment type and reason are usrChild names joined through the aliases Payment
                ' and Reason.
                If IsDBNull(odtStatus.Rows(0).Item("payment")) = True Then
                    txtPaymentType.Text = ""
                Else
                    txtPaymentType.Text = odtStatus.Rows(0).Item("payment")
                End If

                If IsDBNull(odtStatus.Rows(0).Item("enqBankName")) = True Then
                    txtBankName.Text = ""
                Else
                    txtBankName.Text = odtStatus.Rows(0).Item("enqBankName")
                End If

                If IsDBNull(odtStatus.Rows(0).Item("enqChequeNo")) = True Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = odtStatus.Rows(0).Item("enqChequeNo")
                End If


                If IsDBNull(odtStatus.Rows(0).Item("enqAmountPaid")) = True Then
                    txtAmountPaid.Text = ""
                Else
                    txtAmountPaid.Text = odtStatus.Rows(0).Item("enqAmountPaid")
                End If

                If IsDBNull(odtStatus.Rows(0).Item("enqPaymentDate")) = True Then
                    txtPaymentdate.Text = ""
                Else
                    txtPaymentdate.Text = odtStatus.Rows(0).Item("enqPaymentDate")
                End If


                If IsDBNull(odtStatus.Rows(0).Item("enqPaymentRemark")) = True Then
                    txtPaymentRemarks.Text = ""
                Else
                    txtPaymentRemarks.Text = odtStatus.Rows(0).Item("enqPaymentRemark")
                End If

                If IsDBNull(odtStatus.Rows(0).Item("enqBookedAmount")) = True Then
                    txtTotalAmt.Text = ""
                Else
                    txtTotalAmt.Text = odtStatus.Rows(0).Item("enqBookedAmount")
                End If

                If IsDBNull(odtStatus.Rows(0).Item("enqIncentive")) = True Then
                    txtIncentive.Text = ""
                Else
                    txtIncentive.Text = odtStatus.Rows(0).Item("enqIncentive")
                End If

            End If
            ' Columns 4 to 7 are the next-date, next-time and next-remarks columns plus Employee,
            ' so unchecking hides all four. If the grid has fewer than eight columns, indexing
            ' throws and the Catch reports it.
            If chkShowNextDetail.Checked = True Then
                With grdFollowUp
                    .Columns(4).Visible = True
                    .Columns(5).Visible = True
                    .Columns(6).Visible = True
                    .Columns(7).Visible = True
                End With
            Else
                With grdFollowUp
                    .Columns(4).Visible = False
                    .Columns(5).Visible = False
                    .Columns(6).Visible = False
                    .Columns(7).Visible = False
                End With
            End If
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' The Finally clears the local references on both success and failure. Shared tables
            ' and grids keep their data.
            odtMaster = Nothing
            orow = Nothing
            strStmt = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Sets headers, read-only state, resizing, widths of 100, 50, 50 and 100, and alignment on
    ''' grdProductDetails by position. Text is left-aligned and the three numeric columns are
    ''' right-aligned. If the grid has fewer than four columns, the index error is caught and shown
    ''' instead of propagating to wp_Retrieve.
    ''' </summary>
    Private Sub wp_AddTableStylesToProduct()
        Try
            With grdProductDetails
                .Columns(0).HeaderText = "Product Name"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 100
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Quantity"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 50
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


                .Columns(2).HeaderText = "Rate"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 50
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight



                .Columns(3).HeaderText = "Amount"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 100
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ''' <summary>
    ''' Resets every text box that wp_Retrieve fills, plus the short-name label, so a failed or
    ''' empty load leaves no stale values. Errors are reported rather than propagating, so
    ''' wp_Retrieve continues after a failed clear.
    ''' </summary>
    Private Sub wp_Clear()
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
            txtSource.Text = ""
            txtStatus.Text = ""
            txtStatusDate.Text = ""
            txtStatusRemarks.Text = ""
            txtTelNo.Text = ""
            txtTotalAmt.Text = ""
            txtWebsite.Text = ""
            txtMore_ContactPerson.Text = ""
            txtRegion.Text = ""

            ' Unbinding the product list lets wp_Retrieve bind a fresh table without the old items
            ' showing in between.
            lstProdEnquiry.DataSource = Nothing
            '*********   Grid Clear  ******************

            wl_QhID = 0
            ' wl_QhID is reset to 0 just above. Clearing rows instead of replacing the tables
            ' keeps each grid bound to the same object, so the later fills update the grids
            ' directly.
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

End Class
