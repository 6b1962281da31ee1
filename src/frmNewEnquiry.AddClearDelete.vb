Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports System.IO
Imports EQMS.clsDataStore
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Saves a new enquiry with all its child rows inside one transaction. It then adds the saved
    ''' header to odt_enquiry so the grid shows it without a reload. Any exception rolls back every
    ''' insert made so far and shows the message.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim objTrans As New clsDataStore.Access.Transaction
        Try
            Dim ldr_row As DataRow
            objTrans.BeginTransaction()
            Dim ls_date As String
            ' The date is sent as text in year/month/day order, whatever the user's regional date
            ' format, and the time of day is dropped.
            ls_date = Format(dtpEnqDate.Value.Date, "yyyy/MM/dd")
            ' Going through ToShortTimeString keeps only the hour and minute of the time picker,
            ' so seconds are lost before the value becomes a Date again.
            Dim dtEnqTime As Date = FormatDateTime(dtpEnqTime.Value.ToShortTimeString, DateFormat.ShortTime)
            Dim ls_Address As String
            Dim ls_AttendedBy As String
            Dim ls_ContactPerson As String
            Dim ls_Email As String
            Dim ls_Mobile As String
            Dim ls_Name As String
            Dim ld_Amount As Double
            Dim ls_Remarks As String
            Dim ls_ReferredBy As String
            Dim ls_Source As String
            Dim ls_Telephone As String
            Dim ls_Website As String
            Dim ls_cpriorityId As String
            Dim ls_promID As String
            ' A combo with no selection yields Nothing, which becomes 0 so the SQL always gets a
            ' numeric ID. Priority and promotion below follow the same rule.
            If IsNothing(cboSource.SelectedValue) Then
                ls_Source = 0
            Else
                ls_Source = cboSource.SelectedValue
            End If
            If IsNothing(cboPriority.SelectedValue) Then
                ls_cpriorityId = 0
            Else
                ls_cpriorityId = cboPriority.SelectedValue
            End If
            If IsNothing(cboPromoNo.SelectedValue) Then
                ls_promID = 0
            Else
                ls_promID = cboPromoNo.SelectedValue
            End If

            ' Each text field is trimmed and has every apostrophe doubled, so text such as it's
            ' reaches the SQL literal as it''s and does not end the quoted string. An empty box
            ' stays an empty string.
            If txtReferredBy.Text = "" Then
                ls_ReferredBy = ""
            Else
                ls_ReferredBy = Trim(txtReferredBy.Text.Replace("'", "''"))
            End If
            If txtRemarks.Text = "" Then
                ls_Remarks = ""
            Else
                ls_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If
            If txtName.Text = "" Then
                ls_Name = ""
            Else
                ls_Name = Trim(txtName.Text.Replace("'", "''"))
            End If
            If txtContactPerson.Text = "" Then
                ls_ContactPerson = ""
            Else
                ls_ContactPerson = Trim(txtContactPerson.Text.Replace("'", "''"))
            End If
            If txtAddress.Text = "" Then
                ls_Address = ""
            Else
                ls_Address = Trim(txtAddress.Text.Replace("'", "''"))
            End If
            If txtTelNo.Text = "" Then
                ls_Telephone = ""
            Else
                ls_Telephone = Trim(txtTelNo.Text.Replace("'", "''"))
            End If
            If txtMobileNo.Text = "" Then
                ls_Mobile = ""
            Else
                ls_Mobile = Trim(txtMobileNo.Text.Replace("'", "''"))
            End If
            If txtEmailId.Text = "" Then
                ls_Email = ""
            Else
                ls_Email = Trim(txtEmailId.Text.Replace("'", "''"))
            End If
            If txtWebsite.Text = "" Then
                ls_Website = ""
            Else
                ls_Website = Trim(txtWebsite.Text.Replace("'", "''"))
            End If
            ' An empty amount becomes 0. Any other text goes through CDbl, which reads it in the
            ' current culture and throws on non-numeric input, so the Catch rolls back the
            ' transaction already begun.
            If txtAmount.Text = "" Then
                ld_Amount = 0
            Else
                ld_Amount = CDbl(txtAmount.Text)
            End If
            ' Unlike the fields above, this value only has its apostrophes doubled and is not
            ' trimmed.
            If txtAttendedBy.Text = "" Then
                ls_AttendedBy = ""
            Else
                ls_AttendedBy = txtAttendedBy.Text.Replace("'", "''")
            End If
            ' InsertStatement's return value is kept in the form field wl_enqID and used as enqID
            ' for every child row below, so the header must be inserted first. The amount uses the
            ' invariant culture: 1234.5 is written as 1234.5 even where the user's culture writes
            ' 1234,5, which SQL would read as two values. Customer type and region become 0 when
            ' nothing is selected.
            wl_enqID = objTrans.InsertStatement("INSERT INTO Enquiry(enqDate,enqTime,CusId,enqSource_usrcID,enqPriority_usrcID,promID,enqRefferredBy,enqRemarks,enqname,enqcontactperson" & _
                                                ",enqaddress,enqtelephone,enqMoblie,enqemail,enqwebsite,enqamount,enqCustType_usrcID,enqRegion_usrcID, enqAttendedBy) values('" & ls_date & _
                                                "','" & FormatDateTime(dtEnqTime, DateFormat.ShortTime) & "'," & wl_cusID & "," & ls_Source & "," & ls_cpriorityId & "," & ls_promID & ",'" & ls_ReferredBy & "'," & "'" & ls_Remarks & _
                                     "','" & ls_Name & "','" & ls_ContactPerson & "','" & ls_Address & "','" & ls_Telephone & "','" & ls_Mobile & "','" & ls_Email & "','" & ls_Website & "'," & _
                                     ld_Amount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & IIf(IsNothing(cboCustType.SelectedValue), 0, cboCustType.SelectedValue) & "," & IIf(IsNothing(cboRegion.SelectedValue), 0, cboRegion.SelectedValue) & ",'" & ls_AttendedBy & "')")
            ' Product lines flagged IsDeleted in the grid are skipped and never written. Rate and
            ' amount use the invariant culture for the same reason as the header amount.
            For Each ldr_row In dt_EnqProdDetail.Rows
                If ldr_row("IsDeleted") = False Then
                    Dim li_id As Long = objTrans.InsertStatement("INSERT INTO EnquiryProduct(enqID,ProdID,epQuantity,epRate,epAmount) VALUES(" & wl_enqID & "," & ldr_row("ProdID") & "," & ldr_row("Qty") & "," & Convert.ToString(ldr_row("Rate"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(ldr_row("Amount"), System.Globalization.CultureInfo.InvariantCulture) & ")")
                End If
            Next


            '------------------ADDITIONAL DETAILS---------------------------

            Dim ldr_EnqAttachment As DataRow

            ' wp_DMS takes no arguments, so the attachment's file name and source path are put in
            ' the form fields ws_FileName and ws_FileFrom just before the call. These two
            ' assignments must stay ahead of it for each row.
            For Each ldr_EnqAttachment In odt_EnqAttachment.Rows
                If ldr_EnqAttachment("IsDeleted") = False Then
                    ws_FileName = ldr_EnqAttachment("eaFileName")
                    ws_FileFrom = ldr_EnqAttachment("eaFilePath")

                    Dim ls_doc$
                    ' Only the file name goes into EnquiryAttachment. The eaFilePath value read
                    ' above is handed to wp_DMS through ws_FileFrom and is not stored.
                    ls_doc$ = "INSERT INTO EnquiryAttachment" & _
                                "(enqID,eaFileName,eaDate,eaType_usrcID,eaRemarks) " & _
                                " VALUES(" & wl_enqID & ",'" & ldr_EnqAttachment("eaFileName").ToString().Replace("'", "''") & "'," & _
                                "'" & Format(ldr_EnqAttachment("eaDate"), "yyyy-MM-dd") & "'," & ldr_EnqAttachment("eaType_usrcID") & "," & _
                                "'" & ldr_EnqAttachment("eaRemarks").ToString().Replace("'", "''") & "') "
                    objTrans.InsertStatement(ls_doc$)
                    wp_DMS()
                End If
            Next

            '---------------------------------------------------------------------------------------
            Dim ldr_EnqLink As DataRow
            ' Links are database rows only: no file is copied or uploaded for them, and unlike
            ' attachments their path is stored, in elFilePath.
            For Each ldr_EnqLink In odt_EnqLink.Rows
                If ldr_EnqLink("IsDeleted") = False Then
                    Dim ls_doc$
                    ls_doc$ = "INSERT INTO EnquiryLink" & _
                               "(enqID,elFileName,elDate,elType_usrcID, elRemarks,elFilePath) " & _
                               "VALUES(" & wl_enqID & ",'" & ldr_EnqLink("elFileName").ToString().Replace("'", "''") & "'," & _
                               "'" & Format(ldr_EnqLink("elDate"), "yyyy-MM-dd") & "'," & ldr_EnqLink("elType_usrcID") & "," & _
                               "'" & ldr_EnqLink("elRemarks").ToString().Replace("'", "''") & "','" & ldr_EnqLink("elFilePath").ToString().Replace("'", "''") & "')"
                    objTrans.InsertStatement(ls_doc$)
                End If
            Next
            '--------------------Attachments------------------------------
            Dim ldr_EnqFTP As DataRow
            For Each ldr_EnqFTP In odt_EnqFTP.Rows
                If ldr_EnqFTP("IsDeleted") = False Then
                    Dim ls_FTPFileName As String
                    ' The local path is read before the insert because the upload below needs it,
                    ' while EnquiryFTP itself receives only the file name.
                    ls_FTPFileName = ldr_EnqFTP("efFilePath")
                    Dim ls_doc$
                    ls_doc$ = "INSERT INTO EnquiryFTP" & _
                                "(enqID,efFileName,efDate,efType_usrcID,efRemarks) " & _
                                "VALUES(" & wl_enqID & ",'" & ldr_EnqFTP("efFileName").ToString().Replace("'", "''") & "'," & _
                                "'" & Format(ldr_EnqFTP("efDate"), "yyyy-MM-dd") & "'," & ldr_EnqFTP("efType_usrcID") & "," & _
                                "'" & ldr_EnqFTP("efRemarks").ToString().Replace("'", "''") & "')"
                    objTrans.InsertStatement(ls_doc$)
                    ' Each upload follows its own row's insert. An exception from it ends the loop
                    ' and rolls back every insert of this save.
                    wp_Upload_File_On_FTP(ls_FTPFileName)
                End If
            Next

            '---------------------------------------------------------------
            'Inserting Enquiry Data in datatable 
            Dim ldr_row1 As DataRow
            ' Only the header columns assigned below are filled in the new grid row; the rest stay
            ' empty in memory.
            ldr_row1 = odt_enquiry.NewRow()
            ldr_row1("enqID") = wl_enqID
            ldr_row1("enqDate") = ls_date
            ' odt_enquiry names its time column Column1 for edition 4 or 7 or licence type 3, and
            ' Expr1002 otherwise. The formatted time must go to the name the loaded table actually
            ' has, because writing a name the row lacks throws.
            If modLogin.lg_Edition = 4 Or modLogin.lg_Edition = 7 Or modLogin.lg_LicenseType = 3 Then
                ldr_row1("Column1") = FormatDateTime(dtEnqTime, DateFormat.ShortTime)
            Else
                ldr_row1("Expr1002") = FormatDateTime(dtEnqTime, DateFormat.ShortTime)
            End If
            ldr_row1("CusId") = wl_cusID
            ldr_row1("enqname") = ls_Name
            ldr_row1("enqcontactperson") = ls_ContactPerson
            ldr_row1("enqaddress") = ls_Address
            ldr_row1("enqMoblie") = ls_Mobile
            ldr_row1("enqemail") = ls_Email
            odt_enquiry.Rows.Add(ldr_row1)
            ' The descending enqID sort is applied again before rebinding, so the highest IDs stay
            ' at the top of the grid.
            odt_enquiry.DefaultView.Sort = "enqID Desc"
            grdNewEnquiry.DataSource = odt_enquiry
            ' The commit comes after the grid update, so an exception in the grid steps still
            ' rolls back all database work.
            objTrans.CommitTransaction()
            MsgBox("Enquiry No." & wl_enqID & " Saved !", MsgBoxStyle.Information, "EQMS")
        Catch ex As Exception
            objTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form to an empty state with both IDs at 0, every text box blank, every child
    ''' table empty and every list unselected. wp_Delete also calls it after a successful delete.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_enqID = 0
            wl_cusID = 0
            ' If the picker's upper limit already lies before today, the limit is moved to the
            ' licence expiry date and the value is left alone. Otherwise ResetText returns the
            ' picker to the current date.
            If dtpEnqDate.MaxDate < Today Then
                dtpEnqDate.MaxDate = og_License.ExpiryDate
            Else
                dtpEnqDate.ResetText()
            End If

            dtpEnqTime.ResetText()
            ' The number box shows the literal <<NEW>> instead of an ID while the form is empty.
            txtEnquiryNo.Text = "<<NEW>>"
            txtContactPerson.Text = ""
            txtAddress.Text = ""
            txtTelNo.Text = ""
            txtMobileNo.Text = ""
            txtEmailId.Text = ""
            txtWebsite.Text = ""
            txtReferredBy.Text = ""
            txtRemarks.Text = ""
            txtName.Text = ""
            lblDisplay.Text = ""
            lblCusname.Text = ""
            txtAmount.Text = ""
            txtAttendedBy.Text = ""
            txtStatus.Text = ""
            ' Clear drops all rows, including those flagged IsDeleted, so no pending product,
            ' attachment, FTP or link change carries over to the next enquiry.
            dt_EnqProdDetail.Clear()
            odt_EnqAttachment.Clear()
            odt_EnqFTP.Clear()
            odt_EnqLink.Clear()
            ' Selecting index 0 and then -1 leaves the list filled with nothing chosen, so
            ' SelectedValue is Nothing and a later save writes 0 for that ID. The Count check
            ' avoids setting index 0 on an empty list, which would throw.
            If cboCustType.Items.Count > 0 Then
                cboCustType.SelectedIndex = 0
                cboCustType.SelectedIndex = -1
            End If

            If cboSource.Items.Count > 0 Then
                cboSource.SelectedIndex = 0
                cboSource.SelectedIndex = -1
            End If
            If cboPriority.Items.Count > 0 Then
                cboPriority.SelectedIndex = 0
                cboPriority.SelectedIndex = -1
            End If
            If cboPromoNo.Items.Count > 0 Then
                cboPromoNo.SelectedIndex = 0
                cboPromoNo.SelectedIndex = -1
            End If

            If cboRegion.Items.Count > 0 Then
                cboRegion.SelectedIndex = 0
                cboRegion.SelectedIndex = -1
            End If

            ' Setting an empty message removes any error marker the provider still shows beside
            ' these four controls.
            ErrNewEnquiry.SetError(txtName, "")
            ErrNewEnquiry.SetError(txtEmailId, "")
            ErrNewEnquiry.SetError(cboCustType, "")
            ErrNewEnquiry.SetError(cboRegion, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes enquiry wl_enqID and its dependent rows in one transaction, child tables before the
    ''' Enquiry row. When document storage or FTP is enabled, it also deletes the enquiry's files
    ''' and folder. It then removes the row from the grid, reloads the lists and clears the form;
    ''' any exception rolls back the database deletes.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim objTrans As New clsDataStore.Access.Transaction
        Dim ldr_row As DataRow
        Dim imageDir As String
        Dim err As Integer
        Dim imageURL As String = String.Empty
        Dim request As System.Net.FtpWebRequest
        Dim response As System.Net.FtpWebResponse = Nothing
        Dim password As String
        Dim DeleteQuery As String
        Try
            objTrans.BeginTransaction()
            DeleteQuery = "DELETE FROM EnquiryProduct WHERE enqID=" & wl_enqID
            objTrans.DeleteStatement(DeleteQuery)
            DeleteQuery = "DELETE FROM Followup WHERE enqID=" & wl_enqID
            objTrans.DeleteStatement(DeleteQuery)
            DeleteQuery = "DELETE FROM EnquiryLink WHERE enqID=" & wl_enqID
            objTrans.DeleteStatement(DeleteQuery)
            If DMSEnable = True Then
                ' The local folder is DMSPath followed by \EQMS_DMS\Enquiry\ and the enquiry ID,
                ' so each enquiry has its own subfolder.
                imageDir = DMSPath
                imageDir = imageDir & "\EQMS_DMS\Enquiry\" & wl_enqID
                'delete the entire contents of the subfolder
                Dim ldr_EnqAttachment As DataRow
                ' Every row of odt_EnqAttachment is passed to wp_DeleteDMS, whether or not it is
                ' flagged IsDeleted.
                For Each ldr_EnqAttachment In odt_EnqAttachment.Rows
                    wp_DeleteDMS(ldr_EnqAttachment("eaFileName"))
                Next
                ' Directory.Delete without the recursive flag throws on a folder that still holds
                ' anything, so the file loop above must run first. That exception would roll back
                ' the whole delete.
                If wp_CheckDirectory(imageDir) = True Then Directory.Delete(imageDir)
                DeleteQuery = "DELETE FROM EnquiryAttachment WHERE enqID=" & wl_enqID
                objTrans.DeleteStatement(DeleteQuery)
            End If
            '-----------------------------------------
            If FTPEnable = True Then
                Dim ldr_EnqFTP As DataRow
                ' The server files go first for the same reason: RemoveDirectory sends an FTP
                ' remove-directory command, which servers refuse for a non-empty directory, and
                ' the resulting exception rolls back the transaction.
                For Each ldr_EnqFTP In odt_EnqFTP.Rows
                    wf_DeleteFileFrom_FTP(ldr_EnqFTP("efFileName"))
                Next
                Dim username As String
                Dim ls_FTPURL As String
                ls_FTPURL = FTPURL
                username = FTPUserID
                password = FTPPassword
                ' The remote folder mirrors the local layout: FTPURL, then /EQMS_DMS/Enquiry/,
                ' then the enquiry ID.
                imageURL = ls_FTPURL & "/EQMS_DMS/Enquiry/" & wl_enqID
                If wf_CheckDirectoryOnFTP(imageURL) = True Then
                    request = System.Net.WebRequest.Create(imageURL)
                    request.Method = System.Net.WebRequestMethods.Ftp.RemoveDirectory
                    request.Credentials = New System.Net.NetworkCredential(username, password)
                    ' GetResponse carries out the removal and throws if the server rejects it.
                    response = request.GetResponse()
                End If
                DeleteQuery = "DELETE FROM EnquiryFTP WHERE enqID=" & wl_enqID
                objTrans.DeleteStatement(DeleteQuery)
            End If
            ' OrderProduct rows are deleted before the Enquiry row, as all the child tables above
            ' are, so no child row is left pointing at a removed enquiry.
            DeleteQuery = "DELETE FROM OrderProduct WHERE enqID=" & wl_enqID
            objTrans.DeleteStatement(DeleteQuery)
            DeleteQuery = "DELETE FROM Enquiry WHERE enqID = " & wl_enqID
            objTrans.DeleteStatement(DeleteQuery)
            DeleteQuery = Nothing
            '-----------------------------------------
            Dim ldr_FoundRow1 As DataRow
            ' Rows.Find needs a primary key on the table, so enqID is set as the key before
            ' searching; without it Find throws.
            odt_enquiry.PrimaryKey = New DataColumn() {odt_enquiry.Columns("enqID")}
            ldr_FoundRow1 = odt_enquiry.Rows.Find(wl_enqID)
            Dim xc1 As Long = odt_enquiry.Rows.IndexOf(ldr_FoundRow1)
            ' Find returns Nothing when the enquiry is not in the grid table, IndexOf then gives
            ' -1 and no row is touched.
            If xc1 = -1 Then
            Else
                ' Delete marks the row so the table's default view, and with it the grid, no
                ' longer shows it.
                ldr_FoundRow1.Delete()
            End If
            '------------------------------------------------------------------
            odt_enquiry.DefaultView.Sort = "enqID Desc"
            grdNewEnquiry.DataSource = odt_enquiry
            ' wp_Fill rebinds every lookup list and refreshes the count label. wp_Clear then runs
            ' only after the commit and the success message.
            wp_Fill()
            objTrans.CommitTransaction()
            MsgBox("Data Deleted Succesfully", MsgBoxStyle.Information, "EQMS")
            wp_Clear()

        Catch ex As Exception
            objTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Customer ID of the enquiry on the form. wp_Add writes it to CusId and wp_Edit to cusID, both
    ''' also copy it into the grid row, and wp_Clear sets it to 0.
    ''' </summary>
    Public wl_cusID As Long


End Class
