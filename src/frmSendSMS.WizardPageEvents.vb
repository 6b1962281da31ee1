' Event handlers that drive a tabbed wizard for sending SMS messages. Each step is shown by
' inserting the next page at position 1 of tabcontrolSms and then removing the current page, and
' lblTitle is set to match. The product step moves rows between dt_ProductListMain and
' dt_ProductListSelect. The text step checks the message and rebuilds the customer grid through
' the wp_ helpers in a fixed order. The "All" check boxes return every selected row to its main
' table. The intro step only advances when the SMS settings are filled in.
Partial Public Class frmSendSMS
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"

    'Customer Type

    'Customer Region

    'Enquiry Type

    'Source

    'CustomerDetailsGrid

#End Region

#Region "Product List Tab ------ Events"

    ''' <summary>
    ''' Moves the selected product from dt_ProductListMain to dt_ProductListSelect.
    ''' lstProductFrom.SelectedIndex is used directly as the row index in dt_ProductListMain, so the
    ''' list items must stay in the same order as that table's rows.
    ''' </summary>
    Private Sub btnAddProductTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProductTo.Click

        Dim NewRow As DataRow
        ' The new row takes dt_ProductListSelect's schema. It is only added to that table when the
        ' list has items, so on an empty list nothing changes.
        NewRow = dt_ProductListSelect.NewRow()

        Try

            If lstProductFrom.Items.Count > 0 Then

                ' Name and ID are read from the list's current item before that item's row is
                ' deleted below.
                NewRow("ProdName") = lstProductFrom.Text
                NewRow("ProdID") = lstProductFrom.SelectedValue

                ' Delete only marks the row. AcceptChanges then removes it from Rows, so later row
                ' indexes keep lining up with the list.
                dt_ProductListMain.Rows(lstProductFrom.SelectedIndex).Delete()
                dt_ProductListMain.AcceptChanges()
                dt_ProductListSelect.Rows.Add(NewRow)
                dt_ProductListSelect.AcceptChanges()

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' Copies every product in dt_ProductListMain into dt_ProductListSelect, then empties
    ''' dt_ProductListMain. With 5 available and 2 selected, the selected table ends with 7 rows and
    ''' the available table with 0.
    ''' </summary>
    Private Sub btnAdd_ALL_ProductTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd_ALL_ProductTo.Click

        Dim dr As DataRow
        Dim NewRow As DataRow

        Try

            For Each dr In dt_ProductListMain.Rows

                NewRow = dt_ProductListSelect.NewRow()
                NewRow("ProdName") = dr("ProdName")
                NewRow("ProdID") = dr("ProdID")

                dt_ProductListSelect.Rows.Add(NewRow)
                dt_ProductListSelect.AcceptChanges()

            Next

            ' Clearing happens after the loop because the loop is still enumerating these rows.
            dt_ProductListMain.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Reverse of the add handler. It uses lstProductTo.SelectedIndex as the row index into
    ''' dt_ProductListSelect, under the same ordering rule.
    ''' </summary>
    Private Sub btnRemoveProductTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveProductTo.Click

        Dim NewRow As DataRow
        NewRow = dt_ProductListMain.NewRow()

        Try

            If lstProductTo.Items.Count > 0 Then

                NewRow("ProdName") = lstProductTo.Text
                NewRow("ProdID") = lstProductTo.SelectedValue

                ' The row is deleted and committed before the copy is added, so the removal is
                ' final even if the add then fails.
                dt_ProductListSelect.Rows(lstProductTo.SelectedIndex).Delete()
                dt_ProductListSelect.AcceptChanges()

                dt_ProductListMain.Rows.Add(NewRow)
                dt_ProductListMain.AcceptChanges()

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' Returns every selected product to dt_ProductListMain and empties dt_ProductListSelect,
    ''' cleared only after the loop.
    ''' </summary>
    Private Sub btnRemove_ALL_ProductTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_ALL_ProductTo.Click

        Dim dr As DataRow
        Dim NewRow As DataRow

        Try

            For Each dr In dt_ProductListSelect.Rows

                NewRow = dt_ProductListMain.NewRow()
                NewRow("ProdName") = dr("ProdName")
                NewRow("ProdID") = dr("ProdID")

                dt_ProductListMain.Rows.Add(NewRow)
                dt_ProductListMain.AcceptChanges()

            Next

            dt_ProductListSelect.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

#End Region

