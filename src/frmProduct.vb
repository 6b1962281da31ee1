''' <summary>
''' Product master (ProfileRights modID 4). Rows of Product: prodName, prodCode, prodDescription,
''' prodPrice, prodIsActive. Opened from the Org menu and from frmEnquiryProductDetail's "+" through
''' ObjectForm.ObjFrmProduct; only active products are offered to the enquiry and quotation lines.
''' </summary>
Public Class frmProduct
    Implements IMaster

#Region "Declaration"
    ''' <summary>
    ''' 0 means the editors hold a new record; any other value is the prodID being edited.
    ''' </summary>
    Private wl_ProdID As Long
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean

    Private Const ws_GridSQL As String = " SELECT prodID, prodName, prodCode, prodPrice FROM Product "
#End Region

#Region "Master"

    ''' <summary>
    ''' Name required and unique; the price, when given, must be a number.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            ' Both checks always run so each box gets its own error; the name check runs second,
            ' so when both fail the focus ends on txtName. An empty price passes; " 12.5 " is
            ' trimmed and passes, "abc" fails.
            If Trim(txtPrice.Text) <> "" AndAlso Not IsNumeric(Trim(txtPrice.Text)) Then
                wf_Isvalid = False
                errProvider.SetError(txtPrice, "Please enter a numeric Price")
                txtPrice.Focus()
            Else
                errProvider.SetError(txtPrice, "")
            End If

            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                errProvider.SetError(txtName, "Please enter Product Name")
                txtName.Focus()
            ElseIf wf_DuplicateName() > 0 Then
                wf_Isvalid = False
                errProvider.SetError(txtName, "Duplicate Product Name found")
                txtName.Focus()
            Else
                errProvider.SetError(txtName, "")
            End If
        Catch Exp As Exception
            ' Any exception during validation blocks the save.
            wf_Isvalid = False
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Try
            ' The values bind to the ? placeholders by position, so their order must match the
            ' column list. The returned prodID is held only until wp_Clear resets wl_ProdID to 0,
            ' so the next Save inserts again.
            wl_ProdID = clsDataStore.Access.InsertStatement(" INSERT INTO Product(prodName, prodCode, prodDescription, prodPrice, prodIsActive) VALUES(?, ?, ?, ?, ?)", _
                        Trim(txtName.Text), Trim(txtCode.Text), Trim(txtDescription.Text), wf_Number(txtPrice), ClsValueParser.BooleanValue(chkIsActive.Checked))

            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")
            ' The grid is reloaded first; wp_Clear then clears its selection and reapplies the
            ' load-time rights, leaving the form ready for a new record.
            wp_Fill()
            wp_Clear()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            ' wl_ProdID, the last argument, fills the WHERE placeholder. It is nonzero here
            ' because wp_Save calls wp_Edit only in that case.
            clsDataStore.Access.UpdateStatement(" UPDATE Product SET prodName = ?, prodCode = ?, prodDescription = ?, prodPrice = ?, prodIsActive = ? WHERE prodID = ?", _
                        Trim(txtName.Text), Trim(txtCode.Text), Trim(txtDescription.Text), wf_Number(txtPrice), ClsValueParser.BooleanValue(chkIsActive.Checked), wl_ProdID)

            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")
            wp_Fill()
            ' Clearing after an update returns the form to add mode, so Save is again governed by
            ' the add right.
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
            ' The affected-row count is checked. When it is 0, for example because the row is
            ' already gone, no message appears and the editors and grid are left as they were.
            ll_Count = clsDataStore.Access.DeleteStatement("DELETE FROM Product WHERE prodID = ?", wl_ProdID)
            If ll_Count > 0 Then
                MsgBox("Record Deleted Succesfully.", MsgBoxStyle.Information)
                wp_Fill()
                wp_Clear()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            ' The unfiltered list, so it also discards any earlier search result.
            wp_FillSearchData(ws_GridSQL & " ORDER BY prodName")
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Product As DataTable
        Try
            Cursor = Cursors.WaitCursor
            ' grdProduct_CellClick sets wl_ProdID just before this call. When no row matches, the
            ' editors stay as wp_Clear left them.
            ldt_Product = wf_FillStatement("SELECT prodName, prodCode, prodDescription, prodPrice, prodIsActive FROM Product WHERE prodID = ?", wl_ProdID)
            If ldt_Product.Rows.Count > 0 Then
                With ldt_Product.Rows(0)
                    txtName.Text = CStr(IIf(IsDBNull(.Item("prodName")), "", .Item("prodName")))
                    txtCode.Text = CStr(IIf(IsDBNull(.Item("prodCode")), "", .Item("prodCode")))
                    txtDescription.Text = CStr(IIf(IsDBNull(.Item("prodDescription")), "", .Item("prodDescription")))
                    ' The price is shown as the stored value's string form, so on the next save it
                    ' passes through the numeric check again.
                    txtPrice.Text = CStr(IIf(IsDBNull(.Item("prodPrice")), "", .Item("prodPrice")))
                    ' A null flag shows as unchecked, while wp_Clear's default for a new record is
                    ' checked.
                    If .IsNull("prodIsActive") Then
                        chkIsActive.CheckState = CheckState.Unchecked
                    Else
                        chkIsActive.Checked = CBool(.Item("prodIsActive"))
                    End If
                End With
                ' Names over 20 characters are cut to 15 plus "...". A 22-character name shows as
                ' 18 characters; an 18-character name shows in full.
                If txtName.Text.Length > 20 Then
                    lblDisplay.Text = Mid(txtName.Text, 1, 15) & "..."
                Else
                    lblDisplay.Text = txtName.Text
                End If
                ' Clears errors left by an earlier failed save of another record.
                errProvider.SetError(txtName, "")
                errProvider.SetError(txtPrice, "")
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            ' A value of 0 makes the next wp_Save insert rather than update. It also makes
            ' btnDelete_Click ask the user to select a record.
            wl_ProdID = 0
            txtName.Text = ""
            txtCode.Text = ""
            txtDescription.Text = ""
            txtPrice.Text = ""
            lblDisplay.Text = ""
            ' New products default to active.
            chkIsActive.CheckState = CheckState.Checked
            errProvider.SetError(txtName, "")
            errProvider.SetError(txtPrice, "")
            ' Re-applying the load-time rights restores the add state.
            wp_CheckRightsOnLoad()
            ' No row stays highlighted while the editors hold a new record.
            grdProduct.ClearSelection()
            txtName.Focus()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Private Function"

    ''' <summary>
    ''' Counts other products with the same name; the row being edited is excluded.
    ''' </summary>
    Private Function wf_DuplicateName() As Long
        Try
            ' The name is trimmed the same way wp_Add and wp_Edit trim it before storing, so the
            ' comparison uses the stored form.
            Return CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM Product WHERE prodName = ? AND prodID <> ?", Trim(txtName.Text), wl_ProdID))
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "wf_DuplicateName()")
        End Try
    End Function

    ''' <summary>
    ''' Relies on the column order of ws_GridSQL: prodID (hidden), name, code, price.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdProduct
                ' The column is hidden but kept, because grdProduct_CellClick reads prodID from
                ' column 0.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Product Name"
                .Columns(1).Width = 180
                .Columns(2).HeaderText = "Code"
                .Columns(2).Width = 110
                .Columns(3).HeaderText = "Price"
                .Columns(3).Width = 100
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Save()
        Try
            ' Validation gates both paths. wl_ProdID decides insert or update: it is 0 after load
            ' or wp_Clear, and the clicked row's id after a grid click.
            If wf_Isvalid() = True Then
                If wl_ProdID = 0 Then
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
            grdProduct.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            ' A new DataSource regenerates the columns, so their styles are set again.
            wp_AddTableStyles()
            ' After a reload nothing is selected, so no row looks chosen while the editors may
            ' hold a new record.
            grdProduct.ClearSelection()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' TlStrip.Items by position: 0 New, 2 Save, 4 Delete (separators at 1, 3, 5).
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile id of -1 skips the check. The rights flags then stay False and every
            ' toolbar item keeps its designer state.
            If Not gl_ProfileID = -1 Then
                Call modLogin.wf_CheckModuleRights(4, bw_Add, bw_Modify, bw_Delete)
                TlStrip.Items(0).Enabled = bw_Add
                ' Save starts out under the add right; wp_CheckRightsOnGridClick switches it to
                ' the modify right once a row is picked.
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
                ' Only Save changes here; New and Delete keep what wp_CheckRightsOnLoad set.
                TlStrip.Items(2).Enabled = bw_Modify
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Controls"

    Private Sub frmProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Cursor = Cursors.WaitCursor
            ' Rights are applied before the grid is filled.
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
    ''' A product on an enquiry, a booked order or a quotation line is not deleted.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lcol_Statements As New Collection
        Try
            ' wl_ProdID is 0 unless a grid row was clicked, so nothing can be deleted without a
            ' selection.
            If wl_ProdID > 0 Then
                If MessageBox.Show("Are you sure you want to Delete this record ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' One count is built per table that can refer to the product;
                    ' CanDeleteStatements decides from them whether wp_Delete may run.
                    lcol_Statements.Add("SELECT COUNT(1) FROM EnquiryProduct WHERE prodID=" & wl_ProdID)
                    lcol_Statements.Add("SELECT COUNT(1) FROM OrderProduct WHERE prodID=" & wl_ProdID)
                    lcol_Statements.Add("SELECT COUNT(1) FROM QuotationDetails WHERE prodID=" & wl_ProdID)
                    If clsDataStore.Access.CanDeleteStatements(lcol_Statements) Then
                        wp_Delete()
                    Else
                        MsgBox("Data Already Use In Either " & vbCrLf & " - Enquiry " & vbCrLf & " - Order " & vbCrLf & " - Quotation" & vbCrLf & "Cannot Delete this Record!!!", MsgBoxStyle.Information)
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

    Private Sub frmProduct_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_ProdID = 0
            ' Clearing the shared reference lets the next opener create a fresh instance instead
            ' of focusing this closed one.
            ObjectForm.ObjFrmProduct = Nothing
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub grdProduct_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProduct.CellClick
        Try
            ' wp_Clear must come before wp_CheckRightsOnGridClick, because it reapplies the load
            ' rights, which would put Save back on the add right. Only after both is the id read
            ' from column 0 and the record loaded.
            If grdProduct.RowCount > 0 AndAlso Not IsNothing(grdProduct.CurrentRow) Then
                wp_Clear()
                wp_CheckRightsOnGridClick()
                ' Column 0 holds prodID.
                wl_ProdID = CLng(grdProduct.Item(0, grdProduct.CurrentRow.Index).Value)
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
            ' An empty box adds no condition and gives the same list as wp_Fill.
            If Not txtSName.Text = "" Then
                ' On a forbidden character the search stops with the error shown and the grid
                ' unchanged; the Finally block still restores the cursor.
                If HasSpecialChr(txtSName.Text) = True Then
                    errProvider.SetError(txtSName, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                End If
                ' Adds a "contains" condition on prodName with the typed text.
                ObjEqc.Add("prodName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text, Nothing, True)
            End If
            errProvider.SetError(txtSName, "")
            wp_FillSearchData(ObjEqc.GetQuery & " ORDER BY prodName")
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ObjEqc = Nothing
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            ' Clears the search box and its error, then reloads the full list.
            txtSName.Text = ""
            errProvider.SetError(txtSName, "")
            wp_Fill()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        ' Typing removes the box's error, so a corrected entry does not keep a stale message.
        errProvider.SetError(txtName, "")
    End Sub

    Private Sub txtPrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrice.TextChanged
        errProvider.SetError(txtPrice, "")
    End Sub

#End Region

End Class
