Imports System.IO
Imports System.Net
Imports System.Drawing.Image
Imports Microsoft.Office.Interop

''' <summary>
''' Attaches one file to an enquiry follow-up. In DMS mode it copies the file into a folder and
''' inserts an EnquiryAttachment row; in FTP mode it uploads the file and inserts an EnquiryFTP row.
''' The caller must set StaticID, dt_FollowUpEnqAttachment and IsFTP before the form loads.
''' </summary>
Public Class frmFollowupAttacment
    Implements ITransaction
    ''' <summary>
    ''' Enquiry ID set through StaticID. Save uses it as enqID in the INSERT and as the last folder
    ''' name in both the DMS path and the FTP path.
    ''' </summary>
    Private wl_enqId As Long
    ''' <summary>
    ''' Caller-supplied attachment table that Save adds its new row to. It needs an IsDeleted
    ''' column, plus eaID/eaFileName/eaDate/eaType_UsrcID/eaRemarks in DMS mode or the ef-prefixed
    ''' equivalents in FTP mode.
    ''' </summary>
    Private dt_FollowUpAttachment As DataTable
    ''' <summary>
    ''' Full source path of the row being saved. It is set in the Save loop just before wp_DMS or
    ''' the upload, because wp_CopyFlieClientToServer takes no path argument and reads it from here.
    ''' </summary>
    Dim ls_FileFrom As String
    ''' <summary>
    ''' Captures BasCommon.FTPEnable at load, and only when wb_IsFTP is True. Save reads
    ''' BasCommon.FTPEnable again at save time rather than this field.
    ''' </summary>
    Dim lb_FTP_Unable As Boolean
    ''' <summary>
    ''' Selects the storage mode for Load and Save. It must be set before Load runs, since Load
    ''' reads it to decide whether to capture the FTP setting.
    ''' </summary>
    Private wb_IsFTP As Boolean

#Region "Properties"
    Public Property StaticID() As Long
        Get
            Return wl_enqId
        End Get
        Set(ByVal value As Long)
            wl_enqId = value
        End Set
    End Property
    Public Property dt_FollowUpEnqAttachment() As DataTable
        Get
            Return dt_FollowUpAttachment
        End Get
        Set(ByVal value As DataTable)
            dt_FollowUpAttachment = value
        End Set
    End Property
    Public Property IsFTP() As Boolean
        Get
            Return wb_IsFTP
        End Get
        Set(ByVal value As Boolean)
            wb_IsFTP = value
        End Set
    End Property
#End Region

#Region "Functions"
    ''' <summary>
    ''' Only the file name is required, and only after trimming, so a name of spaces fails. No
    ''' attachment type is needed, because Save stores 0 when none is chosen. On failure it marks
    ''' the textbox and moves focus there.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            If Trim(txtFileName.Text) = "" Then
                wf_Isvalid = False
                errProvider.SetError(txtFileName, "Please Browse FileName To Attach.")
                txtFileName.Focus()
            Else
                errProvider.SetError(txtFileName, "")
            End If
            If wf_Isvalid = False Then
                Exit Function
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
#End Region

#Region "Procedures"
#Region "Procedure Not In Use"
    ''' <summary>
    ''' Empty bodies that exist only to satisfy ITransaction; this form saves through btnSave_Click
    ''' instead.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub
    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
#End Region

    ''' <summary>
    ''' Lists the active child parameters under the AttachmentType parent, sorted by name. It runs
    ''' on load and again from the refresh button, so types added in frmParameter can be picked up.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Dim ls_Sql As String
            ls_Sql = " SELECT usrcID,usrcName FROM usrChild WHERE usrpID =" & modLogin.eUsrParent.AttachmentType & _
                     "" & _
                     " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                     " ORDER BY usrcName"

            cboAttachmentType.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            cboAttachmentType.DisplayMember = "usrcName"
            cboAttachmentType.ValueMember = "usrcID"
            ' Selecting the first item and then -1 leaves the list filled but with nothing chosen.
            ' SelectedValue is then Nothing, and Save stores type 0 unless the user picks one.
            If cboAttachmentType.Items.Count > 0 Then
                cboAttachmentType.SelectedIndex = 0
                cboAttachmentType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Events"