#Region "Type Text Tab ----- bNavi buttons"

    ''' <summary>
    ''' Goes back from the text step to the product step. The product page is inserted before the
    ''' text page is removed, so the control is never left without its step page.
    ''' </summary>
    Private Sub btnTypetxtPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTypetxtPrevious.Click

        Try

            tabcontrolSms.TabPages.Insert(1, tabpageProductDetails)
            tabcontrolSms.TabPages.Remove(tabpageTypeText)
            lblTitle.Text = "Product List"

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' Stays on this step while the text is empty. Over 160 characters it asks for confirmation,
    ''' and a No answer leaves the wizard where it is. A 161-character message prompts; a
    ''' 160-character one does not.
    ''' </summary>
    Private Sub btnTypetxtNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTypetxtNext.Click

        Try

            Dim iMsgAns As Long

            If txtSMSContain.Text = "" Then

                errProvider.SetError(txtSMSContain, "Please enter text to SMS.")
                txtSMSContain.Focus()

            Else
                If Len(txtSMSContain.Text) > 160 Then
                    ' MsgBox returns a MsgBoxResult that is widened into the Long and compared
                    ' with vbNo.
                    iMsgAns = MsgBox("SMS Text Exceeds 160 characters" & vbCrLf & "Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    If (iMsgAns = vbNo) Then
                        Exit Sub
                    End If
                End If
                ' Page swap happens before the grid is built, so the customer list page is already
                ' in place while the wp_ helpers run.
                tabcontrolSms.TabPages.Insert(1, tabpageSMSCustList)
                tabcontrolSms.TabPages.Remove(tabpageTypeText)

                lblTitle.Text = "SMS Customer List"

                ' The whole chain reruns each time Next is pressed here, so coming back from the
                ' customer list and pressing Next again rebuilds the grid from scratch.
                wp_SetFilterCondition()
                wp_DataTable()
                wp_AddtableStylesForCustomerList()
                wp_FillCustomerGrid()
                wp_SplitMobileNo()

                ' The total is read from grdCustomerList only after all helpers have run. For
                ' example, 12 grid rows show "Total :12 SMS".
                lblTotal.Text = "Total :" & grdCustomerList.Rows.Count & " SMS"

                'clears the errprovider for the control
                errProvider.SetError(txtSMSContain, "")

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' Closing is delegated to wp_Exit; any error it raises is shown rather than propagated.
    ''' </summary>
    Private Sub btnTypetxtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTypetxtClose.Click

        Try

            wp_Exit()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

#End Region

