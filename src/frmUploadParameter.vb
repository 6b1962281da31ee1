Imports System.Data.OleDb
Imports System.Data.Sql
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

''' <summary>
''' Form that loads a list of parameter names from the first sheet of an .xls file and inserts them
''' as usrChild rows under the chosen parameter type. Import checks the header with Excel, reads the
''' sheet with Jet OLE DB into ds_Prarameter and shows it in the grid. Save only starts
''' tmruploadparam, and each tick then writes a batch of rows.
''' </summary>
Public Class frmUploadParameter
    Implements ITransaction

    ''' <summary>
    ''' The connection, adapter and command are created fresh on each import and set to Nothing when
    ''' the form closes.
    ''' </summary>
    Private _connection As OleDbConnection
    Private da As OleDbDataAdapter
    Private _command As OleDbCommand
    ''' <summary>
    ''' Holds the imported sheet and works as the queue of rows still to insert. Each timer tick
    ''' deletes the rows it has written, and btnNew sets the field to Nothing.
    ''' </summary>
    Private ds_Prarameter As New DataSet

    ''' <summary>
    ''' These three rights flags are passed to modLogin.wf_CheckModuleRights and then read to enable
    ''' or disable the toolstrip items.
    ''' </summary>
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean
    ''' <summary>
    ''' Row count taken when Save is clicked, before any rows are removed; it is the total in the
    ''' progress text, e.g. 5/12.
    ''' </summary>
    Dim Wl_totalCount As Long
    
#Region "Validating File Header While Importing"

    ''' <summary>
    ''' Opens the workbook in a hidden Excel instance and returns True only when cell A1 of "Sheet1"
    ''' is exactly "Parameter". Every Exit Function and the outer Catch return the default False.
    ''' The Return value is fixed before Finally runs, so resetting ValidHead there does not change
    ''' it.
    ''' </summary>
    Private Function wf_HeaderValidation(ByVal FileName As String) As Boolean
        Dim FName As String
        Dim excelApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim excelBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim excelSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim ValidHead As Boolean
        Try
            FName = FileName
            excelApp = New Microsoft.Office.Interop.Excel.ApplicationClass
            excelBook = excelApp.Workbooks.Open(FName)
            Try
                ' Worksheets("Sheet1") throws when no sheet has that name; the Finally block still
                ' closes the workbook and quits Excel.
                excelSheet = excelBook.Worksheets("Sheet1")
            Catch ex As Exception
                MsgBox("Please Check The Excel Sheet Name", MsgBoxStyle.Critical, "EQMS")
                Exit Function
            End Try
            Dim HeaderValue As Object = excelSheet.Cells(1, 1).Value
            ' This is a late-bound comparison on an Object. An empty A1 gives Nothing, which does
            ' not equal "Parameter", so that case takes the error branch.
            If HeaderValue = "Parameter" Then
                ValidHead = True
            Else
                ValidHead = False
                MsgBox("Please correct the Header Name From  " & HeaderValue & "  To Parameter", MsgBoxStyle.Critical, "EQMS")
                Exit Function
            End If
            Return ValidHead
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            FName = Nothing
            ValidHead = False
            excelSheet = Nothing
            ' The workbook is closed and Excel quit before btnImport_Click opens the same file
            ' through Jet, so no Excel process is left holding it.
            If excelBook IsNot Nothing Then
                excelBook.Close()
            End If
            excelBook = Nothing
            If excelApp IsNot Nothing Then
                excelApp.Quit()
            End If
            excelApp = Nothing
            ' Collecting and waiting for finalizers releases the COM wrappers, so the Excel
            ' process can exit.
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try
    End Function
#End Region

