''' <summary>
''' Modal add/edit of one quotation line, opened by frmQuotationHeader (btnAdd: StaticID 0,
''' btnEdit: StaticID = the line's QDetailStaticID). It edits the caller's line table tblQuotDetail
''' in place (columns QDetailStaticID, QDID, ProdID, ProdName, ProdDescription, qdUnit, Qty, Rate,
''' Amount, IsDeleted) and sets ChangeFlag when a row was added or changed; the caller then
''' re-totals the lines and saves them to QuotationDetails. Amount = Qty x Rate.
''' </summary>
Public Class frmQuotationDetail
    Implements ITransaction

    ''' <summary>
    ''' Holds 0 for a new line; otherwise it is the key passed to tblQuotDetail.Rows.Find, which
    ''' needs a primary key on the caller's table.
    ''' </summary>
    Private wl_QDStaticID As Long
    Private dt_QuotDetail As DataTable
    ''' <summary>
    ''' Reset to False on load and set only by wp_Add and wp_Edit, just before the dialog closes.
    ''' </summary>
    Private wb_ChangeFlag As Boolean

#Region "Properties"
    ''' <summary>0 adds a line; any other value edits the line with that QDetailStaticID.</summary>
    Public Property StaticID() As Long
        Get
            Return wl_QDStaticID
        End Get
        Set(ByVal value As Long)
            wl_QDStaticID = value
        End Set
    End Property

    Public Property tblQuotDetail() As DataTable
        Get
            Return dt_QuotDetail
        End Get
        Set(ByVal value As DataTable)
            dt_QuotDetail = value
        End Set
    End Property

    ''' <summary>True once a line was added or changed.</summary>
    Public Property ChangeFlag() As Boolean
        Get
            Return wb_ChangeFlag
        End Get
        Set(ByVal value As Boolean)
            wb_ChangeFlag = value
        End Set
    End Property
#End Region

#Region "ITransaction"
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim lb_Valid As Boolean = True
        Try
            ' SelectedValue stays Nothing while wp_Fill's SelectedIndex of -1 holds, so a product
            ' must be picked.
            If IsNothing(cboProduct.SelectedValue) Then
                lb_Valid = False
                errProvider.SetError(cboProduct, "Please Select a Product Name")
            Else
                errProvider.SetError(cboProduct, "")
            End If
            ' Qty must be a number above 0, so 0 and -1 fail. Rate may be any number, including 0
            ' or a negative value.
            If IsNumeric(txtQty.Text) AndAlso CDbl(txtQty.Text) > 0 Then
                errProvider.SetError(txtQty, "")
            Else
                lb_Valid = False
                errProvider.SetError(txtQty, "Please Enter Numeric Value In Qty.")
            End If
            If IsNumeric(txtRate.Text) Then
                errProvider.SetError(txtRate, "")
            Else
                lb_Valid = False
                errProvider.SetError(txtRate, "Please Enter Numeric Value In Rate.")
            End If
        Catch ex As Exception
            lb_Valid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Return lb_Valid
    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
        Try
            ' The row is filled by wp_SetRow before Rows.Add, so it enters the table complete.
            Dim ldr_Row As DataRow = dt_QuotDetail.NewRow
            wp_SetRow(ldr_Row)
            dt_QuotDetail.Rows.Add(ldr_Row)
            wb_ChangeFlag = True
            ' Closing returns control to the caller, which reads ChangeFlag.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            ' The existing row is changed in place. If Find returns Nothing, wp_SetRow fails, the
            ' error is shown and the dialog stays open.
            wp_SetRow(dt_QuotDetail.Rows.Find(wl_QDStaticID))
            wb_ChangeFlag = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Active products, and the edited line's own product even if it is no longer active.
            Dim ll_ProdID As Long = 0
            ' For an edited line on product 7, the query gets "OR prodID = 7", so that product
            ' stays listed even if inactive. A new line passes 0.
            If wl_QDStaticID > 0 Then ll_ProdID = CLng(dt_QuotDetail.Rows.Find(wl_QDStaticID)("ProdID"))
            cboProduct.DataSource = clsDataStore.Access.FillStatement("SELECT prodID, prodName FROM Product WHERE prodIsActive = " & ClsValueParser.BooleanValue(True) & _
                                                                      " OR prodID = " & ll_ProdID & " ORDER BY prodName")
            cboProduct.DisplayMember = "prodName"
            cboProduct.ValueMember = "prodID"
            ' No item is preselected; for an edit, wp_Retrieve then picks the line's product.
            cboProduct.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            Dim ldr_Row As DataRow = dt_QuotDetail.Rows.Find(wl_QDStaticID)
            ' Setting the value in code does not raise SelectionChangeCommitted, so the line's
            ' stored description and rate are kept rather than the product's current ones.
            cboProduct.SelectedValue = CInt(ldr_Row("ProdID"))
            txtDescription.Text = ldr_Row("ProdDescription") & ""
            txtUnit.Text = ldr_Row("qdUnit") & ""
            ' Setting Qty and Rate raises txtQtyRate_TextChanged, which recomputes the amount
            ' shown.
            txtQty.Text = ldr_Row("Qty") & ""
            txtRate.Text = ldr_Row("Rate") & ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
#End Region

#Region "Events"
    Private Sub frmQuotationDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Icon = My.Resources.GalbetiaLogo
            wb_ChangeFlag = False
            ' Defaults for a new line, which wp_Retrieve overwrites when editing. Setting Qty and
            ' Rate already shows an amount of 0.
            txtUnit.Text = "nos."
            txtQty.Text = "1"
            txtRate.Text = "0"
            wp_Fill()
            If wl_QDStaticID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ' A chosen product brings its price and description.
    Private Sub cboProduct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduct.SelectionChangeCommitted
        Dim ldt_Product As DataTable
        Try
            If IsNothing(cboProduct.SelectedValue) Then Exit Sub
            ' Runs only on a choice the user makes in the list, and replaces the rate and
            ' description with the product's own.
            ldt_Product = wf_FillStatement("SELECT prodPrice, prodDescription FROM Product WHERE prodID = ?", cboProduct.SelectedValue)
            If ldt_Product.Rows.Count > 0 Then
                ' A null price becomes "" through the & "" concatenation, which Val turns into 0,
                ' so the rate box always gets a number.
                txtRate.Text = Val(ldt_Product.Rows(0)("prodPrice") & "")
                txtDescription.Text = ldt_Product.Rows(0)("prodDescription") & ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub txtQtyRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged, txtRate.TextChanged
        Try
            If IsNumeric(txtQty.Text) And IsNumeric(txtRate.Text) Then
                ' Both boxes must be numeric; for example, Qty 3 and Rate 12.5 show 37.5.
                ' Otherwise the amount box is emptied.
                txtAmount.Text = Math.Round(CDbl(txtQty.Text) * CDbl(txtRate.Text), 2)
            Else
                txtAmount.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                ' The choice follows the StaticID the caller set before showing the dialog.
                If wl_QDStaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

    ' Writes the dialog's values into a line of tblQuotDetail.
    Private Sub wp_SetRow(ByVal ldr_Row As DataRow)
        ' Qty keeps 4 decimals and Rate 2, and Amount is computed from the rounded values. For
        ' example, Qty 1.23456 and Rate 10.006 become 1.2346 and 10.01, giving Amount 12.36 (from
        ' 12.358346).
        Dim ld_Qty As Double = Math.Round(CDbl(txtQty.Text), 4)
        Dim ld_Rate As Double = Math.Round(CDbl(txtRate.Text), 2)
        ldr_Row("ProdID") = cboProduct.SelectedValue
        ' The displayed name is stored beside the id.
        ldr_Row("ProdName") = cboProduct.Text
        ' The description is capped at 255 characters and the unit at 50; an empty unit falls back
        ' to "nos.".
        ldr_Row("ProdDescription") = Mid(Trim(txtDescription.Text), 1, 255)
        ldr_Row("qdUnit") = IIf(Trim(txtUnit.Text) = "", "nos.", Mid(Trim(txtUnit.Text), 1, 50))
        ldr_Row("Qty") = ld_Qty
        ldr_Row("Rate") = ld_Rate
        ldr_Row("Amount") = Math.Round(ld_Qty * ld_Rate, 2)
    End Sub

End Class
