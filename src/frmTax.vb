''' <summary>
''' Tax master (ProfileRights modID 6). Rows of Tax: taxName, taxPercentage, taxAmount (the fixed
''' amount frmQuotationTax uses when the percentage is 0), taxAddDeduct (True adds the tax to the
''' quotation, False deducts it) and taxIsActive. Opened from the Org menu and from
''' frmQuotationTax's "+" through ObjectForm.ObjFrmTax; only active taxes are offered there.
''' </summary>
Public Class frmTax
    Implements IMaster

#Region "Declaration"
    ''' <summary>
    ''' 0 means the editors hold a new record; any other value is the taxID being edited.
    ''' </summary>
    Private wl_TaxID As Long
    ''' <summary>
    ''' Set by the load-time rights check for module 6 and read again on grid click; both checks are
    ''' skipped when gl_ProfileID is -1, so then these keep the language default False and the
    ''' toolbar keeps its designed state.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean

    ''' <summary>
    ''' The column order here is relied on by wp_AddTableStyles and by grdTax_CellClick, which reads
    ''' taxID from column 0. The leading and trailing spaces let ORDER BY or search conditions be
    ''' appended directly.
    ''' </summary>
    Private Const ws_GridSQL As String = " SELECT taxID, taxName, taxPercentage, taxAmount FROM Tax "
#End Region

