' Shows more detail for a single enquiry. A caller sets the enquiry number through SetEnquiryNo
' before the form loads. Load then hides four tab pages and calls wp_Fill. Closing resets the
' enquiry number and the product detail table, and clears the shared form reference in ObjectForm.
' Each handler catches its exceptions and shows them in a critical message box captioned "EQMS".
Partial Public Class frmAssignEnquiryMoreDetail
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Local Variable"
#End Region

#Region " SetEnquiryNo "
    Public Property SetEnquiryNo() As Object
        Get
            Return wl_EnquiryNo
        End Get
        Set(ByVal value As Object)
            ' The value arrives as Object and is stored through CLng, so Nothing becomes 0 and a
            ' non-numeric value raises an exception before anything is stored.
            wl_EnquiryNo = CLng(value)
        End Set
    End Property
#End Region

#Region " Form Load "
    Private Sub frmAssignEnquiryMoreDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor = Cursors.WaitCursor

            ' Removing these pages from the tab control leaves only the remaining tabs visible.
            TabEnquiry.TabPages.Remove(TabFupDetails)
            TabEnquiry.TabPages.Remove(TabAttachment)
            TabEnquiry.TabPages.Remove(TabLink)
            TabEnquiry.TabPages.Remove(TabStatus)


            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' The Finally block restores the cursor even when wp_Fill throws.
            Cursor = Cursors.Arrow
        End Try
    End Sub
#End Region

#Region " Form Closing "
    Private Sub frmAssignEnquiryMoreDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_EnquiryNo = 0
            ' After the form closes, code that reads this shared reference finds Nothing rather
            ' than the closed form.
            ObjectForm.ObjFrmAssignEnquiryMoreDetails = Nothing
            dt_ProductDetail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region " btnClose_Click"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Close raises the Closing handler above, which performs the reset.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Implementation of Interface Function"
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub
#End Region


End Class
