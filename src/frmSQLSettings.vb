' Edits the SQL Server connection settings kept in the ini file at sl_INIPath and tests them by
' opening a real connection from the values typed on the form. On load, wp_SetControlEdition lays
' out controls and tabs for the current lg_Edition, then wp_ReadINISettings fills the fields from
' the ini file. Saving validates the four fields, writes them back with the password encrypted,
' and exits the application so the new values are read on the next start. Import and export copy
' the whole ini file in or out. Some editions also get an SMS test and FTP settings.
#Region "Imports"
Imports System.IO
Imports System.Net
Imports EQMS.BasCommon
Imports EQMS.modLogin
Imports EQMS.modConnection
Imports EQMS.INIReadWrite
Imports System.Data.SqlClient
#End Region

Public Class frmSQLSettings

    Implements IMaster

#Region "Menu Operations"

    ''' <summary>
    ''' Each field is checked on its own rather than stopping at the first blank one, so every empty
    ''' field shows its error icon at once. Trim counts a field holding only spaces as empty.
    ''' Setting an empty message clears an icon left by an earlier failed attempt. If an exception
    ''' occurs, the result is whatever had been set by then.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        ' Purpose:  Check if data entered is valid.

        Try

            wf_Isvalid = True

            If Trim(txtdbname.Text) = "" Then
                errProvider.SetError(txtdbname, "Please enter Database Name")
                wf_Isvalid = False
            Else
                errProvider.SetError(txtdbname, "")
            End If

            If Trim(txtServer.Text) = "" Then
                errProvider.SetError(txtServer, "Please enter Server Name")
                wf_Isvalid = False
            Else
                errProvider.SetError(txtServer, "")
            End If

            If Trim(txtuserid.Text) = "" Then
                errProvider.SetError(txtuserid, "Please enter User ID")
                wf_Isvalid = False
            Else
                errProvider.SetError(txtuserid, "")
            End If

            If Trim(txtpwd.Text) = "" Then
                errProvider.SetError(txtpwd, "Please enter Password")
                wf_Isvalid = False
            Else
                errProvider.SetError(txtpwd, "")
            End If

            ' Returns True only when all four checks passed.
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            Else
                wf_Isvalid = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Function

    Public Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Public Sub wp_Clear() Implements IMaster.wp_Clear


    End Sub

    Public Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Public Sub wp_Fill() Implements IMaster.wp_Fill


    End Sub

    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub
#End Region

    ''' <summary>
    ''' Copies the ini file into the chosen folder under its own file name. For example,
    ''' C:\App\settings.ini exported to D:\Backup becomes D:\Backup\settings.ini.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Try
            Cursor = Cursors.WaitCursor

            Dim FbdIniDirectory As New FolderBrowserDialog
            FbdIniDirectory.ShowDialog()

            ' Cancelling the dialog leaves SelectedPath empty, so nothing is copied.
            If FbdIniDirectory.SelectedPath <> "" Then

                FileCopy(sl_INIPath, FbdIniDirectory.SelectedPath + "\" + Path.GetFileName(sl_INIPath))
                MsgBox("File Exported Successfully at " + vbCrLf + FbdIniDirectory.SelectedPath + "\" + Path.GetFileName(sl_INIPath), MsgBoxStyle.Information)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' Runs in Finally, so the arrow cursor comes back even when the copy throws.
            Cursor = Cursors.Arrow
        End Try

    End Sub

    Private Sub frmSQLSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the shared reference held in ObjFrmAdmin when this form closes.
        ObjFrmAdmin = Nothing
    End Sub

    Private Sub frmSQLSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Me.Icon = My.Resources.GalbetiaLogo
            Cursor = Cursors.WaitCursor

            ' Runs before the ini values are loaded, because both steps remove tab pages and
            ' change the layout for the edition.
            wp_SetControlEdition()

            wp_ReadINISettings()

            txtServer.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' sl_status arrives holding either "Connection Succeeded" or the exception text from
    ''' wf_CheckConnectivity. The OK or Not OK line is appended to it, and the message icon follows
    ''' the result.
    ''' </summary>
    Private Sub btnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerify.Click

        Cursor = Cursors.WaitCursor
        Dim blnSQLConnect As Boolean
        Dim sl_status As String = ""
        Dim sqlstr As String = String.Empty
        Dim strmsg As String = String.Empty

        Try

            If wf_CheckConnectivity(sl_status) = True Then
                blnSQLConnect = True
                sl_status = sl_status + " SQL Connection ...  OK " + Chr(13) + Chr(10)
            Else
                blnSQLConnect = False
                sl_status = sl_status + " SQL Connection ...   Not OK" + Chr(13) + Chr(10)
            End If

            If blnSQLConnect = True Then
                MsgBox(sl_status, MsgBoxStyle.Information, "EQMS")
            Else
                MsgBox(sl_status, MsgBoxStyle.Critical, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Try

            If wf_Isvalid() = True Then

                ' Write credentials to the ini file; its other sections ([App] Edition, licence
                ' keys) stay, so the next start still finds them.
                INIWrite(sl_INIPath, "SqlServer", "Server", txtServer.Text)
                INIWrite(sl_INIPath, "SqlServer", "DatabaseName", txtdbname.Text)
                INIWrite(sl_INIPath, "SqlServer", "UserID", txtuserid.Text)
                ' Only the password is passed through ClsEncryptDecrypt.Encrypt; the other three
                ' keys are stored as typed.
                INIWrite(sl_INIPath, "SqlServer", "Password", ClsEncryptDecrypt.Encrypt(txtpwd.Text))


                If lg_Edition = 4 Then
                End If

                If lg_Edition = 4 Then
                End If
                MsgBox("Record Saved !" + vbCrLf + "You need to restart your application before new settings will take effect.", MsgBoxStyle.Information, "EQMS")
                ' Exits right after saving, so the running session never uses the new values.
                System.Windows.Forms.Application.Exit()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub btnChangeDMSPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeDMSPath.Click
        Try
            Cursor = Cursors.WaitCursor

            Dim fbRootDirectory As New FolderBrowserDialog

            ' Starts browsing at the path already in the text box.
            fbRootDirectory.SelectedPath = txtdmspath.Text

            fbRootDirectory.ShowDialog()

            ' A cancelled dialog leaves SelectedPath at its starting value, so the text box is
            ' left as it was.
            If fbRootDirectory.SelectedPath <> "" Then
                txtdmspath.Text = fbRootDirectory.SelectedPath.ToString
            End If

            Cursor = Cursors.Arrow

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Overwrites the live ini file with the chosen one and reloads the fields from it.
    ''' CheckFileExists stops a typed name that does not exist. Cancelling leaves FileName empty, so
    ''' nothing is copied.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        Try
            Dim FbdIniDirectory As New OpenFileDialog
            FbdIniDirectory.Filter = "Galbetia INIFile (*.ini)|*.ini"
            FbdIniDirectory.CheckFileExists = True
            FbdIniDirectory.ShowDialog()

            If FbdIniDirectory.FileName <> "" Then

                FileCopy(FbdIniDirectory.FileName, sl_INIPath)
                wp_ReadINISettings()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends a fixed confirmation text through the SMS gateway to a number the user types in. This
    ''' uses the gateway URL, user name, password and sender name on the SMS tab.
    ''' </summary>
    Private Sub btnTestSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestSMS.Click
        Dim strMobileNo As String = String.Empty
        Dim strSenderName, strPassword, strMessage, strURL1 As String
        Dim strUrl As String = String.Empty
        Dim strUserName As String = String.Empty
        strPassword = String.Empty
        strSenderName = String.Empty
        strURL1 = String.Empty
        Dim objWebClient As WebClient = New WebClient()

        Try

            strUrl = txtUrl.Text
            strSenderName = txtSenderName.Text
            strUserName = txtUserName.Text
            strPassword = txtPassword.Text
            strMessage = "SMS setting Confirmation" + Chr(13) + "Powered by EQMS" & Chr(13) & "a software product of Vendor Software Ltd" + Chr(13) + "www.vendor.example"

            Try

                ' A field that is blank, or that still shows the placeholder "<<Not Defined>>",
                ' counts as unconfigured, and no request is made.
                If strUrl = "" Or strUrl = "<<Not Defined>>" Or strUserName = "" Or strUserName = "<<Not Defined>>" Or strPassword = "" Or strPassword = "<<Not Defined>>" Or strSenderName = "" Or strSenderName = "<<Not Defined>>" Then
                    MsgBox("SMS settings are not configured." & vbCrLf & "Please contact your System Administrator or Vendor Software Ltd for more details.", MsgBoxStyle.Critical, "EQMS")
                Else
                    strMobileNo = InputBox("Please enter valid mobile number.", "Enter Mobile No.")
                    ' InputBox returns an empty string on Cancel, so nothing is sent.
                    If strMobileNo <> "" Then
                        ' Every value goes into the query string and is escaped with
                        ' Uri.EscapeDataString. For example, a user name "a b" is sent as "a%20b"
                        ' and the line breaks in the message become %0D.
                        strURL1 = strUrl & "?username=" & Uri.EscapeDataString(strUserName) & "&password=" & Uri.EscapeDataString(strPassword) & "&sendername=" & Uri.EscapeDataString(strSenderName) & "&mobileno=" & Uri.EscapeDataString(strMobileNo) & "&message=" & Uri.EscapeDataString(strMessage)

                        ' The POST body is empty, because all parameters travel in the URL. A
                        ' gateway or network error is caught by the inner Catch and reported as a
                        ' failed send.
                        objWebClient.UploadString(strURL1, "POST")

                        MsgBox("SMS sent successfully", MsgBoxStyle.Information, "EQMS")
                    End If
                End If

            Catch ex As Exception
                MsgBox("SMS sending failed." + vbCrLf + ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' The WebClient is disposed on every path, including when the configuration check
            ' fails.
            objWebClient.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the four SQL fields through the wf_ReadINI_* readers, then removes tab pages by
    ''' edition. Outside edition 4 the SMS and FTP tabs are removed. In edition 4 the FTP tab stays
    ''' only when sl_IsDMSPath equals "True". In that case the DMS path controls are hidden and the
    ''' form shrinks to 314 pixels.
    ''' </summary>
    Private Sub wp_ReadINISettings()

        Dim sl_IsDMSPath As String

        Try

            txtServer.Text = wf_ReadINI_SQLServer()
            txtdbname.Text = wf_ReadINI_SQLDBName()
            txtuserid.Text = wf_ReadINI_SQLUserID()
            txtpwd.Text = wf_ReadINI_SQLPassword()

            If lg_Edition = 4 Then
            Else
                tabSetting.TabPages.Remove(tabpageSMSSetting)
            End If

            If lg_Edition = 4 Then
                If sl_IsDMSPath = "True" Then
                    lblDMSPath.Visible = False
                    txtdmspath.Visible = False
                    btnChangeDMSPath.Visible = False
                    btnVerify.Location = New Point(120, 186)
                    Me.Height = 314
                Else
                    tabSetting.TabPages.Remove(tabpageFTP)
                End If
            Else
                tabSetting.TabPages.Remove(tabpageFTP)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the connection string from the text boxes rather than the ini file, so unsaved values
    ''' can be tested before saving. The connection is opened once and closed at once. A failure
    ''' leaves the result False, and the exception message is passed back through statusmsg.
    ''' </summary>
    Private Function wf_CheckConnectivity(Optional ByRef statusmsg As String = "") As Boolean

        Dim blnConnStatus As Boolean

        ' Creates an SqlConnection object.
        Dim sqlConn As New SqlConnection

        blnConnStatus = False

        Try
            'Open connection to the source database
            sqlConn.ConnectionString = wf_SQLConnectionString(txtServer.Text, txtdbname.Text, txtuserid.Text, txtpwd.Text)

            sqlConn.Open()
            ' Success means the connection reached a state other than Closed after Open returned.
            blnConnStatus = IIf(sqlConn.State <> ConnectionState.Closed, True, False)
            statusmsg = "Connection Succeeded"

        Catch ex As Exception
            statusmsg = ex.Message
        Finally
            ' Close and Dispose run in Finally, so a failed Open does not leave the connection
            ' object alive.
            sqlConn.Close()
            sqlConn.Dispose()
            sqlConn = Nothing
        End Try

        Return blnConnStatus
    End Function

    ''' <summary>
    ''' Both branches hide the DMS path controls, move the verify button, set the height to 322 and
    ''' remove the SMS tab. Editions 4 and 7 also hide the offline-settings button and toolstrip
    ''' items 5 and 7. Every other edition moves the offline-settings button next to the verify
    ''' button instead.
    ''' </summary>
    Private Sub wp_SetControlEdition()

        Try

            Select Case lg_Edition
                Case 4, 7
                    lblDMSPath.Visible = False
                    btnChangeDMSPath.Visible = False
                    txtdmspath.Visible = False
                    btnVerify.Location = New Point(120, 186)
                    btnOfflineSettings.Visible = False
                    TstripSettings.Items.Item(5).Visible = False
                    TstripSettings.Items.Item(7).Visible = False
                    Me.Height = 322
                    tabSetting.TabPages.Remove(tabpageSMSSetting)
                Case Else
                    lblDMSPath.Visible = False
                    btnChangeDMSPath.Visible = False
                    txtdmspath.Visible = False
                    btnVerify.Location = New Point(120, 186)
                    btnOfflineSettings.Location = New Point(304, 186)
                    Me.Height = 322
                    tabSetting.TabPages.Remove(tabpageSMSSetting)
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, its toolstrip and the three tab pages.
    ''' </summary>
    Private Sub wp_SetBackColor()

        Try
            Me.BackColor = gc_BackColor
            TstripSettings.BackColor = gc_BackColor
            tabpageDatabaseSetting.BackColor = gc_BackColor
            tabpageSMSSetting.BackColor = gc_BackColor
            tabpageFTP.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when a ListDirectory request on DirPath succeeds with the FTP credentials
    ''' read from the settings file. Any failure returns False.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean

        Dim bln_CreateDirectoryOnFTP As Boolean = True
        Dim strUserName As String 'Credentials
        Dim strPass As String
        Dim response As FtpWebResponse = Nothing

        Try

            strUserName = CStr(wf_ReadINI_FTP_UserID())
            strPass = CStr(wf_ReadINI_FTP_Password())

            ' WebRequest.Create returns an FtpWebRequest only for an ftp URI. Any other scheme
            ' fails this conversion, which is caught and reported as False.
            Dim request As FtpWebRequest = WebRequest.Create(DirPath)
            request.Credentials = New NetworkCredential(strUserName, strPass)
            request.Method = WebRequestMethods.Ftp.ListDirectory
            response = request.GetResponse()

        Catch ex As Exception
            bln_CreateDirectoryOnFTP = False
        Finally
            ' The response is closed only when GetResponse succeeded; on failure it is still
            ' Nothing.
            If response IsNot Nothing Then
                response.Close()
            End If
        End Try

        Return bln_CreateDirectoryOnFTP

    End Function


    ''' <summary>
    ''' Hides this form and shows the shared frmAdmin instance modally. Nothing here shows this form
    ''' again after that dialog closes.
    ''' </summary>
    Private Sub btnOfflineSettings_Click(sender As Object, e As EventArgs) Handles btnOfflineSettings.Click
        Try
            Me.Hide()
            My.Forms.frmAdmin.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the offline-settings button, from the toolstrip menu.
    ''' </summary>
    Private Sub tsmiSTOS_Click(sender As Object, e As EventArgs) Handles tsmiSTOS.Click
        Try
            Me.Hide()
            My.Forms.frmAdmin.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