#Region "Master"

    ''' <summary>
    ''' Name required and unique; percentage and amount, when given, must be numbers.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        ' All three checks always run, so every bad field shows its error at once. Each failure
        ' moves focus, so the last failing check wins: with Amount "abc" and a blank Name, both
        ' errors show and focus ends on txtName.
        Try
            wf_Isvalid = True

            ' A blank Amount or Percentage passes here; the editors start at "0" after wp_Clear.
            If Trim(txtAmount.Text) <> "" AndAlso Not IsNumeric(Trim(txtAmount.Text)) Then
                wf_Isvalid = False
                errProvider.SetError(txtAmount, "Please enter a numeric Amount")
                txtAmount.Focus()
            Else
                errProvider.SetError(txtAmount, "")
            End If

            If Trim(txtPercentage.Text) <> "" AndAlso Not IsNumeric(Trim(txtPercentage.Text)) Then
                wf_Isvalid = False
                errProvider.SetError(txtPercentage, "Please enter a numeric Percentage")
                txtPercentage.Focus()
            Else
                errProvider.SetError(txtPercentage, "")
            End If

            ' The duplicate query only runs once the name is non-blank.
            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                errProvider.SetError(txtName, "Please enter Tax Name")
                txtName.Focus()
            ElseIf wf_DuplicateName() > 0 Then
                wf_Isvalid = False
                errProvider.SetError(txtName, "Duplicate Tax Name found")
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
            ' Validation has already passed in wp_Save; the grid is refilled so the new row
            ' appears, then wp_Clear returns the editors to the new-record state, setting wl_TaxID
            ' back to 0.
            wl_TaxID = clsDataStore.Access.InsertStatement(" INSERT INTO Tax(taxName, taxPercentage, taxAmount, taxAddDeduct, taxIsActive) VALUES(?, ?, ?, ?, ?)", _
                        Trim(txtName.Text), wf_Number(txtPercentage), wf_Number(txtAmount), ClsValueParser.BooleanValue(rdoAdd.Checked), ClsValueParser.BooleanValue(chkIsActive.Checked))

            MsgBox("Record Saved !", MsgBoxStyle.Information, "EQMS")
            wp_Fill()
            wp_Clear()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            ' wl_TaxID was set from the grid row in grdTax_CellClick; wp_Save only calls this when
            ' it is non-zero.
            clsDataStore.Access.UpdateStatement(" UPDATE Tax SET taxName = ?, taxPercentage = ?, taxAmount = ?, taxAddDeduct = ?, taxIsActive = ? WHERE taxID = ?", _
                        Trim(txtName.Text), wf_Number(txtPercentage), wf_Number(txtAmount), ClsValueParser.BooleanValue(rdoAdd.Checked), ClsValueParser.BooleanValue(chkIsActive.Checked), wl_TaxID)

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
            ' The returned count gates the refresh: when no row was removed, no message shows and
            ' the editors keep the record.
            ll_Count = clsDataStore.Access.DeleteStatement("DELETE FROM Tax WHERE taxID = ?", wl_TaxID)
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
            ' Sorted by name, like the search results in btnSearch_Click.
            wp_FillSearchData(ws_GridSQL & " ORDER BY taxName")
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldt_Tax As DataTable
        Try
            Cursor = Cursors.WaitCursor
            ldt_Tax = wf_FillStatement("SELECT taxName, taxPercentage, taxAmount, taxAddDeduct, taxIsActive FROM Tax WHERE taxID = ?", wl_TaxID)
            ' When no row matches, the editors stay as wp_Clear left them on the grid-click path.
            If ldt_Tax.Rows.Count > 0 Then
                With ldt_Tax.Rows(0)
                    txtName.Text = CStr(IIf(IsDBNull(.Item("taxName")), "", .Item("taxName")))
                    ' A NULL percentage or amount shows "0", the same default wp_Clear gives a new
                    ' record.
                    txtPercentage.Text = CStr(IIf(IsDBNull(.Item("taxPercentage")), "0", .Item("taxPercentage")))
                    txtAmount.Text = CStr(IIf(IsDBNull(.Item("taxAmount")), "0", .Item("taxAmount")))
                    ' A NULL flag reads as add, the column's default.
                    If .IsNull("taxAddDeduct") OrElse CBool(.Item("taxAddDeduct")) Then
                        rdoAdd.Checked = True
                    Else
                        rdoDeduct.Checked = True
                    End If
                    ' A NULL active flag shows unchecked, unlike a new record, which starts
                    ' checked.
                    If .IsNull("taxIsActive") Then
                        chkIsActive.CheckState = CheckState.Unchecked
                    Else
                        chkIsActive.Checked = CBool(.Item("taxIsActive"))
                    End If
                End With
                ' Only names longer than 20 characters are cut: a 25-character name shows its
                ' first 15 characters plus "...", 18 characters in all; a 20-character name shows
                ' in full.
                If txtName.Text.Length > 20 Then
                    lblDisplay.Text = Mid(txtName.Text, 1, 15) & "..."
                Else
                    lblDisplay.Text = txtName.Text
                End If
                ' Setting txtName.Text already cleared the name error through txtName_TextChanged;
                ' the numeric fields have no such handler, so their errors are cleared here.
                errProvider.SetError(txtName, "")
                errProvider.SetError(txtPercentage, "")
                errProvider.SetError(txtAmount, "")
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try
            ' Resetting the ID to 0 is what makes the next save an insert in wp_Save.
            wl_TaxID = 0
            txtName.Text = ""
            txtPercentage.Text = "0"
            txtAmount.Text = "0"
            rdoAdd.Checked = True
            lblDisplay.Text = ""
            chkIsActive.CheckState = CheckState.Checked
            errProvider.SetError(txtName, "")
            errProvider.SetError(txtPercentage, "")
            errProvider.SetError(txtAmount, "")
            ' Re-applying the load-time rights restores the add state.
            wp_CheckRightsOnLoad()
            ' No row stays highlighted, since the editors no longer show any grid row.
            grdTax.ClearSelection()
            txtName.Focus()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Private Function"

    ''' <summary>
    ''' Counts other taxes with the same name; the row being edited is excluded.
    ''' </summary>
    Private Function wf_DuplicateName() As Long
        Try
            ' When adding, wl_TaxID is 0, so every stored row whose taxID is not 0 is counted.
            ' When editing, the row's own name is not a duplicate of itself.
            Return CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM Tax WHERE taxName = ? AND taxID <> ?", Trim(txtName.Text), wl_TaxID))
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "wf_DuplicateName()")
        End Try
    End Function

    ''' <summary>
    ''' Relies on the column order of ws_GridSQL: taxID (hidden), name, percentage, amount.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdTax
                ' taxID is kept in the hidden column so grdTax_CellClick can read it.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Tax Name"
                .Columns(1).Width = 180
                .Columns(2).HeaderText = "Percentage"
                .Columns(2).Width = 90
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(3).HeaderText = "Amount"
                .Columns(3).Width = 90
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Save()
        Try
            ' Nothing is written when validation fails; the errors set by wf_Isvalid stay on
            ' screen.
            If wf_Isvalid() = True Then
                If wl_TaxID = 0 Then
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
            grdTax.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            ' A new DataSource regenerates the columns, so their styles are set again.
            wp_AddTableStyles()
            ' The grid is rebound with nothing selected, so a row must be clicked before it is
            ' loaded into the editors.
            grdTax.ClearSelection()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' TlStrip.Items by position: 0 New, 2 Save, 4 Delete (separators at 1, 3, 5).
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' Rights are applied only when gl_ProfileID is not -1; otherwise the buttons keep
            ' whatever state they already have.
            If Not gl_ProfileID = -1 Then
                Call modLogin.wf_CheckModuleRights(6, bw_Add, bw_Modify, bw_Delete)
                TlStrip.Items(0).Enabled = bw_Add
                ' Save is tied to the add right here because after load or wp_Clear the editors
                ' hold a new record.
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
                ' Must run after wp_Clear in grdTax_CellClick, because wp_Clear re-applies the
                ' load rights and would set Save back to the add right.
                TlStrip.Items(2).Enabled = bw_Modify
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Controls"

    Private Sub frmTax_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Cursor = Cursors.WaitCursor
            ' The grid is loaded first, so wp_Clear's ClearSelection then acts on the loaded rows.
            wp_Fill()
            ' wp_Clear applies the rights and sets the percentage/amount defaults.
            wp_Clear()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' Discards unsaved edits and any selected record without asking.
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
    ''' A tax applied on a quotation is not deleted.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lcol_Statements As New Collection
        Try
            ' wl_TaxID 0 means a new, unsaved record, so there is nothing to delete.
            If wl_TaxID > 0 Then
                If MessageBox.Show("Are you sure you want to Delete this record ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' The usage check runs only after the user confirms. The ID is a Long, so it
                    ' is concatenated into the SQL as a number.
                    lcol_Statements.Add("SELECT COUNT(1) FROM QuotationTax WHERE taxID=" & wl_TaxID)
                    If clsDataStore.Access.CanDeleteStatements(lcol_Statements) Then
                        wp_Delete()
                    Else
                        MsgBox("Data Already Use In Quotation " & vbCrLf & "Cannot Delete this Record!!!", MsgBoxStyle.Information)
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

    Private Sub frmTax_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared reference the form is opened through.
            wl_TaxID = 0
            ObjectForm.ObjFrmTax = Nothing
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub grdTax_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdTax.CellClick
        Try
            ' Both guards stop a click on an empty grid or with no current row from reading column
            ' 0.
            If grdTax.RowCount > 0 AndAlso Not IsNothing(grdTax.CurrentRow) Then
                ' Order matters: wp_Clear zeroes wl_TaxID and re-applies the load rights, so the
                ' edit right and the new ID must come after it.
                wp_Clear()
                wp_CheckRightsOnGridClick()
                ' Column 0 holds taxID.
                wl_TaxID = CLng(grdTax.Item(0, grdTax.CurrentRow.Index).Value)
                wp_Retrieve()
            End If
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ObjEqc As New ClsConditionBuilder
        Try
            ' An Exit Sub inside the Try still runs the Finally, so the cursor is always restored.
            Cursor = Cursors.WaitCursor
            ObjEqc.BaseQuery = ws_GridSQL
            ' With an empty search box no condition is added, so the result matches wp_Fill.
            If Not txtSName.Text = "" Then
                If HasSpecialChr(txtSName.Text) = True Then
                    ' On a rejected string the grid keeps its previous rows and the error stays
                    ' until the next search or Show All.
                    errProvider.SetError(txtSName, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                End If
                ObjEqc.Add("taxName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text, Nothing, True)
            End If
            errProvider.SetError(txtSName, "")
            ' ORDER BY is appended after the built conditions, so it always comes last in the
            ' statement.
            wp_FillSearchData(ObjEqc.GetQuery & " ORDER BY taxName")
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ObjEqc = Nothing
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            ' Clears the search box and its error before reloading the full sorted list.
            txtSName.Text = ""
            errProvider.SetError(txtSName, "")
            wp_Fill()
        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        ' Also fires when wp_Clear or wp_Retrieve set the text, which clears any name error left
        ' from validation.
        errProvider.SetError(txtName, "")
    End Sub

#End Region

End Class
