''' <summary>
''' Shows a panel of feature controls (attachment, FTP, backup, SMS, report, settings) whose
''' visibility and layout depend on the global edition and license values, and lets the user switch
''' each feature on or off. On load, wp_Fill copies the global feature flags into fields. Two more
''' flags are read from SystemSettingsChild rows, and each enable menu item's caption and properties
''' item are set from these values. A chain of Select Case blocks then decides visibility, and
''' wp_SetControlEdition repositions whatever is visible; the settings menu reruns wp_Fill and
''' wp_SetControlEdition after its dialog closes. The enable menu items use their own caption,
''' "Enable" or "Disable", as the record of the current state, so captions and stored rows must stay
''' in step.
''' </summary>
Public Class frmControlPanel
    Implements IMaster

#Region "Declaration"

    ''' <summary>
    ''' Snapshots of the global feature flags taken by wp_Fill. The menu handlers below change the
    ''' globals, but they never write back to these fields, so the fields keep the values from the
    ''' last wp_Fill.
    ''' </summary>
    Private wb_FTPEnabled As Boolean
    Private wb_DMSEnabled As Boolean
    Private wb_BackupEnabled As Boolean
    Private wb_LinkEnabled As Boolean
    Private wb_SMSEnabled As Boolean
    ''' <summary>
    ''' Stored states of the attachment and FTP features, read from the sscYesNo1 column on load.
    ''' They are kept apart from the global DMSEnable and FTPEnable flags and only decide the menu
    ''' captions.
    ''' </summary>
    Private wb_DMSProEnable As Boolean
    Private wb_FTPProEnable As Boolean
    ''' <summary>
    ''' Full source path and bare file name of the report picked in tsmiBrowse_Click.
    ''' wp_CopyFlieClientToServer reads both fields instead of taking parameters, so they must be
    ''' set before it runs.
    ''' </summary>
    Private ws_FileFrom As String
    Private ws_FileName As String


#End Region

