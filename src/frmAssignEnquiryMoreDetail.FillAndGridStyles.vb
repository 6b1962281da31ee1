' Loads one enquiry and its product lines into a read-only detail form and styles the form.
' wp_Fill runs one joined query keyed on wl_EnquiryNo and copies each column into the form's text
' boxes, using a blank or a default for database nulls. It then loads the product lines into the
' shared dt_ProductDetail table, which is bound to grdProductDetails, and formats the four grid
' columns through wp_AddTableStylesToProduct. wp_GiveHeaderName binds the same table with columns
' but no rows, so the grid can show styled headers before any data is loaded. wp_SetBackColor
' paints the form, its tool strip and its tab pages with gc_BackColor, and each method reports its
' own errors in a critical message box instead of passing them up.
Partial Public Class frmAssignEnquiryMoreDetail
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Properties Section"
#Region "Procedure Section."
    ''' <summary>
    ''' Reads the enquiry whose ID is in wl_EnquiryNo and fills the header, contact and lookup text
    ''' boxes, then loads the product grid. Any failure in either query stops the rest of the method
    ''' and shows the exception message.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        'This Procedure will fill the value in the controls.
        Dim ld_Rs As New DataTable
        Dim ld_Row As Data.DataRow
        Dim ls_SQL As String
        Try
            ls_SQL = String.Empty

            ' Both time columns go through ClsFieldParser.FormatTimeField in hhmm form with a
            ' colon separator and are given aliases, so the text boxes receive an already
            ' formatted time string.
            ls_SQL = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                     ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                     " as enqtime, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, " & _
                     " Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite," & _
                     " Enquiry.enqRefferredBy, Enquiry.enqAttendedBy, " & _
                     " Enquiry.enqAmount,Enquiry.enqRemarks, Enquiry.enqNextFupDate," & _
                     ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                     " as Enqnextfollowuptime, Enquiry.enqNextFupRemarks, [Customer Type].usrcName as customertype, " & _
                     " Region.usrcName as region, Source.usrcName as source, Priority.usrcName as priority,"
            ls_SQL = ls_SQL & "Promotion.promNo,Status.syscName as Status"
            ' Every lookup table is LEFT JOINed, so the enquiry row is still returned when a
            ' customer type, region, source, priority or promotion ID has no match; those name
            ' columns then come back null.
            ls_SQL = ls_SQL & " FROM (((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " & _
                     " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                     " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                     " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID)"
            ' Status is looked up in sysChild, while the other four lookups use aliases of
            ' usrChild.
            ls_SQL = ls_SQL & " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID"
            ' wl_EnquiryNo is placed directly into the SQL text, so it must already hold the
            ' numeric enquiry ID before this method runs.
            ls_SQL = ls_SQL & " WHERE enqId =  " & wl_EnquiryNo
            clsDataStore.Access.FillStatement(ls_SQL, ld_Rs)
            ' When no row matches, no text box is touched, and the boxes keep whatever they showed
            ' before.
            If ld_Rs.Rows.Count > 0 Then
                For Each ld_Row In ld_Rs.Rows
                    ' Every branch below reads Rows(0), so on each pass the boxes receive the
                    ' first row's values.
                    If IsDBNull(ld_Rs.Rows(0).Item("enqId")) Then
                        txtEnquiryNo.Text = "<<NEW>>"
                    Else
                        txtEnquiryNo.Text = ld_Rs.Rows(0).Item("enqId")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("enqDate")) Then
                        txtEnqDate.Text = ""
                    Else
                        txtEnqDate.Text = ld_Rs.Rows(0).Item("enqDate")
                    End If

                    ' DataTable column lookup falls back to a case-insensitive match, which is why
                    ' "enqTime" finds the alias "enqtime" and "Source" finds "source".
                    If IsDBNull(ld_Rs.Rows(0).Item("enqTime")) Then
                        txtEnqTime.Text = ""
                    Else
                        txtEnqTime.Text = ld_Rs.Rows(0).Item("enqTime")
                    End If

                    ' The enquiry name fills two boxes, txtName and txtEnqName. Contact person,
                    ' telephone and email below are likewise mirrored into a pair of boxes each.
                    If IsDBNull(ld_Rs.Rows(0).Item("enqName")) Then
                        txtName.Text = ""
                        txtEnqName.Text = ""

                    Else
                        txtName.Text = ld_Rs.Rows(0).Item("enqName")
                        txtEnqName.Text = ld_Rs.Rows(0).Item("enqName")

                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("enqContactPerson")) Then
                        txtEnqContact.Text = ""
                        txtMore_ContactPerson.Text = ""
                    Else
                        txtEnqContact.Text = ld_Rs.Rows(0).Item("enqContactPerson")
                        txtMore_ContactPerson.Text = ld_Rs.Rows(0).Item("enqContactPerson")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("enqAddress")) Then
                        txtAddress.Text = ""
                    Else
                        txtAddress.Text = ld_Rs.Rows(0).Item("enqAddress")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("enqTelephone")) Then
                        txtTelNo.Text = ""
                        txtEnqTeleNo.Text = ""
                    Else
                        txtTelNo.Text = ld_Rs.Rows(0).Item("enqTelephone")
                        txtEnqTeleNo.Text = ld_Rs.Rows(0).Item("enqTelephone")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("enqMoblie")) Then
                        txtMobileNo.Text = ""
                    Else
                        txtMobileNo.Text = ld_Rs.Rows(0).Item("enqMoblie")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("enqEmail")) Then
                        txtEmailId.Text = ""
                        txtEnqEmailid.Text = ""
                    Else
                        txtEmailId.Text = ld_Rs.Rows(0).Item("enqEmail")
                        txtEnqEmailid.Text = ld_Rs.Rows(0).Item("enqEmail")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("enqWebsite")) Then
                        txtWebsite.Text = ""
                    Else
                        txtWebsite.Text = ld_Rs.Rows(0).Item("enqWebsite")
                    End If

                    ' A null here means either the enquiry has no customer type or its ID matched
                    ' no usrChild row through the LEFT JOIN. The form cannot tell these two cases
                    ' apart.
                    If IsDBNull(ld_Rs.Rows(0).Item("customertype")) Then
                        txtCustomerType.Text = ""
                    Else
                        txtCustomerType.Text = ld_Rs.Rows(0).Item("customertype")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("Source")) Then
                        txtSource.Text = ""
                    Else
                        txtSource.Text = ld_Rs.Rows(0).Item("Source")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("Priority")) Then
                        txtPriority.Text = ""
                    Else
                        txtPriority.Text = ld_Rs.Rows(0).Item("Priority")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("promNo")) Then
                        txtPromoNo.Text = ""
                    Else
                        txtPromoNo.Text = ld_Rs.Rows(0).Item("promNo")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("enqRefferredBy")) Then
                        txtReferredBy.Text = ""
                    Else
                        txtReferredBy.Text = ld_Rs.Rows(0).Item("enqRefferredBy")

                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("enqAttendedBy")) Then
                        txtAttendedBy.Text = ""
                    Else
                        txtAttendedBy.Text = ld_Rs.Rows(0).Item("enqAttendedBy")

                    End If


                    If IsDBNull(ld_Rs.Rows(0).Item("enqRemarks")) Then
                        Me.txtRemarks.Text = ""
                    Else
                        Me.txtRemarks.Text = ld_Rs.Rows(0).Item("enqRemarks")
                    End If

                    If IsDBNull(ld_Rs.Rows(0).Item("region")) Then
                        Me.txtRegion.Text = ""
                    Else
                        Me.txtRegion.Text = ld_Rs.Rows(0).Item("region")
                    End If

                    ' A null status, whether the column was empty or had no sysChild match, is
                    ' shown as "Open" rather than as a blank.
                    If IsDBNull(ld_Rs.Rows(0).Item("status")) Then
                        Me.txtStatus.Text = "Open"
                    Else
                        Me.txtStatus.Text = ld_Rs.Rows(0).Item("status")
                    End If

                    ' The mobile number is written a second time, to txtMobile, in addition to
                    ' txtMobileNo above.
                    If IsDBNull(ld_Rs.Rows(0).Item("enqMoblie")) Then
                        Me.txtMobile.Text = ""
                    Else
                        Me.txtMobile.Text = ld_Rs.Rows(0).Item("enqMoblie")
                    End If

                    ' A missing amount is shown as 0 instead of an empty string. The number is
                    ' implicitly converted to the text "0".
                    If IsDBNull(ld_Rs.Rows(0).Item("enqAmount")) Then
                        Me.txtAmount.Text = 0
                    Else
                        Me.txtAmount.Text = ld_Rs.Rows(0).Item("enqAmount")
                    End If

                Next
            End If

            ' INNER JOIN drops any EnquiryProduct line whose prodID has no Product row. The four
            ' aliases match the headers that wp_AddTableStylesToProduct sets by position.
            ls_SQL = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity], " & _
                         " EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount]" & _
                         " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" & _
                         " WHERE EnquiryProduct.enqID=" & Me.wl_EnquiryNo

            clsDataStore.Access.FillStatement(ls_SQL, dt_ProductDetail)
            grdProductDetails.DataSource = dt_ProductDetail
            ' Columns are styled only when at least one product line exists. With zero lines the
            ' grid keeps whatever column styling it already had.
            If dt_ProductDetail.Rows.Count > 0 Then
                wp_AddTableStylesToProduct()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' Runs on success and failure alike; both locals are released after the grid has taken
            ' dt_ProductDetail.
            ld_Rs = Nothing
            ls_SQL = Nothing

        End Try
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub
    ''' <summary>
    ''' Styles columns by index 0 to 3, so it depends on the SELECT column order: name, quantity,
    ''' rate, amount. If the bound table has fewer than four columns, the index raises an exception,
    ''' which is caught and shown. The widths total 300 pixels, with the text column left-aligned
    ''' and the numbers right-aligned.
    ''' </summary>
    Private Sub wp_AddTableStylesToProduct()
        'Procedure Will Make the Tablestyles of the Grid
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
    Private Sub wp_GiveHeaderName()
        Dim ls_SQL As String
        Try
            ' The condition 1 <> 1 is never true, so the query returns the four typed columns with
            ' no rows. That is enough for the grid to build its columns.
            ls_SQL = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity], " & _
                         " EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount]" & _
                         " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" & _
                         " WHERE 1 <> 1"
            clsDataStore.Access.FillStatement(ls_SQL, dt_ProductDetail)
            grdProductDetails.DataSource = dt_ProductDetail

            ' Unlike wp_Fill, this calls the styling every time, because the empty table still
            ' provides the four columns to style.
            wp_AddTableStylesToProduct()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, the tool strip and six tab pages. Any exception
    ''' is shown, and the colours set before the failure stay applied.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor
            Me.TabAttachment.BackColor = gc_BackColor
            Me.TabFupDetails.BackColor = gc_BackColor
            Me.TabLink.BackColor = gc_BackColor
            Me.TabMoreDetails.BackColor = gc_BackColor
            Me.TabProducts.BackColor = gc_BackColor
            Me.TabStatus.BackColor = gc_BackColor


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region
#End Region
End Class
