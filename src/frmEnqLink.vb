''' <summary>
''' Modal "add link" dialog of the enquiry screens (frmNewEnquiry, frmMyNewEnquiry: btnAddLink, with
''' StaticID 0 and the screen's link table odt_EnqLink). It appends one row to EnquiryLink (the
''' caller's table: elFilePath = the linked file or address, elFileName = its last part, elDate,
''' elType_usrcID = a document type, usrChild usrpID modLogin.eUsrParent.AttachmentType, elRemarks);
''' elID and enqID keep their default 0, and the caller shows the row and saves it with the enquiry.
''' The file is only linked, not copied.
''' </summary>
Public Class frmEnqLink

    Private wl_StaticID As Long
    Private odt_EnqLink As DataTable

    ''' <summary>Always 0 (add) from the callers; OK adds a row only then.</summary>
    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal value As Long)
            wl_StaticID = value
        End Set
    End Property

    ''' <summary>The caller's link table the new row is added to.</summary>
    Public Property EnquiryLink() As DataTable
        Get
            Return odt_EnqLink
        End Get
        Set(ByVal value As DataTable)
            odt_EnqLink = value
        End Set
    End Property

    Private Sub frmEnqLink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        ' The same link is added once (rows flagged IsDeleted do not count).
        If odt_EnqLink.Select("elFilePath = '" & Trim(txtFilePath.Text).Replace("'", "''") & "' AND IsDeleted = False").Length > 0 Then
            MsgBox(Trim(txtFilePath.Text) & " is already added.", MsgBoxStyle.Information, "EQMS")
            Return False
        End If
        Return True
    End Function

    Private Sub wp_Add()
        Dim ldr_Row As DataRow = odt_EnqLink.NewRow
        ldr_Row("elFilePath") = Trim(txtFilePath.Text)
        ldr_Row("elFileName") = wf_LinkName(Trim(txtFilePath.Text))
        ldr_Row("elDate") = dtpLinkDate.Value.Date
        If IsNothing(cboLinkType.SelectedValue) Then
            ldr_Row("elType_usrcID") = 0
        Else
            ldr_Row("elType_usrcID") = cboLinkType.SelectedValue
        End If
        ldr_Row("elRemarks") = Mid(Trim(txtRemarks.Text), 1, 255)
        odt_EnqLink.Rows.Add(ldr_Row)
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If wl_StaticID = 0 AndAlso wf_Isvalid() Then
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