#Region "Form Level Events"
    ''' <summary>
    ''' Order matters here: the rights check sets the add-type button, the combo is filled, and only
    ''' then is the FTP setting read. The Finally block restores the cursor even if one of these
    ''' steps fails.
    ''' </summary>
    Private Sub frmFollowupAttacment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Cursor = Cursors.WaitCursor
            Me.wp_CheckRightsOnLoad()
            wp_Fill()

            If wb_IsFTP Then
                lb_FTP_Unable = BasCommon.FTPEnable
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub
    ''' <summary>
    ''' Clears the enquiry ID and the shared ObjectForm slot. This follows the same
    ''' IsNothing-then-New pattern that btnAddLinkType_Click applies to ObjFrmParameter.
    ''' </summary>
    Private Sub frmFollowupAttacment_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_enqId = Nothing
            ObjectForm.ObjFrmFollowupAttachment = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Control Events"
    ''' <summary>
    ''' The dialog result is not checked, but a cancelled new dialog leaves FileName empty. In that
    ''' case the current text is kept.
    ''' </summary>
    Private Sub btnOpenDialogBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim oFile As New OpenFileDialog
            oFile.Filter = "All files(*.*)|*.*"
            oFile.ShowDialog()
            If oFile.FileName <> "" Then
                txtFileName.Text = oFile.FileName.ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Clears the error marker as soon as the user commits a type choice.
    ''' </summary>
    Private Sub cboAttachmentType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAttachmentType.SelectionChangeCommitted
        Try
            errProvider.SetError(cboAttachmentType, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Any edit to the path, typed or browsed, removes the "Please Browse" marker set by
    ''' wf_Isvalid.
    ''' </summary>
    Private Sub txtFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileName.TextChanged
        Try
            errProvider.SetError(txtFileName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' After confirmation this form is closed and anything entered is lost. The shared frmParameter
    ''' is then opened, or focused if already open, and preset to the AttachmentType parent so a new
    ''' type can be entered straight away.
    ''' </summary>
    Private Sub btnAddLinkType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLinkType.Click
        Try
            ' The statements after Me.Close still run, because Close does not end this handler.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()
                If IsNothing(ObjectForm.ObjFrmParameter) Then
                    ObjectForm.ObjFrmParameter = New frmParameter
                    ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                    ObjectForm.ObjFrmParameter.Show()
                    ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.AttachmentType)
                    ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
                Else
                    ObjectForm.ObjFrmParameter.Focus()
                    ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.AttachmentType)
                    ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Rebinds the combo, which also clears the current selection through wp_Fill's -1 step.
    ''' </summary>
    Private Sub btnRefreshLinkType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshLinkType.Click
        Try
            wp_Fill()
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
    ''' Save validates the input and rejects a file name already present among the non-deleted rows.
    ''' It then builds the new row in ea or ef columns and adds it to the table. Finally it inserts
    ''' each row whose ID is 0 and stores its file, one transaction per row; any exception rolls
    ''' back the open transaction.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim dr As DataRow
        Dim lr_row As DataRow() = Nothing
        Dim lr_newrow As DataRow = Nothing
        Dim ll_RowsAffected As Long
        Dim lt_transaction As New clsDataStore.Access.Transaction
        ' The file name is the part after the last separator ("\" on Windows, "/" under Mono).
        Dim ls_FileName = Split(txtFileName.Text, Path.DirectorySeparatorChar)
        ' Index of the last part of the path. For example, "C:\Docs\a.pdf" splits into {"C:",
        ' "Docs", "a.pdf"}, the upper bound is 2, and ls_FileName(2) is "a.pdf".
        Dim ls_FileAttach As Integer = ls_FileName.GetUpperBound(0)
        Cursor = Cursors.WaitCursor
        Try
            If wf_Isvalid() = True Then
                ' Inside the Try: frmFollowUp passes no table while FTP is off, and Save then shows
                ' the error.
                lr_newrow = dt_FollowUpAttachment.NewRow
                ' Compares the bare file name with the rows already in the table, ignoring rows
                ' flagged IsDeleted. Quotes are doubled for DataTable filter syntax, so O'Neil.pdf
                ' becomes 'O''Neil.pdf'.
                If dt_FollowUpAttachment.Rows.Count > 0 Then
                    If wb_IsFTP = False Then
                        lr_row = dt_FollowUpAttachment.Select("eafilename = '" & ls_FileName(ls_FileAttach).Replace("'", "''") & "' And IsDeleted=False")
                    Else
                        lr_row = dt_FollowUpAttachment.Select("effilename = '" & ls_FileName(ls_FileAttach).Replace("'", "''") & "' And IsDeleted=False")
                    End If

                    ' Exit Sub skips the cursor reset at the end, which is why the cursor is
                    ' restored here. The new row has not been added yet, so the table is
                    ' unchanged.
                    If lr_row.Length > 0 Then
                        MsgBox(txtFileName.Text & " is already added.", MsgBoxStyle.Information, "EQMS")
                        Cursor = Cursors.Arrow
                        Exit Sub
                    End If
                End If
                If wb_IsFTP = False Then
                    ' The row keeps the full path, which the loop below copies from. The INSERT
                    ' itself stores only the bare name taken from the textbox.
                    lr_newrow.Item("eaFileName") = Trim(txtFileName.Text)
                    lr_newrow.Item("eaDate") = dtpAttchement.Value.Date
                    If IsNothing(cboAttachmentType.SelectedValue) Then
                        lr_newrow.Item("eaType_UsrcID") = 0
                    Else
                        lr_newrow.Item("eaType_UsrcID") = cboAttachmentType.SelectedValue
                    End If
                    ' Quotes are doubled here because the remarks are later concatenated into the
                    ' INSERT text. A String is never DBNull, so this always stores the trimmed
                    ' text.
                    lr_newrow.Item("eaRemarks") = IIf(IsDBNull(Trim(txtAttachRemarks.Text.Replace("'", "''"))) = True, "", Trim(txtAttachRemarks.Text.Replace("'", "''")))
                Else
                    lr_newrow.Item("efFileName") = Trim(txtFileName.Text)
                    lr_newrow.Item("efDate") = dtpAttchement.Value.Date
                    If IsNothing(cboAttachmentType.SelectedValue) Then
                        lr_newrow.Item("efType_UsrcID") = 0
                    Else
                        lr_newrow.Item("efType_UsrcID") = cboAttachmentType.SelectedValue
                    End If
                    lr_newrow.Item("efRemarks") = IIf(IsDBNull(Trim(txtAttachRemarks.Text.Replace("'", "''"))) = True, "", Trim(txtAttachRemarks.Text.Replace("'", "''")))
                End If
                ' The row is added before the loop so that the loop sees it as an unsaved row.
                dt_FollowUpAttachment.Rows.Add(lr_newrow)

                ' Date, type and remarks come from each row, while the file name comes from the
                ' textbox split above. Dates are formatted yyyy-MM-dd for the SQL literal.
                For Each dr In dt_FollowUpAttachment.Rows
                    If wb_IsFTP = False Then
                        ' An ID of 0 marks a row not yet in the database. The new row is saved
                        ' only if that column yields 0 for rows created by NewRow.
                        If dr.Item("eaID") = 0 Then
                            If IsDBNull(dr.Item("eafilename")) = False Then
                                ls_FileFrom = dr.Item("eafilename").ToString
                                ' The insert runs before the file copy and the commit comes last.
                                ' A failed copy therefore reaches the Catch while the transaction
                                ' is still open, and the INSERT is rolled back.
                                lt_transaction.BeginTransaction()
                                ll_RowsAffected = lt_transaction.InsertStatement(" INSERT INTO EnquiryAttachment(enqID,eaFileName,eaDate,eaType_usrcID,eaRemarks)" & _
                                                                                 " VALUES (" & wl_enqId & _
                                                                                 ",'" & ls_FileName(ls_FileAttach).Replace("'", "''") & "'" & _
                                                                                 ",'" & Format(dr.Item("eadate"), "yyyy-MM-dd") & "'," & _
                                                                                 dr.Item("eatype_usrcid") & ",'" & dr.Item("eaRemarks") & "')")
                                Call wp_DMS()
                                lt_transaction.CommitTransaction()

                            End If
                        End If
                    Else
                        If wb_IsFTP Then
                            If dr.Item("efID") = 0 Then
                                If IsDBNull(dr.Item("effilename")) = False Then
                                    ls_FileFrom = dr.Item("effilename").ToString
                                    ' The FTP setting is checked again at save time instead of
                                    ' relying on the value captured at load.
                                    If BasCommon.FTPEnable Then
                                        lt_transaction.BeginTransaction()
                                        ll_RowsAffected = lt_transaction.InsertStatement(" INSERT INTO EnquiryFTP(enqID,efFileName,efDate,efType_usrcID,efRemarks)" & _
                                                                                " VALUES (" & wl_enqId & _
                                                                                ",'" & ls_FileName(ls_FileAttach).Replace("'", "''") & "'" & _
                                                                                ",'" & Format(dr.Item("efdate"), "yyyy-MM-dd") & "'," & _
                                                                                dr.Item("eftype_usrcid") & ",'" & dr.Item("efRemarks") & "')")

                                        ' The upload happens between the insert and the commit, so
                                        ' upload errors that wp_Upload_File_On_FTP rethrows also
                                        ' roll the row back.
                                        Call wp_Upload_File_On_FTP(ls_FileFrom)
                                        lt_transaction.CommitTransaction()
                                    Else
                                        ' FTP was disabled after the follow-up screen opened. An
                                        ' ArgumentException is Err 5, which the Catch below shows as
                                        ' "Please Check Attachment's Setting".
                                        Throw New ArgumentException("FTP is disabled.")
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next

                MsgBox("Record Saved", MsgBoxStyle.Information, "EQMS")
                lr_row = Nothing
                lr_newrow = Nothing
                Me.Close()
            End If
        Catch ex As Exception
            ' Errors other than number 5 leave the form open, so the user can correct the input
            ' and save again.
            lt_transaction.RollbackTransaction()
            If Err.Number = 5 Then
                MsgBox("Please Check Attachment's Setting", MsgBoxStyle.Critical, "EQMS")
                Me.Close()
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End If
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region
#End Region

#Region "Methods"
    ''' <summary>
    ''' Builds DMSPath\EQMS_DMS\Enquiry\&lt;enquiry ID&gt;, creates the folder if it is missing, and
    ''' copies the file into it. For example, DMSPath "D:\Store" with enquiry 42 gives
    ''' "D:\Store\EQMS_DMS\Enquiry\42".
    ''' </summary>
    Private Sub wp_DMS()
        Dim ls_FilePath As String
        Try
            ls_FilePath = BasCommon.DMSPath
            ls_FilePath = ls_FilePath & "\EQMS_DMS\Enquiry\" & wl_enqId
            If wp_CheckDirectory(ls_FilePath) = False Then
                wp_CreateDirectory(ls_FilePath)
            End If
            ' This path is never empty at this point, because a fixed suffix has been appended, so
            ' the copy always runs.
            If Not ls_FilePath = "" Then
                wp_CopyFlieClientToServer(ls_FilePath)
            End If
        Catch ex As Exception
            ' Rethrown, so that btnSave_Click rolls the row back and shows the error.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Reports whether the local folder exists. wp_DMS creates the folder when this returns False.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Try
            If Not Directory.Exists(FilePath) Then
                wp_CheckDirectory = False
            Else
                wp_CheckDirectory = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
    ''' <summary>
    ''' Copies ls_FileFrom into the given folder under its bare name. File.Copy without overwrite
    ''' throws if a file of that name is already there, and the rethrow makes Save roll back the
    ''' insert.
    ''' </summary>
    Private Sub wp_CopyFlieClientToServer(ByVal FilePath As String)
        Try
            Dim ls_FileName As String()
            Dim i_FileAttach As Integer

            ls_FileName = Split(ls_FileFrom, Path.DirectorySeparatorChar)
            i_FileAttach = ls_FileName.GetUpperBound(0)

            ' The source is split on the platform separator, but the destination is always joined
            ' with "\".
            File.Copy(ls_FileFrom, FilePath & "\" & ls_FileName(i_FileAttach))
            ls_FileName = Nothing
            i_FileAttach = Nothing
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Enables the add-type button according to the prCanView right held by the current profile on
    ''' the Parameter module.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            Dim ls_sql As String
            Dim b_Allow As Boolean
            ls_sql = "SELECT prCanView FROM ProfileRights WHERE modID = " & eModule.Parameter & " AND profID = " & ObjectForm.gl_ProfileID
            b_Allow = clsDataStore.Access.GetSingleValue(ls_sql)
            If b_Allow Then
                btnAddLinkType.Enabled = True
            Else
                btnAddLinkType.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Applies the shared background colour gc_BackColor to the form and its tool strip.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
    Private Sub wp_Upload_File_On_FTP(ByVal FileName As String)
        Dim s1 As Stream = Nothing
        Dim fin As FileStream = Nothing
        Dim ls_DestUri As String
        Dim ls_FileName As String
        Dim ls_Password As String
        Dim ls_UserID As String
        Dim ls_FTPDirName As String = String.Empty
        Dim fr As FtpWebRequest
        Dim fres As FtpWebResponse = Nothing
        Try
            ls_DestUri = BasCommon.FTPURL
            ls_UserID = BasCommon.FTPUserID
            ls_Password = BasCommon.FTPPassword
            If ls_UserID <> "Not Defined" And ls_Password <> "Not Defined" And ls_DestUri <> "Not Defined" Then

                'Start of EQMS Folder Create
                ls_FTPDirName = ls_DestUri & "/EQMS_DMS/Enquiry"
                If wf_CheckDirectoryOnFTP(ls_FTPDirName) = False Then
                    fr = FtpWebRequest.Create(ls_FTPDirName)
                    fr.Method = WebRequestMethods.Ftp.MakeDirectory
                    fr.Credentials = New NetworkCredential(ls_UserID, ls_Password)

                    fres = CType(fr.GetResponse(), FtpWebResponse)
                End If
                'End Of EQMS Folder Create

                'Start of EnqAttach Folder Create
                ls_FTPDirName = ls_DestUri & "/EQMS_DMS/Enquiry/" & wl_enqId
                If wf_CheckDirectoryOnFTP(ls_FTPDirName) = False Then
                    fr = FtpWebRequest.Create(ls_FTPDirName)
                    fr.Method = WebRequestMethods.Ftp.MakeDirectory
                    fr.Credentials = New NetworkCredential(ls_UserID, ls_Password)

                    fres = CType(fr.GetResponse(), FtpWebResponse)
                End If
                'End of EnqAttach Folder Create

                fr = FtpWebRequest.Create(ls_FTPDirName & "/" & Path.GetFileName(FileName))
                fr.Method = WebRequestMethods.Ftp.UploadFile
                fr.Credentials = New NetworkCredential(ls_UserID, ls_Password)
                ' With no proxy, the request goes straight to the FTP server.
                fr.Proxy = Nothing
                s1 = fr.GetRequestStream()
                ls_FileName = FileName
                fin = File.Open(ls_FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                ' In VB, New Byte(1024) sets the upper bound, so the buffer holds 1025 bytes. The
                ' loop copies the file in chunks until Read returns 0.
                Dim buffer As Byte() = New Byte(1024) {}
                Dim bytesRead As Integer
                While True
                    bytesRead = fin.Read(buffer, 0, buffer.Length)
                    If bytesRead = 0 Then
                        Exit While
                    End If
                    s1.Write(buffer, 0, bytesRead)
                End While
                ' The request stream must be closed before GetResponse, so that the upload is
                ' complete when the server replies.
                s1.Close()
                fres = CType(fr.GetResponse(), FtpWebResponse)
            Else
                MsgBox("Please verify the settings for" & vbCrLf & " - UserID" & vbCrLf & " - Password" & vbCrLf & " - Upload Path", MsgBoxStyle.Information, "EQMS")
            End If
        Catch ex As System.UriFormatException
            Throw (ex)
        Catch ex As IOException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Throw (ex)
        Catch ex As Net.WebException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            Throw (ex)

        Finally
            ' Closes the response, the local file and the request stream in every case, including
            ' when the settings check skipped the upload.
            If fres IsNot Nothing Then
                fres.Close()
            End If
            If fin IsNot Nothing Then
                fin.Close()
            End If
            If s1 IsNot Nothing Then
                s1.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Any exception from the listing, including a login or network failure, counts as a missing
    ''' folder. The caller then tries MakeDirectory, whose own error reaches Save.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
        Dim b_DirectoryExist As Boolean = True
        Dim ls_Password As String
        Dim ls_UserID As String
        Dim fres As FtpWebResponse = Nothing

        Try
            ls_UserID = BasCommon.FTPUserID
            ls_Password = BasCommon.FTPPassword

            Dim ftp As FtpWebRequest = FtpWebRequest.Create(DirPath)
            ftp.Credentials = New NetworkCredential(ls_UserID, ls_Password)
            ftp.Method = WebRequestMethods.Ftp.ListDirectory

            fres = CType(ftp.GetResponse(), FtpWebResponse)
        Catch ex As Exception
            b_DirectoryExist = False
        Finally
            If fres IsNot Nothing Then
                fres.Close()
            End If
        End Try
        Return b_DirectoryExist
    End Function

#End Region
End Class
