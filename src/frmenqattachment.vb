' Collects one attachment (local file path, date, type and remarks) and appends it as a new row to
' a DataTable that the caller hands in through EnquiryAttachment or EnquiryFTP. The caller sets
' IsFTP beforehand to choose which table is written. Load binds the type combo through wp_Fill. OK
' runs wf_Isvalid, then wp_Add only while StaticID is zero. wp_Add rejects a file name already
' present in a row not marked deleted, fills the row and closes the form; in FTP mode it first
' stores the file size through wf_GetFileSize.
Imports System.IO

Public Class frmEnqAttachment
    Implements IMaster
    Dim lb_FTPEnable As Boolean
    Dim wb_IsFTP As Boolean
    ''' <summary>
    ''' OK adds a row only while this is zero; with any other value OK validates and then does
    ''' nothing else.
    ''' </summary>
    Dim wl_StaticID As Long
    ''' <summary>
    ''' Kilobytes rounded to two decimals, written by wf_GetFileSize and read by wp_Add for the
    ''' efFilesize column.
    ''' </summary>
    Dim wd_Size As Double
    ''' <summary>
    ''' Both tables are normally replaced through the property setters, so rows added here land in
    ''' the caller's table; they need the named columns plus a Boolean IsDeleted column for the
    ''' duplicate filter.
    ''' </summary>
    Dim odt_EnqAttachment As New DataTable
    Dim odt_EnqFTP As New DataTable
    ''' <summary>
    ''' Parent ID whose usrChild rows are listed as document types: Document Type (9), where the
    ''' "+" button (eUsrParent.AttachmentType) adds them.
    ''' </summary>
    Private Const AttType As Long = eUsrParent.AttachmentType

    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal value As Long)
            wl_StaticID = value
        End Set
    End Property

    Public Property EnquiryAttachment() As DataTable
        Get
            Return odt_EnqAttachment
        End Get
        Set(ByVal _DaTaTable As DataTable)
            odt_EnqAttachment = _DaTaTable
        End Set
    End Property

    Public Property EnquiryFTP() As DataTable
        Get
            Return odt_EnqFTP
        End Get
        Set(ByVal _DaTaTable As DataTable)
            odt_EnqFTP = _DaTaTable
        End Set
    End Property

    ''' <summary>
    ''' Decides which table wp_Add writes to; it must be set before Load for lb_FTPEnable to be
    ''' copied from FTPEnable.
    ''' </summary>
    Public Property IsFTP() As Boolean
        Get
            Return wb_IsFTP
        End Get
        Set(ByVal value As Boolean)
            wb_IsFTP = value
        End Set
    End Property

    ''' <summary>
    ''' Only checks that the trimmed file name is non-blank; on failure it flags the text box
    ''' through the error provider and moves focus to the browse button, otherwise it clears that
    ''' flag.
    ''' </summary>
    Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True

            If Trim(txtFileName.Text) = "" Then
                wf_Isvalid = False
                epEnqAtt.SetError(txtFileName, "Please browse the file to attach")
                btnOpenDialogBox.Focus()
            Else
                epEnqAtt.SetError(txtFileName, "")
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    Sub wp_Add() Implements IMaster.wp_Add
        Dim lrow_EnqAttach As DataRow = odt_EnqAttachment.NewRow
        Dim lrow_EnqFTP As DataRow
        Dim lrow As DataRow() = Nothing
        Try

            If Not wb_IsFTP Then
                Dim lstr_FileName As String = Path.GetFileName(txtFileName.Text)
                ' The duplicate check matches on file name only, not the full path, so C:\a\x.doc
                ' and D:\b\x.doc count as the same attachment. Single quotes are doubled for the
                ' filter syntax, so O'Neil.pdf becomes 'O''Neil.pdf'. Rows with IsDeleted true are
                ' skipped, so a removed file can be added again.
                If odt_EnqAttachment.Rows.Count > 0 Then
                    lrow = odt_EnqAttachment.Select("eafileName = '" & lstr_FileName.Replace("'", "''") & "' AND IsDeleted = FALSE")
                    If lrow.Length > 0 Then
                        MsgBox(txtFileName.Text & " is already added.", MsgBoxStyle.Information, "EQMS")
                        ' Leaving here keeps the dialog open so the user can pick another file.
                        Exit Sub
                    End If
                End If

                lrow_EnqAttach("eaFileName") = lstr_FileName
                lrow_EnqAttach("eaFilePath") = Trim(txtFileName.Text)
                lrow_EnqAttach("eaDate") = dtpAttchement.Value.Date
                ' No type chosen is stored as 0 rather than left null.
                If IsNothing(cboAttachmentType.SelectedValue) Then
                    lrow_EnqAttach("eaType_UsrcID") = 0
                Else
                    lrow_EnqAttach("eaType_UsrcID") = cboAttachmentType.SelectedValue
                End If

                lrow_EnqAttach("eaRemarks") = IIf(IsDBNull(Trim(txtAttachRemarks.Text)) = True, "", Trim(txtAttachRemarks.Text))
                odt_EnqAttachment.Rows.Add(lrow_EnqAttach)
                Me.Close()

            ElseIf wb_IsFTP Then
                Dim lstr_URI As String = FTPURL
                Dim lstr_UserID As String = FTPUserID
                Dim lstr_Password As String = FTPPassword
                ' Settings count as missing only when URL, user and password are all empty; the
                ' form still closes after the message, with no row added.
                If lstr_URI = "" And lstr_Password = "" And lstr_UserID = "" Then
                    MsgBox("Please check attachment's setting", MsgBoxStyle.Critical, "EQMS")
                Else
                    Dim lstr_FileName As String = Path.GetFileName(txtFileName.Text)
                    If odt_EnqFTP.Rows.Count > 0 Then
                        lrow = odt_EnqFTP.Select("effileName = '" & lstr_FileName.Replace("'", "''") & "' AND IsDeleted = FALSE")
                        If lrow.Length > 0 Then
                            MsgBox(txtFileName.Text & " is already added.", MsgBoxStyle.Information, "EQMS")
                            Exit Sub
                        End If
                    End If

                    lrow_EnqFTP = odt_EnqFTP.NewRow
                    lstr_FileName = Path.GetFileName(txtFileName.Text)
                    ' Sets wd_Size for the efFilesize column below; FileInfo.Length throws if the
                    ' file no longer exists, which the handler reports while the form stays open.
                    wf_GetFileSize(txtFileName.Text)

                    lrow_EnqFTP("efFilePath") = Trim(txtFileName.Text)
                    lrow_EnqFTP("efFileName") = lstr_FileName
                    lrow_EnqFTP("efDate") = dtpAttchement.Value.Date
                    lrow_EnqFTP("efRemarks") = IIf(IsDBNull(Trim(txtAttachRemarks.Text)) = True, "", Trim(txtAttachRemarks.Text))
                    If IsNothing(cboAttachmentType.SelectedValue) Then
                        lrow_EnqFTP("efType_usrcID") = 0
                    Else
                        lrow_EnqFTP("efType_usrcID") = cboAttachmentType.SelectedValue
                    End If
                    lrow_EnqFTP("efFilesize") = wd_Size
                    odt_EnqFTP.Rows.Add(lrow_EnqFTP)

                End If
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            lrow_EnqAttach = Nothing
        End Try
    End Sub

    Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    ''' <summary>
    ''' Lists active children of the attachment-type parent, sorted by name; the Boolean literal
    ''' comes from ClsValueParser.BooleanValue. It runs on Load and again on refresh, each time
    ''' rebinding the combo.
    ''' </summary>
    Sub wp_Fill() Implements IMaster.wp_Fill
        Try

            Dim lstr_sql As String = " SELECT usrcID,usrcName FROM usrChild  WHERE usrpID =" & AttType & "" & _
                                    " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName"
            cboAttachmentType.DataSource = clsDataStore.Access.FillStatement(lstr_sql)
            cboAttachmentType.DisplayMember = "usrcName"
            cboAttachmentType.ValueMember = "usrcID"
            ' Binding auto-selects the first item; resetting to -1 forces a deliberate choice,
            ' otherwise wp_Add saves type 0.
            If cboAttachmentType.Items.Count > 0 Then
                cboAttachmentType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmEnqAttachment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_Fill()
            ' lb_FTPEnable is read only in FTP mode, so IsFTP has to be set before the form is
            ' shown.
            If wb_IsFTP = True Then
                lb_FTPEnable = FTPEnable
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If wf_Isvalid() = True Then
                If wl_StaticID = 0 Then
                    wp_Add()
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

    Private Sub btnOpenDialogBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click
        Cursor = Cursors.WaitCursor
        Try
            Try
                Dim folderDlg As New OpenFileDialog
                folderDlg.Filter = "All files(*.*)|*.*"
                ' The dialog result is not checked: on cancel FileName stays empty and the text
                ' box keeps its previous value.
                folderDlg.ShowDialog()
                If Not folderDlg.FileName = "" Then
                    txtFileName.Text = folderDlg.FileName.ToString
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddAtt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAtt.Click
        Try
            ' This form closes before the parameter form opens, so any file, date or remarks
            ' entered here are lost. An existing global ObjFrmParameter is reused rather than
            ' recreated, and in both branches the attachment type is preselected so the new entry
            ' goes under the parent that wp_Fill lists.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()
                If IsNothing(ObjFrmParameter) Then
                    ObjFrmParameter = New frmParameter
                    ObjFrmParameter.MdiParent = ow_Main
                    ObjFrmParameter.Show()
                    ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.AttachmentType)
                    ObjFrmParameter.TxtParameterName.Focus()
                Else
                    ObjFrmParameter.Focus()
                    ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.AttachmentType)
                    ObjFrmParameter.TxtParameterName.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Re-running wp_Fill picks up types added in the parameter form, but it also clears the
    ''' current selection.
    ''' </summary>
    Private Sub btnRefreshAttType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAttType.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Fill()
            cboAttachmentType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form and its tool strip.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the size in bytes and stores kilobytes in wd_Size as a side effect; for example,
    ''' 2560 bytes gives 2560 / 1024 = 2.5 in wd_Size and 2560 as the return value.
    ''' </summary>
    Private Function wf_GetFileSize(ByVal MyFilePath As String) As Long
        Dim oFileInfo As FileInfo
        Dim dblFileSize As Double
        oFileInfo = New FileInfo(MyFilePath)
        dblFileSize = oFileInfo.Length
        wd_Size = Math.Round(dblFileSize / 1024.0, 2)
        Return CLng(dblFileSize)
    End Function

End Class
