' Runs the first steps of a wizard-style mail form and builds a preview mail in Outlook. On load
' the later step pages are taken off the tab control, and each Begin, Next or Previous button
' inserts the page for the new step and removes the current one, so the steps replace one another
' on screen. Customer type, region, enquiry source and enquiry type each have a Main DataTable of
' unpicked items and a Select DataTable of picked ones. The move buttons shift name and ID pairs
' between the two tables. Preview fills an Outlook mail item from the subject, body and attachment
' boxes and opens it once the validation flag is set.
Imports System.Resources
Imports System.Data.SqlClient
Imports Microsoft
Imports Microsoft.Office.Interop
Partial Public Class frmSendMail
    Inherits System.Windows.Forms.Form

#Region "Public Property"

    ''' <summary>
    ''' Reads and writes wl_ModID directly; setting it does nothing else.
    ''' </summary>
    Public Property LoadMail() As Long
        Get
            LoadMail = wl_ModID
        End Get
        Set(ByVal Value As Long)
            wl_ModID = Value
        End Set
    End Property
#End Region

    Private Sub frmSendMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' For license types other than 4 and 0, both date pickers are capped at one year past
            ' og_License.ExpiryDate; for those two types the existing MaxDate is left as it is.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpFromDt.MaxDate = DateAdd(DateInterval.Year, 1.0#, og_License.ExpiryDate)
                dtpToDate.MaxDate = DateAdd(DateInterval.Year, 1.0#, og_License.ExpiryDate)
            End If
            Me.Icon = My.Resources.GalbetiaLogo
            ' The five fill routines run once per load, before the step pages are taken off the
            ' tab control.
            Me.wp_FillCustomerType()
            Me.wp_FillCustomerRegion()
            Me.wp_FillSourceofEnquiry()
            Me.wp_FillTypeofEnquiry()
            Me.wp_FillProduct()

            ' Takes each later step page off the tab control; the step buttons put each one back
            ' when it is reached, so only pages not listed here show at first.
            tabcontrolMail.TabPages.Remove(tabpageEnqiryDetails)
            tabcontrolMail.TabPages.Remove(tabpageCustomerDetails)
            tabcontrolMail.TabPages.Remove(tabpageProductDetails)
            tabcontrolMail.TabPages.Remove(tabpageMailCustList)
            tabcontrolMail.TabPages.Remove(tabpageTypeText)
            tabcontrolMail.TabPages.Remove(tabpageMail)
            lblTitle.Text = ""
            ' The date filters start unchecked and every All box starts ticked; the text format is
            ' the default body type.
            dtpFromDt.Checked = False
            dtpToDate.Checked = False
            rdbtnText.Checked = True
            chkboxAllCustType.Checked = True
            chkboxAllProduct.Checked = True
            chkboxAllRegion.Checked = True
            chkboxAllSource.Checked = True
            chkboxAllType.Checked = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Each step removes the shown page after inserting the next one. .NET then shows the page
    ''' that takes its place; Mono's TabControl keeps it selected but hidden, so it is selected
    ''' afresh here.
    ''' </summary>
    Private Sub tabcontrolMail_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles tabcontrolMail.ControlRemoved
        ' Setting -1 first forces a real change of selection, since assigning the same index again
        ' would not make the tab control show the page.
        Dim li_Index As Integer = tabcontrolMail.SelectedIndex
        tabcontrolMail.SelectedIndex = -1
        tabcontrolMail.SelectedIndex = li_Index
    End Sub

    Private Sub frmSendMail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Drops the shared reference in ObjectForm so that it no longer points at this form
            ' once the form closes.
            ObjectForm.ObjFrmSendMail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim omailmessage As Microsoft.Office.Interop.Outlook.MailItem
        Dim oOutlook As Microsoft.Office.Interop.Outlook.Application

        Try

            ' Outlook is started before validation, so it is created even when wf_Isvalid leaves
            ' ws_Flag False and nothing is shown.
            oOutlook = New Microsoft.Office.Interop.Outlook.Application
            ' wf_Isvalid reports through the shared field ws_Flag, not a return value; the mail is
            ' built only when ws_Flag ends up True.
            Call wf_Isvalid()

            If (ws_Flag = True) Then
                omailmessage = oOutlook.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olMailItem)


                ' The recipient is left empty because the mail is only displayed here, never sent.
                omailmessage.To = ""
                omailmessage.Subject = txtSubject.Text

                ' The radio buttons decide how the same text box is read, as HTML markup or as
                ' plain text; with neither checked the body stays empty.
                If (rdbtnHTML.Checked = True) Then
                    omailmessage.BodyFormat = Microsoft.Office.Interop.Outlook.OlBodyFormat.olFormatHTML
                    omailmessage.HTMLBody = txtMsgText.Text
                ElseIf (rdbtnText.Checked = True) Then
                    omailmessage.BodyFormat = Microsoft.Office.Interop.Outlook.OlBodyFormat.olFormatPlain
                    omailmessage.Body = txtMsgText.Text
                Else
                End If

                ' A non-empty path goes to Outlook as typed; if Add throws on that path, the catch
                ' shows the message and no window opens.
                If (txtAttachFileBrowse.Text <> "") Then
                    omailmessage.Attachments.Add(txtAttachFileBrowse.Text)
                End If

                ' Display opens the mail in an Outlook window so the user can review it before
                ' deciding anything.
                omailmessage.Display()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub txtSubject_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.TextChanged
        Try
            ' Clearing the error text removes the error mark beside the box as soon as the user
            ' edits it; the next two handlers do the same for their boxes.
            errProvider.SetError(txtSubject, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub txtHtmlFilePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHtmlFilePath.TextChanged
        Try
            errProvider.SetError(txtHtmlFilePath, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub txtMsgText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMsgText.TextChanged
        Try
            errProvider.SetError(txtMsgText, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' Begin leaves the intro for the enquiry step. The enquiry page is inserted at
            ' position 1 before the intro page is removed, and the form and title turn white for
            ' the steps after the intro.
            tabcontrolMail.TabPages.Insert(1, tabpageEnqiryDetails)
            tabcontrolMail.TabPages.Remove(tabpageIntro)
            lblTitle.Text = "Enquiry Details"
            Me.BackColor = Color.White
            lblTitle.BackColor = Color.White
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnAddTotypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTotypeto.Click
        ' The row comes from the Select table so it has that table's columns; it is filled and
        ' added only when the From list has items.
        Dim dr_EnquiryTypeTempSelect As DataRow = dt_EnquiryTypeSelect.NewRow()
        Try
            ' The count guards only an empty list; with items but no selection SelectedIndex is
            ' -1, Rows(-1) throws, and the catch shows the message.
            If lstboxTypeFrom.Items.Count > 0 Then
                ' Name and ID are read from the list box before the Main row is deleted, while the
                ' selection still refers to that row.
                dr_EnquiryTypeTempSelect("usrcName") = lstboxTypeFrom.Text
                dr_EnquiryTypeTempSelect("usrcID") = lstboxTypeFrom.SelectedValue
                ' Rows(SelectedIndex) relies on the list box showing Main rows in table order.
                ' AcceptChanges right after Delete removes the row for good; otherwise the deleted
                ' row would keep its slot, e.g. with rows A, B, C and B deleted, list index 1
                ' would show C while Rows(1) was still B.
                dt_EnquiryTypeMain.Rows(lstboxTypeFrom.SelectedIndex).Delete()
                dt_EnquiryTypeMain.AcceptChanges()
                ' The moved row is appended, so picked items are listed in the order they were
                ' picked, not in their original order.
                dt_EnquiryTypeSelect.Rows.Add(dr_EnquiryTypeTempSelect)
                dt_EnquiryTypeSelect.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRemoveFromtypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFromtypeto.Click
        ' Mirror of the add handler: the selected To item goes back to the end of the Main table,
        ' so after a round trip it is listed after the items that never left.
        Dim dr_EnquiryTypeTempMain As DataRow = dt_EnquiryTypeMain.NewRow()
        Try
            If lstboxTypeTo.Items.Count > 0 Then
                dr_EnquiryTypeTempMain("usrcName") = lstboxTypeTo.Text
                dr_EnquiryTypeTempMain("usrcID") = lstboxTypeTo.SelectedValue
                ' Same index rule as above: the To list must show the Select rows in table order,
                ' and AcceptChanges keeps the two aligned after each delete.
                dt_EnquiryTypeSelect.Rows(lstboxTypeTo.SelectedIndex).Delete()
                dt_EnquiryTypeSelect.AcceptChanges()
                dt_EnquiryTypeMain.Rows.Add(dr_EnquiryTypeTempMain)
                dt_EnquiryTypeMain.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnAdd_ALL_Totypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd_ALL_Totypeto.Click
        Try
            Dim dTR_EnquiryTypeSelect As DataRow
            ' Each Main row is copied field by field into a new Select row, since a DataRow
            ' belongs to one table and cannot be added to another.
            For Each dTR_EnquiryTypeMain As DataRow In dt_EnquiryTypeMain.Rows
                dTR_EnquiryTypeSelect = dt_EnquiryTypeSelect.NewRow()
                dTR_EnquiryTypeSelect("usrcName") = dTR_EnquiryTypeMain("usrcName")
                dTR_EnquiryTypeSelect("usrcID") = dTR_EnquiryTypeMain("usrcID")
                dt_EnquiryTypeSelect.Rows.Add(dTR_EnquiryTypeSelect)
                dt_EnquiryTypeSelect.AcceptChanges()
            Next
            ' Main is cleared only after the loop, because changing Rows while For Each walks it
            ' would throw.
            dt_EnquiryTypeMain.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRemove_ALL_Fromtypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_ALL_Fromtypeto.Click
        Try
            Dim dTR_EnquiryTypeMain As DataRow
            ' Moves every picked item back, appending each after whatever is still in Main; Select
            ' is cleared once the loop ends.
            For Each dTR_EnquiryTypeSelect As DataRow In dt_EnquiryTypeSelect.Rows
                dTR_EnquiryTypeMain = dt_EnquiryTypeMain.NewRow()
                dTR_EnquiryTypeMain("usrcName") = dTR_EnquiryTypeSelect("usrcName")
                dTR_EnquiryTypeMain("usrcID") = dTR_EnquiryTypeSelect("usrcID")
                dt_EnquiryTypeMain.Rows.Add(dTR_EnquiryTypeMain)
                dt_EnquiryTypeMain.AcceptChanges()
            Next
            dt_EnquiryTypeSelect.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnAddToSourceto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToSourceto.Click
        ' Same single-item move as for enquiry types, on the source list pair and the source
        ' tables.
        Dim dr_SourceTempSelect As DataRow = dt_SourceSelect.NewRow()
        Try
            If lstboxSourceFrom.Items.Count > 0 Then
                dr_SourceTempSelect("usrcName") = lstboxSourceFrom.Text
                dr_SourceTempSelect("usrcID") = lstboxSourceFrom.SelectedValue
                dt_SourceMain.Rows(lstboxSourceFrom.SelectedIndex).Delete()
                dt_SourceMain.AcceptChanges()
                dt_SourceSelect.Rows.Add(dr_SourceTempSelect)
                dt_SourceSelect.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRemoveFromSourceto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFromSourceto.Click
        ' Returns the selected source to the end of the Main table, with the same index rule and
        ' the same AcceptChanges after the delete.
        Dim dr_SourceTempMain As DataRow = dt_SourceMain.NewRow()
        Try
            If lstboxSourceTo.Items.Count > 0 Then
                dr_SourceTempMain("usrcName") = lstboxSourceTo.Text
                dr_SourceTempMain("usrcID") = lstboxSourceTo.SelectedValue
                dt_SourceSelect.Rows(lstboxSourceTo.SelectedIndex).Delete()
                dt_SourceSelect.AcceptChanges()
                dt_SourceMain.Rows.Add(dr_SourceTempMain)
                dt_SourceMain.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnAdd_ALL_ToSourceto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd_ALL_ToSourceto.Click
        Try
            Dim dTR_SourceSelect As DataRow
            ' Copies every unpicked source into Select and clears Main after the loop, for the
            ' same reasons as the enquiry type version.
            For Each dTR_SourceMain As DataRow In dt_SourceMain.Rows
                dTR_SourceSelect = dt_SourceSelect.NewRow()
                dTR_SourceSelect("usrcName") = dTR_SourceMain("usrcName")
                dTR_SourceSelect("usrcID") = dTR_SourceMain("usrcID")
                dt_SourceSelect.Rows.Add(dTR_SourceSelect)
                dt_SourceSelect.AcceptChanges()
            Next
            dt_SourceMain.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRemove_ALL_FromSourceto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_ALL_FromSourceto.Click
        Try
            Dim dTR_SourceMain As DataRow
            ' Copies every picked source back into Main, then clears Select.
            For Each dTR_SourceSelect As DataRow In dt_SourceSelect.Rows
                dTR_SourceMain = dt_SourceMain.NewRow()
                dTR_SourceMain("usrcName") = dTR_SourceSelect("usrcName")
                dTR_SourceMain("usrcID") = dTR_SourceSelect("usrcID")
                dt_SourceMain.Rows.Add(dTR_SourceMain)
                dt_SourceMain.AcceptChanges()
            Next
            dt_SourceSelect.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnEnquiryPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnquiryPrevious.Click
        Try
            ' Previous puts the intro page back and removes the enquiry page, clears the title and
            ' sets the colored background again in place of the white one that Begin set.
            tabcontrolMail.TabPages.Insert(1, tabpageIntro)
            tabcontrolMail.TabPages.Remove(tabpageEnqiryDetails)
            lblTitle.Text = ""
            Me.BackColor = Color.FromArgb(148, 52, 109)
            lblTitle.BackColor = Color.FromArgb(148, 52, 109)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnEnquiryNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnquiryNext.Click
        Try
            ' Next swaps the enquiry page for the customer details page in the same
            ' insert-then-remove order, so the tab control always holds a page during the swap.
            tabcontrolMail.TabPages.Insert(1, tabpageCustomerDetails)
            tabcontrolMail.TabPages.Remove(tabpageEnqiryDetails)
            lblTitle.Text = "Customer Details"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnEnquiryClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnquiryClose.Click
        Try
            ' Closing the form raises Closing, which clears the shared ObjectForm reference.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnAddCusttypeTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCusttypeTo.Click
        ' Customer types use the same single-item move; the Select table ends up holding the
        ' picked types in the order they were picked.
        Dim dr_CustomerTypeTempSelect As DataRow = dt_CustomerTypeSelect.NewRow()
        Try
            If lstboxCustTypeFrom.Items.Count > 0 Then
                dr_CustomerTypeTempSelect("usrcName") = lstboxCustTypeFrom.Text
                dr_CustomerTypeTempSelect("usrcID") = lstboxCustTypeFrom.SelectedValue
                dt_CustomerTypeMain.Rows(lstboxCustTypeFrom.SelectedIndex).Delete()
                dt_CustomerTypeMain.AcceptChanges()
                dt_CustomerTypeSelect.Rows.Add(dr_CustomerTypeTempSelect)
                dt_CustomerTypeSelect.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRemoveCusttypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCusttypeto.Click
        ' Returns the selected customer type to the end of Main; the To list must show Select rows
        ' in table order for the delete to hit the right row.
        Dim dr_CustomerTypeTempMain As DataRow = dt_CustomerTypeMain.NewRow()
        Try
            If lstboxCustTypeTo.Items.Count > 0 Then
                dr_CustomerTypeTempMain("usrcName") = lstboxCustTypeTo.Text
                dr_CustomerTypeTempMain("usrcID") = lstboxCustTypeTo.SelectedValue
                dt_CustomerTypeSelect.Rows(lstboxCustTypeTo.SelectedIndex).Delete()
                dt_CustomerTypeSelect.AcceptChanges()
                dt_CustomerTypeMain.Rows.Add(dr_CustomerTypeTempMain)
                dt_CustomerTypeMain.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnAdd_All_CusttypeTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd_All_CusttypeTo.Click
        Try
            Dim dTR_CustomerTypeSelect As DataRow
            ' New rows are built from Select's schema for each Main row, and Main is cleared once
            ' all are copied.
            For Each dTR_CustomerTypeMain As DataRow In dt_CustomerTypeMain.Rows
                dTR_CustomerTypeSelect = dt_CustomerTypeSelect.NewRow()
                dTR_CustomerTypeSelect("usrcName") = dTR_CustomerTypeMain("usrcName")
                dTR_CustomerTypeSelect("usrcID") = dTR_CustomerTypeMain("usrcID")
                dt_CustomerTypeSelect.Rows.Add(dTR_CustomerTypeSelect)
                dt_CustomerTypeSelect.AcceptChanges()
            Next
            dt_CustomerTypeMain.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRemove_ALL_Custtypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_ALL_Custtypeto.Click
        Try
            Dim dTR_CustomerTypeMain As DataRow
            ' Every picked customer type returns to Main, appended after the types still there.
            For Each dTR_CustomerTypeSelect As DataRow In dt_CustomerTypeSelect.Rows
                dTR_CustomerTypeMain = dt_CustomerTypeMain.NewRow()
                dTR_CustomerTypeMain("usrcName") = dTR_CustomerTypeSelect("usrcName")
                dTR_CustomerTypeMain("usrcID") = dTR_CustomerTypeSelect("usrcID")
                dt_CustomerTypeMain.Rows.Add(dTR_CustomerTypeMain)
                dt_CustomerTypeMain.AcceptChanges()
            Next
            dt_CustomerTypeSelect.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnAddRegionTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRegionTo.Click
        ' Regions use the same single-item move; name and ID are taken from the From list before
        ' the Main row is deleted.
        Dim dr_CustomerRegionTempSelect As DataRow = dt_CustomerRegionSelect.NewRow()
        Try
            If lstboxRegionFrom.Items.Count > 0 Then
                dr_CustomerRegionTempSelect("usrcName") = lstboxRegionFrom.Text
                dr_CustomerRegionTempSelect("usrcID") = lstboxRegionFrom.SelectedValue
                dt_CustomerRegionMain.Rows(lstboxRegionFrom.SelectedIndex).Delete()
                dt_CustomerRegionMain.AcceptChanges()
                dt_CustomerRegionSelect.Rows.Add(dr_CustomerRegionTempSelect)
                dt_CustomerRegionSelect.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub btnRemoveRegionTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveRegionTo.Click
        ' Returns the selected region to the end of Main; with no selection, Rows(-1) throws and
        ' the catch reports it.
        Dim dr_CustomerRegionTempMain As DataRow = dt_CustomerRegionMain.NewRow()
        Try
            If lstboxRegionTo.Items.Count > 0 Then
                dr_CustomerRegionTempMain("usrcName") = lstboxRegionTo.Text
                dr_CustomerRegionTempMain("usrcID") = lstboxRegionTo.SelectedValue
                dt_CustomerRegionSelect.Rows(lstboxRegionTo.SelectedIndex).Delete()
                dt_CustomerRegionSelect.AcceptChanges()
                dt_CustomerRegionMain.Rows.Add(dr_CustomerRegionTempMain)
                dt_CustomerRegionMain.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnAdd_ALL_RegionTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd_ALL_RegionTo.Click
        Try
            Dim dTR_CustomerRegionSelect As DataRow
            ' Copies every unpicked region into Select, then clears Main; an empty Main leaves
            ' both tables as they were.
            For Each dTR_CustomerRegionMain As DataRow In dt_CustomerRegionMain.Rows
                dTR_CustomerRegionSelect = dt_CustomerRegionSelect.NewRow()
                dTR_CustomerRegionSelect("usrcName") = dTR_CustomerRegionMain("usrcName")
                dTR_CustomerRegionSelect("usrcID") = dTR_CustomerRegionMain("usrcID")
                dt_CustomerRegionSelect.Rows.Add(dTR_CustomerRegionSelect)
                dt_CustomerRegionSelect.AcceptChanges()
            Next
            dt_CustomerRegionMain.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRemove_ALL_RegionTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_ALL_RegionTo.Click
        Try
            Dim dTR_CustomerRegionMain As DataRow
            ' Copies every picked region back into Main, then clears Select, so nothing is listed
            ' as picked afterwards.
            For Each dTR_CustomerRegionSelect As DataRow In dt_CustomerRegionSelect.Rows
                dTR_CustomerRegionMain = dt_CustomerRegionMain.NewRow()
                dTR_CustomerRegionMain("usrcName") = dTR_CustomerRegionSelect("usrcName")
                dTR_CustomerRegionMain("usrcID") = dTR_CustomerRegionSelect("usrcID")
                dt_CustomerRegionMain.Rows.Add(dTR_CustomerRegionMain)
                dt_CustomerRegionMain.AcceptChanges()
            Next
            dt_CustomerRegionSelect.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
