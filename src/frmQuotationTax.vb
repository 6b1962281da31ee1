''' <summary>
''' Lets the user build a list of tax lines for a quotation. Each line taxes either the whole gross
''' total or the sum of the checked product lines, and each line adds to or deducts from the bill.
''' Before the form loads, the caller supplies the totals, the product table and the tax table
''' through the properties. Load fills the tax combo, binds the grid to the tax table and lists the
''' products. Save validates, then either adds a row or edits the row whose static id was taken from
''' a grid click; Delete only flags a row with IsDeleted. After each add or edit, the net tax and
''' gross amount are recomputed from the non-deleted rows, and closing the form writes the billed
''' and tax amounts back to the quotation form.
''' </summary>
Public Class frmQuotationTax
    Implements ITransaction

    ''' <summary>
    ''' Static id of the grid row being edited. Zero (Nothing for a Long) means a new line is being
    ''' entered, so btnSave picks wp_Add versus wp_Edit from it, and btnDelete requires it to be
    ''' above zero.
    ''' </summary>
    Private wl_TstaticID As Long
    ''' <summary>
    ''' The tax lines table. It is the caller's DataTable object, so added, edited and flagged rows
    ''' are visible to the caller. Rows.Find needs a primary key on QTaxStaticID, and the grid
    ''' layout depends on its column order.
    ''' </summary>
    Private dtTaxDetail As DataTable
    ''' <summary>
    ''' Product lines of the quotation. Each row needs Amount and prodName columns; the Amount
    ''' values are what checking an item adds to the taxable amount.
    ''' </summary>
    Private dtQDetail As DataTable
    ''' <summary>
    ''' Pre-tax total of the quotation. It is shown in txtTaxDTotalAmount and is the base that the
    ''' net tax is added to.
    ''' </summary>
    Private TotalAmt As Double
    ''' <summary>
    ''' Billed amount on entry. It seeds txtTaxDGrossAmount until the first recalculation replaces
    ''' it.
    ''' </summary>
    Private BillAmt As Double
    ''' <summary>
    ''' Tax id of the line being added. It is set to 0 when no tax is selected in the combo.
    ''' </summary>
    Private wl_TaxID As Long



#Region ""

    ''' <summary>
    ''' Must be set before Load, because Load copies it into the taxable-amount and total text
    ''' boxes.
    ''' </summary>
    Public Property SetTotalAmt() As Double
        Get
            Return TotalAmt
        End Get
        Set(ByVal value As Double)
            TotalAmt = value
        End Set
    End Property

    Public Property SetBilledAmt() As Double
        Get
            Return BillAmt
        End Get
        Set(ByVal value As Double)
            BillAmt = value
        End Set
    End Property

    ''' <summary>
    ''' Must be assigned before Load, because wp_FillChkLstProduct walks its rows to build the
    ''' checklist.
    ''' </summary>
    Public Property dtProdDetail() As DataTable
        Get
            Return dtQDetail
        End Get
        Set(ByVal value As DataTable)
            dtQDetail = value
        End Set
    End Property

    ''' <summary>
    ''' Must be assigned before Load, because the grid binds to it and wp_AddTableStyles styles the
    ''' generated columns by position.
    ''' </summary>
    Public Property dtTax() As DataTable
        Get
            Return dtTaxDetail
        End Get
        Set(ByVal value As DataTable)
            dtTaxDetail = value
        End Set
    End Property

    Public Property staticid() As Long
        Get
            Return wl_TstaticID
        End Get
        Set(ByVal value As Long)
            wl_TstaticID = value
        End Set
    End Property

#End Region


#Region "Events"

    ''' <summary>
    ''' Order matters here. The grid is bound before wp_AddTableStyles, because the styles address
    ''' the columns that binding generates. The text boxes are filled afterwards, and each
    ''' assignment fires its TextChanged handler.
    ''' </summary>
    Private Sub frmQuotationTax_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Try

            Me.Icon = My.Resources.GalbetiaLogo
            wp_CheckRightsOnLoad()
            Call wp_Fill()
            txtTaxAmount.Text = ObjectForm.ObjFrmQuotation.txtTaxAmount.Text
            grdtax.DataSource = dtTaxDetail
            wp_AddTableStyles()
            ' The taxable amount starts as the whole pre-tax total, so a tax saved with no items
            ' checked applies to the full total.
            txtTDTaxAmount.Text = TotalAmt
            txtTaxDTotalAmount.Text = TotalAmt
            txtTaxDGrossAmount.Text = BillAmt
            txtTDPercentage.Text = 0
            txtTDAmount.Text = 0
            wp_FillChkLstProduct()
            cboTax.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmQtax_Load()")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub frmQuotationTax_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try

            ' Resets the edit id and drops the ObjectForm reference to this form.
            wl_TstaticID = Nothing
            ObjectForm.ObjFrmQuotationTax = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmQuotation_Closing()")
        End Try

    End Sub

