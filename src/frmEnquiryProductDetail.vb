' A dialog that adds or edits one product line in an enquiry's product DataTable handed in by the
' caller. Before showing it, the caller sets EnquiryProdDetail and, to edit an existing line,
' StaticID. Load fills the product list from active products and, when StaticID is above zero,
' copies the matching row into the boxes. Save validates, then appends a new row when StaticID is
' zero or overwrites the found row otherwise, and closes the form. Because the property holds the
' caller's table reference, the caller sees the change directly. Editing Qty or Rate recomputes
' Amount, and picking a product loads its price as the rate.
Imports System.ComponentModel

Public Class frmEnquiryProductDetail
    Implements ITransaction

#Region "Variables Declaration"

    ''' <summary>
    ''' Primary-key value used with Rows.Find to locate the line being edited. Zero means a new
    ''' line, so the table needs a primary key for edit mode.
    ''' </summary>
    Private wl_EPStaticID As Long
    Private dt_ProductDetail As DataTable
    ''' <summary>
    ''' Set True only when Add Product opens a fresh product form.
    ''' </summary>
    Public wb_Flag As Boolean = False

#End Region

#Region "Public Property"

    Public Property StaticID() As Long
        Get
            Return (wl_EPStaticID)
        End Get
        Set(ByVal Value As Long)

            wl_EPStaticID = Value

        End Set
    End Property

    Public Property EnquiryProdDetail() As DataTable
        Get
            Return (dt_ProductDetail)
        End Get
        Set(ByVal Value As DataTable)

            dt_ProductDetail = Value

        End Set
    End Property

#End Region

#Region "Interface Implementation"

    ''' <summary>
    ''' Returns True only when a product is chosen and Rate, Qty and Amount are numeric. Each
    ''' failing field gets an error icon and takes focus. A Qty failure leaves through Exit Try, so
    ''' nothing reaches a Return and the function yields the Boolean default, False; a caught
    ''' exception does the same.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        Dim lb_IsValid As Boolean
        Dim ls_ProcName As String = ""
        Try
            lb_IsValid = True

            ' SelectedValue is Nothing after wp_Fill clears the selection, so the user must pick a
            ' product explicitly.
            If IsNothing(Me.cboProduct.SelectedValue) = True Then
                lb_IsValid = False
                errProvider.SetError(Me.cboProduct, "Please Select a Product Name")
                Me.cboProduct.Focus()
            Else
                errProvider.SetError(Me.cboProduct, "")
            End If

            If IsNumeric(Me.txtRate.Text) Then
                errProvider.SetError(Me.txtRate, "")
            Else
                lb_IsValid = False
                errProvider.SetError(Me.txtRate, "Please Enter Numeric Value In Rate.")
                Me.txtRate.Focus()
            End If

            If Me.txtQty.Text <> "" Then
                If IsNumeric(Me.txtQty.Text) Then
                    errProvider.SetError(Me.txtQty, "")
                Else
                    lb_IsValid = False
                    errProvider.SetError(Me.txtQty, "Please Enter Numeric Value In Qty.")
                    Me.txtQty.Focus()
                    ' Leaving here skips the Amount check, so an Amount error icon from an earlier
                    ' attempt stays as it was.
                    Exit Try
                End If
            ElseIf Me.txtQty.Text = "" Then
                lb_IsValid = False
                errProvider.SetError(Me.txtQty, "Please Enter Numeric Value In Qty.")
                Me.txtQty.Focus()
                Exit Try
            End If

            If IsNumeric(Me.txtAmount.Text) Then
                errProvider.SetError(Me.txtAmount, "")
            Else
                lb_IsValid = False
                errProvider.SetError(Me.txtAmount, "Please Enter Numeric Value In Amount.")
                Me.txtAmount.Focus()
            End If

            If lb_IsValid = False Then
                Return (False)
            End If

            Return (True)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        Finally
            ls_ProcName = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds a detached row with the table's schema, fills it from the boxes and appends it. Qty
    ''' is rounded to 4 places and Rate to 2 places.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add

        Dim dr_NewRow As DataRow
        dr_NewRow = dt_ProductDetail.NewRow
        Dim ld_Qty As Double

        Try

            dr_NewRow("ProdID") = cboProduct.SelectedValue
            dr_NewRow("ProdName") = cboProduct.Text
            If txtQty.Text = "" Then
                dr_NewRow("Qty") = 0
            Else
                ld_Qty = Math.Round(Val(txtQty.Text), 4)
                dr_NewRow("Qty") = ld_Qty
            End If
            If txtRate.Text = "" Then
                dr_NewRow("Rate") = 0
            Else
                dr_NewRow("Rate") = Math.Round(Val(txtRate.Text), 2)
            End If
            If txtAmount.Text = "" Then
                dr_NewRow("Amount") = 0
            Else
                ' Amount is not read from its box; the raw rate text is converted implicitly and
                ' multiplied by the rounded qty. With Rate "2.499" and Qty "2", Rate is stored as
                ' 2.5 and Amount as Round(4.998, 2) = 5. The Amount box only decides whether the
                ' stored value is zero.
                dr_NewRow("Amount") = Math.Round(txtRate.Text * ld_Qty, 2)
            End If
            dt_ProductDetail.Rows.Add(dr_NewRow)
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        Finally
            dr_NewRow = Nothing
        End Try

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    ''' <summary>
    ''' Overwrites the row whose key equals StaticID. Unlike wp_Add, Amount comes from the Amount
    ''' box and is not recomputed. Blank boxes store 0.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit

        Dim llng_Position As Long


        Try

            Dim dr_foundRow As DataRow
            dr_foundRow = dt_ProductDetail.Rows.Find(wl_EPStaticID)
            ' When Find returns Nothing, IndexOf gives -1 and the Rows(-1) access below throws.
            ' The Catch then reports it and the form stays open.
            llng_Position = dt_ProductDetail.Rows.IndexOf(dr_foundRow)

            With dt_ProductDetail
                .Rows(llng_Position).Item("ProdID") = cboProduct.SelectedValue
                .Rows(llng_Position).Item("ProdName") = (cboProduct.Text)
                .Rows(llng_Position).Item("Qty") = Math.Round(IIf(txtQty.Text = "", 0, Val(txtQty.Text)), 4)
                .Rows(llng_Position).Item("Amount") = Math.Round(IIf(txtAmount.Text = "", 0, Val(txtAmount.Text)), 2)
                ' IIf evaluates both branches, but Val("") returns 0, so a blank rate does not
                ' throw here.
                .Rows(llng_Position).Item("Rate") = IIf(txtRate.Text = "", 0, Math.Round(Val(txtRate.Text), 2))

            End With

            dr_foundRow = Nothing

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        Finally
            llng_Position = 0
        End Try

    End Sub

    ''' <summary>
    ''' Binds the combo to active products ordered by name, with ProdID as the value and ProdName as
    ''' the text.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_Query As String
        Try

            ls_Query = "SELECT ProdID, ProdName FROM Product  WHERE ProdIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY ProdName"
            Me.cboProduct.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            Me.cboProduct.DisplayMember = ("ProdName")
            Me.cboProduct.ValueMember = ("ProdID")
            If Me.cboProduct.Items.Count > 0 Then
                ' After these two assignments the combo ends with no selection, which wf_Isvalid
                ' treats as "no product chosen".
                Me.cboProduct.SelectedIndex = 0
                Me.cboProduct.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        Finally
            ls_Query = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Copies the row keyed by StaticID into the controls. Setting SelectedValue in code does not
    ''' raise SelectionChangeCommitted, so the rate is not reloaded from Product.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Try

            Dim dr_Row As DataRow

            dr_Row = dt_ProductDetail.Rows.Find(wl_EPStaticID)

            cboProduct.SelectedValue = CInt(dr_Row("ProdID"))
            txtAmount.Text = dr_Row("Amount")
            ' These assignments fire the TextChanged handlers. Qty is multiplied by the rate then
            ' in the box, and Rate afterwards by the new Qty, so the shown Amount ends as Qty
            ' times Rate rather than the stored Amount. For example, a row with Qty 2, Rate 5 and
            ' Amount 9 shows 10.
            txtQty.Text = dr_Row("Qty")
            txtRate.Text = dr_Row("Rate")

            dr_Row = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try

    End Sub

