' Lets the user work with the quotations of the enquiry shown on the follow-up form. Refreshing
' loads quotation number, date and net amount from QuotationHeader for wl_enqID into odt_Quotation
' and binds it to the grid. Clicking a cell stores that row's quotation number in wl_QhID, which
' the view button then passes to a modal report form. Adding opens or brings forward one shared
' quotation window.
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Sub btnAddQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddQuotation.Click
        Try
            ' Only one quotation window is kept in ObjectForm.ObjFrmQuotation, so a later click
            ' focuses and maximizes it instead of creating another.
            If IsNothing(ObjectForm.ObjFrmQuotation) Then
                ObjectForm.ObjFrmQuotation = New frmQuotationHeader
                ObjectForm.ObjFrmQuotation.MdiParent = ow_Main
                ObjectForm.ObjFrmQuotation.Show()
            Else
                ObjectForm.ObjFrmQuotation.Focus()
                ObjectForm.ObjFrmQuotation.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRefreshQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshQuotation.Click
        Try
            Dim ls_Str As String

            ' The table is emptied before each fill so the grid shows only the current enquiry's
            ' quotations.
            odt_Quotation.Clear()

            ' Quotation No must stay the first column, because the cell-click handler reads the
            ' number from column index 0.
            ls_Str = "SELECT QuotationHeader.qhID AS [Quotation No],QuotationHeader.qhDate AS [Date], QuotationHeader.qhNetAmount AS [Amount] " & _
                     "FROM QuotationHeader " & _
                     "WHERE QuotationHeader.enqID = " & wl_enqID
            clsDataStore.Access.FillStatement(ls_Str, odt_Quotation)

            grdQuotation.DataSource = odt_Quotation
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnViewQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewQuotation.Click
        Cursor = Cursors.WaitCursor
        Try
            ' A value above zero means a grid row has been clicked.
            If wl_QhID > 0 Then
                wp_GetReport()
            Else
                MsgBox("Please select the record to view", MsgBoxStyle.Exclamation, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_GetReport()
        Dim lfrm_Report As New frmReport

        Try
            lfrm_Report.wl_ID = wl_QhID
            lfrm_Report.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' Disposing in Finally frees the dialog whether or not ShowDialog throws, because a
            ' form shown modally is not disposed when it closes.
            lfrm_Report.Dispose()
        End Try
    End Sub

    Private Sub grdQuotation_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdQuotation.CellClick
        Try
            If grdQuotation.RowCount > 0 Then
                ' If the first cell is empty, CLng throws and the catch shows the error.
                wl_QhID = CLng(grdQuotation.Item(0, grdQuotation.CurrentRow.Index).Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