#Region "Mater Page Functions"
    
    ''' <summary>
    ''' Required by IMaster; with an empty body the function returns the Boolean default, False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function
    
    ''' <summary>
    ''' Add, Clear, Delete and Edit exist only to satisfy IMaster and do nothing on this form.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    
    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    
    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    
    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    
    ''' <summary>
    ''' Copies five global feature flags into the form's fields. For edition value 4 it also shows
    ''' the FTP and attachment controls only when their flag is set. The load handler calls it first
    ''' so later steps read current values, and tsmiSetProp_Click calls it again to reload the flags
    ''' after the settings dialog closes.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try

            wb_DMSEnabled = DMSEnable
            wb_FTPEnabled = FTPEnable
            wb_LinkEnabled = LinkEnable
            wb_BackupEnabled = BackupEnable
            wb_SMSEnabled = SMSEnable
            ' Only edition value 4 gets visibility here; other editions are handled by the load
            ' handler's Select Case blocks.
            If lg_Edition = 4 Then
                If wb_FTPEnabled = True Then pbFTP.Visible = True Else pbFTP.Visible = False
                If wb_DMSEnabled = True Then pbAttachment.Visible = True Else pbAttachment.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

#Region "Form Functions"

    Private Sub frmControlPanel_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Releases the shared ObjFrmControlPanel reference to this form once it has closed.
            ObjFrmControlPanel = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub frmControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Must run before the blocks below, which read wb_FTPEnabled, wb_DMSEnabled,
            ' wb_BackupEnabled and wb_SMSEnabled.
            wp_Fill()
            Dim ls_Sql As String

            '---------- For Document Management System ------------------------

            ls_Sql = "SELECT sscYesNo1 FROM SystemSettingsChild WHERE sspID = " & eSystemSettingsParent.Attachment & ""
            ' A NULL sscYesNo1 counts as disabled; otherwise the stored value is converted to
            ' Boolean on assignment.
            wb_DMSProEnable = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)), False, clsDataStore.Access.GetSingleValue(ls_Sql))

            ' The caption names the action the next click will take, so "Disable" means the
            ' feature is currently on. The properties item can be used only while the feature is
            ' on.
            If wb_DMSProEnable = True Then
                tsmiEnable.Text = "Disable"
                tsmiProperties.Enabled = True
            Else
                tsmiEnable.Text = "Enable"
                tsmiProperties.Enabled = False
            End If
            ' Same reading for the AttachmentS row, which drives the FTP menu items rather than
            ' the attachment ones.
            ls_Sql = "SELECT sscYesNo1 FROM SystemSettingsChild WHERE sspID = " & eSystemSettingsParent.AttachmentS & ""
            wb_FTPProEnable = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Sql)), False, clsDataStore.Access.GetSingleValue(ls_Sql))
            If wb_FTPProEnable = True Then
                tsmiFTPEnable.Text = "Disable"
                tsmiFTPProperty.Enabled = True
            Else
                tsmiFTPEnable.Text = "Enable"
                tsmiFTPProperty.Enabled = False
            End If
            '----------- Backup ------------------------------------
            If wb_BackupEnabled = True Then
                ' Backup here, and SMS below, take their captions from the global flags copied in
                ' wp_Fill, not from a database query.
                tsmiBkEnable.Text = "Disable"
                tsmiBkProperties.Enabled = True
            Else
                tsmiBkEnable.Text = "Enable"
                tsmiBkProperties.Enabled = False
            End If

            '-----------------SMS------------------------------------
            If wb_SMSEnabled = True Then
                tsmiSMSEnable.Text = "Disable"
                tsmiSMSProperties.Enabled = True
            Else
                tsmiSMSEnable.Text = "Enable"
                tsmiSMSProperties.Enabled = False
            End If

            '----------------------------------------------------------

            Select Case lg_Edition
                ' Each edition not listed in a case keeps the visibility already set by the
                ' designer or by wp_Fill. A control a case does not name also keeps its earlier
                ' state.
                Case elgEdition.Free, elgEdition.Maintenance,
                     elgEdition.FTP
                    pbAttachment.Visible = False
                    pbFTP.Visible = False
                Case elgEdition.Small, elgEdition.Medium,
                     elgEdition.MaintenancePlus
                    pbFTP.Visible = False
                    pbReport.Visible = True
                    pbSettings.Visible = True
                Case elgEdition.Large
                    pbSettings.Visible = True
                    pbReport.Visible = True
                    If wb_FTPEnabled = True Then pbFTP.Visible = True Else pbFTP.Visible = False
                    If wb_DMSEnabled = True Then pbAttachment.Visible = True Else pbAttachment.Visible = False

            End Select


            ' SMS is shown only in these four editions; every other edition hides it.
            Select Case lg_Edition
                Case elgEdition.Small,
                     elgEdition.Medium,
                     elgEdition.Large,
                     elgEdition.MaintenancePlus
                    pbSMS.Visible = True
                Case Else
                    pbSMS.Visible = False
            End Select

            ' Backup is only ever made visible here, never hidden, so in any other edition it
            ' keeps the visibility it already had.
            Select Case lg_Edition
                Case elgEdition.Small,
                     elgEdition.Medium,
                     elgEdition.Large,
                     elgEdition.Maintenance
                    pbBackup.Visible = True
            End Select

            ' Applied after the blocks above, so the FTP edition always ends with attachment and
            ' settings hidden.
            If lg_Edition = elgEdition.FTP Then
                pbAttachment.Visible = False
                pbSettings.Visible = False
            End If
            ' Layout comes last because wp_SetControlEdition places controls according to their
            ' final Visible values.
            wp_SetControlEdition()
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
    ''' Turns the attachment feature on or off through the SystemSettingsChild row for Attachment.
    ''' When no row exists, it inserts one set to true and treats the click as enabling. Otherwise
    ''' it writes the opposite of the state the caption shows. It does not change the global
    ''' DMSEnable, unlike the FTP, backup and SMS handlers, which update their globals.
    ''' </summary>
    Private Sub tsmiEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiEnable.Click
        Try
            Dim lb_Enabled As Boolean
            Dim ll_Temp As Long
            Dim ls_Sql As String

            ls_Sql = "SELECT COUNT(sspID) FROM SystemSettingsChild  WHERE sspID = " & eSystemSettingsParent.Attachment

            ' The returned count is converted to Long; 0 means the Attachment row does not exist
            ' yet.
            ll_Temp = clsDataStore.Access.GetSingleValue(ls_Sql)
            If ll_Temp = 0 Then
                ls_Sql = "INSERT INTO SystemSettingsChild(sspID,sscYesNo1) " _
                    & " VALUES(" & eSystemSettingsParent.Attachment & "," _
                            & ClsValueParser.BooleanValue(True) & ")"
                clsDataStore.Access.InsertStatement(ls_Sql)
                tsmiProperties.Enabled = True
                tsmiEnable.Text = "Disable"
            Else
                ' If the caption is neither "Enable" nor "Disable", nothing is written and the
                ' caption stays as it is.
                If tsmiEnable.Text = "Enable" Then
                    lb_Enabled = True
                    ls_Sql = "UPDATE SystemSettingsChild " _
                           & " SET sscYesNo1 = " & ClsValueParser.BooleanValue(lb_Enabled) & "" _
                           & " WHERE sspID = " & eSystemSettingsParent.Attachment
                    clsDataStore.Access.UpdateStatement(ls_Sql)
                    tsmiProperties.Enabled = True
                    tsmiEnable.Text = "Disable"
                ElseIf tsmiEnable.Text = "Disable" Then
                    lb_Enabled = False
                    ls_Sql = "UPDATE SystemSettingsChild " _
                           & " SET sscYesNo1 = " & ClsValueParser.BooleanValue(lb_Enabled) & "" _
                           & " WHERE sspID = " & eSystemSettingsParent.Attachment
                    clsDataStore.Access.UpdateStatement(ls_Sql)
                    tsmiProperties.Enabled = False
                    tsmiEnable.Text = "Enable"
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the attachment properties dialog modally and disposes it after it closes; this form is
    ''' not refreshed afterwards.
    ''' </summary>
    Private Sub tsmiProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiProperties.Click
        Try
            Dim ofrmDms As New frmDMSControlPanel
            ofrmDms.ShowDialog()
            ofrmDms.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same insert-or-toggle logic as the Attachment menu, but on the AttachmentS row. The toggle
    ''' also sets the global FTPEnable.
    ''' </summary>
    Private Sub tsmiFTPEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFTPEnable.Click
        Try
            Dim lb_Enabled As Boolean
            Dim ll_Temp As Long
            Dim ls_Sql As String

            ls_Sql = "SELECT COUNT(sspID) FROM SystemSettingsChild  WHERE sspID = " & eSystemSettingsParent.AttachmentS

            ll_Temp = clsDataStore.Access.GetSingleValue(ls_Sql)
            ' Inserting a missing row enables FTP in the database but leaves the global FTPEnable
            ' unchanged; only the two update branches set it.
            If ll_Temp = 0 Then
                ls_Sql = "INSERT INTO SystemSettingsChild(sspID,sscYesNo1) " _
                    & " VALUES(" & eSystemSettingsParent.AttachmentS & "," _
                            & ClsValueParser.BooleanValue(True) & ")"
                clsDataStore.Access.InsertStatement(ls_Sql)
                tsmiFTPProperty.Enabled = True
                tsmiFTPEnable.Text = "Disable"
            Else
                If tsmiFTPEnable.Text = "Enable" Then
                    lb_Enabled = True
                    ls_Sql = "UPDATE SystemSettingsChild " _
                           & " SET sscYesNo1 = " & ClsValueParser.BooleanValue(lb_Enabled) & "" _
                           & " WHERE sspID = " & eSystemSettingsParent.AttachmentS
                    clsDataStore.Access.UpdateStatement(ls_Sql)
                    tsmiFTPProperty.Enabled = True
                    tsmiFTPEnable.Text = "Disable"
                    FTPEnable = True
                ElseIf tsmiFTPEnable.Text = "Disable" Then
                    lb_Enabled = False
                    ls_Sql = "UPDATE SystemSettingsChild " _
                           & " SET sscYesNo1 = " & ClsValueParser.BooleanValue(lb_Enabled) & "" _
                           & " WHERE sspID = " & eSystemSettingsParent.AttachmentS
                    clsDataStore.Access.UpdateStatement(ls_Sql)
                    tsmiFTPProperty.Enabled = False
                    tsmiFTPEnable.Text = "Enable"
                    FTPEnable = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmiFTPProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFTPProperty.Click
        Try
            Dim ofrmFTPControlPanel As New frmFTPControlPanel
            ofrmFTPControlPanel.ShowDialog()
            ofrmFTPControlPanel.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the Backup row according to the caption and copies the new state into the global
    ''' BackupEnable. It only issues an UPDATE, so the stored value changes only if a Backup row
    ''' already exists. The caption and the global flip in either case.
    ''' </summary>
    Private Sub tsmiBkEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBkEnable.Click
        Try
            Dim lb_Enabled As Boolean
            Dim ls_Sql As String

            If tsmiBkEnable.Text = "Enable" Then
                lb_Enabled = True
                ls_Sql = "UPDATE SystemSettingsChild " _
                       & " SET sscYesNo1 = " & ClsValueParser.BooleanValue(lb_Enabled) & "" _
                       & " WHERE sspID = " & eSystemSettingsParent.Backup
                clsDataStore.Access.UpdateStatement(ls_Sql)
                tsmiBkProperties.Enabled = True
                tsmiBkEnable.Text = "Disable"
                ' wb_BackupEnabled is not touched, so this form's field keeps the value from the
                ' last wp_Fill.
                BackupEnable = lb_Enabled
            ElseIf tsmiBkEnable.Text = "Disable" Then
                lb_Enabled = False
                ls_Sql = "UPDATE SystemSettingsChild " _
                       & " SET sscYesNo1 = " & ClsValueParser.BooleanValue(lb_Enabled) & "" _
                       & " WHERE sspID = " & eSystemSettingsParent.Backup
                clsDataStore.Access.UpdateStatement(ls_Sql)
                tsmiBkProperties.Enabled = False
                tsmiBkEnable.Text = "Enable"
                BackupEnable = lb_Enabled
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub tsmiBkProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBkProperties.Click
        Try
            Dim ofrmBackupControlPanel As New frmBackupControlPanel
            ofrmBackupControlPanel.ShowDialog()
            ofrmBackupControlPanel.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same caption-driven UPDATE for the SMS row, mirrored into the global SMSEnable; no row is
    ''' inserted when it is missing.
    ''' </summary>
    Private Sub tsmiSMSEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSMSEnable.Click
        Try
            Dim lb_Enabled As Boolean
            Dim ls_Sql As String

            If tsmiSMSEnable.Text = "Enable" Then
                lb_Enabled = True
                ls_Sql = "UPDATE SystemSettingsChild " _
                       & " SET sscYesNo1 = " & ClsValueParser.BooleanValue(lb_Enabled) & "" _
                       & " WHERE sspID = " & eSystemSettingsParent.SMS
                clsDataStore.Access.UpdateStatement(ls_Sql)
                tsmiSMSProperties.Enabled = True
                tsmiSMSEnable.Text = "Disable"
                SMSEnable = lb_Enabled
            ElseIf tsmiSMSEnable.Text = "Disable" Then
                lb_Enabled = False
                ls_Sql = "UPDATE SystemSettingsChild " _
                       & " SET sscYesNo1 = " & ClsValueParser.BooleanValue(lb_Enabled) & "" _
                       & " WHERE sspID = " & eSystemSettingsParent.SMS
                clsDataStore.Access.UpdateStatement(ls_Sql)
                tsmiSMSProperties.Enabled = False
                tsmiSMSEnable.Text = "Enable"
                SMSEnable = lb_Enabled
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsmiSMSProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSMSProperties.Click
        Try
            Dim ofrmSMSCP As New frmSMSControlPanel
            ofrmSMSCP.ShowDialog()
            ofrmSMSCP.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' After the settings dialog closes, wp_Fill reloads the flags and wp_SetControlEdition lays
    ''' out the controls again. The load handler's visibility blocks are not rerun, so only the
    ''' visibility set in wp_Fill and in the layout routine is refreshed.
    ''' </summary>
    Private Sub tsmiSetProp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSetProp.Click
        Try
            Dim ofrmSettings As New frmSettings
            ofrmSettings.ShowDialog()
            ofrmSettings.Dispose()
            wp_Fill()
            wp_SetControlEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Lets the user pick a report file and copies it into the RPT folder under the application
    ''' path. Errors are caught by the inner handlers, so the wait cursor is still restored
    ''' afterwards. If the dialog is cancelled, FileName stays empty and nothing is copied.
    ''' </summary>
    Private Sub tsmiBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiBrowse.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Try
                Try
                    Dim ofdRPTFile As New OpenFileDialog
                    ' The pattern lists any extension that starts with RPT; the copy routine then
                    ' accepts only two exact file names.
                    ofdRPTFile.Filter = "RPT files(*.RPT*)|*.RPT*"
                    ofdRPTFile.ShowDialog()
                    If ofdRPTFile.FileName <> "" Then
                        ws_FileFrom = ofdRPTFile.FileName.ToString
                        ws_FileName = System.IO.Path.GetFileName(ofdRPTFile.FileName.ToString)
                        ' Both fields are set just before this call because the copy routine reads
                        ' them rather than taking them as arguments.
                        wp_CopyFlieClientToServer(sl_ApplicationPath & "\RPT")
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
                End Try
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "User defined function"

    ''' <summary>
    ''' Applies the shared background colour gc_BackColor to the form and its tool strip.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.tsControlPanel.BackColor = gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Places the visible feature controls in one row at y = 121, starting at x = 185 or 186 and
    ''' stepping by about 140, so no gap appears where a hidden control would be. Edition value 4
    ''' picks a layout from which of FTP, attachment and backup are visible. Values 3 and 7 also set
    ''' attachment visibility from DMSEnable; 1, 6 and 2 only move backup, plus report for 2. With
    ''' license type 3, editions 3, 4 and 7 are then laid out again.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case 4
                    ' Example: FTP hidden, attachment and backup shown gives attachment 185,
                    ' backup 325, SMS 465 and report 605.
                    If pbFTP.Visible = False And pbAttachment.Visible = True And pbBackup.Visible = True Then
                        pbAttachment.Location = New Point(185, 121)
                        pbBackup.Location = New Point(325, 121)
                        pbSMS.Location = New Point(465, 121)
                        pbReport.Location = New Point(605, 121)
                    ElseIf pbFTP.Visible = False And pbAttachment.Visible = False And pbBackup.Visible = True Then
                        pbBackup.Location = New Point(185, 121)
                        pbSMS.Location = New Point(325, 121)
                        pbReport.Location = New Point(465, 121)
                    ElseIf pbFTP.Visible = False And pbAttachment.Visible = False And pbBackup.Visible = True Then
                        pbBackup.Location = New Point(185, 121)
                        pbSMS.Location = New Point(325, 121)
                        pbReport.Location = New Point(465, 121)
                    ElseIf pbAttachment.Visible = False And pbFTP.Visible = True And pbBackup.Visible = True Then

                        pbFTP.Location = New Point(185, 121)
                        pbBackup.Location = New Point(325, 121)
                        pbSMS.Location = New Point(465, 121)
                        pbReport.Location = New Point(605, 121)
                    ElseIf pbFTP.Visible = False And pbAttachment.Visible = True And pbBackup.Visible = False Then
                        pbAttachment.Location = New Point(185, 121)
                        pbSMS.Location = New Point(325, 121)
                        pbReport.Location = New Point(465, 121)

                    ElseIf pbFTP.Visible = False And pbBackup.Visible = False And pbAttachment.Visible = True Then
                        pbAttachment.Location = New Point(185, 121)
                        pbSMS.Location = New Point(325, 121)
                        pbReport.Location = New Point(465, 121)

                    ElseIf pbAttachment.Visible = True And pbBackup.Visible = True And pbFTP.Visible = False Then
                        pbAttachment.Location = New Point(185, 121)
                        pbBackup.Location = New Point(325, 121)
                        pbSMS.Location = New Point(465, 121)
                        pbReport.Location = New Point(605, 121)
                    ElseIf pbFTP.Visible = True And pbAttachment.Visible = True And pbBackup.Visible = True Then
                        pbFTP.Location = New Point(185, 121)
                        pbAttachment.Location = New Point(325, 121)
                        pbBackup.Location = New Point(465, 121)
                        pbSMS.Location = New Point(605, 121)
                        pbReport.Location = New Point(737, 121)
                    ElseIf pbFTP.Visible = False And pbAttachment.Visible = False And pbBackup.Visible = False Then
                        ' None of the three is visible, so nothing moves and SMS and report keep
                        ' their current positions.
                        Exit Select
                    ElseIf pbFTP.Visible = True And pbAttachment.Visible = False And pbBackup.Visible = False Then
                        pbFTP.Location = New Point(185, 121)
                        pbSMS.Location = New Point(325, 121)
                        pbReport.Location = New Point(465, 121)
                    Else
                        ' Only the case of FTP and attachment shown with backup hidden gets here.
                        ' It uses the five-slot layout, so the hidden backup's slot at 465 is left
                        ' empty.
                        pbFTP.Location = New Point(185, 121)
                        pbAttachment.Location = New Point(325, 121)
                        pbBackup.Location = New Point(465, 121)
                        pbSMS.Location = New Point(605, 121)
                        pbReport.Location = New Point(737, 121)
                    End If
                Case 1, 6
                    pbBackup.Location = New Point(45, 121)
                Case 3, 7
                    ' These editions read the global DMSEnable directly, not the wb_DMSEnabled
                    ' snapshot, and set attachment visibility here rather than in the load
                    ' handler.
                    If DMSEnable = True Then
                        pbAttachment.Visible = True
                        pbAttachment.Location = New Point(186, 121)
                        pbBackup.Location = New Point(329, 121)
                        pbSMS.Location = New Point(465, 121)
                        pbReport.Location = New Point(605, 121)
                    Else
                        pbAttachment.Visible = False
                        pbBackup.Location = New Point(186, 121)
                        pbSMS.Location = New Point(329, 121)
                        pbReport.Location = New Point(465, 121)
                    End If
                Case 2
                    pbBackup.Location = New Point(45, 121)
                    pbReport.Location = New Point(186, 121)
            End Select

            ' Runs after the edition layout and overrides it for editions 3, 4 and 7. Attachment
            ' is always hidden, and settings moves to x = 45, so the row starts further left.
            If lg_LicenseType = 3 Then

                Select Case lg_Edition
                    Case 3, 4, 7

                        If wb_FTPEnabled = True Then pbFTP.Visible = True Else pbFTP.Visible = False
                        pbAttachment.Visible = False
                        If pbFTP.Visible = False Then
                            pbSettings.Location = New Point(45, 121)
                            pbBackup.Location = New Point(186, 121)
                            pbSMS.Location = New Point(329, 121)
                            pbReport.Location = New Point(465, 121)
                        Else
                            pbSettings.Location = New Point(45, 121)
                            pbFTP.Location = New Point(186, 121)
                            pbBackup.Location = New Point(329, 121)
                            pbSMS.Location = New Point(465, 121)
                            pbReport.Location = New Point(605, 121)
                        End If
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Accepts only one fixed template name. It wants Quotation_SQL.rpt when the license type is 3
    ''' or the edition is 4 or 7, and Quotation_Access.rpt otherwise. A matching file is copied only
    ''' over an existing template of the same name in FilePath; if there is none, nothing happens
    ''' and no message is shown.
    ''' </summary>
    Private Sub wp_CopyFlieClientToServer(ByVal FilePath As String)

        Try

            If lg_LicenseType = 3 _
                    Or lg_Edition = 4 _
                    Or lg_Edition = 7 Then


                If ws_FileName = "Quotation_SQL.rpt" Then


                    ' The old file is overwritten by the copy. If the copy fails, the error
                    ' is shown and the existing template in FilePath is kept.
                    If System.IO.File.Exists(FilePath & "\Quotation_SQL.rpt") = True Then
                        System.IO.File.Copy(ws_FileFrom, FilePath & "\Quotation_SQL.rpt", True)
                        MsgBox("Report replaced successfully", MsgBoxStyle.Information, "EQMS")
                    End If
                Else
                    MsgBox("Invalid report file", MsgBoxStyle.Critical, "EQMS")
                End If
            Else


                ' Same exact-name check, overwrite and messages for the other template.
                If ws_FileName = "Quotation_Access.rpt" Then
                    If System.IO.File.Exists(FilePath & "\Quotation_Access.rpt") = True Then

                        System.IO.File.Copy(ws_FileFrom, FilePath & "\Quotation_Access.rpt", True)
                        MsgBox("Report replaced successfully", MsgBoxStyle.Information, "EQMS")
                    End If
                Else
                    MsgBox("Invalid report file", MsgBoxStyle.Critical, "EQMS")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Clicking the report control itself does nothing.
    ''' </summary>
    Private Sub pbReport_Click(sender As System.Object, e As System.EventArgs) Handles pbReport.Click

    End Sub

 
    ''' <summary>
    ''' The report context menu opens without any change to its items.
    ''' </summary>
    Private Sub cmsReport_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles cmsReport.Opening

    End Sub

   
End Class
