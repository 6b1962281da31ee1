''' <summary>
''' Modal "add link" dialog of frmFollowUp (wp_AddLinkfile, with StaticID = the enquiry id and the
''' screen's link table dt_FollowupLink). Like frmFollowupAttacment it saves at once: the link is
''' inserted into EnquiryLink (enqID, elFileName = the last part of the path or address, elFilePath,
''' elDate, elType_usrcID = a document type, usrChild usrpID modLogin.eUsrParent.AttachmentType,
''' elRemarks) and the same row, with its new elID, is added to the caller's table, which frmFollowUp
''' then re-reads (wp_Retrieve). The file is only linked, not copied.
''' </summary>
Public Class frmFollowupLink

    Private wl_enqID As Long
    Private dt_FollowupLink As DataTable

    ''' <summary>The enquiry the link belongs to.</summary>
    Public Property StaticID() As Long
        Get
            Return wl_enqID
        End Get
        Set(ByVal value As Long)
            wl_enqID = value
        End Set
    End Property

    ''' <summary>The caller's link table the new row is added to.</summary>
    Public Property dt_FollowUpEnqLink() As DataTable
        Get
            Return dt_FollowupLink
        End Get
        Set(ByVal value As DataTable)
            dt_FollowupLink = value
        End Set
    End Property

    Private Sub frmFollowupLink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            dtpLinkDate.Value = Today
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub wp_Fill()
        Try
            cboLinkType.DataSource = clsDataStore.Access.FillStatement("SELECT usrcID, usrcName FROM usrChild WHERE usrpID = " & modLogin.eUsrParent.AttachmentType & _
                                                                      " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName")
            cboLinkType.DisplayMember = "usrcName"
            cboLinkType.ValueMember = "usrcID"
            cboLinkType.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Function wf_Isvalid() As Boolean
        If Trim(txtFilePath.Text) = "" Then
            errProvider.SetError(txtFilePath, "Please enter or browse the file or address to link.")
            Return False
        End If
        errProvider.SetError(txtFilePath, "")
        ' The same link is added once per enquiry.
        If CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM EnquiryLink WHERE enqID = ? AND elFilePath = ?", wl_enqID, Trim(txtFilePath.Text))) > 0 Then
            MsgBox(Trim(txtFilePath.Text) & " is already added.", MsgBoxStyle.Information, "EQMS")
            Return False
        End If
        Return True
    End Function

    Private Sub wp_Add()
        Dim ls_Path As String = Trim(txtFilePath.Text)
        Dim ls_Name As String = wf_LinkName(ls_Path)
        Dim ls_Remarks As String = Mid(Trim(txtRemarks.Text), 1, 255)
        Dim ll_TypeID As Long = 0
        Dim ll_elID As Long
        Dim ldr_Row As DataRow
        If Not IsNothing(cboLinkType.SelectedValue) Then ll_TypeID = CLng(cboLinkType.SelectedValue)

        ll_elID = clsDataStore.Access.InsertStatement("INSERT INTO EnquiryLink(enqID,elFileName,elDate,elType_usrcID,elRemarks,elFilePath) VALUES(?, ?, ?, ?, ?, ?)", _
                                                      wl_enqID, ls_Name, Format(dtpLinkDate.Value, "yyyy-MM-dd"), ll_TypeID, ls_Remarks, ls_Path)
        ldr_Row = dt_FollowupLink.NewRow
        ldr_Row("elID") = ll_elID
        ldr_Row("enqID") = wl_enqID
        ldr_Row("elFilePath") = ls_Path
        ldr_Row("elFileName") = ls_Name
        ldr_Row("elDate") = dtpLinkDate.Value.Date
        ldr_Row("elType_usrcID") = ll_TypeID
        ldr_Row("elRemarks") = ls_Remarks
        dt_FollowupLink.Rows.Add(ldr_Row)
        MsgBox("Record Saved", MsgBoxStyle.Information, "EQMS")
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If wf_Isvalid() Then
                wp_Add()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnOpenDialogBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click
        Try
            Using lo_Dialog As New OpenFileDialog
                lo_Dialog.Filter = "All files(*.*)|*.*"
                If lo_Dialog.ShowDialog() = DialogResult.OK Then
                    txtFilePath.Text = lo_Dialog.FileName
                End If
            End Using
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

End Class
