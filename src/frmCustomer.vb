''' <summary>
''' Customer master (ProfileRights modID 5). Rows of Customer: cusName, cusContactPerson,
''' cusAddress, cusTelNo, cusMobileNo, cusEmail, cusWebsite, cusType_usrcID (usrChild of usrpID 1,
''' customer type), cusRegion_usrcID (usrChild of usrpID 8, region) and cusIsActive. Opened from the
''' Org menu and from frmEnquiryCustomer's "+" through ObjectForm.ObjFrmCustomer; the enquiry screens
''' offer the active customers and copy these columns into a new enquiry.
''' </summary>
Public Class frmCustomer
    Implements IMaster

#Region "Declaration"
    ''' <summary>
    ''' 0 means the editors hold a new record; any other value is the cusID being edited.
    ''' </summary>
    Private wl_CusID As Long
    ''' <summary>
    ''' Filled by modLogin.wf_CheckModuleRights for module 5 in wp_CheckRightsOnLoad. bw_Add and
    ''' bw_Delete drive the toolbar at load and after each clear, while bw_Modify is read only when
    ''' a grid row is clicked. When gl_ProfileID is -1 none of them is read and the toolbar is left
    ''' untouched.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean

    ''' <summary>
    ''' The spaces at both ends let " ORDER BY cusName" be appended directly and let
    ''' ClsConditionBuilder use it as BaseQuery. wp_AddTableStyles and grdCustomer_CellClick both
    ''' depend on this column order, with cusID first.
    ''' </summary>
    Private Const ws_GridSQL As String = " SELECT cusID, cusName, cusContactPerson, cusMobileNo, cusEmail FROM Customer "
#End Region

