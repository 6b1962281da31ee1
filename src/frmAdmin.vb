' Shows and edits application path settings kept in the INI file at sl_INIPath, with the global
' lg_Edition value deciding which rows appear and how the form is laid out. Load calls
' wp_ReadINISettings, which arranges controls and fills the text boxes from the wf_ReadINI_*
' helpers. Save checks wf_Isvalid, writes keys back with INIReadWrite.INIWrite, and then exits the
' application so the new values are read on the next start. Import overwrites the INI file and
' reloads it, and Export copies it to a folder. A test button sends an SMS through the gateway
' named on the SMS tab, and closing clears the shared ObjFrmAdmin reference.
Imports System.IO
Imports System.Net

Public Class frmAdmin
    Implements IMaster
    Dim ls_BackUpPath As String
    ''' <summary>
    ''' Receives txtDbPath.Text in btnSave_Click just before it is written to the App/Path key.
    ''' </summary>
    Dim ls_DbPath As String
    Dim ls_DMSPath As String
    Dim ls_smsURL As String 'Variable for storing 'smsURL'
    Dim ls_smsUserName As String 'Variable for storing 'smsUserName'
    Dim ls_smsPassword As String 'Variable for storing 'smsPassword'
    Dim ls_smsSenderName As String 'Variable for storing 'smsSenderName'
    Dim ls_smsMobileno As String 'Variable for storing 'smsMobileno'

    ''' <summary>
    ''' Shows the wait cursor while settings load, and the Finally block restores the arrow even if
    ''' loading throws.
    ''' </summary>
    Private Sub frmAdmin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor

            ' wp_ReadINISettings catches its own exceptions, so a failure there shows its message
            ' box and Load then carries on normally.
            Call wp_ReadINISettings()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Clearing ObjFrmAdmin means the shared variable no longer points to this form once it is
    ''' closing.
    ''' </summary>
    Private Sub frmAdmin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            'Assign form reference as nothing to release the ownership.
            ObjFrmAdmin = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The browser opens on the current text. Its result is not checked, so on Cancel SelectedPath
    ''' keeps the seeded value and the box gets that same value back. An empty seed plus Cancel
    ''' leaves the text untouched.
    ''' </summary>
    Private Sub btnChangeDMSPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeDMSPath.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dlg As New FolderBrowserDialog
            dlg.SelectedPath = Me.txtDMSPath.Text
            dlg.ShowDialog()
            If Not dlg.SelectedPath = "" Then
                Me.txtDMSPath.Text = dlg.SelectedPath.ToString
            End If
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the DMS path button, for the backup path box.
    ''' </summary>
    Private Sub btnChangeBackupPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeBackupPath.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dlg As New FolderBrowserDialog
            dlg.SelectedPath = Me.txtBkpPath.Text
            dlg.ShowDialog()
            If Not dlg.SelectedPath = "" Then
                Me.txtBkpPath.Text = dlg.SelectedPath.ToString
            End If
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the DMS path button, for the database path box.
    ''' </summary>
    Private Sub btnDBPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBPath.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dlg As New FolderBrowserDialog
            dlg.SelectedPath = Me.txtDbPath.Text
            dlg.ShowDialog()
            If Not dlg.SelectedPath = "" Then
                Me.txtDbPath.Text = dlg.SelectedPath.ToString
            End If
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Reports in a message box whether the configured folders exist. Editions 1, 2 and 3 test for
    ''' a "DB" subfolder under the database path, and edition 6 tests the backup folder itself. Any
    ''' other edition value shows nothing. For example, a path of C:\Data checks C:\Data\DB.
    ''' </summary>
    Private Sub btnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerify.Click
        Dim lb_IsExist As Boolean
        Dim ls_MsgText As String = ""
        Try
            If lg_Edition = 2 Or lg_Edition = 3 Then
                lb_IsExist = Directory.Exists(Me.txtDbPath.Text + "\" + "DB")
                If lb_IsExist Then
                    lb_IsExist = True
                    ls_MsgText = ls_MsgText + " DB Path ...  OK " + vbCrLf
                Else
                    lb_IsExist = False
                    ls_MsgText = ls_MsgText + " DB Path ...   Not OK" + vbCrLf
                End If
                ' A missing folder switches the icon from Information to Critical, while the same
                ' text box pattern is used either way.
                If lb_IsExist Then
                    MsgBox(ls_MsgText, MsgBoxStyle.Information, "EQMS")
                Else
                    MsgBox(ls_MsgText, MsgBoxStyle.Critical, "EQMS")
                End If
            End If

            If lg_Edition = 1 Then
                lb_IsExist = Directory.Exists(Me.txtDbPath.Text + "\" + "DB")
                If lb_IsExist Then
                    lb_IsExist = True
                    ls_MsgText = ls_MsgText + " DB Path ...  OK " + vbCrLf
                Else
                    lb_IsExist = False
                    ls_MsgText = ls_MsgText + " DB Path ...   Not OK" + vbCrLf
                End If
                If lb_IsExist Then
                    MsgBox(ls_MsgText, MsgBoxStyle.Information, "EQMS")
                Else
                    MsgBox(ls_MsgText, MsgBoxStyle.Critical, "EQMS")
                End If
            End If
            ' Only one edition block can run, so assigning the text here instead of appending
            ' gives the same single line.
            If lg_Edition = 6 Then
                lb_IsExist = Directory.Exists(Me.txtBkpPath.Text)
                If lb_IsExist Then
                    lb_IsExist = True
                    ls_MsgText = " Backup Path ...  OK " + vbCrLf
                Else
                    lb_IsExist = False
                    ls_MsgText = " Backup Path ...   Not OK" + vbCrLf
                End If
                If lb_IsExist Then
                    MsgBox(ls_MsgText, MsgBoxStyle.Information, "EQMS")
                Else
                    MsgBox(ls_MsgText, MsgBoxStyle.Critical, "EQMS")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is written unless wf_Isvalid passes, which needs a non-blank database path. For
    ''' edition 6 that box is hidden but was still loaded from the INI, so Save works only when the
    ''' stored path is non-empty.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                'Write INI default settings
                ls_DbPath = Me.txtDbPath.Text
                ' Skips the App/Path write when the text is empty. A whitespace-only value never
                ' reaches this point, because wf_Isvalid rejects it after trimming.
                If Not ls_DbPath = "" Then
                    INIReadWrite.INIWrite(sl_INIPath, "App", "Path", ls_DbPath)
                End If

                'Get Login Edition
                Select Case lg_Edition
                    ' Editions 2 and 3 match a case but write nothing more. Only edition 6 writes
                    ' BackupPath, and any other edition value writes only the database path.
                    Case 2
                    Case 3
                    Case 6
                        ' The backup path is the one row edition 6 shows.
                        INIReadWrite.INIWrite(sl_INIPath, "App", "BackupPath", Me.txtBkpPath.Text)
                End Select

                If lg_Edition = 3 Then

                End If

                ' The message tells the user a restart is needed. Application.Exit then closes all
                ' forms, so the new INI values are picked up only on the next start.
                MsgBox("Record Saved !" + vbCrLf + "You need to restart your application before new settings will take effect.", MsgBoxStyle.Information, "EQMS")
                Application.Exit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a one-off test SMS from the SMS tab fields. It refuses to send if any of the four
    ''' settings is empty or still "&lt;&lt;Not Defined&gt;&gt;". It then asks for a mobile number
    ''' and posts the request with a WebClient.
    ''' </summary>
    Private Sub btnTestSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestSMS.Click
        Dim ls_mobileNo As String = String.Empty
        Dim ls_smsURL As String = String.Empty
        Dim ls_smsUserName As String = String.Empty
        Dim ls_smsPassword As String = String.Empty
        Dim ls_smsMessage As String
        Dim ls_smsSenderName As String = String.Empty
        Dim ls_SmsUploadString As String = String.Empty
        Dim wbrequest As New Net.WebClient
        Try
            ls_smsURL = txtUrl.Text
            ls_smsSenderName = txtSenderName.Text
            ls_smsUserName = txtUserName.Text
            ls_smsPassword = txtPassword.Text
            ' Lines are joined with vbCr, a carriage return only, before the message is escaped
            ' into the URL.
            ls_smsMessage = "SMS setting Confirmation" & vbCr & "Powered by EQMS" & vbCr & _
                            "a software product of Vendor Works" & vbCr & "www.vendorworks.example"
            ' The inner Try reports sending problems as "SMS sending failed" with the exception
            ' text. The outer Finally disposes the WebClient on every path.
            Try
                If ls_smsURL = "" Or ls_smsURL = "<<Not Defined>>" Or _
                ls_smsUserName = "" Or ls_smsUserName = "<<Not Defined>>" Or _
                ls_smsPassword = "" Or ls_smsPassword = "<<Not Defined>>" Or _
                ls_smsSenderName = "" Or ls_smsSenderName = "<<Not Defined>>" Then
                    MsgBox("SMS settings are not configured." & vbCrLf & "Please contact your System Administrator or Vendor Works for more details.", MsgBoxStyle.Critical, "EQMS")
                Else
                    ' InputBox returns an empty string when cancelled, so Cancel and a blank entry
                    ' both skip sending without any message.
                    ls_mobileNo = InputBox("Please enter valid mobile number.", "Enter Mobile No.")
                    If Not ls_mobileNo = "" Then
                        ' Every value is passed through Uri.EscapeDataString before it goes into
                        ' the query string. For example, a sender name of "My Shop" becomes
                        ' "My%20Shop", and the vbCr separators in the message become %0D.
                        ls_SmsUploadString = ls_smsURL & "?" & "username=" & Uri.EscapeDataString(ls_smsUserName) & "&" & "password=" & Uri.EscapeDataString(ls_smsPassword) & "&" & _
                            "sendername=" & Uri.EscapeDataString(ls_smsSenderName) & "&" & "mobileno=" & Uri.EscapeDataString(ls_mobileNo) & "&" & "message=" & Uri.EscapeDataString(ls_smsMessage)
                        wbrequest.UploadString(ls_SmsUploadString, "POST")
                        ' Success means only that UploadString returned without throwing; the
                        ' gateway's response text is not examined.
                        MsgBox("SMS sent successfully", MsgBoxStyle.Information, "EQMS")
                    End If
                End If
            Catch ex As Exception
                MsgBox("SMS sending failed." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            wbrequest.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The chosen .ini file replaces the one at sl_INIPath, because FileCopy overwrites the target.
    ''' The form is then refilled from it. When the dialog is cancelled FileName stays empty and
    ''' nothing is copied.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            Dim ObjOpenFileDialog As New OpenFileDialog
            ObjOpenFileDialog.Filter = "Galbetia INIFile (*.ini)|*.ini"
            ObjOpenFileDialog.CheckFileExists = True
            ObjOpenFileDialog.ShowDialog()
            If Not ObjOpenFileDialog.FileName = "" Then
                FileCopy(ObjOpenFileDialog.FileName, sl_INIPath)
                Call wp_ReadINISettings()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current INI file into the chosen folder under its own file name, overwriting any
    ''' file of that name there. The Finally block restores the cursor.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim ls_dlgObj As New FolderBrowserDialog
            ls_dlgObj.ShowDialog()
            If Not ls_dlgObj.SelectedPath = "" Then
                FileCopy(sl_INIPath, ls_dlgObj.SelectedPath & "\" & Path.GetFileName(sl_INIPath))
                MsgBox("File Exported Successfully at " + vbCrLf + ls_dlgObj.SelectedPath & "\" & Path.GetFileName(sl_INIPath), MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Hides this form and opens the SQL settings form modally. Nothing in this method shows this
    ''' form again afterwards.
    ''' </summary>
    Private Sub btnOnlineSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOnlineSettings.Click
        Try
            Me.Hide()
            frmSQLSettings.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Closing first runs frmAdmin_Closing, which clears ObjFrmAdmin, and then the SQL settings
    ''' form opens modeless.
    ''' </summary>
    Private Sub tsmiSTOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSTOS.Click
        Try
            Me.Close()
            frmSQLSettings.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#Region "Function and Procedure"
    ''' <summary>
    ''' Lays out the form for the current edition value and fills the path boxes from the INI
    ''' readers. Every listed case removes the SMS tab, sets the height to 168 and moves the Verify
    ''' and Online buttons onto the row at y=48. Any other edition value leaves the designer layout
    ''' and empty boxes.
    ''' </summary>
    Private Sub wp_ReadINISettings()
        Try
            Select Case lg_Edition
                Case 1
                    'DMS PATH
                    Me.txtDMSPath.Visible = False
                    Me.lblDMS.Visible = False
                    Me.btnChangeDMSPath.Visible = False
                    ' DB path
                    Me.txtDbPath.Visible = True
                    Me.lblDB.Visible = True
                    Me.btnDBPath.Visible = True
                    'Show only the Database tab
                    Me.tabSettings.TabPages.Remove(Me.tabpageSMSSetting)
                    Me.Height = 168
                    Me.btnVerify.Location = New Point(101, 48)
                    Me.btnOnlineSettings.Location = New Point(408, 48)
                    Me.txtBkpPath.Visible = False
                    Me.lblBackupPath.Visible = False
                    Me.btnChangeBackupPath.Visible = False

                    Me.txtBkpPath.Text = wf_ReadIni_BackupPath()
                    Dim ls_dbpath As Object = wf_ReadINI_DBPath()
                    Me.txtDbPath.Text = ls_dbpath
                    'Hide the toolStrip menu options
                    Me.TlStrip.Items(5).Visible = False
                    Me.TlStrip.Items(7).Visible = False

                Case 6
                    'Show only the Database tab
                    Me.txtDMSPath.Visible = False
                    Me.lblDMS.Visible = False
                    Me.btnChangeDMSPath.Visible = False
                    Me.txtDbPath.Visible = False
                    Me.lblDB.Visible = False
                    Me.btnDBPath.Visible = False
                    Me.tabSettings.TabPages.Remove(Me.tabpageSMSSetting)
                    Me.Height = 168
                    Me.btnVerify.Location = New Point(101, 48)
                    Me.btnOnlineSettings.Location = New Point(408, 48)
                    ' Edition 6 hides the database row and moves the backup label, box and button
                    ' up to the first row, which the height of 168 still shows.
                    Me.txtBkpPath.Location = New Point(100, 21)
                    Me.lblBackupPath.Location = New Point(16, 23)
                    Me.btnChangeBackupPath.Location = New Point(513, 19)

                    Me.txtBkpPath.Text = wf_ReadIni_BackupPath()
                    Dim ls_dbpath As Object = wf_ReadINI_DBPath()
                    Me.txtDbPath.Text = ls_dbpath
                    'Hide the toolStrip menu options
                    Me.TlStrip.Items(5).Visible = False
                    Me.TlStrip.Items(7).Visible = False

                Case 2

                    Me.lblBackupPath.Visible = False
                    Me.txtBkpPath.Visible = False
                    Me.btnChangeBackupPath.Visible = False

                    Me.lblDMS.Visible = False
                    Me.txtDMSPath.Visible = False
                    Me.btnChangeDMSPath.Visible = False
                    Me.txtDbPath.Visible = True
                    Me.lblDB.Visible = True
                    Me.btnDBPath.Visible = True
                    ' This location is overwritten a few lines later by (101, 48), which is the
                    ' one that takes effect.
                    Me.btnVerify.Location = New Point(100, 114)
                    'Read INI settings
                    Dim ls_dbpath As Object = wf_ReadINI_DBPath()
                    Me.txtDbPath.Text = ls_dbpath
                    'Show only the Database tab
                    Me.tabSettings.TabPages.Remove(Me.tabpageSMSSetting)
                    Me.Height = 168
                    Me.btnVerify.Location = New Point(101, 48)
                    Me.btnOnlineSettings.Location = New Point(408, 48)
                Case 3
                    'All options
                    Me.txtDMSPath.Visible = True
                    Me.lblDMS.Visible = True
                    Me.btnChangeDMSPath.Visible = True
                    Me.txtDbPath.Visible = True
                    Me.lblDB.Visible = True
                    Me.btnDBPath.Visible = True
                    Me.btnVerify.Location = New Point(100, 114)
                    'Read INI settings
                    Me.txtDMSPath.Text = wf_ReadIni_DMSPath()
                    Me.txtBkpPath.Text = wf_ReadIni_BackupPath()
                    Dim ls_dbpath As Object = wf_ReadINI_DBPath()
                    Me.txtDbPath.Text = ls_dbpath
                    'Show only the Database tab
                    Me.tabSettings.TabPages.Remove(Me.tabpageSMSSetting)
                    Me.txtDMSPath.Visible = False
                    Me.lblDMS.Visible = False
                    Me.btnChangeDMSPath.Visible = False
                    Me.lblBackupPath.Visible = False
                    Me.txtBkpPath.Visible = False
                    Me.btnChangeBackupPath.Visible = False
                    Me.Height = 168
                    Me.btnVerify.Location = New Point(101, 48)
                    Me.btnOnlineSettings.Location = New Point(408, 48)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, its toolstrip and both tab pages, including the
    ''' SMS page even when it has been removed from the tab control.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try

            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor
            Me.tabpageDBSetting.BackColor = gc_BackColor
            Me.tabpageSMSSetting.BackColor = gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True unless the trimmed database path is empty; for example, "   " trims to "" and
    ''' fails. It also sets or clears the error icon beside the box. If an exception occurs after
    ''' the first line, the message box shows and the function returns True.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True
            'Validate path
            If Trim(Me.txtDbPath.Text) = "" Then
                Me.errProvider.SetError(Me.txtDbPath, "Please enter the Database path")
                wf_Isvalid = False
            Else
                ' Passing an empty message to SetError removes any error icon left by an earlier
                ' failed save.
                Me.errProvider.SetError(Me.txtDbPath, "")
            End If

            ' Editions 2 and 3 match here but add no further checks, so only the database path
            ' rule applies.
            Select Case lg_Edition
                Case 2
                Case 3
            End Select

            If Not wf_Isvalid Then
                wf_Isvalid = False
                Exit Function
            Else
                wf_Isvalid = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

#End Region

#Region "IMaster"
    ''' <summary>
    ''' These IMaster members do nothing when called on this form.
    ''' </summary>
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

End Class