#End Region

#Region "Controls"

#Region "chklstProduct"

    ''' <summary>
    ''' Lists the product lines for checking. ValueMember is Amount, so SelectedValue yields the
    ''' amount that ItemCheck adds or subtracts. Position in the list (index + 1) is the item number
    ''' written into txtTDItems.
    ''' </summary>
    Private Sub wp_FillChkLstProduct()

        Dim dr As DataRow
        Dim li_count As Short = 1
        chklstboxProduct.DataSource = Nothing
        chklstboxProduct.Items.Clear()

        For Each dr In dtProdDetail.Rows()

            chklstboxProduct.Items.Add(CStr(li_count) & " - " & dr("Amount") & " - " & dr("prodName"))
            li_count += 1

        Next dr
        chklstboxProduct.DataSource = dtProdDetail
        chklstboxProduct.DisplayMember = "prodName"
        chklstboxProduct.ValueMember = "Amount"

    End Sub

    ''' <summary>
    ''' Loads the active taxes into the combo. Selecting index 0 and then -1 leaves nothing
    ''' selected, so the user has to choose a tax, which fires SelectionChangeCommitted.
    ''' </summary>
    Private Sub wp_FillTax()

        Dim ls_sql As String

        Try

            ls_sql = "SELECT taxid,taxname,taxPercentage FROM Tax WHERE TaxIsActive = " & ClsValueParser.BooleanValue(True)
            cboTax.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboTax.DisplayMember = "taxname"
            cboTax.ValueMember = "taxid"
            If cboTax.Items.Count > 0 Then
                cboTax.SelectedIndex = 0
                cboTax.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_FillTax()")
        End Try

    End Sub

    ''' <summary>
    ''' Runs every check, whatever earlier checks found, so each failing control gets its own error
    ''' marker and focus ends on the last failing one. It returns True only when the taxable amount
    ''' and tax amount are non-zero numbers, a tax is chosen, the percentage is numeric and the item
    ''' list is within length.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        Try

            wf_Isvalid = True

            If Not IsNumeric(Trim(txtTDTaxAmount.Text)) Or CDbl(Trim(txtTDTaxAmount.Text)) = 0 Then
                wf_Isvalid = False
                errProvider.SetError(txtTDTaxAmount, "Please select Items to impose Tax.")
                txtTDTaxAmount.Focus()
            Else
                errProvider.SetError(txtTDTaxAmount, "")
            End If
            If IsNothing(cboTax.SelectedValue) Then
                wf_Isvalid = False
                errProvider.SetError(cboTax, "Please select a Tax.")
                cboTax.Focus()
            Else
                errProvider.SetError(cboTax, "")
            End If
            If Not IsNumeric(Trim(txtTDAmount.Text)) Or CDbl(Trim(txtTDAmount.Text)) = 0 Then
                wf_Isvalid = False
                errProvider.SetError(txtTDAmount, "Please enter the Amount in Numeric.")
                txtTDAmount.Focus()
            Else
                errProvider.SetError(txtTDAmount, "")
            End If
            If Not IsNumeric(Trim(txtTDPercentage.Text)) Then
                wf_Isvalid = False
                errProvider.SetError(txtTDPercentage, "Please enter the Percentage in Numeric.")
                txtTDPercentage.Focus()
            Else
                errProvider.SetError(txtTDPercentage, "")
            End If


            ' The item list is a comma-separated string of item numbers, so its character count
            ' grows with each checked item; "1,2,3" is 5 characters against the limit of 50.
            If CDbl(Trim(txtTDItems.Text.Length)) > 50 Then
                wf_Isvalid = False
                errProvider.SetError(txtTDItems, "Items has reached the maximum limit of 50 Characters " & vbCrLf & "Please unselect the item and try again!")
                chklstboxProduct.Focus()
            Else
                errProvider.SetError(txtTDItems, "")
            End If
            If Not wf_Isvalid Then
                wf_Isvalid = False
                Exit Try
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Function

    ''' <summary>
    ''' Appends a tax line built from the entry controls. The taxable amount and tax amount are
    ''' rounded to 2 decimals and the sign label becomes TaxAddDeduct. Totals are then recomputed
    ''' and the editor is reset for the next line.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add

        Dim ldr_newrow As DataRow
        ' Stays False unless the sign label is "+", so any label other than "+" or "-" stores a
        ' deduction.
        Dim lbl_AddDeduct As Boolean
        Dim ls_Items As String

        ldr_newrow = dtTaxDetail.NewRow
        Try
            If txtTDItems.Text = "" Then
                ls_Items = ""
            Else
                ls_Items = Trim(txtTDItems.Text)
            End If
            If lblSign.Text = "+" Then
                lbl_AddDeduct = True
            ElseIf lblSign.Text = "-" Then
                lbl_AddDeduct = False
            End If
            If IsNothing(cboTax.SelectedValue) Then
                wl_TaxID = 0
            Else
                wl_TaxID = CType(cboTax.SelectedValue, Long)
            End If

            ldr_newrow("taxID") = wl_TaxID
            ldr_newrow("taxName") = cboTax.Text
            ldr_newrow("QTaxTaxableItem") = ls_Items
            ldr_newrow("QTaxTaxableAmount") = Math.Round(CDbl(txtTDTaxAmount.Text), 2)
            ldr_newrow("QTaxPercentage") = CDbl(txtTDPercentage.Text)
            ldr_newrow("QTaxAmount") = Math.Round(CDbl(txtTDAmount.Text), 2)
            ldr_newrow("TaxAddDeduct") = lbl_AddDeduct


            dtTaxDetail.Rows.Add(ldr_newrow)

            ' Recomputes the gross and tax amounts from all non-deleted rows, including the one
            ' just added.
            wp_CalculateTaxDifference()

            ' Unchecking each item fires ItemCheck, which changes txtTDTaxAmount. wp_Clear then
            ' overwrites that box with the quotation gross total.
            For i As Integer = 0 To chklstboxProduct.Items.Count - 1
                chklstboxProduct.SetItemCheckState(i, CheckState.Unchecked)

            Next

            Call wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Add()")
        Finally
            ldr_newrow = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Resets the editor to a new-line state. Clearing the static id makes the next save add a line
    ''' rather than edit one.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear

        txtTDPercentage.Text = 0
        txtTDAmount.Text = 0
        txtTDTaxAmount.Text = 0
        txtTDItems.Text = ""
        lblSign.Text = "+"
        If cboTax.Items.Count > 0 Then
            cboTax.SelectedIndex = 0
            cboTax.SelectedIndex = -1
        End If
        wl_TstaticID = Nothing

        For i As Short = 0 To chklstboxProduct.Items.Count - 1
            chklstboxProduct.SetItemCheckState(i, CheckState.Unchecked)

        Next i
        ' Restores the default base of the whole gross total. ItemCheck recognises this value
        ' (with an empty item list) as the cue to start summing checked items from zero.
        txtTDTaxAmount.Text = ObjectForm.ObjFrmQuotation.txtGrossTotal.Text
        errProvider.SetError(txtTDTaxAmount, "")
        errProvider.SetError(cboTax, "")
        errProvider.SetError(txtTDAmount, "")
        errProvider.SetError(txtTDPercentage, "")
        errProvider.SetError(txtTDItems, "")
        cboTax.Focus()

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    ''' <summary>
    ''' Overwrites the row whose primary key equals wl_TstaticID with the editor values. Unlike
    ''' wp_Add, the amounts are written straight from the text boxes without rounding, and the tax
    ''' id is written straight from the combo.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit

        Dim AddDeduct As Boolean
        Dim ls_Items As String
        Dim ll_RowIndex As Long
        Dim dr_rowtoedit As DataRow

        Try

            If txtTDItems.Text = "" Then
                ls_Items = ""
            Else
                ls_Items = Trim(txtTDItems.Text)
            End If

            If lblSign.Text = "+" Then
                AddDeduct = True
            ElseIf lblSign.Text = "-" Then
                AddDeduct = False
            End If

            ' Find searches by primary key, so the table must have QTaxStaticID set as its key.
            dr_rowtoedit = dtTaxDetail.Rows.Find(wl_TstaticID)
            ll_RowIndex = dtTaxDetail.Rows.IndexOf(dr_rowtoedit)

            dtTaxDetail.Rows(ll_RowIndex).Item("taxID") = cboTax.SelectedValue
            dtTaxDetail.Rows(ll_RowIndex).Item("taxName") = cboTax.Text
            dtTaxDetail.Rows(ll_RowIndex).Item("qtaxTaxableItem") = IIf(txtTDItems.Text = "", "", txtTDItems.Text)
            dtTaxDetail.Rows(ll_RowIndex).Item("qtaxTaxableAmount") = txtTDTaxAmount.Text
            dtTaxDetail.Rows(ll_RowIndex).Item("qtaxPercentage") = txtTDPercentage.Text
            dtTaxDetail.Rows(ll_RowIndex).Item("qtaxAmount") = txtTDAmount.Text
            dtTaxDetail.Rows(ll_RowIndex).Item("TaxAddDeduct") = AddDeduct

            ' Recomputes the totals so the edited amount and sign replace the old ones.
            wp_CalculateTaxDifference()

            Call wp_Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Edit()")
        End Try

    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill

        Try

            wp_FillTax()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Fill()")
        End Try

    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

    ''' <summary>
    ''' Styles the bound grid purely by column position. Only columns 4, 7, 8 and 9 are shown (name,
    ''' percentage, amount and add/deduct), so reordering the tax table's columns would show or hide
    ''' the wrong data.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Dim dgt As DataGridView

        Try

            dgt = grdtax

            dgt.Columns(0).Visible = False
            dgt.Columns(1).Visible = False
            dgt.Columns(2).Visible = False
            dgt.Columns(3).Visible = False

            dgt.Columns(4).HeaderText = "Tax Name"
            dgt.Columns(4).Width = 150
            dgt.Columns(4).Resizable = DataGridViewTriState.True
            dgt.Columns(4).ReadOnly = True
            dgt.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            dgt.Columns(5).Visible = False
            dgt.Columns(6).Visible = False

            dgt.Columns(7).HeaderText = "%"
            dgt.Columns(7).Width = 60
            dgt.Columns(7).Resizable = DataGridViewTriState.True
            dgt.Columns(7).ReadOnly = True
            dgt.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            dgt.Columns(8).HeaderText = "Amount"
            dgt.Columns(8).Width = 103
            dgt.Columns(8).Resizable = DataGridViewTriState.True
            dgt.Columns(8).ReadOnly = True
            dgt.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            dgt.Columns(9).HeaderText = "Add/Deduct"
            dgt.Columns(9).Width = 80
            dgt.Columns(9).Resizable = DataGridViewTriState.True
            dgt.Columns(9).ReadOnly = True
            dgt.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgt.Columns(10).Visible = False
            dgt = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "")
        End Try

    End Sub

    ''' <summary>
    ''' Fires only when the user changes the selection, not when code sets SelectedValue. It loads
    ''' the chosen tax's percentage, sign and fixed amount from the Tax table.
    ''' </summary>
    Private Sub cboTax_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTax.SelectionChangeCommitted

        Dim ls_sql As String
        Dim ld_tbl As DataTable
        Dim ld_TaxPercentage As Double
        Dim ld_TaxAmount As Double

        Try

            ls_sql = "SELECT taxPercentage,TaxAddDeduct,taxAmount FROM Tax WHERE TaxID=" & CLng(cboTax.SelectedValue)
            ld_tbl = clsDataStore.Access.FillStatement(ls_sql)

            If ld_tbl.Rows.Count > 0 Then

                If IsDBNull(ld_tbl.Rows(0)("taxPercentage")) Then
                    ld_TaxPercentage = 0
                Else
                    ld_TaxPercentage = ld_tbl.Rows(0)("taxPercentage")
                End If
                If ld_tbl.Rows(0)("TaxAddDeduct") = True Then
                    lblSign.Text = "+"
                ElseIf ld_tbl.Rows(0)("TaxAddDeduct") = False Then
                    lblSign.Text = "-"
                End If
                If ld_tbl.Rows(0).IsNull("TaxAmount") Then
                    ld_TaxAmount = 0
                Else
                    ld_TaxAmount = ld_tbl.Rows(0)("TaxAmount")
                End If
                ' Setting the percentage fires txtPercentage_TextChanged, which computes the
                ' amount from the taxable amount unless the percentage is 0.
                txtTDPercentage.Text = ld_TaxPercentage.ToString

            End If
            ' A tax with percentage 0 uses its fixed amount instead. For example, percentage 0
            ' with TaxAmount 25 fills 25, while a 5% tax keeps the computed amount. If no row came
            ' back, the amount is set to 0.
            If Trim(txtTDPercentage.Text) = "0" Then
                txtTDAmount.Text = ld_TaxAmount
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "cboTax_SelectionChangeCommitted")
        End Try

    End Sub

    ''' <summary>
    ''' ItemCheck fires before the state changes, so GetItemCheckState returns the old state. Old
    ''' Checked means the item is being unchecked and its amount is subtracted; old Unchecked means
    ''' it is being checked and its amount is added. The handler reads the selected item, not
    ''' e.Index.
    ''' </summary>
    Private Sub chklstboxProduct_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles chklstboxProduct.ItemCheck
        Try
            ' While the taxable amount still equals the full gross total and no items are listed,
            ' it is zeroed first. For example, with gross 1000, checking a 200 item gives 0 + 200
            ' = 200 rather than 1200.
            If Val(txtTDTaxAmount.Text) = Val(ObjectForm.ObjFrmQuotation.txtGrossTotal.Text) And txtTDItems.Text = "" Then
                txtTDTaxAmount.Text = 0
            End If
            If chklstboxProduct.GetItemCheckState(chklstboxProduct.SelectedIndex) = CheckState.Checked Then
                If txtTDTaxAmount.Text = 0 Then
                Else
                    ' Math.Round without a digit count rounds to whole units, so 250.75 - 100.5
                    ' gives 150, not 150.25.
                    txtTDTaxAmount.Text = Math.Round(CDbl(txtTDTaxAmount.Text) - CDbl(chklstboxProduct.SelectedValue))
                End If
            ElseIf chklstboxProduct.GetItemCheckState(chklstboxProduct.SelectedIndex) = CheckState.Unchecked Then
                txtTDTaxAmount.Text = CDbl(txtTDTaxAmount.Text) + CDbl(chklstboxProduct.SelectedValue)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS-chklstboxProduct_ItemCheck")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the item list as 1-based positions of the checked items joined by commas. For
    ''' example, checking the first and third items gives "1,3".
    ''' </summary>
    Private Sub chklstboxProduct_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chklstboxProduct.SelectedIndexChanged

        Dim lo_itm As Object
        Dim ls_txtItem As String = ""

        Try
            txtTDItems.Text = ""

            For Each lo_itm In chklstboxProduct.CheckedItems

                If ls_txtItem = "" Then
                    ls_txtItem = (chklstboxProduct.Items.IndexOf(lo_itm) + 1)
                Else
                    If ls_txtItem <> "" Then
                        ls_txtItem = ls_txtItem & "," & (chklstboxProduct.Items.IndexOf(lo_itm) + 1)
                    End If
                End If
            Next

            txtTDItems.Text = ls_txtItem

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            lo_itm = Nothing
            ls_txtItem = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Loads the clicked row into the editor. Setting wl_TstaticID switches Save into edit mode.
    ''' The percentage and taxable assignments fire handlers that recompute the amount; the stored
    ''' amount is assigned after them, so it is what remains.
    ''' </summary>
    Private Sub grdtax_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdtax.CellClick
        Dim lbl_Add As Boolean
        Dim ls_sql As String
        Try
            If grdtax.RowCount = 0 Then Exit Sub

            wl_TstaticID = grdtax.CurrentRow.Cells("QTaxStaticID").Value
            txtTDPercentage.Text = grdtax.CurrentRow.Cells("QTaxPercentage").Value
            txtTDTaxAmount.Text = grdtax.CurrentRow.Cells("QTaxTaxableAmount").Value

            txtTDAmount.Text = grdtax.CurrentRow.Cells("QTaxAmount").Value
            ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so the
            ' stored percentage and amount are not replaced by the tax's defaults.
            cboTax.SelectedValue = CInt(grdtax.CurrentRow.Cells("TaxID").Value)
            txtTDItems.Text = grdtax.CurrentRow.Cells("qtaxtaxableitem").Value
            ' The sign is read from the Tax table's current setting, not from the row's own
            ' TaxAddDeduct value.
            ls_sql = "SELECT TaxAddDeduct FROM Tax WHERE TaxID =" & CLng(grdtax.CurrentRow.Cells("TaxID").Value)
            lbl_Add = clsDataStore.Access.GetSingleValue(ls_sql)
            If lbl_Add = True Then
                lblSign.Text = "+"
            ElseIf lbl_Add = False Then
                lblSign.Text = "-"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "grdtax_CellClick")

        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the tax amount as taxable × percentage / 100, unrounded; for example 1000 × 5 /
    ''' 100 = 50. If any input is blank or non-numeric, the taxable amount is reset to 0 instead,
    ''' which fires this handler again.
    ''' </summary>
    Private Sub txtTaxableAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTDTaxAmount.TextChanged

        Try
            If txtTDTaxAmount.Text = "" Or txtTDPercentage.Text = "" Or txtTDTaxAmount.Text = "" Or Not IsNumeric(txtTDAmount.Text) Or Not IsNumeric(txtTDPercentage.Text) Or Not IsNumeric(txtTDTaxAmount.Text) Then
                txtTDTaxAmount.Text = 0
            Else
                txtTDAmount.Text = (Val(txtTDTaxAmount.Text) * Val(txtTDPercentage.Text)) / 100
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "txtTaxableAmount_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Computes the tax amount as percentage / 100 × taxable, rounded to 2 decimals; for example
    ''' 7.5% of 1234 gives 92.55. A percentage of 0 leaves the amount untouched, so a fixed amount
    ''' from the tax record survives.
    ''' </summary>
    Private Sub txtPercentage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTDPercentage.TextChanged
        Try
            If IsNumeric(txtTDPercentage.Text) Then
                If txtTDPercentage.Text = "" Then
                    txtTDPercentage.Text = 0
                End If
                If Trim(txtTDAmount.Text) = "" Then
                    txtTDAmount.Text = 0
                End If
                ' The trimmed text is compared with the number 0, so "0.0" also counts as zero.
                If Trim(txtTDPercentage.Text) <> 0 Then
                    If txtTDAmount.Text = "" Or txtTDPercentage.Text = "" Or txtTDAmount.Text = "" Or Not IsNumeric(txtTDAmount.Text) Or Not IsNumeric(txtTDPercentage.Text) Or Not IsNumeric(txtTDTaxAmount.Text) Then
                        Exit Sub
                    End If
                    txtTDAmount.Text = Math.Round((CDbl((txtTDPercentage.Text) / 100) * CDbl(txtTDTaxAmount.Text)), 2)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "txtTaxableAmount_TextChanged")
        End Try

    End Sub

