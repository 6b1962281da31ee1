' Handles the enquiry form's document storage, its search grid and its lookup combo boxes.
' Attached files are copied into a per-enquiry folder under DMSPath named by wl_enqID. They are
' deleted either from that folder or from the matching path under FTPURL, the FTP delete going
' ahead only after a listing probe succeeds. Clicking a grid row stores that row's first cell in
' wl_enqID and reloads the form, so the file helpers act on whichever enquiry was last selected.
' Search builds a filtered query for the current employee, while the parameter buttons open or
' reuse one shared frmParameter window and the refresh buttons reload the matching combo from
' usrChild.
Imports System.Data.SqlClient
Imports System.Net
Imports System.IO
Imports EQMS.clsFieldParser
Partial Public Class frmMyNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Works as an existence probe. It returns True when a ListDirectory request on DirPath, sent
    ''' with the shared FTP credentials, gets a response, and False when any step throws.
    ''' wf_DeleteFileFrom_FTP passes it a full file path rather than a folder.
    ''' </summary>
    Private Function wf_CheckDirectoryOnFTPDel(ByVal DirPath As String) As Boolean
        ' Starts True and only the Catch sets it False, so any exception (bad URI, rejected login,
        ' missing path) reads as "not found" rather than reaching the caller.
        Dim ReturnVal As Boolean = True
        'Filepath with file name
        Dim ws_FTPUserID As String
        Dim ws_FTPPWD As String
        Dim response As FtpWebResponse = Nothing

        Try
            ws_FTPUserID = FTPUserID
            ws_FTPPWD = FTPPassword

            'Create FTP object to connect to FTP server
            Dim request As FtpWebRequest = CType(WebRequest.Create(DirPath), FtpWebRequest)
            'Supply login credential
            request.Credentials = New NetworkCredential(ws_FTPUserID, ws_FTPPWD)
            'FTP request set to check the directory listing
            request.Method = WebRequestMethods.Ftp.ListDirectory

            'Response
            response = CType(request.GetResponse(), FtpWebResponse)
        Catch ex As Exception
            ReturnVal = False
        Finally
            ' The response is closed whether or not the request succeeded, so a probe does not
            ' leave an FTP connection open.
            If Not response Is Nothing Then response.Close()
        End Try

        Return ReturnVal
    End Function

    ''' <summary>
    ''' Makes sure the current enquiry's folder exists, then copies ws_FileFrom into it under
    ''' ws_FileName. For example, DMSPath "D:\Docs" with wl_enqID 42 gives
    ''' "D:\Docs\EQMS_DMS\Enquiry\42". Errors are shown in a message box rather than raised to the
    ''' caller.
    ''' </summary>
    Private Sub wp_DMS()
        Dim Path As String
        Try

            Dim strPath As String
            strPath = DMSPath
            ' wl_enqID must be set before this runs, for example by a grid click, because it names
            ' the target folder. wp_DeleteDMS builds the same path, so the copy and the delete
            ' agree on where files live.
            Path = strPath & "\EQMS_DMS\Enquiry\" & wl_enqID

            ' The folder is created before the copy because File.Copy fails when the destination
            ' folder does not exist.
            If Not wp_CheckDirectory(Path) Then
                wp_CreateDirectory(Path)
            End If

            If Not Path = "" Then
                wp_CopyFlieClientToServer(Path)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Reports whether the local folder exists using Directory.Exists; wp_DMS uses it to decide
    ''' whether to create the folder first.
    ''' </summary>
    Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean
        Try

            If Not Directory.Exists(FilePath) Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    ''' <summary>
    ''' Copies the file into FilePath under ws_FileName. File.Copy with no overwrite flag throws
    ''' when a file of that name is already there, and that error surfaces as a message box.
    ''' </summary>
    Private Sub wp_CopyFlieClientToServer(ByVal FilePath As String)
        Try
            System.IO.File.Copy(ws_FileFrom, FilePath & "\" & ws_FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Removes FileName from the current enquiry's local folder. When the file is absent nothing
    ''' happens and no message appears.
    ''' </summary>
    Private Sub wp_DeleteDMS(ByVal FileName As String)
        Try
            Dim strPath As String
            strPath = DMSPath
            If System.IO.File.Exists(strPath & "\EQMS_DMS\Enquiry\" & wl_enqID & "\" & FileName) = True Then
                System.IO.File.Delete(strPath & "\EQMS_DMS\Enquiry\" & wl_enqID & "\" & FileName)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the FTP path with the same layout as the local store but with forward slashes. For
    ''' example, FTPURL with enquiry 42 and file "a.pdf" gives FTPURL &amp;
    ''' "/EQMS_DMS/Enquiry/42/a.pdf". DeleteFile is sent only when the listing probe succeeds, so a
    ''' file that cannot be listed is skipped silently.
    ''' </summary>
    Private Sub wf_DeleteFileFrom_FTP(ByVal FileName As String)
        'Filepath with file name
        Dim ws_Srv_FilePath As String
        Dim ws_FTPUserID As String
        Dim ws_FTPPWD As String
        Dim response As FtpWebResponse = Nothing
        Dim ws_FTPDirectoryPath As String = String.Empty
        Try
            ws_Srv_FilePath = FTPURL
            ws_FTPUserID = FTPUserID
            ws_FTPPWD = FTPPassword

            ws_FTPDirectoryPath = ws_Srv_FilePath & "/EQMS_DMS/Enquiry/" & wl_enqID

            ' The probe gets the full file path, and a False result (missing file or any FTP
            ' error) means no delete request is made.
            If wf_CheckDirectoryOnFTPDel(ws_FTPDirectoryPath & "/" & FileName) = True Then
                'Create FTP request
                Dim request As FtpWebRequest = CType(WebRequest.Create(ws_FTPDirectoryPath & "/" & FileName), FtpWebRequest)
                ' Method set to delete the file from FTP location
                request.Method = WebRequestMethods.Ftp.DeleteFile
                'Supply login credential
                request.Credentials = New NetworkCredential(ws_FTPUserID, ws_FTPPWD)

                'Response
                response = CType(request.GetResponse(), FtpWebResponse)
                request = Nothing
            End If
        Catch ex As Exception
            ' Unlike the other helpers in this file, errors are passed on to the caller instead of
            ' being shown here, so the caller decides how to report a failed remote delete.
            Throw ex
        Finally
            ' Closes the delete response on both success and failure.
            If Not response Is Nothing Then response.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Loads the clicked enquiry into the form. wp_Clear runs first so values from the previous
    ''' enquiry do not carry over. The first cell of the current row then becomes wl_enqID, which
    ''' wp_Retrieve and the document helpers use.
    ''' </summary>
    Private Sub grdMyEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMyEnquiry.CellClick
        Try
            wp_CheckRightsOnGridClick()

            ' An empty grid has no CurrentRow, so leaving here avoids a null reference when
            ' reading the id below.
            If grdMyEnquiry.RowCount = 0 Then Exit Sub
            wp_Clear()

            wl_enqID = Me.grdMyEnquiry(0, Me.grdMyEnquiry.CurrentRow.Index).Value
            wp_Retrieve()


            ' The next follow-up controls are disabled after wp_Retrieve, so this locked state is
            ' what the user sees after any row is loaded.
            chkSFD.Enabled = False
            dtpNextFupDate.Enabled = False
            dtpNextFupTime.Enabled = False
            txtNextFupRemarks.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the search as a fixed column list from Enquiry, always limited to the logged-in
    ''' employee. It adds one Contains condition for each non-empty text box and one Equals
    ''' condition for each combo that has a selection. Boxes are checked in order with
    ''' HasSpecialChr, and the first that fails gets an error icon and stops the search, leaving the
    ''' grid unchanged. Boxes that are valid or empty have their icon cleared so an old error does
    ''' not linger.
    ''' </summary>
    Private Sub btnSerach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerach.Click
        Dim ClsConditionBuilder As New ClsConditionBuilder
        Try
            Me.Cursor = Cursors.WaitCursor

            ' enqTime is returned through FormatTimeField as hours and minutes joined by a colon,
            ' the same column shape btnShowAll_Click uses.
            Dim strSQL As String = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", clsFieldParser.TimeFormat.hhmm, ":") & ",CusID,enqName,enqContactPerson,enqAddress,enqTelephone,enqmoblie,enqemail" & _
             " FROM Enquiry"
            ClsConditionBuilder.BaseQuery = strSQL
            ' The employee condition is added before any user filter, so every search only returns
            ' enquiries belonging to ObjectForm.gl_EmpID.
            ClsConditionBuilder.Add("empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, Nothing, True)
            If txtSName.Text <> "" Then
                If HasSpecialChr(txtSName.Text) Then
                    ErrNewEnquiry.SetError(txtSName, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & ("',*,[,]"))
                    ' Exit Sub inside the Try still runs the Finally block, so the wait cursor is
                    ' reset even when validation stops the search.
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSName, "")
                    ' Contains matches the text anywhere in the column; the same check, clear and
                    ' add pattern repeats for each search box below.
                    ClsConditionBuilder.Add("enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSName, "")
            End If

            If txtSCPName.Text <> "" Then
                If HasSpecialChr(txtSCPName.Text) Then
                    ErrNewEnquiry.SetError(txtSCPName, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & ("',*,[,]"))
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSCPName, "")
                    ClsConditionBuilder.Add("enqcontactperson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSCPName.Text.Replace("'", "''"), Nothing, True)

                End If
            Else
                ErrNewEnquiry.SetError(txtSCPName, "")
            End If


            If txtSAddress.Text <> "" Then
                If HasSpecialChr(txtSAddress.Text) Then
                    ErrNewEnquiry.SetError(txtSAddress, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & ("',*,[,]"))
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSAddress, "")
                    ClsConditionBuilder.Add("enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSAddress.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSAddress, "")
            End If

            If txtSTelephone.Text <> "" Then
                If HasSpecialChr(txtSTelephone.Text) Then
                    ErrNewEnquiry.SetError(txtSTelephone, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & ("',*,[,]"))
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSTelephone, "")
                    ClsConditionBuilder.Add("enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSTelephone.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSTelephone, "")
            End If

            If txtSMobileNo.Text <> "" Then
                If HasSpecialChr(txtSMobileNo.Text) Then
                    ErrNewEnquiry.SetError(txtSMobileNo, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & ("',*,[,]"))
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSMobileNo, "")
                    ClsConditionBuilder.Add("enqmoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSMobileNo.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSMobileNo, "")
            End If

            If txtSEmailID.Text <> "" Then
                If HasSpecialChr(txtSEmailID.Text) Then
                    ErrNewEnquiry.SetError(txtSEmailID, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & ("',*,[,]"))
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSEmailID, "")
                    ClsConditionBuilder.Add("enqemail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSEmailID.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSEmailID, "")
            End If

            If txtSWebsite.Text <> "" Then
                If HasSpecialChr(txtSWebsite.Text) Then
                    ErrNewEnquiry.SetError(txtSWebsite, "A search string cannot contain any of the following characters:" & ControlChars.NewLine & ("',*,[,]"))
                    Exit Sub
                Else
                    ErrNewEnquiry.SetError(txtSWebsite, "")
                    ClsConditionBuilder.Add("enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSWebsite.Text.Replace("'", "''"), Nothing, True)
                End If
            Else
                ErrNewEnquiry.SetError(txtSWebsite, "")
            End If


            ' A combo adds a filter only when it has a selected value; with no selection the
            ' search ignores that field.
            If Not IsNothing(cboSCustomerType.SelectedValue) Then ClsConditionBuilder.Add("enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSCustomerType.SelectedValue, Nothing, True)
            If Not IsNothing(cboSRegion.SelectedValue) Then ClsConditionBuilder.Add("enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSRegion.SelectedValue, Nothing, True)

            ' GetQuery merges the base query with the added conditions, so ORDER BY has to be
            ' appended afterwards. It lists the highest enqID first.
            strSQL = ClsConditionBuilder.GetQuery()
            strSQL &= "  ORDER BY Enquiry.enqID Desc"

            wp_FillSearchData(strSQL)

            Me.Cursor = Cursors.Arrow

            ' The total label is updated only when lg_LicenseType is not 0; with 0 it is left as
            ' it was.
            If lg_LicenseType = 0 Then
            Else
                lblEnqTotal.Visible = True
                lblEnqTotal.Text = "Filtered Enquiries"
                lblEnqTotal.ForeColor = Color.Black
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            ' Resets the cursor on every exit: normal end, early validation exit or error.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Lists every enquiry of the logged-in employee, newest first, with the same columns as the
    ''' search. The query runs twice, once to bind the grid and once to fill odt_enquiry, so each
    ''' holds its own table.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Dim strSQL As String
        Try
            Me.Cursor = Cursors.WaitCursor
            strSQL = "SELECT enqID,enqDate," & ClsFieldParser.FormatTimeField("enqTime", clsFieldParser.TimeFormat.hhmm, ":") & ",CusID,enqName,enqContactPerson,enqAddress,enqTelephone,enqmoblie,enqemail " & _
                                " FROM Enquiry WHERE empid =" & ObjectForm.gl_EmpID & " Order by EnqId Desc"
            grdMyEnquiry.DataSource = clsDataStore.Access.FillStatement(strSQL)
            odt_enquiry = clsDataStore.Access.FillStatement(strSQL)
            ' No row starts out selected, so the form is loaded only when the user clicks a row.
            grdMyEnquiry.ClearSelection()

            If lg_LicenseType = 0 Then
            Else
                lblEnqTotal.Visible = True
                lblEnqTotal.Text = "All Enquiries"
                lblEnqTotal.ForeColor = Color.Black
            End If

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the customer picker modally with this form's Name in ws_FormName; execution waits here
    ''' until that dialog closes.
    ''' </summary>
    Private Sub btnCustOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustOpen.Click
        Dim ofrmCustomer As New frmEnquiryCustomer

        Try
            ofrmCustomer.ws_FormName = Me.Name
            ofrmCustomer.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The product buttons here and below only delegate to their detail routines and turn any error
    ''' into a message box.
    ''' </summary>
    Private Sub btnProdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdAdd.Click
        Try
            wp_AddProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnProdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdEdit.Click
        Try
            wp_EditProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnProdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProdDelete.Click
        Try
            wp_DeleteProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the name validation icon as soon as the user edits the field.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        Try
            ErrNewEnquiry.SetError(txtName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the parameter window as an MDI child of the main window, or brings forward the one
    ''' already held in ObjectForm.ObjFrmParameter. Either way its type combo is preset to Region
    ''' and focus goes to the name box. A value added there does not appear in cboRegion until the
    ''' refresh button is used.
    ''' </summary>
    Private Sub btnAddRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRegion.Click

        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = BasCommon.ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Region)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Region)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRefreshRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshRegion.Click
        Try
            ' Reloads cboRegion; wp_RefreshComboBox maps 2 to the region combo.
            wp_RefreshComboBox(2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same open-or-reuse pattern as the region button, preset to CustomerType; btnRefreshCustType
    ''' reloads the combo afterwards.
    ''' </summary>
    Private Sub btnAddCustomerType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustomerType.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = BasCommon.ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.CustomerType)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.CustomerType)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRefreshCustType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCustType.Click
        Try
            ' Reloads cboCustType; 1 is the customer type case in wp_RefreshComboBox.
            wp_RefreshComboBox(1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same open-or-reuse pattern, preset to Source; the source refresh button reloads cboSource.
    ''' </summary>
    Private Sub btnAddSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSource.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = BasCommon.ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Source)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Source)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub btnRefreshSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSource.Click
        Try
            ' Reloads cboSource; 3 is the source case.
            wp_RefreshComboBox(3)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Same open-or-reuse pattern, preset to Priority; the priority refresh button reloads
    ''' cboPriority.
    ''' </summary>
    Private Sub btnAddPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPriority.Click
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = BasCommon.ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Priority)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = CInt(eUsrParent.Priority)
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Private Sub bntRefreshPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntRefreshPriority.Click
        Try
            ' Reloads cboPriority; 4 is the priority case.
            wp_RefreshComboBox(4)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The number selects which combo to reload: 1 customer type, 2 region, 3 source, 4 priority;
    ''' any other value changes nothing. Each case binds the active usrChild rows of that parameter
    ''' type sorted by name, showing usrcName and using usrcID as the value.
    ''' </summary>
    Private Sub wp_RefreshComboBox(ByVal number As Int16)
        Dim ls_sql As String

        Try
            Select Case number

                Case 1
                    Try
                        ' Only active rows are listed; ClsValueParser.BooleanValue(True) supplies
                        ' the value compared with usrcIsActive.
                        ls_sql = "SELECT usrcID, usrcName from usrChild Where usrpID =" & eUsrParent.CustomerType & "" _
                                & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"

                        cboCustType.DataSource = clsDataStore.Access.FillStatement(ls_sql)
                        cboCustType.DisplayMember = "usrcName"
                        cboCustType.ValueMember = "usrcID"

                        If (cboCustType.Items.Count > 0) Then
                            ' Setting index 0 and then -1 leaves the newly bound combo blank
                            ' instead of preselecting the first item, so the user has to choose.
                            ' The Count guard skips this for an empty list, where index 0 would
                            ' throw.
                            cboCustType.SelectedIndex = 0
                            cboCustType.SelectedIndex = -1
                        End If

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
                    End Try
                Case 2
                    ls_sql = "SELECT usrcID, usrcName from usrChild Where usrpID = " & eUsrParent.Region & "" _
                             & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"

                    cboRegion.DataSource = clsDataStore.Access.FillStatement(ls_sql)
                    cboRegion.DisplayMember = "usrcName"
                    cboRegion.ValueMember = "usrcID"

                    If cboRegion.Items.Count > 0 Then
                        ' Same blank-after-bind step as the customer type case.
                        cboRegion.SelectedIndex = 0
                        cboRegion.SelectedIndex = -1
                    End If

                Case 3
                    ls_sql = "SELECT usrcID, usrcName from usrChild Where usrpID = " & eUsrParent.Source & "" _
                            & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"

                    cboSource.DataSource = clsDataStore.Access.FillStatement(ls_sql)
                    cboSource.DisplayMember = "usrcName"
                    cboSource.ValueMember = "usrcID"

                    If cboSource.Items.Count > 0 Then
                        ' Same blank-after-bind step, applied to the source combo.
                        cboSource.SelectedIndex = 0
                        cboSource.SelectedIndex = -1
                    End If

                Case 4
                    ls_sql = "select usrcID, usrcName from usrChild Where usrpID = " & eUsrParent.Priority & "" _
                             & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"

                    cboPriority.DataSource = clsDataStore.Access.FillStatement(ls_sql)
                    cboPriority.DisplayMember = "usrcName"
                    cboPriority.ValueMember = "usrcID"

                    If cboPriority.Items.Count > 0 Then
                        ' Same blank-after-bind step, applied to the priority combo.
                        cboPriority.SelectedIndex = 0
                        cboPriority.SelectedIndex = -1
                    End If
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub


End Class
