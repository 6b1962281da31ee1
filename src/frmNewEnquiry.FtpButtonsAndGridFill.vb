' Drives the FTP attachment buttons on the new-enquiry form and fills the grid of recent
' enquiries. Each button handler shows a wait cursor, reports any exception in a message box, and
' then restores the arrow cursor. Add sets the shared flag wb_IsFTP before calling the shared
' attach routine. Delete flags a row in odt_EnqFTP rather than removing it.
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Sub btnViewFTP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewFTP.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' An empty grid does nothing, so wp_ViewFTPFile is reached only when a row exists.
            If grdFTP.RowCount > 0 Then wp_ViewFTPFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddFTP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddFTP.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The flag must be set before wp_AddAttachFile runs, and nothing here resets it
            ' afterwards.
            wb_IsFTP = True
            wp_AddAttachFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDeleteFTP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteFTP.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lnEFStaticID As Long
            ' On an empty grid, the jump skips the lookup but still restores the cursor at
            ' eventExit.
            If grdFTP.RowCount = 0 Then MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "EQMS") : GoTo eventExit
            lnEFStaticID = CLng(grdFTP.CurrentRow.Cells("efStaticID").Value)
            ' Find searches by primary key, and an ID with no match raises an error that the Catch
            ' shows.
            odt_EnqFTP.Rows.Find(lnEFStaticID)("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
eventExit:
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_grdenquiryfill()
        Try
            Dim strSQL As String = "SELECT Top 10 Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " ,Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, " & _
                                    " Enquiry.enqMoblie, Enquiry.enqEmail, " & _
                                    "Employee.empName FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID ORDER BY Enquiry.enqID Desc"
            grdNewEnquiry.DataSource = clsDataStore.Access.FillStatement(strSQL)
            odt_enquiry = clsDataStore.Access.FillStatement(strSQL)
            strSQL = Nothing

            '----------- Access dtEnqfrom MAx Date-------------

            If dtpEnqDate.MaxDate < Today Then
                ' When the picker's upper bound is already past, it moves to the licence expiry
                ' date; otherwise only the displayed text is reset.
                dtpEnqDate.MaxDate = CDate(og_License.ExpiryDate)
            Else
                dtpEnqDate.ResetText()
            End If
            grdNewEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