#End Region

#Region "Events"

    Private Sub frmEnquiryProductDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Defaults are set before wp_Retrieve so that a retrieved row overwrites them. Setting
            ' them also fires the TextChanged handlers.
            Me.txtQty.Text = 1
            Me.txtAmount.Text = 0
            Me.txtRate.Text = 0
            Me.wp_CheckRightsOnLoad()

            Call wp_Fill()

            ' wp_Fill must run first, so the combo has a data source before wp_Retrieve sets
            ' SelectedValue.
            If wl_EPStaticID > 0 Then
                Call wp_Retrieve()
            End If
            Me.WindowState = FormWindowState.Normal

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

    Private Sub frmEnquiryProductDetail_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing

        Try
            ' Clears the global reference so the next request creates a fresh instance instead of
            ' reusing a closing form.
            wl_EPStaticID = 0
            ObjectForm.ObjFrmEnquiryProductDetail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes Amount as Qty times Rate only when both boxes hold numbers. Otherwise the GoTo
    ''' leaves Amount unchanged.
    ''' </summary>
    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged

        Try
            If Me.txtRate.Text = "" Or IsNumeric(Me.txtRate.Text) = False Then
                GoTo Exittext
            End If
            If Me.txtQty.Text = "" Or IsNumeric(Me.txtQty.Text) = False Then
                GoTo Exittext
            End If

            If Not txtQty.Text = "" Then
                Me.txtAmount.Text = CDbl(Me.txtQty.Text) * CDbl(Me.txtRate.Text)
                errProvider.SetError(Me.txtQty, "")
            End If

