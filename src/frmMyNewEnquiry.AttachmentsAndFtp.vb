' Handles part of an enquiry form: it looks up the attending employee, adapts the layout to the
' edition and licence settings, applies the shared back colour, and opens attachments, links and
' FTP files. Attachments are stored either in a DMS folder under BasCommon.DMSPath or on an FTP
' server, in both cases under EQMS_DMS/Enquiry/<enquiry id>. Viewing a stored file copies or
' downloads it into a local temp folder and opens it with the shell. Local and share paths built
' from stored file names go through wf_PathInFolder. Upload creates missing server folders only
' when wf_CheckDirectoryOnFTP cannot list them. The shared state is wl_enqID, wb_IsFTP, the
' BasCommon settings and the grids, and most methods report errors in a message box titled "EQMS",
' while the FTP transfer methods rethrow URI, web and IO errors to their caller.
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Net.Mail
Imports System.Data.SqlClient
Partial Public Class frmMyNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction
    ''' <summary>
    ''' Fills the attended-by box with the name returned for the employee ID in ObjectForm.gl_EmpID.
    ''' If the query throws, the box keeps its previous text and the error is shown.
    ''' </summary>
    Private Sub wp_GetAttendedBy()
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT empName FROM Employee WHERE empID =" & ObjectForm.gl_EmpID
            Me.txtAttendedBy.Text = clsDataStore.Access.GetSingleValue(ls_SQL)
        Catch ex As Exception
            ls_SQL = Nothing
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Hides and moves controls by lg_Edition, then adjusts tabs further when lg_LicenseType is 3.
    ''' An edition not listed here, with any other licence type, keeps the designer layout
    ''' unchanged.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            '###################for CRM with specified modules and licence type
            Select Case lg_Edition
                ' Editions 1 and 6 hide everything edition 2 hides, and also the amount, customer
                ' type and region fields, their search counterparts, and tab 3.
                Case 1, 6
                    '1 = CRM Tyre, 6 = CRM with Specified Modules
                    btnCustOpen.Visible = False : btnEmail.Visible = False : btnWww.Visible = False
                    txtWebsite.Visible = False : lblWebsite.Visible = False
                    txtAmount.Visible = False : lblAmount.Visible = False
                    lblPriority.Visible = False : cboPriority.Visible = False : btnAddPriority.Visible = False : bntRefreshPriority.Visible = False
                    lblReferredby.Visible = False : txtReferredBy.Visible = False : txtAttendedBy.Visible = False
                    lblAttendedBy.Visible = False : lblNextfupDate.Visible = False : lblNextFupRemarks.Visible = False
                    lblNextFupTime.Visible = False : txtNextFupRemarks.Visible = False
                    dtpNextFupDate.Visible = False : dtpNextFupTime.Visible = False
                    Label9.Visible = False : txtSWebsite.Visible = False : chkSFD.Visible = False
                    lblCustType.Visible = False : cboCustType.Visible = False
                    btnAddCustomerType.Visible = False : btnRefreshCustType.Visible = False
                    lblRegion.Visible = False : cboRegion.Visible = False
                    btnAddRegion.Visible = False : btnRefreshRegion.Visible = False : lblEnqTime.Visible = False : dtpEnqTime.Visible = False
                    cboSCustomerType.Visible = False : cboSRegion.Visible = False
                    lblSCusType.Visible = False : lblSRegion.Visible = False
                    ' The remaining fields move up to close the gaps. The customer-type and region
                    ' controls are positioned as well, but this has no visible effect while they
                    ' stay hidden.
                    lblEmailId.Location = New Point(15, 235) : txtEmailId.Location = New Point(99, 230)
                    lblCustType.Location = New Point(15, 234) : cboCustType.Location = New Point(99, 229)
                    lblRegion.Location = New Point(15, 260) : cboRegion.Location = New Point(98, 255)
                    btnAddCustomerType.Location = New Point(337, 229) : btnAddRegion.Location = New Point(337, 255)
                    btnRefreshCustType.Location = New Point(373, 229) : btnRefreshRegion.Location = New Point(373, 255)
                    cboSource.Location = New Point(487, 53) : btnAddSource.Location = New Point(675, 51) : btnRefreshSource.Location = New Point(711, 51)
                    lblRemarks.Location = New Point(424, 83) : txtRemarks.Location = New Point(487, 80)
                    lblSCusType.Location = New Point(16, 154) : cboSCustomerType.Location = New Point(107, 146)
                    lblSRegion.Location = New Point(14, 181) : cboSRegion.Location = New Point(107, 173)
                    ' The search buttons sit at y 190 and the box expands to 250 here, against 220
                    ' and 300 for edition 2, where the search customer-type and region combos stay
                    ' visible.
                    btnSerach.Location = New Point(111, 190) : btnShowAll.Location = New Point(221, 190)
                    SearchBox.Height = 172 : lblStatus.Location = New Point(425, 153)
                    txtStatus.Location = New Point(487, 150) : SearchBox.ExpandedSize = New System.Drawing.Size(316, 250)
                    ' Only editions 1 and 6 shrink the tab control, to 888 by 350.
                    Me.utcMyEnquiry.Size = New System.Drawing.Size(888, 350)
                    ' The indices address VisibleTabs, the tabs in display order, hidden ones
                    ' included.
                    Me.utcMyEnquiry.VisibleTabs(3).Visible = False
                ' Edition 2 keeps amount, customer type and region but stacks them 25 pixels
                ' apart, at y 260, 285 and 310, and hides tabs 2 and 3.
                Case 2
                    btnCustOpen.Visible = False : btnEmail.Visible = False : btnWww.Visible = False
                    txtWebsite.Visible = False : lblWebsite.Visible = False
                    lblPriority.Visible = False : cboPriority.Visible = False : btnAddPriority.Visible = False : bntRefreshPriority.Visible = False
                    lblReferredby.Visible = False : txtReferredBy.Visible = False : txtAttendedBy.Visible = False
                    lblAttendedBy.Visible = False : lblNextfupDate.Visible = False : lblNextFupRemarks.Visible = False
                    lblNextFupTime.Visible = False : txtNextFupRemarks.Visible = False
                    dtpNextFupDate.Visible = False : dtpNextFupTime.Visible = False
                    Label9.Visible = False : txtSWebsite.Visible = False : chkSFD.Visible = False
                    lblEnqTime.Visible = False : dtpEnqTime.Visible = False
                    lblEmailId.Location = New Point(15, 235) : txtEmailId.Location = New Point(99, 230)
                    lblCustType.Location = New Point(15, 260) : cboCustType.Location = New Point(98, 255)
                    lblRegion.Location = New Point(15, 285) : cboRegion.Location = New Point(98, 280)
                    btnAddCustomerType.Location = New Point(327, 255) : btnAddRegion.Location = New Point(327, 280)
                    btnRefreshCustType.Location = New Point(366, 255) : btnRefreshRegion.Location = New Point(366, 280)
                    cboSource.Location = New Point(487, 53) : btnAddSource.Location = New Point(675, 51) : btnRefreshSource.Location = New Point(711, 51)
                    lblRemarks.Location = New Point(424, 83) : txtRemarks.Location = New Point(487, 80)
                    lblSCusType.Location = New Point(16, 154) : cboSCustomerType.Location = New Point(107, 146)
                    lblSRegion.Location = New Point(14, 181) : cboSRegion.Location = New Point(107, 173)
                    btnSerach.Location = New Point(111, 220) : btnShowAll.Location = New Point(221, 220)
                    SearchBox.Height = 172 : lblStatus.Location = New Point(425, 153)
                    txtStatus.Location = New Point(487, 150) : SearchBox.ExpandedSize = New System.Drawing.Size(316, 300)

                    ' The indices refer to VisibleTabs, which keeps hidden tabs in their places.
                    Me.utcMyEnquiry.VisibleTabs(2).Visible = False
                    Me.utcMyEnquiry.VisibleTabs(3).Visible = False
                    ' Amount goes below region, which sits at 285, because in this edition the
                    ' rows above it are shifted down one step.
                    lblAmount.Location = New Point(15, 310) : txtAmount.Location = New Point(98, 305)
                ' Editions 3 and 7 only hide tab 2 and leave every control in place.
                Case 3, 7
                    Me.utcMyEnquiry.VisibleTabs(2).Visible = False
            End Select
            '###################for CRM with specified modules and licence type
            If lg_LicenseType = 3 Then
                Select Case lg_Edition
                    Case 4
                        ' Tab 4 follows the FTP flag both ways: it is shown when FTP is enabled
                        ' and hidden when it is not.
                        Me.utcMyEnquiry.VisibleTabs(4).Visible = If(BasCommon.FTPEnable = True, True, False)
                        Me.utcMyEnquiry.VisibleTabs(2).Visible = False
                        Me.utcMyEnquiry.VisibleTabs(3).Visible = False

                End Select
            End If
        Catch ex As Exception
            ' An exception stops the remaining layout changes partway through; the changes already
            ' made stay.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Paints the form, the toolstrip and the search box with BasCommon.gc_BackColor. The search
    ''' box's collapsed header, expanded header and content area each use a gradient whose second
    ''' colour is white.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor
            SearchBox.HeaderCollapsedAppearance.BackColor = BasCommon.gc_BackColor
            SearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White

            SearchBox.HeaderExpandedAppearance.BackColor = BasCommon.gc_BackColor
            SearchBox.HeaderExpandedAppearance.BackColor2 = Color.White

            SearchBox.ContentAreaAppearance.BackColor = BasCommon.gc_BackColor
            SearchBox.ContentAreaAppearance.BackColor2 = Color.White

            TlStrip.BackColor = BasCommon.gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''''''''' Add Attachment
    Private Sub wp_AddAttachFile()
        ' The DMS folder is checked only for share storage with DMS enabled. FTP mode, or DMS
        ' turned off, skips the check.
        If Not wb_IsFTP Then
            If BasCommon.DMSEnable = True Then
                Dim ls_Dir As String = BasCommon.DMSPath
                If Not System.IO.Directory.Exists(ls_Dir) Then
                    MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Exclamation, "EQMS")
                    Exit Sub
                End If
            End If
        End If
        Try
            ' The dialog is given this form's odt_EnqFTP or odt_EnqAttachment table, depending on
            ' wb_IsFTP. When the matching enable flag is off, no table is assigned.
            Dim frmEnqAtt As New frmEnqAttachment
            frmEnqAtt.StaticID = 0

            frmEnqAtt.IsFTP = wb_IsFTP
            If wb_IsFTP = True Then
                If BasCommon.FTPEnable = True Then
                    frmEnqAtt.Text = "Enquiry Attachment(S)"
                    frmEnqAtt.EnquiryFTP = Me.odt_EnqFTP
                End If
            ElseIf wb_IsFTP = False Then
                If BasCommon.DMSEnable = True Then
                    frmEnqAtt.EnquiryAttachment = Me.odt_EnqAttachment
                End If
            End If

            ' ShowDialog blocks until the attachment dialog is closed.
            frmEnqAtt.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''''''''' View Attachment
    Private Sub wp_ViewAttFile()
        ' Opens the file for the current attachment row. When the enquiry ID or the row's eaID is
        ' 0, the row's eaFilePath is opened where it lies. Otherwise the file is looked up by name
        ' in the enquiry's DMS folder, copied to a local temp folder and opened from there.
        Try
            If grdAttachment.RowCount = 0 Then
                MsgBox("Please select file to view", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            Else
                Dim ls_Dir As String = BasCommon.DMSPath
                ' The DMS folder must exist even for rows that are opened from their own path.
                If Not System.IO.Directory.Exists(ls_Dir) Then
                    MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Information, "EQMS")
                    Exit Sub
                End If
                ' Or does not short-circuit, so the eaID cell is read even when wl_enqID is 0. A
                ' negative wl_enqID with a non-zero eaID matches neither branch, and nothing is
                ' opened.
                If wl_enqID = 0 Or grdAttachment.CurrentRow.Cells("eaID").Value = 0 Then
                    Dim ls_Path As String = grdAttachment.CurrentRow.Cells("eaFilePath").Value
                    If System.IO.File.Exists(ls_Path) Then
                        System.Diagnostics.Process.Start(ls_Path)
                    Else
                        MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "EQMS")
                    End If
                ElseIf wl_enqID > 0 Then
                    Dim ls_Name As String = grdAttachment.CurrentRow.Cells("eaFileName").Value
                    ' wf_PathInFolder throws IOException for a name that resolves outside the
                    ' folder, such as "..\x.doc". The catch then shows that exception.
                    Dim ls_Path As String = wf_PathInFolder(BasCommon.DMSPath + "\EQMS_DMS\Enquiry\" + CStr(wl_enqID), ls_Name)
                    ' The folder is created through wf_LocalPath so that it has the same
                    ' separators as the path wf_PathInFolder builds inside it.
                    If Not System.IO.Directory.Exists(wf_LocalPath("C:\Temp\EQMS_DMS")) Then System.IO.Directory.CreateDirectory(wf_LocalPath("C:\Temp\EQMS_DMS"))
                    Dim ls_Local As String = wf_PathInFolder("C:\Temp\EQMS_DMS", ls_Name)
                    ' The temporary folder is shared by all enquiries, so the copy overwrites any
                    ' file of that name there.
                    File.Copy(ls_Path, ls_Local, True)
                    Diagnostics.Process.Start(ls_Local)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''''''''' Add Link
    Private Sub wp_AddLnkFile()
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''''''''' View Link
    Private Sub wp_ViewLinkFile()
        Try
            ' Links are opened in place from elFilePath; nothing is copied. Once the empty case
            ' has exited, the ElseIf test always holds.
            If grdLink.RowCount = 0 Then
                MsgBox("Please select file to view.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            ElseIf grdLink.RowCount > 0 Then
                Dim lsFileName As String = grdLink.CurrentRow.Cells("elFilePath").Value
                If System.IO.File.Exists(lsFileName) Then
                    System.Diagnostics.Process.Start(lsFileName)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "EQMS")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same split as attachment viewing but tests the row's enqID column. Zero opens
    ''' efFilePath locally; otherwise the file is fetched from FTP by efFileName.
    ''' </summary>
    Private Sub wp_ViewFTPFile()
        Try
            If wl_enqID = 0 Or grdFTP.CurrentRow.Cells("enqID").Value = 0 Then
                Dim lsFileName As String = grdFTP.CurrentRow.Cells("efFilePath").Value
                If System.IO.File.Exists(lsFileName) Then
                    System.Diagnostics.Process.Start(lsFileName)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "EQMS")
                End If
            Else
                ' The URI, web and IO exceptions that the download rethrows are caught below and
                ' shown.
                wp_Download_File_From_FTP(grdFTP.CurrentRow.Cells("efFileName").Value)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Opens a server file for the current enquiry through a per-enquiry temp folder, downloading
    ''' it first only when no local copy exists.
    ''' </summary>
    Private Sub wp_Download_File_From_FTP(ByVal ViewFileName As String)
        Dim LocalFile As FileStream = Nothing
        Dim responseStream As Stream = Nothing
        Dim Reader As StreamReader = Nothing
        Dim response As System.Net.FtpWebResponse = Nothing
        Dim ls_Partial As String = Nothing
        Dim FTPUserID, FTPPassword, FTPURL As String
        Try
            'Code to Download the file from FTP
            FTPURL = BasCommon.FTPURL
            FTPUserID = BasCommon.FTPUserID
            FTPPassword = BasCommon.FTPPassword
            ' The literal "Not Defined" marks an unset setting, and all three settings must differ
            ' from it. Otherwise the user is asked to check them and nothing is fetched.
            If FTPUserID <> "Not Defined" And FTPPassword <> "Not Defined" And FTPURL <> "Not Defined" Then
                If Not System.IO.Directory.Exists(wf_LocalPath("C:\Temp\EQMS_DMS\" & wl_enqID)) Then System.IO.Directory.CreateDirectory(wf_LocalPath("C:\Temp\EQMS_DMS\" & wl_enqID))
                Dim ls_Local As String = wf_PathInFolder("C:\Temp\EQMS_DMS\" & wl_enqID, ViewFileName)
                ' An existing temporary copy is opened as it is and is never downloaded again, so
                ' later server changes are not seen. Each enquiry has its own folder, so the same
                ' name under two enquiries maps to two local files.
                If System.IO.File.Exists(ls_Local) Then
                    Diagnostics.Process.Start(ls_Local)
                Else
                    ' No Method is set, so FtpWebRequest uses its default, DownloadFile. The path
                    ' is FTPURL/EQMS_DMS/Enquiry/<enquiry id>/<name>, the layout the upload writes
                    ' to.
                    Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(FTPURL + "/EQMS_DMS/Enquiry/" & wl_enqID & "/" & ViewFileName), System.Net.FtpWebRequest)
                    request.Credentials = New System.Net.NetworkCredential(FTPUserID, FTPPassword)

                    ' GetResponse throws WebException for a missing file or a failed login, and
                    ' that exception is rethrown to the caller.
                    response = DirectCast(request.GetResponse(), System.Net.FtpWebResponse)
                    responseStream = response.GetResponseStream()

                    LocalFile = System.IO.File.Create(ls_Local)
                    ' ls_Partial holds the path only while the copy is incomplete. If the transfer
                    ' fails, Finally deletes the truncated file, so the existence check above can
                    ' never open a half-written copy as if it were complete.
                    ls_Partial = ls_Local

                    ' New Byte(1024) gives 1025 bytes, because VB takes the upper bound. Read
                    ' returns how many bytes arrived, only that many are written, and a return of
                    ' 0 ends the loop at end of stream.
                    Dim buffer As Byte() = New Byte(1024) {}
                    While True
                        Dim bytesRead As Integer = responseStream.Read(buffer, 0, buffer.Length)
                        If bytesRead = 0 Then
                            Exit While
                        End If
                        LocalFile.Write(buffer, 0, bytesRead)
                    End While

                    LocalFile.Flush()
                    ' Finally closes LocalFile again, which does nothing on a stream that is
                    ' already closed.
                    LocalFile.Close()
                    ' The marker is cleared before Process.Start, so a failure to open the viewer
                    ' does not delete the finished download.
                    ls_Partial = Nothing
                    Diagnostics.Process.Start(ls_Local)
                End If
            Else
                MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Download Path", MsgBoxStyle.Information, "EQMS")
            End If
        Catch ex As UriFormatException
            Throw ex
        Catch ex As Net.WebException
            Throw ex
        Catch ex As IO.IOException
            Throw ex
        Finally
            ' Finally runs on success, on each rethrow, and for exception types not caught above,
            ' which still propagate afterwards.
            If Not Reader Is Nothing Then
                Reader.Close()
            ElseIf Not responseStream Is Nothing Then
                responseStream.Close()
            End If
            If Not LocalFile Is Nothing Then LocalFile.Close()
            ' LocalFile is closed before the delete, because Windows will not delete a file that
            ' is still open.
            If Not ls_Partial Is Nothing AndAlso System.IO.File.Exists(ls_Partial) Then System.IO.File.Delete(ls_Partial)
            If Not response Is Nothing Then response.Close()
        End Try
    End Sub

    Private Sub wp_Upload_File_On_FTP(ByVal FileName As String)

        'Documents Details table 
        Dim str_Path As String
        Dim objStream As Stream = Nothing
        Dim fileStream As IO.FileStream = Nothing
        Dim response As System.Net.FtpWebResponse = Nothing
        Dim FTPFilePath As String = String.Empty
        Dim request As System.Net.FtpWebRequest
        Dim FTPUserID, FTPPassword, FTPURL As String
        Try

            FTPURL = BasCommon.FTPURL
            FTPUserID = BasCommon.FTPUserID
            FTPPassword = BasCommon.FTPPassword
            If FTPUserID <> "Not Defined" And FTPPassword <> "Not Defined" And FTPURL <> "Not Defined" Then
                FTPFilePath = FTPURL + "/EQMS_DMS/Enquiry"
                If wf_CheckDirectoryOnFTP(FTPFilePath) = False Then
                    request = DirectCast(System.Net.WebRequest.Create(FTPFilePath), System.Net.FtpWebRequest)
                    request.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                    request.Credentials = New System.Net.NetworkCredential(FTPUserID, FTPPassword)
                    ' A failed MakeDirectory raises WebException, which is shown and rethrown
                    ' below.
                    response = DirectCast(request.GetResponse(), System.Net.FtpWebResponse)
                End If

                ' The folder name is wl_enqID as text, so an ID of 0 uploads into a folder named
                ' "0".
                FTPFilePath = FTPURL + "/EQMS_DMS/Enquiry/" + CStr(wl_enqID)
                If wf_CheckDirectoryOnFTP(FTPFilePath) = False Then
                    request = DirectCast(System.Net.WebRequest.Create(FTPFilePath), System.Net.FtpWebRequest)
                    request.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                    request.Credentials = New System.Net.NetworkCredential(FTPUserID, FTPPassword)
                    response = DirectCast(request.GetResponse(), System.Net.FtpWebResponse)
                End If
                request = DirectCast(System.Net.WebRequest.Create(FTPFilePath & "/" & Path.GetFileName(FileName)), System.Net.FtpWebRequest)
                request.Method = System.Net.WebRequestMethods.Ftp.UploadFile 'UploadFile
                request.Credentials = New System.Net.NetworkCredential(FTPUserID, FTPPassword)
                ' Setting Proxy to Nothing sends the request directly rather than through the
                ' system proxy.
                request.Proxy = Nothing
                'store the request stream object till end of this sub
                objStream = request.GetRequestStream
                str_Path = FileName
                ''Open the file
                fileStream = File.Open(str_Path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)

                'read till end of file
                Dim buffer As Byte()
                ReDim buffer(1024)
                Dim bytesread As Int32
                While (True)
                    bytesread = fileStream.Read(buffer, 0, buffer.Length)
                    If bytesread = 0 Then Exit While
                    objStream.Write(buffer, 0, bytesread)
                End While
                ' Closing the request stream ends the upload data. GetResponse then collects the
                ' server's final status and throws WebException if the transfer failed.
                objStream.Close() ' close the request stream    
                response = DirectCast(request.GetResponse(), System.Net.FtpWebResponse)
            Else
                MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Upload Path", MsgBoxStyle.Information, "EQMS")
            End If
        Catch ex As UriFormatException
            Throw ex
        Catch ex As IO.IOException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Throw ex
        Catch ex As Net.WebException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Throw ex

        Finally
            If Not response Is Nothing Then response.Close()
            If Not fileStream Is Nothing Then fileStream.Close()
            If Not objStream Is Nothing Then objStream.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the full path of FileName inside BaseDir, or throws IOException when the name
    ''' escapes it.
    ''' </summary>
    Private Function wf_PathInFolder(ByVal BaseDir As String, ByVal FileName As String) As String
        ' The base is normalised to end in exactly one separator. Without it,
        ' "C:\Temp\EQMS_DMSX\a" would pass the prefix test for "C:\Temp\EQMS_DMS". wf_LocalPath
        ' gives the folder the same separators the combined path gets where "/" separates (Mono).
        Dim ls_Base As String = Path.GetFullPath(wf_LocalPath(BaseDir)).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        ' A rooted FileName such as "D:\x.doc" makes Path.Combine return that name unchanged, so
        ' it then fails the prefix test. GetFullPath also resolves "..", so a name like "..\x" is
        ' caught as well.
        Dim ls_Full As String = Path.GetFullPath(Path.Combine(ls_Base, FileName))
        ' The prefix test ignores case, as Windows paths do. For example, "c:\temp\eqms_dms\a"
        ' passes for the base "C:\Temp\EQMS_DMS\".
        If Not ls_Full.StartsWith(ls_Base, StringComparison.OrdinalIgnoreCase) Then
            Throw New IO.IOException("Invalid file name: " & FileName)
        End If
        Return ls_Full
    End Function
    ''' <summary>
    ''' Returns True only when a ListDirectory request on DirPath gets a response. Any
    ''' exception, including bad credentials or a malformed URL, counts as "missing".
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
        ' Result starts as True and is cleared only in the catch.
        Dim Result As Boolean = True
        Dim Request As Net.FtpWebRequest
        Dim Response As Net.FtpWebResponse = Nothing
        Dim FTPPassword, FTPUserID As String

        Try
            FTPUserID = BasCommon.FTPUserID
            FTPPassword = BasCommon.FTPPassword
            Request = DirectCast(Net.WebRequest.Create(DirPath), Net.FtpWebRequest)
            Request.Credentials = New System.Net.NetworkCredential(FTPUserID, FTPPassword)
            Request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            ' A successful response is enough; the listing itself is never read, and the response
            ' is closed in Finally. Callers check for the "Not Defined" settings before calling
            ' this.
            Response = DirectCast(Request.GetResponse(), System.Net.FtpWebResponse)
        Catch ex As Exception
            Result = False

        Finally
            If Not Response Is Nothing Then Response.Close()
        End Try
        Return Result
    End Function
End Class
