' Loads and manages the enquiry form's product lines, attachments, links and FTP files, and opens
' or stores the files behind them. Each list lives in a DataTable field whose rows are only
' flagged through IsDeleted, and each grid is bound after a RowFilter hides the flagged rows.
' Product dialogs edit the shared product table in place, and the caller then sums the visible
' amounts into txtAmount. A stored attachment is opened from a local temp copy: DMS files are
' copied out of the enquiry's DMS folder and FTP files are downloaded into a per-enquiry cache.
' wp_DMS files a new attachment from ws_FileFrom and ws_FileName into that folder. Most failures
' end in a critical message box rather than propagating.
#Region " Imports "

Imports Infragistics.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Imports System.IO
#End Region
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Variable Declaration & Constructor "

    ''' <summary>
    ''' Current enquiry ID; the view methods treat 0 as an enquiry with nothing stored yet and use
    ''' it to build DMS, FTP and temp folder paths.
    ''' </summary>
    Dim wl_enqID As Long

    ''' <summary>
    ''' Product lines shared with frmEnquiryProductDetail; rows are flagged through IsDeleted rather
    ''' than removed, and Rows.Find on EPDetailStaticID needs a primary key on that column.
    ''' </summary>
    Dim dt_EnqProdDetail As DataTable

    ''' <summary>
    ''' Attachment, link and FTP tables follow the same IsDeleted convention and are bound through
    ''' their DefaultView filters.
    ''' </summary>
    Dim odt_EnqAttachment As DataTable
    Dim odt_EnqLink As DataTable
    Dim odt_EnqFTP As DataTable
    Dim odt_enquiry As DataTable

    ''' <summary>
    ''' Chooses whether wp_AddAttachFile works with the FTP table or the DMS attachment table.
    ''' </summary>
    Private wb_IsFTP As Boolean

    ''' <summary>
    ''' Source path and target file name that wp_DMS copies into the enquiry's DMS folder; both must
    ''' be set before it is called.
    ''' </summary>
    Private ws_FileFrom As String
    Private ws_FileName As String

#End Region

#Region " Procedures & Function "

#Region " Filling "

    ''' <summary>
    ''' Binding a DataTable shows its DefaultView, so setting the filter first means flagged rows
    ''' never appear in the grid.
    ''' </summary>
    Private Sub wp_FillAttachment()
        Try
            odt_EnqAttachment.DefaultView.RowFilter = "IsDeleted = False"
            grdAttachment.DataSource = odt_EnqAttachment
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillLink()
        Try
            odt_EnqLink.DefaultView.RowFilter = "IsDeleted = False"
            grdLink.DataSource = odt_EnqLink
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_FillFTP()
        Try
            odt_EnqFTP.DefaultView.RowFilter = "IsDeleted = False"
            grdFTP.DataSource = odt_EnqFTP
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_EnqProductDetail()
        Try
            dt_EnqProdDetail.DefaultView.RowFilter = "IsDeleted=false"
            grdProductDetail.DataSource = dt_EnqProdDetail
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The statement is run twice, so the grid and odt_enquiry hold separate tables, and edits
    ''' through the grid do not reach odt_enquiry. ClearSelection leaves no row selected after the
    ''' rebind.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try

            Dim dt_SearchData As DataTable = clsDataStore.Access.FillStatement(CStr(ls_SQL))
            odt_enquiry = clsDataStore.Access.FillStatement(CStr(ls_SQL))
            grdNewEnquiry.DataSource = dt_SearchData

            grdNewEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_GetAttendedBy()
        Dim ls_SQL As String
        Try
            ' gl_EmpID is appended as a number, so the lookup returns the name for that single
            ' employee ID.
            ls_SQL = "SELECT empName FROM Employee" & " WHERE empID =" & gl_EmpID
            txtAttendedBy.Text = clsDataStore.Access.GetSingleValue(ls_SQL)
        Catch ex As Exception
            ls_SQL = vbNullString
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Each case loads the active usrChild rows for a different usrpID into one combo box, sorted
    ''' by name; any other number does nothing.
    ''' </summary>
    Private Sub wp_RefreshComboBox(ByVal number As Int16)
        Dim ls_Sql As String

        Try

            Select Case number
                Case 1
                    Try
                        ls_Sql = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 1 & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                        Dim dt_CreditTerm As DataTable = clsDataStore.Access.FillStatement(ls_Sql)
                        cboCustType.DataSource = dt_CreditTerm
                        cboCustType.DisplayMember = "usrcName"
                        cboCustType.ValueMember = "usrcID"
                        ' Selecting index 0 and then -1 leaves the freshly bound list with nothing
                        ' selected.
                        If cboCustType.Items.Count > 0 Then cboCustType.SelectedIndex = 0 : cboCustType.SelectedIndex = -1
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
                    End Try

                Case 2
                    ls_Sql = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 8 & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                    Dim dt_ModeTransport As DataTable = clsDataStore.Access.FillStatement(ls_Sql)
                    cboRegion.DataSource = dt_ModeTransport
                    cboRegion.DisplayMember = "usrcName"
                    cboRegion.ValueMember = "usrcID"
                    If cboRegion.Items.Count > 0 Then cboRegion.SelectedIndex = 0 : cboRegion.SelectedIndex = -1

                Case 3
                    ls_Sql = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 2 & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                    Dim dt_customercategory As DataTable = clsDataStore.Access.FillStatement(ls_Sql)
                    cboSource.DataSource = dt_customercategory
                    cboSource.DisplayMember = "usrcName"
                    cboSource.ValueMember = "usrcID"
                    If cboSource.Items.Count > 0 Then cboSource.SelectedIndex = 0 : cboSource.SelectedIndex = -1

                Case 4
                    ls_Sql = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 3 & "" & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                    Dim dt_customercategory As DataTable = clsDataStore.Access.FillStatement(ls_Sql)
                    cboPriority.DataSource = dt_customercategory
                    cboPriority.DisplayMember = "usrcName"
                    cboPriority.ValueMember = "usrcID"
                    If cboPriority.Items.Count > 0 Then cboPriority.SelectedIndex = 0 : cboPriority.SelectedIndex = -1

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' StaticID 0 opens the detail dialog for a new line. Because the same DataTable object is
    ''' passed, rows the dialog adds appear here with no copy-back.
    ''' </summary>
    Private Sub wp_AddProductDetail()

        Dim dr As DataRow
        Dim ld_NetAmount As Double
        Dim lfrm_NewEnqProductDetail As New frmEnquiryProductDetail
        Try
            lfrm_NewEnqProductDetail.StaticID = 0
            lfrm_NewEnqProductDetail.EnquiryProdDetail = dt_EnqProdDetail
            lfrm_NewEnqProductDetail.ShowDialog()

            ld_NetAmount = 0

            ' Rows whose IsDeleted compares equal to "FALSE" are summed. Math.Round rounds
            ' midpoints to even, so amounts 10.25 and 4.125 give 14.375 and show as 14.38.
            For Each dr In dt_EnqProdDetail.Rows
                If dr("IsDeleted") = "FALSE" Then
                    ld_NetAmount = dr("amount") + ld_NetAmount
                End If
            Next
            txtAmount.Text = Math.Round(ld_NetAmount, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ld_NetAmount = 0
            dr = Nothing
            lfrm_NewEnqProductDetail = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Opens the dialog on the grid's current line, identified by its EPDetailStaticID, then
    ''' recomputes the total the same way as wp_AddProductDetail.
    ''' </summary>
    Private Sub wp_EditProductDetail()
        Dim dr As DataRow
        Dim ld_NetAmount As Double

        Dim lfrm_EditEnquiryProductDetail As New frmEnquiryProductDetail
        Try

            If grdProductDetail.RowCount = 0 Then
                MsgBox("Please Select A Record To Edit", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            lfrm_EditEnquiryProductDetail.StaticID = grdProductDetail.CurrentRow.Cells("EPDetailStaticID").Value
            lfrm_EditEnquiryProductDetail.EnquiryProdDetail = dt_EnqProdDetail
            lfrm_EditEnquiryProductDetail.ShowDialog()

            ld_NetAmount = 0

            For Each dr In dt_EnqProdDetail.Rows
                If dr("IsDeleted") = "FALSE" Then
                    ld_NetAmount = dr("amount") + ld_NetAmount
                End If
            Next
            txtAmount.Text = Math.Round(ld_NetAmount, 2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ld_NetAmount = 0
            dr = Nothing
            lfrm_EditEnquiryProductDetail = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Soft delete: the row stays in the table with IsDeleted set, so the filtered view hides it
    ''' while the table still holds it.
    ''' </summary>
    Private Sub wp_DeleteProductDetail()

        Dim dr As DataRow
        Dim ld_NetAmount As Double

        Dim ll_StaticId As Long

        Try

            If grdProductDetail.RowCount = 0 Then
                MsgBox(" Please Select A record To Delete.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ll_StaticId = grdProductDetail.CurrentRow.Cells("EPDetailStaticID").Value

            ' Find returns Nothing when no row has that key, and the resulting exception ends in
            ' the message box below with the total unchanged.
            dt_EnqProdDetail.Rows.Find(ll_StaticId).Item("IsDeleted") = True

            ld_NetAmount = 0

            For Each dr In dt_EnqProdDetail.Rows
                If dr("IsDeleted") = "FALSE" Then
                    ld_NetAmount = dr("amount") + ld_NetAmount
                End If
            Next

            txtAmount.Text = Math.Round(ld_NetAmount, 2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' UseShellExecute lets ProcessName be a document or link that opens in its associated
    ''' application, with the window requested maximized.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)

        Try
            Dim ProcessInfo As New Process
            Dim Info As New ProcessStartInfo

            Info.FileName = ProcessName
            Info.UseShellExecute = True

            Info.WindowStyle = ProcessWindowStyle.Maximized
            ProcessInfo.StartInfo = Info

            'execute application
            System.Diagnostics.Process.Start(Info)

            'clear
            ProcessInfo.Dispose()
            Info = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Header and content areas of the search box blend from gc_BackColor to white.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor

            Me.SearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            Me.SearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White

            Me.SearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            Me.SearchBox.HeaderExpandedAppearance.BackColor2 = Color.White

            Me.SearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            Me.SearchBox.ContentAreaAppearance.BackColor2 = Color.White

            Me.TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Outside FTP mode with DMS enabled, the dialog is refused until the DMS folder exists. If the
    ''' relevant enable flag is off, the dialog opens without either table assigned.
    ''' </summary>
    Private Sub wp_AddAttachFile()
        Dim ls_FolderPath As String
        Dim lfrm_ViewEnquiry As frmEnqAttachment

        If Not wb_IsFTP Then
            If DMSEnable Then
                ls_FolderPath = DMSPath
                If Not System.IO.Directory.Exists(ls_FolderPath) Then
                    MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Exclamation, "EQMS")
                    Exit Sub
                End If
            End If
        End If

        Try
            lfrm_ViewEnquiry = New frmEnqAttachment
            lfrm_ViewEnquiry.StaticID = 0
            lfrm_ViewEnquiry.IsFTP = wb_IsFTP

            If wb_IsFTP = True Then
                If FTPEnable = True Then
                    lfrm_ViewEnquiry.Text = "Enquiry Attachment(S)"
                    ' The table is passed by reference, so rows the dialog adds land directly in
                    ' odt_EnqFTP or odt_EnqAttachment.
                    lfrm_ViewEnquiry.EnquiryFTP = odt_EnqFTP
                End If
            ElseIf wb_IsFTP = False Then
                If DMSEnable = True Then
                    lfrm_ViewEnquiry.EnquiryAttachment = odt_EnqAttachment
                End If
            End If

            lfrm_ViewEnquiry.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' A file not yet stored, either because the enquiry is unsaved or because its eaID is 0, opens
    ''' from the path the user browsed. Otherwise the file comes from the DMS folder, and a negative
    ''' enquiry ID takes neither branch.
    ''' </summary>
    Private Sub wp_ViewAttFile()
        Dim ls_FolderPath As String
        Dim ls_EnquiryFolderID As String

        Try
            If grdAttachment.RowCount = 0 Then
                MsgBox("Please select file to view", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If

            ls_FolderPath = DMSPath

            If Not System.IO.Directory.Exists(ls_FolderPath) Then
                MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Information, "EQMS")
                Exit Sub
            End If

            ' Or evaluates both sides, so the eaID cell is read even when wl_enqID is 0.
            If wl_enqID = 0 Or grdAttachment.CurrentRow.Cells("eaID").Value = 0 Then
                Dim ls_ViewFileName As String = grdAttachment.CurrentRow.Cells("eaFilePath").Value

                If File.Exists(ls_ViewFileName) Then
                    Process.Start(ls_ViewFileName)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "EQMS")
                End If
            ElseIf wl_enqID > 0 Then
                ' With DMSPath D:\Docs, enquiry 42 and file spec.pdf, the source becomes
                ' D:\Docs\EQMS_DMS\Enquiry\42\spec.pdf.
                ls_EnquiryFolderID = DMSPath & "\EQMS_DMS\Enquiry\" & wl_enqID & "\"

                Dim ls_ViewFileName As String = ls_EnquiryFolderID & grdAttachment.CurrentRow.Cells("eaFileName").Value

                ' C:\Temp\EQMS_DMS is shared by all enquiries, so the copy overwrites any file
                ' of that name there. wf_LocalPath names
                ' the folder the file calls below reach where "/" separates (Mono, MONO_IOMAP).
                If Not System.IO.Directory.Exists(wf_LocalPath("C:\Temp\EQMS_DMS")) Then
                    System.IO.Directory.CreateDirectory(wf_LocalPath("C:\Temp\EQMS_DMS"))
                End If

                ' The True argument allows overwriting, so viewing the same name from another
                ' enquiry replaces the earlier temp copy.
                System.IO.File.Copy(ls_ViewFileName, "C:\Temp\EQMS_DMS\" & grdAttachment.CurrentRow.Cells("eaFileName").Value, True)

                'Open the file in the temp folder
                Process.Start("C:\Temp\EQMS_DMS\" & grdAttachment.CurrentRow.Cells("eaFileName").Value)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Links are never copied; the stored path is opened in place through the shell.
    ''' </summary>
    Private Sub wp_ViewLinkFile()

        Try
            If grdLink.RowCount = 0 Then
                MsgBox("Please select file to view.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If

            If grdLink.RowCount > 0 Then
                Dim ls_FilePath As String = grdLink.CurrentRow.Cells("elFilePath").Value

                If File.Exists(ls_FilePath) Then
                    Process.Start(ls_FilePath)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "EQMS")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Rows with enqID 0 still point at the user's local file, while stored rows are fetched from
    ''' the FTP server. With an empty grid CurrentRow is Nothing, and the exception goes to the
    ''' message box.
    ''' </summary>
    Private Sub wp_ViewFTPFile()

        Try

            'Check is it from database or user browse?
            If wl_enqID = 0 Or grdFTP.CurrentRow.Cells("enqID").Value = 0 Then
                Dim ls_FilePath As String = grdFTP.CurrentRow.Cells("efFilePath").Value

                If File.Exists(ls_FilePath) Then
                    Process.Start(ls_FilePath)
                Else
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, "EQMS")
                End If
            Else
                ' Exceptions rethrown by the download reach the Catch below and are shown here.
                wp_Download_File_From_FTP(grdFTP.CurrentRow.Cells("efFileName").Value)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Downloads into C:\Temp\EQMS_DMS\&lt;enquiry ID&gt;\ and opens the local copy. An existing
    ''' local copy is opened without contacting the server, so later server changes are not seen
    ''' until it is removed.
    ''' </summary>
    Private Sub wp_Download_File_From_FTP(ByVal ViewFileName As String)
        Dim ls_URL As String
        Dim ls_UserID As String
        Dim ls_Password As String
        Dim lfs_OutStream As Stream = Nothing
        Dim lsr_FileInfo As StreamReader = Nothing
        Dim lfs_File As FileStream = Nothing
        Dim ls_LocalFile As String = "C:\Temp\EQMS_DMS\" & wl_enqID & "\" & ViewFileName
        Dim lb_Downloaded As Boolean = False

        Dim ConstFTPWebRequest As Net.FtpWebRequest
        Dim ConstFTPWebResponse As Net.FtpWebResponse

        Try

            ls_URL = FTPURL
            ls_UserID = FTPUserID
            ls_Password = FTPPassword

            ' "Not Defined" marks an unset setting; any unset one blocks the download and shows
            ' the settings prompt.
            If ls_UserID <> "Not Defined" And ls_Password <> "Not Defined" And ls_URL <> "Not Defined" Then
                'Check if the file is already exist in the temp folder.
                'If exist, just show out the file from temp folder.

                If Not System.IO.Directory.Exists("C:\Temp\EQMS_DMS\" & wl_enqID) Then
                    System.IO.Directory.CreateDirectory("C:\Temp\EQMS_DMS\" & wl_enqID)
                End If

                If System.IO.File.Exists(ls_LocalFile) Then
                    Process.Start(ls_LocalFile)
                Else
                    ' For enquiry 42 and file spec.pdf the request goes to
                    ' FTPURL/EQMS_DMS/Enquiry/42/spec.pdf.
                    ConstFTPWebRequest = Net.FtpWebRequest.Create(ls_URL & "/EQMS_DMS/Enquiry/" & wl_enqID & "/" & ViewFileName)
                    ConstFTPWebRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)

                    ConstFTPWebResponse = ConstFTPWebRequest.GetResponse()
                    lfs_OutStream = ConstFTPWebResponse.GetResponseStream()

                    lfs_File = File.Create(ls_LocalFile)
                    ' A VB array bound is the upper index, so this buffer holds 1025 bytes.
                    Dim binaryFile As [Byte]() = New Byte(1024) {}
                    While True
                        ' Read returns 0 only at end of stream, and each chunk writes just
                        ' bytesRead bytes, so a short final read adds no stale buffer bytes.
                        Dim bytesRead As Int32 = lfs_OutStream.Read(binaryFile, 0, binaryFile.Length)

                        If bytesRead = 0 Then
                            Exit While
                        End If
                        lfs_File.Write(binaryFile, 0, bytesRead)
                    End While
                    lfs_File.Flush()

                    lfs_File.Close()
                    ' Set only after the whole stream has been written and closed, so Finally can
                    ' tell a finished download from a broken one.
                    lb_Downloaded = True

                    'Open the file in the temp folder
                    Process.Start(ls_LocalFile)
                End If
            Else
                MsgBox("Please verify the settings for" & vbNewLine & _
                       " - UserID" & vbNewLine & _
                       " - Password" & vbNewLine & _
                       " - Download Path", MsgBoxStyle.Information, "EQMS")
            End If
            ' Finally still runs after Exit Sub, closing streams on the success path too.
            Exit Sub
        Catch ext_UriFormatException As UriFormatException
            ' Only these three exception types are caught, and each is rethrown to the caller;
            ' other exceptions also propagate, after Finally runs.
            Throw ext_UriFormatException
        Catch ext_WebException As System.Net.WebException
            Throw ext_WebException
        Catch ext_IOException As IOException
            Throw ext_IOException
        Finally

            If Not lsr_FileInfo Is Nothing Then
                lsr_FileInfo.Close()
            ElseIf Not lfs_OutStream Is Nothing Then
                lfs_OutStream.Close()
            End If
            If Not lfs_File Is Nothing Then lfs_File.Close()
            ' A file created but not fully downloaded is deleted, so the cache check above never
            ' opens a truncated copy.
            If Not lfs_File Is Nothing And Not lb_Downloaded Then File.Delete(ls_LocalFile)

        End Try
    End Sub

    ''' <summary>
    ''' With DMSPath D:\Docs and enquiry 42 the target folder is D:\Docs\EQMS_DMS\Enquiry\42,
    ''' created when missing before ws_FileFrom is copied in.
    ''' </summary>
    Private Sub wp_DMS()
        Dim ls_FolderPath As String

        Try

            ls_FolderPath = DMSPath

            ls_FolderPath = ls_FolderPath & "\EQMS_DMS\Enquiry\" & wl_enqID

            'Check folder exist or not, if not create one
            If Not wp_CheckDirectory(ls_FolderPath) Then
                wp_CreateDirectory(ls_FolderPath)
            End If

            'Copy file
            If ls_FolderPath <> "" Then
                wp_CopyFlieClientToServer(ls_FolderPath)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Directory.Exists returns False for missing or invalid paths instead of throwing.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Try
            If System.IO.Directory.Exists(FilePath) = False Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    Private Sub wp_CopyFlieClientToServer(ByVal FilePath As String)
        Try
            ' Copy without overwrite: an existing file of the same name in the folder raises an
            ' IOException, which ends in the message box, and the existing file is kept.
            System.IO.File.Copy(ws_FileFrom, FilePath & "\" & ws_FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#End Region

End Class
