' Handles the attachment, link and follow-up-detail actions of the follow-up form. Each button and
' its matching context-menu item call one shared worker routine, then reload the current enquiry
' through wp_Retrieve when wl_enqID is above zero. Attachments are kept as files under
' DMSPath\EQMS_DMS\Enquiry\<enquiry id> and as rows in dt_FollowUpAttachment; links are opened in
' place from the path shown in the grid. Adding goes through modal dialogs that receive the form's
' DataTables, and deleting removes the database row before the file. The follow-up-detail handlers
' drop the enquiry from ObjectForm.dt_followup when its next follow-up date lies ahead and "show
' all" is unchecked.
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Common Variable "

#End Region

    ''' <summary>
    ''' Builds the path from DMSPath, the fixed EQMS_DMS\Enquiry folder, the current wl_enqID and
    ''' FileName, and deletes the file only if it is there, so a missing file is skipped silently.
    ''' Any error, such as a locked file, is shown rather than rethrown; by then the caller has
    ''' already run its DELETE, so the database row is gone either way.
    ''' </summary>
    Private Sub wp_DeleteDMS(ByVal FileName As String)
        Try
            Dim ls_DMSPath As String
            ls_DMSPath = DMSPath
            If System.IO.File.Exists(ls_DMSPath & "\EQMS_DMS\Enquiry\" & wl_enqID & "\" & FileName) = True Then
                System.IO.File.Delete(ls_DMSPath & "\EQMS_DMS\Enquiry\" & wl_enqID & "\" & FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when no pending attachment would collide with a file already in the enquiry's
    ''' DMS folder. New rows (eaID 0, not deleted) are checked by file name; the first collision
    ''' shows a message, sets False and stops the loop. Deleted rows and saved rows (eaID &gt; 0)
    ''' set True. If an exception is caught, the function falls through and returns the Boolean
    ''' default, False.
    ''' </summary>
    Private Function wf_IsFileExists() As Boolean
        Try
            Dim lb_return As Boolean
            Dim ls_DMSPath As String
            Dim loToDt As DataRow
            Dim lsModule() As String
            Dim lsAryLen As Integer
            If dt_FollowUpAttachment.Rows.Count > 0 Then
                For Each loToDt In dt_FollowUpAttachment.Rows
                    If loToDt("IsDeleted") = False And loToDt("eaID") = 0 Then
                        If IsDBNull(loToDt("eafilename")) = False Then
                            ' ls_FileFrom is written here as a side effect, holding the source
                            ' path of the row being checked.
                            ls_FileFrom = loToDt("eafilename").ToString
                            ' Splitting on backslashes leaves the bare file name as the last
                            ' element. For example, "D:\Docs\quote.pdf" gives three parts, the
                            ' upper bound is 2, and lsModule(2) is "quote.pdf".
                            lsModule = Split(ls_FileFrom, "\")
                            lsAryLen = lsModule.GetUpperBound(0)
                            ls_DMSPath = DMSPath
                            ls_DMSPath = ls_DMSPath & "\EQMS_DMS\Enquiry\" & wl_enqID
                            ' Only the file name is compared, so two sources with the same name in
                            ' different folders collide with each other.
                            If System.IO.File.Exists(ls_DMSPath & "\" & lsModule(lsAryLen)) = True Then
                                MsgBox("The target file " & lsModule(lsAryLen) & " already exists.", MsgBoxStyle.Critical, "File Copy")
                                lb_return = False
                                Exit For
                            Else
                                lb_return = True
                            End If
                        End If
                    ElseIf loToDt("IsDeleted") = True Then
                        lb_return = True
                    ElseIf loToDt("IsDeleted") = False And loToDt("eaID") > 0 Then
                        lb_return = True
                    End If
                Next
            Else

                ' An empty table has nothing to copy, so there is nothing that can clash.
                lb_return = True
            End If
            Return lb_return
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Function

#Region "Set BackColor"

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, the tool strip and the three SearchBox areas.
    ''' White is set as the second colour of each SearchBox appearance.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
            SearchBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            SearchBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            SearchBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            SearchBox.HeaderExpandedAppearance.BackColor2 = Color.White

            SearchBox.ContentAreaAppearance.BackColor = gc_BackColor
            SearchBox.ContentAreaAppearance.BackColor2 = Color.White
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

#End Region


#Region "Attachment File"


    Private Sub btnAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFile.Click
        Try
            ' Resetting wb_IsFTP makes wp_AddAttachFile take the DMS route, with its path check
            ' and dt_FollowUpAttachment.
            wb_IsFTP = False
            wp_AddAttachFile()
            ' A wl_enqID of 0 means no enquiry is selected, so there is nothing to reload.
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub btnDeleteFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFile.Click
        Try
            wp_DeleteAttachFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub btnViewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFile.Click
        Try
            wb_IsFTP = False
            ' This check only decides whether the message appears; wp_ViewAttachFile checks the
            ' row count again itself.
            If grdAttachment.Rows.Count > 0 Then
                wp_ViewAttachFile()
            Else
                MsgBox("Please select file to view", MsgBoxStyle.Exclamation, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmViewAttachFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmViewAttachFile.Click
        Try
            ' Unlike the button, this leaves wb_IsFTP unchanged, so it can take the FTP branch,
            ' and it shows nothing when the grid is empty.
            If grdAttachment.Rows.Count > 0 Then
                wp_ViewAttachFile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmAddAttachFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAddAttachFile.Click
        Try
            ' wb_IsFTP is not reset here, so the dialog follows whichever mode was last set.
            wp_AddAttachFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmDeleteAttachFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDeleteAttachFile.Click
        Try
            wp_DeleteAttachFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The wait cursor is set before the Try and restored after it. Because the Catch does not
    ''' rethrow, the cursor is reset on caught errors and on Exit Try. In FTP mode the file is
    ''' fetched by eaFileName. With DMS disabled nothing happens. Otherwise column 1 separates saved
    ''' rows from unsaved ones, and column 4 holds the file name or full path.
    ''' </summary>
    Private Sub wp_ViewAttachFile()
        Me.Cursor = Cursors.WaitCursor
        '--------------------------------------------------------------------------------
        'Purpose: View attachment file
        '--------------------------------------------------------------------------------
        Try
            Dim ls_DMSPath As String
            Dim ls_FileName As String

            ' Exit Try jumps past the Catch to the cursor reset at the end.
            If grdAttachment.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation)
                Exit Try
            End If

            If wb_IsFTP = False Then
                If DMSEnable = True Then
                    ls_DMSPath = DMSPath
                    ' If the DMS root cannot be reached, the routine stops before any copy or open
                    ' is tried.
                    If System.IO.Directory.Exists(ls_DMSPath) = False Then
                        MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Information, "EQMS")
                        Exit Try
                    End If
                    ' A saved row (column 1 > 0) is copied from the DMS folder into
                    ' C:\Temp\EQMS_DMS\<enquiry id> and opened from there. An existing temp copy is opened as
                    ' is and not copied again.
                    If grdAttachment.RowCount > 0 And grdAttachment.CurrentRow.Cells(1).Value > 0 Then
                        'check whether file exists in temp directory
                        ls_FileName = DMSPath & "\EQMS_DMS\Enquiry\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(4).Value

                        If System.IO.Directory.Exists("C:\Temp\EQMS_DMS\" & wl_enqID) = False Then
                            System.IO.Directory.CreateDirectory("C:\Temp\EQMS_DMS\" & wl_enqID)
                        End If

                        If System.IO.File.Exists("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(4).Value) = True Then
                            Process.Start("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(4).Value)
                        Else
                            ' File.Copy throws if the DMS file is missing; the Catch shows the
                            ' message and the cursor is still restored.
                            System.IO.File.Copy(ls_FileName, "C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(4).Value)
                            Process.Start("C:\Temp\EQMS_DMS\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(4).Value)
                        End If

                    ElseIf grdAttachment.RowCount > 0 And grdAttachment.CurrentRow.Cells(1).Value = 0 Then
                        ' For an unsaved row, column 4 holds the full source path and the file is
                        ' opened from there; a missing file is skipped without a message.
                        If System.IO.File.Exists(grdAttachment.CurrentRow.Cells(4).Value) = True Then
                            Process.Start(grdAttachment.CurrentRow.Cells(4).Value)
                        End If
                    End If
                End If
            Else
                ' The FTP branch reads the named eaFileName column instead of a column index.
                wp_Download_File_From_FTP(grdAttachment.CurrentRow.Cells("eaFileName").Value)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Requires a selected enquiry. In DMS mode it also needs DMSEnable and an existing DMSPath;
    ''' with DMS disabled it returns without a message. The dialog then gets the enquiry id and the
    ''' FTP flag.
    ''' </summary>
    Private Sub wp_AddAttachFile()
        Dim ls_DMSPath As String
        If IsNothing(wl_enqID) Or wl_enqID = 0 Then
            MsgBox(" Please select an Enquiry ! ", MsgBoxStyle.Exclamation, "EQMS")
        Else
            If wb_IsFTP = False Then
                If DMSEnable = True Then
                    ls_DMSPath = DMSPath
                    If System.IO.Directory.Exists(ls_DMSPath) = False Then
                        MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Exclamation, "EQMS")
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            End If


            Try
                '--------------------------------------------------------------------------------
                'Purpose: Add attachment file
                '--------------------------------------------------------------------------------

                Dim lfrmAttachment As frmFollowupAttacment
                lfrmAttachment = New frmFollowupAttacment
                lfrmAttachment.StaticID = wl_enqID
                lfrmAttachment.IsFTP = wb_IsFTP
                ' In FTP mode a table is handed over only when wb_FTP_Unable is True; otherwise
                ' the dialog gets no table from here.
                If wb_IsFTP = True Then
                    If wb_FTP_Unable = True Then
                        lfrmAttachment.Text = "Followup Attachment(S)"
                        lfrmAttachment.dt_FollowUpEnqAttachment = dt_FollowupFTP
                    End If
                ElseIf wb_IsFTP = False Then
                    If DMSEnable = True Then
                        ' This is the same table that wf_IsFileExists and wp_DeleteAttachFile
                        ' read.
                        lfrmAttachment.dt_FollowUpEnqAttachment = dt_FollowUpAttachment
                    End If
                End If

                ' ShowDialog blocks until the dialog closes, so the caller's wp_Retrieve runs only
                ' after the dialog's work is done.
                lfrmAttachment.ShowDialog()
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, "EQMS")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The grid's AttStaticID is used as the key into dt_FollowUpAttachment. The EnquiryAttachment
    ''' row is deleted first and the DMS file second.
    ''' </summary>
    Private Sub wp_DeleteAttachFile()
        Try
            If grdAttachment.RowCount = 0 Then
                MsgBox(" Please Select a record to delete.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If

            Dim ls_sql As String
            Dim loRow As DataRow
            Dim lnStaticid As Long
            lnStaticid = grdAttachment.CurrentRow.Cells("AttStaticID").Value

            ' Rows.Find needs a primary key on the table. If the key is not found, loRow is
            ' Nothing and the next line throws, which the Catch reports.
            loRow = dt_FollowUpAttachment.Rows.Find(lnStaticid)

            ' CLng turns eaID into a whole number, so only digits are placed in the SQL text.
            ls_sql = "DELETE FROM EnquiryAttachment WHERE eaID = " & CLng(loRow("eaID"))

            clsDataStore.Access.DeleteStatement(ls_sql)

            ' Only the stored name is passed; wp_DeleteDMS adds the enquiry folder in front of it.
            wp_DeleteDMS(loRow("eafilename").ToString)

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub


#End Region

#Region "Linking File"
    Private Sub btnAddLinkFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLinkFile.Click
        Try
            ' The link dialog is modal, so the reload sees what it changed.
            wp_AddLinkfile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub btnDeleteLinkFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLinkFile.Click
        Try
            wp_DeleteLinkFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the attachment View button, an empty grid gives no message here.
    ''' </summary>
    Private Sub bntViewLinkfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntViewLinkfile.Click
        Try
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmViewLinkFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmViewLinkFile.Click
        Try
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmAddLinkFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAddLinkFile.Click
        Try
            wp_AddLinkfile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmDeleteLinkFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDeleteLinkFile.Click
        Try
            wp_DeleteLinkFile()
            If wl_enqID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Column 4 holds the link's full path. The file is opened in place with its default
    ''' application, and a missing file gives a message instead of an exception.
    ''' </summary>
    Private Sub wp_ViewLinkfile()
        '--------------------------------------------------------------------------------
        'Purpose: View linked file
        '--------------------------------------------------------------------------------
        Dim ls_FileName As String
        Try
            If grdFollowupLink.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If grdFollowupLink.RowCount > 0 Then
                ls_FileName = grdFollowupLink.CurrentRow.Cells(4).Value
                If System.IO.File.Exists(ls_FileName) = True Then
                    Process.Start(ls_FileName)
                Else
                    MsgBox("Please Check the File Path. File is Moved or Deleted.", MsgBoxStyle.Information, "EQMS")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub


    ''' <summary>
    ''' Unlike attachments, no DMS path is checked; the dialog only needs the enquiry id and
    ''' dt_FollowupLink.
    ''' </summary>
    Private Sub wp_AddLinkfile()
        If IsNothing(wl_enqID) Or wl_enqID = 0 Then
            MsgBox(" Please select an Enquiry ! ", MsgBoxStyle.Exclamation, "EQMS")
        Else
            Try
                '--------------------------------------------------------------------------------
                'Purpose: Add linked file
                '--------------------------------------------------------------------------------
                Dim lfrmLink As frmFollowupLink
                lfrmLink = New frmFollowupLink
                lfrmLink.StaticID = wl_enqID
                lfrmLink.dt_FollowUpEnqLink = dt_FollowupLink
                lfrmLink.ShowDialog()
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, "EQMS")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Looks up the row through elStaticID. Only saved links (elID &gt; 0) run the DELETE on
    ''' EnquiryLink and remove the matching file from the enquiry's DMS folder; unsaved rows are
    ''' left as they are.
    ''' </summary>
    Private Sub wp_DeleteLinkFile()
        Try
            If grdFollowupLink.RowCount = 0 Then
                MsgBox(" Please Select A record To Delete.", MsgBoxStyle.Exclamation, "EQMS")
                Exit Sub
            End If

            Dim ls_sql As String
            Dim loRow As DataRow
            Dim lnStaticID As Long
            lnStaticID = grdFollowupLink.CurrentRow.Cells("elStaticID").Value

            loRow = dt_FollowupLink.Rows.Find(lnStaticID)

            If loRow("elID") > 0 Then
                ls_sql = "DELETE FROM EnquiryLink WHERE elID = " & CLng(loRow("elID"))
                clsDataStore.Access.DeleteStatement(ls_sql)

                wp_DeleteDMS(loRow("elfilename").ToString)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

#End Region

#Region "Relate to Follow up detail"

    ''' <summary>
    ''' After the add, suppose ObjectForm.gs_nextfupdate is later than now and "show all" is
    ''' unchecked, for example a follow-up set for tomorrow. Then the enquiry is removed from
    ''' ObjectForm.dt_followup and the form is cleared. Otherwise the current enquiry is reloaded.
    ''' The grid is then rebound either way.
    ''' </summary>
    Private Sub btnFupAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFupAdd.Click
        Try
            Dim loRow As DataRow
            Dim lnIndexFound As Long

            'to remove data after next firup date > current date
            wp_AddFollowupDetail()


            If ObjectForm.gs_nextfupdate > Date.Now And ChkShowAll.CheckState = CheckState.Unchecked Then
                loRow = ObjectForm.dt_followup.Rows.Find(wl_enqID)

                ' IndexOf returns -1 when Find gave Nothing, which keeps Delete from being called
                ' on a missing row.
                lnIndexFound = ObjectForm.dt_followup.Rows.IndexOf(loRow)
                If lnIndexFound <> -1 Then
                    loRow.Delete()
                End If
                wp_Clear()
                ' Zero marks the form as having no enquiry, so the add and delete handlers skip
                ' wp_Retrieve.
                wl_enqID = 0 ' clear for check data
            Else
                If wl_enqID <> 0 Then
                    wp_Retrieve()
                End If
            End If
            grdEnquiry.DataSource = ObjectForm.dt_followup
            grdEnquiry.ClearSelection()
            ' Resetting to now keeps a stale future date from removing the enquiry again on the
            ' next click.
            ObjectForm.gs_nextfupdate = Date.Now
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the add button, with two differences: the primary key is set to "Enquiry No"
    ''' before Find, and the reload in the else branch runs without checking wl_enqID.
    ''' </summary>
    Private Sub btnFupEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFupEdit.Click
        Try
            Dim loRow As DataRow
            Dim lnIndexFound As Long
            wp_EditFollowupDetail()
            If ObjectForm.gs_nextfupdate > Date.Now And ChkShowAll.CheckState = CheckState.Unchecked Then
                ' Rows.Find needs this key, and the add handler relies on it already being in
                ' place.
                ObjectForm.dt_followup.PrimaryKey = New DataColumn() {ObjectForm.dt_followup.Columns("Enquiry No")}
                loRow = ObjectForm.dt_followup.Rows.Find(wl_enqID)

                lnIndexFound = ObjectForm.dt_followup.Rows.IndexOf(loRow)
                If lnIndexFound <> -1 Then
                    loRow.Delete()
                End If
                wp_Clear()
                wl_enqID = 0 ' clear for check data
            Else
                wp_Retrieve()
            End If
            grdEnquiry.DataSource = ObjectForm.dt_followup
            grdEnquiry.ClearSelection()
            ObjectForm.gs_nextfupdate = Date.Now

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the menu version, the button does not clear the form or refill the list after
    ''' deleting.
    ''' </summary>
    Private Sub btnFupDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFupDelete.Click
        Try
            wp_DeleteFollowupDetail()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmAddFollowupDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAddFollowupDetail.Click
        Try
            ' The menu path skips the next-date check: it always refills, clears and resets the
            ' selected enquiry.
            wp_AddFollowupDetail()
            wp_Fill()
            wp_Clear()
            wl_enqID = 0
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmEditFollowupDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEditFollowupDetail.Click
        Try
            wp_EditFollowupDetail()
            wp_Fill()
            wp_Clear()
            wl_enqID = 0
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub

    Private Sub tsmDeleteFollowupDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDeleteFollowupDetail.Click
        Try
            wp_DeleteFollowupDetail()
            ' The form is cleared and wl_enqID reset before wp_Fill runs, so the refill starts
            ' with no enquiry selected.
            wp_Clear()
            wl_enqID = 0
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "EQMS")
        End Try
    End Sub


#End Region



End Class
