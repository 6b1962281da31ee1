''' <summary>
''' Enquiry closure dialog, opened by frmEnquiryStatus (Update Enquiry) with StaticID = the enquiry
''' id; the caller re-runs its wp_Fill afterwards. It closes an open enquiry (enqStatus_syscID 0) as
''' Booked (1), Lost (2) or Cancelled (3), the sysChild rows of syspID 1, with a reason from
''' usrChild (usrpID 5 booked, 6 lost, 7 cancel reasons, as the wizard seeds them), the status date
''' and the status remarks. A booking also records what was ordered: the enquiry's EnquiryProduct
''' lines, as edited here, become its OrderProduct rows, and the booked amount, incentive and
''' payment details are written to Enquiry. These are the columns the status reports, dashboards
''' and enquiry history read, and the ones frmReOpenEnquiry resets.
''' </summary>
Public Class frmUpdateEnquiry
    Implements ITransaction

    ' usrParent.usrpID of the booked reasons; lost and cancel reasons follow as 6 and 7, so the
    ' reason list of status n is usrpID 4 + n.
    Private Const BookedReasonParent As Long = 5
    ' usrParent.usrpID 'Payment Mode' (enqPaymentType_usrcID).
    Private Const PaymentModeParent As Long = 10
    ''' <summary>
    ''' The syscID of Booked. Only this status enables the booking group, fills the booking columns
    ''' in wp_Edit and inserts OrderProduct rows.
    ''' </summary>
    Private Const StatusBooked As Long = 1

    ''' <summary>
    ''' This is set through StaticID before Load. Every query in the dialog keys on it, including
    ''' the WHERE of the closing UPDATE.
    ''' </summary>
    Private wl_enqID As Long
    ''' <summary>
    ''' This holds the date part of enqDate and is the lower bound for the status date. When enqDate
    ''' is null it is Date.MinValue, so any status date passes that check.
    ''' </summary>
    Private wd_EnqDate As Date
    ''' <summary>
    ''' The grid is bound to this table and edits land in it directly. wp_ProductChanged keeps its
    ''' amounts current, and wp_Edit inserts one OrderProduct row per row of it.
    ''' </summary>
    Private wdt_Product As DataTable

    ''' <summary>The enquiry to close. Set before ShowDialog.</summary>
    Public Property StaticID() As Long
        Get
            Return wl_enqID
        End Get
        Set(ByVal value As Long)
            wl_enqID = value
        End Set
    End Property

#Region "ITransaction"
    ''' <summary>
    ''' Every check runs even after one fails, and each either sets or clears its own error. This
    ''' way all problems show at once, and marks from an earlier attempt disappear once they are
    ''' corrected.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim lb_Valid As Boolean = True
        Try
            If IsNothing(cboStatus.SelectedValue) Then
                lb_Valid = False
                errProvider.SetError(cboStatus, "Please select the status.")
            Else
                errProvider.SetError(cboStatus, "")
            End If
            ' A reason is asked for only when reasons of that status exist.
            If cboReason.Items.Count > 0 And IsNothing(cboReason.SelectedValue) Then
                lb_Valid = False
                errProvider.SetError(cboReason, "Please select the reason.")
            Else
                errProvider.SetError(cboReason, "")
            End If
            ' Only date parts are compared, so a status date on the same day as the enquiry
            ' passes.
            If dtpStatusDate.Value.Date < wd_EnqDate Then
                lb_Valid = False
                errProvider.SetError(dtpStatusDate, "The status date cannot be before the enquiry date.")
            Else
                errProvider.SetError(dtpStatusDate, "")
            End If
            ' A blank box passes here, and wp_Edit's Val turns it into 0. For example, "12a" is
            ' flagged, while "" is saved as 0.
            For Each ltxt As TextBox In New TextBox() {txtBookedAmount, txtIncentive, txtAmountPaid}
                If Trim(ltxt.Text) <> "" And Not IsNumeric(ltxt.Text) Then
                    lb_Valid = False
                    errProvider.SetError(ltxt, "Please enter a numeric value.")
                Else
                    errProvider.SetError(ltxt, "")
                End If
            Next
        Catch ex As Exception
            lb_Valid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Return lb_Valid
    End Function

    ''' <summary>
    ''' Both lists start with nothing selected, so the user must pick a status. The status list is
    ''' not filtered by any active flag, but the payment modes are.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            cboStatus.DataSource = clsDataStore.Access.FillStatement("SELECT syscID, syscName FROM sysChild WHERE syspID = 1 ORDER BY syscID")
            cboStatus.DisplayMember = "syscName"
            cboStatus.ValueMember = "syscID"
            ' This fires cboStatus_SelectedIndexChanged, which empties the reason list and leaves
            ' the booking group disabled.
            cboStatus.SelectedIndex = -1

            cboPaymentType.DataSource = clsDataStore.Access.FillStatement("SELECT usrcID, usrcName FROM usrChild WHERE usrpID = " & PaymentModeParent & _
                                                                         " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName")
            cboPaymentType.DisplayMember = "usrcName"
            cboPaymentType.ValueMember = "usrcID"
            cboPaymentType.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' A missing enquiry returns before wdt_Product is loaded. An already closed one still loads
    ''' its products, so the form shows them with Save disabled.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ldt_Enquiry As DataTable
        Try
            ldt_Enquiry = wf_FillStatement("SELECT enqID, enqName, enqDate, enqStatus_syscID FROM Enquiry WHERE enqID = ?", wl_enqID)
            If ldt_Enquiry.Rows.Count = 0 Then
                MsgBox("Enquiry No. " & wl_enqID & " is not found.", MsgBoxStyle.Exclamation, "EQMS")
                btnSave.Enabled = False
                Exit Sub
            End If
            ' Appending "" turns a DBNull name into empty text. For example, enquiry 42 with no
            ' name shows "42 - ".
            txtEnquiry.Text = wl_enqID & " - " & ldt_Enquiry.Rows(0)("enqName") & ""
            If IsDBNull(ldt_Enquiry.Rows(0)("enqDate")) Then
                wd_EnqDate = Date.MinValue
            Else
                wd_EnqDate = CDate(ldt_Enquiry.Rows(0)("enqDate")).Date
            End If
            ' Any status other than 0 counts as closed.
            If CLng(ldt_Enquiry.Rows(0)("enqStatus_syscID")) <> 0 Then
                MsgBox("Enquiry No. " & wl_enqID & " is already closed.", MsgBoxStyle.Information, "EQMS")
                btnSave.Enabled = False
            End If

            ' The enquiry's products, as the order lines of a booking.
            wdt_Product = wf_FillStatement("SELECT EnquiryProduct.prodID, Product.prodName, EnquiryProduct.epQuantity AS opQuantity," & _
                                                            " EnquiryProduct.epRate AS opRate, EnquiryProduct.epAmount AS opAmount" & _
                                                            " FROM EnquiryProduct LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID" & _
                                                            " WHERE EnquiryProduct.enqID = ? ORDER BY EnquiryProduct.epID", wl_enqID)
            ' The handler is attached before binding, so each grid edit of quantity or rate
            ' recalculates that line.
            AddHandler wdt_Product.ColumnChanged, AddressOf wp_ProductChanged
            grdProduct.DataSource = wdt_Product
            ' prodID stays in the table for the OrderProduct insert even though it is hidden.
            ' Amount is read-only because it is derived.
            grdProduct.Columns("prodID").Visible = False
            grdProduct.Columns("prodName").HeaderText = "Product"
            grdProduct.Columns("prodName").ReadOnly = True
            grdProduct.Columns("opQuantity").HeaderText = "Qty"
            grdProduct.Columns("opRate").HeaderText = "Rate"
            grdProduct.Columns("opAmount").HeaderText = "Amount"
            grdProduct.Columns("opAmount").ReadOnly = True
            ' The starting total sums the stored epAmount values as they are; they are not
            ' recomputed from quantity times rate.
            wp_SetBookedAmount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>Writes the closure: Enquiry's status columns and, for a booking, OrderProduct.</summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        ' Parameters are positional. lo_Values must be filled in the same order as the ? marks
        ' appear in ls_SQL.
        Dim lo_Trans As New clsDataStore.Access.Transaction
        Dim ll_Status As Long
        Dim lb_Booked As Boolean
        Dim ls_SQL As String
        Dim lo_Values As New List(Of Object)
        Dim ldr_Row As DataRow
        Try
            ll_Status = CLng(cboStatus.SelectedValue)
            lb_Booked = (ll_Status = StatusBooked)

            ls_SQL = "UPDATE Enquiry SET enqStatus_syscID = ?, enqStatusDate = ?, enqReason_usrcID = ?, enqStatusRemarks = ?"
            ' The date is sent as text in yyyy-MM-dd form. With no reason selected, wf_ComboValue
            ' writes 0.
            lo_Values.AddRange(New Object() {ll_Status, Format(dtpStatusDate.Value, "yyyy-MM-dd"), wf_ComboValue(cboReason), wf_Text(txtRemarks)})
            If lb_Booked Then
                ls_SQL &= ", enqBookedAmount = ?, enqIncentive = ?, enqPaymentType_usrcID = ?, enqBankName = ?, enqChequeNo = ?" & _
                          ", enqAmountPaid = ?, enqPaymentDate = ?, enqPaymentRemark = ?"
                ' Blank numbers become 0 through Val. The payment date is DBNull unless its
                ' checkbox is ticked.
                lo_Values.AddRange(New Object() {Val(txtBookedAmount.Text), Val(txtIncentive.Text), wf_ComboValue(cboPaymentType), wf_Text(txtBankName), _
                                   wf_Text(txtChequeNo), Val(txtAmountPaid.Text), IIf(dtpPaymentDate.Checked, Format(dtpPaymentDate.Value, "yyyy-MM-dd"), DBNull.Value), _
                                   wf_Text(txtPaymentRemark)})
            Else
                ' A Lost or Cancelled closure overwrites every booking column with 0, '' or NULL,
                ' so it carries no booking data.
                ls_SQL &= ", enqBookedAmount = 0, enqIncentive = 0, enqPaymentType_usrcID = 0, enqBankName = '', enqChequeNo = ''" & _
                          ", enqAmountPaid = 0, enqPaymentDate = NULL, enqPaymentRemark = ''"
            End If
            ' Only an enquiry that is still open is closed.
            ls_SQL &= " WHERE enqID = ? AND enqStatus_syscID = 0"
            ' The enquiry id goes last because its ? is the last placeholder, in the WHERE clause.
            lo_Values.Add(wl_enqID)

            lo_Trans.BeginTransaction()
            ' Zero rows means the enquiry is missing or no longer open, for example closed from
            ' elsewhere after this form loaded. The rollback happens before OrderProduct is
            ' touched.
            If lo_Trans.UpdateStatement(ls_SQL, lo_Values.ToArray()) = 0 Then
                lo_Trans.RollbackTransaction()
                MsgBox("Enquiry No. " & wl_enqID & " is already closed.", MsgBoxStyle.Information, "EQMS")
                Exit Sub
            End If
            ' This runs for every status. A non-booking closure therefore leaves no order lines,
            ' and a booking replaces them instead of appending.
            lo_Trans.DeleteStatement("DELETE FROM OrderProduct WHERE enqID = ?", wl_enqID)
            If lb_Booked Then
                ' Each grid row becomes one OrderProduct row. The & "" before Val turns DBNull
                ' into 0. For example, a blank quantity is stored as 0.
                For Each ldr_Row In wdt_Product.Rows
                    lo_Trans.InsertStatement("INSERT INTO OrderProduct(enqID, prodID, opQuantity, opRate, opAmount) VALUES(?, ?, ?, ?, ?)", wl_enqID, _
                                             ldr_Row("prodID"), Val(ldr_Row("opQuantity") & ""), Val(ldr_Row("opRate") & ""), Val(ldr_Row("opAmount") & ""))
                Next
            End If
            lo_Trans.CommitTransaction()
            MsgBox("Enquiry No. " & wl_enqID & " is closed as " & cboStatus.Text & ".", MsgBoxStyle.Information, "EQMS")
            Me.Close()
        Catch ex As Exception
            ' This undoes any statement already run in the transaction, so Enquiry and
            ' OrderProduct are not left half written.
            lo_Trans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The dialog only closes an existing enquiry, so this interface member and the next two do
    ''' nothing.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' wp_Fill must run before wp_Retrieve. wp_SetBookingControls runs last, so the booking group
    ''' starts disabled until Booked is chosen.
    ''' </summary>
    Private Sub frmUpdateEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Icon = My.Resources.GalbetiaLogo
            dtpStatusDate.Value = Today
            dtpPaymentDate.Value = Today
            ' Unchecked means the payment date is saved as NULL unless the user ticks it.
            dtpPaymentDate.Checked = False
            wp_Fill()
            wp_Retrieve()
            wp_SetBookingControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ' The reason list and the booking controls follow the chosen status.
    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        Dim ll_Status As Long
        Try
            ' SelectedValue is Nothing after SelectedIndex is set to -1. While a list is being
            ' bound, it may also not be a number.
            If IsNothing(cboStatus.SelectedValue) OrElse Not IsNumeric(cboStatus.SelectedValue) Then
                cboReason.DataSource = Nothing
            Else
                ll_Status = CLng(cboStatus.SelectedValue)
                cboReason.DataSource = wf_FillStatement("SELECT usrcID, usrcName FROM usrChild WHERE usrpID = ? AND usrcIsActive = " & _
                                                   ClsValueParser.BooleanValue(True) & " ORDER BY usrcName", BookedReasonParent - 1 + ll_Status)
                cboReason.DisplayMember = "usrcName"
                cboReason.ValueMember = "usrcID"
                ' The reason selection is reset so a reason of the previous status never carries
                ' over. wf_Isvalid then requires a new one whenever the list has items.
                cboReason.SelectedIndex = -1
            End If
            wp_SetBookingControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' wp_Edit runs only when every check passes. It shows its own messages and closes the
            ' form on success.
            If wf_Isvalid() Then
                wp_Edit()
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

    Private Sub grdProduct_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdProduct.DataError
        MsgBox("Please enter a numeric value.", MsgBoxStyle.Exclamation, "EQMS")
        ' This replaces the grid's default error dialog. Cancel keeps the user in the cell instead
        ' of committing a non-numeric value to the table.
        e.Cancel = True
    End Sub