#End Region

#Region "options"

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click

        Try

            wp_Clear()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Adjusts the gross amount by the entered tax before saving. wp_Add and wp_Edit then recompute
    ''' the gross from all rows, so their result is what remains displayed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try

            If wf_Isvalid() Then

                If lblSign.Text = "+" Then
                    txtTaxDGrossAmount.Text = CType(txtTaxDGrossAmount.Text, Double) + CType(txtTDAmount.Text, Double)
                ElseIf lblSign.Text = "-" Then
                    txtTaxDGrossAmount.Text = CType(txtTaxDGrossAmount.Text, Double) - CType(txtTDAmount.Text, Double)
                End If
                ' Nothing for a Long is 0, so this is true exactly when no grid row has been
                ' loaded into the editor.
                If wl_TstaticID = Nothing Then
                    wp_Add()
                Else
                    wp_Edit()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Soft-deletes the current grid row. It is flagged IsDeleted rather than removed, so it stays
    ''' in the table but wp_CalculateTaxDifference ignores it. The gross amount is reversed by the
    ''' amount in the editor according to its sign. For example, gross 1050 minus a +50 line gives
    ''' 1000, and tax = 1000 - total 1000 = 0.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim ll_QuoteID As Long
        Dim dr_rowtodelete As DataRow

        Try

            If grdtax.RowCount = 0 Then
                MsgBox(" Please Select A record To Delete.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If wl_TstaticID > 0 Then
                ' The row to flag is taken from the grid's current row, which a cell click also
                ' loaded into wl_TstaticID.
                ll_QuoteID = grdtax.CurrentRow.Cells("QTaxStaticID").Value
                dr_rowtodelete = dtTaxDetail.Rows.Find(ll_QuoteID)
                dr_rowtodelete.Item("IsDeleted") = True

                If lblSign.Text = "+" Then
                    txtTaxDGrossAmount.Text = Math.Round(CType(txtTaxDGrossAmount.Text, Double) - CType(txtTDAmount.Text, Double), 2)
                    txtTaxAmount.Text = Math.Round(CType(txtTaxDGrossAmount.Text, Double) - CType(txtTaxDTotalAmount.Text, Double), 2)
                ElseIf lblSign.Text = "-" Then
                    txtTaxDGrossAmount.Text = Math.Round(CType(txtTaxDGrossAmount.Text, Double) + CType(txtTDAmount.Text, Double), 2)
                    txtTaxAmount.Text = Math.Round(CType(txtTaxDGrossAmount.Text, Double) - CType(txtTaxDTotalAmount.Text, Double), 2)
                End If

                Call wp_Clear()

            Else
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the results back to the quotation form: the billed amount is the gross, and the tax
    ''' is gross minus total. For example, gross 1080 and total 1000 give tax 80.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try

            ObjectForm.ObjFrmQuotation.txtBilledAmount.Text = Math.Round(Val(txtTaxDGrossAmount.Text), 2)
            ObjectForm.ObjFrmQuotation.txtTaxAmount.Text = Math.Round(Val(txtTaxDGrossAmount.Text) - Val(txtTaxDTotalAmount.Text), 2)
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' After the user confirms, closes this form, writes the totals back to the quotation form, and
    ''' then opens the tax maintenance form as an MDI child or focuses it if it is already open.
    ''' </summary>
    Private Sub btnAddTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTax.Click

        Try
            If MessageBox.Show("This will close the current form!", "About to close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()
                ObjectForm.ObjFrmQuotation.txtTaxAmount.Text = Math.Round(CDbl(txtTaxDGrossAmount.Text) - CDbl(txtTaxDTotalAmount.Text), 2)
                ObjectForm.ObjFrmQuotation.txtBilledAmount.Text = Math.Round(CDbl(txtTaxDGrossAmount.Text), 2)
                If IsNothing(ObjectForm.ObjFrmTax) Then
                    ObjectForm.ObjFrmTax = New frmTax
                    ObjectForm.ObjFrmTax.MdiParent = BasCommon.ow_Main
                    ObjectForm.ObjFrmTax.Show()
                Else
                    ObjectForm.ObjFrmTax.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the combo, so taxes added meanwhile in the tax maintenance form become selectable.
    ''' </summary>
    Private Sub btnRefresh_Tax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh_Tax.Click

        Try

            wp_FillCombo()
            cboTax.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Loads active taxes sorted by name, leaving nothing selected. The percentage is not needed
    ''' here, because SelectionChangeCommitted queries it per tax.
    ''' </summary>
    Private Sub wp_FillCombo()

        Dim ls_Sql As String

        Try

            ls_Sql = "SELECT taxID, taxName from Tax WHERE TaxIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY TaxName"
            cboTax.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            cboTax.DisplayMember = "taxName"
            cboTax.ValueMember = "taxID"
            If cboTax.Items.Count > 0 Then
                cboTax.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ls_Sql = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Nets all non-deleted tax lines: additions are summed, deductions subtracted, with rounding
    ''' to 2 decimals at each step. Gross = total + net. For example, total 1000 with lines +50 and
    ''' -20 gives net 30 and gross 1030, and the tax box shows 30.
    ''' </summary>
    Private Sub wp_CalculateTaxDifference()

        Dim dr As DataRow
        Dim ld_taxAmt As Double = 0

        Try
            For Each dr In dtTax.Rows
                If dr("IsDeleted") = False Then
                    If dr("taxAddDeduct") = True Then
                        ld_taxAmt = Math.Round(ld_taxAmt + CDbl(dr("QTaxAmount")), 2)
                    ElseIf dr("taxAddDeduct") = False Then
                        ld_taxAmt = Math.Round(ld_taxAmt - CDbl(dr("QTaxAmount")), 2)
                    End If
                End If
            Next

            txtTaxDGrossAmount.Text = Math.Round(CDbl(txtTaxDTotalAmount.Text) + ld_taxAmt, 2)
            txtTaxAmount.Text = ld_taxAmt

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ld_taxAmt = 0
            dr = Nothing
        End Try

    End Sub

#End Region

#Region "SecurityBlock"

    ''' <summary>
    ''' Applies the shared application background colour to the form and its toolbar.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor
            TlStrip.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the view right of the current profile for module id 6. btnAddTax, which opens the tax
    ''' maintenance form, is enabled only when that right is True.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Dim ls_SQL As String
        Dim lb_CanView As Boolean
        Try
            ls_SQL = "SELECT prCanView FROM ProfileRights WHERE modID = " & 6 & " AND profID = " & ObjectForm.gl_ProfileID
            lb_CanView = clsDataStore.Access.GetSingleValue(ls_SQL)
            If lb_CanView = True Then
                btnAddTax.Enabled = True
            Else
                btnAddTax.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Replaces any non-numeric entry with 0, so the other handlers always read a number here;
    ''' validation then rejects a zero amount.
    ''' </summary>
    Private Sub txtTDAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTDAmount.TextChanged
        Try
            If Not IsNumeric(txtTDAmount.Text) Then
                txtTDAmount.Text = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")

        End Try
    End Sub
#End Region

End Class
