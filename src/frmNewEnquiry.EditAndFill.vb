Imports EQMS.clsDataStore.Access
Imports System.Data.SqlClient
Imports EQMS.clsDataStore
Imports System.Net.Mail
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Excel
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared


Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Enquiry Page


    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        ' Saves changes to enquiry wl_enqID in one transaction. The header row is rewritten from
        ' the form, then each child table is matched against its grid rows using the row ID and
        ' the IsDeleted flag. Finally the grid row is refreshed, and attachment files whose rows
        ' were removed are deleted only after the commit.
        Dim objTransaction As New clsDataStore.Access.Transaction
        Try
            Dim wdr_GridRow As DataRow
            ' Names of attachment files whose rows are deleted here are collected so the files are
            ' removed only after a successful commit. After a rollback, the files still match the
            ' rows that remain.
            Dim wlst_DelFiles As New System.Collections.Generic.List(Of Object)
            ' Same year/month/day text as wp_Add, so dates compare the same way whichever method
            ' wrote them.
            Dim ws_EnqDate As String = Format(dtpEnqDate.Value.Date, "yyyy/MM/dd")
            ' Passing through ToShortTimeString keeps only hours and minutes before the implicit
            ' conversion back to Date, so seconds are dropped.
            Dim wd_EnqTime As Date = dtpEnqTime.Value.ToShortTimeString
            Dim wl_Enquiry As Int64
            Dim ws_Address As String
            Dim wd_Amount As Double
            Dim ws_ContPerson As String
            Dim ws_Mobile As String
            Dim ws_Email As String
            Dim ws_Name As String
            Dim wl_SourceID As String
            Dim wl_PriorityID As String
            Dim wl_PromoNo As String
            Dim ws_ReferBy As String
            Dim ws_Remarks As String
            Dim ws_TelNo As String
            Dim ws_Website As String
            Dim wl_Index As Int64
            Dim ws_Update As String

            ' An unselected list gives Nothing, which becomes 0 so the UPDATE always receives a
            ' number; priority and promotion follow the same rule.
            If IsNothing(cboSource.SelectedValue) Then
                wl_SourceID = 0
            Else
                wl_SourceID = cboSource.SelectedValue
            End If

            If IsNothing(cboPriority.SelectedValue) Then
                wl_PriorityID = 0
            Else
                wl_PriorityID = cboPriority.SelectedValue
            End If

            If IsNothing(cboPromoNo.SelectedValue) Then
                wl_PromoNo = 0
            Else
                wl_PromoNo = cboPromoNo.SelectedValue
            End If

            ' Each text is trimmed and has its apostrophes doubled before being placed inside a
            ' quoted SQL literal; an empty box stays an empty string.
            If txtReferredBy.Text = "" Then
                ws_ReferBy = ""
            Else
                ws_ReferBy = Trim(txtReferredBy.Text.Replace("'", "''"))
            End If

            If txtRemarks.Text = "" Then
                ws_Remarks = ""
            Else
                ws_Remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            If txtName.Text = "" Then
                ws_Name = ""
            Else
                ws_Name = Trim(txtName.Text.Replace("'", "''"))
            End If

            If txtContactPerson.Text = "" Then
                ws_ContPerson = ""
            Else
                ws_ContPerson = Trim(txtContactPerson.Text.Replace("'", "''"))
            End If

            If txtAddress.Text = "" Then
                ws_Address = ""
            Else
                ws_Address = Trim(txtAddress.Text.Replace("'", "''"))
            End If

            If txtTelNo.Text = "" Then
                ws_TelNo = ""
            Else
                ws_TelNo = Trim(txtTelNo.Text.Replace("'", "''"))
            End If

            If txtMobileNo.Text = "" Then
                ws_Mobile = ""
            Else
                ws_Mobile = Trim(txtMobileNo.Text.Replace("'", "''"))
            End If

            If txtEmailId.Text = "" Then
                ws_Email = ""
            Else
                ws_Email = Trim(txtEmailId.Text.Replace("'", "''"))
            End If

            If txtWebsite.Text = "" Then
                ws_Website = ""
            Else
                ws_Website = Trim(txtWebsite.Text.Replace("'", "''"))
            End If

            ' Non-empty text is converted to Double implicitly in the current culture. Text that
            ' is not a number throws before the transaction begins, so nothing has been written
            ' when the error is shown.
            If txtAmount.Text = "" Then
                wd_Amount = 0
            Else
                wd_Amount = txtAmount.Text
            End If

            ' All values are prepared before this point, so only SQL statements and file work run
            ' inside the transaction.
            objTransaction.BeginTransaction()

            ' The time is stored as 12-hour text with AM/PM, so 14:30 becomes 02:30 PM; this
            ' format differs from the ShortTime text wp_Add writes. The amount uses the invariant
            ' culture, customer type and region become 0 when unselected, and the attended-by text
            ' is not trimmed.
            ws_Update = "UPDATE Enquiry set enqDate = '" & ws_EnqDate & "' ," & " enqTime = '" & _
                           Format(wd_EnqTime, "hh:mm tt") & "' ," & " enqSource_usrcID = " & wl_SourceID & " ," & _
                           " enqPriority_usrcID = " & wl_PriorityID & " ," & " promID = " & wl_PromoNo & " ," & _
                           " enqRefferredBy = '" & ws_ReferBy & "' ," & " enqRemarks = '" & ws_Remarks & "'," & _
                           " enqName='" & ws_Name & "'," & " enqContactPerson='" & ws_ContPerson & "'," & _
                           " enqAddress='" & ws_Address & "'," & " enqTelephone='" & ws_TelNo & "'," & _
                           " enqMoblie='" & ws_Mobile & "'," & " enqEmail='" & ws_Email & "'," & _
                           " enqWebsite='" & ws_Website & "'," & " enqAmount=" & wd_Amount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",cusID=" & wl_cusID & " ," & _
                           "enqCustType_usrcID =" & IIf(IsNothing(cboCustType.SelectedValue), 0, cboCustType.SelectedValue) & _
                           ",enqRegion_usrcID=" & IIf(IsNothing(cboRegion.SelectedValue), 0, cboRegion.SelectedValue) & _
                           ",enqAttendedBy='" & txtAttendedBy.Text.Replace("'", "''") & "'" & _
                           " WHERE enqID = " & wl_enqID

            wl_Enquiry = objTransaction.UpdateStatement(ws_Update)

            ' An epID of 0 marks a line never saved: it is inserted unless flagged deleted, and
            ' then it is dropped with no SQL at all. A positive epID is deleted when flagged and
            ' otherwise rewritten in full with its current grid values.
            For Each wdr_GridRow In dt_EnqProdDetail.Rows
                If wdr_GridRow("IsDeleted") = True Then
                    If wdr_GridRow("epID") > 0 Then
                        objTransaction.DeleteStatement("DELETE FROM EnquiryProduct WHERE epID = " & wdr_GridRow("epID"))
                    End If
                ElseIf wdr_GridRow("epID") = 0 Then
                    wl_Enquiry = objTransaction.InsertStatement("INSERT INTO EnquiryProduct(enqID,ProdID,epQuantity,epRate,epAmount) " & _
                                                                "VALUES(" & wl_enqID & "," & _
                                                                wdr_GridRow("ProdID") & "," & _
                                                                wdr_GridRow("Qty") & "," & _
                                                                Convert.ToString(wdr_GridRow("Rate"), System.Globalization.CultureInfo.InvariantCulture) & "," & _
                                                                Convert.ToString(wdr_GridRow("Amount"), System.Globalization.CultureInfo.InvariantCulture) & ")")
                ElseIf wdr_GridRow("epID") > 0 Then
                    objTransaction.UpdateStatement(" UPDATE EnquiryProduct SET enqID = " & wl_enqID & "," & _
                                            " ProdID = " & wdr_GridRow("ProdID") & ", " & _
                                            "epQuantity=" & wdr_GridRow("Qty") & "," & _
                                            "epRate=" & Convert.ToString(wdr_GridRow("Rate"), System.Globalization.CultureInfo.InvariantCulture) & "," & _
                                            "epAmount =" & Convert.ToString(wdr_GridRow("Amount"), System.Globalization.CultureInfo.InvariantCulture) & _
                                            " WHERE epID = " & wdr_GridRow("epID") & " ")
                End If
            Next

            ' Attachments use the same ID rule. A row with a positive eaID that is not flagged
            ' falls into the empty branch and produces no SQL.
            For Each wdr_GridRow In odt_EnqAttachment.Rows
                If wdr_GridRow("IsDeleted") = True Then
                    If wdr_GridRow("eaID") > 0 Then

                        Dim ws_delAttachment As String = "DELETE FROM EnquiryAttachment WHERE eaID = " & wdr_GridRow("eaID")
                        objTransaction.DeleteStatement(ws_delAttachment)
                        ' The database row goes now but the stored file only after the commit,
                        ' through wlst_DelFiles.
                        wlst_DelFiles.Add(wdr_GridRow("eaFileName"))

                    End If
                ElseIf wdr_GridRow("eaID") = 0 Then

                    ' wp_DMS takes no arguments and works from these two form fields, so they must
                    ' be set for the current row before it is called.
                    ws_FileName = wdr_GridRow("eaFileName")
                    ws_FileFrom = wdr_GridRow("eaFilePath")

                    Dim wor_objInsert As String = "INSERT INTO EnquiryAttachment(enqID,eaFileName,eaDate,eaType_usrcID,eaRemarks) " & _
                               " VALUES(" & wl_enqID & ",'" & _
                               (wdr_GridRow("eaFileName") & "").Replace("'", "''") & "'," & _
                               "'" & Format(wdr_GridRow("eaDate"), "yyyy-MM-dd") & "'," & _
                               wdr_GridRow("eaType_usrcID") & "," & _
                               "'" & (wdr_GridRow("eaRemarks") & "").Replace("'", "''") & "') "

                    objTransaction.InsertStatement(wor_objInsert)
                    wp_DMS()

                ElseIf wdr_GridRow("eaID") > 0 Then
                End If
            Next

            ' Links follow the same insert/delete rule with no file work; an existing link that is
            ' not flagged produces no SQL.
            For Each wdr_GridRow In odt_EnqLink.Rows
                If wdr_GridRow("IsDeleted") = True Then
                    If wdr_GridRow("elID") > 0 Then
                        Dim ws_delAttachment As String = "DELETE FROM EnquiryLInk WHERE elID = " & wdr_GridRow("elID")
                        objTransaction.DeleteStatement(ws_delAttachment)
                    End If
                ElseIf wdr_GridRow("elID") = 0 Then

                    Dim ws_Link As String = "INSERT INTO EnquiryLink(enqID,elFileName,elDate,elType_usrcID, elRemarks,elFilePath)" & _
                            " VALUES(" & wl_enqID & ",'" & _
                            (wdr_GridRow("elFileName") & "").Replace("'", "''") & "'," & _
                            "'" & Format(wdr_GridRow("elDate"), "yyyy-MM-dd") & "'," & _
                            wdr_GridRow("elType_usrcID") & "," & _
                            "'" & (wdr_GridRow("elRemarks") & "").Replace("'", "''") & "','" & (wdr_GridRow("elFilePath") & "").Replace("'", "''") & "')"

                    objTransaction.InsertStatement(ws_Link)

                ElseIf wdr_GridRow("elID") > 0 Then
                End If
            Next

            ' FTP rows follow the same rule, but a removed file is deleted from the server at once
            ' inside the loop instead of being deferred. A new file is uploaded right after its
            ' row is inserted.
            For Each wdr_GridRow In odt_EnqFTP.Rows
                If wdr_GridRow("IsDeleted") = True Then
                    If wdr_GridRow("efID") > 0 Then
                        Dim ws_delFTPFile As String = "DELETE FROM EnquiryFTP WHERE efID = " & wdr_GridRow("efID")
                        objTransaction.DeleteStatement(ws_delFTPFile)
                        wf_DeleteFileFrom_FTP(wdr_GridRow("efFileName"))
                    End If

                ElseIf wdr_GridRow("efID") = 0 Then

                    Dim wor_objInsert As String = "INSERT INTO EnquiryFTP(enqID,efFileName,efDate,efType_usrcID,efRemarks)" & _
                              " VALUES(" & wl_enqID & ",'" & _
                              (wdr_GridRow("efFileName") & "").Replace("'", "''") & "'," & _
                              "'" & Format(wdr_GridRow("efDate"), "yyyy-MM-dd") & "'," & _
                              wdr_GridRow("efType_usrcID") & "," & _
                              "'" & (wdr_GridRow("efRemarks") & "").Replace("'", "''") & "')"

                    objTransaction.InsertStatement(wor_objInsert)
                    ' The upload takes the local path from efFilePath, while EnquiryFTP stores
                    ' only the file name.
                    wp_Upload_File_On_FTP(wdr_GridRow("efFilePath"))

                ElseIf wdr_GridRow("efID") > 0 Then
                End If
            Next

            ' update  grid view
            Dim ws_KeyClm(0) As DataColumn
            ' Rows.Find needs a primary key, so enqID becomes the table's key before the search.
            ws_KeyClm(0) = odt_enquiry.Columns("enqID")

            odt_enquiry.PrimaryKey = ws_KeyClm

            wdr_GridRow = odt_enquiry.Rows.Find(wl_enqID)
            wl_Index = odt_enquiry.Rows.IndexOf(wdr_GridRow)

            ' The grid row is refreshed only when the enquiry is present in odt_enquiry; otherwise
            ' the database is still updated and the grid is left as it was.
            If wl_Index <> -1 Then
                With odt_enquiry
                    .Rows(wl_Index)("enqID") = wl_enqID
                    .Rows(wl_Index)("enqDate") = ws_EnqDate
                    ' Same column naming rule as in wp_Add: the time goes to Column1 for edition 4
                    ' or 7 or licence type 3, and to Expr1002 otherwise.
                    If lg_Edition = 4 Or lg_Edition = 7 Or lg_LicenseType = 3 Then
                        .Rows(wl_Index)("Column1") = FormatDateTime(wd_EnqTime, DateFormat.ShortTime)
                    Else
                        .Rows(wl_Index)("Expr1002") = FormatDateTime(wd_EnqTime, DateFormat.ShortTime)
                    End If
                    ' Copying wl_cusID keeps the grid in step when the enquiry has been moved to
                    ' another customer.
                    .Rows(wl_Index)("CusId") = wl_cusID
                    .Rows(wl_Index)("enqname") = ws_Name
                    .Rows(wl_Index)("enqcontactperson") = ws_ContPerson
                    .Rows(wl_Index)("enqaddress") = ws_Address
                    .Rows(wl_Index)("enqMoblie") = ws_Mobile
                    .Rows(wl_Index)("enqemail") = ws_Email
                End With
            End If

            ' Re-applying the descending enqID sort and rebinding keeps the grid order unchanged
            ' after the edit.
            odt_enquiry.DefaultView.Sort = "enqID Desc"
            Me.grdNewEnquiry.DataSource = odt_enquiry
            objTransaction.CommitTransaction()
            ' File deletion waits until the row deletions are committed, so a failed save never
            ' removes a file whose row still exists.
            For Each wo_DelFile As Object In wlst_DelFiles
                wp_DeleteDMS(wo_DelFile)
            Next
            MsgBox("Enquiry No." & wl_enqID & " Saved !", MsgBoxStyle.Information, "EQMS")
        Catch ex As Exception
            objTransaction.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Binds each lookup combo to its query result and sets the enquiry count label; wp_Delete
    ''' calls it again after a delete.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Dim ws_Select As String

            ' Each usrChild list holds the active rows for one usrpID, sorted by name. usrcID is
            ' the ValueMember, so SelectedValue is the ID that wp_Add and wp_Edit write into the
            ' matching _usrcID column.
            ws_Select = "select usrcID, usrcName from usrChild" & _
                     " Where usrpID = " & 8 & "" & _
                       " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                       " ORDER BY usrcName ASC"
            Me.cboRegion.DataSource = FillStatement(ws_Select)
            cboRegion.DisplayMember = "usrcName"
            cboRegion.ValueMember = "usrcID"

            ' Selecting index 0 and then -1 leaves the list filled with nothing chosen; the Count
            ' check keeps index 0 from being set on an empty list, which would throw.
            If cboRegion.Items.Count > 0 Then
                cboRegion.SelectedIndex = 0
                cboRegion.SelectedIndex = -1
            End If

            ws_Select = "SELECT usrcID, usrcName from usrChild" & _
                     " Where usrpID = " & 1 & "" & _
                       " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                       " ORDER BY usrcName ASC"
            Me.cboCustType.DataSource = FillStatement(ws_Select)
            cboCustType.DisplayMember = "usrcName"
            cboCustType.ValueMember = "usrcID"

            If cboCustType.Items.Count > 0 Then
                cboCustType.SelectedIndex = 0
                cboCustType.SelectedIndex = -1
            End If

            ws_Select = "SELECT usrcID, usrcName from usrChild" & _
                     " Where usrpID = " & 2 & "" & _
                       " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                       " ORDER BY usrcName ASC"
            Me.cboSource.DataSource = FillStatement(ws_Select)
            cboSource.DisplayMember = "usrcName"
            cboSource.ValueMember = "usrcID"

            If cboSource.Items.Count > 0 Then
                cboSource.SelectedIndex = 0
                cboSource.SelectedIndex = -1
            End If

            ws_Select = "SELECT usrcID, usrcName from usrChild" & _
                     " Where usrpID = " & 3 & "" & _
                       " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                       " ORDER BY usrcName ASC"
            Me.cboPriority.DataSource = FillStatement(ws_Select)
            cboPriority.DisplayMember = "usrcName"
            cboPriority.ValueMember = "usrcID"

            If cboPriority.Items.Count > 0 Then
                cboPriority.SelectedIndex = 0
                cboPriority.SelectedIndex = -1
            End If

            ' The promotion list has no active filter and no ORDER BY, so it shows every promotion
            ' in the order the database returns.
            ws_Select = "Select PromId,PromNo From Promotion"
            Me.cboPromoNo.DataSource = FillStatement(ws_Select)
            cboPromoNo.DisplayMember = "PromNo"
            cboPromoNo.ValueMember = "PromId"

            If cboPromoNo.Items.Count > 0 Then
                cboPromoNo.SelectedIndex = 0
                cboPromoNo.SelectedIndex = -1
            End If

            ' cboSRegion and cboSCustomerType run the same queries as cboRegion and cboCustType
            ' but receive their own results, so their selections are kept apart.
            ws_Select = "SELECT usrcID, usrcName from usrChild" & _
                        " Where usrpID = " & 8 & "" & _
                          " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                          " ORDER BY usrcName ASC"
            Me.cboSRegion.DataSource = FillStatement(ws_Select)
            cboSRegion.DisplayMember = "usrcName"
            cboSRegion.ValueMember = "usrcID"

            If cboSRegion.Items.Count > 0 Then
                cboSRegion.SelectedIndex = 0
                cboSRegion.SelectedIndex = -1
            End If

            ws_Select = "SELECT usrcID, usrcName from usrChild" & _
                        " Where usrpID = " & 1 & "" & _
                          " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                          " ORDER BY usrcName ASC"
            Me.cboSCustomerType.DataSource = FillStatement(ws_Select)
            cboSCustomerType.DisplayMember = "usrcName"
            cboSCustomerType.ValueMember = "usrcID"

            If cboSCustomerType.Items.Count > 0 Then
                cboSCustomerType.SelectedIndex = 0
                cboSCustomerType.SelectedIndex = -1
            End If


            'Enquiry Count Checking for Trial User Only
            If lg_LicenseType = 0 Then
                Dim wl_EnqCount As Int64
                ws_Select = "SELECT COUNT(*) FROM Enquiry"
                ' The scalar result of COUNT(*) is converted implicitly to Int64.
                wl_EnqCount = GetSingleValue(ws_Select)

                lblEnqTotal.Text = "Trial Version Total : " & wl_EnqCount & "/10"
            Else
                lblEnqTotal.Visible = True
                lblEnqTotal.Text = "Top 10 Enquiry"
                lblEnqTotal.ForeColor = Color.Black
            End If

        Catch ex As Exception
            ' A failing query stops the lists after it from loading, while the lists bound before
            ' it keep their data.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
