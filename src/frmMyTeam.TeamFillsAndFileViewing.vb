' Fills the enquiry grid for one employee or one team, sets the form's colours, and opens
' attached, linked or FTP-stored files for the chosen enquiry. The checkbox handler picks between
' an all-status query and a narrower one, based on which of wl_EmpId and wl_TeamID is non-zero.
' Each fill first clears the form, then binds the query result to grdEnquiry and applies table
' styles. The file handlers first check that their grid has rows. The FTP path downloads the file
' into a local folder for each enquiry and opens it with the shell.
Option Explicit On 

Imports System.IO
Imports System.Drawing.Printing
Partial Public Class frmMyTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Declaration"

#End Region

#Region "Private Sub"

    ''' <summary>
    ''' Lists every enquiry of employee wl_EmpId, whatever its status, newest first by enqID. The
    ''' time column is formatted as hh:mm with a colon. The id is placed in the query text as it
    ''' stands.
    ''' </summary>
    Private Sub wp_FillAllData()
        Try
            wp_Clear()
            Dim strQry As String = String.Empty
            strQry = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID, enqName,enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                     " FROM Enquiry WHERE empID =" & wl_EmpId & " Order by EnqID desc"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(strQry)
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Lists open enquiries (enqStatus_syscID = 0) for team wl_TeamID. It joins rows of employees
    ''' listed in TeamEmployee with rows of employees in the Team row itself. UNION ALL keeps
    ''' duplicates, so an employee found in both tables has each enquiry listed twice.
    ''' </summary>
    Private Sub wp_FillTeamData()
        Try
            wp_Clear()
            Dim strQry As String = String.Empty
            strQry = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime1", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                  " FROM ( SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime1,CusID,enqName, enqContactPerson,enqAddress,enqmoblie,enqemail  FROM Enquiry " & _
                   " WHERE empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ") AND Enquiry.enqStatus_syscID = 0" & _
                   " UNION ALL " & _
                   " SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime1,CusID,enqName, enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                   " FROM Enquiry " & _
                   " WHERE empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & ") AND Enquiry.enqStatus_syscID = 0)" & _
                   " AS A ORDER BY EnqId desc"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(strQry)
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same union as wp_FillTeamData, but with no status filter, so closed enquiries also appear.
    ''' The derived table must be aliased (A) before the outer ORDER BY.
    ''' </summary>
    Private Sub wp_FillTeamAllData()
        Try
            wp_Clear()
            Dim strQry As String = String.Empty
            strQry = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                    " FROM ( SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                     " FROM Enquiry " & _
                     " WHERE empID IN(SELECT empID FROM TeamEmployee WHERE TID =" & wl_TeamID & ")" & _
                     " UNION ALL " & _
                     " SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime,CusID,enqName, enqContactPerson,enqAddress,enqmoblie,enqemail " & _
                     " FROM Enquiry " & _
                     " WHERE empID IN(SELECT empID FROM Team WHERE TID  =" & wl_TeamID & "))" & _
                     " AS A ORDER BY EnqId desc"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(strQry)
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Gives the form, its tool strip, every detail tab and the dashboard panel the shared colour
    ''' gc_BackColor.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
            TabAttachment.BackColor = gc_BackColor
            TabFupDetails.BackColor = gc_BackColor
            TabLink.BackColor = gc_BackColor
            TabMoreDetails.BackColor = gc_BackColor
            TabProducts.BackColor = gc_BackColor
            TabStatus.BackColor = gc_BackColor
            panelDashBoard.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Form Events"

    ''' <summary>
    ''' A zero id means that mode is not set. If both ids are non-zero, both blocks run, and the
    ''' team fill replaces the grid's data source last. Checked shows all statuses; unchecked shows
    ''' the narrower query.
    ''' </summary>
    Private Sub chkShowMoreDetail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowMoreDetail.CheckedChanged
        Try
            If wl_EmpId <> 0 Then
                wp_FillEmployeeName()
                If chkShowMoreDetail.Checked = True Then
                    wp_FillAllData()
                Else
                    wp_FillData()
                End If
            End If
            If wl_TeamID <> 0 Then
                wp_FillTeamName()
                If chkShowMoreDetail.Checked = True Then
                    wp_FillTeamAllData()
                Else
                    wp_FillTeamData()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The row check keeps an empty attachment grid from reaching the viewer; the double-click
    ''' handler below follows the same rule.
    ''' </summary>
    Private Sub btnViewFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewFile.Click
        Try
            If grdAttachment.Rows.Count > 0 Then
                wp_ViewAttachFile()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same guard as the attachment button, for the follow-up link grid.
    ''' </summary>
    Private Sub bntViewLinkfile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bntViewLinkfile.Click
        Try
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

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
    ''' The rights check runs before the empty-grid exit, so it happens even when there is nothing
    ''' to select. Column 0 is enqID, the first field in each fill query. The value stored in
    ''' wl_enqID is then used by the detail reload and by the FTP folder and URL.
    ''' </summary>
    Private Sub grdEnquiry_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdEnquiry.KeyUp
        Try
            wp_CheckRightsOnGridClick()
            If grdEnquiry.RowCount = 0 Then
                Exit Sub
            End If
            wl_enqID = CInt(grdEnquiry.Item(0, grdEnquiry.CurrentRow.Index).Value)
            wp_Clear()
            wp_Retrieve()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected FTP file only when the FTP grid has rows.
    ''' </summary>
    Private Sub btnViewFTPFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewFTPFile.Click
        Try
            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the wait cursor during the download and restores the arrow after the Try block.
    ''' </summary>
    Private Sub wp_ViewFTP_File()
        Cursor = Cursors.WaitCursor
        Try
            If grdFTP.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The download runs only when wb_FTP_Unable is True; when it is False, nothing
            ' happens.
            If wb_FTP_Unable = False Then
            Else
                ' Cell 0 of the current FTP row holds the remote file name.
                wp_Download_File_From_FTP(CStr(grdFTP.CurrentRow.Cells(0).Value))
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fetches FTPURL/EQMS_DMS/Enquiry/&lt;enqID&gt;/&lt;name&gt; into
    ''' C:\Temp\EQMS_DMS\&lt;enqID&gt;\&lt;name&gt;, then opens the local file with its associated
    ''' program.
    ''' </summary>
    Private Sub wp_Download_File_From_FTP(ByVal ViewFileName As String)
        Dim readCount As Integer
        Dim downloadedFileStream As FileStream = Nothing
        Dim ftpStream As Stream = Nothing
        Dim sUserName, sPassword, sURI As String
        Dim reader As StreamReader = Nothing
        Dim buffer As Byte()
        Dim ftpResponse As Net.FtpWebResponse = Nothing
        Dim partialPath As String = Nothing
        Try
            sURI = FTPURL
            sUserName = FTPUserID
            sPassword = FTPPassword
            ' "Not Defined" marks a setting that is missing; any one of the three set to it shows
            ' the settings message instead of connecting.
            If sUserName <> "Not Defined" And sPassword <> "Not Defined" And sURI <> "Not Defined" Then
                Dim localDir As String = "C:\Temp\EQMS_DMS\" & wl_enqID
                If Directory.Exists(localDir) = False Then
                    Directory.CreateDirectory(localDir)
                End If
                ' Throws IOException when the name would resolve outside localDir.
                Dim localPath As String = wf_LocalViewPath(localDir, ViewFileName)
                ' An existing local copy is opened as it is and is not fetched again. The local
                ' file sits in a folder per enquiry, so the same name under two enquiries maps
                ' to two local files.
                If File.Exists(localPath) = True Then
                    Diagnostics.Process.Start(localPath)
                Else
                    ' A new FtpWebRequest uses the download method by default, so no Method is
                    ' set.
                    Dim request As Net.FtpWebRequest = DirectCast(Net.WebRequest.Create(sURI & "/EQMS_DMS/Enquiry/" & wl_enqID & "/" & ViewFileName), Net.FtpWebRequest)
                    request.Credentials = New Net.NetworkCredential(sUserName, sPassword)
                    ftpResponse = DirectCast(request.GetResponse(), Net.FtpWebResponse)
                    ftpStream = ftpResponse.GetResponseStream()
                    downloadedFileStream = File.Create(localPath)
                    ' While partialPath is set, the Finally block deletes the file. An interrupted
                    ' transfer therefore leaves no truncated copy that the File.Exists check above
                    ' would later open as complete.
                    partialPath = localPath
                    ' VB array bounds are inclusive, so this buffer holds 1025 bytes.
                    buffer = New Byte(1024) {}
                    While True
                        readCount = ftpStream.Read(buffer, 0, buffer.Length)
                        ' Stream.Read returns 0 only at end of stream, which ends the copy loop.
                        If readCount = 0 Then
                            Exit While
                        End If
                        downloadedFileStream.Write(buffer, 0, readCount)
                    End While
                    downloadedFileStream.Flush()
                    downloadedFileStream.Close()
                    ' Cleared only after the stream is flushed and closed, so a finished download
                    ' is kept.
                    partialPath = Nothing
                    Diagnostics.Process.Start(localPath)
                End If
            Else
                MsgBox("Please verify the settings for" & vbCrLf _
                       & " - UserID" & vbCrLf _
                       & " - Password" & vbCrLf _
                       & " - Download Path", MsgBoxStyle.Information, "EQMS")

            End If
        Catch exp As System.UriFormatException
            ' These three exception types are rethrown to wp_ViewFTP_File, which shows them. The
            ' Finally block still releases the streams and the response first.
            Throw exp
        Catch exp As System.Net.WebException
            Throw exp
        Catch exp As System.IO.IOException
            Throw exp
        Finally
            ' reader is never assigned here, so in practice the FTP response stream is the one
            ' closed.
            If reader IsNot Nothing Then
                reader.Close()
            ElseIf ftpStream IsNot Nothing Then
                ftpStream.Close()
            End If
            If downloadedFileStream IsNot Nothing Then
                downloadedFileStream.Close()
            End If
            If partialPath IsNot Nothing AndAlso File.Exists(partialPath) Then
                File.Delete(partialPath)
            End If
            If ftpResponse IsNot Nothing Then
                ftpResponse.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Resolves fileName against baseFolder and rejects any result outside it. The base gets one
    ''' trailing separator, so C:\Temp\EQMS_DMS\12\ does not also match paths under
    ''' C:\Temp\EQMS_DMS\123. For example, "..\13\a.pdf" with base ...\12 resolves to ...\13\a.pdf,
    ''' which fails the prefix test and throws. A rooted fileName replaces the base in Path.Combine
    ''' and is caught the same way.
    ''' </summary>
    Private Function wf_LocalViewPath(ByVal baseFolder As String, ByVal fileName As String) As String
        Dim fullBase As String = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim fullPath As String = Path.GetFullPath(Path.Combine(fullBase, fileName))
        ' Windows paths are case-insensitive, hence the ordinal ignore-case comparison.
        If Not fullPath.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("Invalid file name: " & fileName)
        End If
        Return fullPath
    End Function

    ''' <summary>
    ''' Double-clicking the FTP grid views the selected file, the same as the button.
    ''' </summary>
    Private Sub grdFTP_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdFTP.DoubleClick
        Try
            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

End Class
