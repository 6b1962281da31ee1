' Uploads, deletes and checks enquiry attachments on an FTP server and in a local document folder,
' shows or hides form controls and tabs for the licensed edition, and validates and saves the
' enquiry. Every FTP path is built from FTPURL plus /EQMS_DMS/Enquiry/ and the current wl_enqID.
' The local delete uses DMSPath with the same folder layout, so wl_enqID must be set before any of
' these calls. Before each MKD the upload asks wf_CheckDirectoryOnFTP whether the folder exists,
' and the FTP delete asks wf_CheckDirectoryOnFTPDel whether the file exists. wp_Save checks the
' trial record limit, then wf_Isvalid, then adds or edits depending on whether wl_enqID is zero,
' and then refreshes the form.
Imports System.IO
Imports System.Net

Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Sub wp_Upload_File_On_FTP(ByVal FileName As String)
        ' These stay Nothing until opened, so the Finally block closes only what was actually
        ' created, whichever step failed.
        Dim stream As Stream = Nothing
        Dim fs As FileStream = Nothing
        Dim host, userName, passWord As String
        Dim sourceFile As String
        Dim FtpRequest As FtpWebRequest
        Dim FtpResponse As FtpWebResponse = Nothing
        Dim UploadPath As String = String.Empty
        Try
            'Set Parameter
            host = FTPURL
            userName = FTPUserID
            passWord = FTPPassword
            ' "Not Defined" marks a setting that was never configured. All three must be set, or
            ' no FTP call is made and only a message box is shown.
            If userName <> "Not Defined" And passWord <> "Not Defined" And host <> "Not Defined" Then
                ' The parent Enquiry folder is made first. A single MKD creates one level, so
                ' creating the per-enquiry folder below fails if the parent is missing.
                UploadPath = host & "/EQMS_DMS/Enquiry"
                If wf_CheckDirectoryOnFTP(UploadPath) = False Then
                    ' If directory does not exist then create the directory
                    FtpRequest = CType(WebRequest.Create(UploadPath), System.Net.FtpWebRequest)
                    ' The response is closed and cleared at once so the Finally block does not
                    ' close it again or close a stale one.
                    FtpRequest.Method = "MKD"
                    FtpRequest.Credentials = New System.Net.NetworkCredential(userName, passWord)
                    FtpResponse = FtpRequest.GetResponse()
                    FtpResponse.Close()
                    FtpResponse = Nothing
                End If

                ' Files go into one folder per enquiry, for example host/EQMS_DMS/Enquiry/42 when
                ' wl_enqID is 42.
                UploadPath = host & "/EQMS_DMS/Enquiry/" & wl_enqID
                If wf_CheckDirectoryOnFTP(UploadPath) = False Then
                    ' If directory does not exist then create the directory
                    FtpRequest = CType(WebRequest.Create(UploadPath), System.Net.FtpWebRequest)
                    FtpRequest.Method = "MKD"
                    FtpRequest.Credentials = New System.Net.NetworkCredential(userName, passWord)
                    FtpResponse = FtpRequest.GetResponse()
                    FtpResponse.Close()
                    FtpResponse = Nothing
                End If

                'Copy the file on server(Create file if not exist)
                FtpRequest = CType(WebRequest.Create(UploadPath & "/" & Path.GetFileName(FileName)), System.Net.FtpWebRequest)
                ' STOR sends the file under its bare name from Path.GetFileName, so the local
                ' folder part of FileName is dropped. A file with the same name in that enquiry
                ' folder is replaced.
                FtpRequest.Method = "STOR"
                FtpRequest.Credentials = New System.Net.NetworkCredential(userName, passWord)
                ' The proxy is cleared only for this STOR request; the MKD and NLST requests use
                ' the default proxy settings.
                FtpRequest.Proxy = Nothing

                sourceFile = FileName
                ' FileShare.ReadWrite lets the file be read even while another program has it open
                ' for writing.
                fs = IO.File.Open(sourceFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                stream = FtpRequest.GetRequestStream()
                ' A VB array bound is inclusive, so this buffer holds 1025 bytes and each Read
                ' asks for up to that many.
                Dim buffer(1024) As Byte
                Dim bytesRead As Int32
                ' The file is copied in chunks until Read returns 0 at end of file, so the whole
                ' file is never held in memory.
                While True
                    bytesRead = fs.Read(buffer, 0, buffer.Length)
                    If bytesRead = 0 Then
                        Exit While
                    Else
                        stream.Write(buffer, 0, bytesRead)
                    End If
                End While
                ' The request stream must be closed before GetResponse, because closing it ends
                ' the upload and lets the server send its completion reply.
                stream.Close()

                ' This response is not closed here; the Finally block closes it.
                FtpResponse = FtpRequest.GetResponse()
            Else
                ' The message names the three settings checked above, but the method returns
                ' normally, so the caller cannot tell that nothing was uploaded.
                MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Upload Path", MsgBoxStyle.Information, "EQMS")
            End If
        Catch ex As System.UriFormatException
            ' A malformed FTPURL is passed to the caller with no message. Any exception type not
            ' caught below also goes up unhandled.
            Throw ex
        Catch ex As System.IO.IOException
            ' File-read and network errors are shown to the user and then rethrown, so the caller
            ' still sees the failure.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Throw ex
        Catch ex As System.Net.WebException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Throw ex
        Finally
            If Not FtpResponse Is Nothing Then
                FtpResponse.Close()
            End If
            If Not fs Is Nothing Then
                fs.Close()
            End If
            If Not stream Is Nothing Then
                stream.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the server answers NLST for DirPath. Any error, including bad
    ''' credentials or no connection, counts as "not there". The MKD that follows then raises the
    ''' real error.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
        ' The result starts True and only the Catch sets it False, so a successful NLST response
        ' is the only way to get True.
        Dim ReturnValue As Boolean = True
        Dim pass, user As String
        Dim FtpRequest As System.Net.FtpWebRequest
        Dim FtpResponse As FtpWebResponse = Nothing
        Try
            'Set Parameter
            user = FTPUserID
            pass = FTPPassword

            ' DirPath must be a full ftp URL; the host is not added here.
            FtpRequest = CType(WebRequest.Create(DirPath), System.Net.FtpWebRequest)
            FtpRequest.Credentials = New Net.NetworkCredential(user, pass)
            FtpRequest.Method = Net.WebRequestMethods.Ftp.ListDirectory
            FtpResponse = CType(FtpRequest.GetResponse, FtpWebResponse)
        Catch ex As Exception
            ReturnValue = False
        Finally
            If FtpResponse IsNot Nothing Then
                FtpResponse.Close()
            End If
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Removes the local copy of an attachment from the enquiry's folder under DMSPath.
    ''' </summary>
    Private Sub wp_DeleteDMS(ByVal FileName As String)
        Dim Dpath As String

        Try

            Dpath = DMSPath
            ' The existence check means a missing file is silently skipped rather than raising an
            ' error.
            If File.Exists(Dpath & "\EQMS_DMS\Enquiry\" & wl_enqID & "\" & FileName) Then
                File.Delete(Dpath & "\EQMS_DMS\Enquiry\" & wl_enqID & "\" & FileName)
            End If

        Catch ex As Exception
            ' Errors are shown but not rethrown, unlike the FTP delete, so the caller goes on even
            ' if the local delete failed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes one attachment from the current enquiry's FTP folder, doing nothing if the server
    ''' cannot list it.
    ''' </summary>
    Private Sub wf_DeleteFileFrom_FTP(ByVal FileName As String)
        Dim FtpRequest As FtpWebRequest
        Dim FtpResponse As FtpWebResponse = Nothing
        Dim pass, user, host As String

        Dim DelPath As String = String.Empty
        Try
            'Set Parameter 
            host = FTPURL
            user = FTPUserID
            pass = FTPPassword


            ' Same folder layout as the upload, so FileName should be the bare name that was
            ' stored.
            DelPath = host & "/EQMS_DMS/Enquiry/" & wl_enqID

            ' NLST is sent on the file path itself; if the server lists it, the file is treated as
            ' present and DELE follows.
            If wf_CheckDirectoryOnFTPDel(DelPath & "/" & FileName) = True Then
                'Delete the file
                FtpRequest = CType(WebRequest.Create(DelPath & "/" & FileName), System.Net.FtpWebRequest)
                FtpRequest.Method = "DELE"
                FtpRequest.Credentials = New System.Net.NetworkCredential(user, pass)
                FtpResponse = CType(FtpRequest.GetResponse(), FtpWebResponse)
                FtpRequest = Nothing
            End If
        Catch ex As Exception
            ' Any failure, including a refused DELE, is passed to the caller without a message
            ' here.
            Throw ex
        Finally
            If FtpResponse IsNot Nothing Then
                FtpResponse.Close()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Same rule as wf_CheckDirectoryOnFTP. Any error returns False.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTPDel(ByVal DirPath As String) As Boolean
        ' Same True-until-any-error rule as wf_CheckDirectoryOnFTP; here DirPath is a file URL
        ' rather than a folder.
        Dim ReturnValue As Boolean = True
        Dim pass, user As String
        Dim FtpRequest As System.Net.FtpWebRequest
        Dim FtpResponse As FtpWebResponse = Nothing
        Try

            'Set Parameter
            user = FTPUserID
            pass = FTPPassword

            FtpRequest = CType(WebRequest.Create(DirPath), System.Net.FtpWebRequest)
            FtpRequest.Credentials = New System.Net.NetworkCredential(user, pass)
            FtpRequest.Method = Net.WebRequestMethods.Ftp.ListDirectory
            FtpResponse = CType(FtpRequest.GetResponse, FtpWebResponse)
        Catch ex As Exception
            ReturnValue = False
        Finally
            If FtpResponse IsNot Nothing Then
                FtpResponse.Close()
            End If
        End Try
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Hides, moves and resizes controls and tabs to match lg_Edition, and for license type 3 also
    ''' sets the tabs for edition 4.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Dim lp_Edition As Long
        Try
            lp_Edition = lg_Edition
            ' Values outside 1 to 7 leave the layout as designed. Editions 5 and 6 pass this test
            ' but have no Case, so they also change nothing.
            If lp_Edition <= 7 And lp_Edition >= 1 Then 'Edition must be between 1 and 7
                Select Case lp_Edition
                    Case 1
                        btnCustOpen.Visible = False
                        btnEmail.Visible = False
                        btnWww.Visible = False
                        txtWebsite.Visible = False
                        lblWebsite.Visible = False
                        txtAmount.Visible = False
                        lblAmount.Visible = False
                        lblPriority.Visible = False
                        cboPriority.Visible = False
                        btnAddPriority.Visible = False
                        bntRefreshPriority.Visible = False
                        lblReferredby.Visible = False
                        txtReferredBy.Visible = False
                        txtAttendedBy.Visible = False
                        lblAttendedBy.Visible = False
                        Label9.Visible = False
                        txtSWebsite.Visible = False
                        lblCustType.Visible = False
                        cboCustType.Visible = False
                        btnAddCustomerType.Visible = False
                        btnCustomerRefresh.Visible = False
                        lblRegion.Visible = False
                        cboRegion.Visible = False
                        btnAddRegion.Visible = False
                        btnRefreshRegion.Visible = False
                        lblEnqTime.Visible = False
                        dtpEnqTime.Visible = False
                        cboSCustomerType.Visible = False
                        cboSRegion.Visible = False
                        lblSCutomerType.Visible = False
                        lblSRegion.Visible = False

                        ' With many fields hidden in edition 1, the remaining controls are moved
                        ' up and the tab control and search box are made smaller to close the
                        ' gaps.
                        lblEmailId.Location = New System.Drawing.Point(13, 228)
                        txtEmailId.Location = New System.Drawing.Point(97, 223)
                        lblCustType.Location = New System.Drawing.Point(15, 234)
                        cboCustType.Location = New System.Drawing.Point(99, 229)
                        lblRegion.Location = New System.Drawing.Point(15, 260)
                        cboRegion.Location = New System.Drawing.Point(98, 255)
                        btnAddCustomerType.Location = New System.Drawing.Point(337, 229)
                        btnAddRegion.Location = New System.Drawing.Point(337, 255)
                        btnRefreshRegion.Location = New System.Drawing.Point(373, 255)
                        lblRemarks.Location = New System.Drawing.Point(424, 83)
                        txtRemarks.Location = New System.Drawing.Point(489, 82)
                        cboSCustomerType.Location = New System.Drawing.Point(107, 146)
                        lblSRegion.Location = New System.Drawing.Point(14, 181)
                        cboSRegion.Location = New System.Drawing.Point(107, 173)
                        btnSerach.Location = New System.Drawing.Point(111, 190)
                        btnShowAll.Location = New System.Drawing.Point(221, 190)
                        lblStatus.Location = New System.Drawing.Point(425, 180)
                        txtStatus.Location = New System.Drawing.Point(489, 177)
                        lblSource.Location = New System.Drawing.Point(425, 62)
                        cboSource.Location = New System.Drawing.Point(489, 58)
                        SearchBox.ExpandedSize = New System.Drawing.Size(329, 250)
                        utcNewEnquiry.Size = New System.Drawing.Size(888, 350)
                        utcNewEnquiry.VisibleTabs(3).Visible = False

                    ' Edition 2 keeps customer type, region and amount visible but hides their add
                    ' and refresh buttons, website, priority, referral and time fields.
                    Case 2
                        btnCustOpen.Visible = False
                        btnEmail.Visible = False
                        btnWww.Visible = False
                        txtWebsite.Visible = False
                        lblWebsite.Visible = False
                        lblPriority.Visible = False
                        cboPriority.Visible = False
                        btnAddPriority.Visible = False
                        bntRefreshPriority.Visible = False
                        lblReferredby.Visible = False
                        txtReferredBy.Visible = False
                        txtAttendedBy.Visible = False
                        lblAttendedBy.Visible = False
                        Label9.Visible = False
                        txtSWebsite.Visible = False
                        btnAddCustomerType.Visible = False
                        btnCustomerRefresh.Visible = False
                        btnAddRegion.Visible = False
                        btnRefreshRegion.Visible = False
                        lblEnqTime.Visible = False
                        dtpEnqTime.Visible = False

                        ' Where a control is positioned more than once in this case, the last
                        ' assignment is the one that stays.
                        lblEmailId.Location = New System.Drawing.Point(15, 235)
                        txtEmailId.Location = New System.Drawing.Point(99, 230)
                        lblCustType.Location = New System.Drawing.Point(15, 253)
                        cboCustType.Location = New System.Drawing.Point(98, 248)
                        lblRegion.Location = New System.Drawing.Point(15, 278)
                        cboRegion.Location = New System.Drawing.Point(98, 273)
                        btnAddCustomerType.Location = New System.Drawing.Point(337, 229)
                        btnAddRegion.Location = New System.Drawing.Point(337, 255)
                        btnCustomerRefresh.Location = New System.Drawing.Point(373, 229)
                        btnRefreshRegion.Location = New System.Drawing.Point(373, 255)
                        lblRemarks.Location = New System.Drawing.Point(424, 83)
                        txtRemarks.Location = New System.Drawing.Point(562, 80)
                        lblSCutomerType.Location = New System.Drawing.Point(16, 181)
                        cboSCustomerType.Location = New System.Drawing.Point(118, 173)
                        lblSRegion.Location = New System.Drawing.Point(14, 208)
                        cboSRegion.Location = New System.Drawing.Point(118, 200)
                        btnSerach.Location = New System.Drawing.Point(111, 240)
                        btnShowAll.Location = New System.Drawing.Point(221, 240)
                        SearchBox.Height = 172
                        lblStatus.Location = New System.Drawing.Point(425, 153)
                        txtStatus.Location = New System.Drawing.Point(561, 150)

                        utcNewEnquiry.VisibleTabs(2).Visible = False
                        utcNewEnquiry.VisibleTabs(3).Visible = False

                        ' Amount is placed below region because it stays visible in this edition.
                        lblAmount.Location = New System.Drawing.Point(15, 303)
                        txtAmount.Location = New System.Drawing.Point(98, 298)
                        lblSource.Location = New System.Drawing.Point(425, 62)
                        cboSource.Location = New System.Drawing.Point(489, 58)
                        lblStatus.Location = New System.Drawing.Point(425, 180)
                        txtStatus.Location = New System.Drawing.Point(489, 177)
                        lblRemarks.Location = New System.Drawing.Point(424, 83)
                        txtRemarks.Location = New System.Drawing.Point(489, 82)
                        lblEmailId.Location = New System.Drawing.Point(13, 228)
                        txtEmailId.Location = New System.Drawing.Point(97, 223)

                    ' Editions 3 and 7 only hide tab 2. Edition 4 keeps the full layout unless the
                    ' license-type block below changes it.
                    Case 3

                        utcNewEnquiry.VisibleTabs(2).Visible = False

                    Case 4

                    Case 7

                        utcNewEnquiry.VisibleTabs(2).Visible = False
                End Select
            End If

            ' This block runs after the edition layout and can override it. For license type 3
            ' with edition 4, tabs 2 and 3 are hidden, and tab 4 shows only when FTPEnable is
            ' True.
            If lg_LicenseType = 3 Then
                Select Case lg_Edition
                    Case 4
                        If FTPEnable = True Then
                            utcNewEnquiry.VisibleTabs(4).Visible = True
                        Else
                            utcNewEnquiry.VisibleTabs(4).Visible = False
                        End If

                        utcNewEnquiry.VisibleTabs(2).Visible = False
                        utcNewEnquiry.VisibleTabs(3).Visible = False

                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Validates the form for ITransaction, showing each problem with the error provider and moving
    ''' to tab 0 where the checked fields are.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim lp_sql As String = ""
        Try
            ' The function name is used as the result variable, so the checks below can only turn
            ' it False.
            wf_Isvalid = True

            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                ErrNewEnquiry.SetError(txtName, "Enter a Name")
                utcNewEnquiry.Tabs(0).Selected = True
                txtName.Focus()
            Else
                ErrNewEnquiry.SetError(txtName, "")
            End If

            ' The email error is cleared first so an error from an earlier attempt does not stay
            ' once the field is corrected or emptied.
            ErrNewEnquiry.SetError(txtEmailId, "")
            If Trim(txtEmailId.Text) <> "" Then
                ' The separator format is checked before the addresses. An empty email passes
                ' because the field is optional; a blank name always fails.
                If ClsValidation.IsVaildEmailSeperator(txtEmailId.Text) = True Then
                    If ClsValidation.IsValidEmail(txtEmailId.Text) = False Then
                        wf_Isvalid = False
                        ErrNewEnquiry.SetError(txtEmailId, "Please enter valid emailId")
                        utcNewEnquiry.Tabs(0).Selected = True
                    End If
                Else
                    wf_Isvalid = False
                    ErrNewEnquiry.SetError(txtEmailId, "EmailID should be seperator by ,and ;")
                    utcNewEnquiry.Tabs(0).Selected = True
                End If
            End If

            ' The result is False when any check failed and True otherwise.
            If wf_Isvalid = False Then

                Exit Function
            End If
            wf_Isvalid = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
    ''' <summary>
    ''' Saves the current enquiry after the trial limit and validation checks pass, then resets the
    ''' form for the next entry.
    ''' </summary>
    Private Sub wp_Save()
        Dim lp_Count, ls_Result As Long
        Dim ls_SQL, lp_msg As String
        Try
            ' Only trial licenses are limited, and the count covers every row in Enquiry, not just
            ' this user's.
            If lg_LicenseType = 0 Then ' 0-Value is Trial
                'Record Limit 
                ls_SQL = "SELECT COUNT(*) FROM Enquiry"
                lp_Count = (clsDataStore.Access.GetSingleValue(ls_SQL))
                ' The cap comes from log_DataLock, so the figure in the message text is fixed and
                ' separate from it. For example, with log_DataLock at 10 and 10 rows, saving is
                ' blocked.
                If lp_Count >= log_DataLock Then
                    ls_Result = MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & "If you wish to purchase kindly mail us at sales@vendor.example" & vbNewLine & vbNewLine & "Do you wish to mail now", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "EQMS")
                    ' The wait cursor covers the call to wp_ProcessInfo with the mailto text and
                    ' is put back afterward.
                    If ls_Result = vbYes Then
                        lp_msg = "mailto:sales@vendor.example?subject=Intersted to buy Eqms " & Product_Edition & " Edition"
                        Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(lp_msg)
                        Cursor = Cursors.Arrow
                    End If
                    ' When the limit is reached, nothing is saved whatever the user answers.
                    Exit Sub
                End If
            End If

            If wf_Isvalid() = True Then

                ' An enquiry ID of 0 means a new record is added; any other value edits that
                ' enquiry.
                If wl_enqID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' The form is cleared and its data reloaded only after a valid save; if validation
                ' fails, the entered values stay for correction.
                wp_Clear()
                wp_Fill()
                wp_GetAttendedBy()
                txtName.Focus()
                ' The first column of the product grid is hidden again after the reload.
                grdProductDetail.Columns(0).Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
