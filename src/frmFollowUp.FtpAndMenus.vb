' Backs the follow-up form's menus, grid events and FTP document store. The add, edit and delete
' routines open dialogs or run SQL against the follow-up table, the enquiry menus update a single
' Enquiry column, and wp_SetControlEdition hides or moves controls according to lg_Edition and
' lg_LicenseType. FTP files are shared through form state: wl_enqID selects both the remote folder
' and the local cache folder, and wb_IsFTP is set just before each call to wp_AddAttachFile. Most
' handlers call wp_Retrieve or wp_Fill afterwards to reload the grids, and show any error in a
' message box instead of letting it reach the caller.
Imports System.IO
Imports System.Net
Imports Microsoft.Office.Interop
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the follow-up dialog in add mode for the selected enquiry, passing the form's
    ''' follow-up table so the dialog works on that same DataTable instance.
    ''' </summary>
    Private Sub wp_AddFollowupDetail()
        ' Or does not short-circuit, so both tests always run; a zero id means no enquiry has been
        ' chosen, and the dialog is not opened.
        If (IsNothing(wl_enqID) Or wl_enqID = 0) Then
            MsgBox(" Please select an Enquiry ! ", MsgBoxStyle.Exclamation, "EQMS")
        Else
            Try
                ' Add Prompt
                Dim ofrmFollowupDetails As New frmFollowupDetails
                ofrmFollowupDetails.dt_FollowUpDeatil = dt_FollowUpDetail
                ' In add mode StaticID carries the enquiry id, while wp_EditFollowupDetail passes
                ' a follow-up row's static id in the same property.
                ofrmFollowupDetails.StaticID = wl_enqID
                ofrmFollowupDetails.SetEditMode = False
                ofrmFollowupDetails.ShowDialog()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the same dialog in edit mode for the follow-up row under the grid cursor; an empty
    ''' grid stops before the dialog is shown.
    ''' </summary>
    Private Sub wp_EditFollowupDetail()
        Dim ofrmFollowupDetails As New frmFollowupDetails
        Try
            If grdFollowUp.RowCount = 0 Then
                MsgBox("Please select a record to edit", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The fupStaticID cell is the key the dialog gets, the same value
            ' wp_DeleteFollowupDetail uses to locate the DataRow.
            ofrmFollowupDetails.StaticID = grdFollowUp.CurrentRow.Cells("fupStaticID").Value
            ofrmFollowupDetails.dt_FollowUpDeatil = dt_FollowUpDetail
            ofrmFollowupDetails.SetEditMode = True
            ofrmFollowupDetails.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the current follow-up from the database, then drops its row from dt_FollowUpDetail
    ''' so the local table matches without a reload.
    ''' </summary>
    Private Sub wp_DeleteFollowupDetail()
        Dim ldr_Row As DataRow
        Dim ls_sSql As String
        Dim wl_RowId As Long

        Try

            If grdFollowUp.RowCount = 0 Then
                MsgBox(" Please Select A record To Delete.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If

            wl_RowId = grdFollowUp.CurrentRow.Cells("fupStaticID").Value

            ' Rows.Find searches by the table's primary key; if no row matches, ldr_Row is Nothing
            ' and reading fupID below throws, which ends in the error message box.
            ldr_Row = dt_FollowUpDetail.Rows.Find(wl_RowId)
            ' The database row is addressed by fupID read from the DataRow, not by the static id
            ' taken from the grid.
            ls_sSql = "DELETE FROM Followup " & _
                      "WHERE fupID = " & ldr_Row("fupID")
            clsDataStore.Access.DeleteStatement(ls_sSql)
            ' Runs only after DeleteStatement returns, so a failed database delete leaves the
            ' local row in place.
            dt_FollowUpDetail.Rows.Remove(ldr_Row)

            MsgBox("Record Saved", MsgBoxStyle.Information, "EQMS")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user pick a new enquiry type and saves it to the Enquiry row selected by wl_enqID,
    ''' then refills the form.
    ''' </summary>
    Private Sub ChangeEnquiryTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeEnquiryTypeToolStripMenuItem.Click
        If (IsNothing(wl_enqID) Or wl_enqID = 0) Then
            MsgBox(" Please select an Enquiry ! ", MsgBoxStyle.Exclamation, "EQMS")
            Exit Sub
        Else
            Try
                Dim ofrmEnquiryType As New frmChangeEnquiryType
                ' Column 9 of the enquiry grid holds the current type id; a DBNull cell is passed
                ' as 0. IIf evaluates both branches, so the cell is read either way.
                ofrmEnquiryType.TypeID = IIf(IsDBNull(grdEnquiry.CurrentRow.Cells(9).Value), 0, grdEnquiry.CurrentRow.Cells(9).Value)
                ofrmEnquiryType.ShowDialog()
                wl_TypeId = ofrmEnquiryType.TypeID
                ' A result of 0 or below writes nothing, so the enquiry type is unchanged and no
                ' reload happens.
                If (wl_TypeId > 0) Then
                    clsDataStore.Access.UpdateStatement("UPDATE Enquiry SET enqType_usrcID=" & wl_TypeId & " WHERE Enqid =" & wl_enqID)
                    MsgBox("Record Saved", MsgBoxStyle.Information, "EQMS")
                    wp_Fill()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the enquiry-type handler, but for the closure date held in column 10 of the
    ''' enquiry grid.
    ''' </summary>
    Private Sub ChangeClosureTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeClosureTypeToolStripMenuItem.Click
        If (IsNothing(wl_enqID) Or wl_enqID = 0) Then
            MsgBox("Please select an Enquiry ! ", MsgBoxStyle.Exclamation, "EQMS")
            Exit Sub
        Else
            Try
                Dim ofrmClosureDate As New frmChangeClosureDate
                ' A DBNull date cell becomes an empty string before it reaches the dialog.
                ofrmClosureDate.ClosureDate = IIf(IsDBNull(grdEnquiry.CurrentRow.Cells(10).Value), "", grdEnquiry.CurrentRow.Cells(10).Value)
                ofrmClosureDate.ShowDialog()
                wd_ClosureDt = ofrmClosureDate.ClosureDate
                ' An empty string from the dialog skips the update.
                If wd_ClosureDt <> "" Then
                    ' CDate parses the dialog's string and Format writes it as year-month-day
                    ' text, so 5 March 2024 is stored as '2024-03-05'. A string CDate cannot parse
                    ' throws here and is reported by the Catch.
                    clsDataStore.Access.UpdateStatement("UPDATE Enquiry SET enqClosureDate='" & Format(CDate(wd_ClosureDt), "yyyy-MM-dd") & "' WHERE Enqid =" & wl_enqID)
                    MsgBox("Record Saved", MsgBoxStyle.Information, "EQMS")
                    wp_Fill()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' After the add dialog closes the grids are refilled and the inputs cleared, whether or not
    ''' anything was saved.
    ''' </summary>
    Private Sub AddFollowupDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFollowupDetailsToolStripMenuItem.Click
        wp_AddFollowupDetail()
        wp_Fill()
        wp_Clear()
        ' Clearing the id means the next enquiry action needs a fresh selection, or the guard in
        ' wp_AddFollowupDetail stops it.
        wl_enqID = 0
    End Sub


    Private Sub AddAttachmentToolStripMenuItem_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAttachmentToolStripMenuItem.CheckStateChanged

    End Sub

    Private Sub AddAttachmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddAttachmentToolStripMenuItem.Click
        Try
            ' Marks this add as a plain attachment; every FTP entry point in this file sets the
            ' same flag to True before calling wp_AddAttachFile.
            wb_IsFTP = False
            wp_AddAttachFile()
            ' The reload needs an enquiry to be selected; with wl_enqID at 0 the grids are left as
            ' they were.
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub AddLinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddLinkToolStripMenuItem.Click
        Try
            wp_AddLinkfile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The double-click does nothing on an empty grid, so the view routine is never called without
    ''' rows.
    ''' </summary>
    Private Sub grdAttachment_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAttachment.DoubleClick
        Try
            If grdAttachment.Rows.Count > 0 Then
                wp_ViewAttachFile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub grdFollowupLink_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdFollowupLink.DoubleClick
        Try
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub


    ''' <summary>
    ''' Keeps the detail panes in step with the enquiry grid when the user moves through it with the
    ''' keyboard.
    ''' </summary>
    Private Sub grdEnquiry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdEnquiry.KeyUp
        Try
            If grdEnquiry.RowCount = 0 Then
                Exit Sub
            End If

            ' Key values 38 and 40 are the Up and Down arrow keys, so only vertical moves reload;
            ' other keys are ignored.
            If e.KeyValue = 38 Or e.KeyValue = 40 Then
                ' Column 0 of the current row is taken as the enquiry id, and CInt throws if that
                ' cell cannot be converted.
                wl_enqID = CInt(grdEnquiry(0, grdEnquiry.CurrentRow.Index).Value)
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub


    ''' <summary>
    ''' Hides, shows or moves controls for the licensed edition. The second block runs after the
    ''' first, so for license type 3 with edition 7, context item 3 is first made visible and then
    ''' hidden again.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case 1 To 7
                    ' Editions 4 and 5 match an empty case, so the first block leaves their layout
                    ' unchanged.
                    Select Case lg_Edition
                        Case 1, 6 'SME, Starter
                            ' VisibleTabs holds every tab, hidden ones included, so Item(n) keeps its
                            ' position when another tab is hidden.
                            utcFollowup.VisibleTabs.Item(1).Visible = False
                            Label21.Visible = False
                            txtMobile.Visible = False
                            txtMobileNo.Visible = False

                            chkShowNextDetail.Visible = False
                            grdEnquiry.ContextMenuStrip = Nothing
                            lblSWebsite.Visible = False
                            txtSWebsite.Visible = False
                            lblSCustType.Visible = False
                            lblSRegion.Visible = False
                            cboSCustomerType.Visible = False
                            cboSRegion.Visible = False

                            ' These fixed positions close the gaps left by the controls hidden
                            ' above in the SME and Starter layout.
                            txtRegion.Location = New Point(118, 110)
                            txtEnqEmailid.Location = New Point(118, 110)
                            lstProdEnquiry.Location = New Point(118, 138)
                            lblRegion.Location = New Point(17, 112)
                            lblEmailId.Location = New Point(17, 113)
                            lblProEnquiryFor.Location = New Point(16, 141)


                            lblSCustType.Location = New Point(17, 172)
                            cboSCustomerType.Location = New Point(100, 167)
                            lblSRegion.Location = New Point(17, 199)
                            cboSRegion.Location = New Point(100, 195)
                            btnSerach.Location = New Point(99, 110)
                            btnShowAll.Location = New Point(214, 110)

                            utcFollowup.Tabs(3).Visible = False
                            contextFollowupMenu.Items(0).Visible = False
                            contextFollowupMenu.Items(1).Visible = False

                            lblRegion.Visible = False
                            txtRegion.Visible = False
                            lblSAddress.Visible = False
                            lblSTelephone.Visible = False
                            lblSEmail.Visible = False
                            txtSTelephone.Visible = False
                            txtSEmailID.Visible = False
                            txtSAddress.Visible = False

                            ' Shrinks the collapsible search panel to fit the smaller set of
                            ' search fields left in this layout.
                            SearchBox.ExpandedSize = New Size(309, 180)

                        ' Standard 2014 hides tabs 1 to 3 through Tabs, which indexes by tab
                        ' position, and keeps the search buttons lower at y 240.
                        Case 2 'Standard 2014
                            utcFollowup.Tabs(1).Visible = False
                            utcFollowup.Tabs(2).Visible = False
                            utcFollowup.Tabs(3).Visible = False
                            utcFollowup.Tabs(5).Visible = True 'Document Tab

                            contextFollowupMenu.Items(0).Visible = False 'changeenquirytype
                            contextFollowupMenu.Items(1).Visible = False 'changeclosuredate
                            contextFollowupMenu.Items(4).Visible = False 'addFTPattachment
                            chkShowNextDetail.Visible = False
                            lblSWebsite.Visible = False
                            txtSWebsite.Visible = False

                            lblSCustType.Location = New Point(17, 172)
                            cboSCustomerType.Location = New Point(100, 167)
                            lblSRegion.Location = New Point(17, 199)
                            cboSRegion.Location = New Point(100, 195)
                            btnSerach.Location = New Point(99, 240)
                            btnShowAll.Location = New Point(214, 240)

                        ' Editions 3 and 7 show the document tab and the attachments context item.
                        Case 3, 7
                            utcFollowup.VisibleTabs.Item(5).Visible = True
                            contextFollowupMenu.Items(3).Visible = True
                        Case 4, 5
                    End Select
            End Select


            ' The FTP layout applies only when lg_LicenseType is 3 and the edition is 3, 4 or 7.
            ' Editions 5 and 6 match an empty case and are left unchanged here.
            If lg_LicenseType = 3 Then
                Select Case lg_Edition
                    Case 3 To 7
                        Select Case lg_Edition
                            Case 3, 4, 7
                                ' Tab 4 is shown only when wb_FTP_Unable is True.
                                If wb_FTP_Unable Then
                                    utcFollowup.VisibleTabs.Item(4).Visible = True
                                Else
                                    utcFollowup.VisibleTabs.Item(4).Visible = False
                                End If

                                utcFollowup.VisibleTabs.Item(2).Visible = False
                                utcFollowup.VisibleTabs.Item(3).Visible = False
                                contextFollowupMenu.Items(3).Visible = False 'attachments
                                contextFollowupMenu.Items(4).Visible = False 'addFTPAttachment
                                ' With the FTP store in use, the context menu offers adding an FTP
                                ' file in place of the two attachment items hidden above.
                                contextFollowupMenu.Items(5).Visible = True 'addFTPFile
                            Case 5, 6
                        End Select
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shows an FTP document for the current enquiry by opening a local copy in its associated
    ''' application, downloading the file first only when no local copy exists yet.
    ''' </summary>
    Private Sub wp_Download_File_From_FTP(ByVal ViewFileName As String)
        Dim ls_FTPPath, ls_FTPUserID, ls_FTPPassword As String
        Dim requestFTP As FtpWebRequest = Nothing
        Dim responseFTP As FtpWebResponse = Nothing
        Dim sFTPStreamReader As System.IO.StreamReader = Nothing
        Dim ftpStream As Stream = Nothing
        Dim outputStream As FileStream = Nothing
        Dim lb_Done As Boolean = False


        Try

            'Read values from INI file
            ls_FTPPath = FTPURL
            ls_FTPUserID = FTPUserID
            ls_FTPPassword = FTPPassword

            ' The literal "Not Defined" marks a setting that was never configured; if any of the
            ' three settings has it, the user is told to check them and nothing is downloaded.
            If ls_FTPUserID <> "Not Defined" And ls_FTPPassword <> "Not Defined" And ls_FTPPath <> "Not Defined" Then


                'Check if folder exists in C:\Temp

                If Not System.IO.Directory.Exists("C:\Temp\EQMS_DMS\" & wl_enqID) Then
                    ' Each enquiry gets its own cache folder, keyed by wl_enqID.
                    System.IO.Directory.CreateDirectory("C:\Temp\EQMS_DMS\" & wl_enqID)
                End If

                'Check if file already exists
                If System.IO.File.Exists("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & ViewFileName) Then
                    ' An existing local copy is opened as is, so a file later changed on the
                    ' server is not downloaded again while the old copy remains.
                    System.Diagnostics.Process.Start("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & ViewFileName)
                Else

                    'to download file from FTP
                    requestFTP = FtpWebRequest.Create(ls_FTPPath & "/EQMS_DMS/Enquiry/" & wl_enqID & "/" & ViewFileName)
                    ' The remote path follows the same layout as wf_DeleteFileFrom_FTP; with no
                    ' Method set, FtpWebRequest downloads the file.
                    requestFTP.Credentials = New NetworkCredential(ls_FTPUserID, ls_FTPPassword)
                    responseFTP = CType(requestFTP.GetResponse(), FtpWebResponse)
                    ftpStream = responseFTP.GetResponseStream()
                    outputStream = File.Create("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & ViewFileName)
                    ' Declaring the upper bound as 1024 gives 1025 bytes, and each Read asks for
                    ' up to buffer.Length bytes.
                    Dim buffer(1024) As Byte
                    Dim bytesRead As Int32
                    ' Read returns 0 only at the end of the stream, so the loop copies data until
                    ' the whole file is written, for example a 3000-byte file in three reads.
                    Do
                        bytesRead = ftpStream.Read(buffer, 0, buffer.Length)
                        If bytesRead = 0 Then Exit Do Else outputStream.Write(buffer, 0, bytesRead)
                    Loop While (True)
                    outputStream.Flush()
                    outputStream.Close()
                    ' Set only after the copy and Close succeed; the Finally block relies on it to
                    ' tell a full file from a partial one.
                    lb_Done = True
                    System.Diagnostics.Process.Start("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & ViewFileName)
                End If

            Else
                MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Download Path", MsgBoxStyle.Information, "EQMS")
            End If

        Catch ex As UriFormatException
            ' These three exception types are thrown again for the caller; wp_ViewFTP_File catches
            ' them and shows the message.
            Throw (ex)
        Catch ex As WebException
            Throw (ex)
        Catch ex As IOException
            Throw (ex)
        Finally
            ' Runs on success and on failure alike, closing the network stream before the local
            ' file is dealt with.
            If sFTPStreamReader IsNot Nothing Then
                sFTPStreamReader.Close()
            ElseIf ftpStream IsNot Nothing Then
                ftpStream.Close()
            End If
            ' This covers the case where the copy loop threw before the explicit Close. A part
            ' file is deleted, so it is not opened as complete on the next view.
            If outputStream IsNot Nothing Then
                outputStream.Close()
                If Not lb_Done Then File.Delete(outputStream.Name)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Removes one file from the enquiry's FTP folder, but only if the existence check passes; if
    ''' it fails, the method returns quietly.
    ''' </summary>
    Private Sub wf_DeleteFileFrom_FTP(ByVal FileName As String)
        Dim ls_FTPPath, ls_FTPUserID, ls_FTPPassword As String
        Dim requestFTP As FtpWebRequest
        Dim responseFTP As FtpWebResponse = Nothing
        Dim pathFTP As String = String.Empty

        Try
            'Read values from INI file
            ls_FTPPath = FTPURL
            ls_FTPUserID = FTPUserID
            ls_FTPPassword = FTPPassword

            ' Same folder layout as the download path: the base URL, then /EQMS_DMS/Enquiry/, then
            ' the enquiry id.
            pathFTP = ls_FTPPath & "/EQMS_DMS/Enquiry/" & wl_enqID

            'to Delete file from FTP 
            If wf_CheckDirectoryOnFTP(pathFTP & "/" & FileName) Then
                requestFTP = FtpWebRequest.Create(pathFTP & "/" & FileName)
                requestFTP.Method = WebRequestMethods.Ftp.DeleteFile
                requestFTP.Credentials = New NetworkCredential(ls_FTPUserID, ls_FTPPassword)
                ' The delete happens on the server when GetResponse is called, and the Finally
                ' block closes the response.
                responseFTP = CType(requestFTP.GetResponse(), FtpWebResponse)
                requestFTP = Nothing
            End If

        Catch ex As Exception
            Throw (ex)
        Finally
            If responseFTP IsNot Nothing Then
                responseFTP.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Probes an FTP path by listing it; it returns True when the server answers, and False when
    ''' any exception is raised on the way.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
        Dim Flag As Boolean
        Dim ls_FTPUserID As String
        Dim ls_FTPPassword As String
        Dim requestFTP As FtpWebRequest
        Dim responseFTP As FtpWebResponse = Nothing

        ' Starts as True, so only a caught exception can turn the result into False.
        Flag = True

        Try

            'Read values from INI file
            ls_FTPUserID = FTPUserID
            ls_FTPPassword = FTPPassword

            'Create a FTP Request To Check Dir Exists
            requestFTP = FtpWebRequest.Create(DirPath)
            requestFTP.Credentials = New NetworkCredential(ls_FTPUserID, ls_FTPPassword)
            ' wf_DeleteFileFrom_FTP passes a full file path here, so the same listing check is
            ' used to test whether a file exists.
            requestFTP.Method = WebRequestMethods.Ftp.ListDirectory
            responseFTP = CType(requestFTP.GetResponse(), FtpWebResponse)
            requestFTP = Nothing

        Catch ex As Exception
            ' Every exception, including bad URLs and login failures, counts as "not found" here
            ' rather than being passed on.
            Flag = False
        Finally
            If responseFTP IsNot Nothing Then
                responseFTP.Close()
            End If
        End Try
        Return Flag
    End Function


    ''' <summary>
    ''' The View button, the grid double-click and the context menu item all lead to
    ''' wp_ViewFTP_File; only this one warns when the grid is empty.
    ''' </summary>
    Private Sub btnViewFileFTP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnViewFileFTP.Click
        Try
            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            Else
                MsgBox("Please select file to view", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Marks the next attachment as an FTP upload, then reloads the enquiry's lists if one is
    ''' selected.
    ''' </summary>
    Private Sub btnAddFTP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddFTP.Click
        Try
            wb_IsFTP = True
            wp_AddAttachFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnDeleteFTP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteFTP.Click
        Try
            wp_DeleteFTP_File()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub


    ''' <summary>
    ''' Shows a wait cursor while the file is fetched, and restores the arrow once the Try block
    ''' finishes.
    ''' </summary>
    Private Sub wp_ViewFTP_File()
        Me.Cursor = Cursors.WaitCursor
        Try

            If grdFTP.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' With FTPEnable False, nothing is downloaded and no message is shown.
            If FTPEnable Then
                ' The efFileName cell supplies the name used for both the remote path and the
                ' local cache file.
                wp_Download_File_From_FTP(grdFTP.CurrentRow.Cells("efFileName").Value)
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Deletes the current FTP file's database row first and then the file on the server.
    ''' </summary>
    Private Sub wp_DeleteFTP_File()

        Dim ldr_Row As DataRow
        Dim ls_sSql As String
        Dim wl_RowId As Long

        Try

            If grdFTP.RowCount = 0 Then
                MsgBox(" Please Select a record To Delete.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If

            wl_RowId = grdFTP.CurrentRow.Cells("efStaticID").Value
            ' Like the follow-up delete, the row is found by primary key using the grid's
            ' efStaticID value.
            ldr_Row = dt_FollowupFTP.Rows.Find(wl_RowId)

            ' Unless wb_FTP_Unable is set, the method leaves quietly and nothing is deleted.
            If Not wb_FTP_Unable Then
                Exit Sub
            End If
            ls_sSql = "DELETE FROM EnquiryFTP " & _
                      "WHERE efID = " & ldr_Row("efID")
            ' Because the row is deleted before the server file, a failure while deleting the file
            ' leaves the file on the server with no row pointing to it.
            clsDataStore.Access.DeleteStatement(ls_sSql)

            ' The file name comes from the DataRow, not from the grid cell, and
            ' wf_DeleteFileFrom_FTP looks it up in the folder for wl_enqID.
            wf_DeleteFileFrom_FTP(ldr_Row("effilename").ToString)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub grdFTP_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles grdFTP.DoubleClick
        Try

            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub tsmiViewFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiViewFile.Click
        Try
            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmiAddFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiAddFile.Click
        Try
            ' Files added from the FTP grid go to the FTP store.
            wb_IsFTP = True
            wp_AddAttachFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmiDeleteFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiDeleteFile.Click
        Try
            wp_DeleteFTP_File()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Context-menu counterpart of btnAddFTP, with the same flag, upload and reload steps.
    ''' </summary>
    Private Sub tsmAddFTPFile_contextmenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmAddFTPFile_contextmenu.Click
        Try
            wb_IsFTP = True
            wp_AddAttachFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

End Class
