Imports System.IO
Imports Microsoft.Office.Interop

''' <summary>
''' Form that loads enquiry rows from an Excel sheet, checks them, and inserts them into the Enquiry
''' table. btnImport only picks the file path. btnUpload checks the header row through Excel
''' automation, reads the sheet into ds_Enquiry through the Jet OLE DB provider, and validates the
''' dates. btnSave then starts Tmrupload, whose ticks insert the rows in batches. The edition and
''' the form name decide the column layout and which optional columns are checked and written.
''' </summary>
Public Class frmUploadEnquiry
    Dim _connection As OleDb.OleDbConnection
    Dim da As OleDb.OleDbDataAdapter
    Dim _command As OleDb.OleDbCommand
    ''' <summary>
    ''' Holds the sheet rows between steps. wp_Upload fills it, wf_DataValidation reads it, btnSave
    ''' counts it, and each timer tick removes the rows it has inserted until the table is empty.
    ''' </summary>
    Dim ds_Enquiry As New DataSet
    ''' <summary>
    ''' Flags passed to wf_CheckModuleRights and read right after it. bw_Add decides whether
    ''' btnImport and btnSave can be used.
    ''' </summary>
    Private bw_Add, bw_Modify, bw_Delete As Boolean
    ''' <summary>
    ''' Employee id written into every inserted row. It comes from the combo, from gl_EmpID for
    ''' "MyEnquiry", or is set to 1 in edition 6. It is 0 until one of those assigns it, which is
    ''' the same id the "&lt;Unsigned&gt;" entry carries.
    ''' </summary>
    Private wl_EmpID As Long
    Private ws_FormName As String
    ''' <summary>
    ''' Row count taken when Save is pressed. It stays fixed while rows are removed and serves as
    ''' the denominator of the progress label.
    ''' </summary>
    Private Wl_totalCount As Long
    ''' <summary>
    ''' Sheet column numbers (1-based) of each expected header. Every field is 0 until
    ''' wp_SetControlEdition sets it, so header validation only works after that call.
    ''' </summary>
    Private ow_ExcelColumn As sExcelUploadColumn

    ''' <summary>
    ''' In edition 6 only seven fields get numbers; MobileNo, Website and both follow-up fields stay
    ''' at 0 and are never read there.
    ''' </summary>
    Structure sExcelUploadColumn
        Dim EnquiryDate As Integer
        Dim CustomerName As Integer
        Dim ContactPersonName As Integer
        Dim Address As Integer
        Dim TelephoneNo As Integer
        Dim MobileNo As Integer
        Dim Email As Integer
        Dim Website As Integer
        Dim EnquiryRemarks As Integer
        Dim NextFollowupDate As Integer
        Dim NextFollowupRemarks As Integer
    End Structure

    ''' <summary>
    ''' "MyEnquiry" selects module right 58, hides the employee picker and stamps rows with the
    ''' logged-in employee. Any other value uses right 20 and the employee chosen in the combo.
    ''' </summary>
    Public Property SetFormName() As String
        Get
            Return ws_FormName
        End Get
        Set(ByVal Value As String)
            ws_FormName = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens the workbook in Excel and compares each row-1 cell at the column number from
    ''' ow_ExcelColumn with its expected header text. It returns True only when every check for the
    ''' current edition passes. The first mismatch shows which header to rename and returns False.
    ''' </summary>
    Private Function wf_HeaderValidation(ByVal FileName As String) As Boolean
        Dim xlWB As Excel.Workbook
        Dim xlApp As Excel.Application
        Dim sFileName As String
        Dim Result As Boolean
        Dim xlSheet As Excel.Worksheet
        Dim HeaderText As Object
        Try
            sFileName = FileName
            ' A separate Excel instance is started for this check; the Finally block closes and
            ' quits it on every path.
            xlApp = New Excel.Application
            xlWB = xlApp.Workbooks.Open(sFileName)
            Try
                ' The sheet must be named Sheet1, the same name the Jet query in wp_Upload reads.
                ' Exit Function here returns False, and Finally still runs.
                xlSheet = xlWB.Worksheets("Sheet1")
            Catch ex As Exception
                MsgBox("Please Check The Excel Sheet Name", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                Exit Function
            End Try

            ' Exit Try on a mismatch jumps past the remaining checks to Finally. The function then
            ' ends without reaching Return, so it yields the default False.
            HeaderText = xlSheet.Cells(1, ow_ExcelColumn.EnquiryDate).Value
            If (HeaderText = "EnquiryDate") Then
                Result = True
            Else
                Result = False
                MsgBox("Please correct the Header Name From  " & HeaderText & "  To EnquiryDate", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                Exit Try
            End If
            HeaderText = xlSheet.Cells(1, ow_ExcelColumn.CustomerName).Value
            If (HeaderText = "CustomerName") Then
                Result = True
            Else
                Result = False
                MsgBox("Please correct the Header Name From  " & HeaderText & "  To CustomerName", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                Exit Try
            End If
            HeaderText = xlSheet.Cells(1, ow_ExcelColumn.ContactPersonName).Value
            If (HeaderText = "ContactPersonName") Then
                Result = True
            Else
                Result = False
                MsgBox("Please correct the Header Name From  " & HeaderText & "  To ContactPersonName", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                Exit Try
            End If
            HeaderText = xlSheet.Cells(1, ow_ExcelColumn.Address).Value
            If (HeaderText = "Address") Then
                Result = True
            Else
                Result = False
                MsgBox("Please correct the Header Name From  " & HeaderText & "  To Address", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                Exit Try
            End If
            HeaderText = xlSheet.Cells(1, ow_ExcelColumn.TelephoneNo).Value
            If (HeaderText = "TelephoneNo") Then
                Result = True
            Else
                Result = False
                MsgBox("Please correct the Header Name From  " & HeaderText & "  To TelephoneNo", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                Exit Try
            End If
            ' MobileNo, Website and the two follow-up headers are checked only for editions 1, 2,
            ' 3, 4 and 7; other editions skip those columns entirely.
            Select Case modLogin.lg_Edition
                Case 1, 2, 3, 4, 7
                    HeaderText = xlSheet.Cells(1, ow_ExcelColumn.MobileNo).Value
                    If (HeaderText = "MobileNo") Then
                        Result = True
                    Else
                        Result = False
                        MsgBox("Please correct the Header Name From  " & HeaderText & "  To MobileNo", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                        Exit Try
                    End If
            End Select
            HeaderText = xlSheet.Cells(1, ow_ExcelColumn.Email).Value
            If (HeaderText = "Email") Then
                Result = True
            Else
                Result = False
                MsgBox("Please correct the Header Name From  " & HeaderText & "  To Email", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                Exit Try
            End If
            Select Case modLogin.lg_Edition
                Case 1, 2, 3, 4, 7
                    HeaderText = xlSheet.Cells(1, ow_ExcelColumn.Website).Value
                    If (HeaderText = "Website") Then
                        Result = True
                    Else
                        Result = False
                        MsgBox("Please correct the Header Name From  " & HeaderText & "  To Website", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                        Exit Try
                    End If
            End Select
            HeaderText = xlSheet.Cells(1, ow_ExcelColumn.EnquiryRemarks).Value
            If (HeaderText = "EnquiryRemarks") Then
                Result = True
            Else
                Result = False
                MsgBox("Please correct the Header Name From  " & HeaderText & "  To EnquiryRemarks", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                Exit Try
            End If
            Select Case modLogin.lg_Edition
                Case 1, 2, 3, 4, 7
                    HeaderText = xlSheet.Cells(1, ow_ExcelColumn.NextFollowupDate).Value
                    If (HeaderText = "NextFollowupDate") Then
                        Result = True
                    Else
                        Result = False
                        MsgBox("Please correct the Header Name From  " & HeaderText & "  To NextFollowupDate", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                        Exit Try
                    End If

                    HeaderText = xlSheet.Cells(1, ow_ExcelColumn.NextFollowupRemarks).Value
                    If (HeaderText = "NextFollowupRemarks") Then
                        Result = True
                    Else
                        Result = False
                        MsgBox("Please correct the Header Name From  " & HeaderText & "  To NextFollowupRemarks", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                        Exit Try
                    End If
            End Select
            ' Return captures the value before Finally runs, so resetting the local Result there
            ' does not change what the caller gets.
            Return Result
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        Finally
            ' Closing the workbook, quitting Excel and forcing a collection plus pending
            ' finalizers releases the COM objects, so the Excel process can end and the file is no
            ' longer held open when Jet reads it next.
            xlSheet = Nothing
            If xlWB IsNot Nothing Then
                xlWB.Close()
            End If
            xlWB = Nothing
            If xlApp IsNot Nothing Then
                xlApp.Quit()
            End If
            xlApp = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
            sFileName = Nothing
            Result = False
        End Try
    End Function

    ''' <summary>
    ''' Applies the add right to the toolbar and the import button, using module right 58 for
    ''' "MyEnquiry" and 20 otherwise. When gl_ProfileID is -1 no control is touched, so everything
    ''' keeps its designer state.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID <> -1 Then
                ' The form name is read through the shared ObjectForm.ObjFrmUploadEnquiry
                ' reference rather than through Me.
                If ObjectForm.ObjFrmUploadEnquiry.SetFormName = "MyEnquiry" Then
                    wf_CheckModuleRights(58, bw_Add, bw_Modify, bw_Delete)
                Else
                    wf_CheckModuleRights(20, bw_Add, bw_Modify, bw_Delete)
                End If
                'actions which user can do
                If bw_Add = False Then
                    ' Toolbar items 0 and 2 and btnImport all follow bw_Add; the block below
                    ' touches item 2 again only when both rights agree.
                    TlStrip.Items(0).Enabled = False
                    TlStrip.Items(2).Enabled = False
                    btnImport.Enabled = False
                ElseIf bw_Add = True Then
                    TlStrip.Items(0).Enabled = True
                    TlStrip.Items(2).Enabled = True
                    btnImport.Enabled = True
                End If
                If bw_Modify = False And bw_Add = False Then
                    TlStrip.Items(2).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    TlStrip.Items(2).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Styles the grid by column index 0 to 10, so it relies on the eleven columns created by
    ''' wp_GiveHeaderNameToGrid. Each DataPropertyName equals an Excel header name, so a sheet table
    ''' loaded later binds to these same columns by name.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdEnquiry
                .Columns(0).HeaderText = "EnquiryDate"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(0).DataPropertyName = "EnquiryDate"

                .Columns(1).HeaderText = "Name"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 200
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).DataPropertyName = "CustomerName"

                .Columns(2).HeaderText = "Contact Person"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 190
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).DataPropertyName = "ContactPersonName"

                .Columns(3).HeaderText = "Address"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 250
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).DataPropertyName = "Address"

                .Columns(4).HeaderText = "Telephone"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 120
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).DataPropertyName = "TelephoneNo"

                .Columns(5).HeaderText = "Mobile"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 150
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).DataPropertyName = "MobileNo"

                .Columns(6).HeaderText = "Email"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 90
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).DataPropertyName = "Email"

                .Columns(7).HeaderText = "Website"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 90
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(7).DataPropertyName = "Website"

                .Columns(8).HeaderText = "Enquiry Remarks"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).Width = 150
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).DataPropertyName = "EnquiryRemarks"

                .Columns(9).HeaderText = "NextFollowupDate"
                .Columns(9).ReadOnly = True
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).Width = 110
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(9).DataPropertyName = "NextFollowupDate"

                .Columns(10).HeaderText = "NextFollowupRemarks"
                .Columns(10).ReadOnly = True
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).Width = 110
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(10).DataPropertyName = "NextFollowupRemarks"
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Walks every loaded row. It requires a valid EnquiryDate in every row and, for editions 1, 2,
    ''' 3, 4 and 7, a valid NextFollowupDate wherever one is filled in. The first bad row shows its
    ''' cell position and stops with False.
    ''' </summary>
    Private Function wf_DataValidation() As Boolean
        ' Starts at 2 because spreadsheet row 1 holds the headers. For example, the third DataRow
        ' is reported as A4.
        Dim i As Integer = 2
        Dim row As DataRow
        Dim Result As Boolean
        Try
            For Each row In ds_Enquiry.Tables(0).Rows
                ' IsDate returns False for DBNull, so an empty EnquiryDate cell fails just like
                ' text does.
                If (IsDate(row("EnquiryDate"))) Then
                    Result = True
                Else
                    Result = False
                    MsgBox("Data Mismatch.Please enter Date in EnquiryDate At the position A: " & i, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                    Exit Try
                End If
                Select Case modLogin.lg_Edition
                    Case 1, 2, 3, 4, 7
                        ' A blank follow-up date is allowed here; the timer tick replaces it with
                        ' today's date when inserting.
                        If Not IsDBNull(row("NextFollowupDate")) AndAlso Not IsDate(row("NextFollowupDate")) Then
                            Result = False
                            MsgBox("Data Mismatch.Please enter Date in NextFollowupDate At the position J: " & i, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                            Exit Try
                        End If
                End Select
                i = i + 1
            Next
            ' With no data rows the loop never runs and Result stays False, so a sheet holding
            ' only headers is never shown or saved.
            Return Result
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Function

    ''' <summary>
    ''' The WHERE 1 &lt;&gt; 1 condition returns no rows but still yields the column schema. The
    ''' aliases rename the Enquiry fields to the Excel header names, giving the empty grid the
    ''' eleven columns wp_AddTableStyles styles.
    ''' </summary>
    Private Sub wp_GiveHeaderNameToGrid()
        Try
            Dim Str As String = String.Empty
            Str = "SELECT enqDate as [EnquiryDate]," & _
              "enqName as [CustomerName]," & _
              "enqContactPerson as [ContactPersonName]," & _
              "enqAddress as [Address]," & _
              "enqTelephone as [TelephoneNo]," & _
              "enqMoblie as [MobileNo]," & _
              "enqemail as [Email]," & _
              "enqWebsite as [Website]," & _
              "enqRemarks as [EnquiryRemarks]," & _
              "enqNextFupDate as [NextFollowupDate]," & _
              "enqNextFupRemarks as [NextFollowupRemarks] " & _
              " FROM Enquiry WHERE 1 <> 1"
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(Str)
            wp_AddTableStyles()
            Str = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub wpFillEmployeeCombo()
        Try
            Dim ls_FillEmpSQL As String
            ' The UNION adds a "<Unsigned>" entry with id 0 beside the active employees, and all
            ' entries are sorted together by name.
            ls_FillEmpSQL = "SELECT Employee.empID, Employee.empName " & _
                            "FROM Employee " & _
                            "WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                            " UNION" & _
                            " SELECT '0','<Unsigned>'  " & _
                            " FROM Employee" & _
                            " ORDER BY Employee.empName"
            cboEmployee.DataSource = clsDataStore.Access.FillStatement(ls_FillEmpSQL)
            cboEmployee.DisplayMember = "empName"
            cboEmployee.ValueMember = "empID"
            If cboEmployee.Items.Count > 0 Then
                ' Selecting index 0 and then -1 leaves the combo blank, so no employee appears
                ' chosen until the user commits one.
                cboEmployee.SelectedIndex = 0
                cboEmployee.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the sheet column layout for the edition and hides controls that do not apply. It has to
    ''' run after the grid columns exist and the combo is filled, because it hides grid columns and
    ''' selects a combo item.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case modLogin.lg_Edition
                Case 6
                    cboEmployee.Visible = False
                    rdbtnAuto.Visible = False
                    rdbtnLastRow.Visible = False
                    txtLastRowNumber.Visible = False
                    Label2.Visible = False
                    ' With the picker hidden, the second combo entry is selected and the employee
                    ' id is set to 1 directly. This needs the combo to hold at least two entries.
                    cboEmployee.SelectedIndex = 1
                    Me.wl_EmpID = 1

                    grdEnquiry.Location = New Point(33, 150)
                    grdEnquiry.Height = 450
                    ' Hides the grid columns for Mobile, Website and both follow-up fields, which
                    ' the edition 6 layout does not have.
                    grdEnquiry.Columns(5).Visible = False
                    grdEnquiry.Columns(7).Visible = False
                    grdEnquiry.Columns(9).Visible = False
                    grdEnquiry.Columns(10).Visible = False

                    ' With Trial Edition Cusomers is uploaded without employee
                    btnUpload.Location = New Point(88, 125)
                    ' Edition 6 reads seven columns, A to G. Email moves to column 6 and
                    ' EnquiryRemarks to column 7 because Mobile and Website are absent.
                    ow_ExcelColumn.EnquiryDate = 1
                    ow_ExcelColumn.CustomerName = 2
                    ow_ExcelColumn.ContactPersonName = 3
                    ow_ExcelColumn.Address = 4
                    ow_ExcelColumn.TelephoneNo = 5
                    ow_ExcelColumn.Email = 6
                    ow_ExcelColumn.EnquiryRemarks = 7
                Case Else
                    ' Full layout of eleven columns, A to K. NextFollowupDate is column 10 (J),
                    ' which matches the position given in the wf_DataValidation message.
                    ow_ExcelColumn.EnquiryDate = 1
                    ow_ExcelColumn.CustomerName = 2
                    ow_ExcelColumn.ContactPersonName = 3
                    ow_ExcelColumn.Address = 4
                    ow_ExcelColumn.TelephoneNo = 5
                    ow_ExcelColumn.MobileNo = 6
                    ow_ExcelColumn.Email = 7
                    ow_ExcelColumn.Website = 8
                    ow_ExcelColumn.EnquiryRemarks = 9
                    ow_ExcelColumn.NextFollowupDate = 10
                    ow_ExcelColumn.NextFollowupRemarks = 11
            End Select

            ' "MyEnquiry" rows are stamped with gl_EmpID in the tick, so the picker is hidden and
            ' the upload button moves into its place.
            If ws_FormName = "MyEnquiry" Then
                Label2.Visible = False
                cboEmployee.Visible = False
                btnUpload.Location = New Point(87, 150)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the chosen workbook into ds_Enquiry and shows it in the grid, but only after the
    ''' header and data checks pass. In last-row mode it reads only up to the row number the user
    ''' gave.
    ''' </summary>
    Private Sub wp_Upload(ByVal FileName As String)
        Try
            Dim FlName As String = FileName
            ' Empty and "0" are refused here. txtLastRowNumber_TextChanged already refuses
            ' non-numeric text and any '.' or '-'.
            If rdbtnLastRow.Checked = True Then
                If txtLastRowNumber.Text = "" Then
                    Me.errProvider.SetError(txtLastRowNumber, "Please enter Row Number")
                    Exit Sub
                End If
                If txtLastRowNumber.Text = "0" Then
                    Me.errProvider.SetError(txtLastRowNumber, "Please enter Row Number field greater than 0.")
                    Exit Sub
                End If
            End If
            ' Headers are checked first because the Jet read takes row 1 as the column names, and
            ' the later code looks columns up by exactly those names.
            If wf_HeaderValidation(FlName) Then
                ' The Jet 4.0 provider with Excel 8.0 properties reads .xls workbooks, matching
                ' the filter of the file dialog.
                Dim str As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FlName & ";Extended Properties=Excel 8.0;"
                _connection = New OleDb.OleDbConnection(str)
                da = New OleDb.OleDbDataAdapter
                _command = New OleDb.OleDbCommand
                ' A fresh DataSet is made for each upload, so rows from an earlier file never mix
                ' with the new ones.
                ds_Enquiry = New DataSet
                _command.Connection = _connection
                If rdbtnAuto.Checked = True Then
                    _command.CommandText = "SELECT * FROM [Sheet1$]"
                ElseIf rdbtnLastRow.Checked = True Then
                    Dim ls_CommandText As String
                    Dim i As Long
                    ls_CommandText = "SELECT Top "
                    ' The header occupies row 1, so a last row of 10 means 9 data rows and the
                    ' query becomes SELECT Top 9.
                    i = Val(txtLastRowNumber.Text) - 1
                    ls_CommandText = ls_CommandText & i & " * FROM [Sheet1$]"
                    _command.CommandText = ls_CommandText
                End If
                da.SelectCommand = _command
                Try
                    ' Fill opens and closes the connection by itself.
                    da.Fill(ds_Enquiry, "sheet1")
                    If wf_DataValidation() Then
                        ' The grid is rebound only after validation passes. Picking another file
                        ' is then disabled until New is pressed or the upload finishes.
                        grdEnquiry.DataSource = ds_Enquiry
                        grdEnquiry.DataMember = "sheet1"
                        btnImport.Enabled = False
                        If bw_Add = True Then
                            btnSave.Enabled = True
                        Else
                            btnSave.Enabled = False
                        End If
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "btnImport_Click")
                Finally
                    str = Nothing
                    FlName = Nothing
                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Only stores the chosen path. If the dialog is cancelled, the path is empty, and btnUpload
    ''' then does nothing.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImport.Click
        Dim objOpenFileDialog As New OpenFileDialog
        Dim FileName As String
        Try
            objOpenFileDialog.Filter = "Excel Document (*.xls)|*.xls"
            objOpenFileDialog.ShowDialog()

            FileName = objOpenFileDialog.FileName.ToString
            txtSelectFileName.Text = FileName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        Finally
            objOpenFileDialog = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Records the total row count and starts the timer that inserts the rows. Save and Upload are
    ''' disabled so the data cannot be reloaded or a second run started while ticks are still
    ''' working.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Wl_totalCount = ds_Enquiry.Tables(0).Rows.Count
            lbluploadingstatus.Visible = True
            lbluploadingstatus.Text = "Uploading please wait :0/" & Wl_totalCount
            Tmrupload.Enabled = True
            btnSave.Enabled = False
            btnUpload.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' The call order matters. Rights come first, then the empty grid so its columns exist, then
    ''' the combo, and finally the edition layout, which needs both and sets ow_ExcelColumn.
    ''' </summary>
    Private Sub frmUploadEnquiry_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Icon = My.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_GiveHeaderNameToGrid()
            wpFillEmployeeCombo()
            wp_SetControlEdition()
            lblWarning.Text = "Warning!!! Upload supports predefined format as prescribed by Galbetia. For more details visit www.galbetia.example OR contact support@galbetia.example."
            txtSelectFileName.Text = ""
            btnImport.Focus()
            ' Checking rdbtnAuto raises its CheckedChanged handler, which disables the row number
            ' box.
            rdbtnAuto.Checked = True
            btnSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Clears the shared ObjectForm reference to this form and drops the data objects used for the
    ''' upload.
    ''' </summary>
    Private Sub frmUploadCustomer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.ObjFrmUploadEnquiry = Nothing
            _connection = Nothing
            da = Nothing
            _command = Nothing
            ds_Enquiry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to its starting state. The grid is rebound to an empty schema, which
    ''' creates fresh columns, so wp_SetControlEdition must run again to hide the edition 6 columns
    ''' and restore the column layout.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        Try
            wp_CheckRightsOnLoad()
            grdEnquiry.DataSource = Nothing
            txtSelectFileName.Text = ""
            ' ds_Enquiry stays Nothing until the next wp_Upload creates a new DataSet; Save stays
            ' disabled meanwhile.
            ds_Enquiry = Nothing
            btnSave.Enabled = False
            txtLastRowNumber.Text = ""
            rdbtnAuto.Checked = True
            Me.errProvider.SetError(Me.txtLastRowNumber, "")
            cboEmployee.SelectedIndex = -1
            wp_GiveHeaderNameToGrid()
            wp_SetControlEdition()
            btnImport.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Automatic mode reads the whole sheet, so the row box is disabled and any leftover error on
    ''' it is cleared.
    ''' </summary>
    Private Sub rdbtnAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnAuto.CheckedChanged
        Try
            txtLastRowNumber.Enabled = False
            btnImport.Enabled = True
            Me.errProvider.SetError(Me.txtLastRowNumber, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub rdbtnLastRow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnLastRow.CheckedChanged
        Try
            txtLastRowNumber.Enabled = True
            txtLastRowNumber.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Enables btnImport only for whole, non-negative numbers. For example, "12" passes; "1.5"
    ''' passes IsNumeric but is refused by the '.' check; "-3" is refused by the '-' check; an empty
    ''' box fails IsNumeric.
    ''' </summary>
    Private Sub txtLastRowNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastRowNumber.TextChanged
        Try
            If Not IsNumeric(txtLastRowNumber.Text) Then
                Me.errProvider.SetError(Me.txtLastRowNumber, "Please enter numeric data")
                btnImport.Enabled = False
                Exit Try
            ElseIf (txtLastRowNumber.Text).Contains(".") Then
                Me.errProvider.SetError(Me.txtLastRowNumber, "Please dont enter '.'")
                btnImport.Enabled = False
                Exit Try
            ElseIf (txtLastRowNumber.Text).Contains("-") Then
                Me.errProvider.SetError(Me.txtLastRowNumber, "Please dont enter '-'")
                btnImport.Enabled = False
                Exit Try
            Else
                Me.errProvider.SetError(Me.txtLastRowNumber, "")
                btnImport.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub cboEmployee_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEmployee.SelectionChangeCommitted
        Try
            ' This fires only on user commits. Edition 6 hides the combo and sets wl_EmpID
            ' directly instead.
            wl_EmpID = cboEmployee.SelectedValue
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Starts wp_Upload once a file path exists and, in last-row mode, the row box is numeric. An
    ''' empty path is skipped without any message.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Try
            If rdbtnAuto.Checked = True Then
                If txtSelectFileName.Text <> "" Then
                    wp_Upload(txtSelectFileName.Text)
                End If
            ElseIf rdbtnLastRow.Checked = True Then
                If Not IsNumeric(txtLastRowNumber.Text) Then
                    Me.errProvider.SetError(Me.txtLastRowNumber, "Please enter numeric data")
                Else
                    Me.errProvider.SetError(Me.txtLastRowNumber, "")
                    If ((txtSelectFileName.Text <> "") And (IsNumeric(txtLastRowNumber.Text))) Then
                        wp_Upload(txtSelectFileName.Text)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub

    Private Sub btnuploadsample_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnuploadsample.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim Path As String = "C:\Temp\EQMS"
            If System.IO.Directory.Exists(Path) = False Then
                System.IO.Directory.CreateDirectory(Path)
            End If
            Dim Filepath As String = Path & "\Enquiry Format.xls"
            ' Edition 4 copies the sample from sl_ApplicationPath. The other editions copy it from
            ' the folder returned by wf_ReadINI.
            If lg_Edition = 4 Then
                ' Any existing copy is deleted first, because File.Copy without the overwrite flag
                ' throws when the target already exists.
                If File.Exists(Filepath) = True Then
                    IO.File.Delete(Path & "\Enquiry Format.xls")
                    IO.File.Copy(sl_ApplicationPath & "\" & "Excel Upload Formats" & "\" & "Enquiry Format.xls", Path & "\Enquiry Format.xls")
                Else
                    IO.File.Copy(sl_ApplicationPath & "\" & "Excel Upload Formats" & "\" & "Enquiry Format.xls", Path & "\Enquiry Format.xls")
                End If
            Else
                If File.Exists(Filepath) = True Then
                    IO.File.Delete(Path & "\Enquiry Format.xls")
                    IO.File.Copy(wf_ReadINI() & "\" & "Excel Upload Formats" & "\" & "Enquiry Format.xls", Path & "\Enquiry Format.xls")
                Else
                    IO.File.Copy(wf_ReadINI() & "\" & "Excel Upload Formats" & "\" & "Enquiry Format.xls", Path & "\Enquiry Format.xls")
                End If
            End If

            wp_OpenExcelDoc(Filepath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' With UseShellExecute, the file opens maximized in whatever program is registered for its
    ''' extension.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim Prc As New Process
            Dim PrcStrtInfo As New ProcessStartInfo
            PrcStrtInfo.FileName = File
            PrcStrtInfo.UseShellExecute = True
            PrcStrtInfo.WindowStyle = ProcessWindowStyle.Maximized
            Prc.StartInfo = PrcStrtInfo
            Process.Start(PrcStrtInfo)
            Prc.Dispose()
            PrcStrtInfo = Nothing
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts up to five sheet rows per tick inside one transaction, removes them from ds_Enquiry
    ''' and updates the progress label. It re-enables itself until the table is empty, then resets
    ''' the form for the next file.
    ''' </summary>
    Private Sub Tmrupload_Tick(sender As System.Object, e As System.EventArgs) Handles Tmrupload.Tick
        Dim ldt_enquiry As New DataTable
        Dim row As DataRow
        Dim i As Integer
        Dim ErrCode As Integer
        Dim ls_enqDate, ls_enqTime, ls_enqName, ls_enqContactPerson, ls_enqAddress, _
        ls_enqTelephone, ls_enqMobile, ls_enqEmail, ls_enqWebsite, ls_enqRemarks, ls_enqNextFupDate, _
        ls_enqNextFupRemarks As String
        ls_enqDate = String.Empty
        ls_enqTime = String.Empty
        ls_enqName = String.Empty
        ls_enqContactPerson = String.Empty
        ls_enqTelephone = String.Empty
        ls_enqAddress = String.Empty
        ls_enqMobile = String.Empty
        ls_enqEmail = String.Empty
        ls_enqWebsite = String.Empty
        ls_enqRemarks = String.Empty
        ls_enqNextFupDate = String.Empty
        ls_enqNextFupRemarks = String.Empty
        Dim otranEnq As New clsDataStore.Access.Transaction
        i = 0

        Try
            ' The timer is turned off first so no tick starts while this batch is being written.
            ' It is turned back on only if rows remain.
            Tmrupload.Enabled = False
            If ws_FormName = "MyEnquiry" Then
                wl_EmpID = gl_EmpID
            End If
            ' License type 0 stops before any insert and lets Upload be used again; Finally still
            ' runs after Exit Sub.
            If lg_LicenseType = 0 And ds_Enquiry.Tables.Count > 0 Then
                MsgBox("This is Trial Edition. Please buy License Edition to upload enquiry.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
                btnUpload.Enabled = True
                Exit Sub
            End If
            If ds_Enquiry.Tables.Count > 0 Then
                If ds_Enquiry.Tables(0).Rows.Count > 0 Then
                    ' Each tick commits its own transaction, so batches from earlier ticks stay in
                    ' the table even if a later tick fails.
                    otranEnq.BeginTransaction() 'BEGIN TRANSACTION
                    For Each row In ds_Enquiry.Tables(0).Rows
                        ' The date value is either unquoted NULL or a quoted yyyy-MM-dd literal.
                        ' CDate relies on wf_DataValidation having accepted the value.
                        If IsDBNull(row("EnquiryDate")) Then
                            ls_enqDate = "NULL"
                        Else
                            ls_enqDate = "'" & Format(CDate(row("EnquiryDate")), "yyyy-MM-dd") & "'"
                        End If
                        ' enqTime is the clock time of the insert, not a value from the sheet.
                        ls_enqTime = "'" & Format(Now, "HH:mm") & "'"
                        If IsDBNull(row("CustomerName")) Then
                            ls_enqName = ""
                        Else
                            ' Each text field follows the same pattern: DBNull becomes an empty
                            ' string; otherwise the value goes through ReplaceSpecialChr and Mid
                            ' keeps at most the first 100 characters here (50 or 255 for the other
                            ' fields).
                            ls_enqName = row("CustomerName")
                            ls_enqName = ReplaceSpecialChr(ls_enqName)
                            ls_enqName = Mid(ls_enqName, 1, 100)
                        End If
                        If IsDBNull(row("ContactPersonName")) Then
                            ls_enqContactPerson = ""
                        Else
                            ls_enqContactPerson = row("ContactPersonName")
                            ls_enqContactPerson = ReplaceSpecialChr(ls_enqContactPerson)
                            ls_enqContactPerson = Mid(ls_enqContactPerson, 1, 50)
                        End If
                        If IsDBNull(row("Address")) Then
                            ls_enqAddress = ""
                        Else
                            ls_enqAddress = row("Address")
                            ls_enqAddress = ReplaceSpecialChr(ls_enqAddress)
                            ls_enqAddress = Mid(ls_enqAddress, 1, 255)
                        End If
                        If IsDBNull(row("TelephoneNo")) Then
                            ls_enqTelephone = ""
                        Else
                            ls_enqTelephone = row("TelephoneNo")
                            ls_enqTelephone = ReplaceSpecialChr(ls_enqTelephone)
                            ls_enqTelephone = Mid(ls_enqTelephone, 1, 255)
                        End If
                        ' Edition 6 never reads MobileNo or Website, since its sheet layout has no
                        ' such columns; they are inserted as empty strings.
                        Select Case modLogin.lg_Edition
                            Case 1, 2, 3, 4, 7
                                If IsDBNull(row("MobileNo")) Then
                                    ls_enqMobile = ""
                                Else
                                    ls_enqMobile = row("MobileNo")
                                    ls_enqMobile = ReplaceSpecialChr(ls_enqMobile)
                                    ls_enqMobile = Mid(ls_enqMobile, 1, 255)
                                End If
                            Case 6
                                ls_enqMobile = ""
                        End Select
                        If IsDBNull(row("Email")) Then
                            ls_enqEmail = ""
                        Else
                            ls_enqEmail = row("Email")
                            ls_enqEmail = ReplaceSpecialChr(ls_enqEmail)
                            ls_enqEmail = Mid(ls_enqEmail, 1, 255)
                        End If
                        Select Case modLogin.lg_Edition
                            Case 1, 2, 3, 4, 7
                                If IsDBNull(row("Website")) Then
                                    ls_enqWebsite = ""
                                Else
                                    ls_enqWebsite = row("Website")
                                    ls_enqWebsite = ReplaceSpecialChr(ls_enqWebsite)
                                    ls_enqWebsite = Mid(ls_enqWebsite, 1, 50)
                                End If
                            Case 6
                                ls_enqWebsite = ""
                        End Select
                        If IsDBNull(row("EnquiryRemarks")) Then
                            ls_enqRemarks = ""
                        Else
                            ls_enqRemarks = row("EnquiryRemarks")
                            ls_enqRemarks = ReplaceSpecialChr(ls_enqRemarks)
                            ls_enqRemarks = Mid(ls_enqRemarks, 1, 100)
                        End If

                        Select Case modLogin.lg_Edition
                            Case 1, 2, 3, 4, 7
                                If IsDBNull(row("NextFollowupDate")) Then
                                    ' A blank follow-up date becomes today's date, so every
                                    ' inserted row carries one.
                                    ls_enqNextFupDate = "' " & Format(System.DateTime.Now, "yyyy-MM-dd") & "'"
                                Else
                                    ls_enqNextFupDate = "'" & Format(CDate(row("NextFollowupDate")), "yyyy-MM-dd") & "'"
                                End If
                                If IsDBNull(row("NextFollowupRemarks")) Then
                                    ls_enqNextFupRemarks = ""
                                Else
                                    ls_enqNextFupRemarks = row("NextFollowupRemarks")
                                    ls_enqNextFupRemarks = ReplaceSpecialChr(ls_enqNextFupRemarks)
                                    ls_enqNextFupRemarks = Mid(ls_enqNextFupRemarks, 1, 255)
                                End If
                            Case 6
                                ls_enqNextFupDate = "' " & Format(System.DateTime.Now, "yyyy-MM-dd") & "'"
                                ls_enqNextFupRemarks = ""
                        End Select

                        ' The date values are inserted without added quotes because they already
                        ' hold their own quotes or NULL. Text fields are wrapped in quotes here,
                        ' and wl_EmpID is inserted as a number.
                        ErrCode = otranEnq.InsertStatement("INSERT INTO Enquiry(enqDate,enqTime,enqName,enqContactPerson,enqAddress,enqTelephone,enqMoblie,enqEmail,enqWebsite, enqRemarks,enqNextFupDate,enqNextFupRemarks,empID) " & _
                                                            "VALUES (" & ls_enqDate & "," & _
                                            ls_enqTime & ",'" & _
                                            ls_enqName & "','" & _
                                            ls_enqContactPerson & "','" & _
                                            ls_enqAddress & "','" & _
                                            ls_enqTelephone & "','" & _
                                            ls_enqMobile & "','" & _
                                            ls_enqEmail & "','" & _
                                            ls_enqWebsite & "','" & _
                                            ls_enqRemarks & "'," & _
                                            ls_enqNextFupDate & ",'" & _
                                            ls_enqNextFupRemarks & "'," & _
                                            wl_EmpID & ")")
                        ' Delete only marks the row as Deleted, and it stays in Rows until
                        ' AcceptChanges. That keeps the For Each valid and keeps Rows(i) aligned
                        ' with the current row.
                        ds_Enquiry.Tables(0).Rows(i).Delete()
                        i = i + 1
                        ' Five rows per tick. For example, 12 rows are inserted over three ticks
                        ' as 5, 5 and 2.
                        If i = 5 Then
                            Exit For
                        End If
                    Next
                    ' AcceptChanges drops the rows marked Deleted, so the next tick starts again
                    ' at index 0 with the rows that remain.
                    ds_Enquiry.AcceptChanges()
                    otranEnq.CommitTransaction()
                    Dim ll_RecCount As Long
                    Dim ll_Rec_Uploaded As Long
                    ll_RecCount = ds_Enquiry.Tables(0).Rows.Count
                    ' With 12 rows in total and 7 remaining, 5 have been uploaded and the label
                    ' shows "5/12".
                    ll_Rec_Uploaded = Val(Wl_totalCount) - Val(ll_RecCount)
                    If ll_RecCount = 0 Then
                        lbluploadingstatus.Text = "Upload Sucessfully"
                    Else
                        lbluploadingstatus.Text = "Uploading please wait :" & ll_Rec_Uploaded & "/" & Wl_totalCount
                    End If
                    If ds_Enquiry.Tables(0).Rows.Count > 0 Then
                        Tmrupload.Enabled = True
                    Else
                        MsgBox("The Import Is Complete.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "EQMS")
                        btnUpload.Enabled = True
                        lbluploadingstatus.Visible = False
                        grdEnquiry.DataSource = Nothing
                        btnSave.Enabled = False
                        btnImport.Enabled = True
                        txtSelectFileName.Text = ""
                        ' After the last batch, the empty schema grid and the edition layout are
                        ' restored, just as btnNew does.
                        wp_GiveHeaderNameToGrid()
                        wp_SetControlEdition()
                    End If
                End If
            End If
        Catch ex As Exception
            ' The rollback covers only the current batch. The timer was switched off at the start
            ' of the tick, so no further batch runs.
            otranEnq.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        Finally
            ldt_enquiry = Nothing
            row = Nothing
            ErrCode = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Always copies the sample format from sl_ApplicationPath, whatever the edition. It replaces
    ''' any earlier copy in the temp folder and then opens it.
    ''' </summary>
    Private Sub btnuploadformat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadformat.Click
        Cursor = Cursors.WaitCursor
        Try
            ' As the platform writes it (modUtility.wf_LocalPath): the folder, Exists and Delete
            ' calls below do not turn the backslashes themselves.
            Dim Path As String = wf_LocalPath("C:\Temp\EQMS")
            If System.IO.Directory.Exists(Path) = False Then
                System.IO.Directory.CreateDirectory(Path)
            End If
            Dim Filepath As String = wf_LocalPath(Path & "\Enquiry Format.xls")
            If File.Exists(Filepath) = True Then
                IO.File.Delete(Filepath)
                ' Any existing copy is deleted first, because File.Copy without the overwrite flag
                ' throws when the target already exists.
                IO.File.Copy(sl_ApplicationPath & "\" & "Excel Upload Formats" & "\" & "Enquiry Format.xls", Path & "\Enquiry Format.xls")
            Else
                IO.File.Copy(sl_ApplicationPath & "\" & "Excel Upload Formats" & "\" & "Enquiry Format.xls", Path & "\Enquiry Format.xls")
            End If

            wp_OpenExcelDoc(Filepath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "EQMS")
        End Try
        Cursor = Cursors.Arrow
    End Sub
End Class