Exittext:
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors txtQty_TextChanged, so whichever box changes, Amount follows the product of both.
    ''' </summary>
    Private Sub txtRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRate.TextChanged
        Try
            If Me.txtRate.Text = "" Or IsNumeric(Me.txtRate.Text) = False Then
                GoTo Exittext
            End If
            If Me.txtQty.Text = "" Or IsNumeric(Me.txtQty.Text) = False Then
                GoTo Exittext
            End If
            Me.txtAmount.Text = CDbl(Me.txtQty.Text) * CDbl(Me.txtRate.Text)
Exittext:
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try
    End Sub

    ''' <summary>
    ''' Raised only by user picks. Setting txtRate here fires txtRate_TextChanged, so Amount updates
    ''' to the new price times the current Qty.
    ''' </summary>
    Private Sub cboProduct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProduct.SelectionChangeCommitted
        Try
            Dim ls_Qry As String
            Dim ldbl_Price As Double
            ls_Qry = "SELECT prodPrice FROM Product WHERE ProdID =" & cboProduct.SelectedValue
            ldbl_Price = CDbl(clsDataStore.Access.GetSingleValue(ls_Qry))

            txtRate.Text = ldbl_Price.ToString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try
    End Sub

    ''' <summary>
    ''' After the user confirms, closes this dialog, which also clears its global reference through
    ''' the Closing handler. The code after Close still runs and then opens the product form, or
    ''' focuses it if one already exists.
    ''' </summary>
    Private Sub btnAddProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProduct.Click

        Try

            If (MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK) Then

                Me.Close()

                If IsNothing(ObjectForm.ObjFrmProduct) = True Then
                    ObjectForm.ObjFrmProduct = New frmProduct
                    ObjectForm.ObjFrmProduct.MdiParent = ow_Main
                    wb_Flag = True
                    ObjectForm.ObjFrmProduct.Show()
                Else
                    ObjectForm.ObjFrmProduct.Focus()
                    Exit Sub
                End If

            Else

                Exit Sub

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            Call wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing add or edit depends on StaticID, which the caller must set before showing the form.
    ''' Both paths close the form when they succeed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() = True Then
                If wl_EPStaticID = 0 Then
                    Call wp_Add()
                Else
                    Call wp_Edit()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try
    End Sub

    Private Sub btnSearchProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchProduct.Click
        Try
            If cboProduct.Text <> "" Then
                Call wp_FillComboProduct()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try
    End Sub

#End Region

#Region "My Routines"

    ''' <summary>
    ''' Rebinds the combo to active products whose name contains the typed text, ordered by name. It
    ''' builds the query with ClsConditionBuilder on top of the active-product base query. Unlike
    ''' wp_Fill, it leaves whatever selection the binding produces.
    ''' </summary>
    Public Sub wp_FillComboProduct()
        Dim lClsConditionBuilder As ClsConditionBuilder

        lClsConditionBuilder = New ClsConditionBuilder

        Try

            Dim ls_Qry As String


            ls_Qry = "SELECT ProdId,ProdName From Product WHERE ProdIsActive = " & ClsValueParser.BooleanValue(True) & " "
            lClsConditionBuilder.BaseQuery = ls_Qry

            If cboProduct.Text <> "" Then

                ' When HasSpecialChr reports True, an error icon is shown and the combo keeps its
                ' current list.
                If HasSpecialChr(cboProduct.Text) = True Then
                    errProvider.SetError(cboProduct, "A search string cannot contain any of the following characters:" & vbCrLf & _
                        "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(cboProduct, "")
                    lClsConditionBuilder.Add("ProdName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, cboProduct.Text, Nothing, True)
                End If

            End If

            ' ORDER BY is appended after GetQuery, so it follows any condition the builder added.
            ls_Qry = lClsConditionBuilder.GetQuery
            ls_Qry = ls_Qry & "  ORDER BY ProdName "

            cboProduct.DataSource = clsDataStore.Access.FillStatement(ls_Qry)
            cboProduct.DisplayMember = ("ProdName")
            cboProduct.ValueMember = ("ProdID")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try
    End Sub

    ''' <summary>
    ''' Enables Add Product only when this user's profile has prCanView set for the Product module.
    ''' Any exception is swallowed, which leaves the button as the designer set it.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Try

            Dim ls_Query As String
            Dim lb_Rights As Boolean
            ls_Query = "SELECT prCanView FROM ProfileRights WHERE modID = " & CStr(EnumFromToolStrip.Product) & " AND profID = " & ObjectForm.gl_ProfileID
            lb_Rights = clsDataStore.Access.GetSingleValue(ls_Query)

            If lb_Rights = True Then
                Me.btnAddProduct.Enabled = True
            Else
                Me.btnAddProduct.Enabled = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to both the form and its tool strip.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try

            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_PROGRAMNAME)
        End Try
    End Sub

#End Region

End Class
