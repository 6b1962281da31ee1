' Handles the events of the enquiry form. Product detail rows, attachments, links and FTP entries
' live in in-memory DataTables. Deleting one sets its IsDeleted flag rather than removing the row.
' After each add, edit or delete of a product detail, the form total is recomputed from the
' non-deleted rows of dt_EnqProdDetail. Choosing an enquiry with the arrow keys in the grid, or
' typing a number and pressing Enter, sets wl_enqID before calling wp_Retrieve. Most handlers
' catch any exception and show its message in a critical message box, so errors never leave the
' form.
Imports System.IO
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Data.SqlClient

Partial Public Class frmMyNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "variable"
    ''' <summary>
    ''' Set immediately before each call to wp_AddAttachFile: False from the attachment button, True
    ''' from the FTP button. In this file it is the only thing that differs between those two calls.
    ''' </summary>
    Private wb_IsFTP As Boolean

#End Region

#Region "product Detail"
    Private Sub tsmAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAdd.Click
        Try
            wp_AddProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEdit.Click
        Try
            wp_EditProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub tsmDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDelete.Click
        Try
            wp_DeleteProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Marks the current grid row as deleted in dt_EnqProdDetail and recomputes txtAmount from the
    ''' rows still active. Example: amounts 12.5 and 7.333 active plus 4 flagged deleted give
    ''' 19.833, shown as 19.83.
    ''' </summary>
    Private Sub wp_DeleteProductDetail()
        Try
            If grdProductDetail.RowCount = 0 Then
                MsgBox(" Please Select A record To Delete.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' Rows.Find looks up by the table's primary key, so EPDetailStaticID must be that key.
            ' If no row matches, Find returns Nothing and the assignment throws, which the Catch
            ' below reports.
            Dim staticID As Long = grdProductDetail.CurrentRow.Cells("EPDetailStaticID").Value
            dt_EnqProdDetail.Rows.Find(staticID).Item("IsDeleted") = True
            Dim lValue As Double = 0
            ' Every row is re-summed, not just the changed one, so the total stays consistent with
            ' whatever IsDeleted flags are already set.
            For Each lRow As DataRow In dt_EnqProdDetail.Rows
                If lRow.Item("IsDeleted") = "FALSE" Then
                    lValue += (lRow.Item("amount"))
                End If
            Next
            txtAmount.Text = Math.Round(lValue, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the product detail dialog on the selected row. The dialog is given the same
    ''' dt_EnqProdDetail reference, so any change it makes to that table is reflected in the total
    ''' recomputed after ShowDialog. The sum is redone however the dialog was closed.
    ''' </summary>
    Private Sub wp_EditProductDetail()
        Dim lRow As DataRow
        Dim lValue As Double
        Dim frm As New frmEnquiryProductDetail
        Try
            If grdProductDetail.RowCount = 0 Then
                MsgBox("Please Select A Record To Edit", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The dialog receives the current row's key. This differs from wp_AddProductDetail,
            ' which passes 0.
            frm.StaticID = grdProductDetail.CurrentRow.Cells("EPDetailStaticID").Value
            frm.EnquiryProdDetail = dt_EnqProdDetail
            frm.ShowDialog()
            lValue = 0
            For Each lRow In dt_EnqProdDetail.Rows
                If lRow.Item("IsDeleted") = "FALSE" Then
                    lValue += (lRow.Item("amount"))
                End If
            Next
            txtAmount.Text = Math.Round(lValue, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' The Finally block always disposes the dialog, even when showing it or summing
            ' throws.
            lValue = 0
            lRow = Nothing
            frm.Dispose()
            frm = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Opens the same product detail dialog with StaticID 0 and the shared table, then re-sums the
    ''' non-deleted amounts into txtAmount exactly as the edit path does.
    ''' </summary>
    Private Sub wp_AddProductDetail()
        Dim lRow As DataRow
        Dim lValue As Double
        Dim frm As New frmEnquiryProductDetail
        Try
            frm.StaticID = 0
            frm.EnquiryProdDetail = dt_EnqProdDetail
            frm.ShowDialog()
            lValue = 0
            For Each lRow In dt_EnqProdDetail.Rows
                If lRow.Item("IsDeleted") = "FALSE" Then
                    lValue += (lRow.Item("amount"))
                End If
            Next
            txtAmount.Text = Math.Round(lValue, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            lValue = 0
            lRow = Nothing
            frm.Dispose()
            frm = Nothing
        End Try
    End Sub
#End Region

#Region "grid Enquiry Click"
    ''' <summary>
    ''' Runs the rights check on every key release, even when the grid is empty. The enquiry is
    ''' reloaded only for the Up (38) and Down (40) arrow keys. Handling KeyUp rather than KeyDown
    ''' means CurrentRow has already moved to the newly selected row.
    ''' </summary>
    Private Sub grdMyEnquiry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdMyEnquiry.KeyUp
        Try
            wp_CheckRightsOnGridClick()
            If grdMyEnquiry.RowCount = 0 Then
                Exit Sub
            End If
            If e.KeyValue = 38 Or e.KeyValue = 40 Then
                ' The form is cleared before wl_enqID is taken from column 0 of the current row
                ' and wp_Retrieve loads that enquiry.
                wp_Clear()
                wl_enqID = CInt(grdMyEnquiry.Item(0, grdMyEnquiry.CurrentRow.Index).Value)
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "btn Web & Email"
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim objProcess As New Process
            Dim objStartInfo As New ProcessStartInfo
            objStartInfo.FileName = ProcessName
            objStartInfo.UseShellExecute = True
            objStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            objProcess.StartInfo = objStartInfo
            Process.Start(objStartInfo)
            objProcess.Dispose()
            objStartInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        Try
            If Trim(txtEmailId.Text) <> "" Then
                Dim lstr_Info As String = "mailto:" & Trim(txtEmailId.Text)
                Cursor = Cursors.WaitCursor
                wp_ProcessInfo(lstr_Info)
                ' Because wp_ProcessInfo handles its own errors, this cursor reset is reached even
                ' when the launch fails.
                Cursor = Cursors.Arrow
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub btnWww_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWww.Click
        Try
            If Trim(txtWebsite.Text) <> "" Then
                Dim lstr_Info As String = "http://" & Trim(txtWebsite.Text)
                Cursor = Cursors.WaitCursor
                wp_ProcessInfo(lstr_Info)
                Cursor = Cursors.Arrow
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "ContactPerson"
    ''' <summary>
    ''' The three ContactPerson menu items rewrite txtContactPerson in place and skip an empty box.
    ''' </summary>
    Private Sub toolstripCPuppercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCPuppercase.Click
        Try
            If txtContactPerson.Text <> "" Then
                txtContactPerson.Text = txtContactPerson.Text.ToUpper
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub toolstripCpLowercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCpLowercase.Click
        Try
            If txtContactPerson.Text <> "" Then
                txtContactPerson.Text = txtContactPerson.Text.ToLower
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub toolstripCpPropercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCpPropercase.Click
        Try
            If txtContactPerson.Text <> "" Then
                ' ProperCase capitalises the first letter of each word and lowercases the rest,
                ' e.g. "john SMITH" becomes "John Smith".
                txtContactPerson.Text = StrConv(txtContactPerson.Text, VbStrConv.ProperCase)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Name"

    ''' <summary>
    ''' These handlers repeat the ContactPerson case conversions for txtName.
    ''' </summary>
    Private Sub toolstripUpperCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripUpperCase.Click
        Try
            If txtName.Text <> "" Then
                txtName.Text = txtName.Text.ToUpper
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub toolstripLowerCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripLowerCase.Click
        Try
            If txtName.Text <> "" Then
                txtName.Text = txtName.Text.ToLower
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub

    Private Sub toolstripProperCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripProperCase.Click
        Try
            If txtName.Text <> "" Then
                txtName.Text = StrConv(txtName.Text, VbStrConv.ProperCase)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Text Changed"
    Private Sub txtMobileNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobileNo.TextChanged
    End Sub

    Private Sub txtEmailId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmailId.TextChanged
    End Sub

#End Region

#Region "key Press"
    ''' <summary>
    ''' Only Enter (character code 13) triggers a lookup. Numeric text such as "125" loads enquiry
    ''' 125 through wp_Retrieve. Anything else clears the box and keeps focus there for re-entry.
    ''' Unlike the grid arrow-key path, this path does not call wp_Clear first.
    ''' </summary>
    Private Sub txtEnquiryNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEnquiryNo.KeyPress
        Try
            If Asc(e.KeyChar) = Keys.Enter Then
                If IsNumeric(txtEnquiryNo.Text) Then
                    wl_enqID = CLng(txtEnquiryNo.Text)
                    wp_Retrieve()
                    txtEnquiryNo.Focus()
                Else
                    MsgBox("Invalid Enquiry No.", MsgBoxStyle.Information, "EQMS")
                    txtEnquiryNo.Text = String.Empty
                    txtEnquiryNo.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Set Followup Date"
    ''' <summary>
    ''' Shows the next follow-up date, time and remarks controls with their labels only while the
    ''' box is checked. The Indeterminate state matches neither branch and leaves visibility
    ''' unchanged.
    ''' </summary>
    Private Sub chkSFD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSFD.CheckedChanged
        Try
            If chkSFD.CheckState = CheckState.Checked Then
                lblNextfupDate.Visible = True
                lblNextFupTime.Visible = True
                lblNextFupRemarks.Visible = True
                dtpNextFupDate.Visible = True
                dtpNextFupTime.Visible = True
                txtNextFupRemarks.Visible = True
            ElseIf chkSFD.CheckState = CheckState.Unchecked Then
                lblNextfupDate.Visible = False
                lblNextFupTime.Visible = False
                lblNextFupRemarks.Visible = False
                dtpNextFupDate.Visible = False
                dtpNextFupTime.Visible = False
                txtNextFupRemarks.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Add Attachment Files"
    ''' <summary>
    ''' The wait cursor is reset after the Try block, so it is restored whether viewing succeeds, is
    ''' refused or throws.
    ''' </summary>
    Private Sub btnViewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFile.Click
        Cursor = Cursors.WaitCursor
        Try
            If grdAttachment.RowCount > 0 Then
                wp_ViewAttFile()
            Else
                MsgBox("Please select file to view", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFile.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Clearing the flag tells the shared wp_AddAttachFile call that this request comes
            ' from the attachment button, not the FTP one.
            wb_IsFTP = False
            wp_AddAttachFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Exit Try jumps past the Catch to the cursor reset, so the arrow cursor returns even when
    ''' nothing is selected.
    ''' </summary>
    Private Sub btnDeleteFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFile.Click
        Cursor = Cursors.WaitCursor
        Try
            If grdAttachment.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "EQMS")
                Exit Try
            End If
            ' The row in odt_EnqAttachment is only flagged, not removed. AttStaticID must be the
            ' table's primary key for Find to locate it.
            Dim AttStaticid As Long = grdAttachment.CurrentRow.Cells("AttStaticID").Value
            odt_EnqAttachment.Rows.Find(AttStaticid).Item("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Add Link Files"
    Private Sub btnViewLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLink.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_ViewLinkFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The Using block disposes the link dialog when it closes. StaticID 0 with the shared
    ''' odt_EnqLink table is the same new-record convention used for product details.
    ''' </summary>
    Private Sub btnAddLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLink.Click
        Try
            Using frm As New frmEnqLink
                frm.StaticID = 0
                frm.EnquiryLink = Me.odt_EnqLink
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnDeleteLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLink.Click
        Cursor = Cursors.WaitCursor
        Try
            If grdLink.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "EQMS")
                Exit Try
            End If
            ' elStaticID must match odt_EnqLink's primary key. A missing row makes the assignment
            ' throw, and the Catch reports it.
            Dim elStaticID As Long = grdLink.CurrentRow.Cells("elStaticID").Value
            odt_EnqLink.Rows.Find(elStaticID).Item("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Add FTP Files"
    Private Sub btnViewFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFTP.Click
        Cursor = Cursors.WaitCursor
        Try
            If grdFTP.RowCount > 0 Then
                wp_ViewFTPFile()
            Else
                MsgBox("Please select file to view", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFTP.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Setting the flag marks this as the FTP variant of the shared wp_AddAttachFile call.
            wb_IsFTP = True
            wp_AddAttachFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub btnDeleteFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFTP.Click
        Cursor = Cursors.WaitCursor
        Try
            If grdFTP.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "EQMS")
                Exit Try
            End If
            ' Soft-deletes the FTP entry with the same flag-by-key pattern used for attachments
            ' and links.
            Dim efStaticID As Long = grdFTP.CurrentRow.Cells("efStaticID").Value
            odt_EnqFTP.Rows.Find(efStaticID).Item("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "grd Enquiry fill"
    Private Sub wp_grdenquiryfill()
        Try
            Dim lstr_grdenquiryfill As String
            ' Builds a query for the ten highest enquiry IDs of the logged-in employee (gl_EmpID),
            ' newest first. The enquiry time is formatted as hh:mm with a colon separator.
            lstr_grdenquiryfill = "SELECT Top 10 enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & ",CusID,enqName,enqContactPerson,enqAddress,enqTelephone,enqmoblie,enqemail  FROM Enquiry WHERE empid =" & ObjectForm.gl_EmpID & " ORDER by EnqId Desc"
            ' The same statement is executed twice: once for the grid's DataSource and once for
            ' odt_enquiry.
            grdMyEnquiry.DataSource = clsDataStore.Access.FillStatement(lstr_grdenquiryfill)
            odt_enquiry = clsDataStore.Access.FillStatement(lstr_grdenquiryfill)
            lstr_grdenquiryfill = Nothing
            ' If the date picker's upper limit lies before today, it is raised to the licence
            ' expiry date. Otherwise the picker's text is reset.
            If dtpEnqDate.MaxDate < Today Then
                dtpEnqDate.MaxDate = BasCommon.og_License.ExpiryDate
            Else
                dtpEnqDate.ResetText()
            End If
            ' Clearing the selection stops the grid from starting with a highlighted row after the
            ' refill.
            grdMyEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "txt tel no "
    Private Sub txtTelNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelNo.TextChanged

    End Sub
#End Region
End Class
