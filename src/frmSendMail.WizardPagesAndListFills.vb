' Drives a multi-page mail wizard inside tabcontrolMail. Each Previous or Next handler inserts the
' target page at index 1, removes the page being left, and sets lblTitle to match. The
' customer-criteria and product pages each bind a pair of list boxes to two DataTables. The
' wp_Fill procedures load the "available" table from the database and add a "*Not Defined*" row
' with ID 0; the "selected" table starts empty with the same columns. The Mail Text page's Next
' validates the input and, when ws_Flag is True, builds the customer grid through a fixed sequence
' of wp_ calls. Finish switches to the final page and calls wp_SendMail.
Partial Public Class frmSendMail
    Inherits System.Windows.Forms.Form

#Region "Button Event"

#Region "Mail Criteria "
    ''' <summary>
    ''' Inserting before removing means the enquiry page is already in place at index 1 when the
    ''' customer page is taken out, so the tab count is unchanged after the swap.
    ''' </summary>
    Private Sub btnCustPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustPrevious.Click
        Try
            tabcontrolMail.TabPages.Insert(1, tabpageEnqiryDetails)
            tabcontrolMail.TabPages.Remove(tabpageCustomerDetails)
            lblTitle.Text = "Enquiry Details"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same swap pattern as the Previous button, moving forward to the product page instead.
    ''' </summary>
    Private Sub btnCustNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustNext.Click
        Try
            tabcontrolMail.TabPages.Insert(1, tabpageProductDetails)
            tabcontrolMail.TabPages.Remove(tabpageCustomerDetails)
            lblTitle.Text = "Product Details"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' All Close buttons on every page route through wp_Exit, so closing behaviour lives in one
    ''' place.
    ''' </summary>
    Private Sub btnCustclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustclose.Click
        Try
            wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Product Details"
    ''' <summary>
    ''' Moves the highlighted product from lstProductFrom to lstProductTo. The new row is created
    ''' from dt_ProductListSelect so it carries that table's ProdName and ProdID columns.
    ''' </summary>
    Private Sub btnAddProductTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProductTo.Click

        Dim dr As DataRow = dt_ProductListSelect.NewRow

        Try
            ' An empty source list does nothing. A list with items but no selection gives
            ' SelectedIndex -1, which makes Rows(-1) throw, and the Catch shows that error.
            If lstProductFrom.Items.Count > 0 Then
                ' Name and ID are read from the list before the delete, because deleting the bound
                ' row shifts the list's current item and would change Text and SelectedValue.
                dr("ProdName") = lstProductFrom.Text
                dr("ProdID") = lstProductFrom.SelectedValue
                ' The row is found by list position, which relies on the list showing
                ' dt_ProductListMain rows in table order. For example, with A, B, C shown and B
                ' selected, index 1 deletes Rows(1).
                dt_ProductListMain.Rows(lstProductFrom.SelectedIndex).Delete()
                ' AcceptChanges physically removes the row marked Deleted. Without it, the row
                ' would stay in Rows and later SelectedIndex values would no longer line up with
                ' row positions.
                dt_ProductListMain.AcceptChanges()
                dt_ProductListSelect.Rows.Add(dr)
                dt_ProductListSelect.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of btnAddProductTo_Click: returns the highlighted selected product to the available
    ''' table, using the same index-alignment rules.
    ''' </summary>
    Private Sub btnRemoveProductTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveProductTo.Click
        Dim dr As DataRow = dt_ProductListMain.NewRow
        Try
            If lstProductTo.Items.Count > 0 Then
                dr("ProdName") = lstProductTo.Text
                dr("ProdID") = lstProductTo.SelectedValue
                dt_ProductListSelect.Rows(lstProductTo.SelectedIndex).Delete()
                dt_ProductListSelect.AcceptChanges()
                dt_ProductListMain.Rows.Add(dr)
                dt_ProductListMain.AcceptChanges()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Copies every available product, including the "*Not Defined*" row, into the selected table
    ''' and then empties the source.
    ''' </summary>
    Private Sub btnAdd_ALL_ProductTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd_ALL_ProductTo.Click
        Try
            Dim drSelect As DataRow
            For Each drAll As DataRow In dt_ProductListMain.Rows
                drSelect = dt_ProductListSelect.NewRow
                drSelect("ProdName") = drAll("ProdName")
                drSelect("ProdID") = drAll("ProdID")
                dt_ProductListSelect.Rows.Add(drSelect)
                dt_ProductListSelect.AcceptChanges()
            Next
            ' Clear runs only after the loop, since changing dt_ProductListMain.Rows while For
            ' Each is enumerating it would throw.
            dt_ProductListMain.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Reverse of the add-all handler: every selected row is copied back to dt_ProductListMain,
    ''' then the selected table is cleared after the loop ends.
    ''' </summary>
    Private Sub btnRemove_ALL_ProductTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_ALL_ProductTo.Click
        Try
            Dim drProd As DataRow
            For Each drSelect As DataRow In dt_ProductListSelect.Rows
                drProd = dt_ProductListMain.NewRow
                drProd("ProdName") = drSelect("ProdName")
                drProd("ProdID") = drSelect("ProdID")
                dt_ProductListMain.Rows.Add(drProd)
                dt_ProductListMain.AcceptChanges()
            Next
            dt_ProductListSelect.Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Steps back from products to the customer page.
    ''' </summary>
    Private Sub btnProdPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdPrevious.Click
        Try
            tabcontrolMail.TabPages.Insert(1, tabpageCustomerDetails)
            tabcontrolMail.TabPages.Remove(tabpageProductDetails)
            lblTitle.Text = "Customer Details"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Steps forward from products to the Mail Text page.
    ''' </summary>
    Private Sub btnProdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdNext.Click
        Try
            tabcontrolMail.TabPages.Insert(1, tabpageTypeText)
            tabcontrolMail.TabPages.Remove(tabpageProductDetails)
            lblTitle.Text = "Mail Text"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnProdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdClose.Click
        Try
            wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Type of Text"

    ''' <summary>
    ''' Steps back to the product page. The title text here differs from the "Product Details" title
    ''' set when arriving from the customer page.
    ''' </summary>
    Private Sub btnTypetxtPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTypetxtPrevious.Click
        Try
            tabcontrolMail.TabPages.Insert(1, tabpageProductDetails)
            tabcontrolMail.TabPages.Remove(tabpageTypeText)
            lblTitle.Text = "Product List"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Leaving Mail Text goes through validation. ws_Flag is read right after wf_Isvalid, and the
    ''' page changes only when it is True. Otherwise the user stays on this page.
    ''' </summary>
    Private Sub btnTypetxtNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTypetxtNext.Click
        Try
            wf_Isvalid()
            If ws_Flag = True Then
                tabcontrolMail.TabPages.Insert(1, tabpageMailCustList)
                tabcontrolMail.TabPages.Remove(tabpageTypeText)
                lblTitle.Text = "Mail Customer List"
                ' These five calls run in this fixed order to prepare, style, fill and
                ' post-process the customer grid before it is counted.
                wp_SetFilterCondition()
                wp_DataTable()
                wp_AddtableStylesForCustomerList()
                wp_FillCustomerGrid()
                wp_SplitEmailID()
                ' The total is read after the grid is filled, so for example 12 grid rows shows
                ' "Total :12 Mail(s)".
                lblTotal.Text = "Total :" & grdCustomerList.Rows.Count & " Mail(s)"
                '----Remove Errorprovider on Text Box----'
                errProvider.SetError(Me.txtMsgText, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnTypetxtClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTypetxtClose.Click
        Try
            wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Plain-text mode disables the HTML file controls and clears both the path and the message.
    ''' Any HTML content loaded earlier is therefore dropped rather than left editable.
    ''' </summary>
    Private Sub rdbtnText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbtnText.CheckedChanged
        Try
            If rdbtnText.Checked = True Then
                txtHtmlFilePath.Enabled = False
                btnHTMLFileBrowse.Enabled = False
                txtHtmlFilePath.Text = ""
                txtMsgText.Text = ""
                txtMsgText.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' HTML mode enables the file controls and clears the message. txtMsgText is left as it is, and
    ''' its content is expected to come from a file chosen with btnHTMLFileBrowse.
    ''' </summary>
    Private Sub rdbtnHTML_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbtnHTML.CheckedChanged
        Try
            If rdbtnHTML.Checked = True Then
                txtHtmlFilePath.Enabled = True
                btnHTMLFileBrowse.Enabled = True
                txtMsgText.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The wait cursor is reset after End Try, so it is restored even when an exception has been
    ''' caught and shown.
    ''' </summary>
    Private Sub btnHTMLFileBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHTMLFileBrowse.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ofd_FileBrowse As New OpenFileDialog
            ' Clears any earlier validation error on the message box before a new HTML file is
            ' chosen.
            errProvider.SetError(Me.txtMsgText, "")
            ofd_FileBrowse.Filter = "HTML Files|*.html;*.htm"
            ' The dialog result is not checked. A cancel leaves FileName empty, and the If below
            ' then skips loading.
            ofd_FileBrowse.ShowDialog()
            If ofd_FileBrowse.FileName <> "" Then
                txtHtmlFilePath.Text = ofd_FileBrowse.FileName.ToString
                ' The chosen path is passed to wp_ReadHTML_File only after it has been shown in
                ' txtHtmlFilePath.
                wp_ReadHTML_File(txtHtmlFilePath.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Stores only the attachment path in txtAttachFileBrowse. Any file type is allowed, and
    ''' cancelling leaves the previous path untouched.
    ''' </summary>
    Private Sub btnAttachBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAttachBrowse.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ofd_FileBrowse As New OpenFileDialog
            ofd_FileBrowse.Filter = "All files(*.*)|*.*"
            ofd_FileBrowse.ShowDialog()
            If ofd_FileBrowse.FileName <> "" Then
                Me.txtAttachFileBrowse.Text = ofd_FileBrowse.FileName.ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Mail Customer List"

    ''' <summary>
    ''' Returns from the customer list to Mail Text. The grid built on the way forward is rebuilt
    ''' when Next is pressed again.
    ''' </summary>
    Private Sub btnSMSPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMailPrevious.Click
        Try
            tabcontrolMail.TabPages.Insert(1, tabpageTypeText)
            tabcontrolMail.TabPages.Remove(tabpageMailCustList)
            lblTitle.Text = "Mail Text"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Finish proceeds only if dt_CustomerGrid has at least one row. With zero rows, an information
    ''' box is shown and the wizard stays on the list page.
    ''' </summary>
    Private Sub btnSMSFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMailFinish.Click
        Try
            If dt_CustomerGrid.Rows.Count > 0 Then
                tabcontrolMail.TabPages.Insert(1, tabpageMail)
                tabcontrolMail.TabPages.Remove(tabpageMailCustList)
                lblTitle.Text = "Mail"
                wp_AddTableStylesForFinalCustomerList()
                ' DoEvents lets the page switch and new grid styles paint before wp_SendMail runs
                ' on the UI thread.
                System.Windows.Forms.Application.DoEvents()
                wp_SendMail()
            Else
                MsgBox("No data available.", MsgBoxStyle.Information, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSMSClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMailClose.Click
        Try
            wp_Exit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' After wp_RemoveCustomerGrid drops entries, the total label is recomputed from the grid's
    ''' current row count.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            wp_RemoveCustomerGrid()
            lblTotal.Text = "Total :" & grdCustomerList.Rows.Count & " Mail(s)"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Mail Sent"

    ''' <summary>
    ''' Going back clears the three result counters, so they are not left showing when this page is
    ''' reached again.
    ''' </summary>
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Try
            tabcontrolMail.TabPages.Insert(1, tabpageMailCustList)
            tabcontrolMail.TabPages.Remove(tabpageMail)
            lblTitle.Text = "Mail Customer List"
            lblGtotalCount.Text = ""
            lblSuccessCount.Text = ""
            lblFailCount.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSendMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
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