#Region "Data Validation"
    ''' <summary>
    ''' Returns True only when every row has a non-null Parameter value, and it stops at the first
    ''' null. An empty table never enters the loop, so it returns False with no message. A sheet
    ''' with no Parameter column throws, and the Catch also returns False.
    ''' </summary>
    Private Function wf_DataValidation() As Boolean
        Dim ValidInput As Boolean
        ' The counter starts at 2 because sheet row 1 is the header, so data row n is sheet row
        ' n+1. For example, a null in the third data row reports A: 4.
        Dim cnt As Integer = 2  'It is incremented in While Loop and used to position the error
        Try
            For Each rowCurrent As DataRow In ds_Prarameter.Tables(0).Rows
                Dim bl_Param As Boolean
                bl_Param = IsDBNull(rowCurrent("Parameter"))
                If bl_Param = True Then
                    ValidInput = False
                    MsgBox("Data Mismatch.Please enter Parameter Name At the position A: " & cnt, MsgBoxStyle.Critical, "EQMS")
                    Exit For
                Else
                    ValidInput = True
                End If
                cnt = cnt + 1 'This code is incremented to check the next record in the table
            Next
            Return ValidInput
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function
#End Region

#Region "Set Table and Column Width"
    ''' <summary>
    ''' Styles only column 0, so the grid must already be bound to a source with at least one
    ''' column. Any extra sheet columns are left with their defaults.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdParameter
                .Columns(0).HeaderText = "Parameter Name"
                .Columns(0).Width = 850
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Show Only Header On Grid While Importing File"
    Private Sub wp_GiveHeaderNameToGrid()
        Try
            Dim Str As String = String.Empty
            ' The condition 1 <> 1 returns no rows but keeps the usrcName column, so the grid
            ' shows just an empty header.
            Str = "SELECT usrcName  FROM usrChild WHERE 1 <> 1"
            grdParameter.DataSource = clsDataStore.Access.FillStatement(Str)
            wp_AddTableStyles()
            Str = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Setup Back color"
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor
            Me.TlStrip.BackColor = BasCommon.gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "ITransaction members"
    ''' <summary>
    ''' Both checks always run, so the error icons for the type and the file can show together. When
    ''' both fail, btnImport is focused last and keeps the focus.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim bValid As Boolean
        Dim message As String = ""
        Try
            bValid = True
            If IsNothing(cboParameterType.SelectedValue) = True Then
                bValid = False
                errProvider.SetError(cboParameterType, "Please select a Parameter Type")
                cboParameterType.Focus()
            Else
                errProvider.SetError(cboParameterType, "")
            End If
            If Trim(txtSelectFileName.Text) = "" Then
                bValid = False
                errProvider.SetError(btnImport, "Please browse the file to upload")
                btnImport.Focus()
            Else
                errProvider.SetError(btnImport, "")
            End If
            If bValid = False Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    ''' <summary>
    ''' Binds the parameter types to the combo, with usrpID as the value that becomes usrpID in each
    ''' insert. Selecting index 0 and then -1 leaves nothing chosen, so wf_Isvalid fails until the
    ''' user picks a type.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim Str As String = ""
        Try
            Str = "SELECT usrpID,usrpName FROM usrParent ORDER BY usrpName"
            cboParameterType.DataSource = clsDataStore.Access.FillStatement(Str)
            cboParameterType.DisplayMember = "usrpName"
            cboParameterType.ValueMember = "usrpID"
            If cboParameterType.Items.Count > 0 Then
                cboParameterType.SelectedIndex = 0
                cboParameterType.SelectedIndex = -1
            End If
            wp_GiveHeaderNameToGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Save does not insert anything itself. It records the total, shows 0/total and hands the work
    ''' to the timer. Disabling Save stops a second click from starting another run. When
    ''' ds_Prarameter is Nothing or has no table, Tables(0) throws and the error message is shown.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Wl_totalCount = ds_Prarameter.Tables(0).Rows.Count
            lbluploadingstatus.Visible = True
            lbluploadingstatus.Text = "Uploading please wait :0/" & Wl_totalCount
            tmruploadparam.Enabled = True
            btnSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the rights for module 33 to toolstrip items 0 to 2 and the Import button. When
    ''' gl_ProfileID is -1 nothing is changed.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If ObjectForm.gl_ProfileID <> -1 Then
                modLogin.wf_CheckModuleRights(33, bw_Add, bw_Modify, bw_Delete)
                If bw_Add = False Then
                    Me.TlStrip.Items(0).Enabled = False
                    Me.TlStrip.Items(1).Enabled = False
                    btnImport.Enabled = False
                    btnSave.Enabled = True
                ElseIf bw_Add = True Then
                    Me.TlStrip.Items(0).Enabled = True
                    Me.TlStrip.Items(1).Enabled = True
                    btnImport.Enabled = True
                End If
                If bw_Modify = False And bw_Add = False Then
                    Me.TlStrip.Items(1).Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    Me.TlStrip.Items(1).Enabled = True
                End If
                If bw_Delete = False Then
                    Me.TlStrip.Items(2).Enabled = False
                ElseIf bw_Delete = True Then
                    Me.TlStrip.Items(2).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new import. With ds_Prarameter set to Nothing, Save stays disabled
    ''' until btnImport_Click builds a new DataSet.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        Try
            wp_CheckRightsOnLoad()
            grdParameter.DataSource = Nothing
            txtSelectFileName.Text = ""
            ds_Prarameter = Nothing
            btnImport.Enabled = True
            btnSave.Enabled = False
            If cboParameterType.Items.Count > 0 Then
                cboParameterType.SelectedIndex = 0
                cboParameterType.SelectedIndex = -1
            End If
            errProvider.SetError(cboParameterType, "")
            wp_GiveHeaderNameToGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

#Region "Importing Data To The Grid"
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImport.Click
        Dim dialog As New OpenFileDialog
        Try
            dialog.Filter = "Excel Document (*.xls)|*.xls"
            ' If the dialog is cancelled, FileName is empty, so only the text box is cleared and
            ' nothing is read.
            dialog.ShowDialog()
            Dim FileName As String = dialog.FileName.ToString
            txtSelectFileName.Text = FileName

            If FileName <> "" Then
                ' The header is checked through Excel first, so a bad sheet name or header stops
                ' the import before the OLE DB read.
                If wf_HeaderValidation(FileName) Then
                    ' Jet 4.0 with Excel 8.0 reads .xls files and treats the first row as column
                    ' names by default. That is why the A1 header becomes the Parameter column
                    ' that the validation and the upload read.
                    Dim strConnstring As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "Data Source=" & FileName & ";" & _
                    "Extended Properties=Excel 8.0;"
                    _connection = New OleDbConnection(strConnstring)
                    da = New OleDbDataAdapter
                    _command = New OleDbCommand
                    ds_Prarameter = New DataSet
                    _command.Connection = _connection
                    _command.CommandText = "SELECT * FROM [Sheet1$]"
                    da.SelectCommand = _command
                    ' Fill opens and closes the connection itself and puts the rows into a table
                    ' named "sheet1", which is Tables(0) for the other methods.
                    da.Fill(ds_Prarameter, "sheet1")
                    Try
                        ' The grid is bound and Save enabled only when every row has a parameter;
                        ' otherwise Import stays enabled for another file.
                        If wf_DataValidation() Then
                            grdParameter.DataSource = ds_Prarameter
                            grdParameter.DataMember = "sheet1"
                            wp_AddTableStyles()
                            btnImport.Enabled = False
                            btnSave.Enabled = True
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "btnImport_Click")
                    Finally
                        dialog = Nothing
                        strConnstring = Nothing
                        FileName = Nothing
                    End Try
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Each tick writes at most five rows in one transaction, removes them from ds_Prarameter and
    ''' re-arms the timer while rows remain. This keeps the form responsive during a long upload.
    ''' </summary>
    Private Sub tmruploadparam_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmruploadparam.Tick
        Dim transaction As New clsDataStore.Access.Transaction
        Dim param As String
        Dim dType As Long
        Dim i As Integer
        Dim RowsLeft As Long
        Dim rowsInserted As Long
        i = 0
        Try
            ' The timer is stopped first so no other tick runs while this batch is written; it is
            ' restarted only when rows remain.
            tmruploadparam.Enabled = False
            ' Validation runs again on every tick, so clearing the type or file stops the upload
            ' at the next batch.
            If wf_Isvalid() Then
                If ds_Prarameter.Tables.Count > 0 Then
                    If ds_Prarameter.Tables(0).Rows.Count > 0 Then
                        transaction.BeginTransaction()
                        For Each rowCurrent As DataRow In ds_Prarameter.Tables(0).Rows
                            If IsDBNull(rowCurrent("Parameter")) Then
                                param = ""
                            Else
                                param = CStr(rowCurrent("Parameter"))
                                ' The value is cleaned by ReplaceSpecialChr and then cut to its
                                ' first 50 characters before it goes into the SQL text.
                                param = BasCommon.ReplaceSpecialChr(param)
                                param = Mid(param, 1, 50)
                            End If
                            dType = cboParameterType.SelectedValue
                            Dim intIns As Integer = transaction.InsertStatement(" INSERT INTO usrChild(usrpID,usrcName,usrcIsActive) " & _
                            " VALUES(" & dType & ", '" & param & "'," & ClsValueParser.BooleanValue(True) & ")")

                            ' Delete only marks a row loaded by Fill as Deleted and leaves it in
                            ' the collection, so index i keeps pace with the For Each loop.
                            ds_Prarameter.Tables(0).Rows(i).Delete()
                            i = i + 1
                            'If you want to change the rows to insert  to grid change here 5 to another value
                            If i = 5 Then
                                Exit For
                            End If
                        Next
                        ' AcceptChanges removes the rows marked Deleted, so the next tick starts
                        ' again at index 0 on the rows still waiting.
                        ds_Prarameter.AcceptChanges()
                        transaction.CommitTransaction()
                        RowsLeft = ds_Prarameter.Tables(0).Rows.Count
                        ' Inserted count is the total minus the rows left, e.g. 12 - 7 = 5 after
                        ' the first tick.
                        rowsInserted = Val(Wl_totalCount) - Val(RowsLeft)
                        If RowsLeft = 0 Then
                            lbluploadingstatus.Text = "Upload Sucessfully"
                        Else
                            lbluploadingstatus.Text = "Uploading please wait :" & rowsInserted & "/" & Wl_totalCount
                        End If
                        ' While rows remain the timer is re-armed for the next batch. Otherwise
                        ' the form returns to its empty state with the header-only grid.
                        If ds_Prarameter.Tables(0).Rows.Count > 0 Then
                            tmruploadparam.Enabled = True
                        Else
                            MsgBox("The Import Is Complete.", MsgBoxStyle.Information, "EQMS")
                            grdParameter.DataSource = Nothing
                            btnSave.Enabled = False
                            btnImport.Enabled = True
                            lbluploadingstatus.Visible = False
                            txtSelectFileName.Text = ""
                            If cboParameterType.Items.Count > 0 Then
                                cboParameterType.SelectedIndex = 0
                                cboParameterType.SelectedIndex = -1
                            End If
                            wp_GiveHeaderNameToGrid()
                        End If
                    End If
                End If
            Else
                ' Validation failed and wf_Isvalid has already marked the controls, so Save is
                ' re-enabled for another attempt.
                btnSave.Enabled = True
                lbluploadingstatus.Visible = False
            End If
        Catch ex As Exception
            ' Any failure rolls back the whole current batch. The timer was disabled at the start
            ' of the tick, so no further batch runs.
            transaction.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the sample template into C:\Temp\EQMS and opens it. For edition 4 the source is the
    ''' application path; otherwise it is the path returned by wf_ReadINI.
    ''' </summary>
    Private Sub btnuploadsample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadsample.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sourcePath As String = ""
            Dim destPath As String = ""
            sourcePath = "C:\Temp\EQMS"
            If Not System.IO.Directory.Exists(sourcePath) Then
                System.IO.Directory.CreateDirectory(sourcePath)
            End If
            destPath = sourcePath & "\Parameter Format.xls"
            If modLogin.lg_Edition = 4 Then
                ' File.Copy without overwrite throws when the target exists, so an old copy is
                ' deleted first.
                If System.IO.File.Exists(destPath) = True Then
                    System.IO.File.Delete(sourcePath & "\Parameter Format.xls")
                    System.IO.File.Copy(modConnection.sl_ApplicationPath & "\Excel Upload Formats\Parameter Format.xls", sourcePath & "\Parameter Format.xls")
                Else
                    System.IO.File.Copy(modConnection.sl_ApplicationPath & "\Excel Upload Formats\Parameter Format.xls", sourcePath & "\Parameter Format.xls")
                End If
            Else
                If System.IO.File.Exists(destPath) = True Then
                    System.IO.File.Delete(sourcePath & "\Parameter Format.xls")
                    System.IO.File.Copy(modConnection.wf_ReadINI() & "\Excel Upload Formats\Parameter Format.xls", sourcePath & "\Parameter Format.xls")

                Else
                    System.IO.File.Copy(modConnection.wf_ReadINI() & "\Excel Upload Formats\Parameter Format.xls", sourcePath & "\Parameter Format.xls")
                End If
            End If
            wp_OpenExcelDoc(destPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Open Excel Doc While Exampling"
    ''' <summary>
    ''' Opens the file through the shell with UseShellExecute, so Windows starts whatever program is
    ''' registered for .xls.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim ObjProcess As New Process
            Dim Objprocessstartinfo As New ProcessStartInfo
            Objprocessstartinfo.FileName = File
            Objprocessstartinfo.UseShellExecute = True
            Objprocessstartinfo.WindowStyle = ProcessWindowStyle.Maximized
            ObjProcess.StartInfo = Objprocessstartinfo
            Process.Start(Objprocessstartinfo)
            ObjProcess.Dispose()
            Objprocessstartinfo = Nothing
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Same as the sample copy, except that the template always comes from the application path.
    ''' </summary>
    Private Sub btnuploadformat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadformat.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sourcePath As String = ""
            Dim destPath As String = ""
            ' As the platform writes it (modUtility.wf_LocalPath): the folder, Exists and Delete
            ' calls below do not turn the backslashes themselves.
            sourcePath = wf_LocalPath("C:\Temp\EQMS")
            If Not System.IO.Directory.Exists(sourcePath) Then
                System.IO.Directory.CreateDirectory(sourcePath)
            End If
            destPath = wf_LocalPath(sourcePath & "\Parameter Format.xls")
            ' The existing copy is deleted first because File.Copy without overwrite throws when
            ' the target exists.
            If System.IO.File.Exists(destPath) = True Then
                System.IO.File.Delete(destPath)
                System.IO.File.Copy(modConnection.sl_ApplicationPath & "\Excel Upload Formats\Parameter Format.xls", sourcePath & "\Parameter Format.xls")
            Else
                System.IO.File.Copy(modConnection.sl_ApplicationPath & "\Excel Upload Formats\Parameter Format.xls", sourcePath & "\Parameter Format.xls")
            End If
            wp_OpenExcelDoc(destPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Rights are applied before wp_Fill binds the combo and the empty grid. Save starts disabled
    ''' because no file has been imported yet.
    ''' </summary>
    Private Sub frmUploadParameter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.Resources.GalbetiaLogo
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_Fill()
            lblWarning.Text = "Warning!!! Upload supports predefined format as prescribed by Galbetia. For more details visit www.galbetia.example OR contact support@galbetia.example"
            txtSelectFileName.Text = ""
            btnImport.Focus()
            btnSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Clears the form reference held in ObjectForm and drops the import objects and the pending
    ''' rows.
    ''' </summary>
    Private Sub frmUploadParameter_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.ObjFrmUploadParameter = Nothing
            _connection = Nothing
            da = Nothing
            _command = Nothing
            ds_Prarameter = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "EQMS")
        End Try
    End Sub
End Class
