' Builds a tree of the current employee's ad hoc teams and ad hoc employees, lays out the enquiry
' and follow-up grids, binds search results, and opens files and quotation reports for the
' selected enquiry. Files come from three sources: a path stored in a grid row, a copy from the
' DMS folder, or a download from an FTP server. DMS and FTP files are located by the form's
' wl_enqID. The quotation viewer reads wl_QhID, which a cell click in grdQuotation sets first.
' Most methods catch their own errors and show them in a message box; the FTP download instead
' passes its errors to wp_ViewFTP_File, which shows them.
Imports System.Data.SqlClient
Imports System.IO
Imports System.ComponentModel.ComponentResourceManager
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Net
Imports System.Net.Mail

Partial Public Class frmAdhocTeamEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Private Variables "
#End Region

#Region "Methods"

#Region "CreateMyAdhocTeamTree"

    ''' <summary>
    ''' Builds the tree under a root node for the employee in ObjectForm.gl_EmpID. The root has an
    ''' "Adhoc Team" branch holding each team the employee reports for, with that team's owner and
    ''' members, and an "Adhoc Employee" branch holding the ad hoc employees who report to them.
    ''' Nodes are appended to whatever tvMyAdhocTeam already holds. Any exception stops the build,
    ''' and the nodes added so far stay in the tree.
    ''' </summary>
    Private Sub wp_CreateTreeView()
        Dim dtrOwner As DataRow
        Dim dtrAdhocTeam As DataRow
        Dim dtrAdhocEmp As DataRow
        Dim strSQL As String
        Dim dt_AdhocTeam As DataTable
        Dim dt_AdhocEmp As DataTable
        Dim dt_AdhocEmployee As DataTable
        Dim objEmployeeTree As TreeNode
        Try
            Dim dt_Owner As DataTable

            Dim objAdhocTeamTree As TreeNode
            Dim objAdhocTeammember As TreeNode
            Dim objOwner As TreeNode
            Dim objAdhoctEmp As TreeNode
            Dim objAdhoctEmpMember As TreeNode

            ' The filter is on a single empID, so the outer loop normally runs once; if no row
            ' matches, no nodes are added.
            strSQL = "SELECT empName,empID FROM Employee WHERE empID =" & ObjectForm.gl_EmpID
            dt_Owner = clsDataStore.Access.FillStatement(strSQL)
            For Each dtrOwner In dt_Owner.Rows

                objEmployeeTree = tvMyAdhocTeam.Nodes.Add(dtrOwner.Item("empName"))
                objEmployeeTree.Tag = dtrOwner.Item("empID")

                strSQL = "SELECT  " & _
                                   "adhocteam.attID,adhocteam.tID, " & _
                                   "Team.tName " & _
                                   "FROM adhocteam LEFT JOIN Team ON adhocteam.tID = Team.tID " & _
                                   "WHERE adhocteam.attReportingTo_EmpID=" & ObjectForm.gl_EmpID

                dt_AdhocTeam = clsDataStore.Access.FillStatement(strSQL)
                ' Title nodes carry fixed string tags ("TeamTitle", "EmployeeTitle"). These keep
                ' them apart from team nodes, tagged "T" plus the team ID, and person nodes,
                ' tagged with the raw empID.
                objAdhocTeamTree = objEmployeeTree.Nodes.Add("Adhoc Team")
                objAdhocTeamTree.Tag = "TeamTitle"
                For Each dtrAdhocTeam In dt_AdhocTeam.Rows

                    objAdhocTeammember = objAdhocTeamTree.Nodes.Add(dtrAdhocTeam.Item("tName"))
                    objAdhocTeammember.Text = dtrAdhocTeam.Item("tName")
                    ' For example, tID 5 gives the tag "T5". The prefix keeps a team ID from being
                    ' mistaken for an employee ID held in a person node's tag.
                    objAdhocTeammember.Tag = "T" & dtrAdhocTeam.Item("tID")

                    ' A team's owner is the empID stored on the Team row itself. It appears as a
                    ' child of the team node with " (Owner)" added to the name, ahead of the
                    ' member nodes.
                    strSQL = "SELECT Employee.empName,Team.EmpID FROM Team LEFT JOIN Employee ON Team.empID = Employee.empID WHERE Team.tid=" & dtrAdhocTeam.Item("tid")
                    Dim dt_AdhocTeamOwner As DataTable = clsDataStore.Access.FillStatement(strSQL)

                    Dim dtrAdhocTeamOwner As DataRow


                    For Each dtrAdhocTeamOwner In dt_AdhocTeamOwner.Rows
                        ' Nodes.Add takes the ID as the initial text. The next line replaces that
                        ' text with the display name, so the ID survives only in the Tag.
                        objOwner = objAdhocTeammember.Nodes.Add(dtrAdhocTeamOwner.Item("EmpID"))
                        objOwner.Text = dtrAdhocTeamOwner.Item("empName") & " (Owner)"
                        objOwner.Tag = dtrAdhocTeamOwner.Item("EmpID")
                    Next

                    ' Members come from TeamEmployee. Because of the inner join, only rows with a
                    ' matching Employee record produce nodes.
                    strSQL = "SELECT " & _
                        "TeamEmployee.teID, TeamEmployee.tID, " & _
                        "Employee.empName,Employee.empID " & _
                        "FROM TeamEmployee INNER JOIN Employee ON TeamEmployee.empID = Employee.empID " & _
                        "WHERE tID=" & dtrAdhocTeam.Item("tID")
                    dt_AdhocEmp = clsDataStore.Access.FillStatement(strSQL)

                    For Each dtrAdhocEmp In dt_AdhocEmp.Rows

                        objAdhoctEmpMember = objAdhocTeammember.Nodes.Add(dtrAdhocEmp.Item("empid"))
                        objAdhoctEmpMember.Text = dtrAdhocEmp.Item("empName")
                        objAdhoctEmpMember.Tag = dtrAdhocEmp.Item("empid")
                    Next
                Next

                objAdhoctEmp = objEmployeeTree.Nodes.Add("Adhoc Employee")
                objAdhoctEmp.Tag = "EmployeeTitle"
                ' Filtering on AdhocEmployee.ateReportingTo_EmpID drops the rows where the left
                ' join found no AdhocEmployee match. The result is therefore only employees
                ' attached to the current reporting employee.
                strSQL = "SELECT " & _
                                "AdhocEmployee.ateID, AdhocEmployee.ateReportingTo_EmpID, " & _
                                "Employee.empName, AdhocEmployee.ateReportingTo_EmpID, " & _
                                "AdhocEmployee.empID " & _
                                "FROM Employee LEFT JOIN AdhocEmployee ON Employee.empID = AdhocEmployee.empID " & _
                                "WHERE AdhocEmployee.ateReportingTo_EmpID=" & ObjectForm.gl_EmpID

                dt_AdhocEmployee = clsDataStore.Access.FillStatement(strSQL)

                For Each dtrAdhocEmp In dt_AdhocEmployee.Rows
                    objAdhoctEmpMember = objAdhoctEmp.Nodes.Add(dtrAdhocEmp.Item("empid"))
                    objAdhoctEmpMember.Text = dtrAdhocEmp.Item("empName")
                    objAdhoctEmpMember.Tag = dtrAdhocEmp.Item("empid")
                Next
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        Finally
            ' Clears the locals whether or not the build failed. The tree nodes themselves stay
            ' owned by tvMyAdhocTeam.
            dtrAdhocTeam = Nothing
            dtrAdhocEmp = Nothing
            dtrOwner = Nothing
            strSQL = Nothing
            dt_AdhocTeam = Nothing
            dt_AdhocEmp = Nothing
            dt_AdhocEmployee = Nothing
            objEmployeeTree = Nothing
        End Try
    End Sub

#End Region

#Region "Addtablestyles"

    ''' <summary>
    ''' Sets headers, widths and read-only state by column position. It needs grdEnquiry to already
    ''' hold at least ten columns in the order the search query returns them; otherwise the index
    ''' lookup throws and the catch reports it.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdEnquiry
                .Columns(0).HeaderText = "Enquiry No."
                .Columns(0).Width = 90
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Date"
                .Columns(1).Width = 90
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(2).HeaderText = "Time"
                .Columns(2).Width = 120
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                ' The fourth column is kept in the data source but hidden from the user.
                .Columns(3).Visible = False


                .Columns(4).HeaderText = "Customer Name"
                .Columns(4).Width = 150
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Employee"
                .Columns(5).Width = 150
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Contact Person Name"
                .Columns(6).Width = 150
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(7).HeaderText = "Address"
                .Columns(7).Width = 120
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Mobile No"
                .Columns(8).Width = 100
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(9).HeaderText = "Email ID"
                .Columns(9).Width = 100
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Replaces grdEnquiry's data source with the query result. The grid's columns then follow the
    ''' query's column order, which the positional layout in wp_AddTableStyles relies on.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try
            Dim ldt_AllData As DataTable
            ldt_AllData = clsDataStore.Access.FillStatement(ls_SQL)
            grdEnquiry.DataSource = ldt_AllData
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