#End Region

#Region "Procedure"

#Region "Mail Criteria Page"

    ''' <summary>
    ''' Loads enquiry types into lstboxTypeFrom and prepares an empty lstboxTypeTo. Unlike the other
    ''' fill procedures, this query has no ORDER BY.
    ''' </summary>
    Private Sub wp_FillTypeofEnquiry()
        Try
            Dim sqlstmnt As String
            ' The filter is built by concatenating the enumUser.EnquiryType value and the value
            ' ClsValueParser.BooleanValue returns for True.
            sqlstmnt = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID = " & enumUser.EnquiryType & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            clsDataStore.Access.FillStatement(sqlstmnt, dt_EnquiryTypeMain)

            ' The DataSource is bound before the "*Not Defined*" row is added. Because the list
            ' follows the table, the extra row still appears, as the last entry.
            lstboxTypeFrom.DataSource = dt_EnquiryTypeMain
            Dim drNotDefined As DataRow = dt_EnquiryTypeMain.NewRow
            drNotDefined("usrcName") = "*Not Defined*"
            drNotDefined("usrcID") = 0
            dt_EnquiryTypeMain.Rows.Add(drNotDefined)
            lstboxTypeFrom.DisplayMember = "usrcName"
            lstboxTypeFrom.ValueMember = "usrcID"

            ' "1 <> 1" is never true, so this returns no rows but gives dt_EnquiryTypeSelect the
            ' usrcID and usrcName columns needed to receive moved items.
            sqlstmnt = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID=" & enumUser.EnquiryType & " AND 1 <> 1"
            clsDataStore.Access.FillStatement(sqlstmnt, dt_EnquiryTypeSelect)

            lstboxTypeTo.DataSource = dt_EnquiryTypeSelect
            lstboxTypeTo.DisplayMember = "usrcName"
            lstboxTypeTo.ValueMember = "usrcID"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same two-table pattern as wp_FillTypeofEnquiry, for enquiry sources. The rows are ordered by
    ''' name, and "*Not Defined*" is appended after the sorted rows.
    ''' </summary>
    Private Sub wp_FillSourceofEnquiry()
        Try
            Dim sqlstmnt As String
            sqlstmnt = "SELECT usrcID, usrcName from usrChild Where usrpID =" & enumUser.Source & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
            clsDataStore.Access.FillStatement(sqlstmnt, dt_SourceMain)
            lstboxSourceFrom.DataSource = dt_SourceMain
            Dim drNotDefined As DataRow = dt_SourceMain.NewRow
            drNotDefined("usrcName") = "*Not Defined*"
            drNotDefined("usrcID") = 0
            dt_SourceMain.Rows.Add(drNotDefined)
            lstboxSourceFrom.DisplayMember = "usrcName"
            lstboxSourceFrom.ValueMember = "usrcID"


            sqlstmnt = "select usrcID, usrcName from usrChild Where usrpID =" & enumUser.Source & " AND 1 <> 1 ORDER BY usrcName ASC"
            clsDataStore.Access.FillStatement(sqlstmnt, dt_SourceSelect)

            lstboxSourceTo.DataSource = dt_SourceSelect
            lstboxSourceTo.DisplayMember = "usrcName"
            lstboxSourceTo.ValueMember = "usrcID"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for customer types. The empty second query gives dt_CustomerTypeSelect the
    ''' usrcID and usrcName columns that the selected list binds to.
    ''' </summary>
    Private Sub wp_FillCustomerType()
        Try
            Dim sqlstmt As String
            sqlstmt = "SELECT usrcID, usrcName from usrChild Where usrpID =" & enumUser.CustomerType & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
            clsDataStore.Access.FillStatement(sqlstmt, dt_CustomerTypeMain)
            lstboxCustTypeFrom.DataSource = dt_CustomerTypeMain
            Dim drNotDefined As DataRow = dt_CustomerTypeMain.NewRow
            drNotDefined("usrcName") = "*Not Defined*"
            drNotDefined("usrcID") = 0
            dt_CustomerTypeMain.Rows.Add(drNotDefined)
            lstboxCustTypeFrom.DisplayMember = "usrcName"
            lstboxCustTypeFrom.ValueMember = "usrcID"

            sqlstmt = "select usrcID, usrcName from usrChild Where usrpID =" & enumUser.CustomerType & " AND 1 <> 1 ORDER BY usrcName ASC"
            clsDataStore.Access.FillStatement(sqlstmt, dt_CustomerTypeSelect)

            lstboxCustTypeTo.DataSource = dt_CustomerTypeSelect
            lstboxCustTypeTo.DisplayMember = "usrcName"
            lstboxCustTypeTo.ValueMember = "usrcID"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for customer regions, filtered by enumUser.CustomerRegion and ordered by name.
    ''' </summary>
    Private Sub wp_FillCustomerRegion()
        Try
            Dim sqlstmt As String

            sqlstmt = " SELECT usrcID,usrcName FROM usrChild WHERE usrpID =" & enumUser.CustomerRegion & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName"
            clsDataStore.Access.FillStatement(sqlstmt, dt_CustomerRegionMain)
            lstboxRegionFrom.DataSource = dt_CustomerRegionMain
            Dim drNotDefined As DataRow = dt_CustomerRegionMain.NewRow
            drNotDefined("usrcName") = "*Not Defined*"
            drNotDefined("usrcID") = 0
            dt_CustomerRegionMain.Rows.Add(drNotDefined)
            lstboxRegionFrom.DisplayMember = "usrcName"
            lstboxRegionFrom.ValueMember = "usrcID"

            sqlstmt = " SELECT usrcID,usrcName FROM usrChild WHERE usrpID =" & enumUser.CustomerRegion & " AND 1 <> 1 ORDER BY usrcName"
            clsDataStore.Access.FillStatement(sqlstmt, dt_CustomerRegionSelect)
            lstboxRegionTo.DataSource = dt_CustomerRegionSelect
            lstboxRegionTo.DisplayMember = "usrcName"
            lstboxRegionTo.ValueMember = "usrcID"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Product Details"

    ''' <summary>
    ''' Fills the product pair used by the four product move handlers. Those handlers need the
    ''' ProdName and ProdID columns created here in both tables.
    ''' </summary>
    Private Sub wp_FillProduct()
        Try
            Dim sqlstmt As String
            sqlstmt = " SELECT ProdID, ProdName FROM Product WHERE ProdIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY ProdName"
            clsDataStore.Access.FillStatement(sqlstmt, dt_ProductListMain)
            lstProductFrom.DataSource = dt_ProductListMain
            ' The "*Not Defined*" product with ProdID 0 is a normal row, so the add and add-all
            ' buttons move it like any other product.
            Dim drNotDefined As DataRow = dt_ProductListMain.NewRow
            drNotDefined("ProdName") = "*Not Defined*"
            drNotDefined("ProdID") = 0
            dt_ProductListMain.Rows.Add(drNotDefined)
            lstProductFrom.DisplayMember = "ProdName"
            lstProductFrom.ValueMember = "ProdID"

            ' No rows are returned, but dt_ProductListSelect gets ProdID and ProdName, which
            ' NewRow in btnAddProductTo_Click relies on.
            sqlstmt = " SELECT ProdID, ProdName FROM Product WHERE 1 <> 1 ORDER BY ProdName"
            clsDataStore.Access.FillStatement(sqlstmt, dt_ProductListSelect)
            lstProductTo.DataSource = dt_ProductListSelect
            lstProductTo.DisplayMember = "ProdName"
            lstProductTo.ValueMember = "ProdID"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Shared exit path for every Close button. Me.Close raises the form's normal closing events.
    ''' </summary>
    Private Sub wp_Exit()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

End Class
