' Lets the user view, save and test the FTP settings used for attachments. These settings are kept
' in the SystemSettingsChild row with sspID 3: sscText1 holds the URL, sscText2 the user ID and
' sscText3 the encrypted password. On load, wp_Fill reads that row into objCB and shows it in the
' property grid, which edits objCB in place. Every FTP method reads its URL, user ID and password
' from objCB, so verify tests the values as currently edited, saved or not. Save runs wf_Isvalid
' and then wp_Edit. Verify runs a fixed round trip: check EQMS_DMS on the server, write a local
' text file, upload it into EQMS_DMS/DMSTemp, download it back, delete the remote file, remove
' DMSTemp, then delete the local file and folder.
Imports System.IO
Imports System.Net

Partial Public Class frmFTPControlPanel
    Implements IMaster

    Dim wb_FTPEnabled As Boolean
    ''' <summary>
    ''' Holds the password exactly as read from the settings row, still encrypted; only the copy put
    ''' into objCB is decrypted.
    ''' </summary>
    Dim ws_FTPPassword As String
    ''' <summary>
    ''' URL and user ID as read by wp_Fill, with a database null turned into an empty string.
    ''' </summary>
    Dim ws_FTPURL As String
    Dim ws_FTPUserID As String
    ''' <summary>
    ''' Shown in pgFTPSettings, which edits it in place; wf_Isvalid, wp_Edit and all FTP helpers
    ''' read the current URL, UserID and Password from it.
    ''' </summary>
    Dim objCB As New clsControlBind

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True
            If objCB.URL.EndsWith("/") Then
                wf_Isvalid = False
                MsgBox("Invalid URL please remove extra / from the end of the URL", MsgBoxStyle.Critical, "EQMS")
            End If
            If wf_Isvalid = True Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

#Region "   Data Handling   "
    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        ' Created before the Try so the Catch can roll it back.
        Dim trans As New clsDataStore.Access.Transaction
        Try
            Dim ls_updateQ As String = Nothing
            Dim ls_EncryptedPassword As String
            Dim ls_FTPUserID As String
            Dim ls_FTPURL As String
            ls_FTPUserID = objCB.UserID
            ' Only the encrypted form is written to the database; the grid keeps the plain text.
            ls_EncryptedPassword = ClsEncryptDecrypt.Encrypt(objCB.Password)
            ls_FTPURL = objCB.URL
            trans.BeginTransaction()
            ' Single quotes are doubled so each value stays inside its SQL string literal, e.g.
            ' a'b is written as 'a''b'; the WHERE clause targets sspID 3, the same row wp_Fill
            ' reads.
            ls_updateQ = "UPDATE SystemSettingsChild  SET sscText1 = '" & Replace(ls_FTPURL, "'", "''") & "',sscText2 = '" & Replace(ls_FTPUserID, "'", "''") & "', sscText3 = '" & Replace(ls_EncryptedPassword, "'", "''") & "' WHERE sspID = " & 3
            trans.UpdateStatement(ls_updateQ)
            trans.CommitTransaction()
            ' Set only after the commit succeeds, so a failed save leaves these values unchanged;
            ' the password is decrypted back from the encrypted form so it matches what a later
            ' load produces.
            FTPURL = ls_FTPURL
            FTPUserID = ls_FTPUserID
            FTPPassword = ClsEncryptDecrypt.Decrypt(ls_EncryptedPassword)
            MsgBox("Attachment(S) settings saved!", MsgBoxStyle.Information, "EQMS")
        Catch ex As Exception
            ' A failure in encrypting, updating or committing is rolled back and shown here; the
            ' caller gets no result telling it whether the save happened.
            trans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            Dim ls_sql As String
            ' All three columns come from the row that wp_Edit updates.
            ls_sql = "SELECT sscText1 FROM SystemSettingsChild WHERE sspID = " & 3
            ' IIf evaluates both of its arguments, so each query runs twice; a database null
            ' becomes an empty string.
            ws_FTPURL = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)), "", clsDataStore.Access.GetSingleValue(ls_sql))
            ls_sql = "SELECT sscText2 FROM SystemSettingsChild WHERE sspID = " & 3
            ws_FTPUserID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)), "", clsDataStore.Access.GetSingleValue(ls_sql))
            ls_sql = "SELECT sscText3 FROM SystemSettingsChild WHERE sspID = " & 3
            ws_FTPPassword = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)), "", clsDataStore.Access.GetSingleValue(ls_sql))
            ' An empty stored password is shown as empty instead of being passed to Decrypt.
            If ws_FTPPassword = "" Then
                objCB.Password = ws_FTPPassword
            Else
                objCB.Password = ClsEncryptDecrypt.Decrypt(ws_FTPPassword)
            End If
            objCB.URL = ws_FTPURL
            objCB.UserID = ws_FTPUserID
            ' Assigned after all three properties are set, so the grid opens showing the loaded
            ' values.
            pgFTPSettings.SelectedObject = objCB
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

    Private Sub frmFTPControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The grid is made visible only after its object has been filled.
            wp_Fill()
            pgFTPSettings.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' wp_Edit runs only when the URL passes validation; otherwise wf_Isvalid has already
            ' shown the reason.
            If wf_Isvalid() Then
                wp_Edit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsbVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVerify.Click
        ' The cursor is reset after the Try, which catches every exception, so it is restored on
        ' failure too.
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_Isvalid() Then
                If wf_CheckDirectoryOnFTP(objCB.URL & "/EQMS_DMS") Then
                    wp_CreateDirectory("C:\temp\EQMS_DMS")
                    ' Writes C:\temp\EQMS_DMS\EQMS.txt, which needs the folder created on the
                    ' previous line.
                    wp_MkNotePadFile()
                    ' Path.GetFileName gives "EQMS.txt" here.
                    Dim ls_filename = Path.GetFileName("C:\temp\EQMS_DMS\EQMS.txt")
                    wp_Upload_File_On_FTP((ls_filename))
                    ' Downloads DMSTemp/EQMS.txt back over the local copy, so both write and read
                    ' access are exercised.
                    wp_DwnldFileFrmFTP("EQMS.txt")
                    ' The file is deleted first so that DMSTemp is empty when the next call
                    ' removes it.
                    wp_DeleteFileFrom_FTP("EQMS.txt")
                    wp_DeleteDirectoryFrom_FTP()
                    ' Local cleanup runs only after all FTP steps succeed; an exception from any
                    ' of them skips it and leaves the local file in place.
                    File.Delete("C:\temp\EQMS_DMS\EQMS.txt")
                    wp_DeleteDirectory("C:\temp\EQMS_DMS")
                    MsgBox("Attachment(S) Path ... OK", MsgBoxStyle.Information, "EQMS")
                Else
                    MsgBox("Attachment(S) Path ... Not OK", MsgBoxStyle.Critical, "EQMS")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the line "EQMS DMS" into C:\temp\EQMS_DMS\EQMS.txt, opened in append mode, so a file
    ''' left from an earlier run gains another line. Errors are shown here and not rethrown, so
    ''' verify continues and fails later when the upload opens the file.
    ''' </summary>
    Private Sub wp_MkNotePadFile()
        Dim sw As StreamWriter

        Try
            Dim sTempPath = "C:\temp\EQMS_DMS"
            Dim sFileName = sTempPath + "\" & "EQMS.txt"
            If sFileName = "" Then
                Return
            End If

            sw = New StreamWriter(sFileName, True)
            sw.WriteLine("EQMS DMS")

            sw.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Uploads the local file C:\temp\EQMS_DMS\EQMS.txt to URL/EQMS_DMS/DMSTemp/EQMS.txt. It
    ''' proceeds only when none of user ID, password and URL is the text "Not Defined".
    ''' </summary>
    Private Sub wp_Upload_File_On_FTP(ByVal FileName As String)

        Dim ftpStream As Stream = Nothing
        Dim fs As FileStream = Nothing
        Dim ftpReq As FtpWebRequest
        Dim ftpResp As FtpWebResponse = Nothing
        Dim suserid, spwd, surl, spath As String

        spath = String.Empty
        Try
            suserid = objCB.UserID
            spwd = objCB.Password
            surl = objCB.URL
            If suserid <> "Not Defined" And spwd <> "Not Defined" And surl <> "Not Defined" Then

                spath = surl & "/EQMS_DMS/DMSTemp"

                ' MKD is sent only when listing DMSTemp fails, so a folder left from an earlier
                ' run is reused.
                If wf_CheckDirectoryOnFTP(spath) = False Then
                    ftpReq = CType(WebRequest.Create(spath), FtpWebRequest)
                    'Specify the method's name, it is WebRequestMethods.Ftp.MakeDirectory
                    ftpReq.Method = "MKD"
                    ftpReq.Credentials = New NetworkCredential(suserid, spwd)
                    'Making the actual request by GetResponse() method
                    ftpResp = CType(ftpReq.GetResponse(), FtpWebResponse)
                End If

                'Creating FtpWebRequest object with FTP path of file to be uploaded and casting to FtpWebRequest
                ftpReq = CType(WebRequest.Create(spath & "/EQMS.txt"), FtpWebRequest)
                'Specify the method's name, it is WebRequestMethods.Ftp.UploadFile
                ftpReq.Method = "STOR"
                'Specify the credentials, it should be NetworkCredentials object with UserId and password values
                ftpReq.Credentials = New NetworkCredential(suserid, spwd)
                'Specify the proxy value to Nothing. Otherwise the request will check the proxy settings in configuration/system.net settings tag and applies same and if proxy is enabled in configuration, the request will be redirected through the proxy server and
                'thus fails.
                ftpReq.Proxy = Nothing
                'Getting the Request stream by calling GetRequestStream method from request object.
                ftpStream = ftpReq.GetRequestStream()
                Dim FFile As String
                FFile = "C:\temp\EQMS_DMS\EQMS.txt"
                fs = File.Open(FFile, FileMode.Open)
                ' buffer(1024) declares indices 0 to 1024, so each read takes up to 1025 bytes.
                Dim buffer(1024) As Byte
                'Declaring variable for containing block of bytes as buffer while reading from the file stream.
                Dim bytesRead As Int32

                ' Copies until Read returns 0 at end of file; a 3000-byte file is read as 1025,
                ' 1025 and 950 bytes, then 0.
                While True
                    'Calling the file stream read method (stream object) to read the file object bytes in up to 1KB from the buffer length from 0 index.
                    bytesRead = fs.Read(buffer, 0, buffer.Length)
                    'Condition to compare the file stream\file reay to read from buffer
                    If bytesRead = 0 Then
                        Exit While
                    End If

                    'Writing and storing file steam data from current index of buffer and its length.
                    ftpStream.Write(buffer, 0, bytesRead)

                End While
                ' The request stream must be closed to finish the STOR transfer before GetResponse
                ' returns the server's completion status.
                ftpStream.Close()
                ftpResp = ftpReq.GetResponse()
            Else
                MsgBox("Please verify the settings for" & vbCrLf & " - UserID" & vbCrLf & " - Password" & vbCrLf & " - Upload Path", MsgBoxStyle.Information, "EQMS")
            End If
        Catch sexep As System.UriFormatException
            ' URI errors are rethrown without a message box; IO and web errors below are shown
            ' here and rethrown, and the verify handler's Catch then shows the same message again.
            Throw sexep
        Catch ioexp As System.IO.IOException
            ' File Location may be incorrect
            MsgBox(ioexp.Message, MsgBoxStyle.Critical, "EQMS")
            Throw ioexp
        Catch ftpex As System.Net.WebException
            ' Server may not be there
            MsgBox(ftpex.Message, MsgBoxStyle.Critical, "EQMS")
            Throw ftpex
        Finally

            ' Closes the response, the local file and the FTP stream on every path, including
            ' after an exception.
            If Not ftpResp Is Nothing Then
                ftpResp.Close()
            End If
            If Not fs Is Nothing Then
                fs.Close()
            End If
            If Not ftpStream Is Nothing Then
                ftpStream.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when an NLST of DirPath succeeds. Verify uses it on EQMS_DMS, and the upload
    ''' uses it to decide whether DMSTemp needs MKD.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
        wf_CheckDirectoryOnFTP = True
        Dim suserid, spwd As String
        Dim ftpResp As FtpWebResponse = Nothing
        Try

            suserid = objCB.UserID
            spwd = objCB.Password
            Dim ftpReq As FtpWebRequest
            ftpReq = CType(WebRequest.Create(DirPath), FtpWebRequest)
            ftpReq.Credentials = New NetworkCredential(suserid, spwd)
            ' The path is treated as present only if listing it succeeds; any exception returns
            ' False. (PWD proved nothing where the client sends it without changing to the path.)
            ftpReq.Method = "NLST"

            'Making the actual request by GetResponse() method
            ftpResp = CType(ftpReq.GetResponse(), FtpWebResponse)
        Catch ex As Exception
            wf_CheckDirectoryOnFTP = False
        Finally
            ' The listing response is only closed, never read; whether the request succeeded is
            ' the whole answer.
            If ftpResp Is Nothing = False Then
                ftpResp.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Downloads URL/EQMS_DMS/DMSTemp/&lt;name&gt; to C:\Temp\EQMS_DMS\&lt;name&gt;, creating the
    ''' local folder if needed. No Method is set, so FtpWebRequest uses its default, DownloadFile
    ''' (RETR).
    ''' </summary>
    Private Sub wp_DwnldFileFrmFTP(ByVal ls_ViewFileName As String)
        Dim ftpStream As Stream = Nothing
        Dim outputStream As FileStream = Nothing
        Dim StreamReader As StreamReader = Nothing
        Try
            Dim suserid, spwd, surl As String
            suserid = objCB.UserID
            spwd = objCB.Password
            surl = objCB.URL
            If suserid <> "Not Defined" And spwd <> "Not Defined" And surl <> "Not Defined" Then
                ' Folder calls take the path as the platform writes it (modUtility.wf_LocalPath);
                ' the file calls below map the backslashes themselves.
                If Directory.Exists(wf_LocalPath("C:\Temp\EQMS_DMS")) = False Then
                    Directory.CreateDirectory(wf_LocalPath("C:\Temp\EQMS_DMS"))
                End If
                'Creating FtpWebRequest object with download file path and casting to FtpWebRequest
                Dim ftpReq As FtpWebRequest = CType(WebRequest.Create(surl & "/EQMS_DMS/DMSTemp/" & ls_ViewFileName), FtpWebRequest)
                ftpReq.Credentials = New NetworkCredential(suserid, spwd)
                Dim ftpResp As FtpWebResponse = CType(ftpReq.GetResponse(), FtpWebResponse)
                'Getting the Request stream by calling GetResponseStream() method on FtpWebResponse object 
                ftpStream = ftpResp.GetResponseStream()
                'Create the FileStream object by form control screen Source & OutputDownload file names
                outputStream = File.Create("C:\Temp\EQMS_DMS\" & ls_ViewFileName)
                ' Same 1025-byte buffer and end-of-stream loop as the upload.
                Dim buffer(1024) As Byte
                Dim bytesRead As Int32
                While True
                    'Calling the stream object read method to read the stream bytes from path and saving to bytesRead.
                    bytesRead = ftpStream.Read(buffer, 0, buffer.Length)
                    If bytesRead = 0 Then
                        Exit While
                    End If
                    'Writing the output File stream
                    outputStream.Write(buffer, 0, bytesRead)
                End While
                ' Flushed and closed here on success; the Finally also closes it if the copy
                ' fails.
                outputStream.Flush()
                outputStream.Close()
            Else
                MsgBox("Please verify the settings for" & vbCrLf & " - UserID" & vbCrLf & " - Password" & vbCrLf & " - Download Path", MsgBoxStyle.Information, "EQMS")
            End If
        Catch ex As UriFormatException
            ' Each of these exception types is passed on to the caller, whose handler reports it.
            Throw ex
        Catch ex As WebException
            Throw ex
        Catch ex As IOException
            Throw ex
        Finally
            ' Closes the FTP stream and the local file even when the copy fails.
            If StreamReader Is Nothing = False Then
                StreamReader.Close()
            ElseIf Not ftpStream Is Nothing Then
                ftpStream.Close()
            End If
            If Not outputStream Is Nothing Then
                outputStream.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sends DELE for DMSTemp/FileName only when an NLST of that file path succeeds, so a missing
    ''' file is skipped without error. Failures of the delete itself are rethrown.
    ''' </summary>
    Private Sub wp_DeleteFileFrom_FTP(ByVal FileName As String)
        Dim suserid, spwd, surl, spath As String
        Dim ftpResp As FtpWebResponse = Nothing
        spath = String.Empty
        Try
            suserid = objCB.UserID
            spwd = objCB.Password
            surl = objCB.URL
            spath = surl & "/EQMS_DMS/DMSTemp"

            If wf_CheckDirectoryOnFTPDel(spath & "/" & FileName) Then

                Dim ftpReq As FtpWebRequest
                ftpReq = CType(WebRequest.Create(spath & "/" & FileName), FtpWebRequest)
                ftpReq.Method = "DELE"
                ftpReq.Credentials = New NetworkCredential(suserid, spwd)
                'Making the actual request by GetResponse() method
                ftpResp = CType(ftpReq.GetResponse(), FtpWebResponse)
                ftpReq = Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not ftpResp Is Nothing Then
                ftpResp.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same NLST check as wf_CheckDirectoryOnFTP, used by the delete methods on a file path or a
    ''' folder path; any exception returns False.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTPDel(ByVal DirPath As String) As Boolean
        wf_CheckDirectoryOnFTPDel = True
        Dim suserid, spwd As String
        Dim ftpResp As FtpWebResponse = Nothing
        Try

            suserid = objCB.UserID
            spwd = objCB.Password
            Dim ftpReq As FtpWebRequest
            ftpReq = CType(WebRequest.Create(DirPath), FtpWebRequest)
            ftpReq.Credentials = New NetworkCredential(suserid, spwd)
            ftpReq.Method = "NLST"

            'Making the actual request by GetResponse() method
            ftpResp = CType(ftpReq.GetResponse(), FtpWebResponse)
        Catch ex As Exception
            wf_CheckDirectoryOnFTPDel = False
        Finally
            If ftpResp Is Nothing = False Then
                ftpResp.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes DMSTemp with RMD when listing it succeeds. In verify it runs after the test file is
    ''' deleted, because FTP servers generally refuse RMD on a folder that still holds files.
    ''' </summary>
    Private Sub wp_DeleteDirectoryFrom_FTP()
        Dim suserid, spwd, surl, spath As String
        Dim ftpResp As FtpWebResponse = Nothing
        spath = String.Empty
        Try
            suserid = objCB.UserID
            spwd = objCB.Password
            surl = objCB.URL
            spath = surl & "/EQMS_DMS/DMSTemp"

            If wf_CheckDirectoryOnFTPDel(spath) Then
                Dim ftpReq As FtpWebRequest
                ftpReq = CType(WebRequest.Create(spath), FtpWebRequest)
                ftpReq.Method = "RMD"
                ftpReq.Credentials = New NetworkCredential(suserid, spwd)
                ftpResp = CType(ftpReq.GetResponse(), FtpWebResponse)
                ftpReq = Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not ftpResp Is Nothing Then
                ftpResp.Close()
            End If
        End Try
    End Sub
End Class
