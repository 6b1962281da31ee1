' Loads one enquiry and everything linked to it into this follow-up form. It also decides which
' tabs and context-menu items the form shows. On load, the form binds empty product and quotation
' grids and then hides or shows tabs and menu items from edition and license flags. wp_Retrieve is
' the central loader: it reads the enquiry id from wl_enqID, fills the header text boxes from one
' row, then runs more queries on the same id to fill form-level tables and bind them to grids.
' Callers must set wl_enqID before calling it; a grdEnquiry cell click sets it from the grid's
' first column, and wp_FillByRemind copies it from Remind_EnquiryNo. Each entry point catches any
' exception and shows its message in a critical message box.
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Windows Form Designer generated code "

#End Region

#Region "Variable Declaration"

#End Region
#Region "Implemented Procedures"

    ''' <summary>
    ''' Rebuilds the form for the enquiry whose id is in wl_enqID, which is joined into every query
    ''' as a bare number. Steps run in order and an exception stops the rest, so controls filled
    ''' before the failure keep their new values while later ones keep their old ones.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            Dim stl_sql As String
            Dim odt_fill As New DataTable
            wp_Clear()
            ' The Finally block puts the cursor back to Arrow whether the load succeeds or fails.
            Cursor = Cursors.WaitCursor

            stl_sql = "SELECT Enquiry.enqID, Enquiry.enqDate,"
            ' FormatTimeField returns text that is spliced into the select list as an expression,
            ' so the next line must give it an alias; enqTime is the name read back when the text
            ' box is filled.
            stl_sql = stl_sql & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":")
            stl_sql = stl_sql & " as enqTime, Enquiry.enqName, Enquiry.enqContactPerson, "
            'add new line if you include extra field into enquiry detail and bifurcate address in multiple lines
            stl_sql = stl_sql & " Enquiry.enqAddress,Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, Enquiry.enqRefferredBy, "
            stl_sql = stl_sql & " Enquiry.enqAttendedBy,Enquiry.enqAmount,Enquiry.enqRemarks, "
            stl_sql = stl_sql & " Enquiry.enqNextFupDate,"
            stl_sql = stl_sql & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":")
            stl_sql = stl_sql & " as NextFollowupTime , "
            stl_sql = stl_sql & " Enquiry.enqNextFupRemarks, [Customer Type].usrcName as customertype, "
            stl_sql = stl_sql & " Region.usrcName as region, Source.usrcName as source, Priority.usrcName as priority,Promotion.promNo"
            ' The four lookup columns all come from usrChild, joined four times under different
            ' aliases and one join per parenthesis level. Because they are LEFT JOINs, an enquiry
            ' with an unmatched lookup id still returns its row, with DBNull in that alias.
            stl_sql = stl_sql & " FROM ((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID)  LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)  LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID)  LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID"
            stl_sql = stl_sql & " WHERE enqId =  " & wl_enqID
            ' Only the first row is read from here on; if no enquiry matches, Rows(0) throws and
            ' the catch shows the message.
            odt_fill = clsDataStore.Access.FillStatement(stl_sql)

            ' A DBNull id shows the placeholder "<<NEW>>" instead of a number.
            If IsDBNull(odt_fill.Rows(0).Item("enqId")) Then
                txtEnquiryNo.Text = "<<NEW>>"
            Else
                txtEnquiryNo.Text = odt_fill.Rows(0).Item("enqId")
            End If

            ' Unlike the fields after them, date and time are assigned with no DBNull check, so a
            ' null in either fails the String conversion and ends the load in the catch.
            txtEnqDate.Text = odt_fill.Rows(0).Item("enqDate")
            txtEnqTime.Text = odt_fill.Rows(0).Item("enqTime")
            If IsDBNull(odt_fill.Rows(0).Item("enqName")) Then
                txtName.Text = ""
            Else
                txtName.Text = odt_fill.Rows(0).Item("enqName")
            End If
            ' Long names are shortened for the label: a 25-character name shows its first 15
            ' characters plus "...", 18 in all. Names of 16 to 20 characters are shown in full.
            If txtName.Text.Length > 20 Then
                lblDisplay.Text = Mid(txtName.Text, 1, 15)
                lblDisplay.Text = lblDisplay.Text & "..."
            Else
                lblDisplay.Text = txtName.Text
            End If

            ' Each optional field maps DBNull to an empty string so that an assignment to Text
            ' does not fail.
            If IsDBNull(odt_fill.Rows(0).Item("enqAddress")) Then
                txtAddress.Text = ""
            Else
                txtAddress.Text = odt_fill.Rows(0).Item("enqAddress")
            End If

            If IsDBNull(odt_fill.Rows(0).Item("enqTelephone")) Then
                txtTelNo.Text = ""
            Else
                txtTelNo.Text = odt_fill.Rows(0).Item("enqTelephone")
            End If

            If IsDBNull(odt_fill.Rows(0).Item("enqMoblie")) Then
                txtMobileNo.Text = ""
            Else
                txtMobileNo.Text = odt_fill.Rows(0).Item("enqMoblie")
            End If

            If IsDBNull(odt_fill.Rows(0).Item("enqEmail")) Then
                txtEmailId.Text = ""
            Else
                txtEmailId.Text = odt_fill.Rows(0).Item("enqEmail")
            End If

            If IsDBNull(odt_fill.Rows(0).Item("enqWebsite")) Then
                txtWebsite.Text = ""
            Else
                txtWebsite.Text = odt_fill.Rows(0).Item("enqWebsite")
            End If

            If IsDBNull(odt_fill.Rows(0).Item("customertype")) Then
                txtCustomerType.Text = ""
            Else
                txtCustomerType.Text = odt_fill.Rows(0).Item("customertype")

            End If

            If IsDBNull(odt_fill.Rows(0).Item("Source")) Then
                txtSource.Text = ""
            Else
                txtSource.Text = odt_fill.Rows(0).Item("Source")
            End If
            If IsDBNull(odt_fill.Rows(0).Item("Priority")) Then
                txtPriority.Text = ""
            Else
                txtPriority.Text = odt_fill.Rows(0).Item("Priority")
            End If
            If IsDBNull(odt_fill.Rows(0).Item("promNo")) Then
                txtPromoNo.Text = ""
            Else
                txtPromoNo.Text = odt_fill.Rows(0).Item("promNo")
            End If
            If IsDBNull(odt_fill.Rows(0).Item("enqRefferredBy")) Then
                txtReferredBy.Text = ""
            Else
                txtReferredBy.Text = odt_fill.Rows(0).Item("enqRefferredBy")
            End If

            If IsDBNull(odt_fill.Rows(0).Item("enqRemarks")) Then
                txtRemarks.Text = ""
            Else
                txtRemarks.Text = odt_fill.Rows(0).Item("enqRemarks")
            End If
            If IsDBNull(odt_fill.Rows(0).Item("region")) Then
                txtRegion.Text = ""
            Else
                txtRegion.Text = odt_fill.Rows(0).Item("region")
            End If
            ' Mobile, name, telephone, email and contact person are written a second time into a
            ' second set of boxes, so both copies start with the same value.
            If IsDBNull(odt_fill.Rows(0).Item("enqMoblie")) Then
                txtMobile.Text = ""
            Else
                txtMobile.Text = odt_fill.Rows(0).Item("enqMoblie")
            End If
            If IsDBNull(odt_fill.Rows(0).Item("enqName")) Then
                txtEnqName.Text = ""
            Else
                txtEnqName.Text = odt_fill.Rows(0).Item("enqName")
            End If

            If IsDBNull(odt_fill.Rows(0).Item("enqTelephone")) Then
                txtEnqTeleNo.Text = ""
            Else
                txtEnqTeleNo.Text = odt_fill.Rows(0).Item("enqTelephone")
            End If

            If IsDBNull(odt_fill.Rows(0).Item("enqEmail")) Then
                txtEnqEmailid.Text = ""
            Else
                txtEnqEmailid.Text = odt_fill.Rows(0).Item("enqEmail")
            End If

            'contact person
            If IsDBNull(odt_fill.Rows(0).Item("enqContactPerson")) Then
                txtEnqContact.Text = ""
                txtContactPerson.Text = ""
            Else
                txtEnqContact.Text = odt_fill.Rows(0).Item("enqContactPerson")
                txtContactPerson.Text = odt_fill.Rows(0).Item("enqContactPerson")
            End If


            If IsDBNull(odt_fill.Rows(0).Item("enqAttendedBy")) Then
                txtAttendedBy.Text = ""
            Else
                txtAttendedBy.Text = odt_fill.Rows(0).Item("enqAttendedBy")
            End If

            ' DataRow.IsNull gives the same test as IsDBNull on the item.
            If odt_fill.Rows(0).IsNull("enqNextFupDate") Then
                txtNextFollowupDate.Text = ""
            Else
                txtNextFollowupDate.Text = odt_fill.Rows(0).Item("enqNextFupDate")
            End If
            If IsDBNull(odt_fill.Rows(0).Item("NextFollowupTime")) Then
                txtNextFollowupTime.Text = ""
            Else

                txtNextFollowupTime.Text = odt_fill.Rows(0).Item("NextFollowupTime")
            End If

            If IsDBNull(odt_fill.Rows(0).Item("enqNextFupRemarks")) Then
                txtNextFollowupRemarks.Text = ""
            Else
                txtNextFollowupRemarks.Text = odt_fill.Rows(0).Item("enqNextFupRemarks")
            End If

            ' Follow-up history for the enquiry, with lower-case aliases. The LEFT JOIN to Enquiry
            ' repeats the enquiry's reminder settings on every follow-up row, and the Employee
            ' join adds the employee name.
            stl_sql = "SELECT Followup.fupID AS fupid, Followup.enqID AS enqid, Followup.fupDate AS fupdate,"
            stl_sql = stl_sql & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":")
            stl_sql = stl_sql & " AS fupTime, Followup.fupType_usrcID AS fupType_usrcID, " & _
                                " usrChild.usrcName AS fuptype_name, Followup.fupRemarks AS fupRemarks, " & _
                                " Followup.fupNextDate AS fupnextdate,"
            stl_sql = stl_sql & ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":")
            stl_sql = stl_sql & " AS fupnexttime, " & _
                                " Followup.fupNextRemarks AS fupnextremarks, " & _
                                "Enquiry.enqIsReminderNeeded AS enqIsReminderNeeded, " & _
                                " Enquiry.enqRemindBefore_syscID AS enqRemindBefore_syscID, " & _
                                "Enquiry.enqRemindOn, Employee.empName FROM ((Followup LEFT JOIN usrChild ON " & _
                                "Followup.fupType_usrcID = usrChild.usrcID) " & _
                                " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                                " LEFT JOIN Employee ON Followup.empID = Employee.empID " & _
                                " WHERE Followup.enqID =" & wl_enqID

            ' This two-argument overload fills the form-level dt_FollowUpDetail table rather than
            ' returning a new one.
            clsDataStore.Access.FillStatement(stl_sql, dt_FollowUpDetail)
            stl_sql = vbNullString
            ' The comma join with the id match in WHERE acts as an inner join, so only products
            ' linked through EnquiryProduct are listed. The list box shows their Prodname.
            stl_sql = "Select Product.Prodname FROM Product, EnquiryProduct WHERE " & _
                       "Product.prodid = EnquiryProduct.Prodid AND EnquiryProduct.Enqid =" & wl_enqID
            lstProdEnquiry.DataSource = clsDataStore.Access.FillStatement(stl_sql)
            lstProdEnquiry.DisplayMember = "Prodname"

            stl_sql = "SELECT eaID,enqID,eaFileName,eaDate,eaType_UsrcID,eaRemarks FROM EnquiryAttachment WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(stl_sql, dt_FollowUpAttachment)
            ' When the enquiry has no attachments the grid is not rebound and keeps whatever
            ' DataSource it already had. Otherwise column 0, the eaID key, is hidden after
            ' styling.
            If dt_FollowUpAttachment.Rows.Count > 0 Then
                grdAttachment.DataSource = dt_FollowUpAttachment
                wp_AddTableStyles()
                grdAttachment.Columns(0).Visible = False

            End If
            stl_sql = "SELECT efID,enqID,efFileName,efDate,efType_UsrcID,efRemarks FROM EnquiryFTP WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(stl_sql, dt_FollowupFTP)
            ' Same pattern as attachments: bind and hide the efID column only when rows exist.
            If dt_FollowupFTP.Rows.Count > 0 Then
                grdFTP.DataSource = dt_FollowupFTP
                wp_AddTableStyles()
                grdFTP.Columns(0).Visible = False

            End If

            stl_sql = "SELECT elID,enqID,elFilePath,elFileName,elDate,elType_UsrcID,elRemarks FROM EnquiryLink WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(stl_sql, dt_FollowupLink)
            ' Same pattern again for links, hiding the elID column.
            If dt_FollowupLink.Rows.Count > 0 Then
                grdFollowupLink.DataSource = dt_FollowupLink
                wp_AddTableStyles()
                grdFollowupLink.Columns(0).Visible = False

            End If


            ' Same columns and aliases as the empty query run at load, now filtered to this
            ' enquiry. The grid therefore keeps the same column layout whether or not anything is
            ' loaded.
            stl_sql = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity], " & _
                      " EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount]" & _
                      " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" & _
                      " WHERE EnquiryProduct.enqID=" & wl_enqID
            clsDataStore.Access.FillStatement(stl_sql, dt_ProductDetail)

            If dt_ProductDetail.Rows.Count > 0 Then
                grdProductDetails.DataSource = dt_ProductDetail
                wp_AddTableStylesToProduct()
            End If

            stl_sql = "SELECT QuotationHeader.qhID AS [Quotation No],QuotationHeader.qhDate AS [Date], " & _
                      "QuotationHeader.qhNetAmount AS [Amount] FROM QuotationHeader WHERE " & _
                      "QuotationHeader.enqID = " & wl_enqID

            ' Unlike the grids above, the quotation grid is rebound even when the query returns no
            ' rows.
            clsDataStore.Access.FillStatement(stl_sql, odt_Quotation)
            grdQuotation.DataSource = odt_Quotation
            ' A null amount shows as 0.
            If IsDBNull(odt_fill.Rows(0).Item("enqAmount")) Then
                txtAmount.Text = 0
            Else
                txtAmount.Text = odt_fill.Rows(0).Item("enqAmount")
            End If



            ' The checkbox shows or hides grdFollowUp columns by position (9, 10, 11 and 15). Any
            ' change to that grid's column order changes which columns these lines affect.
            If chkShowNextDetail.Checked = True Then
                With grdFollowUp
                    .Columns(9).Visible = True
                    .Columns(10).Visible = True
                    .Columns(11).Visible = True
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


            stl_sql = vbNullString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Lists the single enquiry held in ll_RemindEnqID in grdEnquiry, limited to enquiries whose
    ''' empID equals gl_EmpID, then loads it into the form. Remind_EnquiryNo must be set first. The
    ''' grid query filters by employee but wp_Retrieve does not, so an enquiry of another employee
    ''' gives an empty grid yet still loads its details.
    ''' </summary>
    Public Sub wp_FillByRemind()
        Try
            Dim stl_sql As String
            stl_sql = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], " & _
                        "Enquiry.enqName as [Customer Name], Employee.empName AS [Employee],Enquiry.enqAddress as [Address], " & _
                        " Enquiry.enqTelephone as [Telephone], Enquiry.enqNextFupDate as [Next Followup Date], "
            stl_sql = stl_sql & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":")
            stl_sql = stl_sql & " " & _
                        " as [Next Followup Time], " & _
                        "Enquiry.enqNextFupRemarks as [Next Followup Remarks], " & _
                        "Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
                        " FROM Enquiry" & _
                        " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                        " WHERE (Enquiry.enqID="

            ' The closing parenthesis closes the "(Enquiry.enqID=" opened at the end of the text
            ' above.
            stl_sql = stl_sql & ll_RemindEnqID & ") "
            stl_sql = stl_sql & " AND Enquiry.Empid = " & gl_EmpID
            stl_sql = stl_sql & " ORDER BY Enquiry.EnqId DESC"

            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(stl_sql)
            ' Clearing the selection stops the first row from looking selected after binding.
            grdEnquiry.ClearSelection()
            stl_sql = vbNullString

            ' wp_Retrieve reads its id only from wl_enqID, so the reminder id is copied there
            ' before the call.
            wl_enqID = ll_RemindEnqID
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Backs ll_RemindEnqID, the id that wp_FillByRemind lists and loads.
    ''' </summary>
    Public Property Remind_EnquiryNo() As Long
        Get
            Return ll_RemindEnqID
        End Get

        Set(ByVal Value As Long)
            ll_RemindEnqID = Value
        End Set
    End Property

#End Region
#Region "Form Event Procedures"


    ''' <summary>
    ''' Stores and returns wl_ModID unchanged.
    ''' </summary>
    Public Property LoadFolloup() As Long
        Get
            Return wl_ModID
        End Get
        Set(ByVal Value As Long)
            wl_ModID = Value
        End Set
    End Property

#End Region
#Region "Form Event Procedures"


    ''' <summary>
    ''' Load sets up the empty grids and then the visibility of tabs and menu items. Exceptions are
    ''' shown in a message box, and the cursor is reset in Finally.
    ''' </summary>
    Private Sub frmFollowUp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Cursor = Cursors.WaitCursor
            Dim stl_sql As String
            ' wb_FTP_Unable takes a copy of FTPEnable as it is when the form loads.
            wb_FTP_Unable = FTPEnable
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_TableFormat()
            wp_AddTableStyles()
            ' "1 <> 1" is never true, so the query returns no rows but the full column set. The
            ' product grid gets its columns before any enquiry is chosen.
            stl_sql = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity], " & _
                      " EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount]" & _
                      " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" & _
                      " WHERE 1 <> 1"
            dt_ProductDetail = clsDataStore.Access.FillStatement(stl_sql)
            grdProductDetails.DataSource = dt_ProductDetail
            wp_AddTableStylesToProduct()

            ' Same empty-result trick for quotations, so the grid has its three columns at load.
            stl_sql = "SELECT QuotationHeader.qhID AS [Quotation No],QuotationHeader.qhDate AS [Date], " & _
                      "QuotationHeader.qhNetAmount AS [Amount] FROM QuotationHeader WHERE " & _
                      "1 <> 1 "
            clsDataStore.Access.FillStatement(stl_sql, odt_Quotation)
            grdQuotation.DataSource = odt_Quotation
            txtAmount.Text = 0

            ' Tab index n always pairs with context-menu item n+1. Editions 1 and 6 hide tabs 2, 4
            ' and 5. Editions 2, 3 and 7 hide tabs 3 to 5, then let DMSEnable decide tab 2.
            ' Edition 4 lets LinkEnable decide tab 3 and DMSEnable decide tab 2 and leaves tabs 4
            ' and 5 as they are. Any other value changes nothing.
            Select Case lg_Edition
                Case 1, 6
                    utcFollowup.VisibleTabs(2).Visible = False
                    utcFollowup.VisibleTabs(4).Visible = False
                    utcFollowup.VisibleTabs(5).Visible = False
                    contextFollowupMenu.Items(3).Visible = False
                    contextFollowupMenu.Items(5).Visible = False

                Case 2, 3, 7
                    utcFollowup.VisibleTabs(3).Visible = False
                    utcFollowup.VisibleTabs(4).Visible = False
                    utcFollowup.VisibleTabs(5).Visible = False
                    contextFollowupMenu.Items(3).Visible = False
                    contextFollowupMenu.Items(4).Visible = False
                    contextFollowupMenu.Items(5).Visible = False
                    If DMSEnable = True Then
                        utcFollowup.VisibleTabs(2).Visible = True
                        contextFollowupMenu.Items(3).Visible = True
                    Else
                        utcFollowup.VisibleTabs(2).Visible = False
                        contextFollowupMenu.Items(3).Visible = False
                    End If

                Case 4
                    If LinkEnable = True Then
                        utcFollowup.VisibleTabs(3).Visible = True
                        contextFollowupMenu.Items(4).Visible = True
                    Else
                        utcFollowup.VisibleTabs(3).Visible = False
                        contextFollowupMenu.Items(4).Visible = False
                    End If
                    If DMSEnable = True Then
                        utcFollowup.VisibleTabs(2).Visible = True
                        contextFollowupMenu.Items(3).Visible = True
                    Else
                        utcFollowup.VisibleTabs(2).Visible = False
                        contextFollowupMenu.Items(3).Visible = False
                    End If
            End Select
            ' This check runs after the edition switch, so license type 3 decides tab 4 and item 5
            ' from FTPEnable whatever the edition did. For example, it shows tab 4 again for
            ' edition 1 when FTPEnable is True.
            If lg_LicenseType = 3 Then
                If FTPEnable = True Then
                    utcFollowup.VisibleTabs(4).Visible = True
                    contextFollowupMenu.Items(5).Visible = True
                Else
                    utcFollowup.VisibleTabs(4).Visible = False
                    contextFollowupMenu.Items(5).Visible = False
                End If
            End If

            ' wp_SetControlEdition runs last, after all the tab and menu choices above.
            wp_SetControlEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Loads the enquiry of the clicked row. The id comes from column 0, which is [Enquiry No] in
    ''' wp_FillByRemind's query, and is converted with CInt. The RowCount guard returns early when
    ''' the grid is empty.
    ''' </summary>
    Private Sub grdEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        Try
            If grdEnquiry.RowCount = 0 Then Exit Sub
            wl_enqID = CInt(grdEnquiry.Item(0, grdEnquiry.CurrentRow.Index).Value)
            wp_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