#End Region

#Region "Routines"
    ' Amount = Qty x Rate on every change of a line, and the booked amount is their total.
    Private Sub wp_ProductChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        ' Writing opAmount raises ColumnChanged again, but the column-name test ignores it, so
        ' there is no loop. For example, quantity 3 and rate 12.5 give 37.5.
        Try
            If e.Column.ColumnName = "opQuantity" Or e.Column.ColumnName = "opRate" Then
                ' A cleared quantity or rate is read as 0, so the line amount becomes 0.
                e.Row("opAmount") = Math.Round(Val(e.Row("opQuantity") & "") * Val(e.Row("opRate") & ""), 2)
                wp_SetBookedAmount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_SetBookedAmount()
        ' The total covers every row in the table.
        Dim ld_Total As Double = 0
        For Each ldr_Row As DataRow In wdt_Product.Rows
            ld_Total += Val(ldr_Row("opAmount") & "")
        Next
        ' Any booked amount the user typed is overwritten whenever a line changes. For example,
        ' lines of 37.5 and 100 give "137.5".
        txtBookedAmount.Text = Math.Round(ld_Total, 2)
    End Sub

    Private Sub wp_SetBookingControls()
        ' AndAlso stops before CLng when there is no selection or it is not numeric.
        grpBooking.Enabled = (Not IsNothing(cboStatus.SelectedValue)) AndAlso IsNumeric(cboStatus.SelectedValue) AndAlso CLng(cboStatus.SelectedValue) = StatusBooked
    End Sub

    Private Function wf_ComboValue(ByVal cbo As ComboBox) As Long
        ' 0 stands for no selection and is written as such into the reason and payment type
        ' columns.
        If IsNothing(cbo.SelectedValue) OrElse Not IsNumeric(cbo.SelectedValue) Then Return 0
        Return CLng(cbo.SelectedValue)
    End Function

    Private Function wf_Text(ByVal txt As TextBox) As String
        ' Leading and trailing spaces are removed, then the text is cut at 255 characters. Shorter
        ' text is returned whole, and a blank box gives "".
        Return Mid(Trim(txt.Text), 1, 255)
    End Function
#End Region

End Class
