' The form reads a stored backup folder from the settings table, shows it in a property grid for
' editing, saves it back, and tests whether the folder can take files. On load, wp_Fill reads
' sscText1 for sspID 5 into objCB and binds objCB to pgBkpSettings. Save runs wp_Edit, which
' writes objCB.Backup_Path back to that row and to BasCommon.BackupPath. Verify calls
' wp_CreateDirectory, wp_MkNotePadFile and wp_DeleteDirectory in that order, then reads
' wb_FileTestOK, which wp_MkNotePadFile sets, to choose the message.
Imports System.IO

Public Class frmBackupControlPanel : Implements IMaster

#Region "Declaration"
    ''' <summary>
    ''' Filled by wp_Fill; wp_Edit declares a local of the same name, which hides this field there.
    ''' </summary>
    Private ws_BkpPath As String
    ''' <summary>
    ''' Fill and Edit both go through this object, so whatever the user types in the grid reaches
    ''' wp_Edit through Backup_Path.
    ''' </summary>
    Private objCB As New clsBakup
    ''' <summary>
    ''' Reset to False at the start of each file test and set True only when writing and deleting
    ''' the test file raise no exception.
    ''' </summary>
    Private wb_FileTestOK As Boolean
#End Region

#Region "Interface"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid


    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add


    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear


    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete


    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim ws_BkpPath As String
        Dim ws_strSQL As String
        Dim ws_Msg As String

        Try
            ws_BkpPath = objCB.Backup_Path
            ' Single quotes are doubled so the path stays one SQL literal; for example, D:\a'b is
            ' written as D:\a''b.
            ws_strSQL = "UPDATE SystemSettingsChild SET sscText1 = '" & Replace(ws_BkpPath, "'", "''") & "' WHERE sspID = " & 5
            clsDataStore.Access.UpdateStatement(ws_strSQL)
            ws_Msg = "Backup Path saved!"
            ' The shared path changes only after the update returns without an exception, so a
            ' failed save leaves the old value in place.
            BasCommon.BackupPath = ws_BkpPath
            MsgBox(ws_Msg, MsgBoxStyle.Information, "EQMS")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ws_ssqString As String

        Try
            ws_ssqString = "SELECT sscText1 FROM SystemSettingsChild WHERE sspID = " & 5
            ' A NULL column becomes an empty string. IIf evaluates both of its arguments, so the
            ' query runs twice whatever it returns.
            ws_BkpPath = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ws_ssqString)), "", clsDataStore.Access.GetSingleValue(ws_ssqString))
            objCB.Backup_Path = ws_BkpPath
            pgBkpSettings.SelectedObject = objCB

            ObjectForm.gs_Dialog = "Backup"   'backup dialog

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve


    End Sub

#End Region

#Region "Controls"
   
    Private Sub frmBackupControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call wp_Fill()
            pgBkpSettings.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Call wp_Edit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "VerifyBackup"
    Private Sub tsbVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbVerify.Click
        Dim wbGenStatus As Boolean
        Dim wsGenMsg As String


        Try
            ' The test steps report their own errors, so the OK message depends on the folder
            ' existing and the test file being written.
            If (Directory.Exists(objCB.Backup_Path) = True) Then
                ' backup path exists; Create temp directory.
                Call wp_CreateDirectory(objCB.Backup_Path)
                ' create notepad file; verify its entry; delete the file.
                Call wp_MkNotePadFile()
                ' delete temp directory adn file
                Call wp_DeleteDirectory(objCB.Backup_Path)

                ' The flag keeps its False reset if wp_MkNotePadFile hit an exception before the
                ' end.
                wbGenStatus = wb_FileTestOK
                If wbGenStatus Then
                    wsGenMsg = " Backup Path ...  OK " & vbNewLine
                Else
                    wsGenMsg = " Backup Path ...   Not OK" & vbNewLine
                End If
            Else
                ' A folder that does not exist skips the whole file test.
                wbGenStatus = False
                wsGenMsg = " Backup Path ...   Not OK" & vbNewLine
            End If

            If wbGenStatus = True Then
                MsgBox(wsGenMsg, MsgBoxStyle.Information, "EQMS")
            Else
                MsgBox(wsGenMsg, MsgBoxStyle.Critical, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub
    ' create temp directory
    ' verify that directory is created.
    ' if true, 
    '   - create a notepad file
    '   - verify its entry
    '   - delete note pad entry
#End Region

#Region "Close"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Notepad-Creating"
    Private Sub wp_MkNotePadFile()
        Dim wsBkpPath As String
        Dim oWrite As StreamWriter
        Dim wsLine As String

        Try
            wb_FileTestOK = False
            wsBkpPath = objCB.Backup_Path
            ' The test file sits under BkTemp in the backup folder; for example, D:\Bk gives
            ' D:\Bk\BkTemp\EQMS.txt.
            wsLine = wsBkpPath & "\BkTemp\EQMS.txt"
            If wsLine = "" Then Exit Sub
            ' write a T txt file in the temp directory
            oWrite = New StreamWriter(wsLine, True)
            oWrite.WriteLine("EQMS Backup")
            oWrite.Close()
            ' Open the txt file for reading
            Call wp_VerifyNotepadContent()
            ' The file is deleted even if the content check failed, because that check reports
            ' only by message box and throws nothing here.
            File.Delete(wsLine)
            wb_FileTestOK = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try


    End Sub

#End Region

#Region "Notepad-Reading"
    Private Sub wp_VerifyNotepadContent()
        Dim wsTxtPath As String
        Dim oRead As StreamReader
        Dim wsBkpText As String = ""
        Dim sLine As String

        Try
            wsTxtPath = objCB.Backup_Path & "\BkTemp\EQMS.txt"
            oRead = File.OpenText(wsTxtPath)

            sLine = oRead.ReadLine

            ' Only the first line is compared. An empty file yields no line, which does not match.
            If sLine = "EQMS Backup" Then
                oRead.Dispose()
            Else
                oRead.Dispose()
                MsgBox("File not found", MsgBoxStyle.Critical, "EQMS")
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' Runs after both outcomes and after an exception, clearing the reader reference.
            oRead = Nothing
        End Try
    End Sub
#End Region

End Class