#Region "Master"

    ''' <summary>
    ''' Name required and unique among customers.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        ' The ElseIf chain reports one problem at a time. The duplicate query runs only when the
        ' trimmed name is non-empty, and both failures move focus back to txtName. An exception
        ' makes the result False.
        Try
            wf_Isvalid = True

            ' Trim makes a name of only spaces count as empty, and the same trimmed text is what
            ' wp_Add, wp_Edit and wf_DuplicateName use.
            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                errProvider.SetError(txtName, "Please enter Customer Name")
                txtName.Focus()
            ElseIf wf_DuplicateName() > 0 Then
                wf_Isvalid = False
                errProvider.SetError(txtName, "Duplicate Customer Name found")
                txtName.Focus()
            Else
                errProvider.SetError(txtName, "")
            End If
        Catch Exp As Exception
            wf_Isvalid = False
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Try
            ' The ? placeholders are positional, so the ten values must stay in the order of the
            ' column list. Adding a column means adding both a placeholder and a value in the same
            ' position. The returned value lands in wl_CusID, but wp_Clear below sets it back to
            ' 0, so the editors return to the new-record state after the grid is reloaded.
            wl_CusID = clsDataStore.Access.InsertStatement(" INSERT INTO Customer(cusName, cusContactPerson, cusAddress, cusTelNo, cusMobileNo, cusEmail, cusWebsite, cusType_usrcID, cusRegion_usrcID, cusIsActive)" & _
                        " VALUES(?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", Trim(txtName.Text), Trim(txtContactPerson.Text), Trim(txtAddress.Text), _
                        Trim(txtTelNo.Text), Trim(txtMobileNo.Text), Trim(txtEmail.Text), Trim(txtWebsite.Text), _
                        wf_LookupID(cboCustType), wf_LookupID(cboRegion), ClsValueParser.BooleanValue(chkIsActive.Checked))

            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")
            wp_Fill()
            wp_Clear()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            ' The values follow the SET list in order, and wl_CusID comes last to match the WHERE
            ' placeholder. The lookup ids come from wf_LookupID, so a value that is no longer
            ' active is written back unchanged from Tag.
            clsDataStore.Access.UpdateStatement(" UPDATE Customer SET cusName = ?, cusContactPerson = ?, cusAddress = ?, cusTelNo = ?, cusMobileNo = ?, cusEmail = ?," & _
                        " cusWebsite = ?, cusType_usrcID = ?, cusRegion_usrcID = ?, cusIsActive = ? WHERE cusID = ?", Trim(txtName.Text), Trim(txtContactPerson.Text), _
                        Trim(txtAddress.Text), Trim(txtTelNo.Text), Trim(txtMobileNo.Text), Trim(txtEmail.Text), Trim(txtWebsite.Text), _
                        wf_LookupID(cboCustType), wf_LookupID(cboRegion), ClsValueParser.BooleanValue(chkIsActive.Checked), wl_CusID)

            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")
            wp_Fill()
            wp_Clear()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The caller (btnDelete_Click) has already run the usage check.
    ''' </summary>
    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Dim ll_Count As Integer
        Try
            ' The count is the number of rows removed. When it is 0, for example because the row
            ' was already gone, no message is shown and the grid and editors are not refreshed.
            ll_Count = clsDataStore.Access.DeleteStatement("DELETE FROM Customer WHERE cusID = ?", wl_CusID)
            If ll_Count > 0 Then
                MsgBox("Record Deleted Succesfully.", MsgBoxStyle.Information)
                wp_Fill()
                wp_Clear()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the grid and the two look-up lists (active values only, as the enquiry screens do).
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            ' The grid is filled before the lookups. wp_FillSearchData also restyles the
            ' regenerated columns and clears the grid selection.
            wp_FillSearchData(ws_GridSQL & " ORDER BY cusName")
            ' usrpID 1 = customer type, 8 = region (frmNewEnquiry's cboCustType and cboRegion).
            wp_FillLookup(cboCustType, 1)
            wp_FillLookup(cboRegion, 8)
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Customer As DataTable
        Try
            Cursor = Cursors.WaitCursor
            ' The record is read again by id rather than from the grid, because the grid query
            ' holds only five columns. When no row comes back, the editors stay as wp_Clear left
            ' them.
            ldt_Customer = wf_FillStatement("SELECT cusName, cusContactPerson, cusAddress, cusTelNo, cusMobileNo, cusEmail, cusWebsite, cusType_usrcID, cusRegion_usrcID, cusIsActive FROM Customer WHERE cusID = ?", wl_CusID)
            If ldt_Customer.Rows.Count > 0 Then
                With ldt_Customer.Rows(0)
                    ' IIf evaluates both branches before choosing, which is harmless here because
                    ' reading a DBNull item does not throw. CStr is applied only to the chosen
                    ' value, so a null column becomes "" rather than an error.
                    txtName.Text = CStr(IIf(IsDBNull(.Item("cusName")), "", .Item("cusName")))
                    txtContactPerson.Text = CStr(IIf(IsDBNull(.Item("cusContactPerson")), "", .Item("cusContactPerson")))
                    txtAddress.Text = CStr(IIf(IsDBNull(.Item("cusAddress")), "", .Item("cusAddress")))
                    txtTelNo.Text = CStr(IIf(IsDBNull(.Item("cusTelNo")), "", .Item("cusTelNo")))
                    txtMobileNo.Text = CStr(IIf(IsDBNull(.Item("cusMobileNo")), "", .Item("cusMobileNo")))
                    txtEmail.Text = CStr(IIf(IsDBNull(.Item("cusEmail")), "", .Item("cusEmail")))
                    txtWebsite.Text = CStr(IIf(IsDBNull(.Item("cusWebsite")), "", .Item("cusWebsite")))
                    ' The raw column value, DBNull included, goes to wp_SelectLookup, which keeps
                    ' it in Tag for Save.
                    wp_SelectLookup(cboCustType, .Item("cusType_usrcID"))
                    wp_SelectLookup(cboRegion, .Item("cusRegion_usrcID"))
                    ' A null flag shows as unchecked, whereas wp_Clear checks the box for a new
                    ' record.
                    If .IsNull("cusIsActive") Then
                        chkIsActive.CheckState = CheckState.Unchecked
                    Else
                        chkIsActive.Checked = CBool(.Item("cusIsActive"))
                    End If
                End With
                ' Only names longer than 20 characters are cut, and they are cut to 15 characters.
                ' A 25-character name shows as its first 15 characters plus "..." (18 characters),
                ' while a 20-character name is shown whole.
                If txtName.Text.Length > 20 Then
                    lblDisplay.Text = Mid(txtName.Text, 1, 15) & "..."
                Else
                    lblDisplay.Text = txtName.Text
                End If
                errProvider.SetError(txtName, "")
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            ' Resetting the id to 0 is what makes wp_Save insert instead of update, and what makes
            ' wf_DuplicateName compare against every customer.
            wl_CusID = 0
            txtName.Text = ""
            txtContactPerson.Text = ""
            txtAddress.Text = ""
            txtTelNo.Text = ""
            txtMobileNo.Text = ""
            txtEmail.Text = ""
            txtWebsite.Text = ""
            lblDisplay.Text = ""
            ' Moving to the first item and then to -1 leaves the list with no selection, so
            ' SelectedValue is Nothing and wf_LookupID falls back to Tag.
            If cboCustType.Items.Count > 0 Then cboCustType.SelectedIndex = 0 : cboCustType.SelectedIndex = -1
            If cboRegion.Items.Count > 0 Then cboRegion.SelectedIndex = 0 : cboRegion.SelectedIndex = -1
            ' Clearing both Tags stops a previously loaded record's usrcID from being saved with a
            ' new record, so an unselected list then gives 0.
            cboCustType.Tag = Nothing : cboRegion.Tag = Nothing
            chkIsActive.CheckState = CheckState.Checked
            errProvider.SetError(txtName, "")
            ' Re-applying the load-time rights restores the add state.
            wp_CheckRightsOnLoad()
            grdCustomer.ClearSelection()
            txtName.Focus()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Private Function"

    ''' <summary>
    ''' The selected usrcID; when nothing is selected, the usrcID loaded with the record (Tag, kept
    ''' when that value is no longer active), else 0 (as frmUploadCustomer writes it).
    ''' </summary>
    Private Function wf_LookupID(ByVal Combo As ComboBox) As Long
        If IsNothing(Combo.SelectedValue) Then Return CLng(Val(Combo.Tag))
        ' SelectedValue is the usrcID column, because wp_FillLookup sets it as ValueMember.
        Return CLng(Combo.SelectedValue)
    End Function

    ''' <summary>
    ''' Selects the item whose usrcID equals the stored value, compared as numbers so the integer
    ''' types of the two queries need not match. 0/NULL (none) or an inactive value leaves the
    ''' list unselected; the stored value is kept in Tag for Save.
    ''' </summary>
    Private Sub wp_SelectLookup(ByVal Combo As ComboBox, ByVal Value As Object)
        ' The list is unselected first, so a value that is not found, or is DBNull, never leaves
        ' an earlier record's selection in place. On DBNull the Tag stays as wp_Clear left it.
        Combo.SelectedIndex = -1
        If IsDBNull(Value) Then Exit Sub
        Combo.Tag = Value
        For li_Index As Integer = 0 To Combo.Items.Count - 1
            ' Both sides go through CLng. For example, a stored Integer 7 and a list usrcID of
            ' type Long 7 both become 7 and match.
            If CLng(CType(Combo.Items(li_Index), DataRowView)("usrcID")) = CLng(Value) Then
                Combo.SelectedIndex = li_Index
                Exit Sub
            End If
        Next
    End Sub

    Private Sub wp_FillLookup(ByVal Combo As ComboBox, ByVal UsrpID As Integer)
        ' The usrpID is passed as a parameter, while the active flag is written into the SQL text
        ' from ClsValueParser.BooleanValue(True). Names are sorted A to Z.
        Combo.DataSource = wf_FillStatement("SELECT usrcID, usrcName FROM usrChild WHERE usrpID = ? AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC", UsrpID)
        Combo.DisplayMember = "usrcName"
        Combo.ValueMember = "usrcID"
        If Combo.Items.Count > 0 Then Combo.SelectedIndex = 0 : Combo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Counts other customers with the same name; the row being edited is excluded.
    ''' </summary>
    Private Function wf_DuplicateName() As Long
        Try
            ' The row being edited is excluded by cusID. For a new record wl_CusID is 0, so every
            ' customer with the same trimmed name counts. If the query throws, the message is
            ' shown and the function returns its default of 0, which wf_Isvalid reads as no
            ' duplicate.
            Return CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM Customer WHERE cusName = ? AND cusID <> ?", Trim(txtName.Text), wl_CusID))
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "wf_DuplicateName()")
        End Try
    End Function

    ''' <summary>
    ''' Relies on the column order of ws_GridSQL: cusID (hidden), name, contact, mobile, e-mail.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdCustomer
                ' cusID stays in the grid but hidden, so grdCustomer_CellClick can still read it
                ' from column 0.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Customer Name"
                .Columns(1).Width = 150
                .Columns(2).HeaderText = "Contact Person"
                .Columns(2).Width = 110
                .Columns(3).HeaderText = "Mobile No"
                .Columns(3).Width = 80
                .Columns(4).HeaderText = "Email"
                .Columns(4).Width = 100
            End With
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The insert-or-update choice rests only on wl_CusID, which is non-zero after a grid row has
    ''' been clicked and 0 after wp_Clear.
    ''' </summary>
    Private Sub wp_Save()
        Try
            If wf_Isvalid() = True Then
                If wl_CusID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillSearchData(ByVal ls_SQL As String)
        Try
            ' Binding a new DataTable rebuilds the grid's columns from the query, so any earlier
            ' widths and captions are lost.
            grdCustomer.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            ' A new DataSource regenerates the columns, so their styles are set again.
            wp_AddTableStyles()
            grdCustomer.ClearSelection()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' TlStrip.Items by position: 0 New, 2 Save, 4 Delete (separators at 1, 3, 5).
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile id of -1 skips the rights lookup and leaves the toolbar as it is.
            ' Otherwise Save follows the add right, because after loading or clearing the form the
            ' editors hold a new record.
            If Not gl_ProfileID = -1 Then
                Call modLogin.wf_CheckModuleRights(5, bw_Add, bw_Modify, bw_Delete)
                TlStrip.Items(0).Enabled = bw_Add
                TlStrip.Items(2).Enabled = bw_Add
                TlStrip.Items(4).Enabled = bw_Delete
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Once a row is selected, Save follows the edit right.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not gl_ProfileID = -1 Then
                ' Only Save changes here, to follow the edit right. New and Delete keep what
                ' wp_CheckRightsOnLoad set.
                TlStrip.Items(2).Enabled = bw_Modify
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Controls"

    Private Sub frmCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Rights are applied before the data loads, so the toolbar already matches the profile
            ' while the grid fills.
            Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_Fill()
            txtName.Focus()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' A customer named on an enquiry is not deleted.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lcol_Statements As New Collection
        Try
            ' A positive id means a grid row has been clicked since the last wp_Clear.
            If wl_CusID > 0 Then
                If MessageBox.Show("Are you sure you want to Delete this record ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' wl_CusID is a Long, so concatenating it puts only digits into the SQL. The
                    ' delete runs only when CanDeleteStatements returns True for this enquiry
                    ' count query.
                    lcol_Statements.Add("SELECT COUNT(1) FROM Enquiry WHERE cusID=" & wl_CusID)
                    If clsDataStore.Access.CanDeleteStatements(lcol_Statements) Then
                        wp_Delete()
                    Else
                        MsgBox("Data Already Use In Enquiry " & vbCrLf & "Cannot Delete this Record!!!", MsgBoxStyle.Information)
                    End If
                End If
            Else
                MsgBox("Select the Record to Delete!!!", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmCustomer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Closing resets the id and releases the shared reference that the Org menu and
            ' frmEnquiryCustomer use to open this form.
            wl_CusID = 0
            ObjectForm.ObjFrmCustomer = Nothing
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub grdCustomer_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdCustomer.CellClick
        Try
            ' CurrentRow can be Nothing when the grid has no current cell, and that case is
            ' skipped.
            If grdCustomer.RowCount > 0 AndAlso Not IsNothing(grdCustomer.CurrentRow) Then
                ' The order matters. wp_Clear resets the editors and the load-time rights first,
                ' the Save right is then switched to the edit right, and only then is the id set
                ' and the record loaded. Setting the id before wp_Clear would lose it.
                wp_Clear()
                wp_CheckRightsOnGridClick()
                ' Column 0 holds cusID.
                wl_CusID = CLng(grdCustomer.Item(0, grdCustomer.CurrentRow.Index).Value)
                wp_Retrieve()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ObjEqc As New ClsConditionBuilder
        Try
            Cursor = Cursors.WaitCursor
            ObjEqc.BaseQuery = ws_GridSQL
            ' An empty search box adds no condition, so the full list is shown.
            If Not txtSName.Text = "" Then
                ' Exit Sub inside Try still runs Finally, so the cursor is restored. The grid
                ' keeps its previous rows while the error stays on the search box.
                If HasSpecialChr(txtSName.Text) = True Then
                    errProvider.SetError(txtSName, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                End If
                ' A Contains test on cusName matches the text anywhere in the name.
                ObjEqc.Add("cusName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text, Nothing, True)
            End If
            ' The search error is cleared only after the text has passed the character check.
            errProvider.SetError(txtSName, "")
            wp_FillSearchData(ObjEqc.GetQuery & " ORDER BY cusName")
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ObjEqc = Nothing
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            ' The search box and its error are cleared together, so the next Search also returns
            ' every customer.
            txtSName.Text = ""
            errProvider.SetError(txtSName, "")
            wp_FillSearchData(ws_GridSQL & " ORDER BY cusName")
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        ' Typing clears any empty-name or duplicate-name error right away, and wf_Isvalid checks
        ' it again on Save.
        errProvider.SetError(txtName, "")
    End Sub

#End Region

End Class