#Region "View link file"

    ''' <summary>
    ''' Opens the file named in the "File Path" cell of the current follow-up link row with its
    ''' associated application. It checks that the file exists first, so a moved or deleted file
    ''' gives a message instead of a launch error.
    ''' </summary>
    Private Sub wp_ViewLinkfile()
        Try
            If grdFollowupLink.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "EQMS")
                Exit Sub
            End If

            If grdFollowupLink.RowCount > 0 Then
                Dim Filepath As String = CStr(grdFollowupLink.CurrentRow.Cells("File Path").Value)
                If File.Exists(Filepath) = True Then
                    System.Diagnostics.Process.Start(Filepath)
                Else
                    MsgBox("Please Check the File Path. File is Moved or Deleted.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Only acts when DMSEnable is set; otherwise it returns without any message. The first cell of
    ''' the current row is taken as the file name.
    ''' </summary>
    Private Sub wp_ViewAttachFile()
        Try
            If grdAttachment.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "EQMS")
                Exit Sub
            End If

            If DMSEnable = True Then
                Dim DMSFolderPath As String = DMSPath
                If Not Directory.Exists(DMSFolderPath) Then
                    MsgBox("Please select DMS Path, contact your system administrator", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                    Exit Sub
                End If

                If grdAttachment.RowCount > 0 Then
                    ' For example, with wl_enqID 42 and a file named a.pdf, the source is
                    ' DMSPath\EQMS_DMS\Enquiry\42\a.pdf.
                    Dim DMSfilepath As String = DMSPath + "\EQMS_DMS\Enquiry\" & wl_enqID & "\" & grdAttachment.CurrentRow.Cells(0).Value
                    If Not Directory.Exists("C:\Temp\EQMS_DMS") Then
                        Directory.CreateDirectory("C:\Temp\EQMS_DMS")
                    End If

                    ' The copy overwrites any file of that name in the local folder, since the
                    ' folder is shared by all enquiries.
                    File.Copy(DMSfilepath, "C:\Temp\EQMS_DMS\" & grdAttachment.CurrentRow.Cells(0).Value, True)
                    ' The local copy is opened, not the DMS file, so the application that opens it
                    ' works on the copy.
                    Process.Start("C:\Temp\EQMS_DMS\" & grdAttachment.CurrentRow.Cells(0).Value)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, its tool strip and the dashboard panel so they
    ''' match.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
            panelDashBoard.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Guards against an empty grid before delegating. wp_ViewFTP_File repeats the check for
    ''' callers that skip it.
    ''' </summary>
    Private Sub btnViewFTP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewFTP.Click
        Try
            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            Else
                MsgBox("Please select a record to view", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shows a wait cursor while the file is fetched. Errors rethrown by the download are caught
    ''' here and shown. When FTPEnable is off, nothing is done.
    ''' </summary>
    Private Sub wp_ViewFTP_File()
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdFTP.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If FTPEnable = True Then
                ' The first cell of the current FTP row is taken as the file name to fetch.
                wp_Download_File_From_FTP(grdFTP.CurrentRow.Cells(0).Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
        ' Placed after the Try block, so the cursor is restored once the catch has handled any
        ' error.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Downloads a file into a per-enquiry local folder and opens it. Unlike the DMS viewer's
    ''' shared folder, each enquiry gets its own folder, so same-named files from different
    ''' enquiries do not collide.
    ''' </summary>
    Private Sub wp_Download_File_From_FTP(ByVal ViewFileName As String)
        Dim ftpStream As Stream = Nothing
        Dim outputStream As FileStream = Nothing
        Dim sr As StreamReader = Nothing
        ' For example, wl_enqID 42 and file a.pdf give C:\Temp\EQMS_DMS\42\a.pdf locally and
        ' FTPURL/EQMS_DMS/Enquiry/42/a.pdf on the server.
        Dim LocalFilePath As String = "C:\Temp\EQMS_DMS\" & wl_enqID & "\" & ViewFileName
        Dim blnDownloaded As Boolean = False
        Try
            Dim strFTPURL, strPassword, strUserID As String
            strFTPURL = FTPURL
            strUserID = FTPUserID
            strPassword = FTPPassword

            ' "Not Defined" marks a setting that has not been configured. All three must be set
            ' before a connection is tried.
            If (strUserID <> "Not Defined" And strPassword <> "Not Defined" And strFTPURL <> "Not Defined") Then

                If Not Directory.Exists("C:\Temp\EQMS_DMS\" & wl_enqID) Then
                    Directory.CreateDirectory("C:\Temp\EQMS_DMS\" & wl_enqID)
                End If
                ' A file already downloaded for this enquiry is opened from its local folder and not fetched again.
                If File.Exists(LocalFilePath) = True Then
                    Process.Start(LocalFilePath)
                Else
                    Dim request As System.Net.FtpWebRequest = CType(System.Net.WebRequest.Create(strFTPURL & "/EQMS_DMS/Enquiry/" & wl_enqID & "/" & ViewFileName), System.Net.FtpWebRequest)
                    request.Credentials = New System.Net.NetworkCredential(strUserID, strPassword)
                    Dim response As System.Net.FtpWebResponse = CType(request.GetResponse(), System.Net.FtpWebResponse)
                    ftpStream = response.GetResponseStream()
                    outputStream = File.Create(LocalFilePath)
                    ' A VB array bound of 1024 gives a 1025-byte buffer; reads fill at most that
                    ' many bytes per pass.
                    Dim buffer As Byte() = New Byte(1024) {}
                    Dim readCount As Integer
                    readCount = ftpStream.Read(buffer, 0, buffer.Length)
                    While True
                        ' Stream.Read returns 0 only at the end of the stream. Each earlier pass
                        ' writes just the readCount bytes actually received.
                        If readCount = 0 Then
                            Exit While
                        End If
                        outputStream.Write(buffer, 0, readCount)
                        readCount = ftpStream.Read(buffer, 0, buffer.Length)
                    End While
                    outputStream.Flush()
                    outputStream.Close()
                    ' Set only after the whole file is written and closed. Any earlier failure
                    ' leaves it False, and the Finally block then deletes the partial file.
                    ' Without that, the cache check above would later open a truncated file.
                    blnDownloaded = True
                    Process.Start(LocalFilePath)
                End If

            Else
                MsgBox("Please verify the settings for" & vbCrLf & " - UserID" & vbCrLf & " - Password" & vbCrLf & " - Download Path", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "EQMS")
            End If
        Catch URIex As System.UriFormatException
            ' These rethrows pass the error up to wp_ViewFTP_File, which shows it to the user.
            Throw (URIex)
        Catch wEx As System.Net.WebException
            Throw (wEx)
        Catch ioEx As System.IO.IOException
            Throw (ioEx)
        Finally
            If (Not (sr) Is Nothing) Then
                sr.Close()
            ElseIf (Not (ftpStream) Is Nothing) Then
                ftpStream.Close()
            End If
            ' outputStream is non-null only once File.Create has run, so the delete targets a file
            ' this call created. Closing an already closed stream again does no harm.
            If (Not (outputStream) Is Nothing) Then
                outputStream.Close()
                If Not blnDownloaded Then
                    File.Delete(LocalFilePath)
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same path as the View button, but an empty grid is ignored silently.
    ''' </summary>
    Private Sub grdFTP_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdFTP.DoubleClick
        Try
            If grdFTP.Rows.Count > 0 Then
                wp_ViewFTP_File()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' wl_QhID above zero is taken as a selected quotation. It is set by grdQuotation_CellClick
    ''' before this button is used.
    ''' </summary>
    Private Sub btnViewQuotation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewQuotation.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If wl_QhID > 0 Then
                wp_GetReport()
            Else
                MsgBox("Please select the record to view", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "EQMS")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub grdQuotation_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdQuotation.CellClick
        Try
            If grdQuotation.RowCount > 0 Then
                ' Stores the first column of the current row as the quotation ID for
                ' btnViewQuotation_Click.
                wl_QhID = grdQuotation.Item(0, grdQuotation.CurrentRow.Index).Value
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the report modally for wl_QhID. A form shown with ShowDialog is not disposed when it
    ''' closes, so the Finally block disposes it.
    ''' </summary>
    Private Sub wp_GetReport()
        Dim objReport As New frmReport
        Try
            objReport.wl_ID = wl_QhID
            objReport.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        Finally
            objReport.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Needs at least eight follow-up columns. Columns four to seven start hidden;
    ''' chkShowNextDetail reveals them.
    ''' </summary>
    Private Sub wp_AddTblStyleFollowup()
        Try
            With grdFollowUp
                .Columns(0).Width = 120
                .Columns(1).Width = 100
                .Columns(2).Width = 120
                .Columns(3).Width = 120
                .Columns(4).Visible = False
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(7).Visible = False

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Shows or hides the follow-up columns at positions four to seven, matching the initial layout
    ''' from wp_AddTblStyleFollowup. Widths are reapplied on each show.
    ''' </summary>
    Private Sub chkShowNextDetail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowNextDetail.CheckedChanged
        Try
            If (chkShowNextDetail.Checked = True) Then
                With grdFollowUp
                    .Columns(4).Visible = True
                    .Columns(4).Width = 150
                    .Columns(5).Visible = True
                    .Columns(5).Width = 150
                    .Columns(6).Visible = True
                    .Columns(6).Width = 150
                    .Columns(7).Visible = True
                    .Columns(7).Width = 100
                End With
            Else
                With grdFollowUp
                    .Columns(4).Visible = False
                    .Columns(5).Visible = False
                    .Columns(6).Visible = False
                    .Columns(7).Visible = False
                End With
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

#End Region
End Class