#Region "SMS Customer List Tab ----- bNavi buttons"

    Private Sub btnSMSPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMSPrevious.Click

        Try

            tabcontrolSms.TabPages.Insert(1, tabpageTypeText)
            tabcontrolSms.TabPages.Remove(tabpageSMSCustList)
            lblTitle.Text = "Type Text"

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' The check uses dt_CustomerGrid's row count, while the totals elsewhere count grdCustomerList
    ''' rows.
    ''' </summary>
    Private Sub btnSMSFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMSFinish.Click

        Try
            'If grid has one or more rows continue
            If dt_CustomerGrid.Rows.Count > 0 Then

                tabcontrolSms.TabPages.Insert(1, tabpageSMS)
                tabcontrolSms.TabPages.Remove(tabpageSMSCustList)
                lblTitle.Text = "Send SMS"
                wp_AddTableStylesForFinalCustomerList()

                ' Pending window messages are processed so the new page and title can paint before
                ' wp_SendSMS runs on this same thread.
                Application.DoEvents()

                wp_SendSMS()

            Else
                MsgBox("No data available.", MsgBoxStyle.Information, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub btnSMSClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMSClose.Click

        Try

            wp_Exit()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    ''' <summary>
    ''' After wp_RemoveCustomerGrid the total is recounted from the grid, so the label follows each
    ''' removal.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        Try

            wp_RemoveCustomerGrid()

            lblTotal.Text = "Total :" & grdCustomerList.Rows.Count & " SMS"

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

#End Region

#Region "SMS Tab ----- bNavi buttons"

    ''' <summary>
    ''' Clearing the three counters means results from an earlier send are not shown when the SMS
    ''' page is opened again.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click

        Try

            tabcontrolSms.TabPages.Insert(1, tabpageSMSCustList)
            tabcontrolSms.TabPages.Remove(tabpageSMS)
            lblTitle.Text = "SMS Customer List"

            lblGtotalCount.Text = ""
            lblSuccessCount.Text = ""
            lblFailCount.Text = ""

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try

            wp_Exit()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try

    End Sub

#End Region

#Region "Chk Boxes ----- Events"

    ''' <summary>
    ''' Checking "All" returns every selected enquiry type to dt_EnquiryTypeMain and disables the
    ''' panel, so nothing can be picked one by one. Unchecking only re-enables the panel; the
    ''' earlier selection is not restored. The source, customer type, region and product handlers
    ''' below follow the same pattern.
    ''' </summary>
    Private Sub chkboxAllType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllType.CheckedChanged

        Dim dr As DataRow
        Dim NewRow As DataRow

        If chkboxAllType.Checked = True Then

            panelEnqType.Enabled = False

            For Each dr In dt_EnquiryTypeSelect.Rows

                NewRow = dt_EnquiryTypeMain.NewRow()
                NewRow("usrcName") = dr("usrcName")
                NewRow("usrcID") = dr("usrcID")
                dt_EnquiryTypeMain.Rows.Add(NewRow)
                dt_EnquiryTypeMain.AcceptChanges()

            Next
            ' Cleared after the loop, since the loop enumerates these rows.
            dt_EnquiryTypeSelect.Clear()
        ElseIf chkboxAllType.Checked = False Then
            panelEnqType.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for sources: selected rows go back to dt_SourceMain, and panelEnqSource is
    ''' locked while "All" is checked.
    ''' </summary>
    Private Sub chkboxAllSource_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllSource.CheckedChanged

        Dim dr As DataRow
        Dim NewRow As DataRow

        If chkboxAllSource.Checked = True Then

            panelEnqSource.Enabled = False

            For Each dr In dt_SourceSelect.Rows

                NewRow = dt_SourceMain.NewRow()
                NewRow("usrcName") = dr("usrcName")
                NewRow("usrcID") = dr("usrcID")
                dt_SourceMain.Rows.Add(NewRow)
                dt_SourceMain.AcceptChanges()

            Next
            dt_SourceSelect.Clear()
        ElseIf chkboxAllSource.Checked = False Then
            panelEnqSource.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for customer types, using dt_CustomerTypeSelect and panelCustType.
    ''' </summary>
    Private Sub chkboxAllCustType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllCustType.CheckedChanged

        Dim dr As DataRow
        Dim NewRow As DataRow

        If chkboxAllCustType.Checked = True Then

            panelCustType.Enabled = False

            For Each dr In dt_CustomerTypeSelect.Rows

                NewRow = dt_CustomerTypeMain.NewRow()
                NewRow("usrcName") = dr("usrcName")
                NewRow("usrcID") = dr("usrcID")
                dt_CustomerTypeMain.Rows.Add(NewRow)
                dt_CustomerTypeMain.AcceptChanges()

            Next
            dt_CustomerTypeSelect.Clear()
        ElseIf chkboxAllCustType.Checked = False Then
            panelCustType.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for regions, using dt_CustomerRegionSelect and panelCustRegion.
    ''' </summary>
    Private Sub chkboxAllRegion_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllRegion.CheckedChanged

        Dim dr As DataRow
        Dim NewRow As DataRow

        If chkboxAllRegion.Checked = True Then

            panelCustRegion.Enabled = False

            For Each dr In dt_CustomerRegionSelect.Rows

                NewRow = dt_CustomerRegionMain.NewRow()
                NewRow("usrcName") = dr("usrcName")
                NewRow("usrcID") = dr("usrcID")
                dt_CustomerRegionMain.Rows.Add(NewRow)
                dt_CustomerRegionMain.AcceptChanges()

            Next
            dt_CustomerRegionSelect.Clear()
        ElseIf chkboxAllRegion.Checked = False Then
            panelCustRegion.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for products. It uses the ProdName and ProdID columns instead of usrcName and
    ''' usrcID.
    ''' </summary>
    Private Sub chkboxAllProduct_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxAllProduct.CheckedChanged

        Dim dr As DataRow
        Dim NewRow As DataRow

        If chkboxAllProduct.Checked = True Then

            panelProduct.Enabled = False

            For Each dr In dt_ProductListSelect.Rows

                NewRow = dt_ProductListMain.NewRow()
                NewRow("ProdName") = dr("ProdName")
                NewRow("ProdID") = dr("ProdID")
                dt_ProductListMain.Rows.Add(NewRow)
                dt_ProductListMain.AcceptChanges()

            Next
            dt_ProductListSelect.Clear()
        ElseIf chkboxAllProduct.Checked = False Then
            panelProduct.Enabled = True
        End If

    End Sub

#End Region

#Region "SMS Intro Tab Events"

    ''' <summary>
    ''' Settings are copied only when SMSEnable is True. Otherwise the three checked values stay
    ''' empty, the check below fails and the intro page stays. The sender name is copied but not
    ''' checked.
    ''' </summary>
    Private Sub picContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picContinue.Click

        Dim strURL As String = String.Empty
        Dim strUserName = String.Empty
        Dim strPassWord = String.Empty
        Dim strSenderName = String.Empty

        Try
            If SMSEnable = True Then
                strURL = SMSURL
                strUserName = SMSUserName
                strPassWord = SMSPassword
                strSenderName = SMSSenderName
            End If

            ' Or evaluates all three comparisons; any one empty value is enough to block the
            ' wizard.
            If strURL = "" Or strUserName = "" Or strPassWord = "" Then
                MsgBox("SMS settings are not configured." & vbCrLf & "Please contact your System Administrator or DraraVio for more details.", MsgBoxStyle.Critical, "EQMS")
                Exit Sub
            Else
                ' Leaving the intro switches the form and title backgrounds to white for the rest
                ' of the wizard.
                tabcontrolSms.TabPages.Insert(1, tabpageEnqiryDetails)
                tabcontrolSms.TabPages.Remove(tabpageIntro)
                lblTitle.Text = "Enquiry Details"

                Me.BackColor = System.Drawing.Color.White
                lblTitle.BackColor = Color.White
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "SMS Type Text Tab Events"

    Private Sub tabpageTypeText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabpageTypeText.Click


    End Sub

#End Region

End Class
