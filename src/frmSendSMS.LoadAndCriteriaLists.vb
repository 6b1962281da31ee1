' Runs the first steps of a wizard-style SMS form. On load it fills the criteria lists, hides the
' tab strip and detaches every step page; the Next and Previous buttons then swap one page in and
' out at position 1 of the tab control. Enquiry type, source, customer type and region each use a
' pair of DataTables with usrcName and usrcID columns: a Main table of unchosen items and a Select
' table of chosen ones. The add and remove buttons move rows between each pair, one at a time or
' all at once, and the single moves index a table by its list box's SelectedIndex, so each table's
' row order must match its list box. The text page counts the message against 160 characters.
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class frmSendSMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the form reference held in ObjectForm when this form closes, so that shared field no
    ''' longer points at the closing form.
    ''' </summary>
    Private Sub frmSendSMS_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.ObjFrmSendSms = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' An error at any step of the set-up is shown in a message box, and the remaining steps are
    ''' skipped.
    ''' </summary>
    Private Sub frmSendSMS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Shifting the tab control 5 pixels left and 40 up puts its header strip outside the
            ' visible area, so pages change only through the wizard buttons.
            tabcontrolSms.Location = New Point(-5, -40)
            ' For license types other than 0 and 4, neither date picker can go beyond one year
            ' after the license expiry; for 0 and 4 the maximum is left unchanged.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                Me.dtpFromDt.MaxDate = DateAdd(DateInterval.Year, 1, CType(og_License.ExpiryDate, Date))
                Me.dtpToDate.MaxDate = DateAdd(DateInterval.Year, 1, CType(og_License.ExpiryDate, Date))
            End If
            Me.Icon = My.Resources.GalbetiaLogo
            ' The criteria lists are loaded before the step pages are detached below.
            wp_FillCustomerType()
            wp_FillCustomerRegion()
            wp_FillSourceofEnquiry()
            wp_FillTypeofEnquiry()
            wp_FillProduct()

            ' Every step page is taken out, so the wizard opens on the page that remains; the
            ' navigation handlers put them back one at a time.
            tabcontrolSms.TabPages.Remove(tabpageEnqiryDetails)
            tabcontrolSms.TabPages.Remove(tabpageCustomerDetails)
            tabcontrolSms.TabPages.Remove(tabpageProductDetails)
            tabcontrolSms.TabPages.Remove(tabpageSMSCustList)
            tabcontrolSms.TabPages.Remove(tabpageTypeText)
            tabcontrolSms.TabPages.Remove(tabpageSMS)
            ' The opening page has no title, the same state btnEnquiryPrevious restores when
            ' returning to it.
            lblTitle.Text = ""
            ' Both date pickers start unticked.
            Me.dtpFromDt.Checked = False
            Me.dtpToDate.Checked = False

            ' All five All boxes start ticked, one for each criteria list filled above.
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
    Private Sub tabcontrolSms_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles tabcontrolSms.ControlRemoved
        Dim li_Index As Integer = tabcontrolSms.SelectedIndex
        ' Setting -1 first makes the next assignment a real change of index, so the control
        ' handles the selection again even though the index ends up the same.
        tabcontrolSms.SelectedIndex = -1
        tabcontrolSms.SelectedIndex = li_Index
    End Sub

    ''' <summary>
    ''' Leaving the message box always passes focus to the Next button of the text page.
    ''' </summary>
    Private Sub txtSMSContain_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSMSContain.LostFocus
        Me.btnTypetxtNext.Focus()
    End Sub

    Private Sub txtSMSContain_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSMSContain.TextChanged
        Try
            ' The count is only shown, not enforced: a 25-character message reads 25/160, and a
            ' 200-character one reads 200/160.
            Me.lblCount.Text = Len(txtSMSContain.Text) & "/160"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnEnquiryPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnquiryPrevious.Click
        Try
            ' Going back to the intro page uses the same position-1 swap as the Next buttons, with
            ' the intro page taking the enquiry page's place.
            tabcontrolSms.TabPages.Insert(1, tabpageIntro)
            tabcontrolSms.TabPages.Remove(tabpageEnqiryDetails)
            lblTitle.Text = ""
            ' Returning to the intro sets the form and title background to RGB 148, 52, 109; none
            ' of the other handlers here change the colour.
            Me.BackColor = Color.FromArgb(148, 52, 109)
            lblTitle.BackColor = Color.FromArgb(148, 52, 109)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form directly, which raises the Closing handler above; the Close buttons on the
    ''' customer and product pages go through wp_Exit instead.
    ''' </summary>
    Private Sub btnEnquiryClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnquiryClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub btnEnquiryNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnquiryNext.Click
        Try
            ' The current page sits at position 1. The next page is inserted there, which pushes
            ' the enquiry page to position 2, and then that page is removed. Position 0 is never
            ' touched by these swaps.
            tabcontrolSms.TabPages.Insert(1, tabpageCustomerDetails)
            tabcontrolSms.TabPages.Remove(tabpageEnqiryDetails)
            lblTitle.Text = "Customer Details"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Moves every unchosen enquiry type into the chosen list. Each Main row is copied into a new
    ''' Select row, and the Main table is emptied once, after the loop, so the collection being
    ''' walked is not changed during the For Each.
    ''' </summary>
    Private Sub btnAddALLTotypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddALLTotypeto.Click
        Try
            Dim dr As DataRow
            Dim drglyph As DataRow
            For Each drglyph In dt_EnquiryTypeMain.Rows
                dr = dt_EnquiryTypeSelect.NewRow
                dr("usrcName") = drglyph("usrcName")
                dr("usrcID") = drglyph("usrcID")
                dt_EnquiryTypeSelect.Rows.Add(dr)
                ' Committing after each add leaves every copied row in the Unchanged state.
                dt_EnquiryTypeSelect.AcceptChanges()
            Next
            dt_EnquiryTypeMain.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected enquiry type to the chosen list. The new row takes the list box's
    ''' displayed text and selected value, and the Main row at the same SelectedIndex is deleted.
    ''' </summary>
    Private Sub btnAddTotypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTotypeto.Click
        Dim dr As DataRow
        dr = dt_EnquiryTypeSelect.NewRow

        Try
            ' With an empty list nothing moves, and the detached row created above is simply
            ' dropped.
            If lstboxTypeFrom.Items.Count > 0 Then
                dr("usrcName") = lstboxTypeFrom.Text
                dr("usrcID") = lstboxTypeFrom.SelectedValue
                dt_EnquiryTypeMain.Rows(lstboxTypeFrom.SelectedIndex).Delete()
                ' Delete only marks the row. AcceptChanges removes it from Rows, so later row
                ' indexes still line up with the list box positions; without it the marked row
                ' would stay in Rows and shift every index after it.
                dt_EnquiryTypeMain.AcceptChanges()
                dt_EnquiryTypeSelect.Rows.Add(dr)
                dt_EnquiryTypeSelect.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub

    ''' <summary>
    ''' Returns every chosen enquiry type to the unchosen list, in the same way as the add-all
    ''' handler. Because rows are appended, returned items land at the end of the Main table rather
    ''' than in their first order.
    ''' </summary>
    Private Sub btnRemove_ALL_Fromtypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_ALL_Fromtypeto.Click
        Try
            Dim dr As DataRow
            Dim drglyph As DataRow
            For Each drglyph In dt_EnquiryTypeSelect.Rows
                dr = dt_EnquiryTypeMain.NewRow
                dr("usrcName") = drglyph("usrcName")
                dr("usrcID") = drglyph("usrcID")
                dt_EnquiryTypeMain.Rows.Add(dr)
                dt_EnquiryTypeMain.AcceptChanges()
            Next
            dt_EnquiryTypeSelect.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' This is the reverse of the single add: the Select row at the chosen list's SelectedIndex is
    ''' deleted and committed, and a Main row with its text and value is appended.
    ''' </summary>
    Private Sub btnRemove_Fromtypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_Fromtypeto.Click
        Dim dr As DataRow
        dr = dt_EnquiryTypeMain.NewRow
        Try
            If lstboxTypeTo.Items.Count > 0 Then
                dr("usrcName") = lstboxTypeTo.Text
                dr("usrcID") = lstboxTypeTo.SelectedValue
                dt_EnquiryTypeSelect.Rows(lstboxTypeTo.SelectedIndex).Delete()
                dt_EnquiryTypeSelect.AcceptChanges()
                dt_EnquiryTypeMain.Rows.Add(dr)
                dt_EnquiryTypeMain.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' This is the same single-item move for sources. For example, with the third source selected,
    ''' SelectedIndex 2 deletes dt_SourceMain row 2 and appends a dt_SourceSelect row with that name
    ''' and ID.
    ''' </summary>
    Private Sub btnAddToSourceto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToSourceto.Click
        Dim dr As DataRow
        dr = dt_SourceSelect.NewRow
        Try
            If lstboxSourceFrom.Items.Count > 0 Then
                dr("usrcName") = lstboxSourceFrom.Text
                dr("usrcID") = lstboxSourceFrom.SelectedValue
                dt_SourceMain.Rows(lstboxSourceFrom.SelectedIndex).Delete()
                dt_SourceMain.AcceptChanges()
                dt_SourceSelect.Rows.Add(dr)
                dt_SourceSelect.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Copies every unchosen source into dt_SourceSelect, then empties dt_SourceMain once the loop
    ''' is done.
    ''' </summary>
    Private Sub btnAdd_ALLToSourceto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd_ALLToSourceto.Click
        Try
            Dim dr As DataRow
            Dim drglyph As DataRow
            For Each drglyph In dt_SourceMain.Rows
                dr = dt_SourceSelect.NewRow
                dr("usrcName") = drglyph("usrcName")
                dr("usrcID") = drglyph("usrcID")
                dt_SourceSelect.Rows.Add(dr)
                dt_SourceSelect.AcceptChanges()
            Next
            dt_SourceMain.Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected chosen source back to the unchosen list, removing the row at the list's
    ''' SelectedIndex and appending it to the end of dt_SourceMain.
    ''' </summary>
    Private Sub btnRemoveFromSourceto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFromSourceto.Click
        Dim dr As DataRow
        dr = dt_SourceMain.NewRow

        Try
            If lstboxSourceTo.Items.Count > 0 Then
                dr("usrcName") = lstboxSourceTo.Text
                dr("usrcID") = lstboxSourceTo.SelectedValue
                dt_SourceSelect.Rows(lstboxSourceTo.SelectedIndex).Delete()
                dt_SourceSelect.AcceptChanges()
                dt_SourceMain.Rows.Add(dr)
                dt_SourceMain.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Returns every chosen source to dt_SourceMain, then empties dt_SourceSelect.
    ''' </summary>
    Private Sub btnRemove_ALL_FromSourceto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_ALL_FromSourceto.Click
        Try
            Dim dr As DataRow
            Dim drglyph As DataRow
            For Each drglyph In dt_SourceSelect.Rows
                dr = dt_SourceMain.NewRow
                dr("usrcName") = drglyph("usrcName")
                dr("usrcID") = drglyph("usrcID")
                dt_SourceMain.Rows.Add(dr)
                dt_SourceMain.AcceptChanges()
            Next
            dt_SourceSelect.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Steps back from customer details to enquiry details, using the position-1 swap.
    ''' </summary>
    Private Sub btnCustPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustPrevious.Click
        Try
            tabcontrolSms.TabPages.Insert(1, tabpageEnqiryDetails)
            tabcontrolSms.TabPages.Remove(tabpageCustomerDetails)
            lblTitle.Text = "Enquiry Details"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Steps forward from customer details to product details.
    ''' </summary>
    Private Sub btnCustNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustNext.Click
        Try
            tabcontrolSms.TabPages.Insert(1, tabpageProductDetails)
            tabcontrolSms.TabPages.Remove(tabpageCustomerDetails)
            lblTitle.Text = "Product Details"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Closing is handed to wp_Exit; any error it raises is shown in a message box.
    ''' </summary>
    Private Sub btnCustclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustclose.Click
        Try
            wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected customer type to the chosen list, again relying on the list box and
    ''' dt_CustomerTypeMain sharing row order.
    ''' </summary>
    Private Sub btnAddCusttypeTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCusttypeTo.Click
        Dim dr As DataRow
        dr = dt_CustomerTypeSelect.NewRow
        Try
            If lstboxCustTypeFrom.Items.Count > 0 Then
                dr("usrcName") = lstboxCustTypeFrom.Text
                dr("usrcID") = lstboxCustTypeFrom.SelectedValue
                dt_CustomerTypeMain.Rows(lstboxCustTypeFrom.SelectedIndex).Delete()
                dt_CustomerTypeMain.AcceptChanges()
                dt_CustomerTypeSelect.Rows.Add(dr)
                dt_CustomerTypeSelect.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Copies every unchosen customer type into dt_CustomerTypeSelect, then clears
    ''' dt_CustomerTypeMain after the loop.
    ''' </summary>
    Private Sub btnAdd_All_CusttypeTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd_All_CusttypeTo.Click
        Try
            Dim dr As DataRow
            Dim drglyph As DataRow
            For Each drglyph In dt_CustomerTypeMain.Rows
                dr = dt_CustomerTypeSelect.NewRow
                dr("usrcName") = drglyph("usrcName")
                dr("usrcID") = drglyph("usrcID")
                dt_CustomerTypeSelect.Rows.Add(dr)
                dt_CustomerTypeSelect.AcceptChanges()
            Next
            dt_CustomerTypeMain.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Moves one chosen customer type back to the unchosen list, appending it to the end of
    ''' dt_CustomerTypeMain.
    ''' </summary>
    Private Sub btnRemoveCusttypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCusttypeto.Click

        Dim dr As DataRow
        dr = dt_CustomerTypeMain.NewRow

        Try
            If lstboxCustTypeTo.Items.Count > 0 Then
                dr("usrcName") = lstboxCustTypeTo.Text
                dr("usrcID") = lstboxCustTypeTo.SelectedValue
                dt_CustomerTypeSelect.Rows(lstboxCustTypeTo.SelectedIndex).Delete()
                dt_CustomerTypeSelect.AcceptChanges()
                dt_CustomerTypeMain.Rows.Add(dr)
                dt_CustomerTypeMain.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Returns all chosen customer types to dt_CustomerTypeMain, then empties
    ''' dt_CustomerTypeSelect.
    ''' </summary>
    Private Sub btnRemove_ALL_Custtypeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_ALL_Custtypeto.Click
        Try
            Dim dr As DataRow
            Dim drglyph As DataRow
            For Each drglyph In dt_CustomerTypeSelect.Rows
                dr = dt_CustomerTypeMain.NewRow
                dr("usrcName") = drglyph("usrcName")
                dr("usrcID") = drglyph("usrcID")
                dt_CustomerTypeMain.Rows.Add(dr)
                dt_CustomerTypeMain.AcceptChanges()
            Next
            dt_CustomerTypeSelect.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected region to the chosen list. If the list has items but none is selected,
    ''' indexing the table fails and the error is shown in a message box.
    ''' </summary>
    Private Sub btnAddRegionTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRegionTo.Click
        Dim dr As DataRow
        dr = dt_CustomerRegionSelect.NewRow
        Try
            If lstboxRegionFrom.Items.Count > 0 Then
                dr("usrcName") = lstboxRegionFrom.Text
                dr("usrcID") = lstboxRegionFrom.SelectedValue
                dt_CustomerRegionMain.Rows(lstboxRegionFrom.SelectedIndex).Delete()
                dt_CustomerRegionMain.AcceptChanges()
                dt_CustomerRegionSelect.Rows.Add(dr)
                dt_CustomerRegionSelect.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Copies every unchosen region into dt_CustomerRegionSelect, then clears
    ''' dt_CustomerRegionMain.
    ''' </summary>
    Private Sub btnAdd_ALL_RegionTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd_ALL_RegionTo.Click
        Try
            Dim dr As DataRow
            Dim drglyph As DataRow
            For Each drglyph In dt_CustomerRegionMain.Rows
                dr = dt_CustomerRegionSelect.NewRow
                dr("usrcName") = drglyph("usrcName")
                dr("usrcID") = drglyph("usrcID")
                dt_CustomerRegionSelect.Rows.Add(dr)
                dt_CustomerRegionSelect.AcceptChanges()
            Next
            dt_CustomerRegionMain.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Moves one chosen region back, appending it to the end of dt_CustomerRegionMain.
    ''' </summary>
    Private Sub btnRemoveRegionTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveRegionTo.Click
        Dim dr As DataRow
        dr = dt_CustomerRegionMain.NewRow

        Try
            If lstboxRegionTo.Items.Count > 0 Then
                dr("usrcName") = lstboxRegionTo.Text
                dr("usrcID") = lstboxRegionTo.SelectedValue
                dt_CustomerRegionSelect.Rows(lstboxRegionTo.SelectedIndex).Delete()
                dt_CustomerRegionSelect.AcceptChanges()
                dt_CustomerRegionMain.Rows.Add(dr)
                dt_CustomerRegionMain.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Returns all chosen regions to dt_CustomerRegionMain, then empties dt_CustomerRegionSelect.
    ''' </summary>
    Private Sub btnRemove_ALL_RegionTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_ALL_RegionTo.Click
        Try
            Dim dr As DataRow
            Dim drglyph As DataRow
            For Each drglyph In dt_CustomerRegionSelect.Rows
                dr = dt_CustomerRegionMain.NewRow
                dr("usrcName") = drglyph("usrcName")
                dr("usrcID") = drglyph("usrcID")
                dt_CustomerRegionMain.Rows.Add(dr)
                dt_CustomerRegionMain.AcceptChanges()
            Next
            dt_CustomerRegionSelect.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the SMS text page and sets the counter at once, because TextChanged fires only when
    ''' the text changes. Text kept from an earlier visit would otherwise show a stale count.
    ''' </summary>
    Private Sub btnProdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdNext.Click
        Try
            tabcontrolSms.TabPages.Insert(1, tabpageTypeText)
            tabcontrolSms.TabPages.Remove(tabpageProductDetails)
            lblTitle.Text = "SMS Text"
            ' For example, 40 characters already typed give 40/160, and an empty box gives 0/160.
            If txtSMSContain.TextLength > 0 Then
                Me.lblCount.Text = Len(txtSMSContain.Text) & "/160"
            Else
                Me.lblCount.Text = "0/160"
            End If
            ' Focus goes to the message box so typing can start straight away.
            txtSMSContain.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Steps back from product details to customer details.
    ''' </summary>
    Private Sub btnProdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdPrevious.Click
        Try
            tabcontrolSms.TabPages.Insert(1, tabpageCustomerDetails)
            tabcontrolSms.TabPages.Remove(tabpageProductDetails)
            lblTitle.Text = "Customer Details"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Closes through wp_Exit, like the customer page's Close button.
    ''' </summary>
    Private Sub btnProdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdClose.Click
        Try
            wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
