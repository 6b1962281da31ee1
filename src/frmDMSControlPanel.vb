''' <summary>
''' Form for viewing, saving and testing the document storage path kept in the SystemSettingsChild
''' row for EQMS.enumSystemSettingParent.DMSPath. On load, wp_Fill reads sscText1 into objCB and
''' binds objCB to the pgDMSSettings grid, so user edits land in objCB.DMS_Path. Save (wp_Edit) and
''' Verify both read objCB.DMS_Path and never ws_DMSPath. Verify runs a fixed chain of file steps,
''' and wb_FileTestOK carries the write result back to it.
''' </summary>
Public Class frmDMSControlPanel : Implements EQMS.IMaster
    ''' <summary>
    ''' Holds the value as read at load, and it is not updated by grid edits.
    ''' </summary>
    Dim ws_DMSPath As String
    ''' <summary>
    ''' Instance shown in the property grid; it is the single source of the path for saving and for
    ''' every verify step.
    ''' </summary>
    Dim objCB As New EQMS.Customer
    ''' <summary>
    ''' Set False at the start of wp_MkNotePadFile and True only after the test line is written;
    ''' tsbVerify_Click reads it.
    ''' </summary>
    Dim wb_FileTestOK As Boolean

    Private Function wf_Isvalid() As Boolean Implements EQMS.IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements EQMS.IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements EQMS.IMaster.wp_Clear

    End Sub


    Private Sub wp_Delete() Implements EQMS.IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements EQMS.IMaster.wp_Edit
        Try
            'Initialization
            Dim ls_DMSPath As String
            Dim ls_SQL As String

            ' Single quotes are doubled so the path stays inside the SQL literal, e.g. a folder
            ' named it's is sent as 'it''s'.
            ls_DMSPath = objCB.DMS_Path
            'Save Table 
            ls_SQL = "UPDATE SystemSettingsChild SET sscText1 = '" & Replace(ls_DMSPath, "'", "''") & "'" & _
                        " WHERE sspID = " & EQMS.enumSystemSettingParent.DMSPath

            EQMS.clsDataStore.Access.UpdateStatement(ls_SQL)
            ' The shared DMSPath is updated only after UpdateStatement returns; if the UPDATE
            ' throws, Catch skips this line and the old shared value stays.
            EQMS.BasCommon.DMSPath = ls_DMSPath
            MsgBox("DMS settings saved!", MsgBoxStyle.Information, "EQMS")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Fill() Implements EQMS.IMaster.wp_Fill
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT sscText1 FROM SystemSettingsChild WHERE sspID = " & EQMS.enumSystemSettingParent.DMSPath

            ' A database null becomes an empty string, so DMS_Path never receives DBNull.
            ws_DMSPath = IIf(IsDBNull(EQMS.clsDataStore.Access.GetSingleValue(ls_SQL)), "", EQMS.clsDataStore.Access.GetSingleValue(ls_SQL))

            'DMS Path
            objCB.DMS_Path = ws_DMSPath

            ' Bound after DMS_Path is set, so the grid opens showing the loaded value.
            Me.pgDMSSettings.SelectedObject = objCB
            EQMS.ObjectForm.gs_Dialog = "DMS"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements EQMS.IMaster.wp_Retrieve

    End Sub

    Private Sub frmDMSControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'Call Fill Procedure
            wp_Fill()

            ' wp_Fill catches its own errors, so the grid is still made visible after a failed
            ' read, showing whatever objCB holds.
            pgDMSSettings.Visible = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Edit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub tsbVerify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbVerify.Click
        Dim lb_Verification As Boolean
        Dim ls_Details As String
        ls_Details = ""
        Try
            ' Verification looks for the EQMS_DMS subfolder under the configured path, not the
            ' path itself. The rights check reports its own failures; the OK result also needs
            ' the test file to be written.
            If System.IO.Directory.Exists(objCB.DMS_Path & "\EQMS_DMS") = True Then
                'check folder write permissions
                Call wp_RightsVerify()
                ' Only the write step sets this flag, so a failed read-back or delete still shows
                ' "OK".
                lb_Verification = wb_FileTestOK
                If lb_Verification Then
                    ls_Details &= " DMS Path ...  OK " & vbCrLf
                Else
                    ls_Details &= " DMS Path ...   Not OK" & vbCrLf
                End If
            Else
                ' Without the EQMS_DMS folder no file test is attempted.
                lb_Verification = False
                ls_Details &= " DMS Path ...   Not OK" & vbCrLf
            End If
            ' The message icon reflects the overall result: Information for OK, Critical
            ' otherwise.
            If lb_Verification = True Then
                MsgBox(ls_Details, MsgBoxStyle.Information, "EQMS")
            Else
                MsgBox(ls_Details, MsgBoxStyle.Critical, "EQMS")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_MkNotePadFile()
        Try
            wb_FileTestOK = False
            Dim ls_DMSPath As String = objCB.DMS_Path
            Dim sw As System.IO.StreamWriter
            Dim ls_FilePath As String
            Dim tmpFile As String
            ' For example, a DMS_Path of D:\Docs gives D:\Docs\EQMS_DMS\DMSTemp\EQMS.txt.
            tmpFile = ls_DMSPath & "\EQMS_DMS\DMSTemp\EQMS.txt"
            ls_FilePath = tmpFile
            If ls_FilePath = "" Then Exit Sub
            ' True opens in append mode, so a file left by an earlier run is extended rather than
            ' replaced.
            sw = New System.IO.StreamWriter(ls_FilePath, True)
            Using sw
                sw.WriteLine("EQMS DMS")
            End Using
            ' Reached only if opening and writing did not throw.
            wb_FileTestOK = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the file must exist before it is read, and it must be read before it is
    ''' deleted. wp_MkNotePadFile, wp_VerifyNotepadContent and wp_DelNotePadFile each catch and
    ''' report their own errors, so after a failed write the read and delete are still tried.
    ''' </summary>
    Private Sub wp_RightsVerify()
        Try
            'check folder write permissions
            Call wp_CreateDirectory(objCB.DMS_Path)

            'create notepad file
            Call wp_MkNotePadFile()

            'verify contents
            Call wp_VerifyNotepadContent()

            'delete the notepad file
            Call wp_DelNotePadFile()

            'delete temp dir
            Call wp_DeleteDirectory(objCB.DMS_Path)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_VerifyNotepadContent()
        Dim sr As System.IO.StreamReader
        Dim ls_Value As String = ""
        Try
            Dim ls_DMSPath As String = objCB.DMS_Path
            Dim ls_FilePath As String
            Dim tmpFile As String
            tmpFile = ls_DMSPath & "\EQMS_DMS\DMSTemp\EQMS.txt"
            ls_FilePath = tmpFile
            sr = System.IO.File.OpenText(ls_FilePath)

            ls_Value = sr.ReadLine

            ' Only the first line is compared; with append mode it stays "EQMS DMS" even if
            ' earlier runs added more lines. An empty file gives Nothing and fails the check.
            If ls_Value = "EQMS DMS" Then
                sr.Dispose()
                Exit Sub
            Else
                sr.Dispose()
                MsgBox("File not found", MsgBoxStyle.Critical, "EQMS")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' This runs after the explicit Dispose calls as well, and a second Dispose on a
            ' StreamReader does nothing. If OpenText threw, sr is Nothing and is skipped.
            If sr IsNot Nothing Then sr.Dispose()
            sr = Nothing
        End Try
    End Sub

    Private Sub wp_DelNotePadFile()
        Try
            Dim ls_DMSPath As String = objCB.DMS_Path
            Dim ls_FilePath As String
            Dim tmpFile As String
            tmpFile = ls_DMSPath & "\EQMS_DMS\DMSTemp\EQMS.txt"
            ls_FilePath = tmpFile
            ' File.Delete does not throw when the file is already absent.
            System.IO.File.Delete(ls_FilePath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
