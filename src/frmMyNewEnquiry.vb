Imports EQMS.ClsValidation
Imports EQMS.ClsReports
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports ZipHelper

Partial Public Class frmMyNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Friend WithEvents utpcTeam As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents lblDisplay As System.Windows.Forms.Label

    ''' <summary>
    ''' Holds the ID returned by the Enquiry insert in wp_Add and is written into each child row's
    ''' insert as enqID; wp_Clear sets it back to 0.
    ''' </summary>
    Private wl_enqID As Long
    ''' <summary>
    ''' Customer ID that wp_Add writes into the CusId column of both the Enquiry insert and the new
    ''' grid row; wp_Clear resets it to 0, so a caller must set it again after clearing if the
    ''' enquiry belongs to a customer.
    ''' </summary>
    Public wl_cusID As Long
    ''' <summary>
    ''' Product lines for the enquiry; wp_Add reads the IsDeleted, ProdID, Qty, Rate and Amount
    ''' columns and inserts only rows whose IsDeleted is False.
    ''' </summary>
    Private dt_EnqProdDetail As DataTable
    ''' <summary>
    ''' Attachment rows; each one not flagged IsDeleted gets an EnquiryAttachment insert followed by
    ''' a call to wp_DMS.
    ''' </summary>
    Private odt_EnqAttachment As DataTable
    Private odt_EnqLink As DataTable
    Private odt_EnqFTP As DataTable
    ''' <summary>
    ''' Backs the enquiry grid; wp_Add appends the saved enquiry here so the grid shows it without
    ''' reloading.
    ''' </summary>
    Private odt_enquiry As DataTable
    ''' <summary>
    ''' Set from each attachment row's eaFilePath and eaFileName just before wp_DMS is called, so
    ''' they hold that row's values at the time of the call.
    ''' </summary>
    Private ws_FileFrom As String
    Private ws_FileName As String


    ''' <summary>
    ''' Returns True only if the name is non-blank and the email, when given, passes both the
    ''' separator check and IsValidEmail; each failure sets an error mark and selects the first tab.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True

            ' The name is checked with Trim, so a name of only spaces counts as empty and blocks
            ' the save.
            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                ErrNewEnquiry.SetError(txtName, "Enter a Name")
                utcMyEnquiry.Tabs(0).Selected = True
                txtName.Focus()
            Else
                ErrNewEnquiry.SetError(txtName, "")
            End If

            ' The email error is cleared before checking, so an earlier error mark disappears when
            ' the field is emptied or corrected.
            ErrNewEnquiry.SetError(txtEmailId, "")
            If Trim(txtEmailId.Text) <> "" Then
                ' The separator check runs first; IsValidEmail is reached only when the separators
                ' pass, so at most one email error is shown.
                If IsVaildEmailSeperator(txtEmailId.Text) = True Then
                    If IsValidEmail(txtEmailId.Text) = False Then
                        wf_Isvalid = False
                        ErrNewEnquiry.SetError(txtEmailId, "Please enter valid emailId")
                        utcMyEnquiry.Tabs(0).Selected = True
                    End If
                Else
                    wf_Isvalid = False
                    ErrNewEnquiry.SetError(txtEmailId, "EmailID should be seperator by ,and ;")
                    utcMyEnquiry.Tabs(0).Selected = True
                End If

            End If

            ' Both branches leave the accumulated value unchanged and exit.
            If wf_Isvalid = True Then
                wf_Isvalid = True
                Exit Function
            Else
                wf_Isvalid = False
                Exit Function
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
        Dim objDr As DataRow
        Dim ws_Date, ws_NextDate As String
        Dim wd_Time, wd_NextTime As Date
        Dim trans As New clsDataStore.Access.Transaction
        Dim wl_PriID, wl_PromoID, wl_SourceID As String
        Dim ws_ReferredBy, ws_Remarks, ws_Name, ws_ContactPerson, ws_Address, ws_TeleNo, ws_MobileNo, ws_EmailID, ws_WebSite, ws_AttendedBy, ws_NFupRemarks As String
        Dim ws_FTPFileName As String
        Dim wl_amount As Double
        Try
            ' Every insert below runs on this one transaction, so the enquiry and its product,
            ' attachment, link and FTP rows are committed together or rolled back together.
            trans.BeginTransaction()

            ' Dates are sent as yyyy-MM-dd text and times as short-time text inside quoted SQL
            ' literals.
            ws_Date = Format(dtpEnqDate.Value.Date, "yyyy-MM-dd")
            ws_NextDate = Format(dtpNextFupDate.Value.Date, "yyyy-MM-dd")

            wd_Time = FormatDateTime(dtpEnqTime.Value.ToShortTimeString, DateFormat.ShortTime)
            wd_NextTime = FormatDateTime(dtpNextFupTime.Value.ToShortTimeString, DateFormat.ShortTime)

            ' With no selection the ID becomes 0, which goes into the SQL unquoted as the number
            ' 0.
            If IsNothing(cboSource.SelectedValue) = True Then
                wl_SourceID = 0
            Else
                wl_SourceID = cboSource.SelectedValue
            End If

            If IsNothing(cboPriority.SelectedValue) = True Then
                wl_PriID = 0
            Else
                wl_PriID = cboPriority.SelectedValue
            End If


            If IsNothing(cboPromoNo.SelectedValue) = True Then
                wl_PromoID = 0
            Else
                wl_PromoID = cboPromoNo.SelectedValue
            End If

            If txtReferredBy.Text = "" Then
                ws_ReferredBy = ""
            Else
                ' Each single quote is doubled so the text stays inside its quoted SQL literal,
                ' then the result is trimmed; an empty box stays an empty string.
                ws_ReferredBy = Trim(txtReferredBy.Text.Replace("'", "''"))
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
                ws_ContactPerson = ""
            Else
                ws_ContactPerson = Trim(txtContactPerson.Text.Replace("'", "''"))
            End If

            If txtAddress.Text = "" Then
                ws_Address = ""
            Else
                ws_Address = Trim(txtAddress.Text.Replace("'", "''"))
            End If

            If txtTelNo.Text = "" Then
                ws_TeleNo = ""
            Else
                ws_TeleNo = Trim(txtTelNo.Text.Replace("'", "''"))
            End If

            If txtMobileNo.Text = "" Then
                ws_MobileNo = ""
            Else
                ws_MobileNo = Trim(txtMobileNo.Text.Replace("'", "''"))
            End If

            If txtEmailId.Text = "" Then
                ws_EmailID = ""
            Else
                ws_EmailID = Trim(txtEmailId.Text.Replace("'", "''"))
            End If

            If txtWebsite.Text = "" Then
                ws_WebSite = ""
            Else
                ws_WebSite = Trim(txtWebsite.Text.Replace("'", "''"))
            End If

            If txtAmount.Text = "" Then
                wl_amount = 0
            Else
                ' Implicit conversion from text uses the current culture; text that is not a
                ' number throws, and the Catch block rolls the transaction back.
                wl_amount = txtAmount.Text
            End If

            If txtAttendedBy.Text = "" Then
                ws_AttendedBy = ""
            Else
                ' Unlike the fields above, attended-by and follow-up remarks are not trimmed, so
                ' leading and trailing spaces are kept.
                ws_AttendedBy = txtAttendedBy.Text.Replace("'", "''")
            End If

            If txtNextFupRemarks.Text = "" Then
                ws_NFupRemarks = ""
            Else
                ws_NFupRemarks = txtNextFupRemarks.Text.Replace("'", "''")
            End If

            ' InsertStatement returns the new row's ID, which becomes the enqID for every child
            ' insert. The amount is formatted with the invariant culture, so 1234,5 typed under a
            ' comma-decimal culture is sent as 1234.5. Customer type and region fall back to 0
            ' when nothing is selected.
            wl_enqID = trans.InsertStatement("INSERT INTO Enquiry(enqDate,enqTime,CusId,enqSource_usrcID,enqPriority_usrcID," & _
                                            "promID,enqRefferredBy,enqRemarks,enqname,enqcontactperson,enqaddress,enqtelephone,enqMoblie," & _
                                            "enqemail,enqwebsite,enqamount,enqCustType_usrcID,enqRegion_usrcID," & _
                                            " enqAttendedBy,empid,enqNextFupDate,enqNextFupTime,enqNextFupRemarks) " & _
                                            "values('" & ws_Date & "','" & FormatDateTime(wd_Time, DateFormat.ShortTime) & "'," & wl_cusID & "," & wl_SourceID & "," & wl_PriID & "," & wl_PromoID & ",'" & ws_ReferredBy & "'," _
                                            & "'" & ws_Remarks & "','" & ws_Name & "','" & ws_ContactPerson & "','" & ws_Address & "','" & ws_TeleNo & "','" & ws_MobileNo & "'," _
                                            & "'" & ws_EmailID & "','" & ws_WebSite & "'," & wl_amount.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & IIf(IsNothing(cboCustType.SelectedValue) = True, 0, cboCustType.SelectedValue) & "," _
                                            & IIf(IsNothing(cboRegion.SelectedValue) = True, 0, cboRegion.SelectedValue) & ",'" & ws_AttendedBy & "'," & ObjectForm.gl_EmpID & ",'" & ws_NextDate & "','" & FormatDateTime(wd_NextTime, DateFormat.ShortTime) & "','" & ws_NFupRemarks & "')")


            For Each objDr In dt_EnqProdDetail.Rows
                If objDr("IsDeleted") = False Then
                    Dim wl_EPId As Long
                    ' Rate and Amount are also written with the invariant culture so the decimal
                    ' separator is always a point.
                    wl_EPId = trans.InsertStatement("INSERT INTO EnquiryProduct(enqID,ProdID,epQuantity,epRate,epAmount) VALUES(" & wl_enqID & "," & objDr("ProdID") & "," & objDr("Qty") & "," & Convert.ToString(objDr("Rate"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(objDr("Amount"), System.Globalization.CultureInfo.InvariantCulture) & ")")

                End If
            Next

            'Attachment
            For Each objDr In odt_EnqAttachment.Rows
                If objDr("IsDeleted") = False Then
                    ws_FileName = objDr("eaFileName")
                    ws_FileFrom = objDr("eaFilePath")
                    trans.InsertStatement("INSERT INTO EnquiryAttachment(enqID,eaFileName,eaDate,eaType_usrcID,eaRemarks) " & _
                                                      " VALUES(" & wl_enqID & ",'" & objDr("eaFileName").ToString().Replace("'", "''") & "'," & "'" & Format(objDr("eaDate"), "yyyy-MM-dd") & "'," & objDr("eaType_usrcID") & "," & "'" & objDr("eaRemarks").ToString().Replace("'", "''") & "') ")
                    ' Called once for each saved attachment, after its insert and while the
                    ' transaction is still open; an exception here reaches the Catch block and
                    ' rolls back all inserts.
                    wp_DMS()


                End If
            Next
            'LINK
            For Each objDr In odt_EnqLink.Rows
                If objDr("IsDeleted") = False Then
                    ' Links store their file path in the table itself, unlike attachments and FTP
                    ' rows, whose path is only read in memory.
                    trans.InsertStatement("INSERT INTO EnquiryLink(enqID,elFileName,elDate,elType_usrcID, elRemarks,elFilePath) " & _
                                                      "VALUES(" & wl_enqID & ",'" & objDr("elFileName").ToString().Replace("'", "''") & "'," & "'" & Format(objDr("elDate"), "yyyy-MM-dd") & "'," & objDr("elType_usrcID") & "," & "'" & objDr("elRemarks").ToString().Replace("'", "''") & "','" & objDr("elFilePath").ToString().Replace("'", "''") & "')")

                End If
            Next
            'FTP
            For Each objDr In odt_EnqFTP.Rows
                If objDr("IsDeleted") = False Then
                    ws_FTPFileName = objDr("efFilePath")
                    trans.InsertStatement("INSERT INTO EnquiryFTP(enqID,efFileName,efDate,efType_usrcID,efRemarks) " & _
                               "VALUES(" & wl_enqID & ",'" & objDr("efFileName").ToString().Replace("'", "''") & "'," & "'" & Format(objDr("efDate"), "yyyy-MM-dd") & "'," & objDr("efType_usrcID") & "," & "'" & objDr("efRemarks").ToString().Replace("'", "''") & "')")
                    ' The upload runs inside the open transaction, so an exception from it reaches
                    ' the Catch block, which rolls back the database inserts.
                    wp_Upload_File_On_FTP(ws_FTPFileName)
                End If
            Next
            'odt_enquiry
            objDr = odt_enquiry.NewRow()
            ' The grid row is built from the values already sent to the database, so it matches
            ' the saved enquiry without a reload.
            objDr("enqID") = wl_enqID
            objDr("enqDate") = ws_Date
            ' The grid's time column is named Column1 when lg_Edition is 4 or 7 or lg_LicenseType
            ' is 3, and Expr1002 otherwise; the wrong name would throw because the column would
            ' not exist.
            If lg_Edition = 4 Or lg_Edition = 7 Or lg_LicenseType = 3 Then
                objDr("Column1") = FormatDateTime(wd_Time, DateFormat.ShortTime)
            Else
                objDr("Expr1002") = FormatDateTime(wd_Time, DateFormat.ShortTime)
            End If
            objDr("CusId") = wl_cusID
            objDr("enqname") = ws_Name
            objDr("enqcontactperson") = ws_ContactPerson
            objDr("enqaddress") = ws_Address
            objDr("enqtelephone") = ws_TeleNo
            objDr("enqMoblie") = ws_MobileNo
            objDr("enqemail") = ws_EmailID
            odt_enquiry.Rows.Add(objDr)
            ' Sorting by enqID descending puts the newly saved enquiry at the top of the grid.
            odt_enquiry.DefaultView.Sort = "enqID Desc"
            grdMyEnquiry.DataSource = odt_enquiry


            ' The commit comes after the grid row is added; if it throws, the Catch block removes
            ' that row again.
            trans.CommitTransaction()

            MsgBox("Enquiry No." & wl_enqID & " Saved !", MsgBoxStyle.Information, "EQMS")

        Catch Ex As Exception
            trans.RollbackTransaction()
            ' objDr may still point at a product, attachment, link or FTP row from the loops
            ' above, so the row is removed only if it belongs to odt_enquiry and is still in the
            ' Added state.
            If objDr IsNot Nothing AndAlso objDr.Table Is odt_enquiry AndAlso objDr.RowState = DataRowState.Added Then
                odt_enquiry.Rows.Remove(objDr)
            End If
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear

        Try

            ' Zeroing the IDs means the next wp_Add inserts a fresh enquiry with no customer
            ' unless wl_cusID is set again.
            wl_enqID = 0
            wl_cusID = 0

            ' When the allowed date range ends before today, the enquiry date may run to the
            ' license expiry and the follow-up date to one year after it; otherwise both pickers
            ' are simply reset.
            If dtpEnqDate.MaxDate < Today Then
                dtpEnqDate.MaxDate = og_License.ExpiryDate
                dtpNextFupDate.MaxDate = DateAdd(DateInterval.Year, 1, og_License.ExpiryDate)
            Else
                dtpEnqDate.ResetText()
                dtpNextFupDate.ResetText()
            End If

            dtpEnqTime.ResetText()
            dtpNextFupTime.ResetText()

            ' Shows that the form holds an unsaved enquiry until wp_Add assigns a number.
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
            txtStatus.Text = ""
            txtNextFupRemarks.Text = ""


            ' Clear removes only the rows, so the tables keep their columns and any bindings to
            ' them.
            dt_EnqProdDetail.Clear()
            odt_EnqAttachment.Clear()
            odt_EnqFTP.Clear()
            odt_EnqLink.Clear()


            If cboCustType.Items.Count > 0 Then
                ' Selecting the first item and then none leaves each combo with no selection,
                ' which wp_Add reads as 0 when SelectedValue is Nothing.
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


            ' Removes any error marks left from a previous validation so the blank form shows
            ' none.
            ErrNewEnquiry.SetError(txtName, "")
            ErrNewEnquiry.SetError(txtEmailId, "")
            ErrNewEnquiry.SetError(cboCustType, "")
            ErrNewEnquiry.SetError(cboRegion, "")
            ' The checkbox is unchecked and enabled again so a new enquiry starts from the
            ' default.
            chkSFD.CheckState = CheckState.Unchecked
            chkSFD.Enabled = True

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub


End Class
