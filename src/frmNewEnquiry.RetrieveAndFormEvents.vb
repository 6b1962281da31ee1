' Loads one enquiry into the editing controls, with its product lines, attachments, links and FTP
' files, and handles the buttons, grid clicks and keystrokes that pick, create, save, delete or
' close an enquiry. The shared field wl_enqID decides which enquiry is shown. A grid click or
' Enter in the enquiry-number box sets it and then calls wp_Retrieve. New, or a number that
' matches no record, resets it to 0 and clears the form. Load sets control visibility from the
' license type, edition and feature flags before filling the lists and grids, and closing resets
' the IDs and releases the shared form reference.
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Dim wl_enqNumber As Long

    ''' <summary>
    ''' Copy of BasCommon.FTPEnable taken once when the form loads; because it is a Boolean, later
    ''' changes to that setting do not reach this field.
    ''' </summary>
    Dim wb_FTPEnable As Boolean

#Region "ITransaction"

    ''' <summary>
    ''' Reads the enquiry whose ID is in wl_enqID and copies each column into its control, using a
    ''' default when the column is DBNull: empty text, 0, "Open" or "&lt;&lt;NEW&gt;&gt;". It then
    ''' reloads the four detail tables and recomputes the amount. If no row matches, it shows a
    ''' message, resets wl_enqID to 0 and clears the form. Any exception is shown in a message box,
    ''' and the Finally block always restores the cursor.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ls_sql As String
        Dim ls_cusname As String
        Dim ldt_enqDetail As DataTable

        Try
            ldt_enqDetail = New DataTable
            Cursor = Cursors.WaitCursor
            ' The LEFT JOINs keep the enquiry row even when its source, priority, promotion or
            ' status lookup is missing. For example, an enquiry with no promotion still returns a
            ' row, promNo is DBNull, and the promotion combo is left empty. The ID is added to the
            ' text as a bare number.
            ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate, Enquiry.enqTime, Source.usrcName AS Source, " & _
                      " Priority.usrcName AS Priority, Enquiry.enqRefferredBy, Enquiry.enqRemarks, Promotion.promNo, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, " & _
                      " Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, Enquiry.enqAmount, Enquiry.cusID, Enquiry.enqCustType_usrcID, " & _
                      " Enquiry.enqRegion_usrcID, Enquiry.enqAttendedBy, Status.syscName AS [Status] FROM (((Enquiry LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Promotion ON Enquiry.promID = Promotion.promID) " & _
                      " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID WHERE (((Enquiry.enqID)=" & wl_enqID & "))"
            ldt_enqDetail = clsDataStore.Access.FillStatement(ls_sql)

            If ldt_enqDetail.Rows.Count > 0 Then
                ' A DBNull ID shows the same "<<NEW>>" placeholder that Load puts in the box for a
                ' new enquiry.
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqId")) Then
                    Me.txtEnquiryNo.Text = "<<NEW>>"
                Else
                    Me.txtEnquiryNo.Text = ldt_enqDetail.Rows(0).Item("enqId")
                End If
                ' enqDate and enqTime must be present: unlike the other columns, they are assigned
                ' without a DBNull check.
                Me.dtpEnqDate.Value = ldt_enqDetail.Rows(0).Item("enqDate")
                Me.dtpEnqTime.Value = ldt_enqDetail.Rows(0).Item("enqTime")
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqName")) Then
                    Me.txtName.Text = ""
                Else
                    Me.txtName.Text = ldt_enqDetail.Rows(0).Item("enqName")
                End If
                ' The label shortens only names longer than 20 characters, and then shows just the
                ' first 15 plus "...". A 25-character name shows as 15 characters and "...", while
                ' an 18-character name is shown whole.
                If Me.txtName.Text.Length > 20 Then
                    Me.lblDisplay.Text = Mid(ldt_enqDetail.Rows(0).Item("enqName"), 1, 15)
                    Me.lblDisplay.Text = Me.lblDisplay.Text & "..."
                Else
                    Me.lblDisplay.Text = Me.txtName.Text
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqContactPerson")) Then
                    Me.txtContactPerson.Text = ""
                Else
                    Me.txtContactPerson.Text = ldt_enqDetail.Rows(0).Item("enqContactPerson")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqAddress")) Then
                    Me.txtAddress.Text = ""
                Else
                    Me.txtAddress.Text = ldt_enqDetail.Rows(0).Item("enqAddress")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqTelephone")) Then
                    Me.txtTelNo.Text = ""
                Else
                    Me.txtTelNo.Text = ldt_enqDetail.Rows(0).Item("enqTelephone")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqMoblie")) Then
                    Me.txtMobileNo.Text = ""
                Else
                    Me.txtMobileNo.Text = ldt_enqDetail.Rows(0).Item("enqMoblie")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqEmail")) Then
                    Me.txtEmailId.Text = ""
                Else
                    Me.txtEmailId.Text = ldt_enqDetail.Rows(0).Item("enqEmail")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqWebsite")) Then
                    Me.txtWebsite.Text = ""
                Else
                    Me.txtWebsite.Text = ldt_enqDetail.Rows(0).Item("enqWebsite")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("Source")) Then
                    Me.cboSource.Text = ""
                Else
                    Me.cboSource.Text = ldt_enqDetail.Rows(0).Item("Source")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("Priority")) Then
                    Me.cboPriority.Text = ""
                Else
                    Me.cboPriority.Text = ldt_enqDetail.Rows(0).Item("Priority")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("promNo")) Then
                    Me.cboPromoNo.Text = ""
                Else
                    Me.cboPromoNo.Text = ldt_enqDetail.Rows(0).Item("promNo")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqRefferredBy")) Then
                    Me.txtReferredBy.Text = ""
                Else
                    Me.txtReferredBy.Text = ldt_enqDetail.Rows(0).Item("enqRefferredBy")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqRemarks")) Then
                    Me.txtRemarks.Text = ""
                Else
                    Me.txtRemarks.Text = ldt_enqDetail.Rows(0).Item("enqRemarks")
                End If
                ' This value is only provisional, because the product-line total calculated
                ' further down replaces it.
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqAmount")) Then
                    Me.txtAmount.Text = 0
                Else
                    Me.txtAmount.Text = ldt_enqDetail.Rows(0).Item("enqAmount").ToString
                End If
                ' A customer name is fetched with a second query only when the enquiry has a
                ' customer ID. Otherwise wl_cusID is reset to 0, so no ID from the enquiry shown
                ' before is carried over.
                If IsDBNull(ldt_enqDetail.Rows(0).Item("cusID")) Then
                    wl_cusID = 0
                    Me.lblCusname.Text = ""
                Else
                    wl_cusID = ldt_enqDetail.Rows(0).Item("cusid")
                    ls_sql = "SELECT cusName FROM Customer WHERE cusID=" & wl_cusID
                    ls_cusname = clsDataStore.Access.GetSingleValue(ls_sql)
                    Me.lblCusname.Text = ls_cusname
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqCustType_usrcID")) Then
                    ' A missing lookup ID selects value 0 in the combo instead of leaving the
                    ' previous selection in place.
                    Me.cboCustType.SelectedValue = 0
                Else
                    Me.cboCustType.SelectedValue = ldt_enqDetail.Rows(0).Item("enqCustType_usrcID")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqRegion_usrcID")) Then
                    Me.cboRegion.SelectedValue = 0
                Else
                    Me.cboRegion.SelectedValue = ldt_enqDetail.Rows(0).Item("enqRegion_usrcID")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("enqAttendedBy")) Then
                    Me.txtAttendedBy.Text = ""
                Else
                    Me.txtAttendedBy.Text = ldt_enqDetail.Rows(0).Item("enqAttendedBy")
                End If
                If IsDBNull(ldt_enqDetail.Rows(0).Item("status")) Then
                    ' An enquiry with no status row is shown as "Open".
                    Me.txtStatus.Text = "Open"
                Else
                    Me.txtStatus.Text = ldt_enqDetail.Rows(0).Item("status")
                End If
                ' Code Added To Retrieve ProductDetails for a Particular EnqID
                ls_sql = " SELECT EnquiryProduct.EPID as EPID,EnquiryProduct.prodID as ProdID, Product.prodName as ProdName, EnquiryProduct.epQuantity as qty,EnquiryProduct.epRate as rate,EnquiryProduct.epAmount as amount" & _
                        " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" & _
                        " WHERE EnquiryProduct.enqID=" & wl_enqID
                ' Cleared before refilling so that rows from the enquiry shown before are dropped.
                dt_EnqProdDetail.Clear()
                clsDataStore.Access.FillStatement(ls_sql, dt_EnqProdDetail)
                ' The product grid's first column is hidden even when no product rows exist. The
                ' attachment, link and FTP grids below hide theirs only when their table has rows.
                Me.grdProductDetail.Columns(0).Visible = False

                'Get Attachment List
                ls_sql = "SELECT eaID,enqID,eaFileName,eaDate,eaType_usrcID,eaRemarks " & _
                        " FROM EnquiryAttachment WHERE enqID = " & wl_enqID
                odt_EnqAttachment.Clear()
                clsDataStore.Access.FillStatement(ls_sql, odt_EnqAttachment)
                If odt_EnqAttachment.Rows.Count > 0 Then
                    Me.grdAttachment.Columns(0).Visible = False
                End If
                'Get Link List
                ls_sql = "SELECT elID,enqID,elFileName,elFilePath,elDate,elType_usrcID,elRemarks " & _
                        " FROM EnquiryLink WHERE enqID = " & wl_enqID
                odt_EnqLink.Clear()
                clsDataStore.Access.FillStatement(ls_sql, odt_EnqLink)
                If odt_EnqLink.Rows.Count > 0 Then
                    Me.grdLink.Columns(0).Visible = False
                End If
                'Get FTP List
                ls_sql = "SELECT efID,enqID,efFileName,efDate,efType_usrcID,efRemarks,efFilesize " & _
                        " FROM EnquiryFTP WHERE enqID = " & wl_enqID
                odt_EnqFTP.Clear()
                clsDataStore.Access.FillStatement(ls_sql, odt_EnqFTP)

                If odt_EnqFTP.Rows.Count > 0 Then
                    Me.grdFTP.Columns(0).Visible = False
                End If

                ' Retreive Total Amount
                ls_sql = " SELECT sum( EnquiryProduct.epAmount) as amount" & _
                        " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" & _
                        " WHERE EnquiryProduct.enqID =" & wl_enqID
                ' This replaces the stored enqAmount shown above with the sum of this enquiry's
                ' product line amounts. For example, lines of 100 and 30 show 130; no lines show 0.
                Dim lo_Amount As Object = clsDataStore.Access.GetSingleValue(ls_sql)
                ' SUM returns DBNull when the enquiry has no product lines, so that case shows
                ' "0".
                If IsDBNull(lo_Amount) Then
                    Me.txtAmount.Text = "0"
                Else
                    Me.txtAmount.Text = lo_Amount.ToString
                End If

                ' Clears any error marks left on the required-field controls by an earlier
                ' validation, so the freshly loaded record starts without them.
                Me.ErrNewEnquiry.SetError(Me.txtName, "")
                Me.ErrNewEnquiry.SetError(Me.cboCustType, "")
                Me.ErrNewEnquiry.SetError(Me.cboRegion, "")
            Else
                MsgBox("Enquiry No. Does not Exist!", MsgBoxStyle.Information, "Invalid Enquiry No.")
                wl_enqID = 0
                wp_Clear()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try


    End Sub

    ''' <summary>
    ''' Starts a new enquiry: wl_enqID goes to 0, the form is cleared, and the grid selection is
    ''' removed so no listed enquiry looks current. Rights are then reapplied for the new state, the
    ''' attended-by value is refreshed and focus moves to the name box.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click


        Try
            wl_enqID = 0
            wp_Clear()
            Me.grdNewEnquiry.ClearSelection()
            wp_CheckRightsOnLoad()
            wp_GetAttendedBy()
            Me.txtName.Focus()
            Me.grdProductDetail.Columns(0).Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Moving focus first makes the control being edited lose focus, so its Leave and Validating
    ''' handlers run before wp_Save. Rights are checked again after the save, because the form's
    ''' state may have changed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Me.txtRemarks.Focus()

            wp_Save()

            wp_CheckRightsOnLoad()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub

    ''' <summary>
    ''' Deletion goes on to wp_CheckCanDelete only while the enquiry is still open. Any other status
    ''' gets a refusal message.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            If wf_CheckOpenEnquiry() = True Then
                wp_CheckCanDelete()
            Else
                MsgBox("Enquiry is already Booked/Lost/Cancelled.", MsgBoxStyle.Critical, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the stored status ID of wl_enqID is 0. If the lookup throws, the
    ''' message is shown and the function returns the Boolean default False, so deletion is refused.
    ''' </summary>
    Private Function wf_CheckOpenEnquiry() As Boolean

        Dim ls_Sql As String
        Dim ll_EnqStatus As Long


        Try
            ls_Sql = "SELECT enqStatus_syscID FROM Enquiry WHERE enqid=" & wl_enqID
            ll_EnqStatus = clsDataStore.Access.GetSingleValue(ls_Sql)


            If ll_EnqStatus = 0 Then
                Return True
            Else
                Return False

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_Sql = Nothing
            ll_EnqStatus = Nothing

        End Try



    End Function

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Sets up the form in a fixed order: license limits, hidden case-conversion items, rights,
    ''' list and grid filling, table formatting, attended-by, defaults for a new enquiry, and
    ''' finally the tabs allowed by the edition. The cursor is restored in Finally even if a step
    ''' throws.
    ''' </summary>
    Private Sub frmNewEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            Me.wb_FTPEnable = BasCommon.FTPEnable
            ' The enquiry date is capped at the license expiry date for every license type except
            ' 4 and 0. License type 0 is the only one that shows the enquiry total label.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                Me.dtpEnqDate.MaxDate = og_License.ExpiryDate
            Else

            End If
            If lg_LicenseType = 0 Then

                Me.lblEnqTotal.Visible = True

            Else
                Me.lblEnqTotal.Visible = False

            End If


            ' All six case-conversion menu items are hidden when the form loads.
            Me.toolstripLowerCase.Visible = False
            Me.toolstripProperCase.Visible = False
            Me.toolstripUpperCase.Visible = False
            Me.toolstripCpPropercase.Visible = False
            Me.toolstripCPuppercase.Visible = False
            Me.toolstripCpLowercase.Visible = False


            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_grdenquiryfill()
            wp_TableFormat()
            wp_AddTableStyles()
            wp_GetAttendedBy()
            ' Defaults for a blank enquiry: amount 0 and the "<<NEW>>" placeholder. The amount and
            ' status boxes are read-only, because wp_Retrieve fills them from the database.
            Me.txtAmount.Text = 0
            Me.txtEnquiryNo.Text = "<<NEW>>"
            Me.txtAmount.Enabled = False
            Me.txtStatus.Enabled = False

            ' The Professional editions hide tabs 2 and 4, and the Lite editions hide tabs 3 and
            ' 4. Basic shows tab 2 only if DMSEnable is set, tab 3 only if LinkEnable is set and
            ' tab 4 only if FTPEnable is set. Editions not listed leave the tabs as designed.
            Select Case lg_Edition
                Case CRMEdition.Professional1, CRMEdition.Professional2
                    Me.utcNewEnquiry.VisibleTabs.Item(2).Visible = False
                    Me.utcNewEnquiry.VisibleTabs.Item(4).Visible = False
                Case CRMEdition.Lite1, CRMEdition.Lite2, CRMEdition.Lite3
                    Me.utcNewEnquiry.VisibleTabs.Item(3).Visible = False
                    Me.utcNewEnquiry.VisibleTabs.Item(4).Visible = False
                Case CRMEdition.Basic
                    If BasCommon.LinkEnable Then
                        Me.utcNewEnquiry.VisibleTabs.Item(3).Visible = True
                    Else
                        Me.utcNewEnquiry.VisibleTabs.Item(3).Visible = False
                    End If
                    If BasCommon.DMSEnable Then
                        Me.utcNewEnquiry.VisibleTabs.Item(2).Visible = True
                    Else
                        Me.utcNewEnquiry.VisibleTabs.Item(2).Visible = False
                    End If
                    If BasCommon.FTPEnable Then
                        Me.utcNewEnquiry.VisibleTabs.Item(4).Visible = True
                    Else
                        Me.utcNewEnquiry.VisibleTabs.Item(4).Visible = False
                    End If
            End Select
            wp_SetControlEdition()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Rights are applied before the empty-grid exit, so they are updated even when there is
    ''' nothing to load. The enquiry ID is taken from the first cell of the current row and
    ''' converted with CInt before the record is loaded.
    ''' </summary>
    Private Sub grdNewEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdNewEnquiry.CellClick
        Try
            wp_CheckRightsOnGridClick()
            If Me.grdNewEnquiry.RowCount = 0 Then Exit Sub

            wp_Clear()
            wl_enqID = CInt(Me.grdNewEnquiry.Item(0, Me.grdNewEnquiry.CurrentRow.Index).Value)
            wp_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub

    Private Sub txtEnquiryNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEnquiryNo.KeyPress
        Try

            ' Only the Enter key triggers a lookup; other keys type normally. IsNumeric and CLng
            ' accept any numeric text, and CLng rounds to the nearest even number on a tie, so
            ' "2.5" loads enquiry 2. Non-numeric text such as "<<NEW>>" is rejected and the box is
            ' emptied.
            If Asc(e.KeyChar) = Keys.Enter Then

                If IsNumeric(Me.txtEnquiryNo.Text) Then
                    wl_enqID = CLng(Me.txtEnquiryNo.Text)
                    wp_Retrieve()
                    Me.txtEnquiryNo.Focus()

                Else
                    MsgBox("Invalid Enquiry No.", MsgBoxStyle.Information, "EQMS")
                    Me.txtEnquiryNo.Text = String.Empty
                    Me.txtEnquiryNo.Focus()
                    Exit Sub

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Resets the shared IDs and releases the ObjectForm reference, so that reference no longer
    ''' points at this closed form.
    ''' </summary>
    Private Sub frmNewEnquiry_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_cusID = 0
            wl_enqID = 0
            wl_enqNumber = 0
            ObjectForm.ObjFrmNewEnquiry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnCustOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustOpen.Click

        ' The customer form is shown modally and told this form's name. It is disposed in Finally
        ' whether or not ShowDialog throws.
        Dim lfrm_Object As frmEnquiryCustomer = New frmEnquiryCustomer
        Try
            lfrm_Object.ws_FormName = Me.Name
            lfrm_Object.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            lfrm_Object.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The Add, Edit and Delete product buttons each hand off to their own procedure and show any
    ''' exception in a message box, so one failed action does not close the form.
    ''' </summary>
    Private Sub btnProdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdAdd.Click
        Try
            wp_AddProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnProdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdEdit.Click
        Try
            wp_EditProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnProdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdDelete.Click
        Try
            wp_DeleteProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
