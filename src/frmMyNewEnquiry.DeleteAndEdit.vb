Imports GalbetiaKey.COS

Partial Public Class frmMyNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' wp_Delete removes the enquiry identified by wl_enqID and all of its child rows inside one
    ''' database transaction, then updates the cached odt_enquiry table. The FTP file and folder
    ''' removals run inside the Try before the commit. The local DMS file removals are held back
    ''' until after the commit, so a failed database delete leaves those files in place.
    ''' </summary>
    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim lo_DB As New clsDataStore.Access.Transaction
        Dim as_Path As String
        Dim as_Directory_Path As String = String.Empty
        Dim request As System.Net.FtpWebRequest
        Dim response As System.Net.FtpWebResponse = Nothing
        Dim ls_SQL As String
        Dim ldr_tmp As DataRow
        Dim ll_CurrRow As Int64
        Dim ls_url, ls_pwd, ls_usr As String
        ' Attachment file names are gathered here while odt_EnqAttachment still lists them,
        ' because they are only deleted from disk after the commit.
        Dim lo_DMSFiles As New System.Collections.Generic.List(Of Object)
        Try
            ' The transaction has to begin before the first DeleteStatement so that the rollback
            ' in the Catch block covers every statement below.
            lo_DB.BeginTransaction()

            ''Delete Enquiry Details
            ls_SQL = "DELETE FROM EnquiryProduct WHERE enqID=" & wl_enqID
            ' Child tables keyed by enqID are cleared first, and the Enquiry row itself is deleted
            ' last.
            lo_DB.DeleteStatement(ls_SQL)

            ''Delete Followups
            ls_SQL = "DELETE FROM Followup WHERE enqID=" & wl_enqID
            lo_DB.DeleteStatement(ls_SQL)

            ''Delete EnquiryLink
            ls_SQL = "DELETE FROM EnquiryLink WHERE enqID=" & wl_enqID
            lo_DB.DeleteStatement(ls_SQL)


            ' as_Path is the enquiry's DMS folder: DMSPath, then "\EQMS_DMS\Enquiry\", then the id
            ' (for id 42 it ends "\Enquiry\42"). The folder is removed after the commit.
            If DMSEnable = True Then
                as_Path = DMSPath
                as_Path = as_Path & "\EQMS_DMS\Enquiry\" & wl_enqID
                ' The file names come from the form's odt_EnqAttachment table, not from a fresh
                ' database query.
                If odt_EnqAttachment.Rows.Count > 0 Then
                    For Each ldr_tmp In odt_EnqAttachment.Rows
                        lo_DMSFiles.Add(ldr_tmp("eaFileName"))
                    Next
                End If

                ls_SQL = "DELETE FROM EnquiryAttachment WHERE enqID=" & wl_enqID
                lo_DB.DeleteStatement(ls_SQL)
            End If
            ' For FTP, each listed file is removed first, and then the enquiry's folder (FTPURL +
            ' "/EQMS_DMS/Enquiry/" + id) is removed.
            If FTPEnable = True Then
                If odt_EnqFTP.Rows.Count > 0 Then
                    For Each ldr_tmp In odt_EnqFTP.Rows
                        wf_DeleteFileFrom_FTP(ldr_tmp("efFileName"))
                    Next
                End If

                ls_url = FTPURL
                ls_usr = FTPUserID
                ls_pwd = FTPPassword
                as_Directory_Path = ls_url & "/EQMS_DMS/Enquiry" & "/" & wl_enqID
                ' The request object is always created, but it is only sent when
                ' wf_CheckDirectoryOnFTP returns True.
                request = CType(Net.WebRequest.Create((as_Directory_Path)), Net.FtpWebRequest)
                If wf_CheckDirectoryOnFTP(as_Directory_Path) = True Then
                    request.Method = Net.WebRequestMethods.Ftp.RemoveDirectory
                    request.Credentials = New System.Net.NetworkCredential(ls_usr, ls_pwd)
                    ' GetResponse sends the RemoveDirectory command. An exception here jumps to
                    ' the Catch block, which rolls back the database statements issued so far.
                    response = CType(request.GetResponse, Net.FtpWebResponse)
                    response.Close()
                End If

                ls_SQL = "DELETE FROM EnquiryFTP WHERE enqID=" & wl_enqID
                lo_DB.DeleteStatement(ls_SQL)
            End If
            ''Delete Order Products
            ls_SQL = "DELETE FROM OrderProduct WHERE enqID=" & wl_enqID
            lo_DB.DeleteStatement(ls_SQL)

            ' The Enquiry row goes last, after every table that references its enqID.
            ls_SQL = "DELETE FROM Enquiry WHERE enqID = " & wl_enqID
            lo_DB.DeleteStatement(ls_SQL)
            ls_SQL = Nothing

            ' Rows.Find only works when the table has a primary key, so enqID is set as the key
            ' each time before searching.
            odt_enquiry.PrimaryKey = New DataColumn() {odt_enquiry.Columns("enqID")}

            ' Find returns Nothing when the enquiry is not in the cached table. IndexOf(Nothing)
            ' then gives -1, and the row update is skipped.
            ldr_tmp = odt_enquiry.Rows.Find(wl_enqID)
            ll_CurrRow = odt_enquiry.Rows.IndexOf(ldr_tmp)
            If ll_CurrRow = -1 Then
            Else
                ' Delete marks the cached row as deleted. The default view is then re-sorted so
                ' the newest enquiry ids come first.
                ldr_tmp.Delete()
                odt_enquiry.DefaultView.Sort = "enqID Desc"
            End If
            grdMyEnquiry.DataSource = odt_enquiry
            ' wp_Fill runs before the commit, so an exception it raises also rolls back the
            ' deletes.
            wp_Fill()
            lo_DB.CommitTransaction()
            ' Local DMS files are deleted only once the database changes are committed, one
            ' wp_DeleteDMS call per collected name.
            If DMSEnable = True Then
                For Each lo_File As Object In lo_DMSFiles
                    wp_DeleteDMS((lo_File))
                Next
                If wp_CheckDirectory(as_Path) = True Then
                    ' Directory.Delete without the recursive flag throws if the folder still
                    ' contains anything, which is why the files are deleted first.
                    System.IO.Directory.Delete(as_Path)
                End If
            End If
            MsgBox("Data Deleted Succesfully", MsgBoxStyle.Information, "EQMS")
            wp_Clear()
        Catch ex As Exception
            ' Any failure discards the uncommitted database statements and shows the exception
            ' text to the user.
            lo_DB.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' wp_Edit reads the form controls and writes the Enquiry row for wl_enqID. It then syncs the
    ''' product, attachment, link and FTP tables from their DataTables using each row's key and
    ''' IsDeleted flag, all in one transaction. Finally it patches the matching row in the cached
    ''' odt_enquiry table.
    ''' </summary>
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim lo_DB As New clsDataStore.Access.Transaction
        Dim ldr_editEnquiry, ldr_tmp As DataRow
        Dim ls_enqDate As String
        Dim ldt_enqtime As DateTime
        Dim ll_Flag As Int64
        Dim ls_Address As String
        Dim ldb_Amount As Double
        Dim ls_Telephone_No As String
        Dim ls_Email_Id As String
        Dim ll_SourceID As String
        Dim ls_Remarks As String
        Dim ll_PriorityID As String
        Dim ll_PromoNo As String
        Dim ll_index As Long

        Dim ls_enqName, ls_enqContactPerson, ls_enqMobileNo As String
        Dim ls_enqWebsite As String
        Dim ls_ReferredBy, ls_SQL_Ins As String

        Try
            ' The date is formatted as yyyy-MM-dd. The time goes through ToShortTimeString and is
            ' implicitly converted back to a DateTime, then formatted "hh:mm tt" in the SQL, e.g.
            ' 14:05 becomes "02:05 PM".
            ls_enqDate = Format(dtpEnqDate.Value.Date, "yyyy-MM-dd")
            ldt_enqtime = dtpEnqTime.Value.ToShortTimeString

            ''Enquiry Source-----
            If IsNothing(cboSource.SelectedValue) = True Then
                ll_SourceID = 0
            Else
                ll_SourceID = cboSource.SelectedValue
            End If

            ''---Priority------
            If IsNothing(cboPriority.SelectedValue) = True Then
                ll_PriorityID = 0
            Else
                ll_PriorityID = cboPriority.SelectedValue
            End If
            ''---Promotional----
            If IsNothing(cboPromoNo.SelectedValue) = True Then
                ll_PromoNo = 0
            Else
                ll_PromoNo = cboPromoNo.SelectedValue
            End If

            ''--Refferred by----
            If txtReferredBy.Text = "" Then
                ls_ReferredBy = ""
            Else
                ls_ReferredBy = Trim(txtReferredBy.Text.Replace("'", "''"))
            End If

            ''--remarks----
            If txtRemarks.Text = "" Then
                ls_Remarks = ""
            Else
                ls_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            ''----Customer Name-----
            If txtName.Text = "" Then
                ls_enqName = ""
            Else
                ls_enqName = Trim(txtName.Text.Replace("'", "''"))
            End If

            ''----------Contact Person---------
            If txtContactPerson.Text = "" Then
                ls_enqContactPerson = ""
            Else
                ls_enqContactPerson = Trim(txtContactPerson.Text.Replace("'", "''"))
            End If

            ''----Address----
            If txtAddress.Text = "" Then
                ls_Address = ""
            Else
                ls_Address = Trim(txtAddress.Text.Replace("'", "''"))
            End If

            ''-----Telephone----
            If txtTelNo.Text = "" Then
                ls_Telephone_No = ""
            Else
                ls_Telephone_No = Trim(txtTelNo.Text.Replace("'", "''"))
            End If

            ''--Mobile No--
            If txtMobileNo.Text = "" Then
                ls_enqMobileNo = ""
            Else
                ls_enqMobileNo = Trim(txtMobileNo.Text.Replace("'", "''"))
            End If

            ''---EmailId---
            If txtEmailId.Text = "" Then
                ls_Email_Id = ""
            Else
                ls_Email_Id = Trim(txtEmailId.Text.Replace("'", "''"))
            End If

            ''--Website--
            If txtWebsite.Text = "" Then
                ls_enqWebsite = ""
            Else
                ls_enqWebsite = Trim(txtWebsite.Text.Replace("'", "''"))
            End If

            ''---Amount--
            If txtAmount.Text = "" Then
                ldb_Amount = 0
            Else
                ldb_Amount = txtAmount.Text
            End If


            ' The transaction begins only after every form value has been read and converted.
            lo_DB.BeginTransaction()

            ' ldb_Amount uses the invariant culture, so the decimal separator is always "."
            ' (1234.5 stays "1234.5" on any locale). Customer type and region default to 0 when
            ' nothing is selected.
            ll_Flag = lo_DB.UpdateStatement("UPDATE Enquiry set enqDate = '" & ls_enqDate & "' ," & _
                    " enqTime = '" & Format(ldt_enqtime, "hh:mm tt") & "' ," & _
                    " enqSource_usrcID = " & ll_SourceID & " ," & _
                    " enqPriority_usrcID = " & ll_PriorityID & " ," & _
                    " promID = " & ll_PromoNo & " ," & _
                    " enqRefferredBy = '" & ls_ReferredBy & "' ," & _
                    " enqRemarks = '" & ls_Remarks & "'," & _
                    " enqName='" & ls_enqName & "'," & _
                    " enqContactPerson='" & ls_enqContactPerson & "'," & _
                    " enqAddress='" & ls_Address & "'," & _
                    " enqTelephone='" & ls_Telephone_No & "'," & _
                    " enqMoblie='" & ls_enqMobileNo & "'," & _
                    " enqEmail='" & ls_Email_Id & "'," & _
                    " enqWebsite='" & ls_enqWebsite & "'," & _
                    " enqAmount=" & ldb_Amount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",cusID=" & wl_cusID & " ,enqCustType_usrcID =" & IIf(IsNothing(cboCustType.SelectedValue) = True, 0, cboCustType.SelectedValue) & _
                       ",enqRegion_usrcID=" & IIf(IsNothing(cboRegion.SelectedValue) = True, 0, cboRegion.SelectedValue) & _
                    ",enqAttendedBy='" & txtAttendedBy.Text.Replace("'", "''") & "'" & _
                    " WHERE enqID = " & wl_enqID)

            ''-----Enquiry Product-------
            For Each ldr_editEnquiry In dt_EnqProdDetail.Rows
                ' The product rows follow three cases. Deleted with epID > 0 issues a DELETE. Not
                ' deleted with epID 0 is a new row and is inserted. Not deleted with epID > 0 is
                ' updated. A deleted row with epID 0 was never stored, so it is skipped.
                If ldr_editEnquiry("IsDeleted") = True Then
                    If ldr_editEnquiry("epID") > 0 Then
                        lo_DB.DeleteStatement("DELETE FROM EnquiryProduct WHERE epID = " & ldr_editEnquiry("epID"))
                    End If
                Else
                    If ldr_editEnquiry("epID") = 0 Then
                        ' Rate and Amount are converted with the invariant culture for the same
                        ' decimal-separator reason as the amount above.
                        ll_Flag = lo_DB.InsertStatement("INSERT INTO EnquiryProduct(enqID,ProdID,epQuantity,epRate,epAmount) VALUES(" & wl_enqID & "," & ldr_editEnquiry("ProdID") & "," & ldr_editEnquiry("Qty") & "," & Convert.ToString(ldr_editEnquiry("Rate"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(ldr_editEnquiry("Amount"), System.Globalization.CultureInfo.InvariantCulture) & ")")
                    ElseIf ldr_editEnquiry("epID") > 0 Then
                        lo_DB.UpdateStatement(" UPDATE EnquiryProduct SET enqID = " & wl_enqID & "," & " ProdID = " & ldr_editEnquiry("ProdID") & _
                       ", epQuantity=" & ldr_editEnquiry("Qty") & ",epRate=" & Convert.ToString(ldr_editEnquiry("Rate"), System.Globalization.CultureInfo.InvariantCulture) & ",epAmount =" & Convert.ToString(ldr_editEnquiry("Amount"), System.Globalization.CultureInfo.InvariantCulture) & _
                       " WHERE epID = " & ldr_editEnquiry("epID") & " ")
                    End If
                End If
            Next

            ''----Enquiry Attchment------

            For Each ldr_tmp In odt_EnqAttachment.Rows
                ' Removing a stored attachment deletes its database row and then its DMS file
                ' through wp_DeleteDMS. Stored attachments that are not deleted are left
                ' unchanged.
                If ldr_tmp("IsDeleted") = True Then
                    If ldr_tmp("eaID") > 0 Then
                        ls_SQL_Ins = "DELETE FROM EnquiryAttachment WHERE eaID = " & ldr_tmp("eaID")
                        lo_DB.DeleteStatement(ls_SQL_Ins)
                        wp_DeleteDMS((ldr_tmp("eaFileName")))
                    End If
                Else
                    If ldr_tmp("eaID") = 0 Then
                        ' ws_FileName and ws_FileFrom are set just before wp_DMS, which takes no
                        ' arguments, so they must hold this row's values when it runs.
                        ws_FileName = (ldr_tmp("eaFileName"))
                        ws_FileFrom = (ldr_tmp("eaFilePath"))
                        ls_SQL_Ins = "INSERT INTO EnquiryAttachment(enqID,eaFileName,eaDate,eaType_usrcID,eaRemarks) " & _
                              " VALUES(" & wl_enqID & ",'" & ldr_tmp("eaFileName").ToString.Replace("'", "''") & "'," & _
                              "'" & Format(ldr_tmp("eaDate"), "yyyy-MM-dd") & "'," & ldr_tmp("eaType_usrcID") & "," & _
                              "'" & ldr_tmp("eaRemarks").ToString.Replace("'", "''") & "') "
                        lo_DB.InsertStatement(ls_SQL_Ins)
                        wp_DMS()
                    ElseIf ldr_tmp("eaID") > 0 Then
                    End If
                End If
            Next

            ''-----Enquiry Link-------
            For Each ldr_tmp In odt_EnqLink.Rows
                If ldr_tmp("IsDeleted") = True Then
                    If ldr_tmp("elID") > 0 Then
                        ls_SQL_Ins = "DELETE FROM EnquiryLInk WHERE elID = " & ldr_tmp("elID")
                        lo_DB.DeleteStatement(ls_SQL_Ins)
                    End If
                Else
                    If ldr_tmp("elID") = 0 Then
                        ls_SQL_Ins = "INSERT INTO EnquiryLink(enqID,elFileName,elDate,elType_usrcID, elRemarks,elFilePath) " & _
                                       "VALUES(" & wl_enqID & ",'" & ldr_tmp("elFileName").ToString.Replace("'", "''") & "'," & "'" & _
                                       Format(ldr_tmp("elDate"), "yyyy-MM-dd") & "'," & ldr_tmp("elType_usrcID") & "," & "'" & _
                                       ldr_tmp("elRemarks").ToString.Replace("'", "''") & "','" & ldr_tmp("elFilePath").ToString.Replace("'", "''") & "')"
                        lo_DB.InsertStatement(ls_SQL_Ins)
                    ElseIf ldr_tmp("elID") > 0 Then
                    End If
                End If
            Next

            ''---Enquiry FTP-------
            For Each ldr_tmp In odt_EnqFTP.Rows
                ' Unlike the other loops, there is no key check here. Every deleted FTP row,
                ' including one with efID 0, runs the DELETE and the FTP file removal.
                If ldr_tmp("IsDeleted") = True Then
                    ls_SQL_Ins = "DELETE FROM EnquiryFTP WHERE efID = " & ldr_tmp("efID")
                    lo_DB.DeleteStatement(ls_SQL_Ins)
                    wf_DeleteFileFrom_FTP((ldr_tmp("efFileName")))
                Else
                    If ldr_tmp("efID") = 0 Then
                        ls_SQL_Ins = "INSERT INTO EnquiryFTP(enqID,efFileName,efDate,efType_usrcID,efRemarks) " & _
                                   "VALUES(" & wl_enqID & ",'" & ldr_tmp("efFileName").ToString.Replace("'", "''") & "'," & "'" & _
                                   Format(ldr_tmp("efDate"), "yyyy-MM-dd") & "'," & ldr_tmp("efType_usrcID") & "," & "'" & _
                                   ldr_tmp("efRemarks").ToString.Replace("'", "''") & "')"
                        lo_DB.InsertStatement(ls_SQL_Ins)
                        ' A new FTP row is inserted first, and then its file is uploaded from
                        ' efFilePath.
                        wp_Upload_File_On_FTP(ldr_tmp("efFilePath"))
                    ElseIf ldr_tmp("efID") > 0 Then
                    End If
                End If
            Next

            ' The cached row is located the same way as in wp_Delete and is patched in place
            ' rather than reloaded from the database.
            odt_enquiry.PrimaryKey = New DataColumn() {odt_enquiry.Columns("enqID")}

            ldr_editEnquiry = odt_enquiry.Rows.Find(wl_enqID)
            ll_index = odt_enquiry.Rows.IndexOf(ldr_editEnquiry)
            If ll_index = -1 Then
            Else
                With odt_enquiry
                    .Rows(ll_index)("enqID") = wl_enqID
                    .Rows(ll_index)("enqDate") = ls_enqDate
                    ' The time column's name depends on edition and license. FASTRACK, STANDARD or
                    ' Lease use "Column1", and every other case uses "Expr1002".
                    If lg_Edition = EditionType.FASTRACK Or lg_Edition = EditionType.STANDARD Or lg_LicenseType = LicenseType.Lease Then
                        .Rows(ll_index)("Column1") = FormatDateTime(ldt_enqtime, DateFormat.ShortTime)
                    Else
                        .Rows(ll_index)("Expr1002") = FormatDateTime(ldt_enqtime, DateFormat.ShortTime)
                    End If
                    .Rows(ll_index)("CusId") = wl_cusID
                    .Rows(ll_index)("enqname") = ls_enqName
                    .Rows(ll_index)("enqcontactperson") = ls_enqContactPerson
                    .Rows(ll_index)("enqaddress") = ls_Address
                    .Rows(ll_index)("enqtelephone") = ls_Telephone_No
                    .Rows(ll_index)("enqMoblie") = ls_enqMobileNo
                    .Rows(ll_index)("enqemail") = ls_Email_Id
                End With
                ' The grid is rebound only when the enquiry was found in the cached table.
                odt_enquiry.DefaultView.Sort = "enqID Desc"
                grdMyEnquiry.DataSource = odt_enquiry
            End If

            ' The commit comes after the cached row is patched, and the confirmation message shows
            ' the enquiry number.
            lo_DB.CommitTransaction()
            Call MsgBox("Enquiry No." & wl_enqID & " Saved !", MsgBoxStyle.Information, "EQMS")

        Catch ex As Exception
            ' A failure anywhere after BeginTransaction discards the uncommitted statements and
            ' shows the exception text.
            lo_DB.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
